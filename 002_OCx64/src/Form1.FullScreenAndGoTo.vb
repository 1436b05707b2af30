' Handles the main window's full-screen toggle and a set of menu and toolbar actions for the two
' file panels: aligning their sizes, swapping their contents, jumping to the parent, root, desktop
' or documents folder, moving, re-reading, closing and opening the options dialog. Window bounds
' and layout choices are kept with GetSetting and SaveSetting under the "Operation Center x64
' Platform" Settings section, so leaving full screen restores the bounds that entering it saved.
' The active panel is chosen by the text of Form2.Fenster ("2" for the second panel, anything else
' for the first), and its folder is held in Form2.Location or Form2.Location_b before
' EinlesenLokal reads it. Every method uses On Error Resume Next, so a failing step is skipped and
' the rest still runs, and most handlers call checkHideMenu first.
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Fullscreen Toggle "
    ''' <summary>
    ''' Toggles full screen, using the checked state of GanzerBildschirmToolStripMenuItem as the
    ''' current mode: checked means full screen is on and this call leaves it, unchecked means this
    ''' call enters it. goingFull stays 1 for the whole switch and is set back to 0 only at the end,
    ''' just before showColorGradientAgain.
    ''' </summary>
    Sub vollbildModus()
        On Error Resume Next

        goingFull = 1

        Panel27.BackgroundImage = Nothing
        checkHideMenu()
        MainMenu.Visible = False
        ViewMenu.Visible = False
        SearchMenu.Visible = False

        ' Leaving full screen: restore either the whole working area or the saved window bounds,
        ' then bring back the header, menus, Tastenbelegung and the resize borders.
        If GanzerBildschirmToolStripMenuItem.Checked Then
            GanzerBildschirmToolStripMenuItem.Checked = False


            windowPanel.Visible = False
            Panel4.Refresh()
            Timer13.Enabled = False
            Timer14.Enabled = False
            ' Window_maximized = 1 means the window filled the working area before full screen;
            ' isMaximized records this so the next entry into full screen knows whether to save
            ' bounds.
            If GetSetting("Operation Center x64 Platform", "Settings", "Window_maximized", "0") = 1 Then
                isMaximized = 1

                Me.Left = My.Computer.Screen.WorkingArea.Left
                Me.Width = My.Computer.Screen.WorkingArea.Width
                Me.Top = My.Computer.Screen.WorkingArea.Top
                Me.Height = My.Computer.Screen.WorkingArea.Height

            Else


                isMaximized = 0

                Dim xMax As Integer = My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width
                Dim yMax As Integer = My.Computer.Screen.WorkingArea.Top + My.Computer.Screen.WorkingArea.Height

                ' The stored left and top are absolute positions. The defaults add 0.5% of the far
                ' edge to the working-area left and top, and width and height are reduced by 1%. Example: a
                ' 1920x1040 working area at 0,0 gives left 9.6, top 5.2 and width 1900.8.
                ' Assigning these to the Integer bounds rounds them, so 1900.8 becomes 1901.
                Dim setL As Double = GetSetting("Operation Center x64 Platform", "Settings", "Window_left", (My.Computer.Screen.WorkingArea.Left + (xMax * 0.005)))
                Dim setT As Double = GetSetting("Operation Center x64 Platform", "Settings", "Window_top", (My.Computer.Screen.WorkingArea.Top + (yMax * 0.005)))

                Dim setW = GetSetting("Operation Center x64 Platform", "Settings", "Window_width", (My.Computer.Screen.WorkingArea.Width - (xMax * 0.01)))
                Dim setH = GetSetting("Operation Center x64 Platform", "Settings", "Window_height", (My.Computer.Screen.WorkingArea.Height - (yMax * 0.01)))

                Me.Left = setL
                Me.Top = setT
                Me.Width = setW
                Me.Height = setH
            End If

            ' With Show_Menu_always, MenuStrip0 is shown and sent back in z-order together with
            ' Header and Mover_T; the width is read before and written back after, so showing the
            ' strip leaves the window width as it was.
            If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", "0") = 1 Then
                Dim tmpw = Me.Width
                MenuStrip0.Visible = True
                MenuStrip0.SendToBack()
                Header.SendToBack()
                Mover_T.SendToBack()
                Me.Width = tmpw
            End If

            Header.Visible = True
            MenuStrip1.Enabled = True
            If GetSetting("Operation Center x64 Platform", "Settings", "Show_Keys", "1") = "1" Then Tastenbelegung.Visible = True : spacerBottom.Visible = False
            ToolStripButton13.Visible = False
            Timer13.Enabled = False
            Timer14.Enabled = False
            Nav.Height = Form2.toolBarSizeNorm.Height
            Panel4.Top = Form2.toolBarSizeNorm_Panel.Top
            FullScreenHeader.Visible = False
            monitorOffField.Visible = False
            ' A maximized window gets no movable border: the top decoration and all four Mover
            ' panels are hidden. Otherwise all four movers are shown and sent to the back, so
            ' docking places them at the outer edges.
            If GetSetting("Operation Center x64 Platform", "Settings", "Window_maximized", "0") = 1 Then
                dekorPanelTop.Visible = False
                Mover_T.Visible = False
                Mover_R.Visible = False
                Mover_B.Visible = False
                Mover_L.Visible = False

                If isMaximized = 0 Then
                    dekorBottom.Visible = False
                End If
            Else
                dekorPanelTop.Visible = True
                Mover_T.Visible = True
                Mover_R.Visible = True

                dekorBottom.Visible = False

                Mover_B.Visible = True
                Mover_L.Visible = True
                Mover_T.SendToBack()
                Mover_B.SendToBack()
                Mover_L.SendToBack()
                Mover_R.SendToBack()
            End If
            ' spacerBottom is shown exactly when Tastenbelegung is hidden, so one of the two
            ' always occupies the bottom of the window.
            If Tastenbelegung.Visible Then spacerBottom.Visible = False Else spacerBottom.Visible = True

            ' The search box width is the Header width minus rightContainer and the summed widths
            ' and margins of the toolbar items to its left, starting at posOrg.Left, with a floor
            ' of 200 pixels. Example: Header 1400, rightContainer 300 and items totalling 700 give
            ' 400; items totalling 1000 would give -100, which is raised to 200.
            Dim navWidth = Header.Width - rightContainer.Width - (posOrg.Left + ToolStripButton14.Width + ToolStripButton2.Width + ToolStripButton15.Width + ToolStripButton1.Margin.Left + ToolStripButton1.Width + ToolStripButton20.Width + ToolStripButton3.Width + ToolStripButton32.Margin.Left + ToolStripButton43.Margin.Left + ToolStripButton44.Margin.Left + ToolStripButton43.Width + ToolStripButton44.Width + ToolStripButton32.Width + ToolStripButton33.Width + ToolStripLabel1.Width + ToolStripTextBox1.Margin.Left + ToolStripTextBox1.Margin.Right + ToolStripButton38.Margin.Left + ToolStripButton38.Width + ToolStripButton38.Margin.Right + ToolStripButton38.Margin.Left + ToolStripButton38.Width + ToolStripButton38.Margin.Right + ToolStripButton21.Margin.Left + ToolStripButton21.Width)
            If navWidth < 200 Then navWidth = 200


            ' Without the task preview, or in Layout 1, the width is taken from the form width
            ' instead, reserving one and a half year-label widths. tmp keeps Jahreszahl.Width when
            ' the year is shown and switches to Form2.Jahreszahl_measure.Width when showYear is 0.
            ' Example: a measure width of 80 with the year hidden deducts Fix(40) + 80 = 120.
            If AufgabenVorschauToolStripMenuItem.Checked = False Or GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then

                Dim tmp As Int32 = Jahreszahl.Width
                If showBattStatus = 1 And showYear = 0 Then tmp = Form2.Jahreszahl_measure.Width
                If showBattStatus = 0 And showYear = 0 Then tmp = Form2.Jahreszahl_measure.Width

                navWidth = Me.Width - Fix(Form2.Jahreszahl_measure.Width * 0.5) - tmp - (posOrg.Left + ToolStripButton14.Width + ToolStripButton2.Width + ToolStripButton15.Width + ToolStripButton1.Margin.Left + ToolStripButton1.Width + ToolStripButton20.Width + ToolStripButton3.Width + ToolStripButton32.Margin.Left + ToolStripButton43.Margin.Left + ToolStripButton44.Margin.Left + ToolStripButton43.Width + ToolStripButton44.Width + ToolStripButton32.Width + ToolStripButton33.Width + ToolStripLabel1.Width + ToolStripTextBox1.Margin.Left + ToolStripTextBox1.Margin.Right + ToolStripButton38.Margin.Left + ToolStripButton38.Width + ToolStripButton38.Margin.Right + ToolStripButton38.Margin.Left + ToolStripButton38.Width + ToolStripButton38.Margin.Right + ToolStripButton21.Margin.Left + ToolStripButton21.Width)
                If navWidth < 200 Then navWidth = 200
                ToolStripTextBox1.Width = navWidth
                monitorOffField.Left = Nav.Width - monitorOffField.Width

            End If
            ' Applied outside the If as well, so the box gets navWidth whichever formula produced
            ' it.
            ToolStripTextBox1.Width = navWidth

            If GetSetting("Operation Center x64 Platform", "Settings", "Show_Year", "0") = 1 Or GetSetting("Operation Center x64 Platform", "Settings", "Show_Batt_Status", "0") = 1 Then
                Jahreszahl.Visible = True
            End If
            resizing(1)

        Else


            ' Entering full screen: the current bounds are saved only for a non-maximized window,
            ' so a maximized window never overwrites the stored normal bounds that are used when
            ' leaving.
            If isMaximized = 0 Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_left", Me.Left)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_top", Me.Top)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_width", Me.Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_height", Me.Height)
            End If
            Jahreszahl.Visible = False
            Panel4.Refresh()

            GanzerBildschirmToolStripMenuItem.Checked = True
            ' Full_Screen_Show_Nav_Always defaults to 1. When it is 0, the Nav bar collapses in
            ' full screen: height 1 here, then 0 further down with Timer13 and Timer14 stopped.
            ' Otherwise Nav takes the large toolbar height from Form2.
            If GetSetting("Operation Center x64 Platform", "Settings", "Full_Screen_Show_Nav_Always", 1) = 0 Then Nav.Height = 1

            monitorOffField.Visible = True
            Header.Visible = False
            MenuStrip0.Visible = False
            MenuStrip1.Enabled = False
            Mover_T.Visible = False
            Mover_R.Visible = False
            Mover_B.Visible = False
            Nav.Refresh()
            FullScreenHeader.Visible = True
            FullScreenHeader.SendToBack()
            Line1.Refresh()
            spacerBottom.Visible = True
            spacerBottom.SendToBack()

            dekorBottom.Visible = True
            dekorBottom.SendToBack()

            Mover_L.Visible = False
            Tastenbelegung.Visible = False
            windowPanel.Visible = True
            ' isMaximized holds what the last exit read; writing it back keeps a maximized window
            ' maximized on the next exit.
            If isMaximized = 1 Then SaveSetting("Operation Center x64 Platform", "Settings", "Window_maximized", 1)

            ToolStripButton13.Visible = True

            If GetSetting("Operation Center x64 Platform", "Settings", "Full_Screen_Show_Nav_Always", 1) = 0 Then
                Timer13.Enabled = False
                Timer14.Enabled = False
                Nav.Height = 0
            Else
                Nav.Height = Form2.toolBarSizeLarge.Height
                Panel4.Top = Form2.toolBarSizeLarge_Panel.Top
            End If
            ' The state is forced to Normal so the bounds set below take effect and cover the
            ' screen.
            Me.WindowState = FormWindowState.Normal

            ' No_Taskbar_Cover (default 1) fills only the working area and leaves the taskbar
            ' visible; 0 uses the full screen bounds from 0,0. resizing(1) runs after the width
            ' when the panels sit side by side, and after the height when Dateifenster2 is docked
            ' at the bottom, so it follows the dimension along which the two panels are split.
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Taskbar_Cover", 1) = 1 Then
                Me.Left = My.Computer.Screen.WorkingArea.Left
                Me.Width = My.Computer.Screen.WorkingArea.Width
                If Dateifenster2.Dock = DockStyle.Bottom Then
                Else

                    resizing(1)
                End If

                Me.Top = My.Computer.Screen.WorkingArea.Top
                Me.Height = My.Computer.Screen.WorkingArea.Height

                If Dateifenster2.Dock = DockStyle.Bottom Then
                    resizing(1)
                End If

            Else

                Me.Left = 0
                Me.Width = My.Computer.Screen.Bounds.Width
                If Dateifenster2.Dock = DockStyle.Bottom Then
                Else
                    resizing(1)
                End If


                Me.Top = 0
                Me.Height = My.Computer.Screen.Bounds.Height

                If Dateifenster2.Dock = DockStyle.Bottom Then
                    resizing(1)
                End If

            End If

            ' This is the same width rule as on exit, but based on Me.Width, which now equals the
            ' full-screen width. The preview-off branch always deducts
            ' Form2.Jahreszahl_measure.Width, since Jahreszahl was hidden above.
            Dim navWidth = Me.Width - rightContainer.Width - (posOrg.Left + ToolStripButton14.Width + ToolStripButton2.Width + ToolStripButton15.Width + ToolStripButton1.Margin.Left + ToolStripButton1.Width + ToolStripButton20.Width + ToolStripButton3.Width + ToolStripButton32.Margin.Left + ToolStripButton43.Margin.Left + ToolStripButton44.Margin.Left + ToolStripButton43.Width + ToolStripButton44.Width + ToolStripButton32.Width + ToolStripButton33.Width + ToolStripLabel1.Width + ToolStripTextBox1.Margin.Left + ToolStripTextBox1.Margin.Right + ToolStripButton38.Margin.Left + ToolStripButton38.Width + ToolStripButton38.Margin.Right + ToolStripButton38.Margin.Left + ToolStripButton38.Width + ToolStripButton38.Margin.Right + ToolStripButton21.Margin.Left + ToolStripButton21.Width)
            If navWidth < 200 Then navWidth = 200

            If AufgabenVorschauToolStripMenuItem.Checked = False Or GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
                navWidth = Me.Width - Fix(Form2.Jahreszahl_measure.Width * 0.5) - Form2.Jahreszahl_measure.Width - (posOrg.Left + ToolStripButton14.Width + ToolStripButton2.Width + ToolStripButton15.Width + ToolStripButton1.Margin.Left + ToolStripButton1.Width + ToolStripButton20.Width + ToolStripButton3.Width + ToolStripButton32.Margin.Left + ToolStripButton43.Margin.Left + ToolStripButton44.Margin.Left + ToolStripButton43.Width + ToolStripButton44.Width + ToolStripButton32.Width + ToolStripButton33.Width + ToolStripLabel1.Width + ToolStripTextBox1.Margin.Left + ToolStripTextBox1.Margin.Right + ToolStripButton38.Margin.Left + ToolStripButton38.Width + ToolStripButton38.Margin.Right + ToolStripButton38.Margin.Left + ToolStripButton38.Width + ToolStripButton38.Margin.Right + ToolStripButton38.Margin.Left + ToolStripButton38.Width + ToolStripButton38.Margin.Right + ToolStripButton21.Margin.Left + ToolStripButton21.Width)
                If navWidth < 200 Then navWidth = 200
                ToolStripTextBox1.Width = navWidth
                monitorOffField.Left = Nav.Width - monitorOffField.Width

            End If
            ToolStripTextBox1.Width = navWidth
        End If
        goingFull = 0
        showColorGradientAgain()


    End Sub
