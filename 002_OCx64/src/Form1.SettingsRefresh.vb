Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.IO

Partial Public Class Form1: Inherits System.Windows.Forms.Form

    Public Sub updateSomeSettings()
        On Error Resume Next
        ' Every flag is cleared first, so each one ends up as 1 only when its stored value is 1
        ' and stays 0 for any other value. GetSetting returns a string, and comparing it with 1
        ' converts it to a number, so a stored "1" matches. Preview_Limit, Move_Resize and
        ' No_Auto_Drive_Update default to 1, so they count as on when never saved; the other
        ' settings default to 0.
        MoveResize = 0
        quickviewPreviewLimit = 0
        quickviewOn2ndScreen = 0
        showOldLoc = 0
        showBattStatus = 0
        showYear = 0
        fullDate = 0
        noDriveUpdate = 0
        If GetSetting("Operation Center x64 Platform", "Settings", "Preview_Limit", 1) = 1 Then
            quickviewPreviewLimit = 1
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Preview_on_2nd_Screen", 0) = 1 Then
            quickviewOn2ndScreen = 1
            ' Activate2ndScreen is called only when the setting is on; this method calls nothing
            ' when it is off.
            Call Activate2ndScreen()
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Batt_Status", 0) = 1 Then
            showBattStatus = 1
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_last_visited_Folder", 0) = 1 Then
            showOldLoc = 1
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Year", 0) = 1 Then
            showYear = 1
	    End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Move_Resize", 1) = 1 Then
            MoveResize = 1
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Full_Date", 0) = 1 Then
            fullDate = 1
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "No_Auto_Drive_Update", 1) = 1 Then
            noDriveUpdate = 1
        End If
        ' AutoSize is set before resizing(1) in both branches, so the layout follows the new menu
        ' size. In full-width mode the height is first restored to origMenuHeight, because
        ' AutoSize no longer sizes the menu.
        If GetSetting("Operation Center x64 Platform", "Settings", "Menu_Full_Width", 0) = 1 Then
            MenuStrip1.AutoSize = False
            MenuStrip1.Height = origMenuHeight
            Call resizing(1)
        Else
            MenuStrip1.AutoSize = True
            Call resizing(1)
        End If
        ' The contrast and header updates run before the final resizing(3), so that pass uses the
        ' new header state.
        Call updateContrastSetting()
        Call updateHeaderInfos()
        Call resizing(3)
    End Sub
    ''' <summary>
    ''' Only the header of the active pane is recoloured; the other pane's header keeps its colour.
    ''' High contrast uses the lower RGB components (109,140,170 against 143,168,193), which give a
    ''' darker tone.
    ''' </summary>
    Public Sub updateContrastSetting()
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Settings", "High_Contrast", 0) = 1 Then
            highContrast = 1
        Else
            highContrast = 0
        End If
        If Form2.Fenster.Text = "2" Then
            If highContrast = 1 Then
                HeaderTitle2.BackColor = Color.FromArgb(109, 140, 170)
            Else
                HeaderTitle2.BackColor = Color.FromArgb(143, 168, 193)
            End If
        Else
            If highContrast = 1 Then
                HeaderTitle1.BackColor = Color.FromArgb(109, 140, 170)
            Else
                HeaderTitle1.BackColor = Color.FromArgb(143, 168, 193)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Called by SicherLöschen and Verschieben before they build their file lists. MenuStrip0 is
    ''' hidden only while Show_Menu_always is 0, which is its default; the other four menus and
    ''' panels are hidden in every case.
    ''' </summary>
    Public Sub checkHideMenu()
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 0 Then
            MenuStrip0.Visible = False
        End If
        MainMenu.Visible = False
        ViewMenu.Visible = False
        FavMenu.Visible = False
        NavContainer.Visible = False
    End Sub
    ''' <summary>
    ''' Works as a one-shot: it disables itself first, so each restart by the SelectedIndexChanged
    ''' handlers gives a single preview. With nothing selected, SelectedItems(0) raises an error,
    ''' the assignment is skipped and file keeps its default Nothing. Mode 0 differs from the 1 and
    ''' 2 that the mouse-up handlers pass.
    ''' </summary>
    Private Sub Timer9_Tick(sender As Object, e As EventArgs) Handles Timer9.Tick
        On Error Resume Next
        Timer9.Enabled = False
        Dim file As String
        If Form2.Fenster.Text = "2" Then
            file = Form2.Location_b.Text & ListView2.SelectedItems(0).Text
        Else
            file = Form2.Location.Text & ListView1.SelectedItems(0).Text
        End If
        Call Quickview(file, 0)
    End Sub
    ''' <summary>
    ''' Timer6_Tick reads wasShown after the Form39 dialog; a value of 1 skips the Performance_Index
    ''' counting there.
    ''' </summary>
    Public Sub setShown()
        On Error Resume Next
        wasShown = 1
    End Sub
    ''' <summary>
    ''' One-shot startup sequence that runs these steps in order: welcome dialog, licence check,
    ''' urgent and monthly update prompts, intro, feedback reminder and info message. Several
    ''' branches quit the application or return early, so a later step runs only when the earlier
    ''' ones let control pass.
    ''' </summary>
    Private Sub Timer6_Tick(sender As Object, e As EventArgs) Handles Timer6.Tick
		On Error Resume Next
		Timer6.Enabled = False
		If quickviewOn2ndScreen = 1 Then
			Form23.PictureBox2.Visible = False
		End If
        Dim fing As String = GetSetting("Operation Center x64 Platform", "boot", "fingerprint", "")
        ' With Welcome_Window at its default 0, Form54 is shown modally; if later is then 1, the
        ' application exits before any licence check.
        If GetSetting("Operation Center x64 Platform", "Settings", "Welcome_Window", 0) = 0 Then
            Form54.ShowDialog()
            If later = 1 Then
                Application.Exit()
                Exit Sub
            Else
                Timer20.Enabled = True
            End If
        End If

        ' The flag is deleted before the launch, so the restart happens once. The executable is
        ' started from the application's own directory.
        If GetSetting("Operation Center x64 Platform", "Temporary", "Restart_VELLETEC", 0) = 1 Then
            DeleteSetting("Operation Center x64 Platform", "Temporary", "Restart_VELLETEC")
            SaveSetting("Operation Center x64 Platform", "Temporary", "VELLETEC_Quick", "1")
            Shell(My.Application.Info.DirectoryPath & "\VELLETEC.exe", vbNormalFocus)
        End If
        ' luna becomes 1 when the drive holding the application directory is not fixed. The drives
        ' are matched on their first two characters without regard to case, e.g. "e:" against
        ' "E:\Apps". In that case the licence comes from a file next to the program instead of the
        ' registry.
        Dim drive2 As System.IO.DriveInfo
		Dim luna As Integer = 0
        Dim localdrives() As DriveInfo = DriveInfo.GetDrives()
		For Each drive2 In localdrives
			If LCase(Strings.Left(drive2.Name, 2)) = LCase(Strings.Left(My.Application.Info.DirectoryPath, 2)) Then
				If drive2.DriveType = DriveType.Fixed Then
				Else
					luna = 1
				End If
			End If
		Next drive2
		Dim inhaltLIC As String = ""
		Dim licenseKey As Integer = 0
		Dim lic As String
		If luna = 1 Then
            ' Channel 19 is read line by line. Only the first line (the key) and the sixth line
            ' (kept in lic) are used; lines two to five are read and discarded.
            FileOpen(19, My.Application.Info.DirectoryPath & "\OC-all-CPUs.inf", OpenMode.Input)
            inhaltLIC = LineInput(19)
            LineInput(19)
            LineInput(19)
            LineInput(19)
            LineInput(19)
            lic = LineInput(19)
            FileClose(19)
			If inhaltLIC = "6400000008020400800000000105a_00000000ccccc813000000000007800" Then
				licenseKey = 1
			End If
		Else
			' The default returned for a missing entry is not the compared string, so a missing
			' entry leaves licenseKey at 0.
			If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000105a_00000000ccccc813000000000007800" Then
				licenseKey = 1
			End If
        End If
		If licenseKey = 1 Then
			Dim vg As Integer = 0
            Dim tmp3 As String = ""
            If luna = 1 Then
                tmp3 = lic
            Else
                tmp3 = GetSetting("Operation Center x64 Platform", "Boot", "EOL", "")
            End If
            ' Letters A to J become the digits 0 to 9, K a dot and L a colon, and CDate parses the
            ' result. The licence ends 367 days after that date; annualLic shows the first 10
            ' characters of the end date. Compare returns a value > 0 when now is past it. An
            ' empty value skips the whole expiry check.
            If Len(tmp3) > 0 Then
                tmp3 = tmp3.Replace("A", "0")
                tmp3 = tmp3.Replace("B", "1")
                tmp3 = tmp3.Replace("C", "2")
                tmp3 = tmp3.Replace("D", "3")
                tmp3 = tmp3.Replace("E", "4")
                tmp3 = tmp3.Replace("F", "5")
                tmp3 = tmp3.Replace("G", "6")
                tmp3 = tmp3.Replace("H", "7")
                tmp3 = tmp3.Replace("I", "8")
                tmp3 = tmp3.Replace("J", "9")
                tmp3 = tmp3.Replace("K", ".")
                tmp3 = tmp3.Replace("L", ":")
                Dim dt3 As Date = CDate(tmp3)
                Form2.annualLic.Text = Strings.Left(dt3.AddDays(367).ToString, 10)
                If DateTime.Compare(Date.Now, dt3.AddDays(367)) > 0 Then
                    vg = 1
                    If luna = 1 Then
                        ' An expired file-based licence also loses its file, so the next start
                        ' finds no key there.
                        File.Delete(My.Application.Info.DirectoryPath & "\OC-all-CPUs.inf")
                    End If
                End If
            End If
            ' A match with any of these fixed fingerprints marks the licence as expired whatever
            ' its date.
            If fing = "de9b753e69b131f668bd47af8c785ff7da4e993b8f5866effdbc5677959c0504ded0cdbed94e03ac4b40641c14b0c033d02d12b13e1058d54619991e2cce2029" Then
                vg = 1
            End If
            If fing = "032a5efa1ce0d3493c00b85fc57b2408d7f8e403fefe7b1f92f43abea5f29105763ba77403c4bdb4f98b2dac50e910b71b63801d275b153adc3303cfccf6b9b2" Then
                vg = 1
            End If
            If fing = "544b882b38361d80431dbdbe094f663bed3de0e7945f7e3c9aa8b16b29fe43699f23129ab80624fa5c1f5d00480d548be61aac0a665abca8da0d474604a11634" Then
                vg = 1
            End If
            If fing = "3fa223e4e58b6283cf448d7cf5a92a00068d1ec2bea7b709aadf8638b92c7d46026deca423c4cce94bb8827897a4b9d054685ebe37b6921d7fa97f5919ba0cc7" Then
                vg = 1
            End If
            If fing = "f5f17132c5387f5a7a7bbf0a0cf11b69847e4e8eeadfef0888bba5928e4a002b91572df8c0fbe355eda4e0522827b3f03d7b9c0d42eddb92c884d7fb050fa112" Then
                vg = 1
            End If
            ' One fingerprint is exempt only until a fixed month; after that it marks the licence
            ' as expired too.
            If fing = "7df414099c69ec13b61ec3f241cbd64d57c0306a56a5727775629ecde0a7905568f9637f236a45404ad7a59ed3d1a51e5048bccc85b16ecd54a2572f8be7b6d2" Then
                If Now.Year = 2025 And Now.Month < 8 Then
                Else
                    vg = 1
                End If
			End If
			If vg = 1 Then
                Dim aa1
                If Form2.lang.Text = "1" Then
                    aa1 = MsgBox("Your license has expired. Please buy a new code if you want to continue using Operation Center. Do you want to be redirected to our website now?", MsgBoxStyle.Question + vbYesNo, "License expired")
                Else
                    aa1 = MsgBox("Ihre Lizenz ist abgelaufen. Bitte kaufen Sie einen neuen Code, wenn Sie Operation Center weiterin nutzen zu können. Möchten Sie jetzt zu unserer Website weitergeleitet werden?", MsgBoxStyle.Question + vbYesNo, "Lizenz abgelaufen")
                End If
                If aa1 = vbYes Then
                    ' fg1 lies between 2,000,000,000 and 2,999,999,999. hg1 joins fg1's third
                    ' digit, its last digit and "1", then adds 15. E.g. fg1 = 2345678901 gives "4"
                    ' & "1" & "1" = 411, so hg1 = 426. Both values go into the purchase page
                    ' query.
                    Randomize(Now.Millisecond + Now.Second + Now.Day + Now.Hour)
                    Dim fg1 As Long
                    fg1 = 2000000000 + Fix(Rnd() * 1000000000)
                    Dim hg1
                    hg1 = Int(Strings.Right(Strings.Left(fg1.ToString, 3), 1) & Strings.Right(fg1.ToString, 1) & "1")
                    hg1 = hg1 + 15
                    If Form2.lang.Text = "1" Then
                        Shell("explorer ""https://www.software-vendor.example/operationcenter/buy.php?update=" & fg1.ToString & "&sec=" & hg1.ToString & """", vbNormalFocus)
                    Else
                        Shell("explorer ""https://www.software-vendor.example/operationcenter/kaufen.php?update=" & fg1.ToString & "&sec=" & hg1.ToString & """", vbNormalFocus)
                    End If
                End If
                ' The stored key is overwritten with the same value as the default at the registry
                ' check, so the next start counts as unlicensed. This runs whether the user
                ' answered Yes or No.
                SaveSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800")
                Call Ende()
                Exit Sub
            End If
        End If
		' Unlicensed: Form39 is shown again (GoTo 5) while order is 1, unless Quit_all has been
		' set to 1.
		If licenseKey = 0 Then
5:
            Form39.Timer2.Enabled = True
            Form39.Timer3.Enabled = True
            Form39.ShowDialog()
            If GetSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 0) = 1 Then
            Else
                If order = 1 Then
                    GoTo 5
                End If
            End If
            ' Unless setShown ran, each start adds one to Performance_Index. Values below 8 are
            ' saved; reaching 8 sets Quit_all and Start_Uninst, shows the error and exits. E.g. a
            ' stored 7 becomes 8, is not saved, and the application quits.
            If wasShown = 1 Then
            Else
                Dim i As String = GetSetting("Operation Center x64 Platform", "Settings", "Performance_Index", 0)
                i = CStr(CDbl(i) + 1)
                If CDbl(i) < 8 Then
                    SaveSetting("Operation Center x64 Platform", "Settings", "Performance_Index", i)
                End If
                If CDbl(i) >= 8 Then
                    SaveSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 1)
                    SaveSetting("Operation Center x64 Platform", "Temporary", "Start_Uninst", 1)
                    If Form2.lang.Text = "1" Then
                        MsgBox("The license information is damaged or invalid. Please reinstall Operation Center.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
                    Else
                        MsgBox("Die Lizenzinformationen sind beschädigt oder ungültig. Bitte installieren Sie Operation Center neu.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Fehler")
                    End If
                    Application.Exit()
                    Exit Sub
                End If
            End If
            ' Day defaults to 22, so an unset value also disables the features through setF.
            If GetSetting("Operation Center x64 Platform", "Settings", "Day", 22) > 21 Then
                Call setF()
            End If
        End If
        Dim sdate As String
        sdate = GetSetting("Operation Center x64 Platform", "Boot", "Version", "")
        ' The key depends on the stored version, e.g. "Urgent_v" & sdate. Month_Update is
        ' recorded, and both quit flags are set and the application exits whether the user picks
        ' OK or Cancel.
        If GetSetting("Operation Center x64 Platform", "Settings", "Urgent_v" & sdate, 0) = 1 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Month_Update", Now.Month.ToString)
            Dim bb1
            If Form2.lang.Text = "1" Then
                bb1 = MsgBox("An important update is available for this version. You will be redirected to the update page now. Please save your work before proceeding.", MsgBoxStyle.OkCancel + MsgBoxStyle.Critical, "Check for Updates")
            Else
                bb1 = MsgBox("Für diese Version ist ein wichtiges Update erhältlich. Sie werden jetzt zur Update-Seite weitergeleitet. Bitte speichern Sie Ihre Arbeit bevor Sie fortfahren.", MsgBoxStyle.OkCancel + MsgBoxStyle.Critical, "Auf Aktualisierungen prüfen")
            End If
            If bb1 = vbOK Then
                If Form2.lang.Text = "1" Then
                    Shell("explorer.exe ""http://goto.software-vendor.example/115.html""", vbNormalFocus)
                Else
                    Shell("explorer.exe ""http://goto.software-vendor.example/114.html""", vbNormalFocus)
                End If
            End If
            SaveSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 1)
            SaveSetting("Operation Center x64 Platform", "Temporary", "Start_Uninst", 1)
            Application.Exit()
            Exit Sub
        End If
        ' Wait_Updating counts down from 2 (its default) to 1 to 0 over successive starts. Only at
        ' 0 does the monthly check run, so the first two starts skip it.
        If GetSetting("Operation Center x64 Platform", "Settings", "Wait_Updating", 2) = 2 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Wait_Updating", 1)
        Else
            If GetSetting("Operation Center x64 Platform", "Settings", "Wait_Updating", 2) = 1 Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Wait_Updating", 0)
            Else
                ' The monthly prompt is skipped when the is_ws file exists, when Monthly_Updates
                ' is 0, when this month is already recorded, or on the 1st or 2nd day of the
                ' month. Otherwise it records the month, shows Form12 and returns, which skips the
                ' intro and reminders for this start.
                If File.Exists(My.Application.Info.DirectoryPath & "\is_ws") Then
                Else
                    If GetSetting("Operation Center x64 Platform", "Settings", "Monthly_Updates", 1) = 1 Then
                        If GetSetting("Operation Center x64 Platform", "Settings", "Month_Update", "") = Now.Month.ToString Then
                        Else
                            If Now.Day = 1 Or Now.Day = 2 Then
                            Else
                                SaveSetting("Operation Center x64 Platform", "Settings", "Month_Update", Now.Month.ToString)
                                Form12.initForm()
                                Form12.ShowDialog()
                                Exit Sub
                            End If
                        End If
                    End If
                End If
            End If
        End If
