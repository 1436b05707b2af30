' Handles the main window's small interactions: closing, minimizing, dragging it by any of three
' surfaces, fading it in at start, dimming a title label when focus is lost, and showing the time
' in the caption. Most symbol and link handlers minimize the window and launch the helper
' executable in the application directory with a command-line switch. Two handlers open Form3 as a
' modal list instead, and others open Form6 or Form10. The troubleshooting links fill Label11 with
' an English or German hint, chosen by lang.Text being "1", and center hintPanel. Untyped fields
' carry counters and drag anchors between events, and every handler uses On Error Resume Next, so
' a failing statement is skipped and the rest still runs.
Imports Microsoft.VisualBasic.Logging
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.Management
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel5 As System.Windows.Forms.Panel

    ''' <summary>
    ''' Fields declared with Dim and no As clause are Object and rely on late-bound arithmetic.
    ''' closeMaintenanceTimer is a millisecond count that Timer15 compares against the current count
    ''' from the same fixed UTC epoch.
    ''' </summary>
    Dim closeMaintenanceTimer
    ''' <summary>
    ''' Counts Timer17 ticks. Opacity is mft / 10, so the fade runs from transparent to opaque over
    ''' ten ticks.
    ''' </summary>
    Dim mft
    ''' <summary>
    ''' The three speech counters are reset to 0 by Sym4_Cl before each voice-input launch.
    ''' </summary>
    Dim speechFailCnt
    Dim speechSilenceCnt
    Dim speechResponseCnt
    ''' <summary>
    ''' Zeroed on every window move, together with a restart of Timer11.
    ''' </summary>
    Dim t11cnt
    ''' <summary>
    ''' 1 while the window is active and 0 after Deactivate.
    ''' </summary>
    Dim windowFocused
    ''' <summary>
    ''' Drag anchors hold the mouse position inside the grabbed control at button-down. Pair 1 is
    ''' for Label13, pair 2 for dekorPanelTop and pair 3 for dekorPanelTop2. The move handlers do
    ''' nothing while oldX and oldY are both -99.
    ''' </summary>
    Dim oldX, oldY, oldX2, oldY2, oldX3, oldY3
    ''' <summary>
    ''' In VB.NET the As Integer clause applies to every name in the list, so all six colour
    ''' components are Integer. The same holds for the lists on the following lines.
    ''' </summary>
    Dim gcR, gcG, gcB, gcR2, gcG2, gcB2 As Integer
    Dim copyUhrPos, copyFreePos, originalF1h, originalP5h, originalHeight As Integer
    Dim onStartup As Integer = 1
    Dim FontArt, firstOpened, updateMoon, DrawMaxClockOnce, cleanRepeats, scrollSoundUpDone, DarkDesign, makeTransp As Integer


    ''' <summary>
    ''' Slides maintenancePanel down by heightMeasure.Height on each tick until it is below the
    ''' window, then hides the panel and stops. For example, with a window height of 600 and a step
    ''' of 20, the panel goes from 580 to 600 to 620, and 620 &gt; 610 ends the animation.
    ''' </summary>
    Private Sub Timer15_Tick(sender As Object, e As EventArgs) Handles Timer15.Tick

        'bei gleichbleibender Fenstergröße
        On Error Resume Next

        'timeout
        If closeMaintenanceTimer + 750 < DateTime.UtcNow.Subtract(New DateTime(2016, 1, 1)).TotalMilliseconds Then
            Timer15.Enabled = False
            maintenancePanel.Top = Me.Height + 10
            Exit Sub
        End If

        'Ende der Animation
        maintenancePanel.Top = maintenancePanel.Top + heightMeasure.Height
        If maintenancePanel.Top > Me.Height + 10 Then
            maintenancePanel.Visible = False
            Timer15.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Opens furtherPanel, the submenu of further troubleshooting links, after closing the other
    ''' two popups. It runs only for a left click on a non-minimized window on Windows 10 or 11.
    ''' </summary>
    Private Sub LinkLabel28_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel28.LinkClicked

        On Error Resume Next
        If e.Button <> MouseButtons.Left Then
            Exit Sub
        End If
        If Me.WindowState = FormWindowState.Minimized Then
            Exit Sub
        End If

        ' InStr returns a 1-based position or 0, so any match gives a value above 0. The two
        ' spaces of padding and the lowercasing do not change the result of the text comparison.
        If InStr("  " + My.Computer.Info.OSFullName.ToLower(), "windows 10", CompareMethod.Text) > 0 Or InStr("  " + My.Computer.Info.OSFullName.ToLower(), "windows 11", CompareMethod.Text) > 0 Then
            'ok
        Else
            If lang.Text = "1" Then
                MsgBox("This troubleshooting requires Windows 10 or higher.", MsgBoxStyle.Information, "Troubleshooting")
            Else
                MsgBox("Diese Problembehandlung setzt Windows 10 oder höher voraus.", MsgBoxStyle.Information, "Problembehandlung")
            End If
            Exit Sub
        End If

        troubleshootPanel.Visible = False
        hintPanel.Visible = False
        ' Sizes the submenu to LinkLabel32 plus four of its left margins. A link 200 wide at Left
        ' 10 gives 240.
        furtherPanel.Width = LinkLabel32.Width + LinkLabel32.Left * 4
        furtherPanel.Left = LinkLabel20.Left
        furtherPanel.Visible = True

    End Sub

    Private Sub hintPanel_MouseDown(sender As Object, e As MouseEventArgs) Handles hintPanel.MouseDown
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then
            Exit Sub
        End If
        hintPanel.Visible = False
    End Sub

    Private Sub Label11_MouseDown(sender As Object, e As MouseEventArgs) Handles Label11.MouseDown
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then
            Exit Sub
        End If
        hintPanel.Visible = False
    End Sub

    ''' <summary>
    ''' Shows a hint about night mode. The three hint handlers differ only in the text they set.
    ''' </summary>
    Private Sub LinkLabel30_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel30.LinkClicked
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then
            Exit Sub
        End If
        If Me.WindowState = FormWindowState.Minimized Then
            Exit Sub
        End If
        troubleshootPanel.Visible = False
        furtherPanel.Visible = False
        If lang.Text = "1" Then
            Label11.Text = "Press the key combination Windows+I and check the tiles at the bottom if the night mode is activated. Turn it off if necessary."
        Else
            Label11.Text = "Drücken Sie die Tastenkombination Windows+I und prüfen Sie unten in den Kacheln, ob der Nachtmodus aktiviert ist. Schalten Sie ihn gegebenenfalls ab."
        End If
        ' The height is Label11's top margin times 2.4, truncated, plus Label11's current height
        ' after the new text is assigned. With a Top of 10 and a Height of 60 this gives 24 + 60 =
        ' 84.
        hintPanel.Height = Fix(Label11.Top * 2.4) + Label11.Height
        ' Centers the hint within maintenancePanel. The "/" division yields a Double that is
        ' rounded when stored in the Integer property, so a panel 300 high with a hint 84 high
        ' gives 150 - 42 = 108.
        hintPanel.Top = (maintenancePanel.Height / 2) - (hintPanel.Height / 2)
        hintPanel.Left = (maintenancePanel.Width / 2) - (hintPanel.Width / 2)
        hintPanel.Visible = True
    End Sub

    ''' <summary>
    ''' Shows a hint about switching virtual desktops, using the same sizing and centering as
    ''' LinkLabel30.
    ''' </summary>
    Private Sub LinkLabel31_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel31.LinkClicked
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then
            Exit Sub
        End If
        If Me.WindowState = FormWindowState.Minimized Then
            Exit Sub
        End If
        troubleshootPanel.Visible = False
        furtherPanel.Visible = False
        If lang.Text = "1" Then
            Label11.Text = "Press the key combination Ctrl+Windows+left arrow key. To close the accidentally opened desktop, press Ctrl+Windows+F4."
        Else
            Label11.Text = "Drücken Sie die Tastenkombination Strg+Windows+Pfeiltaste nach links. Um den versehentlich geöffneten Desktop zu schließen, drücken Sie die Tastenkombination Strg+Windows+F4."
        End If
        hintPanel.Height = Fix(Label11.Top * 2.4) + Label11.Height
        hintPanel.Top = (maintenancePanel.Height / 2) - (hintPanel.Height / 2)
        hintPanel.Left = (maintenancePanel.Width / 2) - (hintPanel.Width / 2)
        hintPanel.Visible = True
    End Sub

    ''' <summary>
    ''' A click anywhere on the center panel closes all three popups, whichever button is used.
    ''' </summary>
    Private Sub maintenanceCenterPanel_MouseDown(sender As Object, e As MouseEventArgs) Handles maintenanceCenterPanel.MouseDown
        On Error Resume Next
        troubleshootPanel.Visible = False
        furtherPanel.Visible = False
        hintPanel.Visible = False
    End Sub

    ''' <summary>
    ''' Shows a hint about the display rotation shortcut, using the same sizing and centering as
    ''' LinkLabel30.
    ''' </summary>
    Private Sub LinkLabel32_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel32.LinkClicked

        On Error Resume Next
        If e.Button <> MouseButtons.Left Then
            Exit Sub
        End If
        If Me.WindowState = FormWindowState.Minimized Then
            Exit Sub
        End If
        troubleshootPanel.Visible = False
        furtherPanel.Visible = False
        If lang.Text = "1" Then
            Label11.Text = "Press Ctrl+Alt+Down Arrow Key. This keyboard shortcut works in many cases, but eventually it depends on the video driver installed."
        Else
            Label11.Text = "Drücken Sie die Tastenkombination Strg+Alt+Pfeiltaste nach unten. Diese Tastenkombination funktioniert in vielen fällen, letztendlich hängt dies jedoch vom installierten Grafiktreiber ab."
        End If
        hintPanel.Height = Fix(Label11.Top * 2.4) + Label11.Height
        hintPanel.Top = (maintenancePanel.Height / 2) - (hintPanel.Height / 2)
        hintPanel.Left = (maintenancePanel.Width / 2) - (hintPanel.Width / 2)
        hintPanel.Visible = True

    End Sub

    ''' <summary>
    ''' Opens the Windows Date and Time control panel applet. Shell is not told to wait, so the wait
    ''' cursor is reset immediately.
    ''' </summary>
    Private Sub Uhr_DoubleClick(sender As Object, e As EventArgs) Handles Uhr.DoubleClick
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Shell("rundll32.exe shell32.dll,Control_RunDLL timedate.cpl", AppWinStyle.NormalFocus, False)
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Each helper launch in this file deletes Temporary/Quit_all first. DeleteSetting raises an
    ''' error when the key is absent, and On Error Resume Next skips that error so the launch still
    ''' happens.
    ''' </summary>
    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        DeleteSetting("Operation Center x64 Platform", "Temporary", "Quit_all")
        Shell(My.Application.Info.DirectoryPath + "\OC-all-CPUs-Ext.exe /help83", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Double-clicking PictureBox10 closes the form with any mouse button. PictureBox5 below does
    ''' the same on a left button-down.
    ''' </summary>
    Private Sub PictureBox10_DoubleClick(sender As Object, e As EventArgs) Handles PictureBox10.DoubleClick
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub PictureBox5_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox5.MouseDown
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then
            Exit Sub
        End If
        Me.Close()
    End Sub

    Private Sub PictureBox7_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox7.MouseDown
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then
            Exit Sub
        End If
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Sym1_Cl is split out so it can be called without a mouse event.
    ''' </summary>
    Private Sub Sym1_MouseDown(sender As Object, e As MouseEventArgs) Handles Sym1.MouseDown
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then
            Exit Sub
        End If
        Sym1_Cl()
    End Sub
    ''' <summary>
    ''' Returns at once if the window is already minimized. Otherwise it minimizes the window before
    ''' starting the helper with /search0.
    ''' </summary>
    Sub Sym1_Cl()
        On Error Resume Next
        If Me.WindowState = FormWindowState.Minimized Then
            Exit Sub
        End If
        Me.WindowState = FormWindowState.Minimized
        Me.Cursor = Cursors.WaitCursor
        DeleteSetting("Operation Center x64 Platform", "Temporary", "Quit_all")
        Shell(My.Application.Info.DirectoryPath + "\OC-all-CPUs-Ext.exe /search0", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Sym2_MouseDown(sender As Object, e As MouseEventArgs) Handles Sym2.MouseDown
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then
            Exit Sub
        End If
        Sym2_Cl(0)
    End Sub

    ''' <summary>
    ''' A viaKeys value of 1 marks Form3 as opened from the keyboard, and any other value clears
    ''' that mark. The method prepares Form3's document list, plays the swipe sound when enabled and
    ''' shows Form3 modally.
    ''' </summary>
    Sub Sym2_Cl(viaKeys As Integer)
        On Error Resume Next
        If Me.WindowState = FormWindowState.Minimized Then
            Exit Sub
        End If
        If viaKeys = 1 Then
            Form3.setViaKeys()
        Else
            Form3.unsetViaKeys()
        End If
        ' GetSetting returns a string, which the comparison converts to a number. An unset
        ' Font_Size defaults to 8 and gives 14 pt, while 9 or more gives 16 pt.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            Form3.Label1.Font = New Font(Form3.Label1.Font.Name, 16)
            Form3.ListView1.Font = New Font(Form3.ListView1.Font.Name, 16)
        Else
            Form3.Label1.Font = New Font(Form3.Label1.Font.Name, 14)
            Form3.ListView1.Font = New Font(Form3.ListView1.Font.Name, 14)
        End If
        Form3.showDocs()
        ' Form3 starts fully transparent. Disabling and then re-enabling Timer3 restarts its
        ' interval from the moment before the dialog opens.
        Form3.Opacity = 0
        Form3.Timer3.Enabled = False
        ' An unset Sound setting defaults to 1, so the sound plays unless it has been switched
        ' off. Load reads the extensionless Sound_Swipe file synchronously, and Play then plays it
        ' without blocking.
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 1 Then
            Dim mp3 As New System.Media.SoundPlayer(My.Application.Info.DirectoryPath + "\Sound_Swipe")
            mp3.Load()
            mp3.Play()
        End If
        Form3.Timer3.Enabled = True
        ' ShowDialog blocks, so this method returns only after Form3 is closed. Form3 hides itself;
        ' Mono then leaves this form disabled and destroys Form3's handle, which the watcher needs:
        ' initForm makes it again.
        Form3.ShowDialog()
        Me.Enabled = True
        Form3.initForm()
    End Sub

    Private Sub Sym3_MouseDown(sender As Object, e As MouseEventArgs) Handles Sym3.MouseDown
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then
            Exit Sub
        End If
        Sym3_Cl(0)
    End Sub
    ''' <summary>
    ''' Same sequence as Sym2_Cl, but Form3 shows bookmarks instead of documents.
    ''' </summary>
    Sub Sym3_Cl(viaKeys As Integer)
        On Error Resume Next
        If Me.WindowState = FormWindowState.Minimized Then
            Exit Sub
        End If
        If viaKeys = 1 Then
            Form3.setViaKeys()
        Else
            Form3.unsetViaKeys()
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            Form3.Label1.Font = New Font(Form3.Label1.Font.Name, 16)
            Form3.ListView1.Font = New Font(Form3.ListView1.Font.Name, 16)
        Else
            Form3.Label1.Font = New Font(Form3.Label1.Font.Name, 14)
            Form3.ListView1.Font = New Font(Form3.ListView1.Font.Name, 14)
        End If
        Form3.showBookmarks()
        Form3.Opacity = 0
        Form3.Timer3.Enabled = False
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 1 Then
            Dim mp3 As New System.Media.SoundPlayer(My.Application.Info.DirectoryPath + "\Sound_Swipe")
            mp3.Load()
            mp3.Play()
        End If
        Form3.Timer3.Enabled = True
        ' As in Sym2_Cl, the call blocks until Form3 closes, and then this form is re-enabled and
        ' Form3 is rebuilt.
        Form3.ShowDialog()
        Me.Enabled = True
        Form3.initForm()
    End Sub

    ''' <summary>
    ''' Starts the helper with /calendar. When the Boot/$$$ setting equals the fixed compared
    ''' string, it shows msgSE and launches nothing. The default value differs from that string, so
    ''' an absent setting never takes that branch.
    ''' </summary>
    Private Sub LinkLabel34_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel34.LinkClicked
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then
            Exit Sub
        End If
        If Me.WindowState = FormWindowState.Minimized Then
            Exit Sub
        End If
        If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400800000000105a_00000000cccdc813000000550007800" Then
            msgSE()
            Exit Sub
        End If
        Me.WindowState = FormWindowState.Minimized
        Me.Cursor = Cursors.WaitCursor
        DeleteSetting("Operation Center x64 Platform", "Temporary", "Quit_all")
        Shell(My.Application.Info.DirectoryPath + "\OC-all-CPUs-Ext.exe /calendar", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Records where the left button went down inside Label13, as the anchor for dragging the
    ''' window.
    ''' </summary>
    Private Sub Label13_MouseDown(sender As Object, e As MouseEventArgs) Handles Label13.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            oldX = e.X
            oldY = e.Y
        End If
    End Sub
    ''' <summary>
    ''' Moves the form by the offset of the mouse from the anchor. Grabbing at (40,10) and moving to
    ''' (45,8) shifts the form 5 right and 2 up. Because the label moves with the form, e.X and e.Y
    ''' fall back near the anchor, so each event applies only the newest movement.
    ''' </summary>
    Private Sub Label13_MouseMove(sender As Object, e As MouseEventArgs) Handles Label13.MouseMove
        On Error Resume Next

        If (oldX = -99) And (oldY = -99) Then Exit Sub
        If e.Button = MouseButtons.Left Then
            Me.Left = Me.Left + (e.X - oldX)
            Me.Top = Me.Top + (e.Y - oldY)
        End If
    End Sub
    Private Sub digitalUhr_DoubleClick(sender As Object, e As EventArgs) Handles digitalUhr.DoubleClick
        On Error Resume Next
        Uhr_DoubleClick(Me, e)
    End Sub

    Private Sub DatumUndUhrzeitÄndernToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DatumUndUhrzeitÄndernToolStripMenuItem.Click
        On Error Resume Next
        Uhr_DoubleClick(Me, e)
    End Sub

    ''' <summary>
    ''' Places Form6 1 pixel to the left of this window and raises it by windowPanel0's offset plus
    ''' 1.48 times its height. With Me.Top 200, Panel5.Top 50, windowPanel0.Top 10 and a height of
    ''' 100, Form6.Top is 200 + 50 - 1 - 158 = 91.
    ''' </summary>
    Private Sub StoppuhrToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StoppuhrToolStripMenuItem.Click
        On Error Resume Next
        Form6.Top = Me.Top + Panel5.Top - 1 - (Form6.windowPanel0.Top + Fix(Form6.windowPanel0.Height * 1.48))
        Form6.Left = Me.Left - (Form6.Width) - 1
        Form6.initForm()
        Form6.Timer3.Enabled = True
        Form6.Show()
    End Sub

    ''' <summary>
    ''' Minimizes the window and starts the helper with /symbole.
    ''' </summary>
    Private Sub LinkLabel29_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel29.LinkClicked
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then
            Exit Sub
        End If
        If Me.WindowState = FormWindowState.Minimized Then
            Exit Sub
        End If
        Me.WindowState = FormWindowState.Minimized
        Me.Cursor = Cursors.WaitCursor
        DeleteSetting("Operation Center x64 Platform", "Temporary", "Quit_all")
        Shell(My.Application.Info.DirectoryPath + "\OC-all-CPUs-Ext.exe /symbole", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Delays startup by five ticks. On ticks 3 and 5 a Start_Uninst value of 1 hides the window
    ''' and exits the application. Because tick 5 checks this before continueInit, exiting takes
    ''' precedence over continuing initialization.
    ''' </summary>
    Private Sub Timer16_Tick(sender As Object, e As EventArgs) Handles Timer16.Tick
        On Error Resume Next
        t16cnt = t16cnt + 1
        If t16cnt = 3 Or t16cnt = 5 Then
            If GetSetting("Operation Center x64 Platform", "Temporary", "Start_Uninst", 0) = 1 Then
                Me.Opacity = 0
                Application.Exit()
                Exit Sub
            End If
        End If
        If t16cnt >= 5 Then
            Timer16.Enabled = False
            continueInit()
        End If
    End Sub
    ''' <summary>
    ''' Fades the window in by a tenth per tick. Tick 4 gives 0.4, for example. On tick 10 the
    ''' window becomes fully opaque, or stays at 0.99 when the transparent-window setting is 1, and
    ''' the timer stops.
    ''' </summary>
    Private Sub Timer17_Tick(sender As Object, e As EventArgs) Handles Timer17.Tick
        On Error Resume Next
        mft = mft + 1
        If mft = 10 Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Main_Windows_transparent", 0) = 1 Then
                Me.Opacity = 0.99
            Else
                Me.Opacity = mft / 10
            End If
        Else
            Me.Opacity = mft / 10
        End If
        If mft = 10 Then
            Timer17.Enabled = False
        End If
    End Sub

    Private Sub dekorPanelTop_MouseDown(sender As Object, e As MouseEventArgs) Handles dekorPanelTop.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            oldX2 = e.X
            oldY2 = e.Y
        End If
    End Sub
    ''' <summary>
    ''' Same drag logic as Label13, using the second anchor pair.
    ''' </summary>
    Private Sub dekorPanelTop_MouseMove(sender As Object, e As MouseEventArgs) Handles dekorPanelTop.MouseMove


        On Error Resume Next

        If (oldX = -99) And (oldY = -99) Then Exit Sub
        If e.Button = MouseButtons.Left Then
            Me.Left = Me.Left + (e.X - oldX2)
            Me.Top = Me.Top + (e.Y - oldY2)
        End If
    End Sub

    Private Sub dekorPanelTop2_MouseDown(sender As Object, e As MouseEventArgs) Handles dekorPanelTop2.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            oldX3 = e.X
            oldY3 = e.Y
        End If
    End Sub
    ''' <summary>
    ''' Same drag logic as Label13, using the third anchor pair.
    ''' </summary>
    Private Sub dekorPanelTop2_MouseMove(sender As Object, e As MouseEventArgs) Handles dekorPanelTop2.MouseMove
        On Error Resume Next

        If (oldX = -99) And (oldY = -99) Then Exit Sub
        If e.Button = MouseButtons.Left Then
            Me.Left = Me.Left + (e.X - oldX3)
            Me.Top = Me.Top + (e.Y - oldY3)
        End If
    End Sub

    ''' <summary>
    ''' Every position change stops Timer11, zeroes t11cnt and starts Timer11 again, so during a
    ''' drag the count restarts on each step.
    ''' </summary>
    Private Sub Form1_LocationChanged(sender As Object, e As EventArgs) Handles Me.LocationChanged
        On Error Resume Next
        Timer11.Enabled = False
        t11cnt = 0
        Timer11.Enabled = True
    End Sub


    ''' <summary>
    ''' Dims Label13 while the window is inactive. A red channel above 128 counts as light text and
    ''' becomes gray 192, while darker text becomes gray 64. Timer19 is restarted so that Activated
    ''' can tell a recent deactivation apart.
    ''' </summary>
    Private Sub Form1_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        On Error Resume Next
        windowFocused = 0
        If Label13.ForeColor.R > 128 Then
            Label13.ForeColor = Color.FromArgb(192, 192, 192)
        Else
            Label13.ForeColor = Color.FromArgb(64, 64, 64)
        End If
        Timer19.Enabled = False
        Timer19.Enabled = True
    End Sub

    ''' <summary>
    ''' While Timer19 is still running, the dimmed colour is kept. Otherwise the colour is restored.
    ''' Since 192 &gt; 128 and 64 ≤ 128, a dimmed label is still classed correctly: 192 becomes
    ''' White and 64 becomes Black.
    ''' </summary>
    Private Sub Form1_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        On Error Resume Next
        windowFocused = 1
        If Timer19.Enabled Then
            Exit Sub
        End If
        If Label13.ForeColor.R > 128 Then
            Label13.ForeColor = Color.White
        Else
            Label13.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the caption with TimeString, the current time as hours, minutes and seconds,
    ''' followed by a language-specific suffix.
    ''' </summary>
    Private Sub Timer6_Tick(sender As Object, e As EventArgs) Handles Timer6.Tick
        On Error Resume Next
        If lang.Text = "1" Then
            Me.Text = TimeString + " – Operation Center Quick Access"
        Else
            Me.Text = TimeString + " – Operation Center Schnellzugriff"
        End If
    End Sub

    Private Sub Sym4_MouseDown(sender As Object, e As MouseEventArgs) Handles Sym4.MouseDown
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then
            Exit Sub
        End If
        Sym4_Cl()
    End Sub
    ''' <summary>
    ''' Starts voice input. It gives up when the window is minimized, when Timer18 is still running
    ''' from an earlier start, or when VOICE_BLOCKED is 1, in which case it shows a message.
    ''' </summary>
    Sub Sym4_Cl()
        On Error Resume Next
        If Me.WindowState = FormWindowState.Minimized Then
            Exit Sub
        End If
        If Timer18.Enabled Then
            Exit Sub
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "VOICE_BLOCKED", 0) = 1 Then
            If lang.Text = "1" Then
                MsgBox("The Voice Input functionality is not available at the moment. Visit https://www.vendor.example to get further information.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Die Spracheingabe-Funktionalität steht zurzeit nicht zur Verfügung. Besuchen Sie https://www.vendor.example, um weitere Informationen zu erhalten.", MsgBoxStyle.Critical, Me.Text)
            End If
            Exit Sub
        End If
        ' When Speech_C_v18 is unset or 0, Form10 is shown modally and the setting is read again
        ' afterwards. The method continues only if the value is then nonzero.
        If GetSetting("Operation Center x64 Platform", "Boot", "Speech_C_v18", 0) = 0 Then
            Form10.initForm()
            Form10.ShowDialog()
            If GetSetting("Operation Center x64 Platform", "Boot", "Speech_C_v18", 0) = 0 Then
                Exit Sub
            End If
        End If
        Me.Cursor = Cursors.WaitCursor
        ' The counters and the three settings are cleared before the launch, so Timer18 starts
        ' from a clean state when it is enabled after the helper starts.
        speechFailCnt = 0
        speechResponseCnt = 0
        speechSilenceCnt = 0
        DeleteSetting("Operation Center x64 Platform", "tempvar", "Speech_action")
        DeleteSetting("Operation Center x64 Platform", "Temporary", "Speech_done")
        DeleteSetting("Operation Center x64 Platform", "Temporary", "Quit_all")
        Shell(My.Application.Info.DirectoryPath + "\OC-all-CPUs-Ext.exe /voiceinput", AppWinStyle.NormalFocus)
        Timer18.Enabled = True
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
