' Partial Form1 code that runs the drive navigation dropdown, the drag-and-drop action menu and
' the copy, move and ZIP launches between the two file panes. Form2's controls serve as shared
' state: Fenster marks the active pane ("1" or "2"), Location and Location_b hold the pane paths,
' DateiOps holds the pending file list and DateiOpsZielpfad the destination. showNavLeft fills and
' places NavContainer. Its drive buttons and NavCDrv1cl write a path into Form2 and then call
' EinlesenLokal to read the listing. Each file operation follows the same order: record the source
' pane, clear Temp, let prepareFileOPs fill DateiOps, stop if the list is empty, work out the
' destination, then open Form5 as a modal dialog.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub NavCDrv1cl()
        'On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
            Form2.Location_b.Text = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            ' The path always ends in a backslash, so "C:\Users\x\Documents" becomes
            ' "C:\Users\x\Documents\" before the listing is read.
            If Strings.Right(Form2.Location_b.Text, 1) = "\" Then
            Else
                Form2.Location_b.Text = Form2.Location_b.Text & "\"
            End If
        Else
            Form2.Fenster.Text = "1"
            Form2.Location.Text = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            If Strings.Right(Form2.Location.Text, 1) = "\" Then
            Else
                Form2.Location.Text = Form2.Location.Text & "\"
            End If
        End If
        ' The path and Fenster must be set before EinlesenLokal runs, and the dropdown is hidden
        ' only after the listing has been requested.
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' This is a one-shot tick that strips every entry from Form2.DateiOps whose name does not end
    ''' in a known image extension, leaving only images. An empty list passes straight through.
    ''' </summary>
    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        'On Error Resume Next
        Timer4.Enabled = False
        ' valid is a 0/1 flag that is reset for each entry.
        Dim valid As Object
        Dim rem_val As Integer = 0
