' Shows a trial-status window whose text and countdown come from a day counter kept in the
' registry, and which can end the trial early. Load advances the counter once per calendar date,
' picks the status text and countdown length, applies the colour theme and starts the accent
' animation. Timers then do the rest: Timer2 fades the form in, Timer3 counts down until the "Not
' now" link is clickable, Timer4 hides the number afterwards, and Timer5 pulses a colour across
' four panels. Closing is refused during the fade-in, during the countdown, or once while Timer1
' runs. Otherwise it checks the install drive and the trial expiry before calling
' Form1.unsetOrder.
Imports System.IO.Compression
Imports System.IO

Public Class Form39

    ''' <summary>
    ''' Countdown ticks left before LinkLabel4 is enabled. Load raises it with the trial day, and
    ''' Timer3 lowers it by one per tick.
    ''' </summary>
    Dim cntDn = 2
    ''' <summary>
    ''' Fade-in progress in percent. Timer2 adds 10 per tick and sets Opacity to t/100, so full
    ''' opacity takes ten ticks.
    ''' </summary>
    Dim t = 0

    ''' <summary>
    ''' Set to 1 once the removable-drive message has been shown, so FormClosing shows it at most
    ''' once. setUsbNoticeShown lets other code suppress it in advance.
    ''' </summary>
    Dim usbNoticeShown = 0
    ''' <summary>
    ''' Base colour for the pulse animation, copied from Panel3 at the end of Load after any theme
    ''' recolouring.
    ''' </summary>
    Dim blingR, blingG, blingB
    ''' <summary>
    ''' Pulse phase: 0 while the colour moves away from the base, 1 while it returns.
    ''' </summary>
    Dim blingDir = 0
    ''' <summary>
    ''' Index of the panel being pulsed. Timer5 maps 0 to Panel5, 1 to Panel4, 2 to Panel6 and 3 to
    ''' Panel3, so the first cycle starts on Panel6.
    ''' </summary>
    Dim blingPos = 2
    ''' <summary>
    ''' Colour factors for the pulse. blingVal scales green, blingVal2 scales red, and blingVal3
    ''' drives the LinkLabel2 colour. All start at the neutral values 1, 1 and 0.
    ''' </summary>
    Dim blingVal = 1, blingVal2 = 1, blingVal3 = 0
    ''' <summary>
    ''' Set to 1 by Load for the dark themes, which makes Timer5 use the light link palette.
    ''' </summary>
    Dim isDark = 0
    '--- Fenster verschieben ---
    Dim oldX = -99, oldY = -99

    Public Sub setUsbNoticeShown()
        usbNoticeShown = 1
    End Sub

    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        On Error Resume Next

        ' Only the left button acts, and a disabled link is ignored, so the window can't be
        ' dismissed before the countdown has enabled LinkLabel4.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            If LinkLabel4.Enabled = False Then
                Exit Sub
            End If

            closeMe()
        End If
    End Sub

    Public Sub closeMe()
        On Error Resume Next
        ' Goes through the normal FormClosing path, so the same cancel rules and expiry checks
        ' apply as for any other close.
        MyClass.Close()
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        On Error Resume Next
        ' initForm runs before the modal ShowDialog so the unlock form is prepared each time it
        ' opens.
        Form36.initForm()
        Form36.ShowDialog()
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor
        ' Stores today's DateString, which makes FormClosing skip the expiry message for the rest
        ' of the day.
        SaveSetting("Operation Center x64 Platform", "Settings", "Last_Free_Notice", DateString)
        Form1.unsetOpenBuyPage()

        ' When Form2.lang.Text is "1" the English purchase page is opened, otherwise the German
        ' one. Passing the quoted URL to explorer opens it with the default handler.
        If Form2.lang.Text = "1" Then
            Shell("explorer " + Chr(34) + "https://www.brisario.com/operationcenter/buy.php" + Chr(34), 1)
        Else
            Shell("explorer " + Chr(34) + "https://www.brisario.com/operationcenter/kaufen.php" + Chr(34), 1)
        End If

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Form39_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next

        ' The pulse animation is stopped on every close attempt, including attempts cancelled
        ' below.
        Timer5.Enabled = False
        ' If Timer1 is running, this close attempt only hides the info box and stops Timer1. The
        ' next attempt is judged normally.
        If Timer1.Enabled = True Then
            Timer1.Enabled = False
            infoBox.Visible = False
            e.Cancel = 1
        Else
            ' Refuses to close while Timer2 is still fading the form in.
            If Me.Opacity <> 1 Then
                e.Cancel = 1
                Exit Sub
            End If
            ' Refuses to close while the countdown in Timer3 is running.
            If Timer3.Enabled = True Then
                e.Cancel = 1
            Else
                Dim x As System.IO.DriveInfo
                For Each x In System.IO.DriveInfo.GetDrives()
                    ' Compares the first two characters of each drive root with the program folder
                    ' (for example "c:" with "c:"), case-insensitively, to find the drive the
                    ' program runs from.
                    If LCase(Microsoft.VisualBasic.Left(x.Name, 2)) = LCase(Microsoft.VisualBasic.Left(My.Application.Info.DirectoryPath, 2)) Then
                        ' 3 is DriveType.Fixed, so any other drive type (removable, network and so
                        ' on) ends the whole application after the one-time notice.
                        If x.DriveType <> 3 Then
                            If usbNoticeShown = 1 Then
                            Else
                                usbNoticeShown = 1
                                If Form2.lang.Text = "1" Then
                                    MsgBox("Operation Center is installed on a removable drive. You need to unlock the software to use it this way.", MsgBoxStyle.Critical, Me.Text)
                                Else
                                    MsgBox("Operation Center ist auf einem Wechseldatenträger installiert. Sie müssen die Software freischalten, um sie auf diese Weise nutzen zu können.", MsgBoxStyle.Critical, Me.Text)
                                End If
                            End If
