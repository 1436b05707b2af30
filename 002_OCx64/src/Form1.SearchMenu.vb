' Handles the main window's search menu, the hover colour of the strip that reveals the menu bar,
' and the View, Switch-to and update-check menus. Most handlers save Form2.Fenster.Text ("2" for
' the second file window, anything else for the first), call hideMenus, restore that text and
' refocus ListView2 or ListView1. This keeps keyboard focus on the active file list.
' leaveQuickview is set to 1 for the duration of those focus and visibility changes and reset to 0
' afterwards. The two search commands hide the menu first and then start OC-all-CPUs-Ext.exe with
' a search switch.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    Private Sub showMenuBar_MouseEnter(sender As Object, e As EventArgs) Handles showMenuBar.MouseEnter
        On Error Resume Next

        If MenuStrip0.Visible = True Then Exit Sub
        ' No highlight while the menu bar is already shown or full-screen mode is on.
        If GanzerBildschirmToolStripMenuItem.Checked = True Then Exit Sub

        ' GetSetting's default "Dunkelgrau" makes an unset design count as dark gray.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                ' No_Blue_Borders selects one of four fixed accent colours for the black design;
                ' an unset value defaults to 0.
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 3 Then
                    showMenuBar.BackColor = Color.FromArgb(64, 64, 64)
                End If
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then
                    showMenuBar.BackColor = Color.FromArgb(12, 61, 15)
                End If

                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
                    showMenuBar.BackColor = Color.FromArgb(56, 39, 5)
                End If
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then
                    showMenuBar.BackColor = Color.FromArgb(23, 36, 89)
                End If
            Else
                ' Lightens the base colour by 25%, e.g. R=64 becomes 80. A channel above 204 gives
                ' more than 255, so FromArgb raises an error; On Error Resume Next then skips the
                ' assignment and the colour stays unchanged.
                showMenuBar.BackColor = Color.FromArgb(CInt(Fix(Form2.backCol3.BackColor.R * 1.25)), CInt(Fix(Form2.backCol3.BackColor.G * 1.25)), CInt(Fix(Form2.backCol3.BackColor.B * 1.25)))
            End If

        Else
            ' Light designs darken instead, e.g. R=200 becomes 180.
            showMenuBar.BackColor = Color.FromArgb(CInt(Fix(Form2.backCol3.BackColor.R * 0.9)), CInt(Fix(Form2.backCol3.BackColor.G * 0.9)), CInt(Fix(Form2.backCol3.BackColor.B * 0.9)))
        End If
    End Sub

    Private Sub showMenuBar_MouseLeave(sender As Object, e As EventArgs) Handles showMenuBar.MouseLeave
        On Error Resume Next

        ' Restores the plain background that MouseEnter changed.
        showMenuBar.BackColor = Form2.backCol3.BackColor
    End Sub

    Private Sub ToolStripButton2_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton2.MouseDown
        On Error Resume Next

        ' Only the left button toggles the menu; other buttons do nothing.
        If e.Button = MouseButtons.Left Then
            showSearchMenu()
        End If

    End Sub

    ''' <summary>
    ''' Toggles the search menu: when hidden it is positioned under the toolbar and shown, otherwise
    ''' it is hidden, and in both cases focus returns to the active list.
    ''' </summary>
    Sub showSearchMenu()
        On Error Resume Next
        leaveQuickview = 1
        If Not SearchMenu.Visible = True Then
            ' hideMenus is followed by restoring this saved value, so the active-window marker
            ' survives it.
            Dim tempstr As String = Form2.Fenster.Text
            hideMenus()
            Form2.Fenster.Text = tempstr

            If GanzerBildschirmToolStripMenuItem.Checked = True Then
                ' In full screen the left edge mover strip is absent, so its width is not added.
                SearchMenu.Left = posOrg.Left + Me.ToolStripButton14.Width
            Else
                SearchMenu.Left = posOrg.Left + Me.ToolStripButton14.Width + Mover_L.Width
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 And GanzerBildschirmToolStripMenuItem.Checked = False Then
                SearchMenu.Top = Header.Height + MenuStrip1.Height + Nav.Height
            Else
                ' Without a permanent menu bar the menu sits slightly higher, by one percent of
                ' the DPI measure, e.g. Header 30, Nav 40, dpiMeasure 100 gives Top 69.
                SearchMenu.Top = Header.Height + Nav.Height - Fix(Form2.dpiMeasure.Height / 100)
            End If

            If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 0 Then
                ' When the menu bar is not always shown, the menu moves right by half the width of
                ' toolstripLeft.
                SearchMenu.Left = SearchMenu.Left + Fix(Form2.toolstripLeft.Width / 2)
            End If
            If isMaximized = 1 And GanzerBildschirmToolStripMenuItem.Checked = False Then
                ' A maximized window has no left mover strip, so its width added above is taken
                ' off again.
                SearchMenu.Left = SearchMenu.Left - Mover_L.Width
            End If


            If GanzerBildschirmToolStripMenuItem.Checked = True Then
                ' Full screen overrides the earlier Top, since Header and MenuStrip1 are not
                ' counted.
                SearchMenu.Top = Nav.Height
            End If
            If isMaximized = 1 Or GanzerBildschirmToolStripMenuItem.Checked = True Then
                ' Maximized or full screen also drops the top mover strip's height.
                SearchMenu.Top = SearchMenu.Top - Mover_T.Height
            End If

            If tempstr = "2" Then
                ListView2.Focus()

            Else
                ListView1.Focus()

            End If
            ' Shown after the list's focus, whose GotFocus hides the menus.
            SearchMenu.Visible = True
            ' Moves focus off the list once the menu is visible.
            Me.ToolStrip4.Focus()
        Else
            Dim tempstr As String = Form2.Fenster.Text
            SearchMenu.Visible = False
            If tempstr = "2" Then
                ListView2.Focus()
            Else
                ListView1.Focus()
            End If
        End If
        ' Reset on both branches so later focus events behave normally again.
        leaveQuickview = 0
    End Sub

    Private Sub ToolStripButton17_Click(sender As Object, e As EventArgs) Handles ToolStripButton17.Click
        On Error Resume Next
        ' Hides the menu with the same guard and restore pattern as showSearchMenu before starting
        ' the description search.
        Dim tempStr As String = Form2.Fenster.Text
        leaveQuickview = 1
        SearchMenu.Visible = False
        leaveQuickview = 0

        Form2.Fenster.Text = tempStr
        If tempStr = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If

        SucheInBeschreibungen()

    End Sub
    ''' <summary>
    ''' Starts the external search with /search1 plus the first character of the active window's
    ''' location, e.g. "C:\Users" gives "/search1C".
    ''' </summary>
    Sub SucheInBeschreibungen()
        On Error Resume Next
        ' Shell returns without waiting for the process, so the wait cursor lasts only while the
        ' process is started.
        Cursor = Cursors.WaitCursor
        If Form2.Fenster.Text = "2" Then
            Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /search1" & Strings.Left(Form2.Location_b.Text, 1), AppWinStyle.NormalFocus)
        Else
            Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /search1" & Strings.Left(Form2.Location.Text, 1), AppWinStyle.NormalFocus)
        End If
        Cursor = Cursors.Arrow
    End Sub

    Private Sub ToolStripButton29_Click(sender As Object, e As EventArgs) Handles ToolStripButton29.Click
        On Error Resume Next
        Dim tempStr As String = Form2.Fenster.Text
        leaveQuickview = 1
        SearchMenu.Visible = False
        leaveQuickview = 0

        Form2.Fenster.Text = tempStr

        If tempStr = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If

        SucheAnwendungen()

    End Sub

    ''' <summary>
    ''' Starts the application search; unlike /search1, no location character is appended.
    ''' </summary>
    Sub SucheAnwendungen()
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /search2", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub AnsichtToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles AnsichtToolStripMenuItem.DropDownOpening
        On Error Resume Next
        ' dontHideMainBarNow is set here and not reset in this file.
        dontHideMainBarNow = 1
        leaveQuickview = 1
        Dim tempStr As String = Form2.Fenster.Text
        hideMenus()
        If tempStr = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Form2.Fenster.Text = tempStr
        leaveQuickview = 0
        ' The arrange, align, match and swap commands need a second file window, so they stay
        ' disabled while it is off.
        If ZweitesDateifensterToolStripMenuItem1.Checked = False Then
            DateifensterÜbereinanderToolStripMenuItem.Enabled = False
            DateifensterAusrichtenToolStripMenuItem.Enabled = False
            DateifensterAngleichenToolStripMenuItem.Enabled = False
            DateifenstertauschenToolStripMenuItem.Enabled = False
        Else
            ' Layout 1 disables the stacked arrangement; an unset Layout defaults to 2 and leaves
            ' it enabled.
            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
                DateifensterÜbereinanderToolStripMenuItem.Enabled = False
            Else
                DateifensterÜbereinanderToolStripMenuItem.Enabled = True
            End If

            DateifensterAusrichtenToolStripMenuItem.Enabled = True
            DateifensterAngleichenToolStripMenuItem.Enabled = True
            DateifenstertauschenToolStripMenuItem.Enabled = True
        End If

        ' Both check marks are cleared, then exactly one is set from the active list's View.
        EinfacheListeToolStripMenuItem.Checked = False
        DetaillierteListeToolStripMenuItem.Checked = False
        If Form2.Fenster.Text = "2" Then
            If ListView2.View = View.Details Then
                DetaillierteListeToolStripMenuItem.Checked = True
            Else
                EinfacheListeToolStripMenuItem.Checked = True
            End If
        Else
            If ListView1.View = View.Details Then
                DetaillierteListeToolStripMenuItem.Checked = True
            Else
                EinfacheListeToolStripMenuItem.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Before the Switch-to submenu opens, enables the root-folder and parent-folder items only
    ''' when the active window is not already at a drive root or a cloud root.
    ''' </summary>
    Private Sub WechselnZuToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles WechselnZuToolStripMenuItem.DropDownOpening
        On Error Resume Next
        dontHideMainBarNow = 1
        leaveQuickview = 1
        Dim tempStr As String = Form2.Fenster.Text
        hideMenus()
        If tempStr = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Form2.Fenster.Text = tempStr
        leaveQuickview = 0
        ' The appended "|||||" ensures Split returns at least six elements, so index 1 exists even
        ' when the setting is empty.
        Dim cloudstr0() As String = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud0") & "|||||").Split("|")
        Dim cloudstr1() As String = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud1") & "|||||").Split("|")
        If Form2.Fenster.Text = "2" Then
            ' A location of length 3 such as "C:\" is a drive root, which has no parent.
            If Len(Form2.Location_b.Text) = 3 Then
                StammordnerToolStripMenuItem.Enabled = False
                ÜbergeordneterOrdnerToolStripMenuItem.Enabled = False
            Else
                StammordnerToolStripMenuItem.Enabled = True
                ÜbergeordneterOrdnerToolStripMenuItem.Enabled = True
            End If
            ' A title equal to "OneDrive\" or to a stored cloud name with a backslash marks a
            ' cloud root.
            If HeaderTitle2.Text = "OneDrive\" Or HeaderTitle2.Text = cloudstr0(1) & "\" Or HeaderTitle2.Text = cloudstr1(1) & "\" Then
                StammordnerToolStripMenuItem.Enabled = False
                ÜbergeordneterOrdnerToolStripMenuItem.Enabled = False
            End If


            ' Counts backslashes (and "/") in the title. i = 0 gives an empty string and counts
            ' nothing. "OneDrive\Docs\" counts 2. A count of exactly 1 disables both items.
            Dim counter As Integer = 0
            For i As Integer = 0 To Len(HeaderTitle2.Text)
                If Strings.Right(Strings.Left(HeaderTitle2.Text, i), 1) = "\" Or Strings.Right(Strings.Left(HeaderTitle2.Text, i), 1) = "/" Then
                    counter = counter + 1
                End If
            Next
            If counter = 1 Then
                StammordnerToolStripMenuItem.Enabled = False
                ÜbergeordneterOrdnerToolStripMenuItem.Enabled = False
            End If

        Else
            ' Same root test as for the second window, applied to the first window's location.
            If Len(Form2.Location.Text) = 3 Then
                StammordnerToolStripMenuItem.Enabled = False
                ÜbergeordneterOrdnerToolStripMenuItem.Enabled = False
            Else
                StammordnerToolStripMenuItem.Enabled = True
                ÜbergeordneterOrdnerToolStripMenuItem.Enabled = True
            End If
            If HeaderTitle1.Text = "OneDrive\" Or HeaderTitle1.Text = cloudstr0(1) & "\" Or HeaderTitle1.Text = cloudstr1(1) & "\" Then
                StammordnerToolStripMenuItem.Enabled = False
                ÜbergeordneterOrdnerToolStripMenuItem.Enabled = False
            End If


            ' Same separator count as above, applied to HeaderTitle1; exactly one separator
            ' disables both items.
            Dim counter As Integer = 0
            For i As Integer = 0 To Len(HeaderTitle1.Text)

                If Strings.Right(Strings.Left(HeaderTitle1.Text, i), 1) = "\" Or Strings.Right(Strings.Left(HeaderTitle1.Text, i), 1) = "/" Then
                    counter = counter + 1
                End If
            Next
            If counter = 1 Then
                StammordnerToolStripMenuItem.Enabled = False
                ÜbergeordneterOrdnerToolStripMenuItem.Enabled = False
            End If

        End If

    End Sub

    Private Sub AufAktualisierungenPrüfenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AufAktualisierungenPrüfenToolStripMenuItem.Click
        On Error Resume Next
        hideMenus()
        ' The is_ws file next to the executable switches to a message pointing to the Microsoft
        ' Store instead of the built-in updater.
        If IO.File.Exists(My.Application.Info.DirectoryPath & "\is_ws") Then
            ' lang "1" selects the English text; any other value selects German.
            If Form2.lang.Text = "1" Then
                MsgBox("Please get updates for this product on the Microsoft Store.", vbInformation, "Check for Updates")
            Else
                MsgBox("Bitte rufen Sie Aktualisierungen für dieses Produkt über den Microsoft Store ab.", vbInformation, "Auf Aktualisierungen prüfen")
            End If
        Else
            ' getPackage and Form10.initForm run before the updater dialog is shown modally.
            getPackage()
            Form10.initForm()
            Form10.ShowDialog()
        End If
    End Sub

End Class
