' Routes mouse, timer and menu events of Form1 to helper routines defined elsewhere on the form,
' so most handlers only start, stop or restart a timer or call one shared routine. Several hover
' effects are delayed: a MouseEnter or MouseLeave enables a timer, and its Tick disables itself
' before acting, so each countdown fires at most once until it is enabled again. Which pane is
' active is read from Form2.Fenster.Text: "2" selects ListView2, Tab2 and Form2.Location_b, and
' any other value selects ListView1, Tab1 and Form2.Location. Every handler except Dispose starts
' with On Error Resume Next, so a failing statement is skipped and the next one runs.
Imports Microsoft.VisualBasic.Logging
Imports Microsoft.Win32
Imports Microsoft.Win32.SafeHandles
Imports System.IO
Imports System.IO.Compression
Imports System.Threading
Imports Microsoft.VisualBasic.FileIO
Imports System.Security.Permissions
Imports System
Imports System.ComponentModel
Imports System.Management
Imports System.Runtime.CompilerServices
Imports System.Data.OleDb
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private Sub PfadInDieZwischenablageKopierenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PfadInDieZwischenablageKopierenToolStripMenuItem.Click
        ' With On Error Resume Next a failure inside the loop or in Clipboard.SetText is passed
        ' over, and the cursor is still reset to the arrow at the end.
        On Error Resume Next
        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count = 0 Then
                Exit Sub
            End If
        Else
            If ListView1.SelectedItems.Count = 0 Then
                Exit Sub
            End If
        End If
        ' Nothing is selected in the active list when control gets here, because both empty cases
        ' have already returned.
        Me.Cursor = Cursors.WaitCursor
        Dim copy As String = ""
        ' Each selected item adds the location text followed directly by the item text, with no
        ' separator added between them. If that path is a folder, a trailing backslash is
        ' appended. With two or more items selected, every entry, including the last, ends with a
        ' newline. Example: location "C:\x\" with "a.txt" and the folder "docs" selected gives
        ' "C:\x\a.txt", a newline, "C:\x\docs\" and another newline.
        If Form2.Fenster.Text = "2" Then
            For iii = 0 To ListView2.Items.Count - 1
                If ListView2.Items(iii).Selected = True Then
                    copy = copy & Form2.Location_b.Text & ListView2.Items(iii).Text
                    If Directory.Exists(Form2.Location_b.Text & ListView2.Items(iii).Text) Then copy = copy & "\"
                    If ListView2.SelectedItems.Count > 1 Then copy = copy & vbNewLine
                End If
            Next iii
        Else
            For iii = 0 To ListView1.Items.Count - 1
                If ListView1.Items(iii).Selected = True Then
                    copy = copy & Form2.Location.Text & ListView1.Items(iii).Text
                    If Directory.Exists(Form2.Location.Text & ListView1.Items(iii).Text) Then copy = copy & "\"
                    If ListView1.SelectedItems.Count > 1 Then copy = copy & vbNewLine
                End If
            Next iii
        End If
        Clipboard.SetText(copy)
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub Timer39_Tick(sender As System.Object, e As System.EventArgs) Handles Timer39.Tick
        On Error Resume Next
        ' One-shot timer: it disables itself before calling NeuAusZwischenablage, so that call
        ' runs once each time Timer39 is enabled.
        Timer39.Enabled = False
        NeuAusZwischenablage()
    End Sub
    Private Sub FullScreenHeader_MouseEnter(sender As Object, e As EventArgs) Handles FullScreenHeader.MouseEnter
        On Error Resume Next
        ' Cancels any pending Timer14 tick and starts Timer13, so Timer13_Tick runs after its
        ' interval instead of at once, unlike the PictureBox MouseEnter handlers further down.
        Timer14.Enabled = False
        Timer13.Enabled = True
    End Sub
    Private Sub NavCDrv29_Click(sender As System.Object, e As System.EventArgs) Handles NavCDrv29.Click
        On Error Resume Next
        ' Click runs the action only when navOpenedByKey is 1. In the mouse case the matching
        ' MouseDown handler below runs it instead.
        If navOpenedByKey = 1 Then NavCDrv29cl()
    End Sub
    Private Sub NavCDrv29_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv29.MouseDown
        On Error Resume Next
        ' When navOpenedByKey is 0, only a left press runs NavCDrv29cl. For any other value,
        ' MouseDown runs it whatever button is pressed. NavCDrv30 to NavCDrv33 repeat this same
        ' pattern.
        If navOpenedByKey = 0 Then
            If e.Button = MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        NavCDrv29cl()
    End Sub
    Private Sub NavCDrv32_Click(sender As System.Object, e As System.EventArgs) Handles NavCDrv32.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then NavCDrv32cl()
    End Sub

    Private Sub NavCDrv32_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv32.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        NavCDrv32cl()
    End Sub
    Private Sub NavCDrv31_Click(sender As System.Object, e As System.EventArgs) Handles NavCDrv31.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then NavCDrv31cl()
    End Sub
    Private Sub NavCDrv31_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv31.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        NavCDrv31cl()
    End Sub
    Private Sub NavCDrv30_Click(sender As System.Object, e As System.EventArgs) Handles NavCDrv30.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then NavCDrv30cl()
    End Sub
    Private Sub NavCDrv30_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv30.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        NavCDrv30cl()
    End Sub
    Private Sub Timer40_Tick(sender As System.Object, e As System.EventArgs) Handles Timer40.Tick
        On Error Resume Next
        Timer40.Enabled = False
        ' Resets the interval to one second, so later runs of this timer wait 1000 ms whatever
        ' interval was set when it was started.
        Timer40.Interval = 1000
        If windowFocused = 1 Then
            ' Snaps the label colour to pure white or pure black from its red channel alone. For
            ' example, R = 200 gives white and R = 100 gives black. Nothing changes unless
            ' windowFocused is 1.
            If Label2.ForeColor.R > 128 Then
                Label2.ForeColor = Color.White
            Else
                Label2.ForeColor = Color.Black
            End If
        End If
    End Sub
    Private Sub FullScreenHeader_MouseMove(sender As Object, e As MouseEventArgs) Handles FullScreenHeader.MouseMove
        On Error Resume Next
        ' Hovering over the rightmost strip of the header, as wide as monitorOffField, counts as
        ' being over that field. Example: with a header 1920 wide and a field 40 wide, X above
        ' 1880 enters it and anything else leaves it.
        If e.X > FullScreenHeader.Width - monitorOffField.Width Then
            monitorOffField_MouseEnter(Me, e)
        Else
            monitorOffField_MouseLeave(Me, e)
        End If
    End Sub
    Private Sub FullScreenHeader_MouseLeave(sender As Object, e As EventArgs) Handles FullScreenHeader.MouseLeave
        On Error Resume Next
        ' Leaving the header also runs the leave routine of monitorOffField, so its hover state
        ' does not stay set once the pointer has left.
        monitorOffField_MouseLeave(Me, e)
    End Sub
    Private Sub MenuStrip0_MouseDown(sender As Object, e As MouseEventArgs) Handles MenuStrip0.MouseDown
        On Error Resume Next
        hideMenus()
    End Sub
    Private Sub MenuStrip1_MouseDown(sender As Object, e As MouseEventArgs) Handles MenuStrip1.MouseDown
        On Error Resume Next
        hideMenus()
    End Sub
    Private Sub menuLeft_MouseDown(sender As Object, e As MouseEventArgs) Handles menuLeft.MouseDown
        On Error Resume Next
        hideMenus()
    End Sub
    Private Sub menuRight_MouseDown(sender As Object, e As MouseEventArgs) Handles menuRight.MouseDown
        On Error Resume Next
        hideMenus()
    End Sub
    Sub loadTreeDimensions()
        On Error Resume Next
        ' Values are read with VB GetSetting from the program's settings key. The width defaults
        ' to 0, so Form16 is resized only when a positive width has been saved, and then the
        ' height is applied without its own check.
        If GetSetting("Operation Center x64 Platform", "Settings", "Tree_Width", 0) > 0 Then
            Form16.Width = GetSetting("Operation Center x64 Platform", "Settings", "Tree_Width", 0)
            Form16.Height = GetSetting("Operation Center x64 Platform", "Settings", "Tree_Height", 0)
        End If

    End Sub
    Private Sub Timer41_Tick(sender As System.Object, e As System.EventArgs) Handles Timer41.Tick
        On Error Resume Next
        ' This tick only disables its own timer and does nothing else.
        Timer41.Enabled = False
    End Sub
    Private Sub Timer42_Tick(sender As System.Object, e As System.EventArgs) Handles Timer42.Tick
        On Error Resume Next
        Timer42.Enabled = False
        ' Runs only when characters two and three of the text are ":\", i.e. the text starts like
        ' a drive-letter path such as "C:\".
        If Strings.Right(Strings.Left(ToolStripTextBox1.Text, 3), 2) = ":\" Then
            Dim searchDir = ""
            ' Walks backwards from the end of the text to the last backslash, so searchDir becomes
            ' the folder part including that backslash. For "C:\Us" it is "C:\".
            For zzz = Len(ToolStripTextBox1.Text) To 0 Step -1
                If Strings.Right(Strings.Left(ToolStripTextBox1.Text, zzz), 1) = "\" Then
                    searchDir = Strings.Left(ToolStripTextBox1.Text, zzz)
                    Exit For
                End If
            Next
            ' A text that already ends in a backslash is a bare folder, so nothing is completed.
            If Strings.Right(ToolStripTextBox1.Text, 1) = "\" Then
                Exit Sub
            Else
                Dim A = Len(ToolStripTextBox1.Text)
                Dim B = ""
                ' Dir returns the first entry name that starts with the typed text. The attribute
                ' value 23 is the sum of the ReadOnly (1), Hidden (2), System (4) and Directory
                ' (16) flags, so folders and hidden or system files are also matched. Dir returns
                ' "" when nothing matches.
                B = Dir(ToolStripTextBox1.Text & "*", 23)
                If B = "" Then
                Else
                    ' Dir returns only the name, so the folder part is put back in front of it.
                    ' For example, "C:\Us" plus the match "Users" becomes "C:\Users".
                    ToolStripTextBox1.Text = searchDir & B
                End If
                ' The selection starts right after the characters the user typed, so the completed
                ' tail is highlighted and more typing replaces it. When nothing matched, Len("")
                ' is 0 and only the caret moves.
                ToolStripTextBox1.SelectionStart = A
                ToolStripTextBox1.SelectionLength = Len(B)
            End If
        End If
    End Sub
    Private Sub TabWechselnToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TabWechselnToolStripMenuItem.Click
        On Error Resume Next
        ' Builds a left-button event with one click at (1,1) and passes it to the tab MouseDown
        ' handlers, so a switch from the menu works like a mouse press on the tab. tab1_tab or
        ' tab2_tab = 1 picks the "b" tab of the pair.
        Dim MyEvent As New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)
        If Form2.Fenster.Text = "2" Then
            ' A tab labelled "Tab +" is treated as having nothing to switch to or close, so both
            ' menu commands return early.
            If Tab2.Text = "Tab +" Then Exit Sub
            If tab2_tab = 1 Then Tab2b_MouseDown(Me, MyEvent) Else Tab2_MouseDown(Me, MyEvent)
        Else
            If Tab1.Text = "Tab +" Then Exit Sub
            If tab1_tab = 1 Then Tab1b_MouseDown(Me, MyEvent) Else Tab1_MouseDown(Me, MyEvent)
        End If
    End Sub
    Private Sub TabSchließenToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles TabSchließenToolStripMenuItem1.Click
        On Error Resume Next
        If Form2.Fenster.Text = "2" Then
            If Tab2.Text = "Tab +" Then Exit Sub
            ToolStripMenuItem1_Click(Me, e)
        Else
            If Tab1.Text = "Tab +" Then Exit Sub
            TabschließenToolStripMenuItem_Click(Me, e)
        End If
    End Sub
    Private Sub Timer43_Tick(sender As System.Object, e As System.EventArgs) Handles Timer43.Tick
        On Error Resume Next
        Timer43.Enabled = False
        ' When Timer43 ticks it clears MoveBlocker, so the block lasts one timer interval after
        ' the timer is enabled.
        MoveBlocker = 0
    End Sub
    Private Sub Label2_MouseUp(sender As Object, e As MouseEventArgs) Handles Label2.MouseUp
        On Error Resume Next
        ' Releasing the mouse over Label2 clears MoveBlockerNow at once.
        MoveBlockerNow = 0
    End Sub
    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub

    Private Sub Timer44_Tick(sender As System.Object, e As System.EventArgs) Handles Timer44.Tick
        On Error Resume Next
        ' This tick only disables its own timer and does nothing else.
        Timer44.Enabled = False
    End Sub
    Private Sub Timer45_Tick(sender As System.Object, e As System.EventArgs) Handles Timer45.Tick
        On Error Resume Next
        Timer45.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' Starts the helper program from the application's own folder with the "/search4" argument
        ' and gives it focus. Shell returns without waiting for it to end, so the wait cursor only
        ' covers the launch.
        Dim retVal = Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /search4", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub Header_MouseDown(sender As Object, e As MouseEventArgs) Handles Header.MouseDown
        On Error Resume Next
        ' The hot zone is the left third of the header below its top quarter. For a 300 by 40
        ' header that means X below 99 and Y above 10. A press there runs the menu bar's MouseDown
        ' and then its MouseLeave routine.
        If e.X < Header.Width * 0.33 And e.Y > Header.Height * 0.25 Then
            showMenuBar_MouseDown(Me, e)
            showMenuBar_MouseLeave(Me, e)
        End If
    End Sub
    Private Sub Header_MouseMove(sender As Object, e As MouseEventArgs) Handles Header.MouseMove
        On Error Resume Next
        ' Any movement over the header cancels the delayed leave that Header_MouseLeave queued, so
        ' moving back in before Timer46 fires keeps the menu bar state.
        Timer46.Enabled = False
        If e.X < Header.Width * 0.33 And e.Y > Header.Height * 0.25 Then
            showMenuBar_MouseEnter(Me, e)
        Else
            showMenuBar_MouseLeave(Me, e)
        End If
    End Sub
    Private Sub Header_MouseLeave(sender As Object, e As EventArgs) Handles Header.MouseLeave
        On Error Resume Next
        ' Turning the timer off and on again restarts its countdown, so the delayed
        ' showMenuBar_MouseLeave fires one full interval after the last exit.
        Timer46.Enabled = False
        Timer46.Enabled = True
    End Sub
    Private Sub Timer46_Tick(sender As System.Object, e As System.EventArgs) Handles Timer46.Tick
        On Error Resume Next
        Timer46.Enabled = False
        showMenuBar_MouseLeave(Me, e)
    End Sub
    Private Sub NavCDrv33_Click(sender As System.Object, e As System.EventArgs) Handles NavCDrv33.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then NavCDrv33cl()
    End Sub
    Private Sub NavCDrv33_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv33.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        NavCDrv33cl()
    End Sub

    Private Sub windowPanel_MouseMove(sender As Object, e As MouseEventArgs) Handles windowPanel.MouseMove
        On Error Resume Next
        ' Movement over the window panel and the picture boxes below is forwarded to ToolStrip1's
        ' MouseMove routine with the same coordinates, so these areas act as part of the toolbar.
        ToolStrip1_MouseMove(Me, e)
    End Sub

    Private Sub PictureBox6_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox6.MouseMove
        On Error Resume Next
        ToolStrip1_MouseMove(Me, e)
    End Sub

    Private Sub PictureBox7_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox7.MouseMove
        On Error Resume Next
        ToolStrip1_MouseMove(Me, e)
    End Sub

    Private Sub PictureBox4_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox4.MouseMove
        On Error Resume Next
        ToolStrip1_MouseMove(Me, e)
    End Sub

    Private Sub PictureBox4_MouseEnter(sender As Object, e As EventArgs) Handles PictureBox4.MouseEnter
        On Error Resume Next
        ' Unlike FullScreenHeader_MouseEnter, this calls Timer13_Tick straight away rather than
        ' waiting for Timer13's interval, after cancelling any pending Timer14 tick.
        Timer14.Enabled = False
        Timer13_Tick(Me, e)
    End Sub

    Private Sub PictureBox7_MouseEnter(sender As Object, e As EventArgs) Handles PictureBox7.MouseEnter
        On Error Resume Next
        Timer14.Enabled = False
        Timer13_Tick(Me, e)
    End Sub

    Private Sub PictureBox6_MouseEnter(sender As Object, e As EventArgs) Handles PictureBox6.MouseEnter
        On Error Resume Next
        Timer14.Enabled = False
        Timer13_Tick(Me, e)
    End Sub

    Private Sub windowPanel_Paint(sender As Object, e As PaintEventArgs) Handles windowPanel.Paint
        On Error Resume Next
        ' Runs on every repaint of windowPanel, not only on mouse activity.
        Timer14.Enabled = False
        Timer13_Tick(Me, e)
    End Sub

    Private Sub leftSpacer_MouseEnter(sender As Object, e As EventArgs) Handles leftSpacer.MouseEnter
        On Error Resume Next
        ' Entering any of these surrounding controls runs ToolStrip1's MouseLeave routine, the
        ' counterpart of the MouseMove forwarding above.
        ToolStrip1_MouseLeave(Me, e)
    End Sub

    Private Sub Panel11_MouseEnter(sender As Object, e As EventArgs) Handles Panel11.MouseEnter
        On Error Resume Next
        ToolStrip1_MouseLeave(Me, e)
    End Sub

    Private Sub Panel9_MouseEnter(sender As Object, e As EventArgs) Handles Panel9.MouseEnter
        On Error Resume Next
        ToolStrip1_MouseLeave(Me, e)
    End Sub

    Private Sub Panel27_MouseEnter(sender As Object, e As EventArgs) Handles Panel27.MouseEnter
        On Error Resume Next
        ToolStrip1_MouseLeave(Me, e)
    End Sub

    Private Sub Vorschau_MouseEnter(sender As Object, e As EventArgs) Handles Vorschau.MouseEnter
        On Error Resume Next
        ToolStrip1_MouseLeave(Me, e)
    End Sub

    Private Sub wavePanel_MouseEnter(sender As Object, e As EventArgs) Handles wavePanel.MouseEnter
        On Error Resume Next
        ToolStrip1_MouseLeave(Me, e)
    End Sub

    Private Sub RichTextBox1_MouseEnter(sender As Object, e As EventArgs) Handles RichTextBox1.MouseEnter
        On Error Resume Next
        ToolStrip1_MouseLeave(Me, e)
    End Sub

    Private Sub PictureBox1_MouseEnter(sender As Object, e As EventArgs) Handles PictureBox1.MouseEnter
        On Error Resume Next
        ToolStrip1_MouseLeave(Me, e)
    End Sub

    Private Sub DataGridView1_MouseEnter(sender As Object, e As EventArgs) Handles DataGridView1.MouseEnter
        On Error Resume Next
        ToolStrip1_MouseLeave(Me, e)
    End Sub

    Private Sub Panel6_MouseEnter(sender As Object, e As EventArgs) Handles Panel6.MouseEnter
        On Error Resume Next
        ToolStrip1_MouseLeave(Me, e)
    End Sub

    Private Sub ListView3_MouseEnter(sender As Object, e As EventArgs) Handles ListView3.MouseEnter
        On Error Resume Next
        ToolStrip1_MouseLeave(Me, e)
    End Sub

    Private Sub ListView4_MouseEnter(sender As Object, e As EventArgs) Handles ListView4.MouseEnter
        On Error Resume Next
        ToolStrip1_MouseLeave(Me, e)
    End Sub

    Private Sub Panel8_MouseEnter(sender As Object, e As EventArgs) Handles Panel8.MouseEnter
        On Error Resume Next
        ToolStrip1_MouseLeave(Me, e)
    End Sub

    Private Sub TextBox2_MouseEnter(sender As Object, e As EventArgs) Handles TextBox2.MouseEnter
        On Error Resume Next
        ToolStrip1_MouseLeave(Me, e)
    End Sub

    Private Sub Panel16_MouseEnter(sender As Object, e As EventArgs) Handles Panel16.MouseEnter
        On Error Resume Next
        ToolStrip1_MouseLeave(Me, e)
    End Sub

    Private Sub Panel2_MouseEnter(sender As Object, e As EventArgs) Handles Panel2.MouseEnter
        On Error Resume Next
        ToolStrip1_MouseLeave(Me, e)
    End Sub

    Private Sub Label5_MouseEnter(sender As Object, e As EventArgs) Handles Label5.MouseEnter
        On Error Resume Next
        ToolStrip1_MouseLeave(Me, e)
    End Sub

    Private Sub dekorBottom_MouseDown(sender As Object, e As MouseEventArgs) Handles dekorBottom.MouseDown
        On Error Resume Next
        ' A press skips the hover delay: it cancels the pending countdown and runs the Timer47
        ' logic right away.
        Timer47.Enabled = False
        Timer47_Tick(Me, e)
    End Sub

    Private Sub Timer47_Tick(sender As Object, e As EventArgs) Handles Timer47.Tick
        On Error Resume Next
        Timer47.Enabled = False
        ' The No_Taskbar_Cover setting defaults to 1, so the first branch applies only when 0 has
        ' been saved and the full-screen menu item is checked.
        If GanzerBildschirmToolStripMenuItem.Checked And GetSetting("Operation Center x64 Platform", "Settings", "No_Taskbar_Cover", 1) = 0 Then
            focusOnTaskbar()
        ElseIf Me.Left = 0 And Me.Top = 0 And Me.Width = My.Computer.Screen.Bounds.Width And Me.Height = My.Computer.Screen.Bounds.Height Then
            focusOnTaskbar()
        End If
    End Sub

    Private Sub dekorBottom_MouseEnter(sender As Object, e As EventArgs) Handles dekorBottom.MouseEnter
        On Error Resume Next
        Timer47.Enabled = False
        ' Disabling before enabling restarts the countdown, so the taskbar check happens one full
        ' interval after the pointer last entered dekorBottom.
        Timer47.Enabled = True
    End Sub

    Private Sub dekorBottom_MouseLeave(sender As Object, e As EventArgs) Handles dekorBottom.MouseLeave
        On Error Resume Next
        ' Leaving before the interval ends cancels the pending taskbar check. Leaving Mover_B or
        ' entering Tastenbelegung or Label3 cancels it the same way.
        Timer47.Enabled = False
    End Sub

    Private Sub spacerBottom_MouseDown(sender As Object, e As MouseEventArgs) Handles spacerBottom.MouseDown
        On Error Resume Next
        Timer47.Enabled = False
        ' Same conditions as Timer47_Tick, but run immediately on the press.
        If GanzerBildschirmToolStripMenuItem.Checked And GetSetting("Operation Center x64 Platform", "Settings", "No_Taskbar_Cover", 1) = 0 Then
            focusOnTaskbar()
        ElseIf Me.Left = 0 And Me.Top = 0 And Me.Width = My.Computer.Screen.Bounds.Width And Me.Height = My.Computer.Screen.Bounds.Height Then
            focusOnTaskbar()
        End If
    End Sub

    Private Sub Mover_B_MouseLeave(sender As Object, e As EventArgs) Handles Mover_B.MouseLeave
        On Error Resume Next
        Timer47.Enabled = False
    End Sub

    Private Sub Tastenbelegung_MouseEnter(sender As Object, e As EventArgs) Handles Tastenbelegung.MouseEnter
        On Error Resume Next
        Timer47.Enabled = False
    End Sub

    Private Sub Label3_MouseEnter(sender As Object, e As EventArgs) Handles Label3.MouseEnter
        On Error Resume Next
        Timer47.Enabled = False
    End Sub

    Private Sub ToolStripSeparator2_Paint(sender As Object, e As PaintEventArgs) Handles ToolStripSeparator2.Paint
        On Error Resume Next
        Dim g As Graphics = e.Graphics
        Dim r As System.Drawing.Rectangle = CType(sender, ToolStripSeparator).Bounds
        ' A 30-pixel stroke in the toolbar's background colour is drawn down the middle of the
        ' separator, covering the default separator line before the custom one is drawn.
        Dim p1 As New Pen(ToolStrip1.BackColor, 30)
        g.DrawLine(p1, r.Width \ 2, 0, r.Width \ 2, r.Bottom)
        p1.Dispose()
        ' sepIntense sets the alpha over Form2.lineCol's colour. The pen width is 1% of
        ' Form2.dpiMeasure.Width with the fraction dropped, so a width of 250 gives a 2-pixel pen.
        ' An alpha outside 0–255 raises an error that On Error Resume Next passes over, leaving
        ' only the background stroke.
        Dim p2 As New Pen(Color.FromArgb(sepIntense, Form2.lineCol.BackColor), Fix(Form2.dpiMeasure.Width * 0.01))
        ' The visible line covers 12% to 76% of r.Bottom. For r.Bottom = 40 it runs from y 4.8 to
        ' 30.4 at the horizontal centre.
        g.DrawLine(p2, CSng(r.Width \ 2), CSng(r.Bottom * 0.12), CSng(r.Width \ 2), CSng(r.Bottom * 0.76))
        p2.Dispose()
    End Sub

    Private Sub ToolStripSeparator1_Paint(sender As Object, e As PaintEventArgs) Handles ToolStripSeparator1.Paint
        On Error Resume Next
        Dim g As Graphics = e.Graphics
        Dim r As System.Drawing.Rectangle = CType(sender, ToolStripSeparator).Bounds
        Dim p1 As New Pen(ToolStrip1.BackColor, 30)
        g.DrawLine(p1, r.Width \ 2, 0, r.Width \ 2, r.Bottom)
        p1.Dispose()
        Dim p2 As New Pen(Color.FromArgb(sepIntense, Form2.lineCol.BackColor), Fix(Form2.dpiMeasure.Width * 0.01))
        ' Same drawing as ToolStripSeparator2, so any change to the look has to be made in all
        ' three separator handlers.
        g.DrawLine(p2, CSng(r.Width \ 2), CSng(r.Bottom * 0.12), CSng(r.Width \ 2), CSng(r.Bottom * 0.76))
        p2.Dispose()
    End Sub

    Private Sub ToolStripSeparator3_Paint(sender As Object, e As PaintEventArgs) Handles ToolStripSeparator3.Paint
        On Error Resume Next
        Dim g As Graphics = e.Graphics
        Dim r As System.Drawing.Rectangle = CType(sender, ToolStripSeparator).Bounds
        Dim p1 As New Pen(ToolStrip1.BackColor, 30)
        g.DrawLine(p1, r.Width \ 2, 0, r.Width \ 2, r.Bottom)
        p1.Dispose()
        Dim p2 As New Pen(Color.FromArgb(sepIntense, Form2.lineCol.BackColor), Fix(Form2.dpiMeasure.Width * 0.01))
        g.DrawLine(p2, CSng(r.Width \ 2), CSng(r.Bottom * 0.12), CSng(r.Width \ 2), CSng(r.Bottom * 0.76))
        p2.Dispose()
    End Sub

    Private Sub PictureBox11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox11.Click

    End Sub

    Private Sub ToolStripButton14_Click(sender As Object, e As EventArgs) Handles ToolStripButton14.Click

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The components container is disposed only on an explicit Dispose call, not from
            ' finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes sure the base form is disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