10:
        ' Show_Intro is cleared before Form65 opens, so the intro appears only once.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Intro", 1) = 1 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Show_Intro", 0)
            Form65.ShowDialog()
        End If
        ' The value is kept as a string and converted for each comparison. Each start lowers it by
        ' one, e.g. 12 becomes 11, until it reaches 1; then Timer26 is enabled and the method
        ' returns without saving, so this method leaves it at 1. A value of 0 skips the countdown
        ' entirely.
        Dim feedbackReminder As String = GetSetting("Operation Center x64 Platform", "Settings", "Feedback_Reminder", "12")
        If feedbackReminder > 0 Then
            If feedbackReminder = 1 Then
                Timer26.Enabled = True
                Exit Sub
            Else
                feedbackReminder = feedbackReminder - 1
                SaveSetting("Operation Center x64 Platform", "Settings", "Feedback_Reminder", feedbackReminder)
            End If
        End If
        ' Once the counter is below 4, the current info text is shown if it differs from the last
        ' one seen. It is split at "|": index 0 holds German and index 1 English. Saving it as
        ' Curr_Info_Seen afterwards stops it from being shown again.
        If feedbackReminder < 4 Then
            If GetSetting("Operation Center x64 Platform", "Temporary", "Curr_Info", "") = GetSetting("Operation Center x64 Platform", "Temporary", "Curr_Info_Seen", "") Then
                Exit Sub
            End If
            Dim aac As String = GetSetting("Operation Center x64 Platform", "Temporary", "Curr_Info", "")
            If Len(aac) > 1 Then
                Dim mult() As String = aac.Split("|")
                If Form2.lang.Text = "1" Then
                    Form58.Label2.Text = mult(1)
                Else
                    Form58.Label2.Text = mult(0)
                End If
                Form58.initForm()
                Form58.ShowDialog()
                SaveSetting("Operation Center x64 Platform", "Temporary", "Curr_Info_Seen", aac)
            End If
        End If
	End Sub
    ''' <summary>
    ''' Disables a fixed set of menu items and toolbar buttons; nothing in this method re-enables
    ''' them.
    ''' </summary>
    Public Sub setF()
        On Error Resume Next
        DuplizierenToolStripMenuItem.Enabled = False
        DuplizierenToolStripMenuItem1.Enabled = False
        DatenrettungToolStripMenuItem.Enabled = False
        DatenmengenUmrechnenToolStripMenuItem.Enabled = False
        DownloadManagerToolStripMenuItem.Enabled = False
        MehrfachVorhandeneDateienAuffindenToolStripMenuItem.Enabled = False
        AudioAufzeichnenToolStripMenuItem.Enabled = False
        ScreenCaptureToolStripMenuItem.Enabled = False
        WebsiteHerunterladenToolStripMenuItem.Enabled = False
        FarbwertErmittelnToolStripMenuItem.Enabled = False
        DiaSchauToolStripMenuItem.Enabled = False
        WebcamBetrachtenToolStripMenuItem.Enabled = False
        FotoverwaltungToolStripMenuItem.Enabled = False
        KopierenToolStripMenuItem1.Enabled = False
        FormatierenToolStripMenuItem.Enabled = False
        BenennenToolStripMenuItem.Enabled = False
        LaufwerkAusDiesemOrdnerErstellenToolStripMenuItem.Enabled = False
        OrdnervergleichenToolStripMenuItem.Enabled = False
        ErweiterteZwischenablageToolStripMenuItem.Enabled = False
        ASCIICodeTabelleToolStripMenuItem.Enabled = False
        SymboleUndEmojisToolStripMenuItem.Enabled = False
        SpeicherbelegungAnalysierenToolStripMenuItem.Enabled = False
        DateilisteExportierenToolStripMenuItem.Enabled = False
        MD5ZeigenToolStripMenuItem.Enabled = False
        SHA256ZeigenToolStripMenuItem.Enabled = False
        DateienvergleichenToolStripMenuItem.Enabled = False
        DateiinhaltToolStripMenuItem.Enabled = False
        DateilisteToolStripMenuItem.Enabled = False
        SicherLöschenToolStripMenuItem.Enabled = False
        SicherLöschenToolStripMenuItem1.Enabled = False
        FTPToolStripMenuItem.Enabled = False
        BearbeitenToolStripMenuItem.Enabled = False
        BearbeitenToolStripMenuItem1.Enabled = False
        DateiMitEditorToolStripMenuItem.Enabled = False
        DateiMitEditorToolStripMenuItem1.Enabled = False
        PrüfenToolStripMenuItem.Enabled = False
        BereinigenToolStripMenuItem.Enabled = False
        ToolStripButton17.Enabled = False
        ToolStripButton22.Enabled = False
        ToolStripButton29.Enabled = False
    End Sub
End Class
