' Handles part of the main window's menu and toolbar interaction: toggling a battery window,
' switching to a two-pane layout, refitting the window when the screen changes, and showing a
' drop-down of recent locations kept in form2.verlaufsListe that can be reopened or cleared.
' form2.Fenster.Text works as shared state here: "2" selects ListView2 and Location_b, any other
' value selects ListView1 and Location. Many handlers save Fenster.Text, call hideMenus, then
' write it back, so the active pane survives closing the other menus. leaveQuickview and
' dontHideMainBarNow are flags set around these steps. Each non-empty method starts with On Error
' Resume Next, so a failing statement is skipped and the rest still runs.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub BatteriestandToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BatteriestandToolStripMenuItem.Click
        On Error Resume Next
        ' Toggles on the menu item's own Checked state rather than on whether Form33 is open, so
        ' the check mark is the record of the current state.
        checkHideMenu()
        If BatteriestandToolStripMenuItem.Checked = False Then
            BatteriestandToolStripMenuItem.Checked = True
            Form33.initForm()
            ' The tick handler is called once by hand so Form33 has content before the timer's
            ' first interval passes, and only then is the timer enabled.
            Form33.Timer1_Tick(Me, e)
            Form33.Timer1.Enabled = True
            Form33.Show()
        Else
            BatteriestandToolStripMenuItem.Checked = False
            ' Removes the stored Show_Batt value when the window is turned off, so it is not found
            ' set later.
            DeleteSetting("Operation Center x64 Platform", "Settings", "Show_Batt")
            Form33.Close()
        End If
    End Sub

    ''' <summary>
    ''' Switches to layout "2", with a right-hand container about a third of the screen wide and a
    ''' second file pane. The earlier layout and the earlier pane state are read first because they
    ''' decide whether to restart the app and whether the second pane must be filled.
    ''' </summary>
    Public Sub Layout5ToolStripButton_Click(sender As Object, e As EventArgs) Handles Layout5ToolStripButton.Click
        On Error Resume Next
        Dim holdRestart As Integer = 0
        ' GetSetting returns a string, which VB converts for the comparison with 1; the default
        ' "2" means a missing value counts as already being in layout 2.
        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", "2") = 1 Then
            holdRestart = 1
        End If
        Dim restartMouse As Integer = 0
        If ZweitesDateifensterToolStripMenuItem1.Checked = False Then
            restartMouse = 1
        End If
        ' The new settings are written before any restart below, so a restarted app reads the new
        ' layout.
        SaveSetting("Operation Center x64 Platform", "Settings", "Layout", "2")
        SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Width", "0.33")
        SaveSetting("Operation Center x64 Platform", "Settings", "2nd", 1)
        If GetSetting("Operation Center x64 Platform", "Settings", "Dateifenster_übereinander", 0) = 0 Then
            DateifensterÜbereinanderToolStripMenuItem_Click(Me, e)
        End If
        ' Coming from layout 1, the rest of this method is skipped; restartApp runs with the
        ' settings saved above.
        If holdRestart = 1 Then
            restartApp()
            Exit Sub
        End If
        If quickviewOn2ndScreen = 1 Then
            Call Activate2ndScreen()
        End If
        ' Fix truncates toward zero; for a 1920-pixel-wide screen, 1920 * 0.33 = 633.6 gives a
        ' width of 633.
        rightContainer.Width = CInt(Fix(My.Computer.Screen.Bounds.Width * 0.33))
        Line2.Visible = True
        ZweitesDateifensterToolStripMenuItem1.Checked = True
        AufgabenVorschauToolStripMenuItem.Checked = True
        SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_Breite", "0.5")
        ' Brings the menus and bars to the front in this order, so the last one, FavMenu, ends up
        ' on top of the others.
        MainMenu.BringToFront()
        DragDropMenu.BringToFront()
        SearchMenu.BringToFront()
        NavContainer.BringToFront()
        ViewMenu.BringToFront()
        FavMenu.BringToFront()
        resizing(2)

        ' Runs only if the second pane was off when the method started: the pane is selected as
        ' "2", filled by EinlesenLokal, aligned, and then pane "1" is selected again.
        If restartMouse = 1 Then
            Form2.Fenster.Text = "2"
            EinlesenLokal()
            Form2.Fenster.Text = "2"
            DateifensterAusrichtenToolStripMenuItem_Click(Me, e)
            Form2.Fenster.Text = "1"
        End If

        ' Because the block above ends with Fenster.Text set to "1", ListView1 gets focus whenever
        ' that block ran.
        If form2.Fenster.Text = "2" Then
            ListView2.focus()
        Else
            ListView1.focus()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the window covering the screen while it is maximized or in full-screen mode by
    ''' comparing a text signature of the screen and working-area sizes with the one seen last.
    ''' </summary>
    Private Sub Timer30_Tick(sender As Object, e As EventArgs) Handles Timer30.Tick
        On Error Resume Next
        If isMaximized = 1 Or GanzerBildschirmToolStripMenuItem.Checked Then
            ' The first tick only records the signature, so nothing is resized until a later tick
            ' sees a different value.
            If oldScreenBounds = "" Then
                ' The four numbers are joined without separators; bounds 1920x1080 and a working
                ' area of 1920x1040 give "1920108019201040".
                oldScreenBounds = My.Computer.Screen.Bounds.Width.ToString + My.Computer.Screen.Bounds.Height.ToString + My.Computer.Screen.WorkingArea.Width.ToString + My.Computer.Screen.WorkingArea.Height.ToString
            End If
            If oldScreenBounds <> My.Computer.Screen.Bounds.Width.ToString + My.Computer.Screen.Bounds.Height.ToString + My.Computer.Screen.WorkingArea.Width.ToString + My.Computer.Screen.WorkingArea.Height.ToString Then
                ' The default 1 keeps the window inside the working area; a stored 0 fills the
                ' full screen bounds from 0,0 instead.
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Taskbar_Cover", 1) = 1 Then
                    Me.Left = My.Computer.Screen.WorkingArea.Left
                    Me.Width = My.Computer.Screen.WorkingArea.Width
                    Me.Top = My.Computer.Screen.WorkingArea.Top
                    Me.Height = My.Computer.Screen.WorkingArea.Height
                Else
                    Me.Left = 0
                    Me.Width = My.Computer.Screen.Bounds.Width
                    Me.Top = 0
                    Me.Height = My.Computer.Screen.Bounds.Height
                End If
                ' The signature is updated only after a resize, so each change in screen size
                ' leads to exactly one refit.
                oldScreenBounds = My.Computer.Screen.Bounds.Width.ToString + My.Computer.Screen.Bounds.Height.ToString + My.Computer.Screen.WorkingArea.Width.ToString + My.Computer.Screen.WorkingArea.Height.ToString
            End If
        End If
    End Sub

    Private Sub Panel5_Paint(sender As Object, e As PaintEventArgs) Handles Panel5.Paint

    End Sub

    ''' <summary>
    ''' A click in either file pane closes the open menus and gives focus to that pane's list.
    ''' </summary>
    Private Sub Dateifenster1_MouseDown(sender As Object, e As MouseEventArgs) Handles Dateifenster1.MouseDown
        On Error Resume Next
        Call hideMenus()
        ListView1.Focus()
    End Sub

    Private Sub Dateifenster1_MouseMove(sender As Object, e As MouseEventArgs) Handles Dateifenster1.MouseMove
        On Error Resume Next
        ' While navOpenedByKey is 1, mouse movement over the pane leaves NavContainer open.
        If navOpenedByKey = 1 Then Exit Sub
        NavContainer.Visible = False
    End Sub

    Private Sub Dateifenster2_MouseDown(sender As Object, e As MouseEventArgs) Handles Dateifenster2.MouseDown
        On Error Resume Next
        Call hideMenus()
        ListView2.Focus()
    End Sub

    Private Sub Dateifenster2_MouseMove(sender As Object, e As MouseEventArgs) Handles Dateifenster2.MouseMove
        On Error Resume Next
        If navOpenedByKey = 1 Then Exit Sub
        NavContainer.Visible = False
    End Sub

    Private Sub ToolStripButton38_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton38.MouseDown
        On Error Resume Next
        ' Only the left button opens or closes the recent-locations drop-down.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call showVerlaufMenu()
        End If
    End Sub

    ''' <summary>
    ''' Toggles VerlaufMenu. Opening it sizes it to its text, places it under ToolStripButton38 and
    ''' fills up to 20 entries from form2.verlaufsListe, newest first. Closing it only hides it and
    ''' gives focus back to the active pane. leaveQuickview is 1 while either branch runs and is set
    ''' back to 0 at the end.
    ''' </summary>
    Public Sub showVerlaufMenu()
        On Error Resume Next
        leaveQuickview = 1
        If VerlaufMenu.Visible = True Then
            Dim holdFenster As String = form2.Fenster.Text
            VerlaufMenu.Visible = False
            If holdFenster = "2" Then
                ListView2.Focus()
            Else
                ListView1.Focus()
            End If
            leaveQuickview = 0
        Else
            Dim holdFenster As String = form2.Fenster.Text
            ' hideMenus runs before the menu is built; the saved pane selection is written back
            ' right after it.
            Call hideMenus()

            form2.Fenster.Text = holdFenster
            Dim verlaufCount As Integer = 0
            Dim computedWidth As Integer = 0
            ' The width is found by setting form2.verlaufWidthMeasure's text and reading its
            ' Width, using ToolStripButton39's font so the measure matches how the entries look in
            ' the menu.
            form2.verlaufWidthMeasure.Font = ToolStripButton39.Font
            ' Walks from the last item backward and stops after 20, the same entries that are
            ' shown below, so older entries do not widen the menu.
            For i = form2.verlaufsListe.Items.Count - 1 To 0 Step -1
                form2.verlaufWidthMeasure.Text = form2.verlaufsListe.Items.Item(i).ToString
                If form2.verlaufWidthMeasure.Width > computedWidth Then computedWidth = form2.verlaufWidthMeasure.Width
                verlaufCount = verlaufCount + 1
                If verlaufCount >= 20 Then Exit For
            Next
            form2.verlaufWidthMeasure.Text = ToolStripButton39.Text
            ' The clear button's text also counts; with entries 180 and 240 pixels wide and button
            ' text of 120, computedWidth is 240 and the menu is 250 wide.
            If form2.verlaufWidthMeasure.Width > computedWidth Then computedWidth = form2.verlaufWidthMeasure.Width
            VerlaufMenu.Width = computedWidth + 10
            If GanzerBildschirmToolStripMenuItem.Checked Or isMaximized = 1 Then
                ' Adds up the widths and margins of the toolbar items up to and including
                ' ToolStripButton38 and subtracts the menu width, so the menu's right edge lines
                ' up with the right edge of that button. This branch leaves out Mover_L.Width,
                ' which the other branch adds.
                VerlaufMenu.Left = posOrg.Left + ToolStripButton14.Width + ToolStripButton2.Width + ToolStripButton15.Width + ToolStripButton1.Margin.Left + ToolStripButton1.Width + ToolStripButton20.Width + ToolStripButton3.Width + ToolStripButton32.Margin.Left + ToolStripButton43.Margin.Left + ToolStripButton44.Margin.Left + ToolStripButton43.Width + ToolStripButton44.Width + ToolStripButton32.Width + ToolStripButton33.Width + ToolStripLabel1.Width + ToolStripTextBox1.Margin.Left + ToolStripTextBox1.Width + ToolStripTextBox1.Margin.Right + ToolStripButton38.Margin.Left + ToolStripButton38.Width + ToolStripButton38.Margin.Right - VerlaufMenu.Width + ToolStripButton15.Margin.Right + ToolStripButton33.Margin.Right + ToolStripButton44.Margin.Right + ToolStripSeparator1.Width + ToolStripSeparator2.Width + ToolStripSeparator3.Width
            Else
                VerlaufMenu.Left = posOrg.Left + ToolStripButton14.Width + ToolStripButton2.Width + ToolStripButton15.Width + ToolStripButton1.Margin.Left + ToolStripButton1.Width + ToolStripButton20.Width + ToolStripButton3.Width + ToolStripButton32.Margin.Left + ToolStripButton43.Margin.Left + ToolStripButton44.Margin.Left + ToolStripButton43.Width + ToolStripButton44.Width + ToolStripButton32.Width + ToolStripButton33.Width + ToolStripLabel1.Width + ToolStripTextBox1.Margin.Left + ToolStripTextBox1.Width + ToolStripTextBox1.Margin.Right + ToolStripButton38.Margin.Left + ToolStripButton38.Width + ToolStripButton38.Margin.Right + Mover_L.Width - VerlaufMenu.Width + ToolStripButton15.Margin.Right + ToolStripButton33.Margin.Right + ToolStripButton44.Margin.Right + ToolStripSeparator1.Width + ToolStripSeparator2.Width + ToolStripSeparator3.Width
            End If
            ' When the main menu is always shown and the window is not full screen, MenuStrip1's
            ' height is added so the menu sits below it.
            If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 And Not GanzerBildschirmToolStripMenuItem.Checked Then
                VerlaufMenu.Top = Header.Height + MenuStrip1.Height + Nav.Height
            Else
                ' Otherwise a small DPI-dependent amount is subtracted; a form2.dpiMeasure height
                ' of 150 gives Fix(1.5) = 1 pixel.
                VerlaufMenu.Top = Header.Height + Nav.Height - Fix(form2.dpiMeasure.Height / 100)
            End If
            ' Full-screen mode overrides both cases above and starts the menu directly under Nav.
            If GanzerBildschirmToolStripMenuItem.Checked Then
                VerlaufMenu.Top = Nav.Height
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 0 Then
                ' Without the permanent menu, the menu shifts right by half of
                ' form2.toolstripLeft's width; for a width of 41 that is Fix(20.5) = 20.
                VerlaufMenu.Left = VerlaufMenu.Left + Fix(form2.toolstripLeft.Width * 0.5)
            End If
            If isMaximized = 1 Or GanzerBildschirmToolStripMenuItem.Checked Then
                ' When maximized or full screen, Mover_T's height is taken off the top, after
                ' every other vertical step.
                VerlaufMenu.Top = VerlaufMenu.Top - Mover_T.Height
            End If
            ' All 20 slots are hidden first so slots left over from a longer earlier list do not
            ' stay visible.
            Verlauf0.Visible = False
            Verlauf1.Visible = False
            Verlauf2.Visible = False
            Verlauf3.Visible = False
            Verlauf4.Visible = False
            Verlauf5.Visible = False
            Verlauf6.Visible = False
            Verlauf7.Visible = False
            Verlauf8.Visible = False
            Verlauf9.Visible = False
            Verlauf10.Visible = False
            Verlauf11.Visible = False
            Verlauf12.Visible = False
            Verlauf13.Visible = False
            Verlauf14.Visible = False
            Verlauf15.Visible = False
            Verlauf16.Visible = False
            Verlauf17.Visible = False
            Verlauf18.Visible = False
            Verlauf19.Visible = False
            verlaufCount = 0
            ' The newest entry, the last item of the list, goes to Verlauf0; with items A, B, C,
            ' Verlauf0 shows C, Verlauf1 shows B and Verlauf2 shows A.
            For i = form2.verlaufsListe.Items.Count - 1 To 0 Step -1
                If verlaufCount = 0 Then
                    Verlauf0.Text = form2.verlaufsListe.Items.Item(i).ToString
                    Verlauf0.Visible = True
                End If
                If verlaufCount = 1 Then
                    Verlauf1.Text = form2.verlaufsListe.Items.Item(i).ToString
                    Verlauf1.Visible = True
                End If
                If verlaufCount = 2 Then
                    Verlauf2.Text = form2.verlaufsListe.Items.Item(i).ToString
                    Verlauf2.Visible = True
                End If
                If verlaufCount = 3 Then
                    Verlauf3.Text = form2.verlaufsListe.Items.Item(i).ToString
                    Verlauf3.Visible = True
                End If
                If verlaufCount = 4 Then
                    Verlauf4.Text = form2.verlaufsListe.Items.Item(i).ToString
                    Verlauf4.Visible = True
                End If
                If verlaufCount = 5 Then
                    Verlauf5.Text = form2.verlaufsListe.Items.Item(i).ToString
                    Verlauf5.Visible = True
                End If
                If verlaufCount = 6 Then
                    Verlauf6.Text = form2.verlaufsListe.Items.Item(i).ToString
                    Verlauf6.Visible = True
                End If
                If verlaufCount = 7 Then
                    Verlauf7.Text = form2.verlaufsListe.Items.Item(i).ToString
                    Verlauf7.Visible = True
                End If
                If verlaufCount = 8 Then
                    Verlauf8.Text = form2.verlaufsListe.Items.Item(i).ToString
                    Verlauf8.Visible = True
                End If
                If verlaufCount = 9 Then
                    Verlauf9.Text = form2.verlaufsListe.Items.Item(i).ToString
                    Verlauf9.Visible = True
                End If
                If verlaufCount = 10 Then
                    Verlauf10.Text = form2.verlaufsListe.Items.Item(i).ToString
                    Verlauf10.Visible = True
                End If
                If verlaufCount = 11 Then
                    Verlauf11.Text = form2.verlaufsListe.Items.Item(i).ToString
                    Verlauf11.Visible = True
                End If
                If verlaufCount = 12 Then
                    Verlauf12.Text = form2.verlaufsListe.Items.Item(i).ToString
                    Verlauf12.Visible = True
                End If
                If verlaufCount = 13 Then
                    Verlauf13.Text = form2.verlaufsListe.Items.Item(i).ToString
                    Verlauf13.Visible = True
                End If
                If verlaufCount = 14 Then
                    Verlauf14.Text = form2.verlaufsListe.Items.Item(i).ToString
                    Verlauf14.Visible = True
                End If
                If verlaufCount = 15 Then
                    Verlauf15.Text = form2.verlaufsListe.Items.Item(i).ToString
                    Verlauf15.Visible = True
                End If
                If verlaufCount = 16 Then
                    Verlauf16.Text = form2.verlaufsListe.Items.Item(i).ToString
                    Verlauf16.Visible = True
                End If
                If verlaufCount = 17 Then
                    Verlauf17.Text = form2.verlaufsListe.Items.Item(i).ToString
                    Verlauf17.Visible = True
                End If
                If verlaufCount = 18 Then
                    Verlauf18.Text = form2.verlaufsListe.Items.Item(i).ToString
                    Verlauf18.Visible = True
                End If
                If verlaufCount = 19 Then
                    Verlauf19.Text = form2.verlaufsListe.Items.Item(i).ToString
                    Verlauf19.Visible = True
                End If
                verlaufCount = verlaufCount + 1
                ' Stops after 20 entries, which matches the number of Verlauf slots; an empty list
                ' leaves verlaufCount at 0.
                If verlaufCount >= 20 Then Exit For
            Next
            ' With no entries, the clear button is disabled and its top margin drops from 12 to 1,
            ' so the empty menu shrinks.
            If verlaufCount > 0 Then
                ToolStripButton39.Margin = New System.Windows.Forms.Padding(0, 12, 0, 12)
                ToolStripButton39.Enabled = True
            Else
                ToolStripButton39.Margin = New System.Windows.Forms.Padding(0, 1, 0, 12)
                ToolStripButton39.Enabled = False
            End If
            ' The menu's height follows ToolStrip6's height after the entries are shown or hidden,
            ' minus the clear button's bottom margin.
            VerlaufMenu.Height = ToolStrip6.Height - ToolStripButton39.Margin.Bottom
            VerlaufMenu.Height = ToolStrip6.Height - ToolStripButton39.Margin.Bottom
            VerlaufMenu.Visible = True

            ' Focus goes to the active pane and then to ToolStrip6, so the drop-down holds focus
            ' when the method ends.
            If holdFenster = "2" Then
                ListView2.Focus()
            Else
                ListView1.Focus()
            End If
            ToolStrip6.Focus()
            leaveQuickview = 0
        End If
    End Sub

    ''' <summary>
    ''' Runs once each time it is enabled: the timer turns itself off before calling EinlesenLokal.
    ''' </summary>
    Private Sub Timer31_Tick(sender As Object, e As EventArgs) Handles Timer31.Tick
        On Error Resume Next
        Timer31.Enabled = False
        EinlesenLokal()
    End Sub

    ''' <summary>
    ''' Every VerlaufN click passes that slot's current text to openVerlauf.
    ''' </summary>
    Private Sub Verlauf0_Click(sender As Object, e As EventArgs) Handles Verlauf0.Click
        On Error Resume Next
        Call openVerlauf(Verlauf0.Text)
    End Sub

    ''' <summary>
    ''' Opens a location from the recent list in the active pane: p goes into form2.Location_b for
    ''' pane "2", otherwise into form2.Location, and then EinlesenLokal is called.
    ''' </summary>
    Public Sub openVerlauf(p As String)
        On Error Resume Next
        Dim holdFenster As String = form2.Fenster.Text
        Call hideMenus()
        ' The pane chosen before hideMenus decides which location box gets p.
        form2.Fenster.Text = holdFenster
        If form2.Fenster.Text = "2" Then
            form2.Location_b.Text = p
        Else
            form2.Location.Text = p
        End If
        Call EinlesenLokal()
    End Sub

    Private Sub ToolStripButton39_Click(sender As Object, e As EventArgs) Handles ToolStripButton39.Click
        On Error Resume Next
        ' Clears the whole list in form2.verlaufsListe, including any older entries beyond the 20
        ' shown, and then closes the menus.
        form2.verlaufsListe.Items.Clear()
        Dim holdFenster As String = form2.Fenster.Text
        Call hideMenus()
        form2.Fenster.Text = holdFenster
    End Sub

    ''' <summary>
    ''' Same as Verlauf0_Click for slot 1; slots 2 to 19 below follow the same pattern.
    ''' </summary>
    Private Sub Verlauf1_Click(sender As Object, e As EventArgs) Handles Verlauf1.Click
        On Error Resume Next
        Call openVerlauf(Verlauf1.Text)
    End Sub

    Private Sub Verlauf10_Click(sender As Object, e As EventArgs) Handles Verlauf10.Click
        On Error Resume Next
        Call openVerlauf(Verlauf10.Text)
    End Sub

    Private Sub Verlauf11_Click(sender As Object, e As EventArgs) Handles Verlauf11.Click
        On Error Resume Next
        Call openVerlauf(Verlauf11.Text)
    End Sub

    Private Sub Verlauf12_Click(sender As Object, e As EventArgs) Handles Verlauf12.Click
        On Error Resume Next
        Call openVerlauf(Verlauf12.Text)
    End Sub

    Private Sub Verlauf13_Click(sender As Object, e As EventArgs) Handles Verlauf13.Click
        On Error Resume Next
        Call openVerlauf(Verlauf13.Text)
    End Sub

    Private Sub Verlauf14_Click(sender As Object, e As EventArgs) Handles Verlauf14.Click
        On Error Resume Next
        Call openVerlauf(Verlauf14.Text)
    End Sub

    Private Sub Verlauf15_Click(sender As Object, e As EventArgs) Handles Verlauf15.Click
        On Error Resume Next
        Call openVerlauf(Verlauf15.Text)
    End Sub

    Private Sub Verlauf16_Click(sender As Object, e As EventArgs) Handles Verlauf16.Click
        On Error Resume Next
        Call openVerlauf(Verlauf16.Text)
    End Sub

    Private Sub Verlauf17_Click(sender As Object, e As EventArgs) Handles Verlauf17.Click
        On Error Resume Next
        Call openVerlauf(Verlauf17.Text)
    End Sub

    Private Sub Verlauf18_Click(sender As Object, e As EventArgs) Handles Verlauf18.Click
        On Error Resume Next
        Call openVerlauf(Verlauf18.Text)
    End Sub

    Private Sub Verlauf19_Click(sender As Object, e As EventArgs) Handles Verlauf19.Click
        On Error Resume Next
        Call openVerlauf(Verlauf19.Text)
    End Sub

    Private Sub Verlauf2_Click(sender As Object, e As EventArgs) Handles Verlauf2.Click
        On Error Resume Next
        Call openVerlauf(Verlauf2.Text)
    End Sub

    Private Sub Verlauf3_Click(sender As Object, e As EventArgs) Handles Verlauf3.Click
        On Error Resume Next
        Call openVerlauf(Verlauf3.Text)
    End Sub

    Private Sub Verlauf4_Click(sender As Object, e As EventArgs) Handles Verlauf4.Click
        On Error Resume Next
        Call openVerlauf(Verlauf4.Text)
    End Sub

    Private Sub Verlauf5_Click(sender As Object, e As EventArgs) Handles Verlauf5.Click
        On Error Resume Next
        Call openVerlauf(Verlauf5.Text)
    End Sub

    Private Sub Verlauf6_Click(sender As Object, e As EventArgs) Handles Verlauf6.Click
        On Error Resume Next
        Call openVerlauf(Verlauf6.Text)
    End Sub

    Private Sub Verlauf7_Click(sender As Object, e As EventArgs) Handles Verlauf7.Click
        On Error Resume Next
        Call openVerlauf(Verlauf7.Text)
    End Sub

    Private Sub Verlauf8_Click(sender As Object, e As EventArgs) Handles Verlauf8.Click
        On Error Resume Next
        Call openVerlauf(Verlauf8.Text)
    End Sub

    Private Sub Verlauf9_Click(sender As Object, e As EventArgs) Handles Verlauf9.Click
        On Error Resume Next
        Call openVerlauf(Verlauf9.Text)
    End Sub

    ''' <summary>
    ''' The main menu entry uses the same toggle as the toolbar button.
    ''' </summary>
    Private Sub VerlaufToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerlaufToolStripMenuItem.Click
        On Error Resume Next
        Call showVerlaufMenu()
    End Sub

    Private Sub LesezeichenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LesezeichenToolStripMenuItem.Click
        On Error Resume Next
        Call showFavMenu()
    End Sub

    ''' <summary>
    ''' Before the drop-down opens: keeps the main bar shown, sets leaveQuickview while closing the
    ''' other menus, and puts back focus and pane selection. This handler also chooses which of two
    ''' items to show.
    ''' </summary>
    Private Sub DateiToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles DateiToolStripMenuItem.DropDownOpening
        On Error Resume Next
        dontHideMainBarNow = 1
        leaveQuickview = 1
        Dim holdFenster As String = form2.Fenster.Text
        Call hideMenus()
        ' With File_Advanced_Options set to 1, HerunterfahrenToolStripMenuItem is shown in place
        ' of BildschirmAufStandbySchaltenToolStripMenuItem; otherwise the reverse.
        If GetSetting("Operation Center x64 Platform", "Settings", "File_Advanced_Options", 0) = 1 Then
            BildschirmAufStandbySchaltenToolStripMenuItem.Visible = False
            HerunterfahrenToolStripMenuItem.Visible = True
        Else
            HerunterfahrenToolStripMenuItem.Visible = False
            BildschirmAufStandbySchaltenToolStripMenuItem.Visible = True
        End If

        ' Focus is chosen from the saved value, before Fenster.Text is written back on the next
        ' step.
        If holdFenster = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        form2.Fenster.Text = holdFenster
        leaveQuickview = 0
    End Sub

    ''' <summary>
    ''' Follows the same steps as DateiToolStripMenuItem_DropDownOpening, without changing which
    ''' items are visible.
    ''' </summary>
    Private Sub ExtrasToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles ExtrasToolStripMenuItem.DropDownOpening
        On Error Resume Next
        dontHideMainBarNow = 1
        leaveQuickview = 1
        Dim holdFenster As String = form2.Fenster.Text
        Call hideMenus()
        If holdFenster = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        form2.Fenster.Text = holdFenster
        leaveQuickview = 0
    End Sub

    ''' <summary>
    ''' Same steps as the handler above for this drop-down.
    ''' </summary>
    Private Sub LaufwerkToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles LaufwerkToolStripMenuItem.DropDownOpening
        On Error Resume Next
        dontHideMainBarNow = 1
        leaveQuickview = 1
        Dim holdFenster As String = form2.Fenster.Text
        Call hideMenus()
        If holdFenster = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        form2.Fenster.Text = holdFenster
        leaveQuickview = 0
    End Sub

    ''' <summary>
    ''' Same steps as the handler above for this drop-down.
    ''' </summary>
    Private Sub FotosToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles FotosToolStripMenuItem.DropDownOpening
        On Error Resume Next
        dontHideMainBarNow = 1
        leaveQuickview = 1
        Dim holdFenster As String = form2.Fenster.Text
        Call hideMenus()
        If holdFenster = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        form2.Fenster.Text = holdFenster
        leaveQuickview = 0
    End Sub

    ''' <summary>
    ''' Same steps as the handler above for this drop-down.
    ''' </summary>
    Private Sub AssistentenToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles AssistentenToolStripMenuItem.DropDownOpening
        On Error Resume Next
        dontHideMainBarNow = 1
        leaveQuickview = 1
        Dim holdFenster As String = form2.Fenster.Text
        Call hideMenus()
        If holdFenster = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        form2.Fenster.Text = holdFenster
        leaveQuickview = 0
    End Sub

    ''' <summary>
    ''' Same steps as the handler above for this drop-down.
    ''' </summary>
    Private Sub ToolStripMenuItem2_DropDownOpening(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.DropDownOpening
        On Error Resume Next
        dontHideMainBarNow = 1
        leaveQuickview = 1
        Dim holdFenster As String = form2.Fenster.Text
        Call hideMenus()
        If holdFenster = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        form2.Fenster.Text = holdFenster
        leaveQuickview = 0
    End Sub

    Private Sub InZIPArchivPackenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles InZIPArchivPackenToolStripMenuItem1.Click
        On Error Resume Next
        ' A second menu entry that forwards to the existing handler, so both entries act the same.
        Call InZIPArchivPackenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub FreischaltcodeeingebenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FreischaltcodeeingebenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Form36.initForm()
        ' ShowDialog is modal: this handler does not return until Form36 is closed.
        Form36.ShowDialog()
    End Sub

    Private Sub USBLink_MouseDown(sender As Object, e As MouseEventArgs) Handles USBLink.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The pane named by navContainerFenster becomes the active pane and gets focus before
            ' anything else happens.
            If navContainerFenster = 2 Then
                form2.Fenster.Text = "2"
                ListView2.Focus()
            Else
                form2.Fenster.Text = "1"
                ListView1.Focus()
            End If
            checkHideMenu()
            ' Use_Internal_USB defaults to 1, so the built-in handler is used unless the setting
            ' is 0.
            If GetSetting("Operation Center x64 Platform", "Settings", "Use_Internal_USB", 1) = 1 Then
                ' The notice label is shown only the first time; saving "1" makes later clicks
                ' skip it.
                If GetSetting("Operation Center x64 Platform", "Settings", "Use_Internal_USB_Notice", 0) = 0 Then
                    Form32.Label4.Visible = True
                    SaveSetting("Operation Center x64 Platform", "Settings", "Use_Internal_USB_Notice", "1")
                End If
                Call DateienVonUSBGerätHerunterladenToolStripMenuItem_Click(Me, e)
            Else
                ' With the setting off, explorer.exe is started with a fixed argument in a normal,
                ' focused window.
                Shell("explorer.exe ::{20d04fe0-3aea-1069-a2d8-08002b30309d}", AppWinStyle.NormalFocus)
            End If
        End If
    End Sub

End Class
