' Implements part of an options dialog: it removes plug-ins listed by descriptor files in a
' Plug-Ins folder under the user's Documents, sets the plug-in buttons for the selected entry,
' empties the thumbnail cache, tests Internet access, starts helper executables from the
' application folder for autostart and reset tasks, picks executable paths, and applies a preset
' of display settings. English or German text is chosen by whether Form2.lang.Text is "1".
' Settings are read and written with the VB registry functions under one application key. Most
' option controls only enable Button3 rather than saving anything here. Every handler runs under
' On Error Resume Next, so a failing statement is skipped and the handler carries on.
Imports System.IO
Partial Public Class Form25
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared without a type, so it is an Object; in this file only CheckBox8's handler sets it,
    ''' to 1.
    ''' </summary>
    Dim thumbCacheUpdate

    ''' <summary>
    ''' Declared WithEvents so that the Handles clauses below can attach to these controls.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label

    ''' <summary>
    ''' Deletes the plug-in selected in ListBox2 by searching its descriptor files, then refreshes
    ''' the list and sets the global reloadPlugins flag.
    ''' </summary>
    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) Handles Button7.Click 'PLUG-In entfernen
        'PLUG-In löschen
        On Error Resume Next
        Dim result As Object
        If Form2.lang.Text = "1" Then result = MsgBox("Do you want to remove this plug in?",  _
         MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Remove Plug-In") Else _
        result = MsgBox("Möchten Sie dieses Plug-In entfernen?",  _
        MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Plug-In entfernen")
        If result = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            ' Descriptor files live here; the same folder is scanned by
            ' ListBox2_SelectedIndexChanged.
            Dim WorkDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\Plug-Ins\"
            Dim teststring As String
            ' The trailing "*" makes the pattern match both active ".ocpl" and deactivated
            ' ".ocpl_dea" descriptors, so either kind can be removed.
            teststring = Dir(WorkDir & "*.ocpl*", FileAttribute.Normal)
            While Not teststring = "" 'Wenn keine Dateien mit diesem Muster gefunden wurden, ist teststring leer
                ' File number 1 is shared by every handler here, so it must be closed before the
                ' next Dir() or Exit Sub, which both branches below do.
                FileOpen(1, WorkDir & teststring, OpenMode.Input)
                Dim anz As String
                Dim Project As String
                anz = LineInput(1) 'Dateiart
                anz = LineInput(1) 'Projektname
                If ListBox2.Text = anz Then
                    Dim anz2 As String
                    anz2 = LineInput(1) 'Versionsnummer
                    Project = LineInput(1)
                    FileClose(1)
                    ' Attributes are reset to Normal first so that a read-only descriptor or
                    ' project file can still be deleted.
                    File.SetAttributes(WorkDir & teststring, FileAttribute.Normal)
                    File.SetAttributes(Project, FileAttribute.Normal)
                    My.Computer.FileSystem.DeleteFile(WorkDir & teststring)
                    My.Computer.FileSystem.DeleteFile(Project)
                    loadPlugInList()
                    reloadPlugins = 1
                    Me.Cursor = Cursors.Arrow
                    ' Only the first descriptor whose name matches is removed; any later
                    ' duplicates stay on disk.
                    Exit Sub
                End If
                FileClose(1)
                teststring = Dir() 'nächsten Dateinamen abrufen
            End While
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    ''' <summary>
    ''' Enables the plug-in buttons to fit the state of the selected entry: found among ".ocpl"
    ''' files it counts as active, among ".ocpl_dea" files as deactivated. If neither scan finds it,
    ''' the buttons keep their previous state.
    ''' </summary>
    Private Sub ListBox2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ListBox2.SelectedIndexChanged 'PLUG-In Name geändert
        On Error Resume Next
        Dim WorkDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\Plug-Ins\"
        Dim teststring As String
        ' Active descriptors are searched first, so a name present in both kinds of file is
        ' treated as active.
        teststring = Dir(WorkDir & "*.ocpl", FileAttribute.Normal)
        While Not teststring = "" 'Wenn keine Dateien mit diesem Muster gefunden wurden, ist teststring leer
            FileOpen(1, WorkDir & teststring, OpenMode.Input)
            Dim anz As String
            anz = LineInput(1) 'Dateiart
            anz = LineInput(1) 'Projektname
            FileClose(1)
            ' Button7 (remove) is enabled in both cases; only Button5 and Button6 swap between
            ' active and deactivated.
            If ListBox2.Text = anz Then
                Button5.Enabled = False
                Button6.Enabled = True
                Button7.Enabled = True
                Exit Sub
            End If
            teststring = Dir() 'nächsten Dateinamen abrufen
        End While
        teststring = Dir(WorkDir & "*.ocpl_dea", FileAttribute.Normal)
        While Not teststring = "" 'Wenn keine Dateien mit diesem Muster gefunden wurden, ist teststring leer
            FileOpen(1, WorkDir & teststring, OpenMode.Input)
            Dim anz As String
            anz = LineInput(1) 'Dateiart
            anz = LineInput(1) 'Projektname
            FileClose(1)
            If ListBox2.Text = anz Then
                Button5.Enabled = True
                Button6.Enabled = False
                Button7.Enabled = True
                Exit Sub
            End If
            teststring = Dir() 'nächsten Dateinamen abrufen
        End While
    End Sub

    ''' <summary>
    ''' Empties the thumbnail cache, where each cached file is paired with a sidecar named after it
    ''' plus ".info".
    ''' </summary>
    Private Sub Button8_Click(sender As System.Object, e As System.EventArgs) Handles Button8.Click 'Vorschau-Cache löschen
        'Cache leeren
        On Error Resume Next
        Dim teststring As String
        Me.Cursor = Cursors.WaitCursor
        Dim dateiverzWork As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\Thumbnails\"
        teststring = Dir(dateiverzWork & "*.info", FileAttribute.Normal)
        While Not teststring = ""
            My.Computer.FileSystem.DeleteFile(dateiverzWork & teststring)
            ' Strips the 5-character ".info" suffix to find the paired file, e.g. "photo.jpg.info"
            ' gives "photo.jpg".
            My.Computer.FileSystem.DeleteFile(dateiverzWork & Strings.Left(teststring, Len(teststring) - 5))
            teststring = Dir()
        End While
        ' Flags the emptied cache before calcCache runs, so the recalculation sees the new state.
        cacheEmptied = 1
        calcCache()
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Acts as a one-shot: the timer turns itself off before moving focus to ListBox1, so focus is
    ''' set once per enable.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        ListBox1.Focus()
    End Sub
    ''' <summary>
    ''' Changing this option only marks the dialog as having unsaved changes by enabling Button3.
    ''' </summary>
    Private Sub CheckBox6_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox6.CheckedChanged
        On Error Resume Next
        Button3.Enabled = True
    End Sub
    Private Sub CheckBox5_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox5.CheckedChanged
        On Error Resume Next
        Button3.Enabled = True
    End Sub
    Private Sub CheckBox2_CheckedChanged_1(sender As System.Object, e As System.EventArgs) Handles CheckBox2.CheckedChanged
        On Error Resume Next
        Button3.Enabled = True
    End Sub
    ''' <summary>
    ''' Before starting the autostart helper, warns when the application's drive is not a fixed
    ''' disk.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        Dim laufwerksverfügbarkeit As Integer = 0
        Dim d As IO.DriveInfo
        For Each d In IO.DriveInfo.GetDrives
            ' Compares the two-character drive prefix without regard to case, e.g. "E:" for an
            ' application in "e:\Tools". A UNC path starts with "\\", matches no drive, and gives
            ' no warning.
            If LCase(Strings.Left(d.Name, 2)) = LCase(Strings.Left(My.Application.Info.DirectoryPath, 2)) Then
                ' Every drive type other than Fixed (removable, network, CD-ROM and so on) sets
                ' the flag.
                If d.DriveType = IO.DriveType.Fixed Then

                Else
                    laufwerksverfügbarkeit = 1
                End If
            End If
        Next
        ' The warning does not stop the launch; VELLETEC is started either way.
        If laufwerksverfügbarkeit = 1 Then
            If Form2.lang.Text = "1" Then
                MsgBox("Operation Center is not installed on the hard disk of this PC, so automatic execution is not possible when starting Windows.",  _
               MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            Else
                MsgBox("Operation Center ist nicht auf der Festplatte dieses PCs installiert, weshalb die automatische Ausführung beim Start von Windows nicht möglich ist.",  _
                MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            End If
        End If
        Me.Cursor = Cursors.WaitCursor
        ' confirm is shown and repainted at once, so it appears before Shell runs the helper.
        confirm.Visible = True
        confirm.Refresh()
        ' Written before VELLETEC is started, so the value is already stored under the VB registry
        ' settings when the helper runs.
        SaveSetting("Operation Center x64 Platform", "Temporary", "VELLETEC_Quick", CStr(1))
        Shell(My.Application.Info.DirectoryPath & "\VELLETEC.exe", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Tests Internet access by downloading a small file and checking its first line against an
    ''' expected marker, then shows the result in Label8.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next
        ' A stored Longer_Timeout of 9 is what this code treats as "Internet access disabled"; the
        ' registry string is converted for the numeric comparison.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", "0") = 9 Then
            If Form2.lang.Text = "1" Then
                MsgBox("The software´s internal access to the Internet is disabled at the moment. You can re-enable it under ""Extras - Options - Internet Access"".", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Der programminterne Internet-Zugriff ist zurzeit deaktiviert. Unter ""Extras - Optionen - Internet-Zugriff"" können Sie ihn wieder aktivieren.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, Me.Text)
            End If
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ' Cleared first so that an earlier result is not left on screen while the check runs.
        Label8.Text = ""
        ' The query string joins hour, day, minute and millisecond with no separators (e.g. 9h,
        ' day 3, minute 5, 27 ms gives "93527"), so successive requests differ. The download times
        ' out after 15000 ms and overwrites any earlier ~chkconn file.
        My.Computer.Network.DownloadFile("http://www.connection-check.example/data/chkconn?p=" & Now.Hour.ToString & Now.Day.ToString & Now.Minute.ToString & Now.Millisecond.ToString, FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\~chkconn", "", "", False, 15000, True)
        FileOpen(1, FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\~chkconn", OpenMode.Input)
        Dim value As String = LineInput(1)
        FileClose(1)
        Me.Cursor = Cursors.Arrow
        ' Only an exact match with the marker line counts as success; any other content, or an
        ' empty line, shows the failure text.
        If value = "#SELRINO#Check-Connection_success" Then
            If Form2.lang.Text = "1" Then
                Label8.Text = "The Internet was successfully accessed. ✔   "
            Else
                Label8.Text = "Es wurde erfolgreich auf das Internet zugegriffen. ✔   "
            End If
        Else
            If Form2.lang.Text = "1" Then
                Label8.Text = "It was not possible to access the Internet. Either there is no connection at the moment or it is very slow."
            Else
                Label8.Text = "Es war nicht möglich, auf das Internet zuzugreifen. Entweder besteht derzeit keine Verbindung oder sie ist sehr langsam."
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets settings through the OCFix helper. CheckBox7 chooses "/resetall" (settings and
    ''' license) over "/reset" (settings only); both branches run the same confirm-and-check
    ''' sequence.
    ''' </summary>
    Private Sub Button9_Click(sender As System.Object, e As System.EventArgs) Handles Button9.Click
        'Restore default settings
        On Error Resume Next
        If CheckBox7.Checked Then
            Dim result As Object
            If Form2.lang.Text = "1" Then result = MsgBox("Resetting the settings and the license now. Do you want to continue?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Restore Default Settings") Else _
            result = MsgBox("Die Einstellungen und die Lizenz werden jetzt zurückgesetzt. Möchten Sie fortfahren?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Grundeinstellungen wiederherstellen")
            ' The MsgBox result is compared with DialogResult.Yes, which has the same value (6) as
            ' MsgBoxResult.Yes.
            If result = DialogResult.Yes Then
                Dim programmrunning As Integer = 0
                Dim anzRunning As Process
                ' ProcessName has no ".exe" suffix and is lowercased here, so the match ignores
                ' case. The first name from the list that is found stops the scan.
                For Each anzRunning In Process.GetProcesses
                    If LCase(anzRunning.ProcessName) = "occmpr" Then
                        programmrunning = 1
                        Exit For
                    End If
                    If LCase(anzRunning.ProcessName) = "ocedit" Then
                        programmrunning = 1
                        Exit For
                    End If
                    If LCase(anzRunning.ProcessName) = "jalmetec" Then
                        programmrunning = 1
                        Exit For
                    End If
                    If LCase(anzRunning.ProcessName) = "lorribex" Then
                        programmrunning = 1
                        Exit For
                    End If
                    If LCase(anzRunning.ProcessName) = "oc-all-cpus-ext" Then
                        programmrunning = 1
                        Exit For
                    End If
                Next
                ' The warning only informs: the helper is started whether or not a listed process
                ' was found.
                If programmrunning = 1 Then
                    If Form2.lang.Text = "1" Then
                        MsgBox("Operation Center will be restarted now. Please save your work before proceeding.",  _
                         MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Restore Default Settings")
                    Else
                        MsgBox("Operation Center wird jetzt neu gestartet. Bitte speichern Sie Ihre Arbeit bevor Sie fortfahren.",  _
                        MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Grundeinstellungen wiederherstellen")
                    End If
                End If
                Shell(My.Application.Info.DirectoryPath & "\OCFix.exe /resetall", AppWinStyle.NormalFocus)
            End If
        Else
            Dim result As Object
            If Form2.lang.Text = "1" Then result = MsgBox("Resetting the settings now. Do you want to continue?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Restore Default Settings") Else _
          result = MsgBox("Die Einstellungen werden jetzt zurückgesetzt. Möchten Sie fortfahren?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Grundeinstellungen wiederherstellen")
            ' Same comparison as in the CheckBox7 branch: DialogResult.Yes and MsgBoxResult.Yes
            ' share the value 6.
            If result = DialogResult.Yes Then
                Dim programmrunning As Integer = 0
                Dim anzRunning As Process
                For Each anzRunning In Process.GetProcesses
                    If LCase(anzRunning.ProcessName) = "occmpr" Then
                        programmrunning = 1
                        Exit For
                    End If
                    If LCase(anzRunning.ProcessName) = "ocedit" Then
                        programmrunning = 1
                        Exit For
                    End If
                    If LCase(anzRunning.ProcessName) = "jalmetec" Then
                        programmrunning = 1
                        Exit For
                    End If
                    If LCase(anzRunning.ProcessName) = "lorribex" Then
                        programmrunning = 1
                        Exit For
                    End If
                    If LCase(anzRunning.ProcessName) = "oc-all-cpus-ext" Then
                        programmrunning = 1
                        Exit For
                    End If
                Next
                If programmrunning = 1 Then
                    If Form2.lang.Text = "1" Then
                        MsgBox("Operation Center will be restarted now. Please save your work before proceeding.",  _
                         MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Restore Default Settings")
                    Else
                        MsgBox("Operation Center wird jetzt neu gestartet. Bitte speichern Sie Ihre Arbeit bevor Sie fortfahren.",  _
                        MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Grundeinstellungen wiederherstellen")
                    End If
                End If
                ' Same sequence as the CheckBox7 branch, but with "/reset", which leaves the
                ' license alone.
                Shell(My.Application.Info.DirectoryPath & "\OCFix.exe /reset", AppWinStyle.NormalFocus)
            End If
        End If
    End Sub


    Private Sub LinkLabel3_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        On Error Resume Next
        ' Chr(34) quotes the folder path, so a working directory with spaces reaches Explorer as
        ' one argument. Only a left click acts.
        If e.Button = MouseButtons.Left Then Shell("explorer.exe " & Chr(34) & Form2.WorkDir.Text & Chr(34), AppWinStyle.NormalFocus)
    End Sub

    ''' <summary>
    ''' Besides marking unsaved changes, records that the thumbnail cache setting was touched.
    ''' </summary>
    Private Sub CheckBox8_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox8.CheckedChanged
        On Error Resume Next
        thumbCacheUpdate = 1
        Button3.Enabled = True
    End Sub

    ''' <summary>
    ''' Lets the user pick an executable for TextBox1; LinkLabel5 and LinkLabel6 do the same for
    ''' TextBox2 and TextBox3 with the shared OpenFileDialog1.
    ''' </summary>
    Private Sub LinkLabel4_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            ' The dialog is shared, so FileName is cleared to stop a path chosen for another text
            ' box from being offered again.
            OpenFileDialog1.FileName = ""
            If Form2.lang.Text = "1" Then OpenFileDialog1.Filter = "Applications (*.exe)|*.exe|All Files (*.*)|*.*" Else _
            OpenFileDialog1.Filter = "Anwendungen (*.exe)|*.exe|Alle Dateien (*.*)|*.*"
            OpenFileDialog1.DefaultExt = "*.exe"
            Dim result4 As DialogResult = OpenFileDialog1.ShowDialog
            ' A cancelled dialog leaves TextBox1 unchanged.
            If result4 = DialogResult.OK Then
                TextBox1.Text = OpenFileDialog1.FileName
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checking the box locks the path controls (label, picker link, text box); unchecking unlocks
    ''' them. CheckBox10 and CheckBox11 do the same for the second and third path.
    ''' </summary>
    Private Sub CheckBox9_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox9.CheckedChanged
        On Error Resume Next
        If CheckBox9.Checked Then
            Label12.Enabled = False
            LinkLabel4.Enabled = False
            TextBox1.Enabled = False
        Else
            Label12.Enabled = True
            LinkLabel4.Enabled = True
            TextBox1.Enabled = True
        End If
        Button3.Enabled = True
    End Sub

    ''' <summary>
    ''' Same enable pattern as CheckBox9, applied to the second path's controls.
    ''' </summary>
    Private Sub CheckBox10_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox10.CheckedChanged
        On Error Resume Next
        If CheckBox10.Checked Then
            Label13.Enabled = False
            LinkLabel5.Enabled = False
            TextBox2.Enabled = False
        Else
            Label13.Enabled = True
            LinkLabel5.Enabled = True
            TextBox2.Enabled = True
        End If
        Button3.Enabled = True
    End Sub

    ''' <summary>
    ''' Same enable pattern as CheckBox9, applied to the third path's controls.
    ''' </summary>
    Private Sub CheckBox11_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox11.CheckedChanged
        On Error Resume Next
        If CheckBox11.Checked Then
            Label15.Enabled = False
            LinkLabel6.Enabled = False
            TextBox3.Enabled = False
        Else
            Label15.Enabled = True
            LinkLabel6.Enabled = True
            TextBox3.Enabled = True
        End If
        Button3.Enabled = True
    End Sub

    ''' <summary>
    ''' Same picker sequence as LinkLabel4, filling TextBox2.
    ''' </summary>
    Private Sub LinkLabel5_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            OpenFileDialog1.FileName = ""
            If Form2.lang.Text = "1" Then OpenFileDialog1.Filter = "Applications (*.exe)|*.exe|All Files (*.*)|*.*" Else _
            OpenFileDialog1.Filter = "Anwendungen (*.exe)|*.exe|Alle Dateien (*.*)|*.*"
            OpenFileDialog1.DefaultExt = "*.exe"
            Dim result4 As DialogResult = OpenFileDialog1.ShowDialog
            If result4 = DialogResult.OK Then
                TextBox2.Text = OpenFileDialog1.FileName
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same picker sequence as LinkLabel4, filling TextBox3.
    ''' </summary>
    Private Sub LinkLabel6_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel6.LinkClicked
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            OpenFileDialog1.FileName = ""
            If Form2.lang.Text = "1" Then OpenFileDialog1.Filter = "Applications (*.exe)|*.exe|All Files (*.*)|*.*" Else _
            OpenFileDialog1.Filter = "Anwendungen (*.exe)|*.exe|Alle Dateien (*.*)|*.*"
            OpenFileDialog1.DefaultExt = "*.exe"
            Dim result4 As DialogResult = OpenFileDialog1.ShowDialog
            If result4 = DialogResult.OK Then
                TextBox3.Text = OpenFileDialog1.FileName
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies a fixed preset: maximized window, menu always shown, ToolStripButton34 on, font size
    ''' 14, preview width 0.2 and simplified selection enabled. Each setting is saved to the
    ''' registry and also applied to Form1 at once.
    ''' </summary>
    Private Sub LinkLabel7_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel7.LinkClicked
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            confirm3.Visible = True
            confirm3.Refresh()
            ' Stops early only when the preset is already in force: font 14, menu kept visible,
            ' single selection allowed, and the window stored as maximized or full screen.
            ' confirm3 stays shown in that case too.
            If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", "8") = 14 And Form1.MenüleisteNichtAusblendenToolStripMenuItem.Checked And GetSetting("Operation Center x64 Platform", "Settings", "Allow_Single_Selection", "0") = 1 Then
                If GetSetting("Operation Center x64 Platform", "Settings", "Window_maximized", "0") = 1 Or GetSetting("Operation Center x64 Platform", "Settings", "Full_Screen", "0") = 1 Then Exit Sub
            End If
            Form1.maximizeWindow0()
            If Not Form1.MenüleisteNichtAusblendenToolStripMenuItem.Checked Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 1)
                Form1.MenüleisteNichtAusblendenToolStripMenuItem.Checked = True
                Form1.MenuStrip0.Visible = True
            End If
            ' The click handler is called only when the button is unchecked, so that its toggle
            ' turns the option on and never off.
            If Not Form1.ToolStripButton34.Checked Then Form1.ToolStripButton34_Click(Me, e)
            SaveSetting("Operation Center x64 Platform", "Settings", "Font_Size", 14)
            Form1.setFontArt(14)
            ' The preview width is stored before resizing(2) runs.
            SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Width", 0.2)
            Form1.resizing(2)
            ' Form2.Fenster.Text picks which file window EinlesenLokal reloads. The second window
            ' is reloaded only if it is enabled, and "1" is set last so the primary window is the
            ' final one reloaded and stays selected.
            If Form1.ZweitesDateifensterToolStripMenuItem1.Checked Then
                Form2.Fenster.Text = "2"
                Form1.EinlesenLokal()
            End If
            Form2.Fenster.Text = "1"
            Form1.EinlesenLokal()
            ' makeTouchOptNow is 1 only while the checklist item below is being ticked, and is
            ' reset to 0 straight afterwards.
            makeTouchOptNow = 1
            SaveSetting("Operation Center x64 Platform", "Settings", "Allow_Single_Selection", 1)
            For i = 0 To CheckedListBox1.Items.Count - 1
                ' Matches the item by its German or English caption, so the tick is set whichever
                ' language filled the list.
                If CheckedListBox1.Items(i).ToString = "Vereinfachte Auswahl von Objekten aktivieren" Or CheckedListBox1.Items(i).ToString = "Enable simplified selection of objects" Then CheckedListBox1.SetItemChecked(i, True)
            Next
            makeTouchOptNow = 0
        End If
    End Sub

    ''' <summary>
    ''' Like the other option controls, a new selection only enables Button3.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        On Error Resume Next
        Button3.Enabled = True
    End Sub

    ''' <summary>
    ''' Same as the other option handlers: marks unsaved changes by enabling Button3.
    ''' </summary>
    Private Sub CheckBox12_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox12.CheckedChanged
        On Error Resume Next
        Button3.Enabled = True
    End Sub
End Class
