' Recomputes the main window's layout whenever its size or view options change. It re-fits the
' window after a minimize and sizes the preview strip. It splits the space between the two file
' panes, shows or hides panes by the stored layout mode, redraws the header decoration bitmap and
' sizes the toolbar search box. The intensive argument sets how much runs: above 0 adds the pane
' split and visibility work, 2 adds z-order changes, 1 adds visibility checks and repaints, and 3
' only sizes the toolbar and then returns. Settings are read and written under one registry key,
' and the method shares minimizedLast, isMaximized, treeOpen, startUpCompleted, showBattStatus and
' showYear with other code.
Partial Public Class Form1
    Inherits Form

    Public Sub resizing(intensive As Integer)
        ' Any statement that throws, such as a setting that doesn't convert to a number, is
        ' skipped and the rest of the layout still runs, so callers never see an error.
        On Error Resume Next
        ' While minimized only the flag is set, and the next non-minimized call uses it to re-fit
        ' the window, restore Form16 and reread the drives.
        If Me.WindowState = FormWindowState.Minimized Then minimizedLast = 1 : Exit Sub
        Dim pref As String
        Dim tmpStr As Object
        Dim srcBmp As Bitmap

        ' With 3 the method jumps to label 8 and skips restore, persistence, the pane split and
        ' the bitmap, then leaves at label 12 after the toolbar block.
        If intensive = 3 Then
            GoTo 8
        End If

        If minimizedLast = 1 Then
            If isMaximized = 1 Or GanzerBildschirmToolStripMenuItem.Checked = True Then
                ' The whole screen is covered only when No_Taskbar_Cover is 0; with the default of
                ' 1 the working area is used, which leaves the taskbar visible.
                If GanzerBildschirmToolStripMenuItem.Checked = True And GetSetting("Operation Center x64 Platform", "Settings", "No_Taskbar_Cover", 1) = 0 Then
                    Me.Left = 0
                    Me.Width = My.Computer.Screen.Bounds.Width
                    Me.Top = 0
                    Me.Height = My.Computer.Screen.Bounds.Height
                Else
                    Me.Left = My.Computer.Screen.WorkingArea.Left
                    Me.Width = My.Computer.Screen.WorkingArea.Width
                    Me.Top = My.Computer.Screen.WorkingArea.Top
                    Me.Height = My.Computer.Screen.WorkingArea.Height
                End If
                ' With these edge controls hidden, the vertical split below subtracts nothing for
                ' Mover_T and Mover_B.
                dekorPanelTop.Visible = False
                Mover_T.Visible = False
                Mover_R.Visible = False
                Mover_B.Visible = False
                Mover_L.Visible = False
            End If

            ' A treeOpen of 1 restores Form16 as normal and 2 as maximized; any other value leaves
            ' Form16 unchanged.
            If treeOpen = 1 Then
                Form16.WindowState = FormWindowState.Normal
            End If
            If treeOpen = 2 Then
                Form16.WindowState = FormWindowState.Maximized
            End If
        End If


        If AufgabenVorschauToolStripMenuItem.Checked = True Then
            Line2.Width = 1
        Else
            Line2.Width = Form2.lineMeasure.Width
        End If

        If BatteriestandToolStripMenuItem.Checked = True Then
            ' Form33 is shown on every call while this item is checked.
            Form33.Show()
        End If

        ' Bounds are saved only after startup has completed, so layout passes during
        ' initialization don't overwrite the stored values. In full screen nothing is saved, and
        ' when maximized only the flag is written, so the last normal bounds are kept.
        If startUpCompleted = 1 Then

            If GanzerBildschirmToolStripMenuItem.Checked = False Then
                If isMaximized = 1 Then
                    SaveSetting("Operation Center x64 Platform", "Settings", "Window_maximized", 1)
                Else
                    SaveSetting("Operation Center x64 Platform", "Settings", "Window_left", Me.Left)
                    SaveSetting("Operation Center x64 Platform", "Settings", "Window_top", Me.Top)
                    SaveSetting("Operation Center x64 Platform", "Settings", "Window_width", Me.Width)
                    SaveSetting("Operation Center x64 Platform", "Settings", "Window_height", Me.Height)
                    SaveSetting("Operation Center x64 Platform", "Settings", "Window_maximized", 0)
                End If
            End If
        End If

        'Vorschau-Streifen:
        setBookMarksWidth()

        ' Preview_Width is a fraction of the screen width (default 0.18), capped at half the
        ' window width; on a 1920 screen this gives 345.6, stored as 346, unless the window is
        ' narrower than 692.
        pref = GetSetting("Operation Center x64 Platform", "Settings", "Preview_Width", 0.18)
        If My.Computer.Screen.Bounds.Width * pref > Fix(Me.Width / 2) Then
            rightContainer.Width = Fix(Me.Width / 2)
        Else
            rightContainer.Width = My.Computer.Screen.Bounds.Width * pref
        End If

        ' Puts the right edge of PictureBox11 0.65 of its own width inside the container; for a
        ' width of 20, Left = container width - 33.
        PictureBox11.Left = rightContainer.Width - Fix(PictureBox11.Width * 1.65)


        If intensive > 0 Then
            'DateiFenster horizontal splitten - links oder rechts

            If Dateifenster2.Dock = DockStyle.Bottom Then
                ' With the second pane docked at the bottom, the available height is the form
                ' height minus Panel5 and every visible bar above or below the panes.
                tmpStr = Me.Height - Panel5.Height
                If Header.Visible = True Then tmpStr = tmpStr - Header.Height
                If MenuStrip0.Visible = True Then tmpStr = tmpStr - MenuStrip0.Height
                If Nav.Visible = True Then tmpStr = tmpStr - Nav.Height
                If Tastenbelegung.Visible = True Then tmpStr = tmpStr - Tastenbelegung.Height
                If Mover_T.Visible = True Then tmpStr = tmpStr - Mover_T.Height
                If Mover_B.Visible = True Then tmpStr = tmpStr - Mover_B.Height
                ' When 2nd is 1 the second pane gets the stored fraction of that height, capped at
                ' 0.97; with 800 available and the default 0.5 it is 400. Otherwise the first pane
                ' is set to twice the available height.
                If GetSetting("Operation Center x64 Platform", "Settings", "2nd", 1) = 1 Then

                    Dim wert = GetSetting("Operation Center x64 Platform", "Settings", "Dateifenster_Breite", 0.5)
                    If wert > 0.97 Then wert = 0.97
                    Dateifenster2.Height = tmpStr * wert

                Else
                    Dateifenster1.Height = tmpStr * 2
                End If

            Else

                ' Side by side, layouts 1 and 2 start from Nav's width less the preview strip and
                ' Panel3, and other layouts start from the full Nav width.
                tmpStr = Nav.Width - rightContainer.Width - Panel3.Width
                If leftSpacer.Visible = True Then
                    tmpStr = tmpStr + Fix(leftSpacer.Width / 2)
                End If
                If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Or GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 2 Then
                Else
                    tmpStr = Nav.Width
                End If

                ' tmpSM adds up space taken on the left: half of Panel3 when the second-pane item
                ' is checked, the left bar when Left_Bar is 1, and a visible left spacer.
                Dim tmpSM = 0
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    tmpSM = tmpSM + Fix(Panel3.Width / 2)
                End If
                If GetSetting("Operation Center x64 Platform", "Settings", "Left_Bar", 0) = 1 Then
                    tmpSM = tmpSM + leftContainer.Width
                End If

                If leftSpacer.Visible = True Then
                    tmpSM = tmpSM + leftSpacer.Width
                End If
                tmpStr = tmpStr - tmpSM
                ' Here 2nd is compared as a string and at 94 as a number; both match a stored 1.
                If GetSetting("Operation Center x64 Platform", "Settings", "2nd", "1") = "1" Then

                    ' Unlike the stacked case, Dateifenster_Breite isn't capped here.
                    Dim wert = GetSetting("Operation Center x64 Platform", "Settings", "Dateifenster_Breite", 0.5)

                    Dateifenster2.Width = tmpStr * wert
                Else
                    Dateifenster1.Width = tmpStr * 2
                End If

            End If


            If GetSetting("Operation Center x64 Platform", "Settings", "2nd", "1") = "1" Then
                Dateifenster2.Visible = True
            Else
                Dateifenster2.Visible = False
            End If

            ' Tabs and quick view are resized only after the pane sizes above are set.
            resizingTabs()
            resizingQuickview()

            Dim quickview As Integer = 0
            ' Layout 0 has no preview; the splitter (Panel5 when stacked, Panel3 side by side) is
            ' shown only while the second pane is on.
            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 0 Then


                If Dateifenster2.Dock = DockStyle.Bottom Then
                    If GetSetting("Operation Center x64 Platform", "Settings", "2nd", "1") = "1" Then
                        Panel5.Visible = True
                    Else
                        Panel5.Visible = False
                    End If
                Else

                    If GetSetting("Operation Center x64 Platform", "Settings", "2nd", "1") = "1" Then
                        Panel3.Visible = True
                    Else
                        Panel3.Visible = False
                    End If
                End If

            End If

            ' Layouts 1 and 2 show the preview and set quickview; layout 2 keeps the splitter with
            ' the second pane, and layout 1 always hides it.
            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Or GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 2 Then
                quickview = 1
                Vorschau.Visible = True
                If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 2 Then
                    If Dateifenster2.Dock = DockStyle.Bottom Then
                        If GetSetting("Operation Center x64 Platform", "Settings", "2nd", "1") = "1" Then
                            Panel5.Visible = True
                        Else
                            Panel5.Visible = False
                        End If
                    Else

                        If GetSetting("Operation Center x64 Platform", "Settings", "2nd", "1") = "1" Then
                            Panel3.Visible = True
                        Else
                            Panel3.Visible = False
                        End If
                    End If
                Else
                    If Dateifenster2.Dock = DockStyle.Bottom Then
                        Panel5.Visible = False
                    Else
                        Panel3.Visible = False
                    End If
                    If intensive = 2 Then
                        ' WinForms docks controls in reverse z-order, so each control sent to the
                        ' back is docked before the ones sent earlier and takes the outer edge.
                        Dateifenster1.SendToBack()
                        Panel3.SendToBack()
                        Dateifenster2.SendToBack()
                        Line9.SendToBack()
                    End If

                End If
                If intensive = 2 Then

                    ' Reordering is skipped when the top bars already sit in order, with Mover_T
                    ' above Header, Header above MenuStrip1, and MenuStrip1 above Nav.
                    If Nav.Top > MenuStrip1.Top And MenuStrip1.Top > Header.Top And Header.Top > Mover_T.Top Then

                    Else
                        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
                            ' After these calls Mover_T is docked first, then Header, MenuStrip0,
                            ' showMenuBar, Nav and Line1, which stacks them from the top edge
                            ' inward.
                            Line1.SendToBack()

                            Nav.SendToBack()
                            showMenuBar.SendToBack()
                            MenuStrip0.SendToBack()
                            Header.SendToBack()
                            Mover_T.SendToBack()
                            ' In layout 1 MenuStrip0 is hidden unless Show_Menu_always is 1.
                            If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 Then
                            Else
                                MenuStrip0.Visible = False
                            End If

                        End If
                    End If
                    ' These bars and movers go to the back last, so they are docked before the top
                    ' stack and keep the outer edges.
                    Tastenbelegung.SendToBack()
                    spacerBottom.SendToBack()
                    dekorBottom.SendToBack()

                    Mover_B.SendToBack()
                    Mover_L.SendToBack()
                    Mover_R.SendToBack()
                End If
            Else
                Vorschau.Visible = False
            End If

            ' The preview strip shows only in a preview layout; the left spacer shows only in
            ' layout 2 while the left bar is hidden.
            If quickview = 1 Then

                rightContainer.Visible = True
                If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
                    leftSpacer.Visible = False
                Else
                    If leftContainer.Visible = False Then
                        leftSpacer.Visible = True
                    Else
                        leftSpacer.Visible = False
                    End If
                End If
            Else
                rightContainer.Visible = False
                leftSpacer.Visible = False
            End If
        End If


        'standard-panel - nach Form16-Fenster-Wiederherstellung aus minicheck:
        If minimizedLast = 1 Then
            ' Clearing the flag first makes the post-minimize restore run once; the drive list is
            ' reread after the window returns.
            minimizedLast = 0
            EinlesenLaufwerke()

        End If

        ' Each menu's height follows its toolbar's height minus a fixed inset.
        MainMenu.Height = ToolStrip5.Height - 10
        ViewMenu.Height = ToolStrip9.Height - 10
        SearchMenu.Height = ToolStrip4.Height - 10
        DragDropMenu.Height = ToolStrip3.Height - 12

        ' Each panel gets 49% of the left container's height; a height of 600 gives 294 each.
        Panel6.Height = leftContainer.Height * 0.49
        Panel7.Height = leftContainer.Height * 0.49


        ' Form2.lang.Text of "1" selects the narrower factors, and a font size of 9 or more widens
        ' the menu; with a measured 200 this gives 180 or 160, otherwise 240 or 200.
        If Form2.lang.Text = "1" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then

                DragDropMenu.Width = Fix(Form2.ddMenuWidth.Width * 0.9)
            Else
                DragDropMenu.Width = Fix(Form2.ddMenuWidth.Width * 0.8)
            End If


        Else

            If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
                DragDropMenu.Width = Fix(Form2.ddMenuWidth.Width * 1.2)
            Else
                DragDropMenu.Width = Form2.ddMenuWidth.Width
            End If

        End If

        'right div
        Line10.Top = Line4.Top
        ' Line10 spans exactly the second pane's width.
        Line10.Left = Dateifenster2.Left
        Line10.Width = Dateifenster2.Width

        Line5.Left = rightContainer.Width - 1
        Line6.Top = Dateifenster2.Height - 1

        'Window buttons
        windowPanel.Left = Nav.Width - Fix(windowPanel.Width * 1.06)


        ' windowPanel sits 6% of its own width in from Nav's right edge, so a 100-wide panel gets
        ' Left = Nav.Width - 106, and windowPanel0 follows it.
        windowPanel0.Left = windowPanel.Left

        ' The year label's right edge is placed 70% of the way across PictureBox4 inside
        ' windowPanel0.
        Jahreszahl.Left = windowPanel0.Left + PictureBox4.Left + Fix(PictureBox4.Width * 0.7) - Jahreszahl.Width

        '#dark panel color when max, with 20% margin, partially visible to qickview width
        dekorPanelTop.Width = Fix(Header.Width * 0.6)
        ' The decor panel covers the middle 60% of the header, from 20% to 80%.
        dekorPanelTop.Left = Fix(Header.Width * 0.2)
        ' A fresh bitmap is drawn each call: it is cleared to dptc2, then each row i gets
        ' header-colored lines from both ends 3·i pixels inward. Row 10 is covered over x 0–30 and
        ' from width-30 to width, so both ends slant.
        srcBmp = New Bitmap(dekorPanelTop.Width, dekorPanelTop.Height)
        Using g = Graphics.FromImage(srcBmp), p As New Pen(Header.BackColor, 1)
            g.Clear(dptc2)

            For i As Integer = 1 To srcBmp.Height - 1
                g.DrawLine(p, 0,
                            i, i * 3, i)


                g.DrawLine(p, srcBmp.Width -
                    (i * 3), i, srcBmp.Width, i)

            Next
        End Using
        ' The panel gets a clone, so srcBmp can be disposed; the previous image is disposed only
        ' after it has been replaced.
        Dim oldImg As Image = dekorPanelTop.Image
        dekorPanelTop.Image = srcBmp.Clone
        If oldImg IsNot Nothing Then oldImg.Dispose()
        srcBmp.Dispose()


        'VORSCHAU ----------------------------------------------------------------------------------
        Panel10.Left = Label7.Width
        Panel10.Width = Panel8.Width - Panel10.Left

        ' The opener is centered vertically and moved right by a visible left spacer and left
        ' mover.
        leftBarOpener.Top = Fix(Me.Height / 2) - Fix(leftBarOpener.Height / 2)
        leftBarOpener.Left = 0

        If leftSpacer.Visible = True Then
            leftBarOpener.Left = leftBarOpener.Left + leftSpacer.Width
        End If
        If Mover_L.Visible = True Then
            leftBarOpener.Left = leftBarOpener.Left + Mover_L.Width
        End If

