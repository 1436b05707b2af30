Public Class Form46
    Dim closingOnce = 0
    Dim abbruch = 0
    Dim DriveWatcher As String
    Dim DrivePreSelected As String
    Dim insideCrawl = 0
    Dim lastFontArt
    Dim lastTS0
    Dim lastTS As String
    Dim WorkDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"

    Private Sub Form46_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        On Error Resume Next
        ' Under Mono Application.Exit raises FormClosing again; the close runs once.
        If closingOnce = 1 Then Exit Sub
        closingOnce = 1
        abbruch = 1
        If insideCrawl = 1 Then
            Form3.CancelSearch.Text = "1"
            e.Cancel = False
        Else
            FileSystem.FileClose(9)
            Dim dataPath As String = FileIO.SpecialDirectories.AllUsersApplicationData & "\"
            System.IO.File.SetAttributes(WorkDir & "~checkdrive.tmp", vbNormal)
            My.Computer.FileSystem.DeleteFile(WorkDir & "~checkdrive.tmp")

            If lastTS0 = 1 Then
                'Nicht mehr entfernen, bis nicht eine andere Instanz schließt.
            Else
                DeleteSetting("Operation Center x64 Platform", "Timestamp", "checkdrive")
            End If
            Application.Exit()
        End If
    End Sub

    Private Sub Form46_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.Icon = Form1.Icon
        On Error Resume Next

        If GetSetting("Operation Center x64 Platform", "Timestamp", "checkdrive") = Microsoft.VisualBasic.Left(TimeString, 5) Then
            lastTS0 = 1
            Application.Exit()
        Else
            Me.Icon = Form1.Icon
            EinlesenLaufwerke()

            If Len(Command) > 11 Then
                For i As Integer = 0 To ComboBox1.Items.Count - 1
                    If LCase(Microsoft.VisualBasic.Left(ComboBox1.Items(i).ToString, 1)) = LCase(Microsoft.VisualBasic.Right(Command, 1)) Then
                        ComboBox1.SelectedIndex = i
                        Exit For
                    End If
                Next
            End If

            If Form1.lang.Text = "1" Then
                Me.Text = "Check Drive"
                CheckBox1.Text = "&Fix errors"
                CheckBox2.Text = "&Search for bad sectors"
                Label1.Text = "Select a volume:"
                Label5.Text = "This makes the check longer. Press F1 for more information."
                LinkLabel1.Text = "Start the check"
                LinkLabel2.Text = "Done"
                LinkLabel3.Text = "Check the next time you start your PC"
            End If

            If Form60.isOn.Text = "1" Then
                Me.BackColor = Form60.BackColor
                LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
                LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
                LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)

                LinkLabel2.ActiveLinkColor = Color.FromArgb(224, 224, 255)
                LinkLabel2.VisitedLinkColor = Color.FromArgb(224, 224, 255)
                LinkLabel2.LinkColor = Color.FromArgb(224, 224, 255)

                LinkLabel3.ActiveLinkColor = Color.FromArgb(224, 224, 255)
                LinkLabel3.VisitedLinkColor = Color.FromArgb(224, 224, 255)
                LinkLabel3.LinkColor = Color.FromArgb(224, 224, 255)
            End If

            confirm.Left = LinkLabel3.Left + LinkLabel3.Width

            Timer1.Enabled = True
            Timer2.Enabled = True
            Timer2_Tick(Me, e)

            Me.Opacity = 1
        End If
    End Sub

    Sub EinlesenLaufwerke()
        On Error Resume Next
        DriveWatcher = ""
        Dim X As String
        Dim Y As Integer = 0
        ComboBox1.Items.Clear()

        For i As Object = 0 To My.Computer.FileSystem.Drives.Count - 1
            X = Microsoft.VisualBasic.Left(My.Computer.FileSystem.Drives(i).ToString, 2)
            If Len(My.Computer.FileSystem.Drives(i).VolumeLabel) > 0 Then
                X = X & " [" & My.Computer.FileSystem.Drives(i).VolumeLabel & "]"
                If LCase(Microsoft.VisualBasic.Left(X, 2)) = LCase(DrivePreSelected) & ":" Then
                    Y = i
                End If
            End If
            DriveWatcher = DriveWatcher & X
            ComboBox1.Items.Add(X)
        Next 

        ComboBox1.SelectedIndex = Y
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next

        If lastTS = Microsoft.VisualBasic.Left(TimeString, 5) Then
        Else
            lastTS = Microsoft.VisualBasic.Left(TimeString, 5)
            SaveSetting("Operation Center x64 Platform", "Timestamp", "checkdrive", lastTS)
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Dim X As String
        Dim Y As String = ""

        For i As Integer = 0 To My.Computer.FileSystem.Drives.Count - 1
            X = Microsoft.VisualBasic.Left(My.Computer.FileSystem.Drives(i).ToString, 2)
            If Len(My.Computer.FileSystem.Drives(i).VolumeLabel) > 0 Then
                X = X & " [" & My.Computer.FileSystem.Drives(i).VolumeLabel & "]"
            End If
            Y = Y & X
        Next
        If DriveWatcher = Y Then Exit Sub

        EinlesenLaufwerke()
    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help63", vbNormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        Me.Cursor = Cursors.AppStarting

        If CheckBox1.Enabled = False And CheckBox2.Enabled = False Then
            For i As Integer = 0 To My.Computer.FileSystem.Drives.Count - 1
                If LCase(Microsoft.VisualBasic.Left(My.Computer.FileSystem.Drives(i).Name, 2)) = LCase(Microsoft.VisualBasic.Left(ComboBox1.Text, 2)) Then
                    If My.Computer.FileSystem.Drives(i).DriveType <> IO.DriveType.CDRom Then
                        Me.Close()
                        Exit Sub
                    End If
                End If
            Next
            If My.Computer.FileSystem.DirectoryExists(Microsoft.VisualBasic.Left(ComboBox1.Text, 2) & "\") = False Then
                Me.Cursor = Cursors.Arrow
                If Form1.lang.Text = "1" Then
                    MsgBox("There is no storage medium inserted.", vbCritical, Me.Text)
                Else
                    MsgBox("Es ist kein Speichermedium eingelegt.", vbCritical, Me.Text)
                End If
                Exit Sub
            End If

            Step0.Visible = False
            AcceptButton = Nothing
            If Form1.lang.Text = "1" Then
                Label2.Text = "The optical drive " & UCase(Microsoft.VisualBasic.Left(ComboBox1.Text, 2)) & " is being checked..."
                Label3.Text = "The check is completed. No errors were found."
                Label4.Text = "At least one file could not be read"
            Else
                Label2.Text = "Das optische Laufwerk " & UCase(Microsoft.VisualBasic.Left(ComboBox1.Text, 2)) & " wird überprüft..."
            End If
            Step1.Visible = True

            Timer3.Enabled = True
            Exit Sub
        End If

        Dim Synonym As String
        If Form1.lang.Text = "1" Then
            Synonym = "Drive " & Microsoft.VisualBasic.Left(ComboBox1.Text, 2) & " is being checked..."
        Else
            Synonym = "Laufwerk " & Microsoft.VisualBasic.Left(ComboBox1.Text, 2) & " wird " & ChrW(129) & "berpr" & ChrW(129) & "ft..."
        End If

        If CheckBox1.Checked = False Then
            FileSystem.FileOpen(1, WorkDir & "~checkdrive.bat", OpenMode.Output)
            FileSystem.PrintLine(1, "@echo off")
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                    If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 3 Then
                        FileSystem.PrintLine(1, "color 0F")
                    End If
                    If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then
                        FileSystem.PrintLine(1, "color 0A")
                    End If
                    If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
                        FileSystem.PrintLine(1, "color 06")
                    End If
                    If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then
                        FileSystem.PrintLine(1, "color 09")
                    End If
                Else
                    FileSystem.PrintLine(1, "color 8F")
                End If
            Else
                FileSystem.PrintLine(1, "color F0")
            End If
            FileSystem.PrintLine(1, "cls")
            FileSystem.PrintLine(1, "echo " & Synonym)
            FileSystem.PrintLine(1, "echo.")
            FileSystem.PrintLine(1, "chkdsk " & Microsoft.VisualBasic.Left(ComboBox1.Text, 2))
            FileSystem.PrintLine(1, "echo.")
            FileSystem.PrintLine(1, "pause")
            FileSystem.PrintLine(1, "cls")
            FileSystem.FileClose(1)
        Else
            Dim switch As String = ""
            If CheckBox1.Checked = True Then
                switch = " /F"
            End If

            If CheckBox2.Enabled = True And CheckBox2.Checked = True Then
                switch = switch & " /R"
            End If

            FileSystem.FileOpen(1, WorkDir & "~checkdrive.bat", OpenMode.Output)
            FileSystem.PrintLine(1, "@echo off")
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                    If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 3 Then
                        FileSystem.PrintLine(1, "color 0F")
                    End If
                    If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then
                        FileSystem.PrintLine(1, "color 0A")
                    End If
                    If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
                        FileSystem.PrintLine(1, "color 06")
                    End If
                    If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then
                        FileSystem.PrintLine(1, "color 09")
                    End If
                Else
                    FileSystem.PrintLine(1, "color 8F")
                End If
            Else
                FileSystem.PrintLine(1, "color F0")
            End If
            FileSystem.PrintLine(1, "cls")
            FileSystem.PrintLine(1, "echo " & Synonym)
            FileSystem.PrintLine(1, "echo.")
            FileSystem.PrintLine(1, "chkdsk " & Microsoft.VisualBasic.Left(ComboBox1.Text, 2) & switch)
            FileSystem.PrintLine(1, "echo.")
            FileSystem.PrintLine(1, "pause")
            FileSystem.FileClose(1)
        End If

        If LCase(Microsoft.VisualBasic.Left(ComboBox1.Text, 2)) = "c:" Then
            Dim dataPath As String = FileIO.SpecialDirectories.AllUsersApplicationData & "\"
            FileSystem.FileOpen(1, dataPath & "~exec_as_admin.tmp", OpenMode.Output)
            FileSystem.PrintLine(1, WorkDir & "~checkdrive.bat")
            FileSystem.PrintLine(1, Fix((DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalSeconds).ToString)
            FileSystem.FileClose(1)
            SaveSetting("Operation Center x64 Platform", "Temporary", "EAA", FileLen(dataPath & "~exec_as_admin.tmp"))
            DeleteSetting("Operation Center x64 Platform", "Temporary", "Admin_Run_Hidden")
            If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\is_ws") Then
                Shell("""" & My.Application.Info.DirectoryPath & "\OC-all-CPUs-A.exe""", vbNormalFocus)
            Else
                Shell("explorer.exe """ & My.Application.Info.DirectoryPath & "\OC-all-CPUs-A.exe""", vbNormalFocus)
            End If
        Else
            Shell(WorkDir & "~checkdrive.bat", vbNormalFocus)
        End If
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        If insideCrawl = 1 Then
            abbruch = 1
            Exit Sub
        End If
        Me.Close()
    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        Timer3.Enabled = False

        Form1.startExtSignals()

        Form3.CancelSearch.Text = "0"
        Form3.Close()
        Form3.dirPath.Text = Microsoft.VisualBasic.Left(ComboBox1.Text, 2) & "\"
        Form3.txtSearchSpec.Text = "*.*"
        Form3.Action.Text = "3"
        insideCrawl = 1
        FileSystem.FileOpen(9, WorkDir & "~checkdrive.tmp", OpenMode.Output)
        Form3.cmdSearch_Click(Me, e)
        FileSystem.FileClose(9)
        Do
            My.Application.DoEvents()
        Loop Until Form3.GoOn.Text = "1"
        insideCrawl = 0

        If abbruch = 1 Then
            Me.Close()
            Exit Sub
        End If

        Dim Y As Long = 0
        Dim lastFilename As String
        FileSystem.FileOpen(9, WorkDir & "~checkdrive.tmp", OpenMode.Input)
        Do While Not EOF(9)
            lastFilename = LineInput(9)
            Y += FileSystem.FileLen(lastFilename)
        Loop
        FileSystem.FileClose(9)
        ProgressBar1.Maximum = Fix(Y / 1024 / 1024)

        Y = 0
        FileSystem.FileOpen(9, WorkDir & "~checkdrive.tmp", OpenMode.Input)
        Do While Not EOF(9)
            lastFilename = LineInput(9)
            Err.Clear()

            Dim ub As Object = 0
            ub = FileSystem.FileLen(lastFilename)

            Dim syncRead As New IO.FileStream(lastFilename, IO.FileMode.Open, IO.FileAccess.Read)
            Dim block(syncRead.Length) As Byte
            For i As Object = 1 To ub Step 10000
                If i + 10000 > FileSystem.FileLen(lastFilename) Then
                    syncRead.Read(block, i, (ub - i) + 1)
                    Y += (ub - i) + 1
                Else
                    syncRead.Read(block, i, 10000)
                    Y += 10000
                End If

                If abbruch = 1 Then
                    Exit For
                End If

                ProgressBar1.Value = Fix(Y / 1024 / 1024)
                My.Application.DoEvents()
            Next
            syncRead.Close()

            If abbruch = 1 Then
                Exit Sub
            End If

            FileSystem.FileOpen(1, lastFilename, OpenMode.Input)
            If FileLen(lastFilename) > 0 Then
                Do While Not EOF(1)
                    If Err.Number > 0 Then Exit Do
                    LineInput(1)
                Loop
            End If
            FileSystem.FileClose(1)
            If Err.Number > 0 Then
                ListBox1.Items.Add(lastFilename)
                Label4.Visible = True
            End If
        Loop
        FileSystem.FileClose(9)
        System.IO.File.SetAttributes(WorkDir & "~checkdrive.tmp", vbNormal)
        My.Computer.FileSystem.DeleteFile(WorkDir & "~checkdrive.tmp")

        ProgressBar1.Value = ProgressBar1.Maximum
        Timer4.Enabled = False
        Do
            Application.DoEvents()
        Loop Until Timer4.Enabled = False
        Step1.Visible = False

        If ListBox1.Items.Count > 0 Then
            If Form1.lang.Text = "1" Then
                Label3.Text = "The check is completed. The following files could not be read:"
            Else
                Label3.Text = "Die Prüfung ist abgeschlossen. Die folgenden Dateien konnten nicht gelesen werden:"
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
                ListBox1.Font = New Font(ListBox1.Font.Name, 9)
                lastFontArt = 1
            Else
                ListBox1.Font = New Font(ListBox1.Font.Name, 8)
                lastFontArt = 0
            End If
            ListBox1.Visible = True
            LinkLabel2.Top = LinkLabel2.Top + ListBox1.Height
            Timer5.Enabled = True
        End If

        Step2.Visible = True
        AcceptButton = LinkLabel2
        CancelButton = LinkLabel2
        If ListBox1.Items.Count > 0 Then
            Form1.extSignalAuswertung(0)
            ListBox1.Focus()
        Else
            Form1.extSignalAuswertung(1)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        On Error Resume Next
        Timer4.Enabled = False
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        On Error Resume Next
        If LCase(Microsoft.VisualBasic.Left(ComboBox1.Text, 2)) = "c:" Then
            LinkLabel3.Enabled = True
        Else
            LinkLabel3.Enabled = False
        End If
        Form1.checkIfOptical(Microsoft.VisualBasic.Left(ComboBox1.Text, 2))
        If Form1.isOptical.Text = "1" Then
            CheckBox1.Enabled = False
            CheckBox2.Enabled = False
        Else
            CheckBox1.Enabled = True
            CheckBox2.Enabled = True
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        On Error Resume Next
        If CheckBox1.Enabled = False Then Exit Sub
        If CheckBox1.Checked = True Then
            CheckBox2.Enabled = True
        Else
            CheckBox2.Enabled = False
        End If
        ComboBox1_SelectedIndexChanged(Me, e)
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then Me.Close()
    End Sub

    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            ListBox1.Font = New Font(ListBox1.Font.Name, 9)
            lastFontArt = 1
        Else
            ListBox1.Font = New Font(ListBox1.Font.Name, 8)
            lastFontArt = 0
        End If
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        On Error Resume Next
        If CheckBox2.Checked = True Then Label5.Visible = True Else Label5.Visible = False
        ComboBox1_SelectedIndexChanged(Me, e)
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.Cursor = Cursors.WaitCursor
            confirm.Visible = True
            confirm.Refresh()
            Dim dataPath As String = FileIO.SpecialDirectories.AllUsersApplicationData & "\"
            FileSystem.FileOpen(1, WorkDir & "~checkdrive.bat", OpenMode.Output)
            FileSystem.PrintLine(1, "@echo off")
            FileSystem.PrintLine(1, "cls")
            FileSystem.PrintLine(1, "fsutil dirty set " & UCase(Microsoft.VisualBasic.Left(ComboBox1.Text, 2)))
            FileSystem.FileClose(1)
            FileSystem.FileOpen(1, dataPath & "~exec_as_admin.tmp", OpenMode.Output)
            FileSystem.PrintLine(1, WorkDir & "~checkdrive.bat")
            FileSystem.PrintLine(1, Fix((DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalSeconds).ToString)
            FileSystem.FileClose(1)
            SaveSetting("Operation Center x64 Platform", "Temporary", "EAA", FileLen(dataPath & "~exec_as_admin.tmp"))

            SaveSetting("Operation Center x64 Platform", "Temporary", "Admin_Run_Hidden", 1)
            If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\is_ws") Then
                Shell("""" & My.Application.Info.DirectoryPath & "\OC-all-CPUs-A.exe""", vbHide)
            Else
                Shell("explorer.exe """ & My.Application.Info.DirectoryPath & "\OC-all-CPUs-A.exe""", vbHide)
            End If

            Dim Wait0 As Double = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
            Dim Wait1 As Double
            Do
                Wait1 = Wait0 + 850
            Loop Until Wait1 < (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds

            Me.Close()
        End If
    End Sub
End Class
