' Copies photos from a removable or optical drive, or from files picked one by one on another USB
' device, into a destination folder under a numbered label. initForm sets the captions, restores
' the saved destination and label, fills the drive list and starts two timers. Timer1 moves focus
' to the list once, and Timer2 keeps re-reading the drives. Button1_Click checks the inputs and
' saves them. It then either hands the drive root to Form8 and runs Form12 as a modal dialog, or
' runs downloadProcedure, which shows OpenFileDialog rounds and copies each picked file itself.
Imports System.IO

Public Class Form11
    ' Starts as no drive list can be (Nothing equals ""), so the first read also fills the list
    ' when there is no removable drive.
    Dim lastDrives As String = "?"
    ''' <summary>
    ''' Set in Button1_Click to the Desktop path cut after its second backslash, counting from the
    ''' fourth character; downloadProcedure uses it to spot picks under its "appdata\" subfolder.
    ''' </summary>
    Dim homePath As String
    ''' <summary>
    ''' 0 makes the next downloadProcedure call scan the destination for the highest existing
    ''' number; Button1_Click resets it before each run.
    ''' </summary>
    Dim initdone = 0
    ''' <summary>
    ''' Counts single-file dialog rounds; above 1 the dialog title shows the file number and
    ''' multiselect is off.
    ''' </summary>
    Dim noMultiSelectCnt = 1
    ''' <summary>
    ''' Becomes 1 once a copy lands in Form4.Location.Text, so Form3.EinlesenLokal runs when the
    ''' import ends.
    ''' </summary>
    Dim filesDownloaded = 0
    ''' <summary>
    ''' Last number used for the label; each copy takes ImportCnt + 1.
    ''' </summary>
    Dim ImportCnt As Object = 0
    ''' <summary>
    ''' 0 until a pick comes from under homePath "appdata\", then 1 until the one-time notice is
    ''' shown, then 2; any value above 0 makes a single-file pick open another round.
    ''' </summary>
    Dim noMultiSelect As Object = 0
    ''' <summary>
    ''' Starts as Nothing, which compares equal to 0, so only the first dialog gets the fixed
    ''' InitialDirectory; later rounds clear it.
    ''' </summary>
    Dim selectedOnce As Object

    ''' <summary>
    ''' Called by other code to prepare the form; it ends by filling the drive list and starting
    ''' both timers.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        ' Form4.lang "1" switches captions to English; otherwise the designer captions stay.
        If Form4.lang.Text = "1" Then
            Me.Text = "Import Photos from a Memory Card"
            Label1.Text = "Import from:"
            Label2.Text = "Import to:"
            Label3.Text = "Labelling:"
            LinkLabel1.Text = "select"
            CheckBox1.Text = "Only import today's photos"
            ' Right-aligns the link with the end of TextBox1, since the English caption changes
            ' its width.
            LinkLabel1.Left = TextBox1.Left + TextBox1.Width - LinkLabel1.Width
        End If

        ' A saved font size of 9 or more gives the list 9 pt; any smaller or missing value gives 8
        ' pt.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            ListBox1.Font = New Font(ListBox1.Font.Name, 9)
        Else
            ListBox1.Font = New Font(ListBox1.Font.Name, 8)
        End If
        TextBox1.Text = GetSetting("Operation Center x64 Platform", "Settings", "Importieren_Pfad", Form4.Location.Text)
        ' A saved destination that no longer exists falls back to Form4.Location.Text.
        If Directory.Exists(TextBox1.Text) = False Then
            TextBox1.Text = Form4.Location.Text
        End If
        ' The default label only applies when none is saved, so a saved label keeps its language.
        If Form4.lang.Text = "1" Then
            TextBox2.Text = GetSetting("Operation Center x64 Platform", "Settings", "Importieren_Bezeichnung", "Imported_")
        Else
            TextBox2.Text = GetSetting("Operation Center x64 Platform", "Settings", "Importieren_Bezeichnung", "Importiert_")
        End If
        ' When Form17.isOn is "1", the form takes Form17's back colour and the link gets a light
        ' colour so it stays readable.
        If Form17.isOn.Text = "1" Then
            Me.BackColor = Form17.BackColor
            LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
        End If
        ' Filling the list before Timer2 starts lets the first tick compare against a filled
        ' lastDrives and leave the list alone.
        EinlesenLaufwerke()
        Timer1.Enabled = True
        Timer2.Enabled = True
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        ' Only a left click opens the folder dialog.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            'Open dialog
            If TextBox1.Text = "" Then
                Form3.FolderBrowserDialog1.SelectedPath = FileIO.SpecialDirectories.Desktop
            ElseIf My.Computer.FileSystem.DirectoryExists(TextBox1.Text) = True Then
                Form3.FolderBrowserDialog1.SelectedPath = TextBox1.Text
            Else
                Form3.FolderBrowserDialog1.SelectedPath = FileIO.SpecialDirectories.Desktop
            End If

            If Form4.lang.Text = "1" Then
                Form3.FolderBrowserDialog1.Description = "Select a destination folder:"
            Else
                Form3.FolderBrowserDialog1.Description = "Wählen Sie einen Ziel-Ordner aus:"
            End If