8:

        ' From here the search box takes whatever width the fixed toolbar items leave, with a
        ' floor of 200.
        If AufgabenVorschauToolStripMenuItem.Checked = False Or GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
            Dim yearWidth = Jahreszahl.Width
            ' When the year isn't shown, the measured width from Form2 is reserved instead of the
            ' label's current width.
            If showBattStatus = 1 And showYear = 0 Then
                yearWidth = Form2.Jahreszahl_measure.Width
            End If
            If showBattStatus = 0 And showYear = 0 Then
                yearWidth = Form2.Jahreszahl_measure.Width
            End If

            If GanzerBildschirmToolStripMenuItem.Checked Then
                ' In full screen the full measured year width is always reserved, and the
                ' ToolStripButton38 width and margins are counted three times, against twice in
                ' the other branches.
                tmpStr = Me.Width - Fix(Form2.Jahreszahl_measure.Width * 0.5) - Form2.Jahreszahl_measure.Width -
                (posOrg.Left + ToolStripButton14.Width + ToolStripButton2.Width + ToolStripButton15.Width + ToolStripButton1.Margin.Left + ToolStripButton1.Width + ToolStripButton20.Width + ToolStripButton3.Width +
                ToolStripButton32.Margin.Left + ToolStripButton43.Margin.Left + ToolStripButton44.Margin.Left + ToolStripButton43.Width + ToolStripButton44.Width + ToolStripButton32.Width + ToolStripButton33.Width +
                ToolStripLabel1.Width + ToolStripTextBox1.Margin.Left + ToolStripTextBox1.Margin.Right + ToolStripButton38.Margin.Left + ToolStripButton38.Width + ToolStripButton38.Margin.Right + ToolStripButton38.Margin.Left + ToolStripButton38.Width + ToolStripButton38.Margin.Right + ToolStripButton38.Margin.Left + ToolStripButton38.Width + ToolStripButton38.Margin.Right + ToolStripButton21.Margin.Left + ToolStripButton21.Width)
                If tmpStr < 200 Then tmpStr = 200
                ToolStripTextBox1.Width = tmpStr
                monitorOffField.Left = Nav.Width - monitorOffField.Width

            Else
                tmpStr = Me.Width - Fix(Form2.Jahreszahl_measure.Width * 0.5) - yearWidth -
               (posOrg.Left + ToolStripButton14.Width + ToolStripButton2.Width + ToolStripButton15.Width + ToolStripButton1.Margin.Left + ToolStripButton1.Width + ToolStripButton20.Width + ToolStripButton3.Width +
                ToolStripButton32.Margin.Left + ToolStripButton43.Margin.Left + ToolStripButton44.Margin.Left + ToolStripButton43.Width + ToolStripButton44.Width + ToolStripButton32.Width + ToolStripButton33.Width +
                ToolStripLabel1.Width + ToolStripTextBox1.Margin.Left + ToolStripTextBox1.Margin.Right + ToolStripButton38.Margin.Left + ToolStripButton38.Width + ToolStripButton38.Margin.Right + ToolStripButton38.Margin.Left + ToolStripButton38.Width + ToolStripButton38.Margin.Right + ToolStripButton21.Margin.Left + ToolStripButton21.Width)

                If tmpStr < 200 Then tmpStr = 200
                ToolStripTextBox1.Width = tmpStr
                monitorOffField.Left = Nav.Width - monitorOffField.Width
            End If

        Else
            ' With the preview visible, outside layout 1, its width is subtracted; isMaximized 100
            ' measures from the window width and also moves monitorOffField, and other values
            ' measure from the header width.
            If isMaximized = 100 Then
                tmpStr = Me.Width - rightContainer.Width - (posOrg.Left + ToolStripButton14.Width + ToolStripButton2.Width + ToolStripButton15.Width + ToolStripButton1.Margin.Left + ToolStripButton1.Width + ToolStripButton20.Width + ToolStripButton3.Width +
                ToolStripButton32.Margin.Left + ToolStripButton43.Margin.Left + ToolStripButton44.Margin.Left + ToolStripButton43.Width + ToolStripButton44.Width + ToolStripButton32.Width + ToolStripButton33.Width +
                ToolStripLabel1.Width + ToolStripTextBox1.Margin.Left + ToolStripTextBox1.Margin.Right + ToolStripButton38.Margin.Left + ToolStripButton38.Width + ToolStripButton38.Margin.Right + ToolStripButton38.Margin.Left + ToolStripButton38.Width + ToolStripButton38.Margin.Right + ToolStripButton21.Margin.Left + ToolStripButton21.Width)
                If tmpStr < 200 Then tmpStr = 200
                ToolStripTextBox1.Width = tmpStr
                monitorOffField.Left = Nav.Width - monitorOffField.Width

            Else
                tmpStr = Header.Width - rightContainer.Width - (posOrg.Left + ToolStripButton14.Width + ToolStripButton2.Width + ToolStripButton15.Width + ToolStripButton1.Margin.Left + ToolStripButton1.Width + ToolStripButton20.Width + ToolStripButton3.Width +
               ToolStripButton32.Margin.Left + ToolStripButton43.Margin.Left + ToolStripButton44.Margin.Left + ToolStripButton43.Width + ToolStripButton44.Width + ToolStripButton32.Width + ToolStripButton33.Width +
               ToolStripLabel1.Width + ToolStripTextBox1.Margin.Left + ToolStripTextBox1.Margin.Right + ToolStripButton38.Margin.Left + ToolStripButton38.Width + ToolStripButton38.Margin.Right + ToolStripButton38.Margin.Left + ToolStripButton38.Width + ToolStripButton38.Margin.Right + ToolStripButton21.Margin.Left + ToolStripButton21.Width)
                If tmpStr < 200 Then tmpStr = 200
                ToolStripTextBox1.Width = tmpStr
            End If

            If intensive = 1 Then

                ' The estimate counts ten times ToolStripButton20 plus its margin; if it reaches
                ' past the year label, the label is hidden.
                If (posOrg.Left + ToolStripButton14.Width + ToolStripButton2.Width + ToolStripButton15.Width + Fix((ToolStripButton20.Width + ToolStripButton20.Margin.Left) * 10) + ToolStripLabel1.Width + ToolStripTextBox1.Width + ToolStripTextBox1.Margin.Right) > Jahreszahl.Left Then
                    Jahreszahl.Visible = False
                Else
                    If GanzerBildschirmToolStripMenuItem.Checked Then
                        Jahreszahl.Visible = False
                    Else
                        ' If neither Show_Year nor Show_Batt_Status is 1, the label's visibility
                        ' is left as it was; the hand cursor appears only when the year is shown.
                        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Year", 0) = 1 Or GetSetting("Operation Center x64 Platform", "Settings", "Show_Batt_Status", 0) = 1 Then
                            Jahreszahl.Visible = True
                            If GetSetting("Operation Center x64 Platform", "Settings", "Show_Year", 0) = 1 Then
                                Jahreszahl.Cursor = Cursors.Hand
                            Else
                                Jahreszahl.Cursor = Cursors.Default
                            End If
                        End If
                    End If
                End If

            End If
        End If