#End Region

#Region " New Registry Method - aligns files with half of available space "
    ''' <summary>
    ''' Splits the space equally between the two file panels and stores the ratio 0.5 in
    ''' Dateifenster_Breite; it acts only while ZweitesDateifensterToolStripMenuItem1 is checked.
    ''' </summary>
    Private Sub DateifensterAusrichtenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DateifensterAusrichtenToolStripMenuItem.Click
        On Error Resume Next

        If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
            checkHideMenu()


            ' When the stored ratio is already 0.5 and ListView2 is within 1% of ListView1's
            ' width, the panels count as aligned and nothing is done. Example: with ListView1 at
            ' 600, ListView2 widths strictly between 594 and 606 return at once.
            If GetSetting("Operation Center x64 Platform", "Settings", "Dateifenster_Breite", 0.5) = 0.5 Then
                If ListView2.Width > ListView1.Width * 0.99 And ListView2.Width < ListView1.Width * 1.01 Then Exit Sub

            End If

            Dim h1


            ' With the second panel docked at the bottom, the combined height is halved. Fix
            ' truncates, so a total of 401 gives 200 each and drops one pixel.
            If Dateifenster2.Dock = DockStyle.Bottom Then
                h1 = Fix((Dateifenster1.Height + Dateifenster2.Height) / 2)
                Dateifenster1.Height = h1
                Dateifenster2.Height = h1
            Else
                Dim leftBorder As Integer = 0


                ' With Left_Bar = 1, leftContainer takes width from Nav, so that width is left out
                ' of the split.
                If GetSetting("Operation Center x64 Platform", "Settings", "Left_Bar", 0) = 1 Then
                    leftBorder = leftContainer.Width
                End If


                ' With the task preview on, rightContainer and Panel3 also take width. Example:
                ' Nav 1200, no left bar, rightContainer 250 and Panel3 50 give Fix(900 / 2) = 450
                ' per panel; without the preview each panel would get 600.
                If AufgabenVorschauToolStripMenuItem.Checked = True Then
                    h1 = Fix((Nav.Width - rightContainer.Width - leftBorder - Panel3.Width) / 2)
                Else
                    h1 = Fix((Nav.Width - leftBorder) / 2)
                End If

                Dateifenster1.Width = h1
                Dateifenster2.Width = h1
            End If

            SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_Breite", 0.5)

            ' In Layout 1, controls are sent to the back in a fixed order so docking stacks them
            ' at the edges. Dateifenster2 gets extra bottom padding the height of Line10 while
            ' Line10 is shown, and the width read beforehand is written back afterwards. Other
            ' layouts call resizing(2) instead.
            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
                Dim tmPw = Me.Width
                Line1.SendToBack()
                Nav.SendToBack()
                showMenuBar.SendToBack()
                MenuStrip0.SendToBack()
                Header.SendToBack()
                Mover_T.SendToBack()

                If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 Then


                Else
                    MenuStrip0.Visible = False
                End If
                Dateifenster2.Padding = New Padding(Dateifenster1.Padding.Left, Dateifenster1.Padding.Top, Dateifenster1.Padding.Right, Dateifenster1.Padding.Bottom + Line10.Height)
                Line10.Visible = True
                Mover_L.SendToBack()
                Mover_R.SendToBack()
                Me.Width = tmPw

            Else

                resizing(2)

            End If

        End If


    End Sub
