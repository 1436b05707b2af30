''' <summary>
''' Resets the Operation Center settings kept in the Visual Basic SaveSetting registry area, either
''' keeping the $$$ and Fingerprint values or replacing them. Both buttons ask for confirmation and
''' then call startReset. The /reset and /resetall arguments instead run the reset through Form2's
''' timer. /prepare or a Wine registry key make the program exit at once, and an app folder under
''' OneDrive ends it. startReset waits one Timer1 interval while pumping messages, saves a fixed set
''' of values, deletes the whole application key, writes those values back, deletes some user files
''' and exits. The lang field, set at load, chooses English or German text.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Set to "1" in Form1_Load when Boot\Language is "EN"; any other value, including an empty
    ''' one, selects the German texts.
    ''' </summary>
    Dim lang As String
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim yesno As Object
        If lang = "1" Then
            yesno = MsgBox("Resetting the settings now. Do you want to continue?", vbYesNo + vbQuestion, Text)
        Else
            yesno = MsgBox("Die Einstellungen werden jetzt zurückgesetzt. Möchten Sie fortfahren?", vbYesNo + vbQuestion, Text)
        End If
        ' MsgBox returns MsgBoxResult.Yes, whose value 6 equals DialogResult.Yes, so the
        ' comparison works through Object; p = 0 keeps the current $$$ and Fingerprint values.
        If yesno = DialogResult.Yes Then startReset(0)
    End Sub
    ''' <summary>
    ''' p chooses the mode: 0 carries $$$ and Fingerprint over, while 1 writes a fixed $$$ and drops
    ''' Fingerprint. Under On Error Resume Next a failing step is skipped and the rest still runs,
    ''' and the method ends by calling Application.Exit.
    ''' </summary>
    Public Sub startReset(p As Object)
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        ' Timestamp\oc holds the current time as HH:mm, the first five characters of TimeString,
        ' so "14:07:33" becomes "14:07"; the wait loop keeps refreshing it and it is deleted just
        ' before the final message.
        SaveSetting("Operation Center x64 Platform", "Timestamp", "oc", Strings.Left(TimeString, 5))
        ' Quit_all and Start_Uninst are set to 1 before the wait; Quit_all is wiped later with the
        ' rest of the key, and Start_Uninst is removed on its own after the files are deleted.
        SaveSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 1)
        SaveSetting("Operation Center x64 Platform", "Temporary", "Start_Uninst", 1)
        DeleteSetting("Operation Center x64 Platform", "Settings", "VELLETEC_Restart")
        ' While Button1 is disabled, Form1_FormClosing refuses to close the window.
        Button1.Enabled = False
        Button2.Enabled = False
        ' Turning the timer off and on again restarts its interval, so the loop below waits one
        ' full interval from this point.
        Timer1.Enabled = False
        Timer1.Enabled = True
        ' DoEvents keeps the UI and the timer messages running, and the loop ends only when
        ' Timer1_Tick sets Enabled to False.
        Do
            If Timer1.Enabled = False Then Exit Do
            SaveSetting("Operation Center x64 Platform", "Timestamp", "oc", Strings.Left(TimeString, 5))
            Application.DoEvents()
        Loop
        Button1.Enabled = True
        Button2.Enabled = True
        Cursor = Cursors.Arrow
        ' These values survive the reset; Day defaults to 22 and Performance_Index to 0 when
        ' missing, and the others default to an empty string.
        Dim notizzettel As String = GetSetting("Operation Center x64 Platform", "Settings", "notizzettel", "")
        Dim notizzettel2 As String = GetSetting("Operation Center x64 Platform", "Settings", "notizzettel2", "")
        Dim notizzettel3 As String = GetSetting("Operation Center x64 Platform", "Settings", "notizzettel3", "")
        Dim todo_list As String = GetSetting("Operation Center x64 Platform", "Settings", "todo_list", "")
        Dim Tag As String = GetSetting("Operation Center x64 Platform", "Settings", "Day", 22)
        Dim Performance_Index As String = GetSetting("Operation Center x64 Platform", "Settings", "Performance_Index", 0)
        Dim Language As String = GetSetting("Operation Center x64 Platform", "Boot", "Language", "")
        Dim Upd As String = GetSetting("Operation Center x64 Platform", "Boot", "Update", "")
        Dim Vers As String = GetSetting("Operation Center x64 Platform", "Boot", "Version", "")
        Dim Speech_C_v18 As String = GetSetting("Operation Center x64 Platform", "Boot", "Speech_C_v18", "")
        Dim Speech_C_v18_old As String = GetSetting("Operation Center x64 Platform", "Boot", "Speech_C_v18_old", "")
        Dim S4S, F4S As String
        ' Only when p is 0 are $$$ and Fingerprint read; otherwise S4S and F4S stay unset and are
        ' not used.
        If p = 0 Then
            S4S = GetSetting("Operation Center x64 Platform", "Boot", "$$$", "")
            F4S = GetSetting("Operation Center x64 Platform", "Boot", "Fingerprint", "")
        End If
        ' Removes every section of the application key, including Temporary and Timestamp;
        ' anything not saved above is lost.
        DeleteSetting("Operation Center x64 Platform")
        ' Dir is rebuilt from the running program's folder with a trailing backslash; the old
        ' value is not restored.
        SaveSetting("Operation Center x64 Platform", "Boot", "Dir", My.Application.Info.DirectoryPath & "\")
        SaveSetting("Operation Center x64 Platform", "Settings", "Day", Tag)
        SaveSetting("Operation Center x64 Platform", "Settings", "Performance_Index", Performance_Index)
        SaveSetting("Operation Center x64 Platform", "Boot", "Language", Language)
        ' Last_Update is always set to "none"; the old value is not carried over.
        SaveSetting("Operation Center x64 Platform", "Boot", "Last_Update", "none")
        SaveSetting("Operation Center x64 Platform", "Boot", "Update", Upd)
        SaveSetting("Operation Center x64 Platform", "Boot", "Version", Vers)
        ' Speech_C_v18 itself is not rewritten. If it is non-empty it becomes Speech_C_v18_old,
        ' otherwise the old Speech_C_v18_old is kept: "a" and "b" give "a", while "" and "b" give
        ' "b".
        If Speech_C_v18 = "" Then
            SaveSetting("Operation Center x64 Platform", "Boot", "Speech_C_v18_old", Speech_C_v18_old)
        Else
            SaveSetting("Operation Center x64 Platform", "Boot", "Speech_C_v18_old", Speech_C_v18)
        End If
        SaveSetting("Operation Center x64 Platform", "Settings", "notizzettel", notizzettel)
        SaveSetting("Operation Center x64 Platform", "Settings", "notizzettel2", notizzettel2)
        SaveSetting("Operation Center x64 Platform", "Settings", "notizzettel3", notizzettel3)
        SaveSetting("Operation Center x64 Platform", "Settings", "todo_list", todo_list)
        ' For p = 1, $$$ gets the same fixed string that Form1_Load uses as its default, so
        ' Button2 stays disabled on the next start, and Fingerprint is not written.
        If p = 0 Then
            SaveSetting("Operation Center x64 Platform", "Boot", "$$$", S4S)
            SaveSetting("Operation Center x64 Platform", "Boot", "Fingerprint", F4S)
        Else
            SaveSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800")
        End If
        ' Each file is deleted only if it exists.
        If IO.File.Exists(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\OC2025-all-CPUs-Package") = True Then IO.File.Delete(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\OC2025-all-CPUs-Package")
        If IO.File.Exists(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\VELLETEC.data") = True Then IO.File.Delete(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\VELLETEC.data")
        If IO.File.Exists(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\Worldmap") = True Then IO.File.Delete(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\Worldmap")
        ' Kill raises an error when no .tmp file matches, and On Error Resume Next lets the reset
        ' continue.
        Kill(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\*.tmp")
        DeleteSetting("Operation Center x64 Platform", "Temporary", "Start_Uninst")
        ' On the command-line paths the caption of the final message box becomes the restore title
        ' instead of the console title.
        If LCase(Command) = "/reset" Or LCase(Command) = "/resetall" Then
            If lang = "1" Then
                Text = "Restore Default Settings"
            Else
                Text = "Grundeinstellungen wiederherstellen"
            End If
        End If
        Form2.TopMost = False
        DeleteSetting("Operation Center x64 Platform", "Timestamp", "oc")
        If lang = "1" Then
            MsgBox("Finished reset.", vbInformation, Text)
        Else
            MsgBox("Zurücksetzen abgeschlossen.", vbInformation, Text)
        End If
        Application.Exit()
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Dim yesno As Object
        If lang = "1" Then
            yesno = MsgBox("Resetting the settings and the license now. Do you want to continue?", vbYesNo + vbQuestion, Text)
        Else
            yesno = MsgBox("Einstellungen sowie die Lizenz werden jetzt zurückgesetzt. Möchten Sie fortfahren?", vbYesNo + vbQuestion, Text)
        End If
        ' Button2 can only be clicked when Form1_Load has enabled it.
        If yesno = DialogResult.Yes Then startReset(1)
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Ends the wait loop in startReset after one interval.
        Timer1.Enabled = False
    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Button1 is disabled during startReset's wait, so any close attempt then is cancelled.
        If Button1.Enabled = False Then e.Cancel = True
    End Sub
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load
        On Error Resume Next
        ' /prepare exits at once without showing anything.
        If LCase(Command) = "/prepare" Then
            Application.Exit()
        Else
            ' If the HKCU\Software\Wine key exists, the program exits without a message.
            If My.Computer.Registry.CurrentUser.OpenSubKey("Software\Wine") IsNot Nothing Then
                Application.Exit()
            Else
                ' Drops the last 9 characters of the Documents path, so "C:\Users\x\Documents"
                ' gives "C:\Users\x\". The check below then looks, ignoring case, for
                ' "C:\Users\x\onedrive\" in the app folder, and End stops the program immediately.
                Dim OneDrive_H_Path As String = Strings.Left(FileIO.SpecialDirectories.MyDocuments, Len(FileIO.SpecialDirectories.MyDocuments) - 9)
                If InStr(" " & My.Application.Info.DirectoryPath & "\", OneDrive_H_Path & "onedrive\", CompareMethod.Text) > 0 Then
                    MsgBox("Operation Center kann nicht von OneDrive ausgeführt werden / Operation Center cannot be run from OneDrive", vbCritical, "Operation Center")
                    End
                End If
                If GetSetting("Operation Center x64 Platform", "Boot", "Language", "") = "EN" Then
                    lang = "1"
                End If
                Form3.checkContrast()
                If lang = "1" Then
                    Text = "Operation Center Repair Console"
                    Button1.Text = "Reset Settings"
                    Button2.Text = "Reset Settings and License"
                    Label1.Text = "You can reset the settings and/ or the license here if Operation Center should not start correctly anymore or problems regarding the license occurs:"
                End If
                ' Button2 is enabled only when $$$ equals one specific string; the default given
                ' here is a different string, so a missing key leaves it disabled.
                If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000105a_00000000ccccc813000000000007800" Then
                    Button2.Enabled = True
                End If
                ' The command-line reset runs through Form2: its size is raised to at least
                ' minMeasure, its timer starts the reset once the dialog is open, and ShowDialog
                ' blocks until it closes.
                If LCase(Command) = "/reset" Or LCase(Command) = "/resetall" Then
                    If Form2.Width < Form2.minMeasure.Width Then Form2.Width = Form2.minMeasure.Width
                    If Form2.Height < Form2.minMeasure.Height Then Form2.Height = Form2.minMeasure.Height
                    Form2.Timer1.Enabled = True
                    Form2.ShowDialog()
                    Application.Exit()
                Else
                    ' Only the interactive path sets full opacity and takes Form3's background
                    ' color.
                    Me.Opacity = 1
                    If Form3.isOn.Text = "1" Then BackColor = Form3.BackColor
                End If
            End If
        End If
    End Sub
End Class