10:
        ' Mode 3 leaves here through label 12, after the toolbar sizing.
        If intensive = 3 Then
            GoTo 12
        End If

        If MenuStrip1.AutoSize = False Then
            ' Without autosize MenuStrip1 is centered in MenuStrip0 with equal margins, and
            ' menuRight is aligned to its right end.
            MenuStrip1.Width = MenuStrip0.Width - Fix(MenuStrip1.Left * 2)
        End If
        menuRight.Left = MenuStrip1.Left + MenuStrip1.Width - menuRight.Width

        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
            ' In layout 1 with Full_Screen set to 1, FullScreenHeader is sent to the back so it is
            ' docked before the other bars.
            If GetSetting("Operation Center x64 Platform", "Settings", "Full_Screen", 0) = 1 Then
                FullScreenHeader.SendToBack()

            End If
        End If

        ' The single column fills the list width minus 1.5 scrollbar widths as measured on Form2,
        ' which leaves room for a vertical scrollbar.
        ListView3.Columns.Item(0).Width = ListView3.Width - Fix(Form2.vscrollWidthMeasure.Width * 1.5)
        ListView4.Columns.Item(0).Width = ListView4.Width - Fix(Form2.vscrollWidthMeasure.Width * 1.5)

        If intensive = 1 Then


            ' Only mode 1 forces these edge controls to repaint at once.
            Mover_R.Refresh()

            Mover_B.Refresh()

            If Tastenbelegung.Visible = True Then
                Tastenbelegung.Refresh()
                Line4.Refresh()
            End If
        End If
        ' Turning the timer off and on restarts its interval, so its Tick comes one full interval
        ' after the latest layout call.
        Timer34.Enabled = False
        Timer34.Enabled = True
12:
    End Sub


End Class