#End Region

#Region " Change Files in Panels "
    ''' <summary>
    ''' Swaps the folders of the two panels and carries each panel's item selection over to the
    ''' other panel by position; it acts only while ZweitesDateifensterToolStripMenuItem1 is
    ''' checked.
    ''' </summary>
    Private Sub DateifenstertauschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DateifenstertauschenToolStripMenuItem.Click
        On Error Resume Next
        If ZweitesDateifensterToolStripMenuItem1.Checked = True Then

            Me.Cursor = Cursors.WaitCursor
            checkHideMenu()

            Dim selFenster = Form2.Fenster.Text
            Dim selLocation = Form2.Location.Text
            Dim selLocationB = Form2.Location_b.Text

            ' Flag arrays indexed by item position, covering indices 0 to 99999; a 1 marks an item
            ' that was selected.
            Dim selectedSave0(99999)
            Dim selectedSave1(99999)

            ' The counts are taken before reloading, so the restore loops walk the old list sizes
            ' over the new lists. The selection carries over correctly only if each folder reads
            ' back in the same order.
            Dim selectedc0 = ListView1.Items.Count - 1
            Dim selectedc1 = ListView2.Items.Count - 1
            For i = 0 To ListView1.Items.Count - 1
                If ListView1.Items(i).Selected Then
                    selectedSave0(i) = 1
                End If
            Next
            For i = 0 To ListView2.Items.Count - 1
                If ListView2.Items(i).Selected Then
                    selectedSave1(i) = 1
                End If
            Next

            secPath0 = selLocationB
            secPath1 = selLocation

            ' The locations are exchanged, then panel 2 and panel 1 are read in turn, with
            ' Form2.Fenster set before each EinlesenLokal; Fenster ends as "1".
            Form2.Location.Text = selLocationB
            Form2.Location_b.Text = selLocation
            Form2.Fenster.Text = "2"
            EinlesenLokal()
            Form2.Fenster.Text = "1"
            EinlesenLokal()


            For i = 0 To selectedc0
                If selectedSave0(i) = 1 Then
                    ListView2.Items(i).Selected = True
                End If
            Next

            For i = 0 To selectedc1
                If selectedSave1(i) = 1 Then
                    ListView1.Items(i).Selected = True
                End If
            Next

            ' Focus follows the folder that was active: if it was in panel 2, it is now shown in
            ' ListView1, and the other way round.
            If selFenster = "2" Then
                ListView1.Focus()
            Else
                ListView2.Focus()
            End If


            Me.Cursor = Cursors.Arrow
        End If
    End Sub
#End Region

#Region " Up / Root / Desktop / Documents"
    Private Sub ÜbergeordneterOrdnerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÜbergeordneterOrdnerToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()

        Übergeordnet()
    End Sub
    Private Sub StammordnerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StammordnerToolStripMenuItem.Click
        On Error Resume Next

        checkHideMenu()
        Stammordner()
    End Sub
    Private Sub DesktopToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DesktopToolStripMenuItem.Click
        On Error Resume Next

        checkHideMenu()

        ' The active panel is chosen by Form2.Fenster. The desktop path gets a trailing backslash
        ' if it lacks one, so C:\Data\Desktop becomes C:\Data\Desktop\, before EinlesenLokal reads
        ' it.
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = My.Computer.FileSystem.SpecialDirectories.Desktop
            If Microsoft.VisualBasic.Right(Form2.Location_b.Text, 1) = "\" Then

            Else
                Form2.Location_b.Text = Form2.Location_b.Text & "\"

            End If

        Else
            Form2.Location.Text = My.Computer.FileSystem.SpecialDirectories.Desktop
            If Microsoft.VisualBasic.Right(Form2.Location.Text, 1) = "\" Then

            Else
                Form2.Location.Text = Form2.Location.Text & "\"

            End If

        End If

        EinlesenLokal()
    End Sub
    Private Sub NavCDrv0_Click(sender As Object, e As EventArgs) Handles NavCDrv0.Click
        On Error Resume Next
        ' Acts only when navOpenedByKey is 1; any other click does nothing.
        If navOpenedByKey = 1 Then NavCDrv0cl()
    End Sub
    Private Sub DokumenteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DokumenteToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()


        ' Works like the desktop handler, using the documents folder instead.
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            If Microsoft.VisualBasic.Right(Form2.Location_b.Text, 1) = "\" Then

            Else
                Form2.Location_b.Text = Form2.Location_b.Text & "\"

            End If

        Else
            Form2.Location.Text = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            If Microsoft.VisualBasic.Right(Form2.Location.Text, 1) = "\" Then

            Else
                Form2.Location.Text = Form2.Location.Text & "\"

            End If

        End If

        EinlesenLokal()
    End Sub
#End Region

#Region " Ende oder Auswurf von Datenträgern "
    Private Sub SchließenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SchließenToolStripMenuItem.Click
        On Error Resume Next

        checkHideMenu()
        Ende()

    End Sub

#End Region

#Region " Verschieben und Kopieren mit Klick / Drag in Toolbar "
    Private Sub ToolStripButton20_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton20.MouseDown
        On Error Resume Next

        ' Only a left-button press starts the move. Focus first goes to the list of the active
        ' panel chosen by Form2.Fenster, so that list holds focus when Verschieben runs.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim selFenster = Form2.Fenster.Text

            hideMenus()
            If selFenster = "2" Then
                ListView2.Focus()

            Else

                ListView1.Focus()

            End If
            Verschieben()
        End If
    End Sub
#End Region

#Region " Einlesen / Neu Einlesen "
    Private Sub NeuEinlesenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NeuEinlesenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        EinlesenLokal()
        Quickview("", 0)
    End Sub

#End Region

#Region " Einstellungen öffnen "
    Private Sub OptionenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OptionenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ' initForm runs before the dialog opens. ShowDialog is modal, so updateSomeSettings runs
        ' only after the options dialog has closed.
        Form25.initForm()
        Form25.ShowDialog()
        updateSomeSettings()
    End Sub

#End Region


End Class
