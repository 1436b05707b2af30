' Exports a list of files from a chosen folder to a CSV or plain-text file. initForm restores the
' last choices from the "Operation Center x64 Platform" settings and localizes the labels. The
' export then runs in two passes: matching paths are first written one per line to ~export.tmp in
' WorkDir, then that file is read back and each line is written to the output with the selected
' columns. Timer1 stores the current HH:MM under Timestamp/export, and initForm exits the
' application at once if that stored value equals the current minute. FormClosing removes that
' value unless this instance was the one refused.
Imports System.IO
Public Class Form54
    ''' <summary>
    ''' Set to 1 by the first FormClosing; later closes then return at once.
    ''' </summary>
    Dim closingOnce = 0

    ''' <summary>
    ''' Last HH:MM written by Timer1, kept so the setting is written only when the minute changes.
    ''' </summary>
    Dim lastTS As String
    ''' <summary>
    ''' Set to 1 only when initForm refuses to start, which tells FormClosing to leave the stored
    ''' timestamp alone.
    ''' </summary>
    Dim lastTS0

    ''' <summary>
    ''' Ends in a backslash so "~export.tmp" can be appended directly.
    ''' </summary>
    Dim WorkDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"

    ''' <summary>
    ''' Must run before the form is used: it fills the combo box, restores the folder, filter,
    ''' format and column choices, localizes the texts and starts both timers.
    ''' </summary>
    Public Sub initForm()
        ' Under Resume Next any failing step is skipped and the rest of the setup still runs.
        On Error Resume Next

        ' Left(TimeString, 5) keeps "HH:mm", so "14:07:33" becomes "14:07"; a match means the
        ' timestamp was written within the current minute, and the application exits.
        If GetSetting("Operation Center x64 Platform", "Timestamp", "export", "") = Microsoft.VisualBasic.Left(TimeString, 5) Then
            lastTS0 = 1
            Opacity = 0
            Application.Exit()
            Exit Sub
        End If

        Icon = Form1.Icon

        ComboBox1.Items.Clear()
        ComboBox1.Items.Add("Comma Separated Values")
        If Form1.lang.Text = "1" Then
            ComboBox1.Items.Add("Pure text list")
        Else
            ComboBox1.Items.Add("Reine Textliste")
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Export_Pfad", "") = "" Then
            ' With no saved path, a command line longer than 7 characters loses its first 7 and
            ' the rest is used as the folder; a 12-character command line yields its last 5
            ' characters.
            If Len(Command()) > 7 Then
                TextBox1.Text = Microsoft.VisualBasic.Right(Command(), Len(Command()) - 7)
            Else
                TextBox1.Text = FileIO.SpecialDirectories.MyDocuments & "\"
            End If
        Else
            TextBox1.Text = GetSetting("Operation Center x64 Platform", "Settings", "Export_Pfad", FileIO.SpecialDirectories.MyDocuments & "\")
        End If
        ' A saved folder that no longer exists falls back the same way; the command-line remainder
        ' itself is not checked for existence.
        If Not System.IO.Directory.Exists(TextBox1.Text) Then
            If Len(Command()) > 7 Then
                TextBox1.Text = Microsoft.VisualBasic.Right(Command(), Len(Command()) - 7)
            Else
                TextBox1.Text = FileIO.SpecialDirectories.MyDocuments & "\"
            End If
        End If

        TextBox2.Text = GetSetting("Operation Center x64 Platform", "Settings", "Export_Filter", "*.*")

        ' The saved label may be in either language, so the next lines map it to the item text of
        ' the current language.
        ComboBox1.Text = GetSetting("Operation Center x64 Platform", "Settings", "Export_Output", "Comma Separated Values")
        If Form1.lang.Text = "1" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Export_Output", "Comma Separated Values") = "Reine Textliste" Then ComboBox1.Text = "Pure text list"
        Else
            If GetSetting("Operation Center x64 Platform", "Settings", "Export_Output", "Comma Separated Values") = "Pure text list" Then ComboBox1.Text = "Reine Textliste"
        End If

        ' Checkbox settings are saved as 1 when checked and deleted when unchecked, so a missing
        ' key reads as 0 and leaves the box unchecked.
        If GetSetting("Operation Center x64 Platform", "Settings", "Export_Subfolders", 0) = 1 Then CheckBox1.Checked = True

        If GetSetting("Operation Center x64 Platform", "Settings", "Export_Col1", 0) = 1 Then CheckBox2.Checked = True

        If GetSetting("Operation Center x64 Platform", "Settings", "Export_Col2", 0) = 1 Then CheckBox3.Checked = True

        If GetSetting("Operation Center x64 Platform", "Settings", "Export_Col3", 0) = 1 Then CheckBox4.Checked = True

        If GetSetting("Operation Center x64 Platform", "Settings", "Export_Col4", 0) = 1 Then CheckBox5.Checked = True

        If GetSetting("Operation Center x64 Platform", "Settings", "Export_Col5", 0) = 1 Then CheckBox6.Checked = True

        ' Only language "1" relabels the controls; any other language keeps the texts set in the
        ' designer.
        If Form1.lang.Text = "1" Then
            Me.Text = "Export File List"
            CheckBox1.Text = "Include &subfolders"
            CheckBox2.Text = "Separate &path"
            CheckBox3.Text = "Si&ze"
            CheckBox4.Text = "&Type"
            CheckBox5.Text = "&Last modified"
            CheckBox6.Text = "&Description"
            Label1.Text = "This wizard allows you to export a list of files."
            Label2.Text = "Search this folder:"
            Label3.Text = "Output Format:"
            Label4.Text = "&File filter:"
            Label5.Text = "Fields:"
            LinkLabel1.Text = "select"
            LinkLabel2.Text = "Start export"
            SaveFileDialog1.Title = "Save As"
        End If

        ' When Form60 reports "1", its back color is taken over and both links get a light color
        ' that stays the same after visiting.
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
            LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.LinkColor = Color.FromArgb(224, 224, 255)
        End If

        ' Timer1 keeps the timestamp current; Timer2 fires once to place the initial focus.
        Timer1.Enabled = True
        Timer2.Enabled = True

    End Sub

    ''' <summary>
    ''' Ends the whole application, not just this form, and clears the timestamp so a new start in
    ''' the same minute is not refused.
    ''' </summary>
    Private Sub Form54_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Under Mono Application.Exit raises FormClosing again; the close runs once.
        If closingOnce = 1 Then Exit Sub
        closingOnce = 1
        Timer1.Enabled = False
        ' Skipped when initForm refused to start, so the stored value that caused the refusal
        ' stays in place.
        If lastTS0 <> 1 Then DeleteSetting("Operation Center x64 Platform", "Timestamp", "export")
        Application.Exit()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next

        If Form1.lang.Text = "1" Then
            FolderBrowserDialog1.Description = "Where do you want to start? Select a drive or folder:"
        Else
            FolderBrowserDialog1.Description = "Wo möchten Sie beginnen? Wählen Sie ein Laufwerk oder einen Ordner aus:"
        End If

        ' The dialog starts in the current folder only if that folder exists.
        If Len(TextBox1.Text) > 0 And System.IO.Directory.Exists(TextBox1.Text) Then FolderBrowserDialog1.SelectedPath = TextBox1.Text
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim Outpfad As String = FolderBrowserDialog1.SelectedPath
            ' The export joins folder and filter without a separator, so the path must end in a
            ' backslash.
            If Microsoft.VisualBasic.Right(Outpfad, 1) <> "\" Then Outpfad = Outpfad & "\"
            TextBox1.Text = Outpfad
        End If
    End Sub

    ''' <summary>
    ''' Runs the export on a left click: saves the choices, collects the matching paths, writes the
    ''' output, then opens it and terminates the program.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Step0 is disabled while the output is written and re-enabled only when the output
            ' file cannot be opened, so further clicks are ignored during an export.
            If Step0.Enabled = False Then Exit Sub

            ' Full_Date = 1 selects the fixed day/month/year date pattern for the Last modified
            ' column.
            Dim DateFormatDE As Integer = 0
            If GetSetting("Operation Center x64 Platform", "Settings", "Full_Date", 0) = 1 Then
                DateFormatDE = 1
            End If

            Dim i As Integer
            ' Column keys are deleted and only the checked ones are saved again, even if the save
            ' dialog is then cancelled.
            DeleteSetting("Operation Center x64 Platform", "Settings", "Export_Col1")
            DeleteSetting("Operation Center x64 Platform", "Settings", "Export_Col2")
            DeleteSetting("Operation Center x64 Platform", "Settings", "Export_Col3")
            DeleteSetting("Operation Center x64 Platform", "Settings", "Export_Col4")
            DeleteSetting("Operation Center x64 Platform", "Settings", "Export_Col5")
            If CheckBox2.Checked = True Then SaveSetting("Operation Center x64 Platform", "Settings", "Export_Col1", 1)
            If CheckBox3.Checked = True Then SaveSetting("Operation Center x64 Platform", "Settings", "Export_Col2", 1)
            If CheckBox4.Checked = True Then SaveSetting("Operation Center x64 Platform", "Settings", "Export_Col3", 1)
            If CheckBox5.Checked = True Then SaveSetting("Operation Center x64 Platform", "Settings", "Export_Col4", 1)
            If CheckBox6.Checked = True Then SaveSetting("Operation Center x64 Platform", "Settings", "Export_Col5", 1)
            ' An empty filter becomes "*.*", which matches every file.
            If TextBox2.Text = "" Then TextBox2.Text = "*.*"
            If Form1.lang.Text = "1" Then
                ' "Comma Separated Values" is the same item text in both languages, so this test
                ' works either way.
                If ComboBox1.Text = "Comma Separated Values" Then
                    SaveFileDialog1.Filter = "CSV Files (*.csv)|*.csv|All Files (*.*)|*.*"
                Else
                    SaveFileDialog1.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
                End If
            Else
                If ComboBox1.Text = "Comma Separated Values" Then
                    SaveFileDialog1.Filter = "CSV-Dateien (*.csv)|*.csv|Alle Dateien (*.*)|*.*"
                Else
                    SaveFileDialog1.Filter = "Textdateien (*.txt)|*.txt|Alle Dateien (*.*)|*.*"
                End If
            End If
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Cursor = Cursors.WaitCursor
                ' Adds a trailing separator unless the path already ends in a backslash or slash;
                ' it is then saved as the new default folder.
                If Len(TextBox1.Text) > 0 And Microsoft.VisualBasic.Right(TextBox1.Text, 1) <> "\" And Microsoft.VisualBasic.Right(TextBox1.Text, 1) <> "/" Then TextBox1.Text = TextBox1.Text & "\"
                SaveSetting("Operation Center x64 Platform", "Settings", "Export_Pfad", TextBox1.Text)
                SaveSetting("Operation Center x64 Platform", "Settings", "Export_Filter", TextBox2.Text)
                If CheckBox1.Checked = True Then
                    SaveSetting("Operation Center x64 Platform", "Settings", "Export_Subfolders", 1)
                Else
                    DeleteSetting("Operation Center x64 Platform", "Settings", "Export_Subfolders")
                End If
                SaveSetting("Operation Center x64 Platform", "Settings", "Export_Output", ComboBox1.Text)
                Form3.Close()
                Form3.dirPath.Text = TextBox1.Text
                Form3.txtSearchSpec.Text = TextBox2.Text
                ' Subfolders are handled by Form3's search with Action "3", run while ~export.tmp
                ' is open as file number 9 and closed afterwards.
                If CheckBox1.Checked = True Then
                    Form3.Action.Text = "3"
                    FileOpen(9, WorkDir & "~export.tmp", OpenMode.Output)
                    Form3.cmdSearch_Click(Me, e)
                    FileClose(9)
                Else
                    sortList.Items.Clear()
                    ' The attribute mask makes Dir also return read-only, hidden and system files,
                    ' searching only this one folder; each name is prefixed with the folder to
                    ' form a full path.
                    Dim file As String = Dir(TextBox1.Text & TextBox2.Text, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System)
                    Do While file <> ""
                        sortList.Items.Add(TextBox1.Text & file)
                        file = Dir()
                    Loop
                    FileOpen(9, WorkDir & "~export.tmp", OpenMode.Output)
                    For i = 0 To sortList.Items.Count - 1
                        PrintLine(9, sortList.Items.Item(i).ToString)
                    Next
                    FileClose(9)
                End If
                ' A zero-length temp file means no paths were found; the user is told and the
                ' export stops with Step0 still enabled.
                If FileLen(WorkDir & "~export.tmp") = 0 Then
                    Cursor = Cursors.Arrow
                    If Form1.lang.Text = "1" Then
                        MsgBox("No files were found.", MsgBoxStyle.Information, Me.Text)
                    Else
                        MsgBox("Es wurden keine Dateien gefunden.", MsgBoxStyle.Information, Me.Text)
                    End If
                    Exit Sub
                End If
                Step0.Enabled = False
                Dim instr As String, outstr As String
                FileOpen(9, WorkDir & "~export.tmp", OpenMode.Input)
                ' Under Resume Next, Err must be cleared so that Err.Number reflects only the
                ' output FileOpen; on failure the input is closed and the button is re-enabled.
                Err.Clear()
                FileOpen(10, SaveFileDialog1.FileName, OpenMode.Output)
                If Err.Number <> 0 Then
                    FileClose(9)
                    Cursor = Cursors.Arrow
                    Step0.Enabled = True
                    MsgBox(Err.Description, MsgBoxStyle.Critical, Me.Text)
                    Exit Sub
                End If
                ' Plain text output gets no header line.
                If ComboBox1.Text = "Reine Textliste" Or ComboBox1.Text = "Pure text list" Then

                Else
                    ' Header fields are added in the same order as the row fields below, each
                    ' ending in ";", so every line ends with a semicolon.
                    If CheckBox2.Checked = True Then
                        If Form1.lang.Text = "1" Then
                            outstr = "File Name;Path;"
                        Else
                            outstr = "Dateiname;Pfad;"
                        End If
                    Else
                        outstr = "Name;"
                    End If
                    If CheckBox3.Checked = True Then
                        If Form1.lang.Text = "1" Then
                            outstr = outstr & "Size;"
                        Else
                            outstr = outstr & "Größe;"
                        End If
                    End If
                    If CheckBox4.Checked = True Then
                        If Form1.lang.Text = "1" Then
                            outstr = outstr & "Type;"
                        Else
                            outstr = outstr & "Typ;"
                        End If
                    End If
                    If CheckBox5.Checked = True Then
                        If Form1.lang.Text = "1" Then
                            outstr = outstr & "Last modified;"
                        Else
                            outstr = outstr & "Zuletzt geändert;"
                        End If
                    End If
                    If CheckBox6.Checked = True Then
                        If Form1.lang.Text = "1" Then
                            outstr = outstr & "Description;"
                        Else
                            outstr = outstr & "Beschreibung;"
                        End If
                    End If
                    PrintLine(10, outstr)
                End If
                Dim type As String, fild As FileInfo
                Dim folder As String, pdescr As String
                ' Each temp-file line holds one full path and becomes one output line.
                While Not EOF(9)
                    instr = LineInput(9)
                    If ComboBox1.Text = "Reine Textliste" Or ComboBox1.Text = "Pure text list" Then
                        PrintLine(10, instr)
                    Else
                        ' FileInfo supplies the size, extension and last write time for the
                        ' optional columns.
                        fild = My.Computer.FileSystem.GetFileInfo(instr)
                        outstr = ""
                        pdescr = ";"
                        folder = ""
                        ' Scans from the end for the last backslash; for "C:\Data\a.txt" it stops
                        ' at i = 8, giving folder "C:\Data\" and name "a.txt". With no backslash
                        ' the folder stays "" and the name is the whole line.
                        For i = Len(instr) To 1 Step -1
                            If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(instr, i), 1) = "\" Then
                                folder = Microsoft.VisualBasic.Left(instr, i)
                                GoTo 10
                            End If
                        Next i
