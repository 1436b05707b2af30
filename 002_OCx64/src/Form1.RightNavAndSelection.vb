' Shows a drive-picker panel (NavContainer) positioned over the second file pane, opens the group
' dialog (Form4) centred over the active pane, and selects, clears or inverts the selection in the
' active list. The active pane comes from Form2.Fenster.Text: "2" means ListView2, and any other
' value means ListView1. Each toolbar click handler first saves that value, hides MainMenu with
' leaveQuickview set to 1 around the hide, writes the saved value back, refocuses the matching
' list, and only then calls its worker method. The workers therefore always act on the pane that
' was active at the moment of the click. navContainerFenster, maskSlot and the registry settings
' under "Operation Center x64 Platform" are shared with the rest of the form.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills one button per drive, places the container over pane 2 according to the current
    ''' layout, sets button states for the shown location, then returns focus to the pane that was
    ''' active on entry.
    ''' </summary>
    Sub showNavRight()
        ' Any failing statement is skipped and execution goes on with the next one, so errors
        ' never reach the caller.
        On Error Resume Next

        'Quick return... wenn der Nav-Container gerade schon offen und das Richtige ist...
        If NavContainer.Visible And navContainerFenster = 2 Then
            ' navContainerFenster is set to 2 further down, so a second call while the panel is
            ' already showing for pane 2 does nothing and nothing is rebuilt.
            Exit Sub
        End If

        'Quick return2...
        If GanzerBildschirmToolStripMenuItem.Checked = True And ToolStripButton13.Checked = False And Nav.Height > 0 Then
            ' In full-screen mode with ToolStripButton13 unchecked and Nav taking space, the panel
            ' is not shown at all.
            Exit Sub
        End If

        ' The active pane is captured before hideMenus runs, so the final focus step uses the
        ' value from the time of the call.
        Dim nSwitchFenster As String = Form2.Fenster.Text

        ' Marks the container as owned by pane 2; the first quick return relies on this value.
        navContainerFenster = 2

        'Hide MENUS ......................
        hideMenus()


        'Buttons zurücksetzen ...................
        NavCDrv4.Visible = False
        ' Together with the line above, all 26 drive buttons NavCDrv4 to NavCDrv29 start hidden,
        ' so a drive that has disappeared since the last call leaves no stale button behind.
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


        'Buttons mit Text füllen ..................
        For t = 0 To My.Computer.FileSystem.Drives.Count - 1
            ' The label is the first two characters of the drive name plus the volume label in
            ' brackets when it has one; for example, "C:\" with label "System" gives "C:
            ' [System]", and an unlabelled drive gives just "C:".
            Dim vName As String = Strings.Left(My.Computer.FileSystem.Drives(t).ToString, 2)
            If My.Computer.FileSystem.Drives(t).VolumeLabel = "" Then
            Else
                vName = vName & " [" & My.Computer.FileSystem.Drives(t).VolumeLabel & "]"
            End If
            ' Drive index t goes to button NavCDrv(t+4), so t=0 fills NavCDrv4 and t=3 fills
            ' NavCDrv7; only the filled buttons are made visible again.
            If t = 0 Then
                NavCDrv4.Text = vName
                NavCDrv4.Visible = True
            End If
            If t = 1 Then
                NavCDrv5.Text = vName
                NavCDrv5.Visible = True
            End If
            If t = 2 Then
                NavCDrv6.Text = vName
                NavCDrv6.Visible = True
            End If
            If t = 3 Then
                NavCDrv7.Text = vName
                NavCDrv7.Visible = True
            End If
            If t = 4 Then
                NavCDrv8.Text = vName
                NavCDrv8.Visible = True
            End If
            If t = 5 Then
                NavCDrv9.Text = vName
                NavCDrv9.Visible = True
            End If
            If t = 6 Then
                NavCDrv10.Text = vName
                NavCDrv10.Visible = True
            End If
            If t = 7 Then
                NavCDrv11.Text = vName
                NavCDrv11.Visible = True
            End If
            If t = 8 Then
                NavCDrv12.Text = vName
                NavCDrv12.Visible = True
            End If
            If t = 9 Then
                NavCDrv13.Text = vName
                NavCDrv13.Visible = True
            End If
            If t = 10 Then
                NavCDrv14.Text = vName
                NavCDrv14.Visible = True
            End If
            If t = 11 Then
                NavCDrv15.Text = vName
                NavCDrv15.Visible = True
            End If
            If t = 12 Then
                NavCDrv16.Text = vName
                NavCDrv16.Visible = True
            End If
            If t = 13 Then
                NavCDrv17.Text = vName
                NavCDrv17.Visible = True
            End If
            If t = 14 Then
                NavCDrv18.Text = vName
                NavCDrv18.Visible = True
            End If
            If t = 15 Then
                NavCDrv19.Text = vName
                NavCDrv19.Visible = True
            End If
            If t = 16 Then
                NavCDrv20.Text = vName
                NavCDrv20.Visible = True
            End If
            If t = 17 Then
                NavCDrv21.Text = vName
                NavCDrv21.Visible = True
            End If
            If t = 18 Then
                NavCDrv22.Text = vName
                NavCDrv22.Visible = True
            End If
            If t = 19 Then
                NavCDrv23.Text = vName
                NavCDrv23.Visible = True
            End If
            If t = 20 Then
                NavCDrv24.Text = vName
                NavCDrv24.Visible = True
            End If
            If t = 21 Then
                NavCDrv25.Text = vName
                NavCDrv25.Visible = True
            End If
            If t = 22 Then
                NavCDrv26.Text = vName
                NavCDrv26.Visible = True
            End If
            If t = 23 Then
                NavCDrv27.Text = vName
                NavCDrv27.Visible = True
            End If
            If t = 24 Then
                NavCDrv28.Text = vName
                NavCDrv28.Visible = True
            End If
            ' This is the last slot; a 27th drive or more (t of 26 or above) matches no branch and
            ' gets no button.
            If t = 25 Then
                NavCDrv29.Text = vName
                NavCDrv29.Visible = True
            End If
        Next



        ' These offsets stay 0 in the side-by-side layout and are only set when the panes are
        ' stacked.
        Dim dateiFensterVersatzX As Integer = 0
        Dim dateiFensterVersatzY As Integer = 0

        'Check LeftContainer (Lesezeichen ...) ...................
        If DateifensterÜbereinanderToolStripMenuItem.Checked = True Then
            ' When the left bookmarks container is shown, the panel moves right by its width so
            ' that it is not drawn over it.
            If LesezeichenAnwendungenToolStripMenuItem.Checked Then dateiFensterVersatzX = leftContainer.Width
            NavContainer.Left = nav2F.Left + Dateifenster2.Padding.Left + dateiFensterVersatzX
            ' In the stacked layout pane 2 lies below pane 1 and Panel5, so the panel moves down
            ' by both of their heights.
            dateiFensterVersatzY = Dateifenster1.Height + Panel5.Height
        Else
            ' Side by side, the horizontal position is pane 2's own Left plus the nav offset and
            ' padding inside it.
            NavContainer.Left = Dateifenster2.Left + nav2F.Left + Dateifenster2.Padding.Left
        End If


        'Bring to Front und set Top ...................... 
        NavContainer.BringToFront()

        'Check ob Mover_T sichtbar ist und dessen Höhe ...... (sollte unten aufgerufen werden)
        Dim moverTHeight As Integer = 0
        ' The Mover_T strip only adds to the vertical offset when isMaximized is 0.
        If isMaximized = 0 Then
            moverTHeight = Mover_T.Height
        End If

        'Check Einstellung "Show_Menu_always" ...............
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 And Not GanzerBildschirmToolStripMenuItem.Checked Then
            ' With Show_Menu_always = 1 (the default is 0) outside full screen, MenuStrip1 is also
            ' counted; for example, Header 40, MenuStrip1 24, Nav 30, padding 2, Panel14 20, no
            ' stack offset and Mover_T 5 give Top 121, and 97 without the menu.
            NavContainer.Top = Header.Height + MenuStrip1.Height + Nav.Height + Dateifenster1.Padding.Top + Panel14.Height + dateiFensterVersatzY + moverTHeight
        Else
            NavContainer.Top = Header.Height + Nav.Height + Dateifenster1.Padding.Top + Panel14.Height + dateiFensterVersatzY + moverTHeight
        End If

        'Check GanzerBildschirm ... 
        If GanzerBildschirmToolStripMenuItem.Checked = True Then
            ' Full screen replaces the Top computed above and leaves out Header, MenuStrip1 and
            ' Mover_T; the height that follows is taken from ToolStrip2's bottom edge minus
            ' navSpacer and its margins plus networkNoticePanel, so it follows the layout of the
            ' controls inside.
            NavContainer.Top = Nav.Height + Dateifenster1.Padding.Top + Panel14.Height + dateiFensterVersatzY
        End If

        'Set Height ................
        NavContainer.Height = ToolStrip2.Top + ToolStrip2.Height - navSpacer.Height - navSpacer.Margin.Top - navSpacer.Margin.Bottom + networkNoticePanel.Height
        'Zweimal ausführen - da sonst der Container zu hoch gesetzt wird, wenn 24 bis 26 inaktiv sind
        NavContainer.Height = ToolStrip2.Top + ToolStrip2.Height - navSpacer.Height - navSpacer.Margin.Top - navSpacer.Margin.Bottom + networkNoticePanel.Height

        'Zeigen ....................
        NavContainer.Visible = True

        ' Both buttons start enabled on each call and are only switched off by the checks below,
        ' so a disabled state from an earlier call is never carried over.
        ToolStripButton10.Enabled = True
        ToolStripButton11.Enabled = True
        ' A three-character location such as "C:\" (a drive root) disables ToolStripButton10 and
        ' ToolStripButton11.
        If Len(Form2.Location_b.Text) = 3 Then
            ToolStripButton10.Enabled = False
            ToolStripButton11.Enabled = False
        End If

        'WAS WENN DER KLICK NUR DIE GECLOUDTEN ORDNER SIND ???
        Dim cloud0() As String = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud0", "") & "|||||").Split("|")
        ' Each cloud setting is padded with five separators before splitting, so index 1 exists
        ' even when the stored value has no separator at all.
        Dim cloud1() As String = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud1", "") & "|||||").Split("|")
        Dim cloud2() As String = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud2", "") & "|||||").Split("|")
        ' The buttons are also disabled when the header title is "OneDrive\" or the second field
        ' of any of the three cloud settings followed by a backslash.
        If HeaderTitle2.Text = "OneDrive\" Or HeaderTitle2.Text = cloud0(1) & "\" Or HeaderTitle2.Text = cloud1(1) & "\" Or HeaderTitle2.Text = cloud2(1) & "\" Then
            ToolStripButton10.Enabled = False
            ToolStripButton11.Enabled = False
        End If

        ' Focus goes back to the list of the pane captured at the start, not to pane 2, whose
        ' drives the panel shows.
        If nSwitchFenster = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If

    End Sub


    ''' <summary>
    ''' Saves the active pane and hides MainMenu with leaveQuickview raised to 1, then writes the
    ''' saved pane back so that GruppeAuswählen centres Form4 over the pane that was active on
    ''' click.
    ''' </summary>
    Private Sub ToolStripButton23_Click(sender As Object, e As EventArgs) Handles ToolStripButton23.Click
        On Error Resume Next
        Dim nSwitchFenster As String = Form2.Fenster.Text
        ' leaveQuickview is 1 only while MainMenu is being hidden, and is reset to 0 straight
        ' after.
        leaveQuickview = 1
        MainMenu.Visible = False
        leaveQuickview = 0
        Form2.Fenster.Text = nSwitchFenster
        If nSwitchFenster = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If

        GruppeAuswählen()
    End Sub


    ''' <summary>
    ''' Places Form4 over the active pane, fills its text box with the stored mask in maskSlot, and
    ''' shows it modally.
    ''' </summary>
    Sub GruppeAuswählen()
        On Error Resume Next
        checkHideMenu()

        ' The German title is the default; Form2.lang set to "1" switches the title and two
        ' captions to English.
        Form4.Text = "Gruppe auswählen"
        If Form2.lang.Text = "1" Then
            Form4.Text = "Select Group"
            Form4.Button2.Text = "Cancel"
            Form4.Label1.Text = "Mask"
        End If

        If DateifensterÜbereinanderToolStripMenuItem.Checked Then
            'Form to Form Left Pos .................................
            Dim dateiFensterVersatz As Double
            ' Stacked layout: Form4 is centred on pane 1's width; for example, Me.Left 100,
            ' Dateifenster1.Width 800 and Form4.Width 400 give 100 + 400 - 200 = 300.
            dateiFensterVersatz = Me.Left + Dateifenster1.Width / 2 - Form4.Width / 2
            Dim ueberElement As Integer = Me.Top + Header.Height + Nav.Height
            ' The visibility of MenuStrip0 decides whether MenuStrip1's height is added to the top
            ' offset.
            If MenuStrip0.Visible = True Then ueberElement = ueberElement + MenuStrip1.Height

            'Form to Form Top Pos .................................
            If Form2.Fenster.Text = "2" Then
                ' For pane 2 the dialog moves down past Dateifenster2 and Panel5 before centring
                ' on half of Dateifenster1's height.
                ueberElement = ueberElement + Dateifenster2.Height + Panel5.Height + Dateifenster1.Height / 2 - Form4.Height / 2
            Else
                ueberElement = ueberElement + Dateifenster1.Height / 2 - Form4.Height / 2
            End If
            'Form to Form Left Pos (new with leftContainer (BASICS))
            If LesezeichenAnwendungenToolStripMenuItem.Checked Then dateiFensterVersatz = dateiFensterVersatz + LesezeichenAnwendungenToolStripMenuItem.Width
            ' The Double offset is converted to the Integer Left property here, so fractional
            ' halves are rounded.
            Form4.Left = dateiFensterVersatz
            Form4.Top = ueberElement

        Else
            ' Side by side, Form4 is centred vertically on the whole form, whichever pane is
            ' active.
            Form4.Top = Me.Top + Me.Height / 2 - Form4.Height / 2


            Dim dateiFensterVersatz As Integer
            dateiFensterVersatz = Me.Left
            'Form to Form Left Pos (new with leftContainer (BASICS))
            If Form2.Fenster.Text = "2" Then
                If LesezeichenAnwendungenToolStripMenuItem.Checked Then dateiFensterVersatz = dateiFensterVersatz + LesezeichenAnwendungenToolStripMenuItem.Width
                'LAYOUTMOD
                'Form to Form Left Pos (new with rightContainer (EXTENDED))
                If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then dateiFensterVersatz = dateiFensterVersatz + rightContainer.Width  '<<<
                dateiFensterVersatz = dateiFensterVersatz + Dateifenster1.Width + Panel3.Width
                ' Example: Me.Left 100, no side containers, Dateifenster1 600, Panel3 6,
                ' Dateifenster2 600 and Form4 400 give 100 + 606 + 300 - 200 = 806.
                dateiFensterVersatz = dateiFensterVersatz + Dateifenster2.Width / 2 - Form4.Width / 2
            Else
                If LesezeichenAnwendungenToolStripMenuItem.Checked Then dateiFensterVersatz = dateiFensterVersatz + LesezeichenAnwendungenToolStripMenuItem.Width
                ' Pane 1 starts at the form's left edge, plus the bookmarks width when that
                ' container is shown.
                dateiFensterVersatz = dateiFensterVersatz + Dateifenster1.Width / 2 - Form4.Width / 2
            End If
            Form4.Left = dateiFensterVersatz
        End If

        'Focus auf TextBox1.TEXT in Form setzen ... 
        Form4.TextBox1.Text = maskSlot
        ' Timer1 is stopped first and restarted only when the text box received a mask, so no
        ' loading starts for an empty mask.
        Form4.Timer1.Enabled = False
        Form4.Label2.Text = ""
        'Wenn keine Maske geladen, dann TextBox1.Text = "" setzen, und Loading nicht starten <<<<<
        If Form4.TextBox1.Text = "" Then
        Else
            Form4.Timer1.Enabled = True
        End If
        ' Timer2 is enabled on every call, whether a mask is present or not.
        Form4.Timer2.Enabled = True
        ' ShowDialog blocks here until Form4 is closed.
        Form4.ShowDialog()


    End Sub


    ''' <summary>
    ''' Works like the handler for ToolStripButton23, but ends by calling GruppenauswahlAufheben.
    ''' </summary>
    Private Sub ToolStripButton24_Click(sender As Object, e As EventArgs) Handles ToolStripButton24.Click
        On Error Resume Next
        Dim nSwitchFenster As String = Form2.Fenster.Text
        leaveQuickview = 1
        MainMenu.Visible = False
        leaveQuickview = 0
        Form2.Fenster.Text = nSwitchFenster
        If nSwitchFenster = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If

        GruppenauswahlAufheben()
    End Sub


    ''' <summary>
    ''' Uses the same placement, mask and timer steps as GruppeAuswählen with different titles, so a
    ''' change to either placement must be made in both.
    ''' </summary>
    Sub GruppenauswahlAufheben()
        On Error Resume Next
        checkHideMenu()

        Form4.Text = "Gruppenauswahl aufheben"
        If Form2.lang.Text = "1" Then
            Form4.Text = "Unselect Group"
            Form4.Button2.Text = "Cancel"
            Form4.Label1.Text = "Mask"
        End If

        If DateifensterÜbereinanderToolStripMenuItem.Checked Then
            'Form to Form Left Pos .................................
            Dim dateiFensterVersatz As Double
            dateiFensterVersatz = Me.Left + Dateifenster1.Width / 2 - Form4.Width / 2
            Dim ueberElement As Integer = Me.Top + Header.Height + Nav.Height
            If MenuStrip0.Visible = True Then ueberElement = ueberElement + MenuStrip1.Height

            'Form to Form Top Pos .................................
            If Form2.Fenster.Text = "2" Then
                ' As in GruppeAuswählen, pane 2 in the stacked layout is reached by adding
                ' Dateifenster2 and Panel5 before centring.
                ueberElement = ueberElement + Dateifenster2.Height + Panel5.Height + Dateifenster1.Height / 2 - Form4.Height / 2
            Else
                ueberElement = ueberElement + Dateifenster1.Height / 2 - Form4.Height / 2
            End If
            'Form to Form Left Pos (new with leftContainer (BASICS))
            If LesezeichenAnwendungenToolStripMenuItem.Checked Then dateiFensterVersatz = dateiFensterVersatz + LesezeichenAnwendungenToolStripMenuItem.Width
            Form4.Left = dateiFensterVersatz
            Form4.Top = ueberElement

        Else
            Form4.Top = Me.Top + Me.Height / 2 - Form4.Height / 2


            Dim dateiFensterVersatz As Integer
            dateiFensterVersatz = Me.Left
            'Form to Form Left Pos (new with leftContainer (BASICS))
            If Form2.Fenster.Text = "2" Then
                If LesezeichenAnwendungenToolStripMenuItem.Checked Then dateiFensterVersatz = dateiFensterVersatz + LesezeichenAnwendungenToolStripMenuItem.Width
                'LAYOUTMOD
                'Form to Form Left Pos (new with rightContainer (EXTENDED))
                If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then dateiFensterVersatz = dateiFensterVersatz + rightContainer.Width  '<<<
                dateiFensterVersatz = dateiFensterVersatz + Dateifenster1.Width + Panel3.Width
                dateiFensterVersatz = dateiFensterVersatz + Dateifenster2.Width / 2 - Form4.Width / 2
            Else
                If LesezeichenAnwendungenToolStripMenuItem.Checked Then dateiFensterVersatz = dateiFensterVersatz + LesezeichenAnwendungenToolStripMenuItem.Width
                dateiFensterVersatz = dateiFensterVersatz + Dateifenster1.Width / 2 - Form4.Width / 2
            End If
            Form4.Left = dateiFensterVersatz
        End If

        'Focus auf TextBox1.TEXT in Form setzen ... 
        Form4.TextBox1.Text = maskSlot
        Form4.Timer1.Enabled = False
        Form4.Label2.Text = ""
        'Wenn keine Maske geladen, dann TextBox1.Text = "" setzen, und Loading nicht starten <<<<<
        If Form4.TextBox1.Text = "" Then
        Else
            ' The timer starts only for a non-empty mask, exactly as in GruppeAuswählen.
            Form4.Timer1.Enabled = True
        End If
        Form4.Timer2.Enabled = True
        Form4.ShowDialog()
    End Sub


    ''' <summary>
    ''' Same save, hide and restore sequence as the other handlers, then AllesMarkieren.
    ''' </summary>
    Private Sub ToolStripButton25_Click(sender As Object, e As EventArgs) Handles ToolStripButton25.Click
        On Error Resume Next
        Dim nSwitchFenster As String = Form2.Fenster.Text
        leaveQuickview = 1
        MainMenu.Visible = False
        leaveQuickview = 0
        Form2.Fenster.Text = nSwitchFenster
        If nSwitchFenster = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If

        AllesMarkieren()
    End Sub


    ''' <summary>
    ''' Selects every entry in the active list except the ".." parent entry, with a wait cursor
    ''' shown during the loop.
    ''' </summary>
    Sub AllesMarkieren()
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        If Form2.Fenster.Text = "2" Then
            For f = 0 To ListView2.Items.Count - 1
                ' The ".." entry is left as it is; it is not deselected if it was already
                ' selected.
                If ListView2.Items(f).Text = ".." Then
                Else
                    ListView2.Items(f).Selected = True
                End If
            Next
        Else
            For f = 0 To ListView1.Items.Count - 1
                If ListView1.Items(f).Text = ".." Then
                Else
                    ListView1.Items(f).Selected = True
                End If
            Next
        End If
        ' Because errors are skipped, the cursor is reset even when a step in the loop fails.
        Me.Cursor = Cursors.Arrow
    End Sub


    Private Sub ToolStripButton26_Click(sender As Object, e As EventArgs) Handles ToolStripButton26.Click
        On Error Resume Next
        Dim nSwitchFenster As String = Form2.Fenster.Text
        leaveQuickview = 1
        MainMenu.Visible = False
        leaveQuickview = 0
        Form2.Fenster.Text = nSwitchFenster
        If nSwitchFenster = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If

        MarkierungAufheben()
    End Sub


    ''' <summary>
    ''' Clears the selection of every entry in the active list, including "..".
    ''' </summary>
    Sub MarkierungAufheben()
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        If Form2.Fenster.Text = "2" Then
            For f = 0 To ListView2.Items.Count - 1
                ListView2.Items(f).Selected = False
            Next
        Else
            For f = 0 To ListView1.Items.Count - 1
                ListView1.Items(f).Selected = False
            Next
        End If
        Me.Cursor = Cursors.Arrow
    End Sub


    Private Sub ToolStripButton27_Click(sender As Object, e As EventArgs) Handles ToolStripButton27.Click
        On Error Resume Next
        Dim nSwitchFenster As String = Form2.Fenster.Text
        leaveQuickview = 1
        MainMenu.Visible = False
        leaveQuickview = 0
        Form2.Fenster.Text = nSwitchFenster
        If nSwitchFenster = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If

        MarkierungUmkehren()
    End Sub


    ''' <summary>
    ''' Flips the selection of each entry in the active list and always leaves ".." unselected; for
    ''' example, "..", A (selected) and B (not selected) become "..", A and B with only B selected.
    ''' </summary>
    Sub MarkierungUmkehren()
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        If Form2.Fenster.Text = "2" Then
            For f = 0 To ListView2.Items.Count - 1
                If ListView2.Items(f).Text = ".." Then
                    ' ".." is forced off instead of being flipped, so an inversion never selects
                    ' the parent entry.
                    ListView2.Items(f).Selected = False
                Else
                    If ListView2.Items(f).Selected Then
                        ListView2.Items(f).Selected = False
                    Else
                        ListView2.Items(f).Selected = True
                    End If
                End If
            Next
        Else
            For f = 0 To ListView1.Items.Count - 1
                If ListView1.Items(f).Text = ".." Then
                    ListView1.Items(f).Selected = False
                Else
                    If ListView1.Items(f).Selected Then
                        ListView1.Items(f).Selected = False
                    Else
                        ListView1.Items(f).Selected = True
                    End If
                End If
            Next
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
