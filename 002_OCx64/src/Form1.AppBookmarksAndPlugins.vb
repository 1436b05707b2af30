' Moves, maximizes and restores the borderless main window, shows an optional left bar with
' bookmarks and a filterable application list, and launches plug-ins from menu items. Window
' bounds and UI choices are kept with GetSetting/SaveSetting under "Operation Center x64
' Platform\Settings", so the maximize and restore paths share the Window_* keys and the
' isMaximized flag. Header dragging goes through Label2 MouseDown, which records oldX/oldY, and
' then MouseMove, which either moves the window or, when maximized, restores it with a vertical
' gesture. The application list reads the work-directory file ~apps.tmp, which the left-bar toggle
' deletes on close. Plug-ins are found by scanning .ocpl descriptor files, and a transfer file is
' written before the executable is started.
Option Strict Off
Option Explicit On
Imports System.IO
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toggles on isMaximized: 1 means the window currently fills the working area and is restored
    ''' from the saved Window_* settings; any other value saves the current bounds and then fills
    ''' the working area. Nothing happens while the full-screen menu item is checked, and On Error
    ''' Resume Next lets the remaining steps run if one fails.
    ''' </summary>
    Public Sub maximizeWindow()
        On Error Resume Next
        If GanzerBildschirmToolStripMenuItem.Checked = True Then Exit Sub
        ' The background image is cleared before either branch and may be set again by
        ' showColorGradientAgain at the end.
        Panel27.BackgroundImage = Nothing

        ' Restoring resets the flag first, so the bounds below are read back as the restored
        ' state.
        If isMaximized = 1 Then
            isMaximized = 0

            ' am and ah are the right and bottom edges of the working area and are used only for
            ' the fallback bounds when no setting exists. For a 1920x1040 area at 0,0 the defaults
            ' are left 9.6, top 5.2, width 1900.8 and height 1029.6, which is a 0.5% margin on
            ' each side.
            Dim am As Integer = My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width
            Dim ah As Integer = My.Computer.Screen.WorkingArea.Top + My.Computer.Screen.WorkingArea.Height
            Dim al As Double = GetSetting("Operation Center x64 Platform", "Settings", "Window_left", My.Computer.Screen.WorkingArea.Left + am * 0.005)
            Dim au As Double = GetSetting("Operation Center x64 Platform", "Settings", "Window_top", My.Computer.Screen.WorkingArea.Top + ah * 0.005)
            Dim aw As String = GetSetting("Operation Center x64 Platform", "Settings", "Window_width", My.Computer.Screen.WorkingArea.Width - am * 0.01)
            Dim av As String = GetSetting("Operation Center x64 Platform", "Settings", "Window_height", My.Computer.Screen.WorkingArea.Height - ah * 0.01)
            ' With Option Strict Off, the Double and String values are converted to Integer when
            ' they are assigned, so a stored "1900.8" becomes 1901.
            Me.Left = al
            Me.Top = au
            Me.Width = aw
            Me.Height = av

            ' A restored window shows the top decoration and the four Mover edge controls, while
            ' the bottom decoration is hidden. The maximize branch reverses each of these.
            dekorPanelTop.Visible = True
            dekorBottom.Visible = False

            Mover_T.Visible = True
            Mover_R.Visible = True
            Mover_B.Visible = True
            Mover_L.Visible = True

            Mover_T.SendToBack()
            Mover_B.SendToBack()
            Mover_L.SendToBack()
            Mover_R.SendToBack()

            resizing(0)
            ' Set to 2 after a restore. The header gesture sets 1 before it calls this method.
            insideMaximizeGestureArea = 2
        Else
            ' Bounds are saved only when leaving the normal state, so a later restore returns to
            ' the last non-maximized position unless the drag-down gesture has overwritten
            ' Window_top in the meantime.
            SaveSetting("Operation Center x64 Platform", "Settings", "Window_left", Left)
            SaveSetting("Operation Center x64 Platform", "Settings", "Window_top", Top)
            SaveSetting("Operation Center x64 Platform", "Settings", "Window_width", Width)
            SaveSetting("Operation Center x64 Platform", "Settings", "Window_height", Height)
            isMaximized = 1
            Me.Left = My.Computer.Screen.WorkingArea.Left
            Me.Width = My.Computer.Screen.WorkingArea.Width
            Me.Top = My.Computer.Screen.WorkingArea.Top
            Me.Height = My.Computer.Screen.WorkingArea.Height


            ' While maximized, the edge controls and top decoration are hidden so the window
            ' cannot be resized from its borders.
            dekorPanelTop.Visible = False
            Mover_T.Visible = False
            Mover_R.Visible = False
            Mover_B.Visible = False
            Mover_L.Visible = False

            dekorBottom.Visible = True
            dekorBottom.SendToBack()
            resizingTabs()
        End If
        ' Both branches end here. The restore branch runs resizingTabs only after the gradient is
        ' reapplied, while the maximize branch has already run it.
        showColorGradientAgain()
        If isMaximized = 0 Then resizingTabs()
    End Sub

    ''' <summary>
    ''' Reapplies the header background after a layout change. It does nothing until
    ''' startUpFullyCompleted is 1, and only when Color_Gradient is 1, which is the default.
    ''' </summary>
    Public Sub showColorGradientAgain()
        On Error Resume Next
        If startUpFullyCompleted = 0 Then Exit Sub
        ' For the designs "Dunkelgrau", "Schwarz" and "Dunkelblau", Panel27 takes its background
        ' image from Form2.Verlauf. Other designs copy Panel27's colour to wavePanel instead.
        If GetSetting("Operation Center x64 Platform", "Settings", "Color_Gradient", 1) = 1 Then
            If (GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau") Or (GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz") Or (GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelblau") Then
                Panel27.BackgroundImage = Form2.Verlauf.Image
            Else
                wavePanel.BackColor = Panel27.BackColor
            End If
            wavePanel.BackColor = Color.FromArgb(78, 77, 85)
        End If

    End Sub

    ''' <summary>
    ''' A left click ends the program through Ende, except while Timer43 is running.
    ''' </summary>
    Private Sub PictureBox2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Timer43.Enabled = True Then Exit Sub
            Ende()
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking the header label toggles between maximized and restored.
    ''' </summary>
    Private Sub Label2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.DoubleClick
        On Error Resume Next
        maximizeWindow()
    End Sub

    ''' <summary>
    ''' Records the drag origin in client coordinates for Label2_MouseMove, and opens the menu bar
    ''' when the press lands in the left third of the header below its top quarter.
    ''' </summary>
    Private Sub Label2_MouseDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label2.MouseDown
        On Error Resume Next
        hideMenus()

        ' While MoveBlocker is 1 no origin is recorded. MoveBlockerNow tells MouseMove to take the
        ' next position as a fresh origin, so the window does not jump by the distance travelled
        ' since the last recorded press.
        If MoveBlocker = 1 Then
            MoveBlockerNow = 1
            Exit Sub
        End If
        ' -99 in both oldX and oldY is the sentinel that MouseMove checks to ignore the drag while
        ' the Form23 timer runs.
        If quickviewOn2ndScreen = 1 Then
            If Form23.Timer2.Enabled = True Then
                oldX = -99
                oldY = -99
                Exit Sub
            End If
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            oldX = e.X
            oldY = e.Y

            ' For a header 900 px wide and 40 px high, the menu area is X below 297 and Y above
            ' 10.
            If e.X < Header.Width * 0.33 And e.Y > Header.Height * 0.25 Then
                showMenuBar_MouseDown(Me, e)
                showMenuBar_MouseLeave(Me, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles each header mouse move: a drag either moves the window or, when maximized, toggles
    ''' it back with a vertical gesture. Afterwards the menu bar is shown or hidden by pointer
    ''' position.
    ''' </summary>
    Private Sub Label2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label2.MouseMove
        On Error Resume Next
        If MoveBlocker = 1 Then Exit Sub
        If quickviewOn2ndScreen = 1 Then
            If Form23.Timer2.Enabled = True Then
                Exit Sub
            End If
        End If
        ' The sentinel from MouseDown blocks the whole handler, including the menu-bar hover check
        ' at the end.
        If oldX = -99 And oldY = -99 Then Exit Sub
        ' Disabling and then enabling restarts Timer44 on every move.
        Timer44.Enabled = False
        Timer44.Enabled = True
        If isMaximized = 1 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ' Moving more than half the label height up or down from the press point restores
                ' the window. For a 30 px label the threshold is 15 px, so a move from Y=10 to
                ' Y=26 triggers it and a move to Y=25 does not.
                If e.Y - oldY < -(Label2.Height / 2) Then
                    insideMaximizeGestureArea = 1
                    Timer41.Enabled = False
                    Timer41.Enabled = True
                    maximizeWindow()
                    Exit Sub
                ElseIf e.Y - oldY > Label2.Height / 2 Then
                    insideMaximizeGestureArea = 1
                    ' Dragging down stores the working-area top plus half the label height, so the
                    ' restored window opens that far below the working-area top; for a 30 px label
                    ' the threshold and offset are both 15 px.
                    SaveSetting("Operation Center x64 Platform", "Settings", "Window_top", My.Computer.Screen.WorkingArea.Top + (Fix(Label2.Height / 2)))
                    Timer41.Enabled = False
                    Timer41.Enabled = True
                    maximizeWindow()
                    Exit Sub
                End If
            End If
        Else
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ' First move after a MoveBlocker press takes the current point as the origin,
                ' giving a zero offset for this move.
                If MoveBlockerNow = 1 Then
                    oldX = e.X
                    oldY = e.Y
                    MoveBlockerNow = 0
                End If
                If Timer41.Enabled = True Then Exit Sub
                ' oldX/oldY are not updated, because the label moves with the form and the cursor
                ' keeps the same client offset. A press at X=100 followed by a move to X=130
                ' shifts Left by 30, after which the cursor reads X=100 again.
                Left = Left + (e.X - oldX)
                Top = Top + (e.Y - oldY)
            End If
        End If
10:
        ' Timer46 is stopped, and the same header region as in MouseDown decides whether the menu
        ' bar is entered or left.
        Timer46.Enabled = False
        If e.X < Header.Width * 0.33 And e.Y > Header.Height * 0.25 Then
            showMenuBar_MouseEnter(Me, e)
        Else
            showMenuBar_MouseLeave(Me, e)
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking this picture box ends the program through Ende.
    ''' </summary>
    Private Sub PictureBox10_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox10.DoubleClick
        On Error Resume Next
        Ende()
    End Sub

    ''' <summary>
    ''' Flips Show_Menu_always between 0 and 1 and keeps the menu item's check mark in step with it.
    ''' </summary>
    Public Sub MenüleisteNichtAusblendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenüleisteNichtAusblendenToolStripMenuItem.Click
        On Error Resume Next
        ' When the setting turns off, MenuStrip0 is hidden and Panel4 moves to 1.5 times the
        ' toolstripLeft width, so a 40 px strip gives 60. When it turns on, Panel4 sits at exactly
        ' 40. This method does not make MenuStrip0 visible again.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0)
            MenüleisteNichtAusblendenToolStripMenuItem.Checked = False
            MenuStrip0.Visible = False
            Panel4.Left = Fix(Form2.toolstripLeft.Width * 1.5)
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 1)
            MenüleisteNichtAusblendenToolStripMenuItem.Checked = True
            Panel4.Left = Form2.toolstripLeft.Width

        End If
    End Sub

    ''' <summary>
    ''' Toggles the left bar based on the menu item's check mark, stores the choice in Left_Bar, and
    ''' relays out with resizing(2).
    ''' </summary>
    Public Sub LesezeichenAnwendungenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LesezeichenAnwendungenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        If LesezeichenAnwendungenToolStripMenuItem.Checked = True Then
            DeleteSetting("Operation Center x64 Platform", "Settings", "Left_Bar")
            LesezeichenAnwendungenToolStripMenuItem.Checked = False
            leftContainer.Visible = False
            ' Closing the bar hides leftSpacer in Layout 1. In other layouts, which include the
            ' default 2, leftSpacer is shown only when the right container is visible.
            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
                leftSpacer.Visible = False
            Else
                If rightContainer.Visible = True Then
                    leftSpacer.Visible = True
                End If
            End If
        Else
            EinlesenFavoriten()
            SaveSetting("Operation Center x64 Platform", "Settings", "Left_Bar", 1)
            ' Opening the bar first reloads the bookmarks, then clears the small-bar setting. The
            ' unconditional DeleteSetting further down also runs during startup.
            If startUpCompleted = 1 Then DeleteSetting("Operation Center x64 Platform", "Settings", "Left_Bar_Small")
            setBookMarksWidth()

            ' The bookmark panel controls are made visible, and both list views are hidden until
            ' the container and edge z-order are settled.
            Schließen.Top = PictureBox13.Top
            Label5.Visible = True
            Panel6.Visible = True
            Panel7.Visible = True
            ListView3.Visible = False
            ListView4.Visible = False

            LesezeichenAnwendungenToolStripMenuItem.Checked = True
            leftSpacer.Visible = False
            leftContainer.Visible = True
            Mover_L.SendToBack()
            ListView3.Visible = True
            ListView4.Visible = True
            ' The close button is aligned to Panel6's right edge inside its padding, and
            ' PictureBox13 is placed 1.3 button-widths to its left. For Panel6 300 wide, padding 5
            ' and both buttons 20 wide, the positions are 275 and 249.
            Schließen.Left = Panel6.Width - Schließen.Width - Panel6.Padding.Right
            Panel6.Refresh()
            PictureBox13.Left = Schließen.Left - Fix(PictureBox13.Width * 1.3)

            leftBarOpener.Visible = False
            DeleteSetting("Operation Center x64 Platform", "Settings", "Left_Bar_Small")
        End If

        ' Only after full startup in Layout 1, the navigation, menu, header and edge controls are
        ' pushed to the back of the z-order in this sequence, so Mover_R ends up furthest back.
        If startUpFullyCompleted = 1 Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
                Nav.SendToBack()
                MenuStrip0.SendToBack()
                Header.SendToBack()
                Mover_L.SendToBack()
                Mover_R.SendToBack()
            End If
        End If
        resizing(2)

        ' An open bar refreshes the applications through updateApps. A closed bar deletes
        ' ~apps.tmp, which is the file the Timer15 filter reads.
        If LesezeichenAnwendungenToolStripMenuItem.Checked = True Then
            updateApps()
        Else
            My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "~apps.tmp")
        End If
    End Sub

    ''' <summary>
    ''' Opens the bookmark named by the selected item. With no selection, the index error is
    ''' swallowed and nothing happens.
    ''' </summary>
    Private Sub ListView3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView3.DoubleClick
        On Error Resume Next
        If ListView3.SelectedItems(0).Text = "" Then Exit Sub
        openFav(ListView3.SelectedItems(0).Text)
    End Sub

    ''' <summary>
    ''' Enter opens the selected bookmark. Delete asks for confirmation first, in English when
    ''' Form2.lang is "1" and in German otherwise.
    ''' </summary>
    Private Sub ListView3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView3.KeyDown
        On Error Resume Next
        If ListView3.SelectedItems(0).Text = "" Then Exit Sub
        If e.KeyCode = Keys.Enter Then
            openFav(ListView3.SelectedItems(0).Text)
        End If
        If e.KeyCode = Keys.Delete Then
            Dim ask
            If Form2.lang.Text = "1" Then
                ask = MsgBox("Delete the bookmark """ & ListView3.SelectedItems(0).Text & """?", vbQuestion + vbYesNo, "Manage Bookmarks")
            Else
                ask = MsgBox("Das Lesezeichen """ & ListView3.SelectedItems(0).Text & """ löschen?", vbQuestion + vbYesNo, "Lesezeichen verwalten")
            End If
            If ask = vbYes Then deleteFav(ListView3.SelectedItems(0).Text)
        End If
    End Sub

    ''' <summary>
    ''' Selecting all text on focus lets the next keystroke replace the whole filter.
    ''' </summary>
    Private Sub TextBox2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.GotFocus
        On Error Resume Next
        TextBox2.SelectAll()
    End Sub

    ''' <summary>
    ''' Down arrow moves focus into the application list at its first item. On an empty list the
    ''' index error is swallowed.
    ''' </summary>
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Down Then
            ListView4.EnsureVisible(0)
            ListView4.Items.Item(0).Selected = True
            ListView4.Focus()
        End If
    End Sub

    Private Sub TextBox2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox2.MouseDown
        On Error Resume Next
        hideMenus()
    End Sub

    ''' <summary>
    ''' Each keystroke restarts Timer15, so the list is rebuilt only once typing pauses.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        On Error Resume Next
        Timer15.Enabled = False
        Timer15.Enabled = True
    End Sub

    ''' <summary>
    ''' Rebuilds the application list from ~apps.tmp, where each line is a file path. It drops paths
    ''' that no longer exist and duplicate file names, and keeps only names that contain the filter
    ''' text.
    ''' </summary>
    Private Sub Timer15_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer15.Tick
        On Error Resume Next
        Timer15.Enabled = False
        ' Later rebuilds wait 500 ms after the last keystroke. The first wait uses whatever
        ' interval the timer already had.
        Timer15.Interval = 500

        ListView4.Items.Clear()
        Dim x As Integer = 0
        ' Holds the names already added, so a second path with the same file name is skipped by
        ' the GoTo to the loop's end. The array is limited to 10000 entries.
        Dim old(0 To 9999) As String
        FileOpen(1, Form2.WorkDir.Text & "~apps.tmp", OpenMode.Input)
        Do While EOF(1) <> True
            Dim t As String = LineInput(1)
            Dim u As String = ""
            ' Dir returns only the file name when the path exists, including read-only, hidden and
            ' system files, and returns an empty string otherwise, so missing files fail the
            ' length check below.
            u = FileSystem.Dir(t, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System)
            For w As Integer = 0 To x - 1
                If old(w) = u Then GoTo 10
            Next w
            If Len(u) > 0 Then
                Dim v As Integer = 0
                If TextBox2.Text = "" Then
                    v = 1
                ElseIf InStr(1, " " & Strings.Left(u, Len(u) - 4), TextBox2.Text, vbTextCompare) > 1 Then
                    v = 1
                End If
                If v = 1 Then
                    old(x) = u
                    x = x + 1
                    ' Each item shows the shortened name, and its second column holds the full
                    ' path used for launching.
                    u = Strings.Left(u, Len(u) - 4)
                    ListView4.Items.Add(New ListViewItem(New String() {u, t}))
                End If
            End If
10:     Loop
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Launches the selected application through explorer with the quoted path, or reports in the
    ''' current language that the file is gone. The wait cursor is shown only around the Shell call.
    ''' </summary>
    Private Sub ListView4_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView4.DoubleClick
        On Error Resume Next
        If ListView4.SelectedItems(0).Text = "" Then Exit Sub
        If System.IO.File.Exists(ListView4.SelectedItems(0).SubItems(1).Text) = False Then
            If Form2.lang.Text = "1" Then
                MsgBox("This application no longer exists.", MsgBoxStyle.Critical, "Run Application")
            Else
                MsgBox("Diese Anwendung ist nicht mehr vorhanden.", MsgBoxStyle.Critical, "Anwendung starten")
            End If
        Else
            Me.Cursor = Cursors.WaitCursor
            Shell("explorer """ & ListView4.SelectedItems(0).SubItems(1).Text & """", AppWinStyle.NormalFocus)
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    ''' <summary>
    ''' Enter launches the selection in the same way as double-click. Up on the first item returns
    ''' focus to the filter box, which pairs with the box's Down-arrow handling.
    ''' </summary>
    Private Sub ListView4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView4.KeyDown
        On Error Resume Next
        If ListView4.SelectedItems(0).Text = "" Then Exit Sub
        If e.KeyCode = Keys.Enter Then
            If System.IO.File.Exists(ListView4.SelectedItems(0).SubItems(1).Text) = False Then
                If Form2.lang.Text = "1" Then
                    MsgBox("This application no longer exists.", MsgBoxStyle.Critical, "Run Application")
                    Exit Sub
                Else
                    MsgBox("Diese Anwendung ist nicht mehr vorhanden.", MsgBoxStyle.Critical, "Anwendung starten")
                    Exit Sub
                End If
            Else
                Me.Cursor = Cursors.WaitCursor
                Shell("explorer """ & ListView4.SelectedItems(0).SubItems(1).Text & """", AppWinStyle.NormalFocus)
                Me.Cursor = Cursors.Arrow
            End If
        End If
        If e.KeyCode = Keys.Up Then
            If ListView4.SelectedIndices(0) = 0 Then
                TextBox2.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each plug-in menu item passes its displayed text, which ExecutePlugin matches against the
    ''' menu-title line of the .ocpl files. The K items skip checkHideMenu.
    ''' </summary>
    Private Sub PluginD1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PluginD1ToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ExecutePlugin(PluginD1ToolStripMenuItem.Text)
    End Sub

    Private Sub PluginD2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PluginD2ToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ExecutePlugin(PluginD2ToolStripMenuItem.Text)
    End Sub

    Private Sub PluginD3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PluginD3ToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ExecutePlugin(PluginD3ToolStripMenuItem.Text)
    End Sub

    Private Sub PluginE1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PluginE1ToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ExecutePlugin(PluginE1ToolStripMenuItem.Text)
    End Sub

    Private Sub PluginE2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PluginE2ToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ExecutePlugin(PluginE2ToolStripMenuItem.Text)
    End Sub

    Private Sub PluginE3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PluginE3ToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ExecutePlugin(PluginE3ToolStripMenuItem.Text)
    End Sub

    ''' <summary>
    ''' Searches the documents-folder Plug-Ins directory for an .ocpl file whose menu title equals
    ''' fname2. It then writes a transfer file describing the active pane and starts the plug-in's
    ''' executable.
    ''' </summary>
    Public Sub ExecutePlugin(ByVal fname2 As String)
        On Error Resume Next
        ' Plug-In-Informationen
        ' 1 = "#Operation Center Plug-In/Platform x64"
        ' 2 = Interner Plug-In-Titel
        ' 3 = Angezeigter Plug-In-Menütitel
        ' 4 = Pfad (komplett) zur Ausführungsdatei
        ' 5 = Beschreibung
        ' 6 = Kategorie (Datei/Explorer/Benutzerdefiniert)
        ' 7 = optionale Version/KeyInfo

        ' read apps path+file and try to find out dependent on requirement the one to execute
        Me.Cursor = Cursors.WaitCursor
        Dim plugininfo1, plugininfo2, plugininfo3 As String
        ' The folder path ends with a backslash, so Dir results and the Temp subfolder can be
        ' appended directly.
        Dim plugindir = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & "Operation Center x64 Platform" & "\Plug-Ins\"
        Dim fname As String = FileSystem.Dir(plugindir & "*.ocpl", vbNormal)
        Do While (fname <> "")
            FileOpen(1, plugindir & fname, OpenMode.Input)
            plugininfo1 = LineInput(1)
            ' Files whose first line is not the exact signature are closed and skipped, and the
            ' scan continues with the next Dir result.
            If (plugininfo1 = "#Operation Center Plug-In/Platform x64") Then
                ' take info
            Else
                FileClose(1) : GoTo 10
            End If
            LineInput(1)
            plugininfo2 = LineInput(1) ' title in menu
            plugininfo3 = LineInput(1) ' dir+filename of exec
            LineInput(1) : LineInput(1) : LineInput(1)
            FileClose(1)

            ' The first file with a matching title decides the outcome. If its executable is
            ' missing, the scan stops with the error message without checking later files, and the
            ' same message appears when no file matches.
            If (plugininfo2 = fname2) Then
                If (My.Computer.FileSystem.FileExists(plugininfo3)) Then
                    GoTo 100
                Else
                    GoTo 90
                End If
            End If
10:         fname = FileSystem.Dir()
        Loop
90:
        Me.Cursor = Cursors.Arrow
        If (Form2.lang.Text = "1") Then
            MsgBox("The plug-in could not be executed. It may be damaged or has been developed for an earlier version of Operation Center.", MsgBoxStyle.Information, "Plug-In")
        Else
            MsgBox("Das Plug-In konnte nicht aufgerufen werden. Möglicherweise ist es beschädigt oder wurde für eine frühere Version von Operation Center entwickelt.", MsgBoxStyle.Information, "Plug-In")
        End If
        Exit Sub
100:

        Dim i As Integer
        ' The transfer file is named after the descriptor without its five-character extension, so
        ' "Tools.ocpl" becomes Plug-Ins\Temp\Tools.tmp.
        FileOpen(1, plugindir & "Temp\" & Strings.Left(fname, Len(fname) - 5) & ".tmp", OpenMode.Output) ' x.ocpl to x.tmp
        PrintLine(1, "#Operation Center Plug-In/Platform x64 -- Information Transfer File")
        ' When Form2.Fenster is "2", the second pane's location and ListView2 are written.
        ' Otherwise the first pane's location and ListView1 are written.
        If Form2.Fenster.Text = "2" Then
            PrintLine(1, Form2.Location_b.Text)
        Else
            PrintLine(1, Form2.Location.Text)
        End If
        ' Every selected name except the parent entry ".." gets a line of its own between the
        ' location and the end marker.
        If (Form2.Fenster.Text = "2") Then
            For i = 0 To ListView2.SelectedItems.Count - 1
                If (ListView2.SelectedItems(i).Text = "..") Then Continue For
                PrintLine(1, ListView2.SelectedItems(i).Text)
101:        Next
        Else
            For i = 0 To ListView1.SelectedItems.Count - 1
                If (ListView1.SelectedItems(i).Text = "..") Then Continue For
                PrintLine(1, ListView1.SelectedItems(i).Text)
102:        Next
        End If
        ' The file is closed before the plug-in starts, so its contents are fully written when the
        ' executable runs.
        PrintLine(1, "#End_of_File")
        FileClose(1)

        ' The path from the descriptor's fourth line is run through Shell as it stands.
        Shell(plugininfo3, AppWinStyle.NormalFocus) ' executes plug-in
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same dispatch as the other plug-in items, closing the menu first through checkHideMenu.
    ''' </summary>
    Private Sub PluginE4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PluginE4ToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ExecutePlugin(PluginE4ToolStripMenuItem.Text)
    End Sub

    Private Sub PluginE5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PluginE5ToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ExecutePlugin(PluginE5ToolStripMenuItem.Text)
    End Sub

    Private Sub PluginD4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PluginD4ToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ExecutePlugin(PluginD4ToolStripMenuItem.Text)
    End Sub

    Private Sub PluginD5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PluginD5ToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ExecutePlugin(PluginD5ToolStripMenuItem.Text)
    End Sub

    ''' <summary>
    ''' The K plug-in items call ExecutePlugin directly without checkHideMenu.
    ''' </summary>
    Private Sub PluginK1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PluginK1ToolStripMenuItem.Click
        On Error Resume Next
        ExecutePlugin(PluginK1ToolStripMenuItem.Text)
    End Sub

    Private Sub PluginK2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PluginK2ToolStripMenuItem.Click
        On Error Resume Next
        ExecutePlugin(PluginK2ToolStripMenuItem.Text)
    End Sub

    Private Sub PluginK3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PluginK3ToolStripMenuItem.Click
        On Error Resume Next
        ExecutePlugin(PluginK3ToolStripMenuItem.Text)
    End Sub

    Private Sub PluginK4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PluginK4ToolStripMenuItem.Click
        On Error Resume Next
        ExecutePlugin(PluginK4ToolStripMenuItem.Text)
    End Sub

    Private Sub PluginK5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PluginK5ToolStripMenuItem.Click
        On Error Resume Next
        ExecutePlugin(PluginK5ToolStripMenuItem.Text)
    End Sub

End Class