10:
                        If CheckBox2.Checked = True Then
                            outstr = Microsoft.VisualBasic.Right(instr, Len(instr) - Len(folder)) & ";" & folder & ";"
                        Else
                            outstr = instr & ";"
                        End If
                        ' "n0" adds thousands separators with no decimals, so 1234567 becomes
                        ' "1,234,567" under an English culture.
                        If CheckBox3.Checked = True Then outstr = outstr & fild.Length.ToString("n0") & ";"
                        If CheckBox4.Checked = True Then
                            type = ""
                            ' The extension without its dot is upper-cased, so ".txt" becomes "TXT
                            ' file" and then "Text file"; files without an extension are just
                            ' "File".
                            If fild.Extension = "" Then
                                If Form1.lang.Text = "1" Then
                                    type = "File"
                                Else
                                    type = "Datei"
                                End If
                            Else
                                If Form1.lang.Text = "1" Then
                                    type = UCase(Microsoft.VisualBasic.Right(fild.Extension, Len(fild.Extension) - 1)) & " file"
                                Else
                                    type = UCase(Microsoft.VisualBasic.Right(fild.Extension, Len(fild.Extension) - 1)) & "-Datei"
                                End If
                            End If
                            If Form1.lang.Text = "1" Then
                                If type = "TXT file" Then type = "Text file"
                                If type = "EXE file" Then type = "Application"
                                If type = "LNK file" Then type = "Shortcut"
                            Else
                                If type = "TXT-Datei" Then type = "Textdatei"
                                If type = "EXE-Datei" Then type = "Anwendung"
                                If type = "LNK-Datei" Then type = "Verknüpfung"
                            End If
                            outstr = outstr & type & ";"
                        End If
                        If CheckBox5.Checked = True Then
                            If DateFormatDE = 1 Then
                                ' In a custom .NET date format "/" is replaced by the current
                                ' culture's date separator; the time is always the short time
                                ' format.
                                outstr = outstr & fild.LastWriteTime.ToString("dd/MM/yyyy") & " " & FormatDateTime(fild.LastWriteTime, DateFormat.ShortTime) & ";"
                            Else
                                outstr = outstr & FormatDateTime(fild.LastWriteTime, DateFormat.ShortDate) & " " & FormatDateTime(fild.LastWriteTime, DateFormat.ShortTime) & ";"
                            End If
                        End If
                        If CheckBox6.Checked = True Then
                            ' The description is looked up by folder and file name, the same split
                            ' used for the Path column.
                            pdescr = Form36.getDescrFromFile(folder, Microsoft.VisualBasic.Right(instr, Len(instr) - Len(folder)))
                            outstr = outstr & pdescr & ";"
                        End If
                        PrintLine(10, outstr)
                    End If
                End While
                FileClose(10)
                FileClose(9)

                ' After the temp file is deleted, the output is handed to explorer.exe, which
                ' opens it with its associated program; End then terminates the process
                ' immediately.
                My.Computer.FileSystem.DeleteFile(WorkDir & "~export.tmp")
                Shell("explorer.exe" & " """ & SaveFileDialog1.FileName & """", AppWinStyle.NormalFocus)
                Application.Exit()
                End
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs while the form is open and rewrites the timestamp setting only when the HH:MM value
    ''' changes.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        If lastTS = Microsoft.VisualBasic.Left(TimeString, 5) Then Exit Sub
        lastTS = Microsoft.VisualBasic.Left(TimeString, 5)
        SaveSetting("Operation Center x64 Platform", "Timestamp", "export", lastTS)
    End Sub

    ''' <summary>
    ''' Only CSV output uses the column choices, so they are disabled for the plain text list.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        On Error Resume Next
        If ComboBox1.Text = "Comma Separated Values" Then
            Label5.Enabled = True
            CheckBox2.Enabled = True
            CheckBox3.Enabled = True
            CheckBox4.Enabled = True
            CheckBox5.Enabled = True
            CheckBox6.Enabled = True
        Else
            Label5.Enabled = False
            CheckBox2.Enabled = False
            CheckBox3.Enabled = False
            CheckBox4.Enabled = False
            CheckBox5.Enabled = False
            CheckBox6.Enabled = False
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Closing raises FormClosing, which clears the timestamp and exits the application.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clicking the "&amp;File filter:" label moves focus to the filter box, as its mnemonic does.
    ''' </summary>
    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click
        On Error Resume Next
        TextBox2.Focus()
    End Sub

    Private Sub TextBox2_GotFocus(sender As Object, e As EventArgs) Handles TextBox2.GotFocus
        On Error Resume Next
        TextBox2.SelectAll()
    End Sub

    Private Sub CheckBox5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox5.CheckedChanged

    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        ' Help is shown by starting OC-all-CPUs-Ext.exe from the program folder with the /help64
        ' switch.
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help64", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub TextBox1_GotFocus(sender As Object, e As EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next
        TextBox1.SelectAll()
    End Sub

    ''' <summary>
    ''' Fires once after the form starts: it disables itself and moves focus to focusPanel, so no
    ''' text box starts out focused.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
        focusPanel.Focus()
    End Sub

    Private Sub Form54_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
End Class
