' Holds the main form's timer, resize and link handlers, which keep its clocks, world times, disk
' and memory readout, moon image and layout current, and restart the application when appearance
' settings change. Every routine reads and writes the application's registry area through
' GetSetting and SaveSetting. Before each Application.Restart, flags for the window state and
' CheckBox1 are written to that area. Timer7 and Timer8 run only while the window is not
' minimized: Form1_Resize stops them on minimize, and on restore runs each once directly before
' enabling them again. loadSettings positions the panels that those timers draw into.
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reacts only to a left click and does nothing while the form is minimized. If the stored Boot
    ''' value equals one particular string, msgSE is called instead of starting the download.
    ''' </summary>
    Private Sub LinkLabel14_LinkClicked_1(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel14.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If WindowState = FormWindowState.Minimized Then Exit Sub
            Dim bootOCvirt As String = GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800")
            If bootOCvirt = "6400000008020400800000000105a_00000000cccdc813000000550007800" Then
                msgSE()
            Else
                ' The form is minimized before the helper starts. Shell does not wait here, so the
                ' wait cursor is reset right after launching.
                WindowState = FormWindowState.Minimized
                Me.Cursor = Cursors.WaitCursor

                ' Clears the Quit_all flag before the helper executable starts with /download.
                DeleteSetting("Operation Center x64 Platform", "Temporary", "Quit_all")
                Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /download", 1)

                Me.Cursor = Cursors.Arrow
            End If

        End If
    End Sub

    ''' <summary>
    ''' Runs three checks each tick. A pending maintenance flag starts maintenance. A mismatch
    ''' between the stored font size and the current FontArt, or between the stored GUI colour and
    ''' the current colour, restarts the application. A counter periodically redraws the moon phase.
    ''' </summary>
    Private Sub Timer4_Tick(sender As System.Object, e As System.EventArgs) Handles Timer4.Tick
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Temporary", "Start_Maintenance", 0) = 1 Then starteWartung()
        Dim velletecFontSize As String = GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)
        ' These two lines leave out any restart when the font style still matches the setting. A
        ' size of 8 matches FontArt 0, and a size of 9 or more matches FontArt 1. Any other
        ' combination, such as a size of 10 with FontArt 0, falls through to the restart.
        If CDbl(velletecFontSize) = 8 And FontArt = 0 Then GoTo 20
        If CDbl(velletecFontSize) >= 9 And FontArt = 1 Then GoTo 20

        ' The window and checkbox flags are stored before Application.Restart, because code after
        ' that call does not get to run.
        If WindowState = FormWindowState.Normal Then

            SaveSetting("Operation Center x64 Platform", "Settings", "VELLETEC_normal", 1)

        End If

        If CheckBox1.Checked = False Then

            SaveSetting("Operation Center x64 Platform", "Settings", "VELLETEC_zero", 1)

        End If

        SaveSetting("Operation Center x64 Platform", "Temporary", "VELLETEC_Quick", 1)
        Application.Restart()
20:     Dim velletecDraw As Integer = 0

        ' Each colour channel is compared with its stored value, which defaults to 248. A
        ' difference in any channel sets velletecDraw so the form restarts.
        If gcR = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR3", 248) Then

        Else
            velletecDraw = 1
        End If

        If gcG = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG3", 248) Then

        Else
            velletecDraw = 1
        End If

        If gcB = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB3", 248) Then

        Else
            velletecDraw = 1
        End If

        If velletecDraw = 1 Then

            If WindowState = FormWindowState.Normal Then

                SaveSetting("Operation Center x64 Platform", "Settings", "VELLETEC_normal", 1)

            End If

            If CheckBox1.Checked = False Then

                SaveSetting("Operation Center x64 Platform", "Settings", "VELLETEC_zero", 1)

            End If

            SaveSetting("Operation Center x64 Platform", "Temporary", "VELLETEC_Quick", 1)
            Application.Restart()

        End If

        ' updateMoon counts ticks. The moon image is redrawn every 1080th tick, and only if the
        ' Mondphase setting is 1.
        updateMoon += 1

        If updateMoon >= 1080 Then

            updateMoon = 0

            If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Mondphase", 1)) = 1 Then

                drawMoonPhase()

                fullMoon.Visible = True
                fullMoon.BringToFront()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Recomputes the layout on every size change. It also toggles the clock and system-info timers
    ''' for the minimized or restored state, and runs a one-time fade-in the first time the form is
    ''' shown in the Normal state.
    ''' </summary>
    Private Sub Form1_Resize(sender As System.Object, e As System.EventArgs) Handles Me.Resize
        On Error Resume Next
        If WindowState = FormWindowState.Minimized Then
        Else
            ' A form shorter than Panel1 means the layout has collapsed. It is rebuilt through a
            ' restart rather than by being rearranged.
            If Me.Height < Panel1.Height Then

                If CheckBox1.Checked = False Then

                    SaveSetting("Operation Center x64 Platform", "Settings", "VELLETEC_zero", 1)

                End If

                SaveSetting("Operation Center x64 Platform", "Temporary", "VELLETEC_Quick", 1)
                Application.Restart()
                Exit Sub
            End If

            LinkLabel15.Left = Panel1.Width - LinkLabel15.Width
            Label2.Left = LinkLabel15.Left - Label2.Width

            Label7.MaximumSize = New Size(Me.Width - Fix(fullMoon.Width * 1.5), Fix(Label2.Height * 1.1))
            Label7.Left = Panel1.Width - Label7.Width

            Mover_B.Top = Me.Height - Mover_B.Height
            dekorPanelTop2.Width = Header.Width - (dekorPanelTop2.Left * 2)

            dekorPanelBottom.Top = Mover_B.Top - dekorPanelBottom.Height
            dekorPanelBottom.Left = Mover_L.Width + dekorPanelTop2.Left
            dekorPanelBottom.Width = Me.Width - (dekorPanelBottom.Left * 2)

            ' Centers each control on the form, expressed in Panel2's coordinates. For example, a
            ' form 400 wide, a label 100 wide and a Panel2.Left of 10 give 200 - 50 - 10 = 140.
            LinkLabel1.Left = Fix(Me.Width / 2) - Fix(LinkLabel1.Width / 2) - Panel2.Left
            LinkLabel13.Left = Fix(Me.Width / 2) - Fix(LinkLabel13.Width / 2) - Panel2.Left
            CheckBox1.Left = Fix(Me.Width / 2) - Fix(CheckBox1.Width / 2) - Panel2.Left
        End If
        ' During startup the timer and fade handling below is skipped, so only the layout is
        ' adjusted.
        If onStartup = 1 Then Exit Sub
        If WindowState = FormWindowState.Minimized Then
            Timer7.Enabled = False
            Timer8.Enabled = False

            If GetSetting("Operation Center x64 Platform", "Settings", "Uhr_minimiert", 0) = 1 Then
                Timer6.Enabled = True
            End If

        Else

            If lang.Text = "1" Then
                Me.Text = "Operation Center Quick Access"
            Else
                Me.Text = "Operation Center Schnellzugriff"
            End If

            Timer6.Enabled = False
            ' Both handlers are called directly so the clock and system figures are current as
            ' soon as the window reappears, rather than one timer interval later.
            Timer7_Tick(Me, e)
            Timer8_Tick(Me, e)

            Timer7.Enabled = True
            Timer8.Enabled = True

        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Main_Windows_no_Fading", 0) = 1 Then
            Exit Sub
        End If

        ' firstOpened makes the fade-in run only once. The method then blocks, pumping messages
        ' with DoEvents, until Timer17.Enabled becomes False.
        If WindowState = FormWindowState.Normal And firstOpened = 0 Then

            firstOpened = 1
            Me.Opacity = 0
            Application.DoEvents()
            Timer17.Enabled = True
            Do
                Application.DoEvents()
            Loop While Timer17.Enabled = True
        End If
    End Sub

    Private Sub LinkLabel15_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel15.LinkClicked
        On Error Resume Next
        Dim iWmLicUrl As String

        ' If the stored URL is empty, nothing happens. Any quotes are stripped before the value is
        ' wrapped in quotes, so explorer receives it as one argument.
        iWmLicUrl = GetSetting("Operation Center x64 Platform", "Settings", "VELLETEC_WorldMapLicenseURL", "")

        If iWmLicUrl = "" Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        Shell("explorer " & """" & Replace(iWmLicUrl, """", "") & """", 1)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Timer5_Tick(sender As System.Object, e As System.EventArgs) Handles Timer5.Tick
        On Error Resume Next
        ' The uninstall flag is deleted before the application exits, so the flag does not remain
        ' in the settings once it has been acted on.
        If GetSetting("Operation Center x64 Platform", "Temporary", "Start_Uninst", 0) = 1 Then


            DeleteSetting("Operation Center x64 Platform", "Temporary", "Start_Uninst")
            Application.Exit()
            Exit Sub
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "VELLETEC_Restart", 0) = 1 Then

            SaveSetting("Operation Center x64 Platform", "Temporary", "VELLETEC_Quick", 1)
            Application.Restart()
            Exit Sub

        End If
    End Sub
    Sub updateWeltzeit()
        On Error Resume Next
5:      Dim UTCTime As New Date
        ' All conversions start from the same UTC instant, so the labels shown together agree on
        ' the same moment. ToShortTimeString formats each result in the current culture.
        UTCTime = Now.ToUniversalTime
        Dim tzCHINA As TimeZoneInfo = TimeZoneInfo.FindSystemTimeZoneById("Tokyo Standard Time")
        Dim tzBRASILIA As TimeZoneInfo = TimeZoneInfo.FindSystemTimeZoneById("E. South America Standard Time")
        Dim tzCHICAGO As TimeZoneInfo = TimeZoneInfo.FindSystemTimeZoneById("SA Pacific Standard Time")
        Dim tzNEWYORK As TimeZoneInfo = TimeZoneInfo.FindSystemTimeZoneById("Eastern Standard Time")
        Dim tzONTARIO As TimeZoneInfo = TimeZoneInfo.FindSystemTimeZoneById("Central Standard Time")
        Dim tzDENVER As TimeZoneInfo = TimeZoneInfo.FindSystemTimeZoneById("Mountain Standard Time")
        Dim tzSANFRANCISCO As TimeZoneInfo = TimeZoneInfo.FindSystemTimeZoneById("Pacific Standard Time")
        Dim tzALASKA As TimeZoneInfo = TimeZoneInfo.FindSystemTimeZoneById("Alaskan Standard Time")
        Dim tzROME As TimeZoneInfo = TimeZoneInfo.FindSystemTimeZoneById("W. Europe Standard Time")
        Dim tzLONDON As TimeZoneInfo = TimeZoneInfo.FindSystemTimeZoneById("GMT Standard Time")
        Dim tzPARIS As TimeZoneInfo = TimeZoneInfo.FindSystemTimeZoneById("W. Europe Standard Time")
        Dim tzMOSCOW As TimeZoneInfo = TimeZoneInfo.FindSystemTimeZoneById("Russian Standard Time")
        Dim tzKAPSTADT As TimeZoneInfo = TimeZoneInfo.FindSystemTimeZoneById("South Africa Standard Time")
        Dim tzSYDNEY As TimeZoneInfo = TimeZoneInfo.FindSystemTimeZoneById("AUS Eastern Standard Time")
        Dim tzPERTH As TimeZoneInfo = TimeZoneInfo.FindSystemTimeZoneById("W. Australia Standard Time")
        Dim tzPEKING As TimeZoneInfo = TimeZoneInfo.FindSystemTimeZoneById("China Standard Time")
        Dim tzAUCKLAND As TimeZoneInfo = TimeZoneInfo.FindSystemTimeZoneById("New Zealand Standard Time")


        WeltzeitANC.Text = TimeZoneInfo.ConvertTimeFromUtc(UTCTime, tzALASKA).ToShortTimeString
        WeltzeitKAP.Text = TimeZoneInfo.ConvertTimeFromUtc(UTCTime, tzKAPSTADT).ToShortTimeString
        WeltzeitLAN.Text = TimeZoneInfo.ConvertTimeFromUtc(UTCTime, tzSANFRANCISCO).ToShortTimeString
        WeltzeitLND.Text = TimeZoneInfo.ConvertTimeFromUtc(UTCTime, tzLONDON).ToShortTimeString
        WeltzeitMOS.Text = TimeZoneInfo.ConvertTimeFromUtc(UTCTime, tzMOSCOW).ToShortTimeString
        WeltzeitNYC.Text = TimeZoneInfo.ConvertTimeFromUtc(UTCTime, tzNEWYORK).ToShortTimeString
        WeltzeitPEK.Text = TimeZoneInfo.ConvertTimeFromUtc(UTCTime, tzPEKING).ToShortTimeString
        WeltzeitRIO.Text = TimeZoneInfo.ConvertTimeFromUtc(UTCTime, tzBRASILIA).ToShortTimeString
        WeltzeitSYD.Text = TimeZoneInfo.ConvertTimeFromUtc(UTCTime, tzSYDNEY).ToShortTimeString
    End Sub
    Public Sub Timer7_Tick(sender As System.Object, e As System.EventArgs) Handles Timer7.Tick

        On Error Resume Next
        ' The world times are refreshed during startup or while their labels are visible. This
        ' happens even when both clock controls are hidden and the method exits on the next line.
        If onStartup = 1 Or WeltzeitANC.Visible Then updateWeltzeit()

        If Uhr.Visible = False And digitalUhr.Visible = False Then Exit Sub

        ' The analog face is drawn on a 440×440 bitmap centered at (220,220). Its ring is a
        ' 400×400 ellipse, giving a radius of 200.
        Dim ClockFace As New Bitmap(440, 440)
        Dim bocs2 As New Bitmap(440, 440)
        Dim penColor As Color = Color.White
        Dim Pi As Double = 3.14159
        Dim Mid_x As Integer = 220
        Dim Mid_y As Integer = 220
        Dim Radius As Integer = 95
        Dim MaxClockValue As Integer = 2
        ' The hour angle is (hour + minute·0.016)·π/6, so hour 15 and hour 3 give the same angle.
        ' At 3:30, (3 + 0.48)·π/6 is about 1.822 rad. With a hand length of 95·1.2 = 114, that
        ' gives X ≈ 110 and Y ≈ -28. The line therefore ends at (330, 248), since screen Y grows
        ' downward and Y is subtracted.
        Dim X_hour As Double = Radius * (0.6 * MaxClockValue) * Sin((Hour(Now) + (Minute(Now) * 0.016)) * Pi / 6)
        Dim Y_hour As Double = Radius * (0.6 * MaxClockValue) * Cos((Hour(Now) + (Minute(Now) * 0.016)) * Pi / 6)
        ' The minute and second hands are 95·1.7 and 95·1.9 pixels long. Both use π/30 per unit,
        ' so 60 units make a full turn.
        Dim X_minute As Double = Radius * (0.85 * MaxClockValue) * Sin((Minute(Now) + (Second(Now) * 0.016)) * Pi / 30)
        Dim Y_minute As Double = Radius * (0.85 * MaxClockValue) * Cos((Minute(Now) + (Second(Now) * 0.016)) * Pi / 30)
        Dim X_second As Double = Radius * (0.95 * MaxClockValue) * Sin(Second(Now) * Pi / 30)
        Dim Y_second As Double = Radius * (0.95 * MaxClockValue) * Cos(Second(Now) * Pi / 30)
        ' A nonzero DrawMaxClockOnce skips drawing for this tick and is reset to 0, so the face is
        ' drawn again on the next tick.
        If DrawMaxClockOnce = 0 Then
            Using flag As Graphics = Graphics.FromImage(ClockFace)
                flag.Clear(Color.Transparent)
                Using pen8 As New Pen(penColor, 8), pen6 As New Pen(penColor, 6), pen4 As New Pen(penColor, 4)
                    flag.DrawEllipse(pen8, New Rectangle(20, 20, 400, 400))
                    flag.DrawLine(pen8, Mid_x, Mid_y, CInt(Mid_x + X_hour), CInt(Mid_y - Y_hour))
                    flag.DrawLine(pen6, Mid_x, Mid_y, CInt(Mid_x + X_minute), CInt(Mid_y - Y_minute))
                    flag.DrawLine(pen4, Mid_x, Mid_y, CInt(Mid_x + X_second), CInt(Mid_y - Y_second))
                End Using
            End Using
        End If
        If DrawMaxClockOnce = 0 Then
            ' The PictureBox gets a clone, and the previous image is disposed only after the swap.
            ' This way the control never holds a disposed image, and ClockFace can be released
            ' below.
            Dim oldFace As Image = Uhr.Image
            Uhr.Image = ClockFace.Clone
            If oldFace IsNot Nothing Then oldFace.Dispose()

        Else
            DrawMaxClockOnce = 0

        End If
        ClockFace.Dispose()
        bocs2.Dispose()
        digitalUhr.Text = TimeString

    End Sub


    Public Sub Timer8_Tick(sender As System.Object, e As System.EventArgs) Handles Timer8.Tick
        On Error Resume Next
        ' Nothing is computed while the system-info panel is hidden.
        If Panel6.Visible = False Then Exit Sub
        Dim freeSpace As Long = 0
        Dim totSpace As Long = 0
        ' Picks the drive whose name starts with "c:", ignoring case. If none matches, both totals
        ' stay 0 and the labels show 0.0 GB.
        For I As Integer = 0 To My.Computer.FileSystem.Drives.Count - 1
            If LCase(Strings.Left(My.Computer.FileSystem.Drives(I).Name, 2)) = "c:" Then
                freeSpace = My.Computer.FileSystem.Drives(I).TotalFreeSpace
                totSpace = My.Computer.FileSystem.Drives(I).TotalSize
            End If
        Next

        If lang.Text = "1" Then
            ' Byte counts are divided by 1024³ and formatted to one decimal place. For example,
            ' 53,687,091,200 free bytes display as 50.0 GB.
            Label3.Text = "HDD: " & Format((freeSpace / (1024 * 1024 * 1024)), "0.0") & " GB free" & " (" & Format((totSpace / (1024 * 1024 * 1024)), "0.0") & " GB)"
            Label4.Text = "RAM: " & Format((My.Computer.Info.AvailablePhysicalMemory / (1024 * 1024 * 1024)), "0.0") & " GB free" & " (" & Format((My.Computer.Info.TotalPhysicalMemory / (1024 * 1024 * 1024)), "0.0") & " GB)"
        Else
            Label3.Text = "HDD: " & Format((freeSpace / (1024 * 1024 * 1024)), "0.0") & " GB frei" & " (" & Format((totSpace / (1024 * 1024 * 1024)), "0.0") & " GB)"
            Label4.Text = "RAM: " & Format((My.Computer.Info.AvailablePhysicalMemory / (1024 * 1024 * 1024)), "0.0") & " GB frei" & " (" & Format((My.Computer.Info.TotalPhysicalMemory / (1024 * 1024 * 1024)), "0.0") & " GB)"
        End If

    End Sub

    Sub loadSettings()
        On Error Resume Next


        ' When both the analog clock and the system parameters are enabled, they sit side by side
        ' at copyUhrPos and copyFreePos. In digital mode, Panel6 moves right by 10%; for example,
        ' 200 becomes 220. Otherwise each element is centered in Panel5 on its own.
        If GetSetting("Operation Center x64 Platform", "Settings", "Analoguhr", 1) = 1 And GetSetting("Operation Center x64 Platform", "Settings", "Systemparameter", 1) = 1 Then
            Uhr.Left = copyUhrPos
            ' digitalUhr is always centered horizontally over Uhr, whichever of the two is shown.
            digitalUhr.Left = Uhr.Left + Fix(Uhr.Width / 2 - digitalUhr.Width / 2)
            If GetSetting("Operation Center x64 Platform", "Settings", "VELLETEC_Clock", "analog") = "digital" Then

                Panel6.Left = Fix(copyFreePos * 1.1)
            Else
                Panel6.Left = copyFreePos
            End If

            Label3.TextAlign = ContentAlignment.TopLeft
            Label4.TextAlign = ContentAlignment.TopLeft
        Else
            Uhr.Left = Panel5.Width / 2 - Uhr.Width / 2
            digitalUhr.Left = Uhr.Left + Fix(Uhr.Width / 2 - digitalUhr.Width / 2)
            Panel6.Left = Panel5.Width / 2 - Panel6.Width / 2
            Label3.TextAlign = ContentAlignment.TopCenter
            Label4.TextAlign = ContentAlignment.TopCenter
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Analoguhr", 1) = 1 Then

            If GetSetting("Operation Center x64 Platform", "Settings", "VELLETEC_Clock", "analog") = "digital" Then

                digitalUhr.Visible = True
                Uhr.Visible = False
            Else
                Uhr.Visible = True
                digitalUhr.Visible = False
            End If
        Else
            Uhr.Visible = False
            digitalUhr.Visible = False

        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Systemparameter", 1) = 1 Then

            Panel6.Visible = True

        Else

            Panel6.Visible = False

        End If

        ' Shows Panel5 when either feature is enabled. If the form was shorter, Top moves up by
        ' originalP5h when the height is restored, so the bottom edge stays where it was. When
        ' both are off, the form shrinks by originalP5h and moves down by the same amount.
        If GetSetting("Operation Center x64 Platform", "Settings", "Analoguhr", 1) = 1 Or GetSetting("Operation Center x64 Platform", "Settings", "Systemparameter", 1) = 1 Then
            If Me.Height = originalF1h Then
            Else
                Me.Top = Me.Top - originalP5h
            End If
            Panel5.Visible = True

            Me.Height = originalF1h
        Else
            Panel5.Visible = False

            Me.Height = Me.Height - originalP5h
            Me.Top = Me.Top + originalP5h
        End If

        ' Stores the resulting height in originalHeight.
        originalHeight = Me.Height
    End Sub
    Private Sub Timer9_Tick(sender As Object, e As EventArgs) Handles Timer9.Tick
        On Error Resume Next
        ' Timer9 disables itself at once. It is turned back on only in the retry branch at the
        ' end.
        Timer9.Enabled = False

        ' If the cleanup message was already shown today, as recorded with DateString, it is not
        ' shown again and orderNotice runs instead.
        If GetSetting("Operation Center x64 Platform", "Temporary", "Can_Clean_Msg", "") = DateString Then

            orderNotice()
        ElseIf GetSetting("Operation Center x64 Platform", "Temporary", "Check_Clean", 0) = 1 Then


            Dim freeSpaceC As Long = 0
            freeSpaceC = GetSetting("Operation Center x64 Platform", "Temporary", "Can_Clean", 0)

            ' Below 50 MB (52,428,800 bytes) of reclaimable space, no message is shown. Timer13 is
            ' enabled only when the stored boot value still equals its default string.
            If freeSpaceC < (1024 * 1024 * 50) Then
                Dim bootOCvirt As String = GetSetting("Operation Center x64 Platform", "boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800")
                If bootOCvirt = "6400000008020400000000000103a_00000000ccccc813000000000007800" Then Timer13.Enabled = True

            Else
                ' Today's date is saved before the message is shown, so later runs on the same day
                ' take the first branch.
                SaveSetting("Operation Center x64 Platform", "Temporary", "Can_Clean_Msg", DateString)

                Dim ToolTipX As New ToolTip

                Dim bootOCvirt As String = GetSetting("Operation Center x64 Platform", "boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800")
                If bootOCvirt = "6400000008020400000000000103a_00000000ccccc813000000000007800" Then Timer13.Enabled = True

                If lang.Text = "1" Then

                    ' The byte count is shown in MB to one decimal place. For example, 104,857,600
                    ' bytes reads as 100.0 MB.
                    Form4.Label13.Text = "You can clear " & Format(freeSpaceC / (1024 * 1024), "0.0") & " MB space on the system drive."
                    ToolTipX.SetToolTip(Form4.PictureBox7, "Close")
                Else
                    Form4.Label13.Text = "Sie können " & Format(freeSpaceC / (1024 * 1024), "0.0") & " MB Speicherplatz auf dem Systemlaufwerk freigeben."
                    ToolTipX.SetToolTip(Form4.PictureBox7, "Schließen")
                End If

                Form4.Timer2.Enabled = True
                Form4.Opacity = 0
                Form4.Show()

                If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 1 Then

                    Dim mouseUpSound1 As New System.Media.SoundPlayer(My.Application.Info.DirectoryPath & "\Sound_Notice")
                    mouseUpSound1.Load()
                    mouseUpSound1.Play()

                End If

                ' Fades Form4 in by raising its opacity in steps of 0.05 while it stays at or
                ' below 0.9. Before each step, it waits through DoEvents until Form4.Timer1 turns
                ' itself off. Opacity then settles at 0.98.
                Dim fOpacity As Double = 0.0
                Do
                    Form4.Timer1.Enabled = True
                    Form4.Opacity = fOpacity
                    Do
                        My.Application.DoEvents()
                    Loop While Form4.Timer1.Enabled = True
                    fOpacity = fOpacity + 0.05
                Loop While fOpacity <= 0.9
                Form4.Opacity = 0.98
            End If

        Else
            ' anfrageZaehler

            cleanRepeats += 1
            ' Until the cleanup check flag is set, Timer9 is re-armed and the check repeats. After
            ' 18 attempts it stops waiting and calls orderNotice.
            If cleanRepeats >= 18 Then

                orderNotice()
            Else

                Timer9.Enabled = True
            End If


        End If

    End Sub
End Class
