' Runs the main window's top toolbar in full-screen mode, where Nav is either pinned open or slid
' shut, and also handles the favourite buttons and the categorisation commands. Timer14 shrinks
' Nav one step per tick until its height is zero. ToolStrip1's mouse events and Line1 decide when
' that slide starts, and a running Timer13 holds it back. ToolStripButton13 pins the bar and
' stores the choice in the settings store. Lifting a categorisation reads the hidden
' Categorization.oc of the active pane, drops stale and selected entries, writes the rest to a
' temporary file in Form2.WorkDir and copies that file back. Every handler runs under On Error
' Resume Next, so a failing statement is skipped and only Err records it.
Imports System.IO
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub ToolStrip1_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStrip1.MouseDown
        On Error Resume Next
        ' Mono raises this after a button's own MouseDown (Windows only off the buttons), which
        ' would hide the panel that the button has just shown.
        If ToolStrip1.GetItemAt(e.X, e.Y) IsNot Nothing Then Exit Sub
        ' A press on the bar away from its buttons first closes any open menus.
        Call hideMenus()
        If e.Button = MouseButtons.Left Then
            ' The press height is kept so that ToolStrip1_MouseMove can measure how far the
            ' pointer is dragged upward from it.
            mouseMoveUpY = e.Y
            ' The hot zone is the left third of Header's width inside the strip's top padding
            ' band; with Header 900 wide and a top padding of 20, a press at x 250, y 10 is inside
            ' (250 < 297), while x 320 is not.
            If e.X < Header.Width * 0.33 And e.Y < ToolStrip1.Padding.Top Then
                ' The menu bar's press handler and then its leave handler are called with this
                ' form as sender, as if the press had happened on that control.
                Call showMenuBar_MouseDown(Me, e)
                Call showMenuBar_MouseLeave(Me, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each tick collapses Nav by one step. It acts only in full screen, only while
    ''' ToolStripButton13 is unchecked, only once startup has completed and only while Timer13 is
    ''' off, and it switches itself off once Nav has reached zero height.
    ''' </summary>
    Private Sub Timer14_Tick(sender As Object, e As EventArgs) Handles Timer14.Tick
        On Error Resume Next
        If Not GanzerBildschirmToolStripMenuItem.Checked Then Exit Sub
        If ToolStripButton13.Checked Then Exit Sub
        If startUpFullyCompleted = 0 Then Exit Sub
        If Timer13.Enabled Then Exit Sub

        ' The first tick may come after whatever interval the timer already had; every later step
        ' follows 30 ms after the previous one.
        Timer14.Interval = 30
        If NavContainer.Visible Then NavContainer.Visible = False
        If Nav.Height > 0 Then
            ' The step is 5% of Form2.dpiMeasure.Height, rounded by CInt. With dpiMeasure 100 high
            ' the step is 5, so a Nav 12 high goes 12, 7, 2 and then straight to 0, because 2
            ' minus 5 is below 1, instead of going negative.
            If Nav.Height - CInt(Form2.dpiMeasure.Height * 0.05) < 1 Then
                Nav.Height = 0
            Else
                Nav.Height = Nav.Height - CInt(Form2.dpiMeasure.Height * 0.05)
            End If
            ' The expression reduces to Nav.Height minus Form2.toolBarSizeLarge.Height, so Panel4
            ' moves up with the bar's bottom edge; with Nav 50 high and a large toolbar 40 high,
            ' Panel4.Top becomes 10.
            Panel4.Top = Nav.Height - Panel4.Height - (Form2.toolBarSizeLarge.Height - Panel4.Height)
        Else
            ' The timer is switched off only by a tick that finds Nav already at zero, so the
            ' collapse ends one tick after the last resize.
            Timer14.Enabled = False
        End If
    End Sub

    Private Sub Line1_MouseMove(sender As Object, e As MouseEventArgs) Handles Line1.MouseMove
        On Error Resume Next
        ' Nothing happens while a collapse is running; once Nav is fully closed, moving over Line1
        ' starts Timer13.
        If Timer14.Enabled Then Exit Sub
        If Nav.Height = 0 Then Timer13.Enabled = True
    End Sub

    Private Sub ToolStrip1_MouseMove(sender As Object, e As MouseEventArgs) Handles ToolStrip1.MouseMove
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            ' For a left-button drag, the pointer must rise more than a third of Nav's height
            ' above the press point. With Nav 90 high and a press at y 60, the threshold is y 30,
            ' so reaching y 29 starts the collapse.
            If e.Y < mouseMoveUpY - (Nav.Height / 3) Then
                Timer14.Enabled = True
            End If
        Else
            ' Without the left button the move counts as hovering. Timer46 is stopped, and the
            ' same top-left zone used in ToolStrip1_MouseDown decides whether the menu bar gets
            ' its enter handler or its leave handler.
            Timer46.Enabled = False
            If e.X < Header.Width * 0.33 And e.Y < ToolStrip1.Padding.Top Then
                Call showMenuBar_MouseEnter(Me, e)
            Else
                Call showMenuBar_MouseLeave(Me, e)
            End If
        End If
    End Sub

    Private Sub FarbwertErmittelnToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FarbwertErmittelnToolStripMenuItem.Click
        On Error Resume Next
        Call checkHideMenu()
        Cursor = Cursors.WaitCursor

        ' Shell starts the helper program in the application folder with the /color switch and
        ' returns without waiting for it to finish, so the wait cursor covers only the launch
        ' itself.
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /color", AppWinStyle.NormalFocus)

        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Each favourite button passes its own caption to openFav, so the caption text is what gets
    ''' opened.
    ''' </summary>
    Private Sub Fav1_Click(sender As Object, e As EventArgs) Handles Fav1.Click
        On Error Resume Next
        Call openFav(Fav1.Text)
    End Sub
    Private Sub Fav2_Click(sender As Object, e As EventArgs) Handles Fav2.Click
        On Error Resume Next
        Call openFav(Fav2.Text)
    End Sub
    Private Sub Fav3_Click(sender As Object, e As EventArgs) Handles Fav3.Click
        On Error Resume Next
        Call openFav(Fav3.Text)
    End Sub
    Private Sub Fav4_Click(sender As Object, e As EventArgs) Handles Fav4.Click
        On Error Resume Next
        Call openFav(Fav4.Text)
    End Sub
    Private Sub Fav5_Click(sender As Object, e As EventArgs) Handles Fav5.Click
        On Error Resume Next
        Call openFav(Fav5.Text)
    End Sub
    Private Sub Fav6_Click(sender As Object, e As EventArgs) Handles Fav6.Click
        On Error Resume Next
        Call openFav(Fav6.Text)
    End Sub
    Private Sub Fav7_Click(sender As Object, e As EventArgs) Handles Fav7.Click
        On Error Resume Next
        Call openFav(Fav7.Text)
    End Sub
    Private Sub Fav8_Click(sender As Object, e As EventArgs) Handles Fav8.Click
        On Error Resume Next
        Call openFav(Fav8.Text)
    End Sub
    Private Sub Fav9_Click(sender As Object, e As EventArgs) Handles Fav9.Click
        On Error Resume Next
        Call openFav(Fav9.Text)
    End Sub
    Private Sub Fav10_Click(sender As Object, e As EventArgs) Handles Fav10.Click
        On Error Resume Next
        Call openFav(Fav10.Text)
    End Sub
    Private Sub Fav11_Click(sender As Object, e As EventArgs) Handles Fav11.Click
        On Error Resume Next
        Call openFav(Fav11.Text)
    End Sub
    Private Sub Fav12_Click(sender As Object, e As EventArgs) Handles Fav12.Click
        On Error Resume Next
        Call openFav(Fav12.Text)
    End Sub
    Private Sub Fav13_Click(sender As Object, e As EventArgs) Handles Fav13.Click
        On Error Resume Next
        Call openFav(Fav13.Text)
    End Sub
    Private Sub Fav14_Click(sender As Object, e As EventArgs) Handles Fav14.Click
        On Error Resume Next
        Call openFav(Fav14.Text)
    End Sub
    Private Sub Fav15_Click(sender As Object, e As EventArgs) Handles Fav15.Click
        On Error Resume Next
        Call openFav(Fav15.Text)
    End Sub
    Private Sub Fav16_Click(sender As Object, e As EventArgs) Handles Fav16.Click
        On Error Resume Next
        Call openFav(Fav16.Text)
    End Sub
    Private Sub Fav17_Click(sender As Object, e As EventArgs) Handles Fav17.Click
        On Error Resume Next
        Call openFav(Fav17.Text)
    End Sub
    Private Sub Fav18_Click(sender As Object, e As EventArgs) Handles Fav18.Click
        On Error Resume Next
        Call openFav(Fav18.Text)
    End Sub
    Private Sub Fav19_Click(sender As Object, e As EventArgs) Handles Fav19.Click
        On Error Resume Next
        Call openFav(Fav19.Text)
    End Sub
    Private Sub Fav20_Click(sender As Object, e As EventArgs) Handles Fav20.Click
        On Error Resume Next
        Call openFav(Fav20.Text)
    End Sub
    Private Sub Fav21_Click(sender As Object, e As EventArgs) Handles Fav21.Click
        On Error Resume Next
        Call openFav(Fav21.Text)
    End Sub
    Private Sub Fav22_Click(sender As Object, e As EventArgs) Handles Fav22.Click
        On Error Resume Next
        Call openFav(Fav22.Text)
    End Sub
    Private Sub Fav23_Click(sender As Object, e As EventArgs) Handles Fav23.Click
        On Error Resume Next
        Call openFav(Fav23.Text)
    End Sub
    Private Sub Fav24_Click(sender As Object, e As EventArgs) Handles Fav24.Click
        On Error Resume Next
        Call openFav(Fav24.Text)
    End Sub
    Private Sub Fav25_Click(sender As Object, e As EventArgs) Handles Fav25.Click
        On Error Resume Next
        Call openFav(Fav25.Text)
    End Sub
    Private Sub Fav26_Click(sender As Object, e As EventArgs) Handles Fav26.Click
        On Error Resume Next
        Call openFav(Fav26.Text)
    End Sub
    Private Sub Fav27_Click(sender As Object, e As EventArgs) Handles Fav27.Click
        On Error Resume Next
        Call openFav(Fav27.Text)
    End Sub
    Private Sub Fav28_Click(sender As Object, e As EventArgs) Handles Fav28.Click
        On Error Resume Next
        Call openFav(Fav28.Text)
    End Sub
    Private Sub Fav29_Click(sender As Object, e As EventArgs) Handles Fav29.Click
        On Error Resume Next
        Call openFav(Fav29.Text)
    End Sub
    Private Sub Fav30_Click(sender As Object, e As EventArgs) Handles Fav30.Click
        On Error Resume Next
        Call openFav(Fav30.Text)
    End Sub
    Private Sub Fav31_Click(sender As Object, e As EventArgs) Handles Fav31.Click
        On Error Resume Next
        Call openFav(Fav31.Text)
    End Sub
    Private Sub Fav32_Click(sender As Object, e As EventArgs) Handles Fav32.Click
        On Error Resume Next
        Call openFav(Fav32.Text)
    End Sub
    Private Sub Fav33_Click(sender As Object, e As EventArgs) Handles Fav33.Click
        On Error Resume Next
        Call openFav(Fav33.Text)
    End Sub
    Private Sub Fav34_Click(sender As Object, e As EventArgs) Handles Fav34.Click
        On Error Resume Next
        Call openFav(Fav34.Text)
    End Sub

    Private Sub ToolStrip1_MouseLeave(sender As Object, e As EventArgs) Handles ToolStrip1.MouseLeave
        On Error Resume Next
        ' Leaving the strip does nothing while either timer is sliding the bar or while the bar is
        ' pinned.
        If Timer13.Enabled Or Timer14.Enabled Then Exit Sub
        If ToolStripButton13.Checked Then Exit Sub
        Timer47.Enabled = False
        Timer14.Enabled = False
        ' The guard above means Timer14 is off at this point, so this line starts the collapse.
        ' Timer46 is switched off and on again, which restarts its interval from the beginning,
        ' and Timer47 stays stopped.
        Timer14.Enabled = True
        Timer46.Enabled = False
        Timer46.Enabled = True
    End Sub

    Private Sub ToolStrip1_MouseEnter(sender As Object, e As EventArgs) Handles ToolStrip1.MouseEnter
        On Error Resume Next
        ' Entering the strip cancels any collapse in progress and starts Timer13 instead.
        Timer14.Enabled = False
        Timer13.Enabled = True
    End Sub

    Private Sub ToolStripButton13_Click(sender As Object, e As EventArgs) Handles ToolStripButton13.Click
        On Error Resume Next
        ' This toggles the pin. The stored 0 or 1 under Full_Screen_Show_Nav_Always keeps the
        ' choice across runs, and Timer14_Tick and ToolStrip1_MouseLeave both stop acting while
        ' the button is checked.
        If ToolStripButton13.Checked Then
            ToolStripButton13.Checked = False
            SaveSetting("Operation Center x64 Platform", "Settings", "Full_Screen_Show_Nav_Always", 0)
            Panel4.Left = Form2.toolstripLeft.Width
        Else
            ToolStripButton13.Checked = True
            SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorR", Form2.backCol1.BackColor.R)
            SaveSetting("Operation Center x64 Platform", "Settings", "Full_Screen_Show_Nav_Always", 1)
            ' When pinned, Panel4 moves to one and a half toolstrip widths, truncated by Fix: a
            ' width of 33 gives 49, while unpinned it sits at 33.
            Panel4.Left = CInt(Fix(Form2.toolstripLeft.Width * 1.5))
        End If
    End Sub

    Private Sub TextBox1_GotFocus(sender As Object, e As EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next
        ' While TextBox1 or CheckBox1 has focus, Enter activates LinkLabel7 and Esc activates
        ' LinkLabel8.
        AcceptButton = LinkLabel7
        CancelButton = LinkLabel8
    End Sub

    Private Sub CheckBox1_GotFocus(sender As Object, e As EventArgs) Handles CheckBox1.GotFocus
        On Error Resume Next
        AcceptButton = LinkLabel7
        CancelButton = LinkLabel8
    End Sub

    Private Sub TextBox1_LostFocus(sender As Object, e As EventArgs) Handles TextBox1.LostFocus
        On Error Resume Next
        ' When focus leaves either field or either link label, both key mappings are cleared, so
        ' Enter and Esc stop triggering the links elsewhere on the form.
        AcceptButton = Nothing
        CancelButton = Nothing
    End Sub

    Private Sub CheckBox1_LostFocus(sender As Object, e As EventArgs) Handles CheckBox1.LostFocus
        On Error Resume Next
        AcceptButton = Nothing
        CancelButton = Nothing
    End Sub

    Private Sub LinkLabel7_LostFocus(sender As Object, e As EventArgs) Handles LinkLabel7.LostFocus
        On Error Resume Next
        AcceptButton = Nothing
        CancelButton = Nothing
    End Sub

    Private Sub LinkLabel8_LostFocus(sender As Object, e As EventArgs) Handles LinkLabel8.LostFocus
        On Error Resume Next
        AcceptButton = Nothing
        CancelButton = Nothing
    End Sub

    Private Sub ToolStripButton30_Click(sender As Object, e As EventArgs) Handles ToolStripButton30.Click
        On Error Resume Next
        ' prepareFileOPs fills Form2.DateiOps with the selection; if nothing is selected, there is
        ' nothing to categorise.
        Call prepareFileOPs()
        If Form2.DateiOps.Items.Count = 0 Then Exit Sub
        Dim Pfad As String
        ' Form2.Fenster holds "2" when the second pane is active, and that pane's folder is then
        ' in Location_b instead of Location.
        If Form2.Fenster.Text = "2" Then
            Pfad = Form2.Location_b.Text
        Else
            Pfad = Form2.Location.Text
        End If
        ' Only the first two characters of the folder path are checked, so D:\Music\ gives D:.
        ' checkIfOptical answers through Form2.isOptical, and Form2.lang "1" picks the English
        ' message over the German one.
        Call checkIfOptical(Strings.Left(Pfad, 2))
        If Form2.isOptical.Text = "1" Then
            If Form2.lang.Text = "1" Then
                MsgBox("This drive is read-only.", MsgBoxStyle.Critical, "Categorise")
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Critical, "Kategorisieren")
            End If
            Exit Sub
        End If

        ' The selector opens to the right of MainMenu, below buttons 4, 9, 16 and 28 including
        ' their margins; four buttons 30 high with margins of 2 put it 136 below MainMenu.Top.
        kategSelector.Left = MainMenu.Left + MainMenu.Width
        kategSelector.Top = MainMenu.Top + ToolStripButton4.Margin.Top + ToolStripButton4.Height + ToolStripButton4.Margin.Bottom + ToolStripButton9.Margin.Top + ToolStripButton9.Height + ToolStripButton9.Margin.Bottom + ToolStripButton16.Margin.Top + ToolStripButton16.Height + ToolStripButton16.Margin.Bottom + ToolStripButton28.Margin.Top + ToolStripButton28.Height + ToolStripButton28.Margin.Bottom
        kategSelector.Visible = True
    End Sub

    Private Sub ToolStripButton31_Click(sender As Object, e As EventArgs) Handles ToolStripButton31.Click
        On Error Resume Next
        ' The active pane is saved before MainMenu is hidden and the list view is focused, and
        ' written back afterwards, so the rest of the method works on the pane that was active at
        ' the click. leaveQuickview is 1 only during that switch.
        Dim Fenster As String = Form2.Fenster.Text
        Dim Pfad As String
        leaveQuickview = 1
        MainMenu.Visible = False
        Form2.Fenster.Text = Fenster

        If Fenster = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        leaveQuickview = 0

        Call prepareFileOPs()
        If Form2.DateiOps.Items.Count = 0 Then Exit Sub
        If Form2.Fenster.Text = "2" Then
            Pfad = Form2.Location_b.Text
        Else
            Pfad = Form2.Location.Text
        End If
        Call checkIfOptical(Strings.Left(Pfad, 2))
        If Form2.isOptical.Text = "1" Then
            If Form2.lang.Text = "1" Then
                MsgBox("This drive is read-only.", MsgBoxStyle.Critical, "Categorise")
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Critical, "Kategorisieren")
            End If
            Exit Sub
        End If

        Dim katExists As Integer = 0

        If Form2.Fenster.Text = "2" Then
            ' The file name is appended straight onto the folder text, so Location and Location_b
            ' must end with a backslash.
            If My.Computer.FileSystem.FileExists(Form2.Location_b.Text & "Categorization.oc") Then katExists = 1
        Else
            If My.Computer.FileSystem.FileExists(Form2.Location.Text & "Categorization.oc") Then katExists = 1
        End If

        Form2.Temp_List.Items.Clear()
        Dim K As Integer

        If katExists = 1 Then
            ' Clearing Err first lets the check after FileOpen see only the open's own failure; if
            ' the file cannot be opened, the method ends with nothing changed.
            Err.Clear()
            If Form2.Fenster.Text = "2" Then
                FileOpen(1, Form2.Location_b.Text & "Categorization.oc", OpenMode.Input)
            Else
                FileOpen(1, Form2.Location.Text & "Categorization.oc", OpenMode.Input)
            End If
            If Err.Number <> 0 Then Exit Sub
            Do While Not EOF(1)
                ' Each line is a name followed by one category letter. Dropping the last character
                ' gives the name, and the line is kept only if a folder or file of that name still
                ' exists in the pane's folder, so entries for deleted items vanish on this
                ' rewrite; "Report.txtr" survives only while Report.txt exists.
                Dim thisFile As String = LineInput(1)
                If Form2.Fenster.Text = "2" Then
                    If My.Computer.FileSystem.DirectoryExists(Strings.Left(Form2.Location_b.Text & thisFile, Len(Form2.Location_b.Text & thisFile) - 1)) Then Form2.Temp_List.Items.Add(thisFile)
                    If My.Computer.FileSystem.FileExists(Strings.Left(Form2.Location_b.Text & thisFile, Len(Form2.Location_b.Text & thisFile) - 1)) Then Form2.Temp_List.Items.Add(thisFile)
                Else
                    If My.Computer.FileSystem.DirectoryExists(Strings.Left(Form2.Location.Text & thisFile, Len(Form2.Location.Text & thisFile) - 1)) Then Form2.Temp_List.Items.Add(thisFile)
                    If My.Computer.FileSystem.FileExists(Strings.Left(Form2.Location.Text & thisFile, Len(Form2.Location.Text & thisFile) - 1)) Then Form2.Temp_List.Items.Add(thisFile)
                End If
            Loop
            FileClose(1)
        End If

        For K = 0 To Form2.DateiOps.Items.Count - 1
            ' A selected folder ends with a backslash, which is cut off so that Dir returns the
            ' folder's own name. Passing the Directory, Hidden, System and ReadOnly flags lets Dir
            ' match such entries too.
            If Strings.Right(Form2.DateiOps.Items(K).ToString, 1) = "\" Then
                Form2.Temp_List.Items.Remove(Dir(Strings.Left(Form2.DateiOps.Items(K).ToString, Len(Form2.DateiOps.Items(K).ToString) - 1), FileAttribute.Directory Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.ReadOnly) & "r")
                Form2.Temp_List.Items.Remove(Dir(Strings.Left(Form2.DateiOps.Items(K).ToString, Len(Form2.DateiOps.Items(K).ToString) - 1), FileAttribute.Directory Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.ReadOnly) & "y")
                Form2.Temp_List.Items.Remove(Dir(Strings.Left(Form2.DateiOps.Items(K).ToString, Len(Form2.DateiOps.Items(K).ToString) - 1), FileAttribute.Directory Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.ReadOnly) & "g")
                Form2.Temp_List.Items.Remove(Dir(Strings.Left(Form2.DateiOps.Items(K).ToString, Len(Form2.DateiOps.Items(K).ToString) - 1), FileAttribute.Directory Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.ReadOnly) & "c")
            Else
                ' The bare name is joined with each of the letters r, y, g and c and that line is
                ' removed, so selecting C:\Data\Report.txt drops "Report.txtr", "Report.txty" and
                ' so on. Remove deletes the first match and does nothing when there is none.
                Form2.Temp_List.Items.Remove(Dir(Form2.DateiOps.Items(K).ToString, FileAttribute.Directory Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.ReadOnly) & "r")
                Form2.Temp_List.Items.Remove(Dir(Form2.DateiOps.Items(K).ToString, FileAttribute.Directory Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.ReadOnly) & "y")
                Form2.Temp_List.Items.Remove(Dir(Form2.DateiOps.Items(K).ToString, FileAttribute.Directory Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.ReadOnly) & "g")
                Form2.Temp_List.Items.Remove(Dir(Form2.DateiOps.Items(K).ToString, FileAttribute.Directory Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.ReadOnly) & "c")
            End If
        Next K

        ' The kept lines go to a temporary file in Form2.WorkDir first, and only then is that file
        ' copied over Categorization.oc.
        FileOpen(2, Form2.WorkDir.Text & "categorization.tmp", OpenMode.Output)
        For K = 0 To Form2.Temp_List.Items.Count - 1
            PrintLine(2, Form2.Temp_List.Items(K).ToString)
        Next K
        FileClose(2)
        K = 0
        If Form2.Fenster.Text = "2" Then
            ' The old file's attributes are cleared because copying onto a hidden file fails; the
            ' new copy is marked hidden again afterwards.
            If katExists = 1 Then File.SetAttributes(Form2.Location_b.Text & "Categorization.oc", 0)
            FileCopy(Form2.WorkDir.Text & "categorization.tmp", Form2.Location_b.Text & "Categorization.oc")
            File.SetAttributes(Form2.Location_b.Text & "Categorization.oc", FileAttributes.Hidden)
        Else
            If katExists = 1 Then File.SetAttributes(Form2.Location.Text & "Categorization.oc", 0)
            FileCopy(Form2.WorkDir.Text & "categorization.tmp", Form2.Location.Text & "Categorization.oc")
            File.SetAttributes(Form2.Location.Text & "Categorization.oc", FileAttributes.Hidden)
        End If
        ' Err still holds the most recent error left by any step since the start of the method,
        ' not only by the copy, and any nonzero value here leads to the read-only message.
        If Err.Number > 0 Then K = 1
        ' The temporary file is deleted whether the copy worked or not.
        My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "categorization.tmp")
        If K = 1 Then
            If K = 1 Then
                If Form2.lang.Text = "1" Then
                    MsgBox("The categorisation could not be lifted because the folder is read-only.", MsgBoxStyle.Critical, Me.Text)
                Else
                    MsgBox("Die Kategorisierung konnte nicht aufgehoben werden, weil der Ordner schreibgeschützt ist.", MsgBoxStyle.Critical, Me.Text)
                End If
            End If
        Else
            ' EinlesenLokal is called only when the rewrite succeeded.
            Call EinlesenLokal()
        End If
    End Sub

    Private Sub kategRed_MouseDown(sender As Object, e As MouseEventArgs) Handles kategRed.MouseDown
        On Error Resume Next
        ' Only the left button sets the category. "r" is one of the four letters that
        ' ToolStripButton31_Click strips when lifting a categorisation.
        If e.Button = MouseButtons.Left Then Call setKateg("r")
    End Sub
End Class
