' Handles Form1's file-command menu items, toolbar buttons, border grips, the bookmark splitter
' and a window-position timer. Most handlers read Form2.Fenster.Text to pick the active pane. The
' value "2" selects ListView2 with its path in Form2.Location_b, and any other value selects
' ListView1 with Form2.Location; the same value decides which list gets the focus back after menus
' are hidden. Outside work is started through Shell: Explorer, the Open With dialog, LorriBex.exe
' or OC-all-CPUs-Ext.exe with a switch. Settings are read and written with GetSetting and
' SaveSetting under the "Operation Center x64 Platform" key, and several actions are deferred by
' restarting a timer whose Tick handler turns the timer off before doing the work.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The copy, move, delete and rename menu items only forward to Kopieren, Verschieben, Löschen
    ''' and Umbenennen. With On Error Resume Next in the caller, an error that those routines leave
    ''' unhandled resumes here instead of leaving the click handler.
    ''' </summary>
    Private Sub KopierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopierenToolStripMenuItem.Click
        On Error Resume Next
        Kopieren()
    End Sub

    Private Sub VerschiebenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerschiebenToolStripMenuItem.Click
        On Error Resume Next
        Verschieben()
    End Sub

    Private Sub LöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LöschenToolStripMenuItem.Click
        On Error Resume Next
        Löschen()
    End Sub

    Private Sub UmbenennenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UmbenennenToolStripMenuItem.Click
        On Error Resume Next
        Umbenennen()
    End Sub

    Private Sub SicherLöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SicherLöschenToolStripMenuItem.Click
        On Error Resume Next
        ' Form2.Fenster_Copy receives the pane value before any check or menu handling can change
        ' Form2.Fenster.
        Form2.Fenster_Copy.Text = Form2.Fenster.Text
        If Form2.Fenster.Text = "2" Then
            ' An empty selection, or a selection made of the ".." parent entry alone, ends secure
            ' delete early. checkHideMenu still runs on those exits.
            If ListView2.SelectedItems.Count = 0 Then
                checkHideMenu()
                Exit Sub
            End If
            ' VB's And does not short-circuit, so SelectedItems(0) is read whatever the count is.
            ' The zero case has already exited above, so at least one item exists here.
            If ListView2.SelectedItems.Count = 1 And ListView2.SelectedItems(0).Text = ".." Then
                checkHideMenu()
                Exit Sub
            End If
        Else
            If ListView1.SelectedItems.Count = 0 Then
                checkHideMenu()
                Exit Sub
            End If
            If ListView1.SelectedItems.Count = 1 And ListView1.SelectedItems(0).Text = ".." Then
                checkHideMenu()
                Exit Sub
            End If
        End If
        secPathCheck()
        ' The pane is saved in actFw before checkHideMenu and written back into Form2.Fenster
        ' afterwards. This way SicherLöschen sees the pane that was active at the click, and that
        ' pane's list holds the focus.
        Dim actFw As String
        actFw = Form2.Fenster.Text
        checkHideMenu()
        MainMenu.Visible = False
        Form2.Fenster.Text = actFw
        If actFw = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        SicherLöschen()
    End Sub

    ''' <summary>
    ''' regForm51 and unregForm51 set the form-level form51isReg flag to 1 and 0.
    ''' </summary>
    Public Sub regForm51()
        form51isReg = 1
    End Sub
    Public Sub unregForm51()
        form51isReg = 0
    End Sub

    Private Sub MehrfachVorhandeneDateienAuffindenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MehrfachVorhandeneDateienAuffindenToolStripMenuItem.Click
        On Error Resume Next
        ' Turning Timer16 off and on restarts its interval. Repeated clicks before it fires
        ' therefore lead to a single Tick, and the menu click returns at once.
        Timer16.Enabled = False
        Timer16.Enabled = True
    End Sub

    Private Sub Timer16_Tick(sender As Object, e As EventArgs) Handles Timer16.Tick
        On Error Resume Next
        ' The timer is switched off first, so each restart produces exactly one duplicate-file
        ' search.
        Timer16.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        If Form2.Fenster.Text = "2" Then
            ' The command is the application folder, the /multiplefiles switch and the pane path
            ' joined with no space or quotes. For example, pane path C:\Data\ gives
            ' ...\OC-all-CPUs-Ext.exe /multiplefilesC:\Data\. It is only stored in execStr, and
            ' Timer3 is enabled; nothing in this handler runs it.
            execStr = My.Application.Info.DirectoryPath + "\OC-all-CPUs-Ext.exe /multiplefiles" + Form2.Location_b.Text
        Else
            execStr = My.Application.Info.DirectoryPath + "\OC-all-CPUs-Ext.exe /multiplefiles" + Form2.Location.Text
        End If
        Timer3.Enabled = True
    End Sub

    Private Sub SpeicherbedarfBerechnenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpeicherbedarfBerechnenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        speicherbedarfErmitteln()
    End Sub

    Private Sub ÖffnenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÖffnenToolStripMenuItem.Click
        On Error Resume Next
        ' The Open action works on exactly one selected entry. Column 2 holds the type text, and
        ' "Ordner" or "Folder" marks a folder in either UI language. A folder is entered inside
        ' the program, while any other entry is handed to Explorer.
        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems(0).Text = "" Then
                Exit Sub
            ElseIf ListView2.SelectedItems.Count = 1 Then
                If ListView2.SelectedItems(0).SubItems(2).Text = "Ordner" Or ListView2.SelectedItems(0).SubItems(2).Text = "Folder" Then
                    ' The ".." entry is passed to the parent-folder handler instead of being
                    ' appended to the path.
                    If ListView2.SelectedItems(0).Text = ".." Then
                        ÜbergeordneterOrdnerToolStripMenuItem_Click(Me, e)
                    Else
                        ' Example: pane path C:\Data\ and selected folder Bilder give
                        ' C:\Data\Bilder\. The pane path keeps its trailing backslash, so later
                        ' joins of path and entry name need no separator. EinlesenLokal then
                        ' reloads the list for the new path.
                        Form2.Location_b.Text = Form2.Location_b.Text + ListView2.SelectedItems(0).Text + "\"
                        EinlesenLokal()
                        Exit Sub
                    End If
                End If
                Me.Cursor = Cursors.WaitCursor
                ' The quotes keep a path containing spaces together as one explorer argument.
                Shell("explorer """ + Form2.Location_b.Text + ListView2.SelectedItems(0).Text + """", AppWinStyle.NormalFocus)
            Else
                Exit Sub
            End If
        Else
            If ListView1.SelectedItems(0).Text = "" Then
                Exit Sub
            ElseIf ListView1.SelectedItems.Count = 1 Then
                If ListView1.SelectedItems(0).SubItems(2).Text = "Ordner" Or ListView1.SelectedItems(0).SubItems(2).Text = "Folder" Then
                    If ListView1.SelectedItems(0).Text = ".." Then
                        ÜbergeordneterOrdnerToolStripMenuItem_Click(Me, e)
                    Else
                        Form2.Location.Text = Form2.Location.Text + ListView1.SelectedItems(0).Text + "\"
                        EinlesenLokal()
                        Exit Sub
                    End If
                End If
                Me.Cursor = Cursors.WaitCursor
                Shell("explorer """ + Form2.Location.Text + ListView1.SelectedItems(0).Text + """", AppWinStyle.NormalFocus)
            Else
                Exit Sub
            End If
        End If
        ' The cursor goes back to the arrow here. The Exit Sub paths above leave before the wait
        ' cursor is set.
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ÖffnenmitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÖffnenmitToolStripMenuItem.Click
        On Error Resume Next
        If Form2.Fenster.Text = "2" Then
            ' Open With skips entries with an empty name and folders. For a file, RUNDLL32 calls
            ' shell32's OpenAs_RunDLL entry point with the pane path plus the file name after the
            ' comma, and Windows shows its Open With dialog for that file.
            If ListView2.SelectedItems(0).Text = "" Then
                Exit Sub
            ElseIf ListView2.SelectedItems(0).SubItems(2).Text = "Ordner" Or ListView2.SelectedItems(0).SubItems(2).Text = "Folder" Then
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            Shell("RUNDLL32.EXE shell32.dll,OpenAs_RunDLL " + Form2.Location_b.Text + ListView2.SelectedItems(0).Text, AppWinStyle.NormalFocus)
        Else
            If ListView1.SelectedItems(0).Text = "" Then
                Exit Sub
            ElseIf ListView1.SelectedItems(0).SubItems(2).Text = "Ordner" Or ListView1.SelectedItems(0).SubItems(2).Text = "Folder" Then
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            Shell("RUNDLL32.EXE shell32.dll,OpenAs_RunDLL " + Form2.Location.Text + ListView1.SelectedItems(0).Text, AppWinStyle.NormalFocus)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub


    Private Sub ToolStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked
    End Sub

    ''' <summary>
    ''' A key pressed in RichTextBox1 goes to the form's hotkey routine with only its key code, so
    ''' the text box uses the same shortcuts as the lists.
    ''' </summary>
    Private Sub RichTextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles RichTextBox1.KeyDown
        On Error Resume Next
        hotkey(e.KeyCode)
    End Sub

    Private Sub RichTextBox1_KeyUp(sender As Object, e As KeyEventArgs) Handles RichTextBox1.KeyUp
        On Error Resume Next
        ' Key release is forwarded to ListView1_KeyUp with Me as sender, whichever pane is active.
        ListView1_KeyUp(Me, e)
    End Sub


    Private Sub Mover_B_MouseUp(sender As Object, e As MouseEventArgs) Handles Mover_B.MouseUp
        On Error Resume Next
        ' Releasing the bottom grip calls showColorGradientAgain.
        showColorGradientAgain()
    End Sub

    Private Sub Mover_B_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Mover_B.Paint
    End Sub

    Private Sub Mover_Bb_Click(sender As Object, e As EventArgs) Handles Mover_Bb.Click
    End Sub

    ''' <summary>
    ''' Each Mover_*b control forwards MouseDown and MouseMove to the handler of the Mover_* control
    ''' of the same name without the b. The event arguments pass unchanged, so the coordinates stay
    ''' relative to the b control that raised them.
    ''' </summary>
    Private Sub Mover_Bb_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_Bb.MouseDown
        On Error Resume Next
        Mover_B_MouseDown(Me, e)
    End Sub

    Private Sub Mover_Bb_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_Bb.MouseMove
        On Error Resume Next
        Mover_B_MouseMove(Me, e)
    End Sub

    Private Sub Mover_Lb_Click(sender As Object, e As EventArgs) Handles Mover_Lb.Click
    End Sub

    Private Sub Mover_Lb_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_Lb.MouseDown
        On Error Resume Next
        ' The left-edge pair follows the same forwarding pattern. Its Click handler above stays
        ' empty, so a plain click does nothing beyond the forwarded mouse events.
        Mover_L_MouseDown(Me, e)
    End Sub

    Private Sub Mover_Lb_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_Lb.MouseMove
        On Error Resume Next
        Mover_L_MouseMove(Me, e)
    End Sub

    Private Sub Mover_Rb_Click(sender As Object, e As EventArgs) Handles Mover_Rb.Click
    End Sub

    Private Sub Mover_Rb_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_Rb.MouseDown
        On Error Resume Next
        Mover_R_MouseDown(Me, e)
    End Sub

    Private Sub Mover_Rb_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_Rb.MouseMove
        On Error Resume Next
        Mover_R_MouseMove(Me, e)
    End Sub

    Private Sub Mover_Tb_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_Tb.MouseDown
        On Error Resume Next
        ' The top, right and bottom grips forward both events in the same way, so a drag on either
        ' control of a pair reaches one shared handler.
        Mover_T_MouseDown(Me, e)
    End Sub

    Private Sub Mover_Tb_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_Tb.MouseMove
        On Error Resume Next
        Mover_T_MouseMove(Me, e)
    End Sub

    Private Sub Mover_BL2b_Click(sender As Object, e As EventArgs) Handles Mover_BL2b.Click
    End Sub

    Private Sub Mover_BL2b_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_BL2b.MouseDown
        On Error Resume Next
        Mover_BL2_MouseDown(Me, e)
    End Sub

    Private Sub Mover_BL2b_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_BL2b.MouseMove
        On Error Resume Next
        Mover_BL2_MouseMove(Me, e)
    End Sub

    Private Sub Mover_TL2b_Click(sender As Object, e As EventArgs) Handles Mover_TL2b.Click
    End Sub

    Private Sub Mover_TL2b_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_TL2b.MouseDown
        On Error Resume Next
        Mover_TL2_MouseDown(Me, e)
    End Sub

    Private Sub Mover_TL2b_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_TL2b.MouseMove
        On Error Resume Next
        Mover_TL2_MouseMove(Me, e)
    End Sub

    Private Sub Mover_BR2b_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_BR2b.MouseDown
        On Error Resume Next
        ' The corner pairs, including the second set marked with 2, also forward unchanged to
        ' their Mover_ counterparts.
        Mover_BR2_MouseDown(Me, e)
    End Sub

    Private Sub Mover_BR2b_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_BR2b.MouseMove
        On Error Resume Next
        Mover_BR2_MouseMove(Me, e)
    End Sub

    Private Sub Mover_TR2b_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_TR2b.MouseDown
        On Error Resume Next
        Mover_TR2_MouseDown(Me, e)
    End Sub

    Private Sub Mover_TR2b_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_TR2b.MouseMove
        On Error Resume Next
        Mover_TR2_MouseMove(Me, e)
    End Sub

    Private Sub Mover_BLb_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_BLb.MouseDown
        On Error Resume Next
        Mover_BL_MouseDown(Me, e)
    End Sub

    Private Sub Mover_BLb_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_BLb.MouseMove
        On Error Resume Next
        Mover_BL_MouseMove(Me, e)
    End Sub

    Private Sub Mover_BRb_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_BRb.MouseDown
        On Error Resume Next
        Mover_BR_MouseDown(Me, e)
    End Sub

    Private Sub Mover_BRb_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_BRb.MouseMove
        On Error Resume Next
        Mover_BR_MouseMove(Me, e)
    End Sub

    Private Sub Mover_TLb_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_TLb.MouseDown
        On Error Resume Next
        Mover_TL_MouseDown(Me, e)
    End Sub

    Private Sub Mover_TLb_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_TLb.MouseMove
        On Error Resume Next
        Mover_TL_MouseMove(Me, e)
    End Sub

    Private Sub Mover_TRb_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_TRb.MouseDown
        On Error Resume Next
        Mover_TR_MouseDown(Me, e)
    End Sub

    Private Sub Mover_TRb_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_TRb.MouseMove
        On Error Resume Next
        Mover_TR_MouseMove(Me, e)
    End Sub

    Private Sub ToolStripButton32_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton32.MouseDown
        On Error Resume Next
        ' The tree-view button acts on a left MouseDown instead of Click. The pane is noted before
        ' hideMenus, and its list gets the focus before BaumansichtToolStripMenuItem_Click runs
        ' with that focus in place.
        If e.Button = MouseButtons.Left Then
            Dim actFw As String
            actFw = Form2.Fenster.Text
            hideMenus()
            If actFw = "2" Then
                ListView2.Focus()
            Else
                ListView1.Focus()
            End If
            BaumansichtToolStripMenuItem_Click(Me, e)
        End If
    End Sub

    Private Sub ToolStripButton33_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton33.MouseDown
        On Error Resume Next
        ' The FTP button uses the same MouseDown pattern as the tree-view button, ending in
        ' FTPToolStripMenuItem_Click.
        If e.Button = MouseButtons.Left Then
            Dim actFw As String
            actFw = Form2.Fenster.Text
            hideMenus()
            If actFw = "2" Then
                ListView2.Focus()
            Else
                ListView1.Focus()
            End If
            FTPToolStripMenuItem_Click(Me, e)
        End If
    End Sub

    Private Sub Timer17_Tick(sender As Object, e As EventArgs) Handles Timer17.Tick
        On Error Resume Next
        ' Window gestures are checked only while MoveResize is non-zero and the window is not
        ' minimized.
        If MoveResize = 0 Then Exit Sub
        If WindowState = FormWindowState.Minimized Then Exit Sub
        Dim oweActive As Integer = 0
        ' Moving the window left past twice the width of Form2.dpiMeasure sets oweActive. For
        ' example, with that width at 20 the trigger is Left < -40, and the window is then fitted
        ' to the working area below.
        If Left < (Form2.dpiMeasure.Width * -1) * 2 Then
            oweActive = 1
        End If
        If Timer44.Enabled And oweActive = 0 Then
            ' This is the maximize gesture: the top edge sits above the screen by more than a
            ' tenth of Label2's height, but not by its whole height. With Label2.Height 30 that is
            ' Top from -29 to -4. A flag value of 1 makes the test fail, and any failing test
            ' resets the flag to 0.
            If Top < (Fix((Label2.Height) / 10) * -1) And Top > Label2.Height * -1 And isMaximized = 0 And insideMaximizeGestureArea <> 1 Then
                ' Left must lie from the screen bounds' Left up to the bounds' Width. Outside that
                ' range the tick exits with the flag unchanged. A flag of 2 blocks maximizing, and
                ' 1 marks that maximizeWindow has already been called.
                If Left >= My.Computer.Screen.Bounds.Left And Left < My.Computer.Screen.Bounds.Width Then
                    If insideMaximizeGestureArea = 2 Then
                        Exit Sub
                    End If
                    insideMaximizeGestureArea = 1
                    maximizeWindow()
                    Exit Sub
                Else
                    Exit Sub
                End If
            End If
            insideMaximizeGestureArea = 0
        End If
        If oweActive = 1 Then
            ' The window is set to the working area inset by 0.5% of the area's right or bottom
            ' coordinate on each side. For example, area 0,0,1920x1040 gives Left 9.6→10, Width
            ' 1900.8→1901, Top 5.2→5 and Height 1029.6→1030, with the Doubles rounded when
            ' assigned.
            Dim screenW As Integer = My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width
            Dim screenH As Integer = My.Computer.Screen.WorkingArea.Top + My.Computer.Screen.WorkingArea.Height
            Left = My.Computer.Screen.WorkingArea.Left + (screenW * 0.005)
            Width = My.Computer.Screen.WorkingArea.Width - (screenW * 0.01)
            Top = My.Computer.Screen.WorkingArea.Top + (screenH * 0.005)
            Height = My.Computer.Screen.WorkingArea.Height - (screenH * 0.01)
            ' Gesture_Note is 0 until the first time this fit happens. It is then saved as 1, so
            ' Timer32 is restarted only on that first occasion.
            If GetSetting("Operation Center x64 Platform", "Settings", "Gesture_Note", 0) = 0 Then
                If WindowState = FormWindowState.Minimized Then Exit Sub
                SaveSetting("Operation Center x64 Platform", "Settings", "Gesture_Note", 1)
                Timer32.Enabled = False
                Timer32.Enabled = True
            End If
        End If
    End Sub

    Private Sub Panel16_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel16.MouseDown
        On Error Resume Next
        ' The splitter is inactive while leftContainer is narrower than twice
        ' Form2.smallBookmarksWidth's width. On a left press, oldX records where the drag started
        ' on Panel16.
        If leftContainer.Width < Form2.smallBookmarksWidth.Width * 2 Then Exit Sub
        If e.Button = MouseButtons.Left Then
            oldX = e.X
            Dim actFw As String
            actFw = Form2.Fenster.Text
            hideMenus()
            If actFw = "2" Then
                ListView2.Focus()
            Else
                ListView1.Focus()
            End If
        End If
    End Sub

    Private Sub Panel16_MouseMove(sender As Object, e As MouseEventArgs) Handles Panel16.MouseMove
        On Error Resume Next
        If leftContainer.Width < Form2.smallBookmarksWidth.Width * 2 Then Exit Sub
        If e.Button = MouseButtons.Left Then
            oldX0 = e.X
            ' The drag offset is oldX - e.X, and moves of 2 pixels or less either way are ignored.
            ' Example: width 300, oldX 3 and e.X 13 give -10, so the width becomes 310.
            If ((oldX - e.X) < -2) Or (oldX - e.X) > 2 Then
                ' The width is kept between Fix(ToolStripButton1.Width * 4.25) and Fix(Me.Width *
                ' 0.4). For example, a 24-pixel button and a 1500-pixel form give 102 to 600. Only
                ' a clamp to the minimum calls resizingQuickview, and it is skipped when the width
                ' is already at that minimum.
                If (leftContainer.Width - (oldX - e.X)) < Fix(ToolStripButton1.Width * 4.25) Then
                    If leftContainer.Width = Fix(ToolStripButton1.Width * 4.25) Then
                        GoTo outOfLoop
                    Else
                        leftContainer.Width = Fix(ToolStripButton1.Width * 4.25)
                        resizingQuickview()
                    End If
                ElseIf (leftContainer.Width - (oldX - e.X)) > Fix(Me.Width * 0.4) Then
                    leftContainer.Width = Fix(Me.Width * 0.4)
                Else
                    leftContainer.Width = leftContainer.Width - (oldX - e.X)
                End If
            End If
outOfLoop:
            ' This layout step runs on every left-button move, including ignored small ones. It
            ' right-aligns Schließen in Panel6, places PictureBox13 to its left with a gap of 0.3
            ' of its own width, and restarts Timer2.
            Schließen.Left = Panel6.Width - Schließen.Width - Panel6.Padding.Right
            Panel6.Refresh()
            PictureBox13.Left = Schließen.Left - Fix(PictureBox13.Width * 1.3)
            Timer2.Enabled = False
            Timer2.Enabled = True
        End If
    End Sub

    Private Sub leftContainer_Resize(sender As Object, e As EventArgs) Handles leftContainer.Resize
        On Error Resume Next
        ' Each width change puts Panel16 back at the container's right edge. Panel10 then starts
        ' after Label7 and fills the rest of Panel8.
        Panel16.Left = leftContainer.Width - Panel16.Width
        Panel10.Left = Label7.Width
        Panel10.Width = Panel8.Width - Panel10.Left
    End Sub

    Private Sub Panel16_MouseUp(sender As Object, e As MouseEventArgs) Handles Panel16.MouseUp
        On Error Resume Next
        If leftContainer.Width < Form2.smallBookmarksWidth.Width * 2 Then Exit Sub
        If e.Button = MouseButtons.Left Then
            Dim leftContainerrr As Double
            ' The width is stored as a fraction of the screen width, so it scales with the screen.
            ' For example, 384 / 1920 is stored as 0.2.
            leftContainerrr = leftContainer.Width / My.Computer.Screen.Bounds.Width
            SaveSetting("Operation Center x64 Platform", "Settings", "Bookmarks_Width", leftContainerrr)
            ' With Layout set to 1 the file windows are realigned, and resizing(0) then lays out
            ' the form for the new width.
            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
                DateifensterAusrichtenToolStripMenuItem_Click(Me, e)
            End If
            resizing(0)
        End If
    End Sub

    Sub OCFV()
        On Error Resume Next
        ' A disabled photo-management menu item blocks the launch with a message. Form2.lang "1"
        ' selects English and any other value selects German.
        If FotoverwaltungToolStripMenuItem.Enabled = False Then
            If Form2.lang.Text = "1" Then
                MsgBox("The trial period has expired. We would be pleased to welcome you as a user of the full version!", MsgBoxStyle.Critical, "Operation Center")
            Else
                MsgBox("Die Testphase ist abgelaufen. Wir würden uns freuen, Sie als Nutzer der Vollversion begrüßen zu dürfen!", MsgBoxStyle.Critical, "Operation Center")
            End If
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ' A custom photo program from the settings is used only if its file exists. Otherwise the
        ' bundled LorriBex.exe is started with the active pane's path.
        If GetSetting("Operation Center x64 Platform", "Settings", "Individual_Fotoverwaltung") = "" Then
        Else
            If My.Computer.FileSystem.FileExists(GetSetting("Operation Center x64 Platform", "Settings", "Individual_Fotoverwaltung")) Then
                Shell(GetSetting("Operation Center x64 Platform", "Settings", "Individual_Fotoverwaltung"), AppWinStyle.NormalFocus)
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End If
        End If
        If Form2.Fenster.Text = "2" Then
            Shell(My.Application.Info.DirectoryPath + "\LorriBex.exe " + Form2.Location_b.Text, AppWinStyle.NormalFocus)
        Else
            Shell(My.Application.Info.DirectoryPath + "\LorriBex.exe " + Form2.Location.Text, AppWinStyle.NormalFocus)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub FotoverwaltungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FotoverwaltungToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        OCFV()
    End Sub

    Private Sub Timer18_Tick(sender As Object, e As EventArgs) Handles Timer18.Tick
        On Error Resume Next
        ' Timer18 fires once: it switches itself off and then runs the update-check handler.
        Timer18.Enabled = False
        AufAktualisierungenPrüfenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub FeedbackSendenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FeedbackSendenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ' A Longer_Timeout value of 9 only shows the message about disabled internal Internet
        ' access, in the UI language, and returns before anything is started.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
            If Form2.lang.Text = "1" Then
                MsgBox("The software´s internal access to the Internet is disabled at the moment. You can re-enable it under ""Extras - Options - Internet Access"".", MsgBoxStyle.Information, "Send Feedback")
            Else
                MsgBox("Der programminterne Internet-Zugriff ist zurzeit deaktiviert. Unter ""Extras - Optionen - Internet-Zugriff"" können Sie ihn wieder aktivieren.", MsgBoxStyle.Information, "Feedback senden")
            End If
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ' Feedback_Reminder is reset to 0 only when the is_ws file is absent from the application
        ' folder. The feedback switch is passed to the helper in both cases.
        If File.Exists(My.Application.Info.DirectoryPath + "\is_ws") Then
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Feedback_Reminder", 0)
        End If
        Shell(My.Application.Info.DirectoryPath + "\OC-all-CPUs-Ext.exe /feedback", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ToolStripLabel1_Click(sender As Object, e As EventArgs) Handles ToolStripLabel1.Click
        On Error Resume Next
        ' Clicking or double-clicking the label moves the focus to the text box beside it.
        ToolStripTextBox1.Focus()
    End Sub

    Private Sub ToolStripLabel1_DoubleClick(sender As Object, e As EventArgs) Handles ToolStripLabel1.DoubleClick
        On Error Resume Next
        ToolStripTextBox1.Focus()
    End Sub

    Sub ToolStripButton34_Click(sender As Object, e As EventArgs) Handles ToolStripButton34.Click
        On Error Resume Next
        Dim actFw As String
        actFw = Form2.Fenster.Text
        ' leaveQuickview is 1 while the toggle runs and set back to 0 at the end.
        leaveQuickview = 1
        hideMenus()
        ' The font size alternates between 8 and 9, and the button's check state matches 9. An
        ' unset value reads as 8, so the first click gives 9. Stored values above 9 also fall back
        ' to 8.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)
            setFontArt(8)
            ToolStripButton34.Checked = False
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Font_Size", 9)
            setFontArt(9)
            ToolStripButton34.Checked = True
        End If
        ' resizing(0) relays the form for the new font before the focus returns to the active
        ' list.
        resizing(0)
        If actFw = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        leaveQuickview = 0
    End Sub

    Private Sub ToolStripButton35_Click(sender As Object, e As EventArgs) Handles ToolStripButton35.Click
        On Error Resume Next
        Dim actFw As String
        actFw = Form2.Fenster.Text
        leaveQuickview = 1
        ' Only ViewMenu is hidden here, and the pane value is written back so the focus goes to
        ' the right list before the modal dialog opens.
        ViewMenu.Visible = False
        Form2.Fenster.Text = actFw
        If actFw = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        leaveQuickview = 0
        ' Form25.initForm runs before a list entry is chosen. Index 4 is preselected when is_ws
        ' exists and 5 when it does not, and ShowDialog keeps the main form blocked until the
        ' options dialog closes.
        Form25.initForm()
        If File.Exists(My.Application.Info.DirectoryPath + "\is_ws") Then
            Form25.ListBox1.SelectedIndex = 4
        Else
            Form25.ListBox1.SelectedIndex = 5
        End If
        Form25.ShowDialog()
    End Sub

End Class
