''' <summary>
''' Drives a drive-cleanup dialog: the user picks a volume and categories, the form runs scans
''' through Form3, shows the found paths in CheckedListBox2 and, on confirmation, hands the checked
''' paths to a separate cleaner executable through a list file in the all-users application data
''' folder. Every scan follows one pattern: set Form3's Action, txtSearchSpec, dirPath and
''' SecurityField text fields, call Form3.cmdSearch_Click, then pump messages until Form3.GoOn.Text
''' is "1"; abbruch and Form3.CancelSearch carry cancellation between the forms. Category choices
''' persist in the settings store as one-character codes that ComboBox1_SelectedIndexChanged reads
''' back. A minute-resolution timestamp in the settings store makes a second instance exit at load,
''' and the switches /sysclean0 and /sysclean select an unattended measuring mode and a boot-disk
''' preselection.
''' </summary>
Public Class Form4
    ''' <summary>
    ''' Guards Form4_FormClosing so its body runs once; set to 1 at the first pass and never reset.
    ''' </summary>
    Dim closingOnce = 0
    ''' <summary>
    ''' Cancel flag: 1 stops the scan sequence in LinkLabel1_LinkClicked and routes it to the
    ''' "cancelled" branch; set by Button4 and by closing, cleared by LinkLabel5, unSetAbbruch and
    ''' before each scan run.
    ''' </summary>
    Dim abbruch = 0
    ''' <summary>
    ''' Concatenation of all drive entries as built by EinlesenLaufwerke, e.g. "C: [System]D:";
    ''' Timer1 rebuilds the same string and reloads the combo box only when the two differ.
    ''' </summary>
    Dim DriveWatcher As String
    ''' <summary>
    ''' 1 when the check lists use 9-point fonts, 0 for 8-point; lets Timer3 skip reapplying fonts
    ''' when the setting has not changed.
    ''' </summary>
    Dim lastFontArt
    ''' <summary>
    ''' Form size captured at load before any resizing, restored by LinkLabel5 when going back from
    ''' the result view.
    ''' </summary>
    Dim standardWidth
    Dim standardHeight
    ''' <summary>
    ''' Set to 1 only when Form4_Load exits because another instance's timestamp is current;
    ''' FormClosing then leaves that stored timestamp in place instead of deleting it.
    ''' </summary>
    Dim lastTS0
    ''' <summary>
    ''' Last "HH:MM" written by Timer2, so the settings store is written at most once per minute.
    ''' </summary>
    Dim lastTS As String
    ''' <summary>
    ''' Set to 1 when enumerating drives took over 10 seconds; Timer1 then stops polling unless the
    ''' No_Auto_Drive_Update setting is 0.
    ''' </summary>
    Dim noDriveUpdateCurrent = 0
    ''' <summary>
    ''' Event-args value passed on when Form4_Load and Analysieren call handlers directly and have
    ''' no event arguments of their own in scope.
    ''' </summary>
    Private Property e As System.EventArgs

    Public Sub EinlesenLaufwerke()
        On Error Resume Next

        ' Start time in milliseconds since a fixed epoch, compared at the end to detect a slow
        ' drive enumeration.
        Dim HiPrecisionTimerX = DateTime.UtcNow - New Date(2016, 1, 1, 0, 0, 0)
        Dim HiPrecisionTimerEndX As Double
        HiPrecisionTimerEndX = HiPrecisionTimerX.TotalMilliseconds

        DriveWatcher = ""
        ComboBox1.Items.Clear()
        Dim DL As String
        ' Each entry is the first two characters of the drive root, e.g. "D:", plus " [label]"
        ' when the volume has a non-empty label, e.g. "D: [Data]"; a drive whose label cannot be
        ' read errors, the error is skipped and the bare "D:" entry is kept.
        For x = 0 To My.Computer.FileSystem.Drives.Count - 1
            DL = Strings.Left(My.Computer.FileSystem.Drives(x).ToString, 2)
            If Len(My.Computer.FileSystem.Drives(x).VolumeLabel) > 0 Then
                DL = DL & " [" & My.Computer.FileSystem.Drives(x).VolumeLabel & "]"
            End If
            DriveWatcher = DriveWatcher & DL
            ComboBox1.Items.Add(DL)
        Next
        ' Selecting index 0 raises ComboBox1_SelectedIndexChanged, which rebuilds the category
        ' list for the first drive.
        ComboBox1.SelectedIndex = 0

        HiPrecisionTimerX = DateTime.UtcNow - New Date(2016, 1, 1, 0, 0, 0)
        ' Example: if the loop started at 1,000,000 ms and ends at 1,012,500 ms, 1,010,000 is
        ' below the end so polling is switched off; slow drives would otherwise stall the UI on
        ' every Timer1 tick.
        If HiPrecisionTimerEndX + 10000 < HiPrecisionTimerX.TotalMilliseconds Then
            noDriveUpdateCurrent = 1
        End If
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next

        If noDriveUpdateCurrent = 1 Then ' Funktion deaktiviert
            ' Default 1 means polling stays off after a slow enumeration unless the user stored 0
            ' for this setting.
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Auto_Drive_Update", 1) = 1 Then
                Exit Sub
            End If
        End If

        ' Rebuilds the drive string with exactly the same formatting as EinlesenLaufwerke so a
        ' plain string compare detects added, removed or relabelled drives.
        Dim DriveTestCurrent As String
        DriveTestCurrent = ""
        Dim DL As String
        For x = 0 To My.Computer.FileSystem.Drives.Count - 1
            DL = Strings.Left(My.Computer.FileSystem.Drives(x).ToString, 2)
            If Len(My.Computer.FileSystem.Drives(x).VolumeLabel) > 0 Then
                DL = DL & " [" & My.Computer.FileSystem.Drives(x).VolumeLabel & "]"
            End If
            DriveTestCurrent = DriveTestCurrent & DL
        Next
        If (DriveWatcher = DriveTestCurrent) Then
            Exit Sub
        End If
        ' Reloading resets the selection to the first drive, which also rebuilds the category
        ' list.
        EinlesenLaufwerke()
    End Sub
    Private Sub Form4_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Under Mono Application.Exit raises FormClosing again; the close runs once.
        If closingOnce = 1 Then Exit Sub
        closingOnce = 1
        abbruch = 1
        ' Tells a running Form3 search to stop so the busy-wait loops waiting for GoOn can end.
        Form3.CancelSearch.Text = "1"
        Timer2.Enabled = False
        Timer3.Enabled = False
        ' lastTS0 = 1 means this instance exited at load because another one owns the timestamp;
        ' deleting it would let a third instance start while the other still runs.
        If lastTS0 = 1 Then ' Es sollte kein Status hier gespeichert werden
        Else
            DeleteSetting("Operation Center x64 Platform", "Timestamp", "bereinigen")
        End If
        ' Ends the whole application, not just this form, since the dialog runs as its own process
        ' mode.
        Application.Exit()
    End Sub
    Sub saveList()
        On Error Resume Next
        ' In /sysclean0 mode the list only has the four area items and must not overwrite the
        ' user's stored choices.
        If (LCase(Command()) = "/sysclean0") Then Exit Sub
        Dim BCList As String
        Dim DLList As String
        BCList = ""
        DLList = ""
        ' Maps each checked item, in either language, to a code: areas go to BCList (browser
        ' caches 0, downloads 1, temp 2, ChkDsk A) and extensions to DLList ($$$ 3, bak 4, log 5,
        ' log1 6, log2 7, old 8, tmp 9). Example: browser caches, temp, .bak and .tmp checked give
        ' BCList "02" and DLList "49".
        For y = 0 To CheckedListBox1.CheckedItems.Count - 1 ' Bearbeitung aller Kontrollkästchen mit einem Häkchen
            If CheckedListBox1.CheckedItems.Item(y).ToString = "Browsercaches" Then
                BCList = BCList & "0"
            End If
            If CheckedListBox1.CheckedItems.Item(y).ToString = "Downloads" Then
                BCList = BCList & "1"
            End If
            If CheckedListBox1.CheckedItems.Item(y).ToString = "Temp-Ordner" Then
                BCList = BCList & "2"
            End If
            If CheckedListBox1.CheckedItems.Item(y).ToString = "ChkDsk-Dateifragmente" Then
                BCList = BCList & "A"
            End If
            If CheckedListBox1.CheckedItems.Item(y).ToString = "Dateien mit der Endung .$$$" Then
                DLList = DLList & "3"
            End If
            If CheckedListBox1.CheckedItems.Item(y).ToString = "Dateien mit der Endung .bak" Then
                DLList = DLList & "4"
            End If
            If CheckedListBox1.CheckedItems.Item(y).ToString = "Dateien mit der Endung .log" Then
                DLList = DLList & "5"
            End If
            If CheckedListBox1.CheckedItems.Item(y).ToString = "Dateien mit der Endung .log1" Then
                DLList = DLList & "6"
            End If
            If CheckedListBox1.CheckedItems.Item(y).ToString = "Dateien mit der Endung .log2" Then
                DLList = DLList & "7"
            End If
            If CheckedListBox1.CheckedItems.Item(y).ToString = "Dateien mit der Endung .old" Then
                DLList = DLList & "8"
            End If
            If CheckedListBox1.CheckedItems.Item(y).ToString = "Dateien mit der Endung .tmp" Then
                DLList = DLList & "9"
            End If

            ' "Downloads" is spelled the same in both languages, so a checked Downloads item
            ' matches twice and appends "11"; readers only test with InStr, so repeats do not
            ' matter.
            If CheckedListBox1.CheckedItems.Item(y).ToString = "Browser caches" Then
                BCList = BCList & "0"
            End If
            If CheckedListBox1.CheckedItems.Item(y).ToString = "Downloads" Then
                BCList = BCList & "1"
            End If
            If CheckedListBox1.CheckedItems.Item(y).ToString = "Temp folder" Then
                BCList = BCList & "2"
            End If
            If CheckedListBox1.CheckedItems.Item(y).ToString = "ChkDsk file fragments" Then
                BCList = BCList & "A"
            End If
            If CheckedListBox1.CheckedItems.Item(y).ToString = "Files with the extension .$$$" Then
                DLList = DLList & "3"
            End If
            If CheckedListBox1.CheckedItems.Item(y).ToString = "Files with the extension .bak" Then
                DLList = DLList & "4"
            End If
            If CheckedListBox1.CheckedItems.Item(y).ToString = "Files with the extension .log" Then
                DLList = DLList & "5"
            End If
            If CheckedListBox1.CheckedItems.Item(y).ToString = "Files with the extension .log1" Then
                DLList = DLList & "6"
            End If
            If CheckedListBox1.CheckedItems.Item(y).ToString = "Files with the extension .log2" Then
                DLList = DLList & "7"
            End If
            If CheckedListBox1.CheckedItems.Item(y).ToString = "Files with the extension .old" Then
                DLList = DLList & "8"
            End If
            If CheckedListBox1.CheckedItems.Item(y).ToString = "Files with the extension .tmp" Then
                DLList = DLList & "9"
            End If
        Next
        ' Boot disk starts as the first two characters of the Temp folder's root, lowercased, e.g.
        ' "c:", and is replaced by the HOMEDRIVE value when that environment variable is found
        ' among the first 255 entries.
        Dim BootDisk = LCase(Strings.Left(IO.Path.GetPathRoot(My.Computer.FileSystem.SpecialDirectories.Temp), 2))
        For i = 1 To 255
            ' Environ(i) returns an empty string past the last variable, so scanning a fixed 255
            ' slots is harmless; Right(...,2) takes "C:" from "HOMEDRIVE=C:".
            If LCase(Strings.Left(Environ(i), 10)) = "homedrive=" Then
                BootDisk = Strings.Right(Environ(i), 2)
            End If
        Next
        ' Area codes are saved only when the selected volume is the boot disk, because only that
        ' volume's list shows area items; on other drives the stored area codes are kept
        ' unchanged.
        If LCase(Trim(Strings.Left(ComboBox1.Text, 2))) = LCase(BootDisk) Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Bereinigen_List0", BCList)
        End If
        ' Extension codes are saved for every drive, so the last used extension choice carries
        ' over to any volume.
        SaveSetting("Operation Center x64 Platform", "Settings", "Bereinigen_List", DLList)
    End Sub
    Private Sub Form4_Load(sender As Object, e As EventArgs) Handles Me.Load
        On Error Resume Next

        ' The running instance writes the current "HH:MM" every minute through Timer2; finding
        ' that same value here means another instance is active, so this one quits without
        ' touching the stored stamp.
        If GetSetting("Operation Center x64 Platform", "Timestamp", "bereinigen", "") = Strings.Left(TimeString, 5) Then
            lastTS0 = 1
            Application.Exit()
            Exit Sub
        End If

        Icon = Form1.Icon

        Dim allusersData As String
        allusersData = FileIO.SpecialDirectories.AllUsersApplicationData & "\"
        ' Removes a list file left by an earlier cleanup run; the attribute reset lets a read-only
        ' or hidden copy be deleted, and if the file is absent the errors are skipped.
        System.IO.File.SetAttributes(allusersData & "~cleanup.tmp", FileAttribute.Normal)
        My.Computer.FileSystem.DeleteFile(allusersData & "~cleanup.tmp")

        ' Recorded before the result view makes the form sizable, so LinkLabel5 can restore the
        ' wizard size.
        standardWidth = Me.Width
        standardHeight = Me.Height

        If GetSetting("Operation Center x64 Platform", "Settings", "Bereinigen_Op2", 1) = 1 Then ' Nur Dateien berücksichtigen, die älter als drei Tage sind
            CheckBox2.Checked = True
        Else
            CheckBox2.Checked = False
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Bereinigen_Op3", 1) = 1 Then ' Nur bestimmte Bereiche durchsuchen
            CheckBox3.Checked = True
        Else
            CheckBox3.Checked = False
        End If
        ' /sysclean0 skips drive listing and polling; initFormSysClean0 is the routine that fills
        ' the lists for that mode.
        If (LCase(Command()) = "/sysclean0") Then
        Else
            EinlesenLaufwerke()
            Timer1.Enabled = True
        End If
        ' /sysclean preselects the boot disk, determined the same way as in saveList, by matching
        ' the first two characters of each combo entry case-insensitively.
        If LCase(Command()) = "/sysclean" Then
            Dim BootDisk = LCase(Strings.Left(IO.Path.GetPathRoot(My.Computer.FileSystem.SpecialDirectories.Temp), 2))
            For i = 1 To 255
                If LCase(Strings.Left(Environ(i), 10)) = "homedrive=" Then
                    BootDisk = Strings.Right(Environ(i), 2)
                End If
            Next
            For x = 0 To ComboBox1.Items.Count - 1
                If LCase(Trim(Strings.Left(ComboBox1.Items(x).ToString, 2))) = LCase(Strings.Left(BootDisk, 2)) Then
                    ComboBox1.SelectedIndex = x
                End If
            Next
        End If

        Opacity = 1

        ' Font_Size defaults to 8; any value of 9 or more selects 9-point list fonts, everything
        ' lower selects 8-point, and lastFontArt records which one for Timer3.
        Dim tx0 = GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)
        If tx0 >= 9 Then
            CheckedListBox1.Font = New Font(CheckedListBox2.Font.Name, 9)
            CheckedListBox2.Font = New Font(CheckedListBox2.Font.Name, 9)
            lastFontArt = 1
        Else
            CheckedListBox1.Font = New Font(CheckedListBox2.Font.Name, 8)
            CheckedListBox2.Font = New Font(CheckedListBox2.Font.Name, 8)
            lastFontArt = 0
        End If
        If Form1.lang.Text = "1" Then
            Me.Text = "Drive Cleanup"
            Label1.Text = "Select a volume:"
            Label2.Text = "What do you want to clean?"
            Label3.Text = "It is recommended to close other applications before you continue. Before cleaning starts you have the possibility to check the list of found files."
            Button4.Text = "Cancel"
            CheckBox2.Text = "Only include files aged three days ore more"
            CheckBox3.Text = "Only scan specific areas (faster)"
            LinkLabel1.Text = "Next"
            Label6.Text = "The following files are purpose for cleanup:"
            Label7.Text = "Ready to Cleanup"
            Label9.Text = "Please wait a moment..."
            Label10.Text = "Cleanup in progress"
            LinkLabel2.Text = "Cleanup now"
            LinkLabel3.Text = "Select all"
            LinkLabel4.Text = "Unselect all"
            LinkLabel5.Text = "Back"
        End If

        ' A command line longer than 11 characters is taken to end with a drive letter: the first
        ' combo entry whose first character matches that last character, case-insensitively, is
        ' selected.
        If Len(Command) > 11 Then ' DriveLetter
            For i = 0 To ComboBox1.Items.Count - 1
                If LCase(Strings.Left(ComboBox1.Items(i).ToString, 1)) = LCase(Strings.Right(Command(), 1)) Then
                    ComboBox1.SelectedIndex = i
                    Exit For
                End If
            Next
        End If

        ' Themes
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
            LinkLabel4.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel4.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel4.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel5.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel5.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel5.LinkColor = Color.FromArgb(224, 224, 255)
        End If

        ' The direct call writes the timestamp immediately instead of waiting for the first tick,
        ' closing the window in which a second instance could pass the load check.
        Timer2.Enabled = True
        Timer2_Tick(Me, e)

        ' Timer3 keeps the list fonts in step with the Font_Size setting while the dialog is open.
        Timer3.Enabled = True
    End Sub
    Sub initFormSysClean0()
        On Error Resume Next

        ' Only the three-day age option is restored here; the "specific areas" option is not shown
        ' in this mode.
        If GetSetting("Operation Center x64 Platform", "Settings", "Bereinigen_Op2", 1) = 1 Then
            CheckBox2.Checked = True
        Else
            CheckBox2.Checked = False
        End If

        ' In this mode the combo holds just the boot disk, found as in saveList, and selecting it
        ' raises ComboBox1_SelectedIndexChanged before the list below is cleared and rebuilt.
        ComboBox1.Items.Clear()
        Dim BootDisk As String
        BootDisk = LCase(Strings.Left(IO.Path.GetPathRoot(My.Computer.FileSystem.SpecialDirectories.Temp), 2))
        For i = 1 To 255
            If LCase(Strings.Left(Environ(i), 10)) = "homedrive=" Then
                BootDisk = Strings.Right(Environ(i), 2)
            End If
        Next
        ComboBox1.Items.Add(BootDisk)
        ComboBox1.SelectedIndex = 0

        CheckedListBox1.Items.Clear()

        Dim clList0 As String
        ' Area codes default to "02" (browser caches and temp checked) and extension codes to
        ' empty; the two strings are concatenated so one InStr test per code works for both.
        clList0 = GetSetting("Operation Center x64 Platform", "Settings", "Bereinigen_List0", "02") & GetSetting("Operation Center x64 Platform", "Settings", "Bereinigen_List", "")

        CheckedListBox1.Items.Clear()
        ' Only the four area items are added, with check states taken from the stored codes;
        ' Analysieren forces all four on in /sysclean0 anyway.
        If Form1.lang.Text = "1" Then
            If InStr(clList0, "0") > 0 Then
                CheckedListBox1.Items.Add("Browser caches", True)
            Else
                CheckedListBox1.Items.Add("Browser caches", False)
            End If
            If InStr(clList0, "1") > 0 Then
                CheckedListBox1.Items.Add("Downloads", True)
            Else
                CheckedListBox1.Items.Add("Downloads", False)
            End If
            If InStr(clList0, "2") > 0 Then
                CheckedListBox1.Items.Add("Temp folder", True)
            Else
                CheckedListBox1.Items.Add("Temp folder", False)
            End If
            If InStr(clList0, "A") > 0 Then
                CheckedListBox1.Items.Add("ChkDsk file fragments", True)
            Else
                CheckedListBox1.Items.Add("ChkDsk file fragments", False)
            End If
        Else
            If InStr(clList0, "0") > 0 Then
                CheckedListBox1.Items.Add("Browsercaches", True)
            Else
                CheckedListBox1.Items.Add("Browsercaches", False)
            End If
            If InStr(clList0, "1") > 0 Then
                CheckedListBox1.Items.Add("Downloads", True)
            Else
                CheckedListBox1.Items.Add("Downloads", False)
            End If
            If InStr(clList0, "2") > 0 Then
                CheckedListBox1.Items.Add("Temp-Ordner", True)
            Else
                CheckedListBox1.Items.Add("Temp-Ordner", False)
            End If
            If InStr(clList0, "A") > 0 Then
                CheckedListBox1.Items.Add("ChkDsk-Dateifragmente", True)
            Else
                CheckedListBox1.Items.Add("ChkDsk-Dateifragmente", False)
            End If
        End If
    End Sub
    Sub unSetAbbruch()
        ' Clears the cancel flag so a new scan sequence can proceed.
        abbruch = 0
    End Sub
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next

        Dim i As Integer, m As Integer, n As Integer, o As Integer, p As Integer
        Dim tmpStr As String, tmpStr2 As String

        If e.Button = MouseButtons.Left Then
            ' Drive polling stops for the rest of the session, so a drive change during or after a
            ' scan cannot rebuild the category list underneath the results.
            Timer1.Enabled = False
            ' Form1.checkIfOptical reports through Form1.isOptical; "1" blocks the scan with a
            ' read-only message.
            Form1.checkIfOptical(Strings.Left(ComboBox1.Text, 2))
            If Form1.isOptical.Text = "1" Then
                If Form1.lang.Text = "1" Then
                    MsgBox("The selected drive is read-only.", vbCritical, Me.Text)
                Else
                    MsgBox("Das ausgewählte Laufwerk kann nicht beschrieben werden.", vbCritical, Me.Text)
                End If
            Else
                Me.Cursor = Cursors.WaitCursor
                ' Choices are persisted before scanning so they survive even if the scan is
                ' cancelled.
                saveList()

                ' i, m, n, o flag the four areas and p any extension item; together they decide
                ' which of the two scan stages run.
                i = 0 : m = 0 : n = 0 : o = 0 : p = 0
                For y = 0 To CheckedListBox1.CheckedItems.Count - 1 ' Bearbeitung aller Kontrollkästchen mit einem Häkchen
                    If CheckedListBox1.CheckedItems.Item(y).ToString = "Browsercaches" Then i = 1
                    If CheckedListBox1.CheckedItems.Item(y).ToString = "Downloads" Then m = 1
                    If CheckedListBox1.CheckedItems.Item(y).ToString = "Temp-Ordner" Then n = 1
                    If CheckedListBox1.CheckedItems.Item(y).ToString = "ChkDsk-Dateifragmente" Then o = 1
                    If CheckedListBox1.CheckedItems.Item(y).ToString = "Dateien mit der Endung .$$$" Then p = 1
                    If CheckedListBox1.CheckedItems.Item(y).ToString = "Dateien mit der Endung .bak" Then p = 1
                    If CheckedListBox1.CheckedItems.Item(y).ToString = "Dateien mit der Endung .log" Then p = 1
                    If CheckedListBox1.CheckedItems.Item(y).ToString = "Dateien mit der Endung .log1" Then p = 1
                    If CheckedListBox1.CheckedItems.Item(y).ToString = "Dateien mit der Endung .log2" Then p = 1
                    If CheckedListBox1.CheckedItems.Item(y).ToString = "Dateien mit der Endung .old" Then p = 1
                    If CheckedListBox1.CheckedItems.Item(y).ToString = "Dateien mit der Endung .tmp" Then p = 1

                    If CheckedListBox1.CheckedItems.Item(y).ToString = "Browser caches" Then i = 1
                    If CheckedListBox1.CheckedItems.Item(y).ToString = "Downloads" Then m = 1
                    If CheckedListBox1.CheckedItems.Item(y).ToString = "Temp folder" Then n = 1
                    If CheckedListBox1.CheckedItems.Item(y).ToString = "ChkDsk file fragments" Then o = 1
                    If CheckedListBox1.CheckedItems.Item(y).ToString = "Files with the extension .$$$" Then p = 1
                    If CheckedListBox1.CheckedItems.Item(y).ToString = "Files with the extension .bak" Then p = 1
                    If CheckedListBox1.CheckedItems.Item(y).ToString = "Files with the extension .log" Then p = 1
                    If CheckedListBox1.CheckedItems.Item(y).ToString = "Files with the extension .log1" Then p = 1
                    If CheckedListBox1.CheckedItems.Item(y).ToString = "Files with the extension .log2" Then p = 1
                    If CheckedListBox1.CheckedItems.Item(y).ToString = "Files with the extension .old" Then p = 1
                    If CheckedListBox1.CheckedItems.Item(y).ToString = "Files with the extension .tmp" Then p = 1
                Next
                abbruch = 0 ' Abbruch für alles

                If CheckBox2.Checked Then
                    SaveSetting("Operation Center x64 Platform", "Settings", "Bereinigen_Op2", 1)
                Else
                    SaveSetting("Operation Center x64 Platform", "Settings", "Bereinigen_Op2", 0)
                End If
                If CheckBox3.Checked Then
                    SaveSetting("Operation Center x64 Platform", "Settings", "Bereinigen_Op3", 1)
                Else
                    SaveSetting("Operation Center x64 Platform", "Settings", "Bereinigen_Op3", 0)
                End If

                ' Builds a semicolon-separated pattern list in the order items are checked, e.g.
                ' .bak and .tmp give "*.bak;*.tmp;", used as one Form3 search spec.
                tmpStr = ""
                For y = 0 To CheckedListBox1.CheckedItems.Count - 1
                    If CheckedListBox1.CheckedItems.Item(y).ToString = "Dateien mit der Endung .$$$" Then tmpStr = tmpStr & "*.$$$;"
                    If CheckedListBox1.CheckedItems.Item(y).ToString = "Dateien mit der Endung .bak" Then tmpStr = tmpStr & "*.bak;"
                    If CheckedListBox1.CheckedItems.Item(y).ToString = "Dateien mit der Endung .log" Then tmpStr = tmpStr & "*.log;"
                    If CheckedListBox1.CheckedItems.Item(y).ToString = "Dateien mit der Endung .log1" Then tmpStr = tmpStr & "*.log1;"
                    If CheckedListBox1.CheckedItems.Item(y).ToString = "Dateien mit der Endung .log2" Then tmpStr = tmpStr & "*.log2;"
                    If CheckedListBox1.CheckedItems.Item(y).ToString = "Dateien mit der Endung .old" Then tmpStr = tmpStr & "*.old;"
                    If CheckedListBox1.CheckedItems.Item(y).ToString = "Dateien mit der Endung .tmp" Then tmpStr = tmpStr & "*.tmp;"

                    If CheckedListBox1.CheckedItems.Item(y).ToString = "Files with the extension .$$$" Then tmpStr = tmpStr & "*.$$$;"
                    If CheckedListBox1.CheckedItems.Item(y).ToString = "Files with the extension .bak" Then tmpStr = tmpStr & "*.bak;"
                    If CheckedListBox1.CheckedItems.Item(y).ToString = "Files with the extension .log" Then tmpStr = tmpStr & "*.log;"
                    If CheckedListBox1.CheckedItems.Item(y).ToString = "Files with the extension .log1" Then tmpStr = tmpStr & "*.log1;"
                    If CheckedListBox1.CheckedItems.Item(y).ToString = "Files with the extension .log2" Then tmpStr = tmpStr & "*.log2;"
                    If CheckedListBox1.CheckedItems.Item(y).ToString = "Files with the extension .old" Then tmpStr = tmpStr & "*.old;"
                    If CheckedListBox1.CheckedItems.Item(y).ToString = "Files with the extension .tmp" Then tmpStr = tmpStr & "*.tmp;"
                Next

                ' The result list is emptied before any scan, so it holds only the paths found by
                ' this run.
                CheckedListBox2.Items.Clear()
                If CheckedListBox2.Items.Count = 0 Then
                    Dim true1 As Integer = 0
                    If Form1.lang.Text = "1" Then
                        If true1 = 1 Then
                            Me.Cursor = Cursors.Arrow
                            MsgBox("You must select at least one cleaning option.", vbOKOnly + vbInformation, Me.Text)
                            Exit Sub
                        End If
                    Else
                        If true1 = 1 Then
                            Me.Cursor = Cursors.Arrow
                            MsgBox("Sie müssen mindestens eine Option zum Bereinigen auswählen.", vbOKOnly + vbInformation, Me.Text)
                            Exit Sub
                        End If
                    End If
                End If
                ' The progress panel replaces the option panel, and Button4 becomes the Cancel
                ' button so Escape sets abbruch during the scan.
                If Form1.lang.Text = "1" Then
                    Label5.Text = "Scanning Volume " & Strings.Left(ComboBox1.Text, 2)
                Else
                    Label5.Text = "Laufwerk " & Strings.Left(ComboBox1.Text, 2) & " wird durchsucht"
                End If
                Panel1.Visible = False
                Label4.Text = ""
                Label4.Visible = True
                Panel2.Visible = True
                Me.CancelButton = Button4

                ' Area scans run first through Analysieren; a cancel raised there leaves abbruch =
                ' 1 and skips the extension search.
                If i = 1 Or m = 1 Or n = 1 Or o = 1 Then
                    Analysieren()
                End If

                ' Extension search covers the whole selected volume: dirPath is the drive's first
                ' two characters with any "/" removed plus "\", e.g. "D:\"; Action "2" is the same
                ' mode Analysieren uses for ChkDsk fragments.
                If p = 1 And abbruch = 0 Then
                    Form3.CancelSearch.Text = "0"
                    Form3.Action.Text = "2"
                    Form3.txtSearchSpec.Text = tmpStr
                    Form3.dirPath.Text = Trim(Replace(Strings.Left(ComboBox1.Text, 2), "/", "")) + "\"
                    Call Form3.cmdSearch_Click(Me, e)
                    ' Busy-waits while pumping messages so the UI stays responsive and Button4 can
                    ' still cancel; nothing leaves this loop until Form3 sets GoOn to "1".
                    Do
                        My.Application.DoEvents()
                    Loop Until Form3.GoOn.Text = "1"
                End If

10:             If abbruch = 1 Then
                    If Form1.lang.Text = "1" Then
                        MsgBox("Cancelled by user.", vbCritical, Me.Text)
                    Else
                        MsgBox("Abbruch durch Nutzer.", vbCritical, Me.Text)
                    End If
                    Panel2.Visible = False
                    Label4.Visible = False
                    Me.CancelButton = Button5
                    Me.AcceptButton = LinkLabel1
                    Panel1.Visible = True
                    Me.Cursor = Cursors.Arrow
                Else
                    Panel2.Visible = False
                    Label4.Visible = False
                    Me.CancelButton = Nothing
                    ' The result view becomes resizable and maximizable; Form4_Resize then fits
                    ' CheckedListBox2 into Panel3.
                    Me.FormBorderStyle = FormBorderStyle.Sizable
                    Me.MaximizeBox = True

                    updateStatus()
                    ' With no results, cleanup and select links are disabled and Escape has no
                    ' target, leaving only the window close; otherwise Escape acts as Back.
                    If CheckedListBox2.Items.Count = 0 Then
                        LinkLabel2.Enabled = False
                        LinkLabel3.Enabled = False
                        LinkLabel4.Enabled = False
                    Else
                        LinkLabel2.Enabled = True
                        LinkLabel3.Enabled = True
                        LinkLabel4.Enabled = True
                    End If
                    Panel3.Visible = True
                    If CheckedListBox2.Items.Count = 0 Then
                        Me.CancelButton = Nothing
                    Else
                        Me.CancelButton = LinkLabel5
                    End If
                    Me.AcceptButton = Nothing
                    Form4_Resize(Me, e)
                    CheckedListBox2.Focus()
                    If abbruch = 0 Then
                        Form1.extSignalAuswertung(1)
                    End If
                    Me.Cursor = Cursors.Arrow

                    ' The profile path is normalised to end in "\" so prefix tests against
                    ' "<profile>\downloads\" cannot match a sibling folder whose name merely
                    ' starts the same.
                    tmpStr2 = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)
                    If Strings.Right(tmpStr2, 1) = "\" Then
                    Else
                        tmpStr2 = tmpStr2 & "\"
                    End If
                    ' An empty profile path would make the prefix "\downloads\" and could match
                    ' unrelated paths, so the process ends instead.
                    If (tmpStr2 = "" Or tmpStr2 = "\") Then ' Es sollte eine Fehlermeldung erfolgen.
                        If Form1.lang.Text = "1" Then
                            MsgBox("An error occurred. Operation Center must be closed as a precaution.", vbCritical, Me.Text)
                        Else
                            MsgBox("Es trat ein Fehler auf. Operation Center muss sicherheitshalber beendet werden.", vbCritical, Me.Text)
                        End If
                        Application.Exit()
                        End
                    End If
                    For j = 0 To CheckedListBox2.Items.Count - 1
                        If LCase(Strings.Left(CheckedListBox2.Items(j).ToString, Len(tmpStr2 & "downloads\"))) = LCase(tmpStr2 & "downloads\") Then
                            If LCase(Strings.Right(CheckedListBox2.Items(j).ToString, 4)) = ".exe" Or LCase(Strings.Right(CheckedListBox2.Items(j).ToString, 4)) = ".msi" Or LCase(Strings.Right(CheckedListBox2.Items(j).ToString, 12)) = "\desktop.ini" Then
                                ' Installer: Cleanup deaktiviert; Desktop.ini libs dürfen nicht gelöscht werden
                            Else
                                If Form1.lang.Text = "1" Then
                                    MsgBox("In the download folder, files of various types are intended for cleaning. Check the list carefully before cleaning.", vbInformation, Me.Text)
                                Else
                                    MsgBox("Im Download-Ordner sind Dateien verschiedener Arten zur Bereinigung vorgesehen. Prüfen Sie die Liste vor der Bereinigung sorgfältig.", vbInformation, Me.Text)
                                End If
                                Exit For
                            End If
                        End If
                    Next
                End If
            End If
        End If
    End Sub
    Public Sub Analysieren()
        On Error Resume Next
        Dim checkvar0 As String
        Dim checkvar1 As String

        checkvar0 = ""
        ' Under Mono the folder comes with "/", the parent is looked for by "\".
        checkvar1 = FileIO.SpecialDirectories.MyDocuments.Replace("/", "\")
        If Strings.Right(checkvar1, 1) = "\" Then
        Else
            checkvar1 = checkvar1 & "\"
        End If
        For i = Len(checkvar1) - 1 To 1 Step -1
            If Strings.Right(Strings.Left(checkvar1, i), 1) = "\" Then
                checkvar0 = Strings.Left(checkvar1, i)
                GoTo 20
            End If
        Next
        ' Reached only if no "\" precedes the trailing one, i.e. no usable parent folder; scanning
        ' would then use relative paths, so the application ends.
        If Form1.lang.Text = "1" Then
            MsgBox("An error occurred. Operation Center must be closed as a precaution.", vbCritical, Me.Text)
        Else
            MsgBox("Es trat ein Fehler auf. Operation Center muss sicherheitshalber beendet werden.", vbCritical, Me.Text)
        End If
        Application.Exit()
        Exit Sub
20:
        ' One flag per area; each flag is set by a checked item in either language.
        Dim bc As Integer, dl As Integer, td As Integer, ch As Integer

        bc = 0 : dl = 0 : td = 0 : ch = 0
        For y = 0 To CheckedListBox1.CheckedItems.Count - 1 ' Bearbeitung aller Kontrollkästchen mit einem Häkchen
            If CheckedListBox1.CheckedItems.Item(y).ToString = "Browsercaches" Or CheckedListBox1.CheckedItems.Item(y).ToString = "Browser caches" Then bc = 1
        Next
        For y = 0 To CheckedListBox1.CheckedItems.Count - 1 ' Bearbeitung aller Kontrollkästchen mit einem Häkchen
            If CheckedListBox1.CheckedItems.Item(y).ToString = "Downloads" Then dl = 1
        Next
        For y = 0 To CheckedListBox1.CheckedItems.Count - 1 ' Bearbeitung aller Kontrollkästchen mit einem Häkchen
            If CheckedListBox1.CheckedItems.Item(y).ToString = "Temp-Ordner" Or CheckedListBox1.CheckedItems.Item(y).ToString = "Temp folder" Then td = 1
        Next
        For y = 0 To CheckedListBox1.CheckedItems.Count - 1 ' Bearbeitung aller Kontrollkästchen mit einem Häkchen
            If CheckedListBox1.CheckedItems.Item(y).ToString = "ChkDsk-Dateifragmente" Or CheckedListBox1.CheckedItems.Item(y).ToString = "ChkDsk file fragments" Then ch = 1
        Next
        ' The unattended /sysclean0 run scans all four areas regardless of check states.
        If (LCase(Command()) = "/sysclean0") Then
            bc = 1 : dl = 1 : td = 1 : ch = 1
        End If
        If bc = 1 Then
            If Form1.lang.Text = "1" Then
                Label4.Text = "Scanning browser caches..."
            Else
                Label4.Text = "Durchsuche Browser-Caches..."
            End If
            Me.Refresh()
            ' Closing Form3 before every search resets it between runs; each search then receives
            ' its mode in Action, the pattern in txtSearchSpec, and the same folder in both
            ' dirPath and SecurityField.
            Form3.Close()
            Form3.Action.Text = "7"
            Form3.txtSearchSpec.Text = "*.*"
            ' Seven fixed cache folders below the profile parent are searched in turn, each with
            ' "*.*" and Action "7"; a folder that does not exist is still handed to Form3.
            checkvar1 = checkvar0 & "AppData\Local\Microsoft\Windows\INetCache\IE\"
            Form3.SecurityField.Text = checkvar1
            Form3.dirPath.Text = checkvar1
            Call Form3.cmdSearch_Click(Me, e)
            Do
                Application.DoEvents()
            Loop Until Form3.GoOn.Text = "1"

            Form3.Close()
            Form3.Action.Text = "7"
            Form3.txtSearchSpec.Text = "*.*"
            checkvar1 = checkvar0 & "AppData\Local\Packages\Microsoft.MicrosoftEdge_8wekyb3d8bbwe\AC\"
            Form3.SecurityField.Text = checkvar1
            Form3.dirPath.Text = checkvar1
            Call Form3.cmdSearch_Click(Me, e)
            Do
                Application.DoEvents()
            Loop Until Form3.GoOn.Text = "1"

            Form3.Close()
            Form3.Action.Text = "7"
            Form3.txtSearchSpec.Text = "*.*"
            checkvar1 = checkvar0 & "AppData\Local\Microsoft\Edge\User Data\Default\Cache\"
            Form3.SecurityField.Text = checkvar1
            Form3.dirPath.Text = checkvar1
            Call Form3.cmdSearch_Click(Me, e)
            Do
                Application.DoEvents()
            Loop Until Form3.GoOn.Text = "1"

            Form3.Close()
            Form3.Action.Text = "7"
            Form3.txtSearchSpec.Text = "*.*"
            checkvar1 = checkvar0 & "AppData\Local\Mozilla\Firefox\Profiles\"
            Form3.SecurityField.Text = checkvar1
            Form3.dirPath.Text = checkvar1
            Call Form3.cmdSearch_Click(Me, e)
            Do
                Application.DoEvents()
            Loop Until Form3.GoOn.Text = "1"

            Form3.Close()
            Form3.Action.Text = "7"
            Form3.txtSearchSpec.Text = "*.*"
            checkvar1 = checkvar0 & "AppData\Local\Google\Chrome\User Data\Default\Cache\"
            Form3.SecurityField.Text = checkvar1
            Form3.dirPath.Text = checkvar1
            Call Form3.cmdSearch_Click(Me, e)
            Do
                Application.DoEvents()
            Loop Until Form3.GoOn.Text = "1"

            Form3.Close()
            Form3.Action.Text = "7"
            Form3.txtSearchSpec.Text = "*.*"
            checkvar1 = checkvar0 & "AppData\Local\Google\Chrome\User Data\Default\GPUCache\"
            Form3.SecurityField.Text = checkvar1
            Form3.dirPath.Text = checkvar1
            Call Form3.cmdSearch_Click(Me, e)
            Do
                Application.DoEvents()
            Loop Until Form3.GoOn.Text = "1"

            Form3.Close()
            Form3.Action.Text = "7"
            Form3.txtSearchSpec.Text = "*.*"
            checkvar1 = checkvar0 & "AppData\Local\Opera Software\Opera Stable\Default\Cache\"
            Form3.SecurityField.Text = checkvar1
            Form3.dirPath.Text = checkvar1
            Call Form3.cmdSearch_Click(Me, e)
            Do
                Application.DoEvents()
            Loop Until Form3.GoOn.Text = "1"

        End If

        If dl = 1 Then
            If Form1.lang.Text = "1" Then
                Label4.Text = "Scanning downloads folder..."
            Else
                Label4.Text = "Durchsuche Downloads-Ordner..."
            End If
            Me.Refresh()
            Form3.Close()
            Form3.Action.Text = "6"
            Form3.txtSearchSpec.Text = "*.*"
            ' Downloads are searched with Action "6", a mode distinct from the caches, so Form3
            ' can treat this folder differently.
            checkvar1 = checkvar0 & "Downloads\"
            Form3.dirPath.Text = checkvar1
            Form3.SecurityField.Text = checkvar1
            Call Form3.cmdSearch_Click(Me, e)
            Do
                Application.DoEvents()
            Loop Until Form3.GoOn.Text = "1"
        End If

        If td = 1 Then
            If Form1.lang.Text = "1" Then
                Label4.Text = "Scanning temp folder..."
            Else
                Label4.Text = "Durchsuche Temp-Ordner..."
            End If
            Me.Refresh()
            Form3.Close()
            Form3.Action.Text = "5"
            Form3.txtSearchSpec.Text = "*.*"
            ' Temp uses the Temp special folder itself rather than the profile prefix, normalised
            ' to end with "\".
            checkvar1 = FileIO.SpecialDirectories.Temp
            If Strings.Right(checkvar1, 1) = "\" Then
            Else
                checkvar1 = checkvar1 & "\"
            End If
            Form3.dirPath.Text = checkvar1
            Form3.SecurityField.Text = checkvar1
            Call Form3.cmdSearch_Click(Me, e)
            Do
                Application.DoEvents()
            Loop Until Form3.GoOn.Text = "1"
        End If

        If ch = 1 Then
            If Form1.lang.Text = "1" Then
                Label4.Text = "Searching for ChkDsk file framents..."
            Else
                Label4.Text = "Suche nach ChkDsk-Dateifragmenten..."
            End If
            Me.Refresh()
            ' Tries folders "FOUND.000" through "FOUND.999" at the selected drive's root;
            ' ToString("D3") pads the counter, e.g. 7 becomes "007". Only existing folders are
            ' searched, for "file*.chk".
            Dim CHKcounter = 0
            Do
                checkvar1 = Trim(Replace(Strings.Left(ComboBox1.Text, 2), "/", "")) & "\FOUND." & CHKcounter.ToString("D3")
                ' The built path ends in digits, so this always appends "\".
                If Strings.Right(checkvar1, 1) = "\" Then
                Else
                    checkvar1 = checkvar1 & "\"
                End If
                If Not System.IO.Directory.Exists(checkvar1) Then
                    ' ignore
                Else
                    Form3.Close()
                    Form3.Action.Text = "2"
                    Form3.txtSearchSpec.Text = "file*.chk"
                    Form3.dirPath.Text = checkvar1
                    Form3.SecurityField.Text = checkvar1
                    Call Form3.cmdSearch_Click(Me, e)
                    Do
                        Application.DoEvents()
                    Loop Until Form3.GoOn.Text = "1"
                End If
10:             CHKcounter += 1
            Loop While CHKcounter <= 999
        End If

        ' Measuring mode: sums the sizes of all checked results into Can_Clean, sets Check_Clean
        ' to 1 for the caller to read, and ends the process without showing results. A file that
        ' fails FileLen adds 0 because the size is reset before each read.
        If (LCase(Command()) = "/sysclean0") Then
            Dim LenofAllFileInfo As Int64
            Dim LenofFileInfo As Int64
            LenofAllFileInfo = 0 : LenofFileInfo = 0
            For x = 0 To CheckedListBox2.CheckedItems.Count - 1 ' Bearbeitung aller Kontrollkästchen mit einem Häkchen
                LenofFileInfo = 0
                LenofFileInfo = FileLen(CheckedListBox2.CheckedItems(x).ToString)
                LenofAllFileInfo = LenofAllFileInfo + LenofFileInfo
            Next
            SaveSetting("Operation Center x64 Platform", "Temporary", "Can_Clean", LenofAllFileInfo)
            SaveSetting("Operation Center x64 Platform", "Temporary", "Check_Clean", 1)
            Application.Exit()
            End
        End If

    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        On Error Resume Next

        ' Boot disk is derived as in saveList; only that volume offers the four area items and the
        ' "specific areas" option.
        Dim BootDisk = LCase(Strings.Left(IO.Path.GetPathRoot(My.Computer.FileSystem.SpecialDirectories.Temp), 2))
        For i = 1 To 255
            If LCase(Strings.Left(Environ(i), 10)) = "homedrive=" Then
                BootDisk = Strings.Right(Environ(i), 2)
            End If
        Next

        Dim clList0 As String
        ' Stored codes as read in initFormSysClean0; e.g. "02" plus "49" checks browser caches,
        ' temp, .bak and .tmp.
        clList0 = GetSetting("Operation Center x64 Platform", "Settings", "Bereinigen_List0", "02") & GetSetting("Operation Center x64 Platform", "Settings", "Bereinigen_List", "")

        ' Boot disk: four area items then seven extension items, eleven in all, labels in the
        ' language chosen by Form1.lang.
        If LCase(Trim(Strings.Left(ComboBox1.Text, 2))) = LCase(BootDisk) Then
            CheckedListBox1.Items.Clear()
            If Form1.lang.Text = "1" Then
                If InStr(clList0, "0") > 0 Then
                    CheckedListBox1.Items.Add("Browser caches", True)
                Else
                    CheckedListBox1.Items.Add("Browser caches", False)
                End If
                If InStr(clList0, "1") > 0 Then
                    CheckedListBox1.Items.Add("Downloads", True)
                Else
                    CheckedListBox1.Items.Add("Downloads", False)
                End If
                If InStr(clList0, "2") > 0 Then
                    CheckedListBox1.Items.Add("Temp folder", True)
                Else
                    CheckedListBox1.Items.Add("Temp folder", False)
                End If

                If InStr(clList0, "A") > 0 Then
                    CheckedListBox1.Items.Add("ChkDsk file fragments", True)
                Else
                    CheckedListBox1.Items.Add("ChkDsk file fragments", False)
                End If

                If InStr(clList0, "3") > 0 Then
                    CheckedListBox1.Items.Add("Files with the extension .$$$", True)
                Else
                    CheckedListBox1.Items.Add("Files with the extension .$$$", False)
                End If
                If InStr(clList0, "4") > 0 Then
                    CheckedListBox1.Items.Add("Files with the extension .bak", True)
                Else
                    CheckedListBox1.Items.Add("Files with the extension .bak", False)
                End If
                If InStr(clList0, "5") > 0 Then
                    CheckedListBox1.Items.Add("Files with the extension .log", True)
                Else
                    CheckedListBox1.Items.Add("Files with the extension .log", False)
                End If
                If InStr(clList0, "6") > 0 Then
                    CheckedListBox1.Items.Add("Files with the extension .log1", True)
                Else
                    CheckedListBox1.Items.Add("Files with the extension .log1", False)
                End If
                If InStr(clList0, "7") > 0 Then
                    CheckedListBox1.Items.Add("Files with the extension .log2", True)
                Else
                    CheckedListBox1.Items.Add("Files with the extension .log2", False)
                End If
                If InStr(clList0, "8") > 0 Then
                    CheckedListBox1.Items.Add("Files with the extension .old", True)
                Else
                    CheckedListBox1.Items.Add("Files with the extension .old", False)
                End If
                If InStr(clList0, "9") > 0 Then
                    CheckedListBox1.Items.Add("Files with the extension .tmp", True)
                Else
                    CheckedListBox1.Items.Add("Files with the extension .tmp", False)
                End If
            Else
                If InStr(clList0, "0") > 0 Then
                    CheckedListBox1.Items.Add("Browsercaches", True)
                Else
                    CheckedListBox1.Items.Add("Browsercaches", False)
                End If
                If InStr(clList0, "1") > 0 Then
                    CheckedListBox1.Items.Add("Downloads", True)
                Else
                    CheckedListBox1.Items.Add("Downloads", False)
                End If
                If InStr(clList0, "2") > 0 Then
                    CheckedListBox1.Items.Add("Temp-Ordner", True)
                Else
                    CheckedListBox1.Items.Add("Temp-Ordner", False)
                End If

                If InStr(clList0, "A") > 0 Then
                    CheckedListBox1.Items.Add("ChkDsk-Dateifragmente", True)
                Else
                    CheckedListBox1.Items.Add("ChkDsk-Dateifragmente", False)
                End If

                If InStr(clList0, "3") > 0 Then
                    CheckedListBox1.Items.Add("Dateien mit der Endung .$$$", True)
                Else
                    CheckedListBox1.Items.Add("Dateien mit der Endung .$$$", False)
                End If
                If InStr(clList0, "4") > 0 Then
                    CheckedListBox1.Items.Add("Dateien mit der Endung .bak", True)
                Else
                    CheckedListBox1.Items.Add("Dateien mit der Endung .bak", False)
                End If
                If InStr(clList0, "5") > 0 Then
                    CheckedListBox1.Items.Add("Dateien mit der Endung .log", True)
                Else
                    CheckedListBox1.Items.Add("Dateien mit der Endung .log", False)
                End If
                If InStr(clList0, "6") > 0 Then
                    CheckedListBox1.Items.Add("Dateien mit der Endung .log1", True)
                Else
                    CheckedListBox1.Items.Add("Dateien mit der Endung .log1", False)
                End If
                If InStr(clList0, "7") > 0 Then
                    CheckedListBox1.Items.Add("Dateien mit der Endung .log2", True)
                Else
                    CheckedListBox1.Items.Add("Dateien mit der Endung .log2", False)
                End If
                If InStr(clList0, "8") > 0 Then
                    CheckedListBox1.Items.Add("Dateien mit der Endung .old", True)
                Else
                    CheckedListBox1.Items.Add("Dateien mit der Endung .old", False)
                End If
                If InStr(clList0, "9") > 0 Then
                    CheckedListBox1.Items.Add("Dateien mit der Endung .tmp", True)
                Else
                    CheckedListBox1.Items.Add("Dateien mit der Endung .tmp", False)
                End If
            End If
            CheckBox3.Enabled = True
        Else
            ' Other volumes get ChkDsk fragments plus the seven extensions, eight items; ChkDsk
            ' keeps its stored "A" state because it is searched on the selected drive's root.
            CheckedListBox1.Items.Clear()
            If Form1.lang.Text = "1" Then

                If InStr(clList0, "A") > 0 Then
                    CheckedListBox1.Items.Add("ChkDsk file fragments", True)
                Else
                    CheckedListBox1.Items.Add("ChkDsk file fragments", False)
                End If

                If InStr(clList0, "3") > 0 Then
                    CheckedListBox1.Items.Add("Files with the extension .$$$", True)
                Else
                    CheckedListBox1.Items.Add("Files with the extension .$$$", False)
                End If
                If InStr(clList0, "4") > 0 Then
                    CheckedListBox1.Items.Add("Files with the extension .bak", True)
                Else
                    CheckedListBox1.Items.Add("Files with the extension .bak", False)
                End If
                If InStr(clList0, "5") > 0 Then
                    CheckedListBox1.Items.Add("Files with the extension .log", True)
                Else
                    CheckedListBox1.Items.Add("Files with the extension .log", False)
                End If
                If InStr(clList0, "6") > 0 Then
                    CheckedListBox1.Items.Add("Files with the extension .log1", True)
                Else
                    CheckedListBox1.Items.Add("Files with the extension .log1", False)
                End If
                If InStr(clList0, "7") > 0 Then
                    CheckedListBox1.Items.Add("Files with the extension .log2", True)
                Else
                    CheckedListBox1.Items.Add("Files with the extension .log2", False)
                End If
                If InStr(clList0, "8") > 0 Then
                    CheckedListBox1.Items.Add("Files with the extension .old", True)
                Else
                    CheckedListBox1.Items.Add("Files with the extension .old", False)
                End If
                If InStr(clList0, "9") > 0 Then
                    CheckedListBox1.Items.Add("Files with the extension .tmp", True)
                Else
                    CheckedListBox1.Items.Add("Files with the extension .tmp", False)
                End If
            Else

                If InStr(clList0, "A") > 0 Then
                    CheckedListBox1.Items.Add("ChkDsk-Dateifragmente", True)
                Else
                    CheckedListBox1.Items.Add("ChkDsk-Dateifragmente", False)
                End If

                If InStr(clList0, "3") > 0 Then
                    CheckedListBox1.Items.Add("Dateien mit der Endung .$$$", True)
                Else
                    CheckedListBox1.Items.Add("Dateien mit der Endung .$$$", False)
                End If
                If InStr(clList0, "4") > 0 Then
                    CheckedListBox1.Items.Add("Dateien mit der Endung .bak", True)
                Else
                    CheckedListBox1.Items.Add("Dateien mit der Endung .bak", False)
                End If
                If InStr(clList0, "5") > 0 Then
                    CheckedListBox1.Items.Add("Dateien mit der Endung .log", True)
                Else
                    CheckedListBox1.Items.Add("Dateien mit der Endung .log", False)
                End If
                If InStr(clList0, "6") > 0 Then
                    CheckedListBox1.Items.Add("Dateien mit der Endung .log1", True)
                Else
                    CheckedListBox1.Items.Add("Dateien mit der Endung .log1", False)
                End If
                If InStr(clList0, "7") > 0 Then
                    CheckedListBox1.Items.Add("Dateien mit der Endung .log2", True)
                Else
                    CheckedListBox1.Items.Add("Dateien mit der Endung .log2", False)
                End If
                If InStr(clList0, "8") > 0 Then
                    CheckedListBox1.Items.Add("Dateien mit der Endung .old", True)
                Else
                    CheckedListBox1.Items.Add("Dateien mit der Endung .old", False)
                End If
                If InStr(clList0, "9") > 0 Then
                    CheckedListBox1.Items.Add("Dateien mit der Endung .tmp", True)
                Else
                    CheckedListBox1.Items.Add("Dateien mit der Endung .tmp", False)
                End If
            End If
            ' Area limiting has no meaning without area items, so the option is disabled here.
            CheckBox3.Enabled = False
        End If
    End Sub
    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            ' Checks every result; SetItemChecked does not raise SelectedIndexChanged, so the
            ' total is refreshed explicitly.
            For i = 0 To CheckedListBox2.Items.Count - 1
                CheckedListBox2.SetItemChecked(i, True)
            Next
            updateStatus()
        End If
    End Sub
    Private Sub LinkLabel4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            For i = 0 To CheckedListBox2.Items.Count - 1
                CheckedListBox2.SetItemChecked(i, False)
            Next
            updateStatus()
        End If
    End Sub
    Private Sub Form4_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        On Error Resume Next
        Resizing()
    End Sub
    Sub Resizing()
        On Error Resume Next
        ' Keeps equal left and right margins inside Panel3 and fills the height down to Panel4.
        ' Example: Panel3 600 wide and list left 8 gives width 584.
        CheckedListBox2.Width = Panel3.Width - (CheckedListBox2.Left * 2)
        CheckedListBox2.Height = Panel3.Height - Panel4.Height - CheckedListBox2.Top
    End Sub
    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next

        If e.Button = MouseButtons.Left Then
            Dim allusersData As String
            allusersData = FileIO.SpecialDirectories.AllUsersApplicationData & "\"

            Me.Cursor = Cursors.WaitCursor
            Panel5.Refresh()
            Panel3.Visible = False
            Panel5.Visible = True
            Me.Refresh()

            ' Stale list and unlock files are removed first so the cleaner never reads an earlier
            ' run's list; missing files just produce skipped errors.
            System.IO.File.SetAttributes(allusersData & "~cleanup.tmp", FileAttribute.Normal)
            System.IO.File.SetAttributes(allusersData & "~cleanupc.tmp", FileAttribute.Normal)

            System.IO.File.Delete(allusersData & "~cleanup.tmp")
            System.IO.File.Delete(allusersData & "~cleanupc.tmp")

            Dim totalSpace As Long
            totalSpace = 0
            FileOpen(1, allusersData & "~cleanup.tmp", OpenMode.Output)
            Dim lenFile As Long
            ' Only checked paths that still exist are written, one per line, and their sizes
            ' summed as the before-total; zero-length files add nothing.
            For i = 0 To CheckedListBox2.CheckedItems.Count - 1
                If System.IO.File.Exists(CheckedListBox2.CheckedItems(i).ToString) Then
                    PrintLine(1, CheckedListBox2.CheckedItems(i).ToString)
                    lenFile = 0
                    lenFile = FileLen(CheckedListBox2.CheckedItems(i).ToString)
                    If lenFile > 0 Then
                        totalSpace = totalSpace + lenFile
                    End If
                End If
            Next
            FileClose(1)

            ' Second file holds the marker "UNLOCK_CLN" and the current whole seconds since a
            ' fixed epoch; it accompanies the list for the cleaner executable.
            FileOpen(1, allusersData & "~cleanupc.tmp", OpenMode.Output)
            PrintLine(1, "UNLOCK_CLN")
            PrintLine(1, Fix((DateTime.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalSeconds))
            FileClose(1)

            ' The cleaner is started directly when an "is_ws" marker file sits in the application
            ' folder, otherwise through explorer.exe; neither call waits for it to finish.
            If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\is_ws") Then
                Shell(Chr(34) & My.Application.Info.DirectoryPath & "\OCCln.exe" & Chr(34), vbNormalFocus, False)
            Else
                Shell("explorer.exe " & Chr(34) & My.Application.Info.DirectoryPath & "\OCCln.exe" & Chr(34), vbNormalFocus, False)
            End If
            Panel5.Refresh()
            Dim zeitpunkt As Double
            Dim zeitpunkt2 As Double
            zeitpunkt = Fix((DateTime.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalSeconds)
            ' Busy-waits until the list file disappears, or until 180 seconds past the start have
            ' elapsed, whichever comes first; the UI is not pumped during this wait.
            Do
                If System.IO.File.Exists(allusersData & "~cleanup.tmp") Then
                Else
                    Exit Do
                End If
                zeitpunkt2 = zeitpunkt + 180
            Loop Until zeitpunkt2 < Fix((DateTime.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalSeconds)

            Dim allNotFound As Integer
            allNotFound = 0
            Dim allSpace2 As Long
            allSpace2 = 0
            Dim fileLen2 As Long
            ' Re-sums the sizes of checked files that still exist; any survivor sets allNotFound
            ' so the message adds a note.
            For i = 0 To CheckedListBox2.CheckedItems.Count - 1
                If System.IO.File.Exists(CheckedListBox2.CheckedItems(i).ToString) Then
                    fileLen2 = 0
                    fileLen2 = FileLen(CheckedListBox2.CheckedItems(i).ToString)
                    If fileLen2 > 0 Then
                        allSpace2 = allSpace2 + fileLen2
                    End If
                    allNotFound = 1
                End If
            Next
            Me.Cursor = Cursors.Arrow
            ' A negative difference, e.g. files that grew meanwhile, is clamped so the message
            ' shows 0.
            If totalSpace - allSpace2 < 0 Then
                totalSpace = 0
                allSpace2 = 0
            End If

            Dim addTXT As String
            addTXT = ""
            If Form1.lang.Text = "1" Then
                If allNotFound = 1 Then
                    addTXT = vbCrLf & "Not all selected files could be cleaned. See the help for possible solutions."
                End If
                ' Freed space in MB with one optional decimal, e.g. 3,670,016 bytes before and 0
                ' after give "3.5 MB".
                MsgBox("Cleared space: " & Format((totalSpace - allSpace2) / (1024 ^ 2), "0.#") & " MB" & addTXT, vbOKOnly + vbInformation, Me.Text)
            Else
                If allNotFound = 1 Then
                    addTXT = vbCrLf & "Nicht alle ausgewählten Dateien konnten bereinigt werden. Lösungsmöglichkeiten finden Sie in der Hilfe."
                End If
                MsgBox("Freigegebener Speicher: " & Format((totalSpace - allSpace2) / (1024 ^ 2), "0.#") & " MB" & addTXT, vbOKOnly + vbInformation, Me.Text)
            End If
            ' The dialog ends the application after every completed cleanup; there is no return to
            ' the option panel.
            Application.Exit()
        End If
    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        On Error Resume Next
        abbruch = 1
        ' Also signals Form3 so the running search stops; the busy-wait loops end when Form3
        ' reports GoOn.
        Form3.CancelSearch.Text = "1"
    End Sub
    Private Sub LinkLabel5_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            ' Back to options: results are dropped, the cancel flag cleared and the window
            ' returned to its fixed wizard size and style.
            abbruch = 0
            CheckedListBox2.Items.Clear()
            Panel3.Visible = False
            Panel1.Visible = True
            Me.CancelButton = Button5
            Me.AcceptButton = LinkLabel1
            Me.MaximizeBox = False
            Me.WindowState = FormWindowState.Normal
            Me.Width = standardWidth
            Me.Height = standardHeight
            FormBorderStyle = FormBorderStyle.FixedDialog
        End If
    End Sub
    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' Opens help by running the companion executable from the application folder with the
        ' /help22 switch.
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help22", vbNormalFocus, False)
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        On Error Resume Next
        Me.Close()
    End Sub
    Private Sub CheckedListBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CheckedListBox2.SelectedIndexChanged
        On Error Resume Next
        ' Totals are only meaningful while the result panel shows; this handler fires for
        ' selection changes, so check-box toggles refresh the label when they also change the
        ' selection.
        If Panel3.Visible Then
            updateStatus()
        End If
    End Sub
    Sub updateStatus()
        On Error Resume Next
        Dim allspaceinf As Long, filelen2 As Long
        allspaceinf = 0 : filelen2 = 0
        ' Sums the sizes of checked results; a file that cannot be read adds 0 because filelen2 is
        ' reset before each read and the error is skipped.
        For i = 0 To CheckedListBox2.CheckedItems.Count - 1
            filelen2 = 0
            filelen2 = FileLen(CheckedListBox2.CheckedItems(i).ToString)
            allspaceinf = allspaceinf + filelen2
        Next
        Dim fm As String
        If Form1.lang.Text = "1" Then
            fm = "s"
            If CheckedListBox2.CheckedItems.Count = 1 Then fm = ""
            ' Str adds a leading space for positive numbers, giving e.g. "2.3 MB in 5 files" for
            ' 2,411,724 bytes in five files, and "in 1 file" for a single one.
            Label8.Text = Trim(Format(allspaceinf / (1024 ^ 2), "0.#")) & " MB in" & Str(CheckedListBox2.CheckedItems.Count) & " file" & fm
        Else
            fm = "en"
            If CheckedListBox2.CheckedItems.Count = 1 Then fm = ""
            Label8.Text = Trim(Format(allspaceinf / (1024 ^ 2), "0.#")) & " MB in" & Str(CheckedListBox2.CheckedItems.Count) & " Datei" & fm
        End If
    End Sub
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        ' Writes the stamp only when the minute changes; Form4_Load of another instance compares
        ' against it, and FormClosing deletes it.
        If lastTS = Strings.Left(TimeString, 5) Then
            Exit Sub
        End If
        lastTS = Strings.Left(TimeString, 5)
        SaveSetting("Operation Center x64 Platform", "Timestamp", "bereinigen", lastTS)
    End Sub
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        ' Skips work when the applied size already matches the setting, so fonts are recreated
        ' only after Font_Size changes.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 And lastFontArt = 1 Then
            Exit Sub
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) = 8 And lastFontArt = 0 Then
            Exit Sub
        End If
        Dim tx0 = GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)
        If tx0 >= 9 Then
            CheckedListBox1.Font = New Font(CheckedListBox2.Font.Name, 9)
            CheckedListBox2.Font = New Font(CheckedListBox2.Font.Name, 9)
            lastFontArt = 1
        Else
            CheckedListBox1.Font = New Font(CheckedListBox2.Font.Name, 8)
            CheckedListBox2.Font = New Font(CheckedListBox2.Font.Name, 8)
            lastFontArt = 0
        End If
    End Sub
    Private Sub CheckedListBox1_Click(sender As Object, e As EventArgs) Handles CheckedListBox1.Click
        On Error Resume Next
        Dim HDirty As Integer
        ' Checks whether any .log1 or .log2 item is ticked, in either language.
        HDirty = 0
        For y = 0 To CheckedListBox1.CheckedItems.Count - 1 ' Bearbeitung aller Kontrollkästchen mit einem Häkchen
            If CheckedListBox1.CheckedItems.Item(y).ToString = "Dateien mit der Endung .log1" Then HDirty = 1
            If CheckedListBox1.CheckedItems.Item(y).ToString = "Dateien mit der Endung .log2" Then HDirty = 1
            If CheckedListBox1.CheckedItems.Item(y).ToString = "Files with the extension .log1" Then HDirty = 1
            If CheckedListBox1.CheckedItems.Item(y).ToString = "Files with the extension .log2" Then HDirty = 1
        Next
        If HDirty = 1 Then
            ' Warning is shown once per user: after display the flag is stored as 1 and later
            ' checks pass silently.
            If GetSetting("Operation Center x64 Platform", "Settings", "Log1_Log2_Warning", 0) = 0 Then
                If Form1.lang.Text = "1" Then
                    MsgBox("Files with the extension .log1 and .log2 log changes to the Windows registry. Only experienced users should choose these files for cleaning.", vbOKOnly + vbExclamation, Me.Text)
                Else
                    MsgBox("In Dateien mit der Endung .log1 und .log2 werden Änderungen an der Windows-Registrierung protokolliert. Nur erfahrene Nutzer sollten diese Dateien zur Bereinigung auswählen.", vbOKOnly + vbExclamation, Me.Text)
                End If
                SaveSetting("Operation Center x64 Platform", "Settings", "Log1_Log2_Warning", 1) ' Als "anzeigen" umschalten
            End If
        End If
    End Sub
    Private Sub CheckedListBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles CheckedListBox1.MouseUp
        On Error Resume Next
        ' Also run on mouse-up so the warning check sees the check state after the click has
        ' toggled it; the stored flag prevents the message from appearing twice.
        CheckedListBox1_Click(Me, e)
    End Sub
End Class
