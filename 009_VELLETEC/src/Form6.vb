''' <summary>
''' Runs a combined stopwatch and countdown timer in a borderless window whose colours, language and
''' font follow Form1 and the registry settings. The shared field mode picks what Timer1 does: 0
''' counts up from startTimer, 1 counts down to startTimer. Clicks on the form, Label1 or Label2 all
''' reach Form6_MouseDown, which starts, pauses or cancels whatever is running. When the countdown
''' reaches 00:00 an optional looping sound starts, and it stops on a click, on Timer4 or on
''' closing. Closing goes through Timer2, and FormClosing asks for confirmation while Timer1 is
''' running.
''' </summary>
Public Class Form6
    ''' <summary>
    ''' mode is 0 for stopwatch and 1 for timer, and signalIsPlaying is 1 while the alarm loops;
    ''' activeColor highlights whichever of Label3 or Label4 is the active tab.
    ''' </summary>
    Dim mode As Object, activeColor As Color, signalIsPlaying

    ''' <summary>
    ''' Must run before the window is used, because it sets activeColor, the combo box lists, mode
    ''' and signalIsPlaying, which the click handlers all read.
    ''' </summary>
    Sub initForm()
        On Error Resume Next

        Me.BackColor = Form1.BackColor
        windowPanel0.BackColor = Form1.Header.BackColor
        Mover_L.BackColor = Form1.Mover_L.BackColor
        Mover_R.BackColor = Form1.Mover_R.BackColor
        Mover_T.BackColor = Form1.Mover_T.BackColor
        Mover_B.BackColor = Form1.Mover_B.BackColor

        ' Minute choices run 00 to 10, then 12, 15 and 30; the seconds list only offers quarter
        ' minutes.
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add("00")
        ComboBox1.Items.Add("01")
        ComboBox1.Items.Add("02")
        ComboBox1.Items.Add("03")
        ComboBox1.Items.Add("04")
        ComboBox1.Items.Add("05")
        ComboBox1.Items.Add("06")
        ComboBox1.Items.Add("07")
        ComboBox1.Items.Add("08")
        ComboBox1.Items.Add("09")
        ComboBox1.Items.Add("10")
        ComboBox1.Items.Add("12")
        ComboBox1.Items.Add("15")
        ComboBox1.Items.Add("30")

        ComboBox2.Items.Clear()
        ComboBox2.Items.Add("00")
        ComboBox2.Items.Add("15")
        ComboBox2.Items.Add("30")
        ComboBox2.Items.Add("45")

        ' Restores the last started countdown, saved in Form6_MouseDown, so a fresh window
        ' defaults to 15:00.
        ComboBox1.Text = GetSetting("Operation Center x64 Platform", "Settings", "Timer_MM", "15")
        ComboBox2.Text = GetSetting("Operation Center x64 Platform", "Settings", "Timer_SS", "00")

        If Form1.lang.Text = "1" Then
            Me.Text = "Stop Watch & Timer"
            Label1.Text = "Click in this window" & vbNewLine & "to start or stop"
            Label3.Text = "Stop Watch"
            Label4.Text = "Timer"
        End If

        ' Maps the design setting to the tab highlight colour; a design not listed here, such as
        ' Pastellfarben, first gets the Else grey and is then overwritten by one of the two checks
        ' below.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Hellgrau" Then
            activeColor = Color.FromArgb(228, 228, 228)
        ElseIf GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Then
                activeColor = Color.FromArgb(88, 88, 96)
            Else
                activeColor = Color.FromArgb(106, 126, 181)
            End If
        ElseIf GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Weiß" Then
            activeColor = Color.FromArgb(240, 240, 240)
        ElseIf GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            activeColor = Color.FromArgb(58, 58, 66)
        ElseIf GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelblau" Then
            activeColor = Color.FromArgb(5, 61, 96)
        Else
            activeColor = Color.FromArgb(208, 208, 208)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Pastellfarben" Then
            activeColor = Color.FromArgb(247, 198, 195)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Sandstein" Then
            activeColor = Color.FromArgb(245, 238, 228)
        End If

        ' Runs after activeColor is set so that the Stop Watch tab starts highlighted in the theme
        ' colour.
        initStopwatch()
        ' The four dark designs keep the designer's label colours; every other design switches the
        ' labels to black so they stay readable on light backgrounds.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" _
            Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelblau" Then
        Else
            Label1.ForeColor = Color.Black
            Label2.ForeColor = Color.Black
            Label3.ForeColor = Color.Black
            Label4.ForeColor = Color.Black
        End If
        If Form1.lang.Text = "1" Then
            Me.Text = "Stop Watch & Timer"
        Else
            Me.Text = "Stoppuhr & Zeitgeber"
        End If

        ' The default of 8 means a missing setting keeps the designer font.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            Label1.Font = Form1.mirror.Font
        End If

        Dim tip As New ToolTip
        If Form1.lang.Text = "1" Then
            tip.SetToolTip(PictureBox7, "Minimise")
            tip.SetToolTip(PictureBox5, "Close")
        Else
            tip.SetToolTip(PictureBox7, "Minimieren")
            tip.SetToolTip(PictureBox5, "Schließen")
        End If
        Me.Icon = Form1.Icon
        ' Both flags are reset last, so the window always opens in stopwatch mode with no alarm.
        mode = 0
        signalIsPlaying = 0
    End Sub

    Private Sub PictureBox5_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox5.MouseDown
        On Error Resume Next

        If e.Button = Windows.Forms.MouseButtons.Left Then
            Timer2.Enabled = False
            Timer2.Enabled = True
        End If
    End Sub

    Private Sub PictureBox7_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox7.MouseDown
        On Error Resume Next

        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.WindowState = FormWindowState.Minimized
        End If
    End Sub

    Private Sub Label3_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label3.MouseDown
        On Error Resume Next

        ' If the alarm is sounding it is silenced and the timer page is reset first; initStopwatch
        ' then switches to the stopwatch either way.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If signalIsPlaying = 1 Then
                stopSignal()
                Label4_MouseDown(Me, e)
            End If
            initStopwatch()
        End If
    End Sub

    ''' <summary>
    ''' Stops Timer1 and shows 0.0, which Form6_MouseDown treats as the cue to take a fresh start
    ''' time on the next click.
    ''' </summary>
    Sub initStopwatch()
        On Error Resume Next
        Timer1.Enabled = False
        Label3.BackColor = activeColor
        Label4.BackColor = Me.BackColor
        Label2.Text = "0.0"
        ComboBox1.Visible = False
        ComboBox2.Visible = False
        mode = 0
    End Sub

    ''' <summary>
    ''' Cancels any running count and shows the timer page with the combo boxes focused; called from
    ''' other handlers with their own event args, so it only acts on a left button.
    ''' </summary>
    Private Sub Label4_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label4.MouseDown
        On Error Resume Next

        If e.Button = Windows.Forms.MouseButtons.Left Then
            Timer1.Enabled = False
            Label3.BackColor = Me.BackColor
            Label4.BackColor = activeColor
            Label2.Text = "--:--"
            ComboBox1.Visible = True
            ComboBox2.Visible = True
            ComboBox1.Focus()
            mode = 1
        End If
    End Sub

    ''' <summary>
    ''' Milliseconds since a fixed UTC epoch: the start moment in stopwatch mode, the end moment in
    ''' timer mode.
    ''' </summary>
    Dim startTimer As Double

    ''' <summary>
    ''' Rebuilds the whole display from the clock on every tick, so missed or late ticks never add
    ''' up as drift.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next

        If mode = 1 Then
            ' Remaining seconds to the end moment; TimeSpan goes through a DateTime so that mm:ss
            ' formatting can be used, which drops the fractional part.
            Dim timeval As Double = (startTimer - (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds) / 1000.0
            Dim span As TimeSpan = TimeSpan.FromSeconds(timeval)
            Dim t = New DateTime(span.Ticks)
            If Not Label2.Text = t.ToString("mm:ss") Then
                Label2.Text = t.ToString("mm:ss")
            End If
            ' Because the fraction is dropped, 00:00 appears once less than one second remains,
            ' and the countdown ends there.
            If Label2.Text = "00:00" Then
                Timer1.Enabled = False
                ' Sound is only played when the Sound setting is 1; otherwise the count just stops
                ' at 00:00.
                If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 1 Then
                    signalIsPlaying = 1
                    ' The looping player is not kept in a field, so stopSignal has to stop
                    ' playback through a new SoundPlayer on the same file.
                    Dim player As New System.Media.SoundPlayer(My.Application.Info.DirectoryPath & "\Sound_Signal")
                    player.Load()
                    player.PlayLooping()
                    If Form1.lang.Text = "1" Then
                        Label1.Text = "Click in this window" & vbNewLine & "to stop the alarm"
                    Else
                        Label1.Text = "In dieses Fenster klicken," & vbNewLine & "um den Alarm zu beenden"
                    End If
                    ' Turning Timer4 off and on restarts its interval, which limits how long the
                    ' alarm loops if nobody clicks.
                    Timer4.Enabled = False
                    Timer4.Enabled = True
                End If
            End If
        Else
            Dim str As String
            ' Elapsed seconds since the stopwatch start; below 60 they are shown alone, for
            ' example 12.345 gives 12.3.
            Dim act_ticks As Double = ((DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds - startTimer) / 1000.0
            If act_ticks >= 60 Then
                Dim minutes As Integer = 0
                ' Whole minutes by truncation; the remainder below is shown with one decimal.
                minutes = CInt(Fix(((DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds - startTimer) / 1000.0 / 60))
                ' A remainder that formats to three characters, such as 5.3, gets a leading zero,
                ' so 125.27 seconds becomes 02:05.3.
                If Len((((DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds - startTimer - (minutes * 60000)) / 1000.0).ToString("0.0").ToString) > 3 Then
                    str = minutes.ToString("D2") + ":" + (((DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds - startTimer - (minutes * 60000)) / 1000.0).ToString("0.0")
                Else
                    str = minutes.ToString("D2") + ":0" + (((DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds - startTimer - (minutes * 60000)) / 1000.0).ToString("0.0")
                End If
                ' A remainder of 59.96 rounds up to 60.0, so it is carried into the next minute;
                ' the comma form covers cultures that use a comma as decimal separator.
                If str.EndsWith(":60,0") Or str.EndsWith(":60.0") Then
                    str = (minutes + 1).ToString("D2") + ":00.0"
                End If
            Else
                str = (((DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds - startTimer) / 1000.0).ToString("0.0")
            End If
            ' Same carry for the first minute: 59.96 seconds would otherwise show 60.0 instead of
            ' 01:00.0.
            If str = "60,0" Or str = "60.0" Then
                str = "01:00.0"
            End If
            ' Commas are turned into dots so the display reads the same in every culture, and the
            ' label is only written when the text changes, to limit repaints at the 10 ms
            ' interval.
            If Label2.Text = Trim(str.Replace(",", ".")) Then Exit Sub
            Label2.Text = Trim(str.Replace(",", "."))
        End If
    End Sub

    ''' <summary>
    ''' A running count can only be dropped after a Yes; a No cancels the close and leaves every
    ''' timer untouched.
    ''' </summary>
    Private Sub Form6_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next

        If Timer1.Enabled Then
            Dim msg
            If mode = 1 Then
                If Form1.lang.Text = "1" Then
                    msg = MsgBox("Closing this window will stop the timer. Do you want to continue?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Timer")
                Else
                    msg = MsgBox("Wenn Sie dieses Fenster schließen wird der Zeitgeber beendet. Möchten Sie fortfahren?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Zeitgeber")
                End If
                If msg = MsgBoxResult.No Then
                    e.Cancel = True
                    Exit Sub
                End If
            Else
                If Form1.lang.Text = "1" Then
                    msg = MsgBox("Closing this window will stop the stop watch. Do you want to continue?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Stop Watch")
                Else
                    msg = MsgBox("Wenn Sie dieses Fenster schließen wird die Stoppuhr beendet. Möchten Sie fortfahren?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Stoppuhr")
                End If
                If msg = MsgBoxResult.No Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If
        ' Timer2 is switched off as well so that a confirmed close does not fire Close again.
        Timer1.Enabled = False
        Timer2.Enabled = False
        If signalIsPlaying = 1 Then stopSignal()
    End Sub

    ''' <summary>
    ''' Resets the hint text in Label1 to its normal wording and clears the alarm flag, so the next
    ''' click starts or stops again.
    ''' </summary>
    Sub stopSignal()
        On Error Resume Next

        Timer4.Enabled = False
        signalIsPlaying = 0
        ' Load, Play and Stop on a new player on the same file end the looping sound that
        ' Timer1_Tick started.
        Dim player As New System.Media.SoundPlayer(My.Application.Info.DirectoryPath & "\Sound_Signal")
        player.Load()
        player.Play()
        player.Stop()
        If Form1.lang.Text = "1" Then
            Label1.Text = "Click in this window" & vbNewLine & "to start or stop"
        Else
            Label1.Text = "Zum Starten und Stoppen" & vbNewLine & "in dieses Fenster klicken"
        End If
    End Sub

    ''' <summary>
    ''' One click handler for the whole window; the order of checks matters, because a sounding
    ''' alarm must be silenced before the click can count as start or stop.
    ''' </summary>
    Private Sub Form6_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        On Error Resume Next

        If signalIsPlaying = 1 Then
            stopSignal()
            Label4_MouseDown(Me, e)
            Exit Sub
        End If

        ' Clicking a running countdown cancels it and goes back to the setup page; clicking a
        ' running stopwatch pauses it.
        If Timer1.Enabled Then
            If mode = 1 Then
                Label4_MouseDown(Me, e)
            Else
                Timer1.Enabled = False
                ' One last tick after stopping shows the exact time of the click instead of the
                ' last display taken 10 ms earlier.
                Timer1_Tick(Me, e)
            End If
        Else
            If mode = 1 Then
                ' A 00:00 choice is ignored, because the countdown would end at once.
                If ComboBox1.Text = "00" And ComboBox2.Text = "00" Then Exit Sub
                Dim val As Integer = (CInt(ComboBox1.Text) * 60) + CInt(ComboBox2.Text)
                ' The end moment is set 950 ms past the chosen length, so 01:30 gives 90,950 ms;
                ' the first display then shows 01:30 rather than 01:29.
                startTimer = (val * 1000) + 950
                startTimer = startTimer + (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
                Timer1_Tick(Me, e)
                ComboBox1.Visible = False
                ComboBox2.Visible = False
                SaveSetting("Operation Center x64 Platform", "Settings", "Timer_MM", ComboBox1.Text)
                SaveSetting("Operation Center x64 Platform", "Settings", "Timer_SS", ComboBox2.Text)
                ' The countdown only changes once a second, so it refreshes every 100 ms, while
                ' the stopwatch shows tenths and refreshes every 10 ms.
                Timer1.Interval = 100
            Else
                ' A fresh start time is only taken from a reset display; after a pause startTimer
                ' is kept, so elapsed time is still measured from the first start.
                If Label2.Text = "0.0" Then startTimer = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
                Timer1.Interval = 10
            End If
            Timer1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Clicks on the big time display act like clicks on the window.
    ''' </summary>
    Private Sub Label2_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label2.MouseDown
        On Error Resume Next
        Form6_MouseDown(Me, e)
    End Sub

    Private Sub Label1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseDown
        On Error Resume Next
        Form6_MouseDown(Me, e)
    End Sub

    ''' <summary>
    ''' Pointer position within Label5 at the last left press, used as the anchor for dragging the
    ''' window.
    ''' </summary>
    Dim oldX, oldY
    Private Sub Label5_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label5.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            oldX = e.X
            oldY = e.Y
        End If
    End Sub

    ''' <summary>
    ''' While the left button is held, the window moves by the distance the pointer has travelled
    ''' from the anchor.
    ''' </summary>
    Private Sub Label5_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label5.MouseMove
        On Error Resume Next
        If oldX = -99 And oldY = -99 Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.Left = Me.Left + (e.X - oldX)
            Me.Top = Me.Top + (e.Y - oldY)
        End If
    End Sub

    ''' <summary>
    ''' Closing is deferred to this tick, so the close happens after the mouse or button event that
    ''' asked for it has finished.
    ''' </summary>
    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same deferred close as the PictureBox5 close icon.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        Timer2.Enabled = False
        Timer2.Enabled = True
    End Sub

    ''' <summary>
    ''' Single-shot check: if sound is off, offers to turn it on so the timer alarm can play.
    ''' </summary>
    Private Sub Timer3_Tick(sender As System.Object, e As System.EventArgs) Handles Timer3.Tick
        On Error Resume Next
        Timer3.Enabled = False
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 0 Then
            Dim msg
            If Form1.lang.Text = "1" Then
                msg = MsgBox("Sound is deactivated. To play an acoustig signal in the timer function, sound must be activated." & vbNewLine & vbNewLine & "Do you want to activate sound now?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text)
            Else
                msg = MsgBox("Sound ist deaktiviert. Um beim Zeitgeber ein akustisches Singnal wiedergeben zu können, muss er aktiviert sein." & vbNewLine & vbNewLine & "Möchten Sie Sound jetzt aktivieren?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text)
            End If
            If msg = MsgBoxResult.Yes Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Sound", 1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ends the alarm on its own after Timer4's interval, as set when the alarm started.
    ''' </summary>
    Private Sub Timer4_Tick(sender As System.Object, e As System.EventArgs) Handles Timer4.Tick
        On Error Resume Next
        Timer4.Enabled = False
        stopSignal()
    End Sub

    ''' <summary>
    ''' Shows a wait cursor while the external help program is started with its help argument.
    ''' </summary>
    Private Sub HelpToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' Clears the temporary Quit_all entry before launching OC-all-CPUs-Ext.exe.
        DeleteSetting("Operation Center x64 Platform", "Temporary", "Quit_all")
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help83", AppWinStyle.NormalFocus, False, -1)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Form6_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click

    End Sub
End Class