10:
                            Form1.unsetOrder()
                            ' Application.Exit followed by End stops the process at once, so the
                            ' expiry check and unsetOrder below are skipped.
                            Application.Exit() : End
                        End If
                    End If
                Next
                ' Skipped if the purchase link was used today. Otherwise the message is shown only
                ' when the stored day is past 21, with a missing value counting as 22.
                If GetSetting("Operation Center x64 Platform", "Settings", "Last_Free_Notice", "") = DateString Then
                Else
                    If GetSetting("Operation Center x64 Platform", "Settings", "Day", 22) > 21 Then

                        If Form2.lang.Text = "1" Then
                            MsgBox("The trial period has expired. We would be pleased to welcome you as a user of the full version!", MsgBoxStyle.Critical, "Operation Center")
                        Else
                            MsgBox("Die Testphase ist abgelaufen. Wir würden uns freuen, Sie als Nutzer der Vollversion begrüßen zu dürfen!", MsgBoxStyle.Critical, "Operation Center")
                        End If
                    End If
                End If
                ' Stops the one-shot Timer4 so it cannot fire after the form is gone.
                Timer4.Enabled = False
                Form1.unsetOrder()
            End If
        End If
    End Sub

    Private Sub Form39_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next

        ' Removes this value on every load. If the value does not exist, DeleteSetting raises an
        ' error, which On Error Resume Next passes over.
        DeleteSetting("Operation Center x64 Platform", "Settings", "Performance_Index")

        ' The default of 22 means a missing counter is treated as already past the trial. The
        ' first load then stores 23.
        Dim day = GetSetting("Operation Center x64 Platform", "Settings", "Day", 22)
        ' The counter advances only on the first load of each calendar date. For example, stored 9
        ' with a different Last_Use becomes 10, and later loads that day keep 10.
        If GetSetting("Operation Center x64 Platform", "Settings", "Last_Use", "") = DateString Then
        Else
            day = day + 1
            SaveSetting("Operation Center x64 Platform", "Settings", "Day", day)
            SaveSetting("Operation Center x64 Platform", "Settings", "Last_Use", DateString)
            ' On days 4 and 15 Form1 is told to open the buy page, once per day because this block
            ' runs only on a new date.
            If day = 4 Then
                Form1.setOpenBuyPage()
            End If
            If day = 15 Then
                Form1.setOpenBuyPage()
            End If
        End If
        ' Day 21 is the last full day. It keeps the initial countdown of 2 and leaves LinkLabel6
        ' visible.
        If day = 21 Then
            If Form2.lang.Text = "1" Then
                Label3.Text = "All features are still available today."
            Else
                Label3.Text = "Ihnen steht noch heute der vollständige Funktionsumfang zur Verfügung."
            End If
        ElseIf day > 21 Then
            If Form2.lang.Text = "1" Then
                Label3.Text = "The trial period has expired."
            Else
                Label3.Text = "Die Testphase ist abgelaufen."
            End If
            LinkLabel6.Visible = False
            cntDn = 6
            If day > 30 Then
                cntDn = 7
            End If
            If day > 60 Then
                cntDn = 8
            End If
            If day > 90 Then
                cntDn = 9
            End If
        Else
            If Form2.lang.Text = "1" Then
                ' Remaining days are 22 minus the counter, so day 10 shows 12 days. Countdowns are
                ' 2 up to day 3, 3 for days 4–7, 4 for days 8–14 and 5 for days 15–20.
                Label3.Text = "The trial period is still running for " + (22 - day).ToString + " days."
            Else
                Label3.Text = "Die Testphase läuft noch " + (22 - day).ToString + " Tage."
            End If
            If day > 3 Then
                cntDn = 3
            End If
            If day > 7 Then
                cntDn = 4
            End If
            If day > 14 Then
                cntDn = 5
            End If
        End If
        If Form2.lang.Text = "1" Then
            Me.Text = "Unregistered Version"
            Label2.Text = "You use the unregistered version of Operation Center."
            Label4.Text = "With an unlock code you can use all functions permanently."
            Label5.Text = "Only the following features are still available after the expiration of the trial period:"
            Label6.Text = "• Copy, move, delete and rename files and folders" + vbNewLine + "• Change attributes, normal file search, create new folders" + vbNewLine + "• Create new ZIP archives && unpack ZIP archives" + vbNewLine + "• Information about this PC, download files from USB device" + vbNewLine + "• Determine IP address and location" + vbNewLine + "• Bookmarks, Notes && To-Do, Calendar"
            Label8.Text = "Not now"
            LinkLabel1.Text = "What does that mean?"
            LinkLabel2.Text = "Buy unlock code"
            LinkLabel3.Text = "Unlock Operation Center"
            LinkLabel4.Text = "Not now"
            LinkLabel5.Text = "Close"
            LinkLabel6.Text = "Change directly to Free Mode"
            LinkLabel6.Left = infoBox.Width - LinkLabel6.Width - LinkLabel5.Left
        End If
        ' The countdown number sits to the right of LinkLabel4, offset by 120% of the link's
        ' width.
        Label7.Left = LinkLabel4.Left + Fix(LinkLabel4.Width * 1.2)
        ' The vertical offset of the number is tuned by the measured DPI width from Form2. Wider
        ' measurements give a nudge of 2 to 4 pixels, widths from 111 to 160 give 1, and smaller
        ' widths give no change.
        If Form2.dpiMeasure.Width > 160 Then
            Label7.Top = LinkLabel4.Top + 2
            If Form2.dpiMeasure.Width = 183 Then
                Label7.Top = LinkLabel4.Top + 3
            End If
            If Form2.dpiMeasure.Width > 220 Then
                Label7.Top = LinkLabel4.Top + 2

                If Form2.dpiMeasure.Width > 249 Then
                    Label7.Top = LinkLabel4.Top + 2
                    If Form2.dpiMeasure.Width > 299 Then
                        Label7.Top = LinkLabel4.Top + 4
                    End If
                End If
            End If
        ElseIf Form2.dpiMeasure.Width > 110 Then
            Label7.Top = LinkLabel4.Top + 1
        End If
        ' In the first three days the number is left blank, and Timer3 leaves a blank label
        ' unchanged, so the countdown runs without being shown.
        If day > 3 Then
            Label7.Text = cntDn.ToString
        Else
            Label7.Text = ""
        End If
        ' Label8 carries the same "Not now" text at the link's position and stands in for it while
        ' LinkLabel4 is disabled. Timer3 swaps them back when the countdown ends.
        Label8.Left = LinkLabel4.Left
        Label8.Top = LinkLabel4.Top
        If LinkLabel4.Enabled = False Then
            LinkLabel4.Visible = False
            Label8.Visible = True
        End If

        'FarbeAktiv
        Dim FarbeAktiv = GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau")

        ' The three dark themes set isDark and recolour the form, labels and links. The default
        ' theme, when none is stored, is one of them.
        If FarbeAktiv = "Dunkelgrau" Or FarbeAktiv = "Dunkelblau" Or FarbeAktiv = "Schwarz" Then
            isDark = 1
            Me.BackColor = Color.FromArgb(43, 52, 58)
            Panel1.BackColor = Color.FromArgb(67, 74, 81)
            infoBox.BackColor = Color.FromArgb(67, 74, 81)
            Label2.ForeColor = Color.White
            Label3.ForeColor = Color.White
            Label4.ForeColor = Color.White
            Label5.ForeColor = Color.White
            Label6.ForeColor = Color.White
            Label7.ForeColor = Color.White
            Label8.ForeColor = Color.White
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel3.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel4.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel5.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel6.LinkColor = Color.FromArgb(224, 224, 255)

            LinkLabel6.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel3.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel4.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel5.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel6.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel6.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.ActiveLinkColor = Color.FromArgb(236, 236, 255)
            LinkLabel2.ActiveLinkColor = Color.FromArgb(236, 236, 255)
            LinkLabel3.ActiveLinkColor = Color.FromArgb(236, 236, 255)
            LinkLabel4.ActiveLinkColor = Color.FromArgb(236, 236, 255)
            LinkLabel5.ActiveLinkColor = Color.FromArgb(236, 236, 255)
            LinkLabel6.ActiveLinkColor = Color.FromArgb(236, 236, 255)
        End If
        ' The two light themes give all four accent panels the same colour, so the pulse base
        ' taken from Panel3 fits each of them.
        If FarbeAktiv = "Hellgrau" Or FarbeAktiv = "Weiß" Then
            Panel3.BackColor = Color.FromArgb(118, 108, 128)
            Panel4.BackColor = Color.FromArgb(118, 108, 128)
            Panel5.BackColor = Color.FromArgb(118, 108, 128)
            Panel6.BackColor = Color.FromArgb(118, 108, 128)
        End If

        ' Must run after the theme code so the pulse starts from the final panel colour.
        blingR = Panel3.BackColor.R
        blingG = Panel3.BackColor.G
        blingB = Panel3.BackColor.B

        '--- Blingbling ---

        Timer5.Enabled = True

        Form1.setShown()

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' BringToFront keeps the info box above the other controls while it is shown.
            infoBox.BringToFront()
            infoBox.Visible = True
        End If
    End Sub
    Private Sub LinkLabel5_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        On Error Resume Next
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            infoBox.Visible = False
        End If
    End Sub
    Private Sub LinkLabel6_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel6.LinkClicked
        On Error Resume Next
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Dim popWeit
            If Form2.lang.Text = "1" Then
                ' Style 36 is Yes/No with a question icon, and 6 is the Yes result.
                popWeit = MsgBox("You have the option to switch directly to Free Mode. Only the mentioned features will remain available then. Do you want to continue?", 36, "Change directly to Free Mode")
            Else
                popWeit = MsgBox("Sie haben die Möglichkeit, direkt in den Free-Modus zu wechseln. Ihnen stehen dann nur noch die genannten Funktionen zur Verfügung. Möchten Sie fortfahren?", 36, "Direkt in den Free-Modus wechseln")
            End If
            If popWeit = 6 Then
                If Form2.lang.Text = "1" Then
                    MsgBox("By purchasing an unlock code, you can use the full range of features at any time and without any time limit.", 64, "Note")
                Else
                    MsgBox("Durch den Kauf eines Freischaltcodes können Sie jederzeit und ohne zeitliche Einschränkung den vollständigen Funktionsumfang nutzen.", 64, "Hinweis")
                End If
                ' Sets the counter to 21 with a Last_Use date other than today. The next Load sees
                ' a new date and raises the counter to 22, which is the expired state.
                SaveSetting("Operation Center x64 Platform", "Settings", "Day", 21)
                SaveSetting("Operation Center x64 Platform", "Settings", "Last_Use", "2018-01-01")
                Dim OCFound = 0
                ' The scan stops at the first match against any of the listed process names, and a
                ' match only adds the restart warning.
                For Each p As Process In Process.GetProcesses
                    If LCase(p.ProcessName) = "occmpr" Then
                        OCFound = 1 : Exit For
                    End If
                    If LCase(p.ProcessName) = "ocedit" Then
                        OCFound = 1 : Exit For
                    End If
                    If LCase(p.ProcessName) = "jalmetec" Then
                        OCFound = 1 : Exit For
                    End If
                    If LCase(p.ProcessName) = "lorribex" Then
                        OCFound = 1 : Exit For
                    End If
                    If LCase(p.ProcessName) = "oc-all-cpus-ext" Then
                        OCFound = 1 : Exit For
                    End If
                Next
                If OCFound = 1 Then
                    If Form2.lang.Text = "1" Then
                        MsgBox("Operation Center will be restarted now. Please save your work before proceeding.", 48, Me.Text)
                    Else
                        MsgBox("Operation Center wird jetzt neu gestartet. Bitte speichern Sie Ihre Arbeit bevor Sie fortfahren.", 48, Me.Text)
                    End If
                End If
                ' These two Temporary flags are written before Form1.restartApp is called.
                SaveSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 1)
                SaveSetting("Operation Center x64 Platform", "Temporary", "Start_Uninst", 1)
                Form1.unsetOrder()
                Form1.restartApp()
            End If
        End If
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        ' While the info box is open, Button1 only closes the box and restarts Timer1. Disabling
        ' first restarts the interval, so a close that follows right away is swallowed by
        ' FormClosing.
        If infoBox.Visible = True Then
            infoBox.Visible = False
            Timer1.Enabled = False
            Timer1.Enabled = True
            Exit Sub
        End If
        closeMe()
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' One-shot: Timer1 only marks a short period during which FormClosing cancels a close.
        Timer1.Enabled = False

    End Sub
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        ' The position is set only on the first tick and only if the form is still at 0,0. It is
        ' centred on the screen when Form1 is minimised, otherwise over Form1. For example, a
        ' 400-wide form on a 1920-wide screen gets Left 760.
        If t = 0 Then
            If Form1.WindowState = FormWindowState.Minimized Then
                If Me.Top = 0 And Me.Left = 0 Then
                    Me.Left = My.Computer.Screen.Bounds.Width / 2 - Me.Width / 2
                    Me.Top = My.Computer.Screen.Bounds.Height / 2 - Me.Height / 2
                End If
            Else
                If Me.Top = 0 And Me.Left = 0 Then
                    Me.Left = Form1.Left + (Form1.Width / 2 - Me.Width / 2)
                    Me.Top = Form1.Top + (Form1.Height / 2 - Me.Height / 2)
                End If
            End If
            LinkLabel2.Focus()
        End If
        t = t + 10

        Me.Opacity = t / 100

        If t >= 100 Then
            Timer2.Enabled = False
        End If

    End Sub
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        On Error Resume Next

        ' A count of 5 shows 4, 3, 2, 1 on successive ticks and reaches the else branch on the
        ' fifth. That branch shows 0, enables and shows LinkLabel4, hides Label8 and starts
        ' Timer4.
        If cntDn > 1 Then
            cntDn = cntDn - 1
            If Label7.Text = "" Then
            Else
                Label7.Text = cntDn.ToString
            End If
        Else
            Timer3.Enabled = False
            If Label7.Text = "" Then
            Else
                Label7.Text = "0"
            End If
            LinkLabel4.Enabled = True
            LinkLabel4.Visible = True
            Label8.Visible = False
            Timer4.Enabled = True
        End If
    End Sub
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        On Error Resume Next
        ' One-shot: hides the "0" one Timer4 interval after the countdown ends.
        Timer4.Enabled = False
        Label7.Visible = False
    End Sub

    '--- Fenster verschieben ---

    Private Sub Label1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseDown
        On Error Resume Next
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Form1.Activate()
            ' Stores the grab point inside Label1. Because the label moves with the form,
            ' MouseMove can shift the form by the difference from this point.
            oldX = e.X
            oldY = e.Y
        End If
    End Sub

    Private Sub Label1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseMove
        On Error Resume Next
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' Each move shifts the form by the cursor's offset from the grab point, which keeps
            ' the cursor over the same spot on the label.
            Me.Left = Me.Left + (e.X - oldX)
            Me.Top = Me.Top + (e.Y - oldY)
        End If
    End Sub

    Private Sub Label1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseUp
        On Error Resume Next
        LinkLabel2.Focus()
    End Sub

    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        On Error Resume Next

        ' Outward phase: green falls and red rises by 0.008 per tick until blingVal reaches 0.86,
        ' after about 18 ticks, while blingVal3 climbs by 4 to about 72. The return phase moves at
        ' half that rate and takes about 36 ticks.
        If blingDir = 0 Then
            blingVal = blingVal - 0.008
            blingVal2 = blingVal2 + 0.008
            If blingVal <= 0.86 Then
                blingDir = 1
            End If
            blingVal3 = blingVal3 + 4
        Else
            blingVal = blingVal + 0.004
            blingVal2 = blingVal2 - 0.004
            blingVal3 = blingVal3 - 2
        End If

        If blingPos = 0 Then
            ' Blue is left at the base value, red is scaled by blingVal2 (up to about 1.14) and
            ' green by blingVal. For example, a light-theme base of 118 gives red near 135 at the
            ' peak.
            Panel5.BackColor = Color.FromArgb(blingR * blingVal2, blingG * blingVal, blingB)
        End If
        If blingPos = 1 Then
            Panel4.BackColor = Color.FromArgb(blingR * blingVal2, blingG * blingVal, blingB)
        End If
        If blingPos = 2 Then
            Panel6.BackColor = Color.FromArgb(blingR * blingVal2, blingG * blingVal, blingB)
        End If
        If blingPos = 3 Then
            Panel3.BackColor = Color.FromArgb(blingR * blingVal2, blingG * blingVal, blingB)
        End If

        ' Dark themes dim the purchase link from 224 to about 200 at the peak (blingVal3/3). Light
        ' themes move its red component from 0 to about 72.
        If isDark = 1 Then
            LinkLabel2.LinkColor = Color.FromArgb(224 - CInt(blingVal3 / 3), 224 - CInt(blingVal3 / 3), 255)
        Else
            LinkLabel2.LinkColor = Color.FromArgb(blingVal3, 12, 196)
        End If

        ' When the return phase brings blingVal back to 1, the pulse moves to the next panel,
        ' wrapping from 3 to 0, and all factors reset to neutral.
        If blingDir = 1 And blingVal >= 1 Then
            blingPos = blingPos + 1
            blingDir = 0
            If blingPos >= 4 Then
                blingPos = 0
            End If
            blingVal = 1
            blingVal2 = 1
            blingVal3 = 0
        End If

    End Sub

    Private Sub Form39_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        On Error Resume Next
        Me.Refresh()

    End Sub

End Class
