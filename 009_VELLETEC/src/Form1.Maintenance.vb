' Runs the maintenance overlay of the main window and a once-a-day notice shown on a second form.
' starteWartung sizes the maintenance panel and, unless the program was started with the
' /maintenance switch, parks it below the window so the Timer14 tick can slide it up step by step.
' Button1 and LinkLabel23 start the closing side, which restarts Timer15, stamps
' closeMaintenanceTimer and plays the scroll sound at most once per opening through the
' scrollSoundUpDone flag that starteWartung clears. The link handlers minimise the window, clear
' the Quit_all setting and then start the helper executable, the defragmenter or a Windows
' Settings page. Timer11 keeps the window on screen and saves its position, and Timer12 and
' Timer13 each fire orderNotice once.
Partial Public Class Form1
    Inherits Form

    Sub orderNotice()
        ' Shows the notice at most once per calendar day, and only when the boot setting still
        ' holds its default marker and the Day setting passes the filter below.
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000103a_00000000ccccc813000000000007800" Then
            ' Together with the next eight checks this returns for Day values up to 4 and for the
            ' even values 6 through 20, so only 5, 7, 9 … 19 or anything from 21 up gets through;
            ' an unset Day reads as 22 and passes, while Day = 8 returns here.
            If GetSetting("Operation Center x64 Platform", "Settings", "Day", 22) <= 4 Then Return
            If GetSetting("Operation Center x64 Platform", "Settings", "Day", 22) = 6 Then Return
            If GetSetting("Operation Center x64 Platform", "Settings", "Day", 22) = 8 Then Return
            If GetSetting("Operation Center x64 Platform", "Settings", "Day", 22) = 10 Then Return
            If GetSetting("Operation Center x64 Platform", "Settings", "Day", 22) = 12 Then Return
            If GetSetting("Operation Center x64 Platform", "Settings", "Day", 22) = 14 Then Return
            If GetSetting("Operation Center x64 Platform", "Settings", "Day", 22) = 16 Then Return
            If GetSetting("Operation Center x64 Platform", "Settings", "Day", 22) = 18 Then Return
            If GetSetting("Operation Center x64 Platform", "Settings", "Day", 22) = 20 Then Return
            ' DateString is the current date, so a second call on the same day returns here.
            If GetSetting("Operation Center x64 Platform", "Temporary", "Order_Msg", "") = DateString Then Return

            ' The date is stored before the form is shown, so a failure further down still counts
            ' as today's showing.
            SaveSetting("Operation Center x64 Platform", "Temporary", "Order_Msg", DateString)
            Dim wpuTips6 As New ToolTip
            If lang.Text = "1" Then wpuTips6.SetToolTip(Form7.PictureBox7, "Close") Else wpuTips6.SetToolTip(Form7.PictureBox7, "Schließen")
            Form7.Timer2.Enabled = True
            ' Form7 starts fully transparent and is faded in by the loop below.
            Form7.Opacity = 0
            Form7.Show()
            If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 1 Then
                Dim oRmSonS As New System.Media.SoundPlayer(My.Application.Info.DirectoryPath & "\Sound_Notice")
                oRmSonS.Load()
                oRmSonS.Play()
            End If
            ' Each step of about 0.05 enables Form7.Timer1 and pumps messages until that timer has
            ' been switched off again, so the pace of the fade comes from Timer1's interval.
            For Opac As Double = 0 To 0.9 Step 0.05
                Form7.Timer1.Enabled = True
                Form7.Opacity = Opac
                ' The loop only ends once Form7.Timer1.Enabled is False again; while it waits,
                ' DoEvents keeps this window responsive.
                Do
                    My.Application.DoEvents()
                Loop Until Form7.Timer1.Enabled = False
            Next
            ' Sets the final opacity at 0.98 whatever value the floating-point loop last reached.
            Form7.Opacity = 0.98

        End If
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Each click closes only the first open pop-up in the order hint, further, troubleshoot;
        ' only when none is open does the click start closing the maintenance panel.
        If maintenancePanel.Visible = True And hintPanel.Visible = True Then
            hintPanel.Visible = False
        ElseIf maintenancePanel.Visible = True And furtherPanel.Visible = True Then
            furtherPanel.Visible = False
        ElseIf maintenancePanel.Visible = True And troubleshootPanel.Visible = True Then
            troubleshootPanel.Visible = False
        ElseIf maintenancePanel.Visible = True Then
            ' When started with the /maintenance switch the maintenance view is the whole program,
            ' so closing it closes the form.
            If LCase(Command) = "/maintenance" Then Me.Close()
            ' A close already in progress is not restarted.
            If Timer15.Enabled Then Exit Sub
            troubleshootPanel.Visible = False
            furtherPanel.Visible = False
            hintPanel.Visible = False
            ' Stops the slide-up in case it is still running, and enables Panel2 again after
            ' Timer14 disabled it.
            Timer14.Enabled = False
            Panel2.Enabled = True
            ' Turning the timer off and on again restarts its interval from this moment.
            Timer15.Enabled = False
            Timer15.Enabled = True
            ' Milliseconds since a fixed reference point, taken as the starting time of the close.
            closeMaintenanceTimer = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
            If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 1 Then
                ' starteWartung resets this flag, so the sound plays once per opening however
                ' often the close is clicked.
                If scrollSoundUpDone = 0 Then
                    scrollSoundUpDone = 1
                    Dim oRmSonS As New System.Media.SoundPlayer(My.Application.Info.DirectoryPath & "\Sound_Scroll")
                    oRmSonS.Load()
                    oRmSonS.Play()
                End If
            End If
        Else
            ' When the maintenance panel is hidden, the button just minimises the window.
            Me.WindowState = FormWindowState.Minimized
        End If
    End Sub
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        ' Only left-button clicks on a window that isn't minimised open the maintenance panel.
        If e.Button <> MouseButtons.Left Then Exit Sub
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        starteWartung()
    End Sub
    Sub starteWartung()
        On Error Resume Next
        ' In /maintenance mode PictureBox4 is tinted to 90 % of the panel colour, so a background
        ' of (200,100,50) becomes (180,90,45), and held that way for about 40 ms.
        If LCase(Command) = "/maintenance" Then
            PictureBox4.BackColor = Color.FromArgb(maintenancePanel.BackColor.R * 0.9, maintenancePanel.BackColor.G * 0.9, maintenancePanel.BackColor.B * 0.9)
            Me.Refresh()
            Dim stoptime As Double = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
            Dim timer As Double
            ' Busy-waits without pumping messages until 40 ms have passed since stoptime.
            Do
                timer = stoptime + 40
            Loop Until timer < (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
        Else
            Me.WindowState = FormWindowState.Normal
        End If
        ' Clears the setting that requests maintenance at start, so the panel is not opened again
        ' by it.
        DeleteSetting("Operation Center x64 Platform", "Temporary", "Start_Maintenance")
        maintenancePanel.Width = Panel1.Width
        ' The panel covers Panel1, Panel3 and Panel5 stacked together.
        maintenancePanel.Height = Panel1.Height + Panel3.Height + Panel5.Height
        maintenancePanel.Left = Mover_L.Width
        ' Outside /maintenance mode the panel is parked 10 px below the bottom edge of the form,
        ' which is where Timer14 starts the slide.
        If LCase(Command) = "/maintenance" Then Else maintenancePanel.Top = Me.Height + 10
        If lang.Text = "1" Then
            ' The width is the link's width plus its left margin on both sides, so a link 300 wide
            ' at Left 20 gives 340; the panel is then centred, so with a panel width of 800 its
            ' Left is 400 − 170 = 230.
            maintenanceCenterPanel.Width = LinkLabel20.Width + LinkLabel20.Left * 2
        Else
            maintenanceCenterPanel.Width = LinkLabel16.Width + LinkLabel16.Left * 2
        End If
        maintenanceCenterPanel.Left = maintenancePanel.Width / 2 - maintenanceCenterPanel.Width / 2
        maintenancePanel.Visible = True
        ' In /maintenance mode the panel stays where it is and no slide is started.
        If LCase(Command) = "/maintenance" Then
        Else
            maintenancePanel.BringToFront()
            dekorPanelBottom.BringToFront()
            Mover_B.BringToFront()
            Timer14.Enabled = True
        End If
        ' Arms the one-time scroll sound for the next close.
        scrollSoundUpDone = 0
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 1 Then
            Dim oRmSonSS As New System.Media.SoundPlayer(My.Application.Info.DirectoryPath & "\Sound_Scroll")
            oRmSonSS.Load()
            oRmSonSS.Play()
        End If


    End Sub

    Private Sub Timer10_Tick(sender As Object, e As EventArgs) Handles Timer10.Tick
        On Error Resume Next

        checkRun()
    End Sub
    Sub setCleanRepeats()
        cleanRepeats = 0
    End Sub
    ''' <summary>
    ''' t11cnt is never reset here; the tick that pushes it past 10 turns the timer off but still
    ''' completes its checks.
    ''' </summary>
    Private Sub Timer11_Tick(sender As Object, e As EventArgs) Handles Timer11.Tick
        On Error Resume Next
        t11cnt += 1
        If t11cnt > 10 Then Timer11.Enabled = False
        If WindowState = FormWindowState.Minimized Then Exit Sub
        ' These checks test the saved position, not the current one; the default when nothing is
        ' saved is centred horizontally in the working area.
        If GetSetting("Operation Center x64 Platform", "Settings", "VELLETEC_Left", My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width / 2 - Me.Width / 2) + Me.Width > My.Computer.Screen.Bounds.Width Then Me.Left = My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width - Me.Width
        If GetSetting("Operation Center x64 Platform", "Settings", "VELLETEC_Left", My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width / 2 - Me.Width / 2) < 0 Then Me.Left = My.Computer.Screen.WorkingArea.Left
        ' When the saved bottom edge lies below the screen, the window is docked to the bottom of
        ' the working area, unless its current "TopxLeft" text, such as "500x300", equals
        ' fixedPos, or while Timer20 is running.
        If GetSetting("Operation Center x64 Platform", "Settings", "VELLETEC_Top", My.Computer.Screen.WorkingArea.Top + My.Computer.Screen.WorkingArea.Height - Me.Height) + Me.Height > My.Computer.Screen.Bounds.Height Then
            If Not Timer20.Enabled Then
                If fixedPos = Me.Top.ToString & "x" & Me.Left.ToString Then
                Else
                    Me.Top = My.Computer.Screen.WorkingArea.Top + My.Computer.Screen.WorkingArea.Height - Me.Height
                    ' A window whose centre falls between 40 % and 60 % of the screen width is
                    ' centred; on a 1920 px screen that range is 768 to 1152.
                    If Me.Left + Me.Width / 2 > My.Computer.Screen.Bounds.Width * 0.4 And Me.Left + Me.Width / 2 < My.Computer.Screen.Bounds.Width * 0.6 Then
                        Me.Left = My.Computer.Screen.Bounds.Width / 2 - Me.Width / 2
                    End If
                    Timer20.Enabled = True
                End If
            End If
        End If
        ' A window shrunk below 95 % of originalHeight gets its full height back, but only if the
        ' screen is taller than that height.
        If Me.Height < originalHeight * 0.95 Then
            If My.Computer.Screen.Bounds.Height > originalHeight Then Me.Height = originalHeight
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "VELLETEC_Top", My.Computer.Screen.WorkingArea.Top + My.Computer.Screen.WorkingArea.Height - Me.Height) < 0 Then Me.Top = My.Computer.Screen.WorkingArea.Top
        ' Positions are saved only in the normal state, since a minimised or maximised window
        ' reports other bounds.
        If Me.WindowState = FormWindowState.Normal Then
            SaveSetting("Operation Center x64 Platform", "Settings", "VELLETEC_Left", Me.Left)
            SaveSetting("Operation Center x64 Platform", "Settings", "VELLETEC_Top", Me.Top)
        End If
    End Sub

    Private Sub Timer12_Tick(sender As Object, e As EventArgs) Handles Timer12.Tick
        On Error Resume Next
        ' Switched off first, so each of these timers triggers orderNotice once.
        Timer12.Enabled = False
        orderNotice()
    End Sub

    Private Sub LinkLabel23_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel23.LinkClicked
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then Exit Sub
        ' Repeats the closing branch of Button1 without checking the pop-ups first.
        If Timer15.Enabled Then Exit Sub
        troubleshootPanel.Visible = False
        furtherPanel.Visible = False
        hintPanel.Visible = False
        Timer14.Enabled = False
        Panel2.Enabled = True
        Timer15.Enabled = False
        Timer15.Enabled = True
        closeMaintenanceTimer = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 1 Then
            If scrollSoundUpDone = 0 Then
                scrollSoundUpDone = 1
                Dim oRmSonSS As New System.Media.SoundPlayer(My.Application.Info.DirectoryPath & "\Sound_Scroll")
                oRmSonSS.Load()
                oRmSonSS.Play()
            End If
        End If
        ' The stamp is taken again; this second sound block can only play if the first one didn't
        ' set the flag.
        closeMaintenanceTimer = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
        If scrollSoundUpDone = 0 Then
            scrollSoundUpDone = 1
            If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 1 Then
                Dim oRmSonSS As New System.Media.SoundPlayer(My.Application.Info.DirectoryPath & "\Sound_Scroll")
                oRmSonSS.Load()
                oRmSonSS.Play()
            End If
        End If
    End Sub

    Private Sub LinkLabel16_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel16.LinkClicked
        On Error Resume Next
        ' The pop-ups are hidden even on a right click, before the button check below.
        troubleshootPanel.Visible = False
        furtherPanel.Visible = False
        hintPanel.Visible = False
        If e.Button <> MouseButtons.Left Then Exit Sub
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        Me.WindowState = FormWindowState.Minimized
        Me.Cursor = Cursors.WaitCursor
        ' Quit_all is deleted before the helper starts, so a quit request stored earlier doesn't
        ' reach the new process.
        DeleteSetting("Operation Center x64 Platform", "Temporary", "Quit_all")
        ' Shell returns once the process has started, so the wait cursor only covers the launch.
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /pc", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub LinkLabel17_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel17.LinkClicked
        On Error Resume Next
        troubleshootPanel.Visible = False
        furtherPanel.Visible = False
        hintPanel.Visible = False
        If e.Button <> MouseButtons.Left Then Exit Sub
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        Me.WindowState = FormWindowState.Minimized
        Me.Cursor = Cursors.WaitCursor
        DeleteSetting("Operation Center x64 Platform", "Temporary", "Quit_all")
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /bereinigen", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub LinkLabel19_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel19.LinkClicked
        On Error Resume Next
        troubleshootPanel.Visible = False
        furtherPanel.Visible = False
        hintPanel.Visible = False
        If e.Button <> MouseButtons.Left Then Exit Sub
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        Me.WindowState = FormWindowState.Minimized
        Me.Cursor = Cursors.WaitCursor
        Dim myBootDisk As String = ""
        Dim DefDocu As String = FileIO.SpecialDirectories.MyDocuments
        If Strings.Right(DefDocu, 1) = "\" Then Else DefDocu = DefDocu & "\"
        Dim winDir As String = "C:\Windows\"
        Dim winDIr_cnt As Integer
        ' Scans the first 256 environment entries; the last one starting with "windir=" wins and
        ' keeps its value, otherwise the default path stays.
        For winDIr_cnt = 0 To 255
            If Strings.Left(LCase(Environ(winDIr_cnt)), 7) = "windir=" Then winDir = Strings.Right(Environ(winDIr_cnt), Strings.Len(Environ(winDIr_cnt)) - 7)
        Next
        If Strings.Right(Strings.Left(winDir, 2), 1) = ":" Then Else winDir = Strings.Left(myBootDisk, 2) & winDir
        ' A trailing backslash is added, so "windir=C:\WINDOWS" leads to explorer opening
        ' C:\WINDOWS\System32\dfrgui.exe.
        If Strings.Right(winDir, 1) = "\" Then Else winDir = winDir & "\"
        Shell("explorer " & winDir & "System32\dfrgui.exe", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub LinkLabel20_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel20.LinkClicked
        On Error Resume Next
        troubleshootPanel.Visible = False
        furtherPanel.Visible = False
        hintPanel.Visible = False
        If e.Button <> MouseButtons.Left Then Exit Sub
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        Me.WindowState = FormWindowState.Minimized
        Me.Cursor = Cursors.WaitCursor
        DeleteSetting("Operation Center x64 Platform", "Temporary", "Quit_all")
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /datenrettung", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub LinkLabel22_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel22.LinkClicked
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then Exit Sub
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        Me.WindowState = FormWindowState.Minimized
        Me.Cursor = Cursors.WaitCursor
        DeleteSetting("Operation Center x64 Platform", "Temporary", "Quit_all")
        ' Output mode overwrites the one-line batch file each time, and it is run hidden so only
        ' the Settings page opened by the ms-settings: URI appears.
        FileOpen(1, WorkDir & "~runsettings.bat", OpenMode.Output)
        PrintLine(1, "@start ms-settings:")
        FileClose(1)
        Shell(WorkDir & "~runsettings.bat", AppWinStyle.Hide)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub LinkLabel21_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel21.LinkClicked
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then Exit Sub
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        Me.WindowState = FormWindowState.Minimized
        Me.Cursor = Cursors.WaitCursor
        DeleteSetting("Operation Center x64 Platform", "Temporary", "Quit_all")
        FileOpen(1, WorkDir & "~runsettings.bat", OpenMode.Output)
        ' Same batch file as LinkLabel22, this time pointing at the apps and features page.
        PrintLine(1, "@start ms-settings:appsfeatures")
        FileClose(1)
        Shell(WorkDir & "~runsettings.bat", AppWinStyle.Hide)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Timer13_Tick(sender As Object, e As EventArgs) Handles Timer13.Tick
        On Error Resume Next
        Timer13.Enabled = False
        orderNotice()
    End Sub

    Private Sub LinkLabel24_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel24.LinkClicked
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then Exit Sub
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        Me.WindowState = FormWindowState.Minimized
        troubleshootPanel.Visible = False
        Me.Cursor = Cursors.WaitCursor
        DeleteSetting("Operation Center x64 Platform", "Temporary", "Quit_all")
        FileOpen(1, WorkDir & "~runsettings.bat", OpenMode.Output)
        ' Same batch file again, for the troubleshooting page; the troubleshoot pop-up is hidden
        ' first.
        PrintLine(1, "@start ms-settings:troubleshoot")
        FileClose(1)
        Shell(WorkDir & "~runsettings.bat", AppWinStyle.Hide)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub LinkLabel9_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel9.LinkClicked
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then Exit Sub
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' A second click on this link closes the pop-up and the other two instead of opening it
        ' again.
        If troubleshootPanel.Visible = True Then
            troubleshootPanel.Visible = False
            furtherPanel.Visible = False
            hintPanel.Visible = False
            Exit Sub
        End If
        ' The pop-up is three left margins wider than LinkLabel24, so a link 200 wide at Left 10
        ' gives 230, and it lines up with LinkLabel20.
        troubleshootPanel.Width = LinkLabel24.Width + LinkLabel24.Left * 3
        troubleshootPanel.Left = LinkLabel20.Left
        troubleshootPanel.Visible = True
    End Sub

    Private Sub WartungsPanel_MouseDown(sender As Object, e As MouseEventArgs) Handles maintenancePanel.MouseDown
        On Error Resume Next
        ' A click on the panel's own background dismisses every open pop-up.
        troubleshootPanel.Visible = False
        furtherPanel.Visible = False
        hintPanel.Visible = False
    End Sub

    Private Sub LinkLabel18_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel18.LinkClicked
        On Error Resume Next
        troubleshootPanel.Visible = False
        furtherPanel.Visible = False
        hintPanel.Visible = False
        If e.Button <> MouseButtons.Left Then Exit Sub
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        Me.WindowState = FormWindowState.Minimized
        Me.Cursor = Cursors.WaitCursor
        DeleteSetting("Operation Center x64 Platform", "Temporary", "Quit_all")
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /checkdrive", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Timer14_Tick(sender As Object, e As EventArgs) Handles Timer14.Tick
        On Error Resume Next
        ' Each tick moves the panel up by heightMeasure.Height; when the next step would reach the
        ' limit set by the heights of Mover_T, Header and Form8.maintenanceTopMeasure, the panel
        ' snaps to just below Header instead, so with a step of 40, a limit of 100 and Top at 130
        ' it snaps, because 90 ≤ 100.
        If maintenancePanel.Top - heightMeasure.Height <= Mover_T.Height + Header.Height + Form8.maintenanceTopMeasure.Height Then
            maintenancePanel.Top = Header.Top + Header.Height
            Timer14.Enabled = False
            ' Panel2 stays disabled while the panel is open; Button1 and LinkLabel23 enable it
            ' again.
            Panel2.Enabled = False
        Else
            maintenancePanel.Top = maintenancePanel.Top - heightMeasure.Height
        End If
    End Sub

End Class
