''' <summary>
''' A dialog that lets the user pick a source volume and a destination folder, checks the choice,
''' and then hands the copy on to Form21. initForm must run before the form is shown: it fills the
''' drive list, preselects the drive of the active pane and restores the last destination. Timer1
''' then calls EinlesenLaufwerke on each tick, so the list follows drives being attached or removed.
''' Button1 runs a chain of checks, fills Form2.DateiOps with every root entry of the source, and
''' stores the destination in Form2.DateiOpsZielpfad for the copy step. Language, pane and location
''' state are read from Form2.
''' </summary>
Public Class Form20

    ''' <summary>
    ''' Set to 1 by ListBox1_SelectedIndexChanged and back to 0 whenever the drive list is rebuilt,
    ''' so Button1 refuses to continue after a drive change until a drive is chosen again.
    ''' </summary>
    Dim driveSelected
    ''' <summary>
    ''' Signature of the last rebuilt list: every entry concatenated, for example "C: [System]D:E:
    ''' [Backup]".
    ''' </summary>
    Dim lastDrives As String

    ''' <summary>
    ''' Localizes the texts, builds the drive list, preselects a drive, restores the destination,
    ''' applies font and theme, and starts both timers.
    ''' </summary>
    Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Text = "Copy Volume"
            Button2.Text = "Cancel"
            Label1.Text = "Select the volume you want to copy:"
            Label2.Text = "Copy to:"
            LinkLabel1.Text = "select"
            ' The English link text has a different width, so the link is realigned to the right
            ' edge of TextBox1.
            LinkLabel1.Left = TextBox1.Left + TextBox1.Width - LinkLabel1.Width
            TextBox2.Text = "If you are using this function for the first time, you should read the notes found in the help article for this function." & vbCrLf & vbCrLf & "Press F1 to display the help now."
        Else
            TextBox2.Text = "Wenn Sie diese Funktion zum ersten Mal verwenden, sollten Sie die Hinweise lesen, die Sie in der Hilfe zu dieser Funktion finden." & vbCrLf & vbCrLf & "Drücken Sie jetzt F1, um die Hilfe anzuzeigen."
        End If
        ' Clearing the signature forces EinlesenLaufwerke to rebuild even when the drives match
        ' those of an earlier opening.
        lastDrives = ""
        EinlesenLaufwerke()
        ' Setting SelectedIndex in the loop below raises SelectedIndexChanged, which sets this
        ' back to 1, so a matching preselection counts as a user choice.
        driveSelected = 0
        Dim i As Integer
        For i = 0 To ListBox1.Items.Count - 1
            ' Fenster "2" picks Location_b, otherwise Location; only the first two characters are
            ' compared, ignoring case, so "c:\Users" matches "C: [System]".
            If Form2.Fenster.Text = "2" Then
                If LCase(Microsoft.VisualBasic.Left(Form2.Location_b.Text, 2)) = LCase(Microsoft.VisualBasic.Left(ListBox1.Items(i).ToString, 2)) Then
                    ListBox1.SelectedIndex = i
                    Exit For
                End If
            Else
                If LCase(Microsoft.VisualBasic.Left(Form2.Location.Text, 2)) = LCase(Microsoft.VisualBasic.Left(ListBox1.Items(i).ToString, 2)) Then
                    ListBox1.SelectedIndex = i
                    Exit For
                End If
            End If
        Next
        Dim dir As String

        ' A saved path wins; otherwise the active pane's location is used, and either one is
        ' dropped if the folder no longer exists.
        dir = GetSetting("Operation Center x64 Platform", "Settings", "Copy_Drive_Pfad", "")
        If dir = "" Then
            If Form2.Fenster.Text = "2" Then
                dir = Form2.Location_b.Text
            Else
                dir = Form2.Location.Text
            End If

        End If
        If My.Computer.FileSystem.DirectoryExists(dir) = True Then
            TextBox1.Text = dir
        Else
            TextBox1.Text = ""
        End If

        ' Any stored size of 9 or more gives 9 pt, anything smaller gives 8 pt.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            TextBox2.Font = New Drawing.Font(TextBox2.Font.Name, 9)
            ListBox1.Font = New Drawing.Font(ListBox1.Font.Name, 9)
        Else
            TextBox2.Font = New Drawing.Font(TextBox2.Font.Name, 8)
            ListBox1.Font = New Drawing.Font(ListBox1.Font.Name, 8)
        End If

        ' When the dark theme flag is "1", the form takes Form64's background and a light link
        ' color that stays readable on it.
        If Form64.isOn.Text = "1" Then
            BackColor = Form64.BackColor
            TextBox2.BackColor = Form64.BackColor
            LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
        End If

        ' Timer1 keeps polling the drives until the form closes; Timer2 fires once to move focus.
        Timer1.Enabled = True
        Timer2.Enabled = True


    End Sub

    ''' <summary>
    ''' Builds an entry "X:" plus " [label]" for each drive and rebuilds ListBox1 only when the
    ''' concatenation differs from lastDrives, so repeated timer ticks keep the user's selection.
    ''' </summary>
    Sub EinlesenLaufwerke()
        On Error Resume Next
        Dim laufwerk As String
        Dim i As Integer
        Dim lastcheck As String = ""

        For i = 0 To My.Computer.FileSystem.Drives.Count - 1
            laufwerk = Microsoft.VisualBasic.Left(My.Computer.FileSystem.Drives(i).ToString, 2)
            If My.Computer.FileSystem.Drives(i).VolumeLabel = "" Then
            Else
                laufwerk = laufwerk & " [" & My.Computer.FileSystem.Drives(i).VolumeLabel & "]"
            End If
            lastcheck = lastcheck & laufwerk
        Next

        ' Same signature, same drives: the list and its selection are left untouched.
        If lastDrives = lastcheck Then
            Exit Sub
        Else
            ' The rebuild enumerates the drives a second time rather than reusing the first pass,
            ' and stores the new signature as it adds each entry.
            lastDrives = ""
            ListBox1.Items.Clear()
            For i = 0 To My.Computer.FileSystem.Drives.Count - 1
                laufwerk = Microsoft.VisualBasic.Left(My.Computer.FileSystem.Drives(i).ToString, 2)
                If My.Computer.FileSystem.Drives(i).VolumeLabel = "" Then
                Else
                    laufwerk = laufwerk & " [" & My.Computer.FileSystem.Drives(i).VolumeLabel & "]"
                End If
                lastDrives = lastDrives & laufwerk
                ListBox1.Items.Add(laufwerk)
            Next
            ' Any rebuild voids the earlier choice, so Button1 asks for a drive again.
            driveSelected = 0
        End If

    End Sub

    ''' <summary>
    ''' Stops the drive polling before closing without copying anything.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Timer1.Enabled = False
        Close()
    End Sub

    ''' <summary>
    ''' Checks in order that a drive is chosen, that the target is not a UNC path or on the source
    ''' drive, that it exists, that the source is ready and that there is enough space, then
    ''' prepares the copy and opens Form21.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        If driveSelected = 0 Then
            If Form2.lang.Text = "1" Then
                MsgBox("Please select a drive first.", MsgBoxStyle.Information, Text)
            Else
                MsgBox("Sie müssen ein Laufwerk auswählen.", MsgBoxStyle.Information, Text)
            End If
            Exit Sub
        End If
        ' A "\\server\share" target is rejected because every later step treats the first two
        ' characters as a drive letter.
        If Microsoft.VisualBasic.Left(TextBox1.Text, 2) = "\\" Then
            If Form2.lang.Text = "1" Then
                MsgBox("Assign a drive letter to a network drive via " & Chr(34) & "Drive – Connect to Network Drive..." & Chr(34) & " and use it to address it.", MsgBoxStyle.Critical, Text)
            Else
                MsgBox("Weisen Sie einem Netzlaufwerk mit der Funktion " & Chr(34) & "Laufwerk – Netzlaufwerk verbinden..." & Chr(34) & " einen Laufwerksbuchstaben zu und sprechen Sie es darüber an.", MsgBoxStyle.Critical, Text)
            End If
            Exit Sub

        End If

        ' Source "D: [Data]" and target "d:\Backup\" both reduce to "d:" and are refused.
        If LCase(Microsoft.VisualBasic.Left(ListBox1.Text, 2)) = LCase(Microsoft.VisualBasic.Left(TextBox1.Text, 2)) Then
            If Form2.lang.Text = "1" Then
                MsgBox("Source and destination drive must not be identical. Select an other destination folder.", MsgBoxStyle.Critical, Text)
            Else
                MsgBox("Quell- und Ziellaufwerk dürfen nicht identisch sein. Wählen Sie einen anderen Ziel-Ordner aus.", MsgBoxStyle.Critical, Text)
            End If
            Exit Sub
        End If

        If TextBox1.Text = "" Then
            If Form2.lang.Text = "1" Then
                MsgBox("Please select a destination path first.", MsgBoxStyle.Information, Text)
            Else
                MsgBox("Sie müssen einen Zielordner auswählen.", MsgBoxStyle.Information, Text)
            End If
            Exit Sub
        End If

        If My.Computer.FileSystem.DirectoryExists(TextBox1.Text) = False Then
            If Form2.lang.Text = "1" Then
                MsgBox("The destination folder does not exist.", MsgBoxStyle.Critical, Text)
            Else
                MsgBox("Der Zielordner existiert nicht.", MsgBoxStyle.Critical, Text)
            End If
            Exit Sub
        End If


        Dim d As System.IO.DriveInfo
        Dim d2 As System.IO.DriveInfo
        Dim AvailFreeSpace As Long
        Dim neededFreeSpace As Long

        d = My.Computer.FileSystem.GetDriveInfo(Microsoft.VisualBasic.Left(ListBox1.Text, 2))
        If ListBox1.Text = "" OrElse d Is Nothing OrElse Not d.IsReady Then
            If Form2.lang.Text = "1" Then
                MsgBox("The selected drive is not ready.", MsgBoxStyle.Critical, Text)
            Else
                MsgBox("Das ausgewählte Laufwerk ist nicht bereit.", MsgBoxStyle.Critical, Text)
            End If
            Exit Sub
        End If
        d2 = My.Computer.FileSystem.GetDriveInfo(Microsoft.VisualBasic.Left(TextBox1.Text, 2))
        AvailFreeSpace = 0
        neededFreeSpace = 0
        ' Needed space is the source's used space: a 500 GB volume with 200 GB free needs 300 GB
        ' free on the destination drive.
        neededFreeSpace = d.TotalSize - d.TotalFreeSpace
        AvailFreeSpace = d2.TotalFreeSpace


        If neededFreeSpace > AvailFreeSpace Then
            ' With Prevent_Space_Block set to 1 the shortage only warns and the copy continues;
            ' otherwise it aborts.
            If GetSetting("Operation Center x64 Platform", "Settings", "Prevent_Space_Block", 0) = 1 Then
                If Form2.lang.Text = "1" Then
                    MsgBox("The destination drive does not have enough space", MsgBoxStyle.Exclamation, Text)
                Else
                    MsgBox("Das Ziellaufwerk verfügt nicht über ausreichend Speicherplatz.", MsgBoxStyle.Exclamation, Text)
                End If
            Else
                If Form2.lang.Text = "1" Then
                    MsgBox("The destination drive does not have enough space", MsgBoxStyle.Critical, Text)
                Else
                    MsgBox("Das Ziellaufwerk verfügt nicht über ausreichend Speicherplatz.", MsgBoxStyle.Critical, Text)
                End If
                Exit Sub
            End If
        End If

        Dim file As String
        ' The list is refilled with full paths such as "D:\name" for every root file and folder of
        ' the source, including hidden, system and read-only ones.
        Form2.DateiOps.Items.Clear()

        file = Dir(Microsoft.VisualBasic.Left(ListBox1.Text, 2) & "\*.*", FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory)

        While file <> ""
            Form2.DateiOps.Items.Add(Microsoft.VisualBasic.Left(ListBox1.Text, 2) & "\" & file)
            file = Dir()

        End While

        ' The destination gets a trailing backslash and is saved as the default for the next
        ' opening.
        Form2.DateiOpsZielpfad.Text = TextBox1.Text
        If Microsoft.VisualBasic.Right(Form2.DateiOpsZielpfad.Text, 1) = "\" Then
        Else
            Form2.DateiOpsZielpfad.Text = Form2.DateiOpsZielpfad.Text & "\"
        End If
        SaveSetting("Operation Center x64 Platform", "Settings", "Copy_Drive_Pfad", Form2.DateiOpsZielpfad.Text)

        'überprüfung of der zielordner leer ist
        Dim dummy As String
        Dim i As Integer

        ' Appends "*.*" directly to the target path handed on, which always ends with a
        ' backslash.
        dummy = Dir(Form2.DateiOpsZielpfad.Text & "*.*", FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory)
        ' The loop stops at the first entry that is not "." or "..", so i ends as either 0 (empty
        ' folder) or 1.
        i = 0
        While dummy <> ""
            If dummy = "." Or dummy = ".." Then
            Else
                i = i + 1
            End If

            If i > 0 Then
                Exit While
            End If

            dummy = Dir()

        End While

        ' A non-empty destination needs confirmation, because existing files will be replaced.
        If i = 1 Then
            Dim meldung As String

            meldung = "Der Zielordner ist nicht leer. Bereits vorhandene Dateien werden überschrieben. Möchten Sie trotzdem fortfahren?"
            If Form2.lang.Text = "1" Then
                meldung = "The selected destination folder is not empty. Existing files will be replaced. Do you want to continue?"
            End If

            Dim result As MsgBoxResult
            result = MsgBox(meldung, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, Text)

            If result = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        ' Polling stops and this dialog hides while Form21 runs modally; it closes only after
        ' Form21 returns.
        Timer1.Enabled = False
        Hide()
        Form1.Activate()
        Form21.initForm()
        Form21.ShowDialog()

        Close()

    End Sub


    ''' <summary>
    ''' Opens the shared folder browser at the current path, or at the Desktop if that path does not
    ''' exist, and accepts only a left-click.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            If Form2.lang.Text = "1" Then
                Form1.FolderBrowserDialog1.Description = "Select a destination folder:"
            Else
                Form1.FolderBrowserDialog1.Description = "Wählen Sie einen Ziel-Ordner aus:"
            End If

            If My.Computer.FileSystem.DirectoryExists(TextBox1.Text) Then
                Form1.FolderBrowserDialog1.SelectedPath = TextBox1.Text
            Else
                Form1.FolderBrowserDialog1.SelectedPath = Microsoft.VisualBasic.FileIO.SpecialDirectories.Desktop
            End If