FolderSelection:
            If Form3.FolderBrowserDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                Dim o As String = Form3.FolderBrowserDialog1.SelectedPath
                ' A trailing backslash is needed because Button1_Click and downloadProcedure
                ' append file names and patterns straight onto TextBox1.Text.
                If Strings.Right(o, 1) = "\" Then
                Else
                    o = o & "\"
                End If
                ' Passes the drive part, e.g. "E:" from "E:\Photos\", and reads the result back
                ' from Form4.isOptical.
                Form3.checkIfOptical(Strings.Left(o, 2))
                If Form4.isOptical.Text = "1" Then
                    If Form4.lang.Text = "1" Then
                        MsgBox("The selected drive is read-only.", MsgBoxStyle.Critical, Me.Text)
                    Else
                        MsgBox("Das ausgewählte Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Critical, Me.Text)
                    End If
                    ' Reopens the dialog until a writable drive is chosen or the dialog is
                    ' cancelled.
                    GoTo FolderSelection
                End If
                TextBox1.Text = o
            End If
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Disables itself so the list gets focus just once after the form appears.
        Timer1.Enabled = False
        ListBox1.Focus()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        ' Polling stops before closing so no tick reads drives for a closed form.
        Timer2.Enabled = False
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim k As String
        ' Polling pauses while checking, so a tick cannot rebuild the list and clear the chosen
        ' source.
        Timer2.Enabled = False
        Form3.checkIfOptical(Strings.Left(TextBox1.Text, 2))
        If Form4.isOptical.Text = "1" Then
            If Form4.lang.Text = "1" Then
                MsgBox("The selected drive is read-only.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Das ausgewählte Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Critical, Me.Text)
            End If
        ElseIf LCase(Strings.Left(ListBox1.Text, 2)) = LCase(Strings.Left(TextBox1.Text, 2)) Then
            If Form4.lang.Text = "1" Then
                MsgBox("You must select two different drives.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Sie müssen zwei unterschiedliche Laufwerke auswählen.", MsgBoxStyle.Information, Me.Text)
            End If
        ElseIf ListBox1.Text = "" Then
            If Form4.lang.Text = "1" Then
                MsgBox("You must select a source from which you want to import photos.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Sie müssen eine Quelle auswählen, von der Sie Fotos importieren möchten.", MsgBoxStyle.Information, Me.Text)
            End If
        ElseIf TextBox1.Text = "" Then
            If Form4.lang.Text = "1" Then
                MsgBox("You must select a destination folder before you can begin.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Sie müssen einen Ziel-Ordner auswählen, bevor Sie beginnen können.", MsgBoxStyle.Information, Me.Text)
            End If
        ElseIf Directory.Exists(TextBox1.Text) = False Then
            If Form4.lang.Text = "1" Then
                MsgBox("The selected destination folder does not exist anymore. Please select an other one.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Der ausgewählte Ziel-Ordner existiert nicht mehr. Bitte wählen Sie einen anderen aus.", MsgBoxStyle.Critical, Me.Text)
            End If
        ElseIf TextBox2.Text = "" Then
            If Form4.lang.Text = "1" Then
                MsgBox("You must specify a label.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Sie müssen eine Bezeichnung angeben.", MsgBoxStyle.Information, Me.Text)
            End If
        Else
            ' Adding ReadOnly, Hidden and System to Dir still matches normal files, so any
            ' non-empty name means the folder already holds a file.
            k = Dir(TextBox1.Text & "*.*", FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System)
            If Len(k) > 0 Then
                Dim returnValue5 As Object
                If Form4.lang.Text = "1" Then
                    returnValue5 = MsgBox("The selected destination folder already contains files. Do you want to continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
                Else
                    returnValue5 = MsgBox("Der ausgewählte Ziel-Ordner enthält bereits Dateien. Möchten Sie fortfahren?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
                End If
                ' Answering No leaves the form open with polling back on, unless
                ' Form4.noDriveUpdateCurrent is "1".
                If returnValue5 = MsgBoxResult.No Then
                    If Form4.noDriveUpdateCurrent.Text <> "1" Then Timer2.Enabled = True
                    Exit Sub
                End If
            End If
            ' Settings are saved only once every check has passed.
            SaveSetting("Operation Center x64 Platform", "Settings", "Importieren_Pfad", TextBox1.Text)
            SaveSetting("Operation Center x64 Platform", "Settings", "Importieren_Bezeichnung", TextBox2.Text)
            ' Both language texts are tested because the entry's text depends on the language when
            ' the list was filled.
            If ListBox1.Text = "Anderes USB-Gerät" Or ListBox1.Text = "Other USB device" Then
                Dim z As Integer = 0
                ' Traced on "C:\Users\Name\Desktop": the loop starts at 4, past the root
                ' backslash, hits a backslash at 9 and 14, and gives "C:\Users\Name\".
                For v As Integer = 4 To Len(FileIO.SpecialDirectories.Desktop)
                    If Strings.Right(Strings.Left(FileIO.SpecialDirectories.Desktop, v), 1) = "\" Then
                        z = z + 1
                    End If
                    If z = 2 Then
                        homePath = Strings.Left(FileIO.SpecialDirectories.Desktop, v)
                        Exit For
                    End If
                Next v
                ' Resets the run state so this import rescans the destination and starts with
                ' multiselect allowed.
                initdone = 0
                filesDownloaded = 0
                ImportCnt = 0
                noMultiSelectCnt = 1
                downloadProcedure()
            Else
                Form8.Close()
                ' Form8 gets the selected drive's root (e.g. "E:\"), the image patterns, the
                ' destination and action "2"; this form hides while Form12 runs modally and closes
                ' after it returns.
                Form8.dirPath.Text = Strings.Left(ListBox1.Text, 2) & "\"
                Form8.txtSearchSpec.Text = "*.bmp;*.dib;*.gif;*.jpg;*.jpe;*.jpeg;*.jfif;*.png;*.tif;*.tiff;*.heic;*.webp"
                Form8.TempField.Text = TextBox1.Text
                Form8.Action.Text = "2"
                Me.Hide()
                Form3.Activate()
                Form12.initForm()
                If Form4.lang.Text = "1" Then
                    Form12.Text = "Import Photos"
                Else
                    Form12.Text = "Fotos importieren"
                End If
                If Form4.lang.Text = "1" Then
                    Form12.Label1.Text = "Importing is being prepared..."
                    ' Only the English branch sets the button text; German keeps the designer
                    ' caption.
                    Form12.Button1.Text = "Cancel"
                Else
                    Form12.Label1.Text = "Importieren wird vorbereitet..."
                End If
                If Form17.isOn.Text = "1" Then
                    Form12.BackColor = Form17.BackColor
                End If
                Form12.Timer1.Enabled = True
                Form12.ShowDialog()
                Me.Close()
            End If
            ' Leaving here skips the polling restart below, since an import has started.
            Exit Sub
        End If
        ' Polling resumes when the form stays open after a rejected start, unless it was off
        ' because the drive listing is slow.
        If Form4.noDriveUpdateCurrent.Text <> "1" Then Timer2.Enabled = True
    End Sub

    Private Sub TextBox2_GotFocus(sender As Object, e As EventArgs) Handles TextBox2.GotFocus
        On Error Resume Next
        TextBox2.SelectAll()
    End Sub
    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help52", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        EinlesenLaufwerke()
    End Sub
    ''' <summary>
    ''' Builds a signature of the removable and CD drives, e.g. "E: [CARD]F:" for labelled E and
    ''' unlabelled F. The list is rebuilt only when the signature changes, so unchanged ticks keep
    ''' the user's selection.
    ''' </summary>
    Public Sub EinlesenLaufwerke()
        On Error Resume Next
        Dim x As String
        Dim k As Integer
        Dim liste As String = ""
        For k = 0 To My.Computer.FileSystem.Drives.Count - 1
            If My.Computer.FileSystem.Drives.Item(k).DriveType = IO.DriveType.Removable Or My.Computer.FileSystem.Drives.Item(k).DriveType = IO.DriveType.CDRom Then
                x = Strings.Left(My.Computer.FileSystem.Drives.Item(k).ToString, 2)
                If My.Computer.FileSystem.Drives.Item(k).VolumeLabel = "" Then
                Else
                    x = x & " [" & My.Computer.FileSystem.Drives.Item(k).VolumeLabel & "]"
                End If
                liste = liste & x
            End If
        Next
        If lastDrives = liste Then
        Else
            ' lastDrives is rebuilt in the same pass that refills the list, so both stay in step.
            lastDrives = ""
            ListBox1.Items.Clear()
            For k = 0 To My.Computer.FileSystem.Drives.Count - 1
                If My.Computer.FileSystem.Drives.Item(k).DriveType = IO.DriveType.Removable Or My.Computer.FileSystem.Drives.Item(k).DriveType = IO.DriveType.CDRom Then
                    x = Strings.Left(My.Computer.FileSystem.Drives.Item(k).ToString, 2)
                    If My.Computer.FileSystem.Drives.Item(k).VolumeLabel = "" Then
                    Else
                        x = x & " [" & My.Computer.FileSystem.Drives.Item(k).VolumeLabel & "]"
                    End If
                    lastDrives = lastDrives & x
                    ListBox1.Items.Add(x)
                End If
            Next
            ' The other-device entry is always last, even when no drive is listed.
            If Form4.lang.Text = "1" Then
                ListBox1.Items.Add("Other USB device")
            Else
                ListBox1.Items.Add("Anderes USB-Gerät")
            End If
            ' The rebuild drops the selection, so the checkbox is re-enabled to match no
            ' other-device choice.
            CheckBox1.Enabled = True
        End If
    End Sub

    Sub downloadProcedure()
        On Error Resume Next
        Dim i As Integer
        ' Runs once per import: ImportCnt ends as the highest number in 0 to 99999 that has a
        ' matching file. Example: Imported_00003.jpg and Imported_00007.png give 7, so the next
        ' copy is 00008; with no labelled files it stays 0.
        If initdone = 0 Then
            Me.Cursor = Cursors.WaitCursor
            Dim RiAblage As String
            Dim RiDatei As String
            RiAblage = Dir(TextBox1.Text & TextBox2.Text & "*.*", FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System)
            If Len(RiAblage) > 0 Then
                For ri = 0 To 99999
                    RiDatei = ""
                    RiDatei = Dir(TextBox1.Text & TextBox2.Text & Format(ri, "00000") & "*.*", FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System)
                    If Len(RiDatei) > 0 Then ImportCnt = ri
                Next
            End If
            initdone = 1
            Me.Cursor = Cursors.Arrow
        End If

        If noMultiSelectCnt > 1 Then
            If Form4.lang.Text = "1" Then
                OpenFileDialog1.Title = "Import Photos from a USB Device (File " & noMultiSelectCnt.ToString & ")"
            Else
                OpenFileDialog1.Title = "Fotos von einem USB-Gerät importieren (Datei " & noMultiSelectCnt.ToString & ")"
            End If
            OpenFileDialog1.Multiselect = False
        Else
            If Form4.lang.Text = "1" Then
                OpenFileDialog1.Title = "Import Photos from a USB Device"
            Else
                OpenFileDialog1.Title = "Fotos von einem USB-Gerät importieren"
            End If
            OpenFileDialog1.Multiselect = True
        End If

        OpenFileDialog1.FileName = ""
        If selectedOnce = 0 Then
            OpenFileDialog1.InitialDirectory = "::{20D04FE0-3AEA-1069-A2D8-08002B30309D}"
        Else
            OpenFileDialog1.InitialDirectory = ""
        End If
        OpenFileDialog1.DefaultExt = "*.bmp;*.dib;*.jpg;*.jpe;*.jpeg;*.jfif;*.png"
        OpenFileDialog1.FileName = ""
        If Form4.lang.Text = "1" Then
            OpenFileDialog1.Filter = "All Supported Graphics Formats|*.png;*.bmp;*.dib;*.jpg;*.jpe;*.jpeg;*.jfif|Bitmaps (*.bmp,*.dib)|*.bmp;*.dib|JPEG Files (*.jpg,*.jpe;*.jpeg;*.jfif)|*.jpg;*.jpe;*.jpeg;*.jfif|PNG Files (*.png)|*.png|All Files (*.*)|*.*"
        Else
            OpenFileDialog1.Filter = "Alle unterstützten Grafikformate|*.bmp;*.dib;*.jpg;*.jpe;*.jpeg;*.jfif;*.png|Bitmaps (*.bmp,*.dib)|*.bmp;*.dib|JPEG-Dateien (*.jpg,*.jpeg;*.jfif)|*.jpg;*.jpe;*.jpeg;*.jfif|PNG-Dateien (*.png)|*.png|Alle Dateien (*.*)|*.*"
        End If
        ' Cancelling skips to the end: the form closes, and Form3 refreshes if any file landed in
        ' Form4.Location.
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            Dim drives As System.IO.DriveInfo() = System.IO.DriveInfo.GetDrives()
            Dim d As System.IO.DriveInfo
            ' Only the first picked file's drive is checked; files under homePath "appdata\" or on
            ' a removable drive pass.
            For Each d In drives
                If LCase(Strings.Left(d.Name, 2)) = LCase(Strings.Left(OpenFileDialog1.FileNames(0).ToString, 2)) Then
                    If LCase(homePath & "appdata\") = LCase(Strings.Left(OpenFileDialog1.FileNames(0).ToString, Len(homePath & "appdata\"))) Then
                        If noMultiSelect = 0 Then
                            noMultiSelect = 1
                            Exit For
                        Else
                            Exit For
                        End If
                    ElseIf d.DriveType = IO.DriveType.Removable Then
                    Else
                        If Form4.lang.Text = "1" Then
                            MsgBox("The selected drive is not a supported USB device.", MsgBoxStyle.Information, "Import Photos from a USB Device")
                        Else
                            MsgBox("Das ausgewählte Laufwerk ist kein unterstütztes USB-Gerät.", MsgBoxStyle.Information, "Fotos von einem USB-Gerät importieren")
                        End If
                        ' Any other drive shows a notice and reopens the dialog in a nested call;
                        ' Exit Sub stops this call from copying after that call returns.
                        downloadProcedure()
                        Exit Sub
                    End If
                End If
            Next
            selectedOnce = 1

            Me.Cursor = Cursors.WaitCursor

            For i = 0 To OpenFileDialog1.FileNames.Count - 1
                Dim z As String
                Dim y As Integer
                z = ""
                ' Takes the text after the last slash or backslash; a path with neither leaves z
                ' empty and ends the application.
                For y = Len(OpenFileDialog1.FileNames(i).ToString) To 1 Step -1
                    If Strings.Right(Strings.Left(OpenFileDialog1.FileNames(i).ToString, y), 1) = "\" Or Strings.Right(Strings.Left(OpenFileDialog1.FileNames(i).ToString, y), 1) = "/" Then
                        z = Strings.Right(OpenFileDialog1.FileNames(i).ToString, Len(OpenFileDialog1.FileNames(i).ToString) - y)
                        Exit For
                    End If
                Next
                If z = "" Then
                    MsgBox("Es trat ein Fehler auf.", MsgBoxStyle.Critical, Me.Text)

                    Application.Exit()
                End If
                Dim e As String
                e = ""
                ' Takes the extension after the last dot, keeping its case, e.g. "IMG_0012.JPG"
                ' gives "JPG"; without a dot e stays "" and the target name ends in ".".
                For y = Len(OpenFileDialog1.FileNames(i).ToString) To 1 Step -1
                    If Strings.Right(Strings.Left(OpenFileDialog1.FileNames(i).ToString, y), 1) = "." Then
                        e = Strings.Right(OpenFileDialog1.FileNames(i).ToString, Len(OpenFileDialog1.FileNames(i).ToString) - y)
                        Exit For
                    End If
                Next
                ' Example: destination "D:\Pics\", label "Imported_", ImportCnt 7 gives
                ' "D:\Pics\Imported_00008.JPG", overwriting any file of that name.
                ImportCnt = ImportCnt + 1
                ' Clearing first makes Err.Number reflect only this copy; a failed copy still uses
                ' up its number.
                Err.Clear()
                FileIO.FileSystem.CopyFile(OpenFileDialog1.FileNames(i).ToString, TextBox1.Text & TextBox2.Text & Format(ImportCnt, "00000") & "." & e, True)
                If Err.Number > 0 Then MsgBox("Die Datei """ & OpenFileDialog1.FileNames(i).ToString & """ konnte nicht importiert werden.", MsgBoxStyle.Critical, Me.Text)
                If TextBox1.Text = Form4.Location.Text Then filesDownloaded = 1
            Next
            ' The single-file notice is shown once per form; setting 2 keeps single-file rounds
            ' going without repeating it.
            If noMultiSelect = 1 Then
                noMultiSelect = 2
                If Form4.lang.Text = "1" Then
                    MsgBox("The USB device does not support downloading several files at once. If you want to download more than one file select the files one by one.", MsgBoxStyle.Information, "Import Photos from a USB Device")
                Else
                    MsgBox("Das USB-Gerät unterstützt nicht das gleichzeitige Herunterladen mehrerer Dateien auf einmal. Wenn Sie mehrere Dateien herunterladen möchten, wählen Sie diese nach und nach aus.", MsgBoxStyle.Information, "Fotos von einem USB-Gerät importieren")
                End If
            End If
            ' One file picked in single-file mode opens the next round in a nested call. Picking
            ' several files or cancelling ends the chain, and each outer call then exits.
            If OpenFileDialog1.FileNames.Count = 1 And noMultiSelect > 0 Then
                Me.Cursor = Cursors.Arrow
                noMultiSelectCnt = noMultiSelectCnt + 1
                downloadProcedure()
                Exit Sub
            End If
        End If
        Me.Cursor = Cursors.Arrow

        If filesDownloaded = 1 Then Form3.EinlesenLokal()
        Me.Close()
    End Sub

    Private Sub Form11_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Stops polling however the form is closed.
        Timer2.Enabled = False
    End Sub

    Private Sub Form11_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        On Error Resume Next
        ' The today-only option is disabled for the other-device entry and enabled for any drive
        ' entry.
        If ListBox1.Text = "Anderes USB-Gerät" Or ListBox1.Text = "Other USB device" Then
            CheckBox1.Enabled = False
        Else
            CheckBox1.Enabled = True
        End If
    End Sub
End Class