' A For loop fixes its upper bound when it starts, so after a RemoveAt the loop is restarted from
' the same index. That index now holds the item that followed, and the new count is picked up.
Restart:
        For k = rem_val To Form2.DateiOps.Items.Count - 1
            valid = 0
            ' The extension test is case-insensitive. Four-character suffixes are compared with
            ' Right(…,4) and five-character ones with Right(…,5), so "Photo.JPEG" matches ".jpeg"
            ' and "notes.txt" is removed.
            If LCase(Strings.Right(Form2.DateiOps.Items.Item(k).ToString, 4)) = ".bmp" Then valid = 1
            If LCase(Strings.Right(Form2.DateiOps.Items.Item(k).ToString, 4)) = ".dib" Then valid = 1
            If LCase(Strings.Right(Form2.DateiOps.Items.Item(k).ToString, 4)) = ".gif" Then valid = 1
            If LCase(Strings.Right(Form2.DateiOps.Items.Item(k).ToString, 4)) = ".jpg" Then valid = 1
            If LCase(Strings.Right(Form2.DateiOps.Items.Item(k).ToString, 4)) = ".jpe" Then valid = 1
            If LCase(Strings.Right(Form2.DateiOps.Items.Item(k).ToString, 5)) = ".jpeg" Then valid = 1
            If LCase(Strings.Right(Form2.DateiOps.Items.Item(k).ToString, 5)) = ".jfif" Then valid = 1
            If LCase(Strings.Right(Form2.DateiOps.Items.Item(k).ToString, 4)) = ".png" Then valid = 1
            If LCase(Strings.Right(Form2.DateiOps.Items.Item(k).ToString, 4)) = ".tif" Then valid = 1
            If LCase(Strings.Right(Form2.DateiOps.Items.Item(k).ToString, 5)) = ".tiff" Then valid = 1
            If LCase(Strings.Right(Form2.DateiOps.Items.Item(k).ToString, 4)) = ".wmf" Then valid = 1
            If LCase(Strings.Right(Form2.DateiOps.Items.Item(k).ToString, 4)) = ".rle" Then valid = 1
            If valid = 0 Then
                Form2.DateiOps.Items.RemoveAt(k)
                ' Restarting at k rather than 0 skips entries that have already been accepted. For
                ' example, removing item 3 of 6 resumes the check at the old item 4, which is now
                ' index 3.
                rem_val = k
                GoTo Restart
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shows the drive dropdown for pane 1, listing one button per drive and placing the panel
    ''' under the navigation bar.
    ''' </summary>
    Public Sub showNavLeft()
        'On Error Resume Next
        If NavContainer.Visible = True And navContainerFenster = 1 Then Exit Sub
        If Me.GanzerBildschirmToolStripMenuItem.Checked = True And ToolStripButton13.Checked = False And Nav.Height > 0 Then Exit Sub
        ' The active pane is saved before hideMenus runs, so focus can go back to the right list
        ' view at the end.
        Dim currentFenster As String = Form2.Fenster.Text
        navContainerFenster = 1
        hideMenus()
        ' All 26 drive buttons are hidden first, so buttons left over from drives that have since
        ' gone away do not stay visible.
        NavCDrv4.Visible = False
        NavCDrv5.Visible = False
        NavCDrv6.Visible = False
        NavCDrv7.Visible = False
        NavCDrv8.Visible = False
        NavCDrv9.Visible = False
        NavCDrv10.Visible = False
        NavCDrv11.Visible = False
        NavCDrv12.Visible = False
        NavCDrv13.Visible = False
        NavCDrv14.Visible = False
        NavCDrv15.Visible = False
        NavCDrv16.Visible = False
        NavCDrv17.Visible = False
        NavCDrv18.Visible = False
        NavCDrv19.Visible = False
        NavCDrv20.Visible = False
        NavCDrv21.Visible = False
        NavCDrv22.Visible = False
        NavCDrv23.Visible = False
        NavCDrv24.Visible = False
        NavCDrv25.Visible = False
        NavCDrv26.Visible = False
        NavCDrv27.Visible = False
        NavCDrv28.Visible = False
        NavCDrv29.Visible = False
        ' Drive index k maps to button NavCDrv(k+4), so drives 0 to 25 use NavCDrv4 to NavCDrv29.
        ' Any drive past the 26th gets no button.
        For k = 0 To My.Computer.FileSystem.Drives.Count - 1
            ' The caption starts with the first two characters of the drive name, such as "D:". A
            ' ready drive that has a volume label then gets " [label]" added, giving "D: [Data]".
            Dim drv As String = Strings.Left(My.Computer.FileSystem.Drives.Item(k).ToString, 2)
            ' OrElse short-circuits, so VolumeLabel is only read on drives that report IsReady.
            If Not My.Computer.FileSystem.Drives.Item(k).IsReady OrElse My.Computer.FileSystem.Drives.Item(k).VolumeLabel = "" Then
            Else
                drv = drv & " [" & My.Computer.FileSystem.Drives.Item(k).VolumeLabel & "]"
            End If
            If k = 0 Then
                NavCDrv4.Text = drv
                NavCDrv4.Visible = True
            End If
            If k = 1 Then
                NavCDrv5.Text = drv
                NavCDrv5.Visible = True
            End If
            If k = 2 Then
                NavCDrv6.Text = drv
                NavCDrv6.Visible = True
            End If
            If k = 3 Then
                NavCDrv7.Text = drv
                NavCDrv7.Visible = True
            End If
            If k = 4 Then
                NavCDrv8.Text = drv
                NavCDrv8.Visible = True
            End If
            If k = 5 Then
                NavCDrv9.Text = drv
                NavCDrv9.Visible = True
            End If
            If k = 6 Then
                NavCDrv10.Text = drv
                NavCDrv10.Visible = True
            End If
            If k = 7 Then
                NavCDrv11.Text = drv
                NavCDrv11.Visible = True
            End If
            If k = 8 Then
                NavCDrv12.Text = drv
                NavCDrv12.Visible = True
            End If
            If k = 9 Then
                NavCDrv13.Text = drv
                NavCDrv13.Visible = True
            End If
            If k = 10 Then
                NavCDrv14.Text = drv
                NavCDrv14.Visible = True
            End If
            If k = 11 Then
                NavCDrv15.Text = drv
                NavCDrv15.Visible = True
            End If
            If k = 12 Then
                NavCDrv16.Text = drv
                NavCDrv16.Visible = True
            End If
            If k = 13 Then
                NavCDrv17.Text = drv
                NavCDrv17.Visible = True
            End If
            If k = 14 Then
                NavCDrv18.Text = drv
                NavCDrv18.Visible = True
            End If
            If k = 15 Then
                NavCDrv19.Text = drv
                NavCDrv19.Visible = True
            End If
            If k = 16 Then
                NavCDrv20.Text = drv
                NavCDrv20.Visible = True
            End If
            If k = 17 Then
                NavCDrv21.Text = drv
                NavCDrv21.Visible = True
            End If
            If k = 18 Then
                NavCDrv22.Text = drv
                NavCDrv22.Visible = True
            End If
            If k = 19 Then
                NavCDrv23.Text = drv
                NavCDrv23.Visible = True
            End If
            If k = 20 Then
                NavCDrv24.Text = drv
                NavCDrv24.Visible = True
            End If
            If k = 21 Then
                NavCDrv25.Text = drv
                NavCDrv25.Visible = True
            End If
            If k = 22 Then
                NavCDrv26.Text = drv
                NavCDrv26.Visible = True
            End If
            If k = 23 Then
                NavCDrv27.Text = drv
                NavCDrv27.Visible = True
            End If
            If k = 24 Then
                NavCDrv28.Text = drv
                NavCDrv28.Visible = True
            End If
            If k = 25 Then
                NavCDrv29.Text = drv
                NavCDrv29.Visible = True
            End If
        Next
        ' The horizontal offset adds the widths of the visible left container and left spacer to
        ' nav1F's position and the pane padding, so the dropdown lines up under the navigation
        ' button.
        Dim offsetSpacer As Integer = 0
        If leftContainer.Visible = True Then offsetSpacer = leftContainer.Width
        If leftSpacer.Visible = True Then offsetSpacer += leftSpacer.Width
        NavContainer.Left = nav1F.Left + Dateifenster1.Padding.Left + offsetSpacer
        NavContainer.BringToFront()
        Dim menuOffset As Integer = 0
        ' Mover_T's height is counted only when the window is not maximized.
        If isMaximized = 0 Then menuOffset = Mover_T.Height
        ' The menu strip height is included only when the Show_Menu_always setting is 1 and the
        ' window is not full-screen. Otherwise the top is the header plus Nav, padding, Panel14
        ' and the Mover_T offset.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 And GanzerBildschirmToolStripMenuItem.Checked = False Then NavContainer.Top = Header.Height + MenuStrip1.Height + Nav.Height + Dateifenster1.Padding.Top + Panel14.Height + menuOffset Else NavContainer.Top = Header.Height + Nav.Height + Dateifenster1.Padding.Top + Panel14.Height + menuOffset
        ' Full-screen mode overrides this and leaves out the header, menu and Mover_T heights.
        If GanzerBildschirmToolStripMenuItem.Checked = True Then NavContainer.Top = Nav.Height + Dateifenster1.Padding.Top + Panel14.Height
        ' The height stretches down to the bottom of ToolStrip2, minus navSpacer and its margins,
        ' plus the network notice panel.
        NavContainer.Height = ToolStrip2.Top + ToolStrip2.Height - navSpacer.Height - navSpacer.Margin.Top - navSpacer.Margin.Bottom + networkNoticePanel.Height
        NavContainer.Height = ToolStrip2.Top + ToolStrip2.Height - navSpacer.Height - navSpacer.Margin.Top - navSpacer.Margin.Bottom + networkNoticePanel.Height
        NavContainer.Visible = True
        ToolStripButton10.Enabled = True
        ToolStripButton11.Enabled = True
        ' A Location of length 3 is a drive root such as "C:\". In that case ToolStripButton10 and
        ' ToolStripButton11 are disabled.
        If Len(Form2.Location.Text) = 3 Then
            ToolStripButton10.Enabled = False
            ToolStripButton11.Enabled = False
        End If
        ' Each cloud setting is a "|"-separated record. Appending "|||||" guarantees that element
        ' 1 exists even for a short or missing setting, so "X|Box" yields "Box" at index 1.
        Dim cloud0 As String() = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud0", "") & "|||||").Split("|")
        Dim cloud1 As String() = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud1", "") & "|||||").Split("|")
        Dim cloud2 As String() = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud2", "") & "|||||").Split("|")
        ' The two buttons are also disabled when the header shows OneDrive or one of the three
        ' stored cloud names with a trailing backslash.
        If HeaderTitle1.Text = "OneDrive\" Or HeaderTitle1.Text = cloud0(1) & "\" Or HeaderTitle1.Text = cloud1(1) & "\" Or HeaderTitle1.Text = cloud2(1) & "\" Then
            ToolStripButton10.Enabled = False
            ToolStripButton11.Enabled = False
        End If
        If currentFenster = "2" Then ListView2.Focus() Else ListView1.Focus()
    End Sub

    ''' <summary>
    ''' A left click opens the drive root named by this button in pane 1. hideMenus and Refresh
    ''' repaint the form before the listing is read.
    ''' </summary>
    Private Sub nav1A_MouseDown(sender As Object, e As MouseEventArgs) Handles nav1A.MouseDown
        'On Error Resume Next
        If e.Button = MouseButtons.Left Then
            hideMenus()
            Refresh()
            Form2.Fenster.Text = "1"
            ' The first two characters of the caption plus "\" form the root path, so "E: [USB]"
            ' becomes "E:\".
            Form2.Location.Text = Strings.Left(nav1A.Text, 2) & "\"
            EinlesenLokal()
        End If
    End Sub

    Private Sub nav1B_MouseDown(sender As Object, e As MouseEventArgs) Handles nav1B.MouseDown
        'On Error Resume Next
        If e.Button = MouseButtons.Left Then
            hideMenus()
            Refresh()
            Form2.Fenster.Text = "1"
            Form2.Location.Text = Strings.Left(nav1B.Text, 2) & "\"
            EinlesenLokal()
        End If
    End Sub

    ''' <summary>
    ''' Pane 2 counterpart: it writes Location_b and sets Fenster to "2".
    ''' </summary>
    Private Sub nav2A_MouseDown(sender As Object, e As MouseEventArgs) Handles nav2A.MouseDown
        'On Error Resume Next
        If e.Button = MouseButtons.Left Then
            hideMenus()
            Refresh()
            Form2.Fenster.Text = "2"
            Form2.Location_b.Text = Strings.Left(nav2A.Text, 2) & "\"
            EinlesenLokal()
        End If
    End Sub

    Private Sub nav2B_MouseDown(sender As Object, e As MouseEventArgs) Handles nav2B.MouseDown
        'On Error Resume Next
        If e.Button = MouseButtons.Left Then
            hideMenus()
            Refresh()
            Form2.Fenster.Text = "2"
            Form2.Location_b.Text = Strings.Left(nav2B.Text, 2) & "\"
            EinlesenLokal()
        End If
    End Sub

    ''' <summary>
    ''' Cancelling the drag-drop menu stops Timer25 before the menu closes.
    ''' </summary>
    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        'On Error Resume Next
        Timer25.Enabled = False
        closeDropDownMenu()
    End Sub

    ''' <summary>
    ''' Focus returns to the list view of the pane where the drag began, as recorded in
    ''' ddStartFenster.
    ''' </summary>
    Public Sub closeDropDownMenu()
        'On Error Resume Next
        If ddStartFenster = "2" Then ListView2.Focus() Else ListView1.Focus()
        DragDropMenu.Visible = False
    End Sub

    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        'On Error Resume Next
        If Form2.Fenster.Text = ddStartFenster Then Else DragDropMenu.Visible = False : Exit Sub
        Timer25.Enabled = False
        copyToOtherWindow()
    End Sub

    ''' <summary>
    ''' Copies the selection from the active pane into the other pane, or into the DateiOpsZielpfad
    ''' already set when pane 2 is hidden, through the Form5 progress dialog.
    ''' </summary>
    Public Sub copyToOtherWindow()
        'On Error Resume Next
        Form2.Fenster_Copy.Text = Form2.Fenster.Text
        DragDropMenu.Visible = False
        If Form2.Fenster_Copy.Text = "2" Then ListView2.Focus() Else ListView1.Focus()
        ' DoEvents lets the menu disappear and the focus change take effect before the file list
        ' is prepared.
        Application.DoEvents()
        Form2.Temp.Text = ""
        prepareFileOPs()
        ' When prepareFileOPs leaves DateiOps empty, there is nothing to copy and no dialog is
        ' shown.
        If Form2.DateiOps.Items.Count = 0 Then Exit Sub
        ' With both panes visible the target is the opposite pane: source "2" copies into
        ' Location, and source "1" copies into Location_b.
        If Dateifenster2.Visible Then
            If Form2.Fenster.Text = "2" Then
                Form2.DateiOpsZielpfad.Text = Form2.Location.Text
            Else
                Form2.DateiOpsZielpfad.Text = Form2.Location_b.Text
            End If
        End If
        If Strings.Right(Form2.DateiOpsZielpfad.Text, 1) = "\" Then Else Form2.DateiOpsZielpfad.Text = Form2.DateiOpsZielpfad.Text & "\"
        ' checkIfOptical gets only the drive prefix, such as "F:". It reports through
        ' Form2.isOptical, where "1" blocks the copy.
        checkIfOptical(Strings.Left(Form2.DateiOpsZielpfad.Text, 2))
        If Form2.isOptical.Text = "1" Then
            ' lang "1" selects English messages. Any other value shows German.
            If Form2.lang.Text = "1" Then
                MsgBox("This drive is read-only.", vbCritical, "Copy")
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", vbCritical, "Kopieren")
            End If
        Else
            Form5.PictureBox1.Image = Form2.copySym.Image
            If Form2.lang.Text = "1" Then
                Form5.Text = "Copy"
                Form5.Label1.Text = "Copying is being prepared..."
            Else
                Form5.Text = "Kopieren"
                Form5.Label1.Text = "Kopieren wird vorbereitet..."
            End If
            Form5.initForm()
            ' CheckBox1 is shown only for copying. The move and ZIP dialogs hide it.
            Form5.CheckBox1.Visible = True
            Form5.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Gathers the selection for packing into a ZIP archive, using a fixed staging folder under
    ''' Documents as the destination.
    ''' </summary>
    Public Sub addToZIP()
        'On Error Resume Next
        Form2.Fenster_Copy.Text = Form2.Fenster.Text
        DragDropMenu.Visible = False
        If Form2.Fenster_Copy.Text = "2" Then ListView2.Focus() Else ListView1.Focus()
        Application.DoEvents()
        Form2.Temp.Text = ""
        prepareFileOPs()
        If Form2.DateiOps.Items.Count = 0 Then Exit Sub
        Form2.DateiOpsZielpfad.Text = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\"
        ' The staging folder is deleted with all its contents and then recreated, so files from an
        ' earlier packing run do not end up in the new archive.
        If My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\") = True Then
            My.Computer.FileSystem.DeleteDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\", FileIO.DeleteDirectoryOption.DeleteAllContents)
        End If
        ' No optical-drive check is done here, because the destination is always the Documents
        ' staging folder.
        MkDir(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\")
        Form5.PictureBox1.Image = Form2.copySym.Image
        If Form2.lang.Text = "1" Then
            Form5.Text = "Pack in ZIP Archive"
            Form5.Label1.Text = "Packing is being prepared..."
        Else
            Form5.Text = "In ZIP-Archiv packen"
            Form5.Label1.Text = "Packen wird vorbereitet..."
        End If
        Form5.initForm()
        Form5.CheckBox1.Visible = False
        Form5.ShowDialog()
    End Sub

    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        'On Error Resume Next
        If Form2.Fenster.Text = ddStartFenster Then Else DragDropMenu.Visible = False : Exit Sub
        Timer25.Enabled = False
        moveToOtherWindow()
    End Sub

    ''' <summary>
    ''' Same flow as copyToOtherWindow, but it uses the move icon and captions and hides CheckBox1.
    ''' </summary>
    Public Sub moveToOtherWindow()
        'On Error Resume Next
        Form2.Fenster_Copy.Text = Form2.Fenster.Text
        DragDropMenu.Visible = False
        If Form2.Fenster_Copy.Text = "2" Then ListView2.Focus() Else ListView1.Focus()
        Application.DoEvents()
        Form2.Temp.Text = ""
        prepareFileOPs()
        If Form2.DateiOps.Items.Count = 0 Then Exit Sub
        ' With pane 2 visible the destination is the opposite pane's path. Otherwise the existing
        ' DateiOpsZielpfad is kept.
        If Dateifenster2.Visible Then
            If Form2.Fenster.Text = "2" Then
                Form2.DateiOpsZielpfad.Text = Form2.Location.Text
            Else
                Form2.DateiOpsZielpfad.Text = Form2.Location_b.Text
            End If
        End If
        If Strings.Right(Form2.DateiOpsZielpfad.Text, 1) = "\" Then Else Form2.DateiOpsZielpfad.Text = Form2.DateiOpsZielpfad.Text & "\"
        checkIfOptical(Strings.Left(Form2.DateiOpsZielpfad.Text, 2))
        If Form2.isOptical.Text = "1" Then
            If Form2.lang.Text = "1" Then
                MsgBox("This drive is read-only.", vbCritical, "Move")
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", vbCritical, "Verschieben")
            End If
        Else
            Form5.PictureBox1.Image = Form2.moveSym.Image
            If Form2.lang.Text = "1" Then
                Form5.Text = "Move"
                Form5.Label1.Text = "Moving is being prepared..."
            Else
                Form5.Text = "Verschieben"
                Form5.Label1.Text = "Verschieben wird vorbereitet..."
            End If
            Form5.initForm()
            Form5.CheckBox1.Visible = False
            Form5.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' One-shot tick that shows Form35 as a modal dialog.
    ''' </summary>
    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        'On Error Resume Next
        Timer5.Enabled = False
        Form35.initForm()
        ' When the View_transp setting is 1, which is the default, Form35's Timer5 drives the
        ' display. Otherwise Timer1_Tick runs once at once and Timer1 keeps it going.
        If GetSetting("Operation Center x64 Platform", "Settings", "View_transp", 1) = 1 Then
            Form35.Timer5.Enabled = True
        Else
            Form35.Timer1_Tick(Me, e)
            Form35.Timer1.Enabled = True
        End If
        Form35.ShowDialog()
        ' ShowDialog blocks, so Timer1 is stopped and Form35 is closed only after the dialog
        ' returns.
        Form35.Timer1.Enabled = False
        Form35.Close()
    End Sub

    ''' <summary>
    ''' Clicking the bar above pane 1 closes any open menu and makes ListView1 the focus.
    ''' </summary>
    Private Sub Panel14_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel14.MouseDown
        'On Error Resume Next
        hideMenus()
        ListView1.Focus()
    End Sub

    Private Sub Panel14_MouseMove(sender As Object, e As MouseEventArgs) Handles Panel14.MouseMove
        'On Error Resume Next
        If e.Button = MouseButtons.Left Then ListView1.Focus()
        If NavContainer.Visible = False Then Exit Sub
        ' The active-pane value is saved before hideMenus and written back afterward, so moving
        ' the pointer over the bar closes the dropdown but leaves Form2.Fenster as it was.
        Dim cfw As String = Form2.Fenster.Text
        hideMenus()
        If cfw = "2" Then ListView2.Focus() Else ListView1.Focus()
        Form2.Fenster.Text = cfw
    End Sub

    ''' <summary>
    ''' Pane 2 counterpart of the Panel14 handlers.
    ''' </summary>
    Private Sub Panel15_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel15.MouseDown
        'On Error Resume Next
        hideMenus()
        ListView2.Focus()
    End Sub

    Private Sub Panel15_MouseMove(sender As Object, e As MouseEventArgs) Handles Panel15.MouseMove
        'On Error Resume Next
        If e.Button = MouseButtons.Left Then ListView2.Focus()
        If NavContainer.Visible = False Then Exit Sub
        Dim cfw As String = Form2.Fenster.Text
        hideMenus()
        If cfw = "2" Then ListView2.Focus() Else ListView1.Focus()
        Form2.Fenster.Text = cfw
    End Sub
End Class