3:

            ' The label 3 above lets a rejected choice reopen the browser; Cancel leaves TextBox1
            ' unchanged.
            If Form1.FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            Else
                Exit Sub
            End If

            Dim pfad As String

            pfad = Form1.FolderBrowserDialog1.SelectedPath
            If Microsoft.VisualBasic.Right(pfad, 1) = "\" Then
            Else
                pfad = pfad & "\"
            End If
            ' checkIfOptical reports through Form2.isOptical; on "1" the error is shown and the
            ' browser reopens, until a writable folder is picked or the user cancels.
            Form1.checkIfOptical(Microsoft.VisualBasic.Left(pfad, 2))
            If Form2.isOptical.Text = "1" Then
                Cursor = Cursors.Arrow
                If Form2.lang.Text = "1" Then
                    MsgBox("The selected drive is read-only.", MsgBoxStyle.Critical, Text)
                Else
                    MsgBox("Das ausgewählte Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Critical, Text)
                End If
                GoTo 3
            End If

            TextBox1.Text = pfad
        Else
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' Selecting all on focus lets a typed path replace the old one at once.
    ''' </summary>
    Private Sub TextBox1_GotFocus(sender As Object, e As EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next
        TextBox1.SelectAll()
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub

    ''' <summary>
    ''' Help is shown by the external program, started with the /help30 switch.
    ''' </summary>
    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        Call Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help30", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Closing stops the polling; Timer2 has already turned itself off.
    ''' </summary>
    Private Sub Form20_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Runs on every tick; when the drive signature is unchanged it does nothing to the list.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        EinlesenLaufwerke()
    End Sub

    ''' <summary>
    ''' Fires once after initForm, disables itself, then puts focus on the drive list so it can be
    ''' used from the keyboard.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
        ListBox1.Focus()
    End Sub

    ''' <summary>
    ''' Any index change, including the preselection in initForm, marks a drive as chosen.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        On Error Resume Next
        driveSelected = 1
    End Sub

    Private Sub Form20_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
