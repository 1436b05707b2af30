Partial Public Class Form3
    Inherits Form

    ''' <summary>
    ''' Runs as a one-shot layout pass for the thumbnail grid. It places P0..P199, the separator
    ''' lines and the scrollbar from the current sizes of Panel9 and P0. Under On Error Resume Next
    ''' a failing statement is skipped and the pass carries on, so a single bad control leaves that
    ''' step undone rather than stopping the layout.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' Because errors are skipped one statement at a time, a failing property set on one P
        ' control or separator does not leave the loop. The next statement still runs, i is still
        ' incremented, and the loop still ends after 200 iterations. A skipped assignment just
        ' leaves that control where the previous pass put it.
        On Error Resume Next
        ' The timer is switched off first, so each enable gives exactly one layout pass. The pass
        ' runs again only when something enables Timer1 again.
        Timer1.Enabled = False
        ' While minimized, the window sizes do not describe the grid area, so no layout is done
        ' until the window is restored.
        If WindowState = FormWindowState.Minimized Then Exit Sub

        ' A pending lastMinimized flag uses up one tick without any layout and is cleared. The
        ' next enabled tick then performs the real pass.
        If lastMinimized = 1 Then
            ' Timer1 was already disabled at the top of this tick, so returning here leaves no
            ' layout pending. Some other code has to enable Timer1 again before the grid is laid
            ' out. One flag uses up one tick, however it was set.
            lastMinimized = 0
            Exit Sub
        End If

        ' Nothing in this pass sets ListView1 visible again, so after any grid layout the list
        ' view stays hidden until other code shows it.
        ListView1.Visible = False

        ' Every separator is hidden before the pass, so only the ones placed below become visible.
        ' Otherwise lines left over from a wider or taller earlier layout would remain on screen.
        hline0.Visible = False
        ' The 36 vertical separators hline0..hline35 are all reset here. The first-row code below
        ' turns on only as many as that row needs.
        hline1.Visible = False
        hline2.Visible = False
        hline3.Visible = False
        hline4.Visible = False
        hline5.Visible = False
        hline6.Visible = False
        hline7.Visible = False
        hline8.Visible = False
        hline9.Visible = False
        hline10.Visible = False
        hline11.Visible = False
        hline12.Visible = False
        hline13.Visible = False
        hline14.Visible = False
        hline15.Visible = False
        hline16.Visible = False
        hline17.Visible = False
        hline18.Visible = False
        hline19.Visible = False
        hline20.Visible = False
        hline21.Visible = False
        hline22.Visible = False
        hline23.Visible = False
        hline24.Visible = False
        hline25.Visible = False
        hline26.Visible = False
        hline27.Visible = False
        hline28.Visible = False
        hline29.Visible = False
        hline30.Visible = False
        hline31.Visible = False
        hline32.Visible = False
        hline33.Visible = False
        hline34.Visible = False
        hline35.Visible = False

        ' The 26 horizontal bars vline0..vline25 are reset the same way. Each row start below
        ' makes one of them visible again.
        vline0.Visible = False
        vline1.Visible = False
        vline2.Visible = False
        vline3.Visible = False
        vline4.Visible = False
        vline5.Visible = False
        vline6.Visible = False
        vline7.Visible = False
        vline8.Visible = False
        vline9.Visible = False
        vline10.Visible = False
        vline11.Visible = False
        vline12.Visible = False
        vline13.Visible = False
        vline14.Visible = False
        vline15.Visible = False
        vline16.Visible = False
        vline17.Visible = False
        vline18.Visible = False
        vline19.Visible = False
        vline20.Visible = False
        vline21.Visible = False
        vline22.Visible = False
        vline23.Visible = False
        vline24.Visible = False
        vline25.Visible = False

        ' Panel13's height is recomputed on every pass from the buttons' current sizes, so font or
        ' DPI changes that alter button heights are picked up the next time the grid is laid out.
        With Panel13
            ' The height is the stacked vertical size of the listed toolstrip buttons, margins
            ' included. Adding or removing a button means editing this sum to match.
            .Height = ToolStripButton10.Margin.Top + ToolStripButton10.Height + ToolStripButton10.Margin.Bottom + ToolStripButton5.Margin.Top + ToolStripButton5.Height + ToolStripButton5.Margin.Bottom +
              ToolStripButton11.Margin.Top + ToolStripButton11.Height + ToolStripButton11.Margin.Bottom + ToolStripButton12.Margin.Top + ToolStripButton12.Height + ToolStripButton12.Margin.Bottom +
             ToolStripButton15.Margin.Top + ToolStripButton15.Height + ToolStripButton15.Margin.Bottom + ToolStripButton16.Margin.Top + ToolStripButton16.Height + ToolStripButton16.Margin.Bottom +
             ToolStripButton4.Margin.Top + ToolStripButton4.Height + ToolStripButton4.Margin.Bottom + ToolStripButton3.Margin.Top + ToolStripButton3.Height + ToolStripButton3.Margin.Bottom +
             ToolStripButton1.Margin.Top + ToolStripButton1.Height + ToolStripButton1.Margin.Bottom + ToolStripButton2.Margin.Top + ToolStripButton2.Height + ToolStripButton2.Margin.Bottom +
             ToolStripButton13.Margin.Top + ToolStripButton13.Height + ToolStripButton13.Margin.Bottom + ToolStripButton9.Margin.Top + ToolStripButton9.Height + ToolStripButton9.Margin.Bottom +
             ToolStripButton15.Margin.Top + ToolStripButton15.Height
        End With

        ' The first column takes the list view's width minus Form4.ListBox1's width. Example:
        ' ListView1 500 wide and ListBox1 120 wide give a column 380 wide.
        ListView1.Columns(0).Width = ListView1.Width - Form4.ListBox1.Width

        ' The setting is read again on every pass, not cached, so a newly saved Photo_Show_Grid
        ' value takes effect the next time Timer1 fires.
        Dim showGrid = 1
        ' GetSetting defaults to 1, so the grid is shown unless the stored Photo_Show_Grid value
        ' is exactly 0.
        If GetSetting("Operation Center x64 Platform",
                      "Settings",
                      "Photo_Show_Grid", 1) = 0 Then showGrid = 0

        ' line is the x of the current thumbnail and row is its y, both starting at the 24-pixel
        ' margin. spalte counts wrapped rows from 0. ime records that ImagesVisibleUntil has
        ' already been fixed in this pass.
        Dim line = 0, row = 24, spalte = 0, ime = 0, i = 0
        ' Each iteration handles one index i in a fixed order: step x, wrap to a new row if
        ' needed, record the visible range, place separators (first row and row starts only), then
        ' move the matching P control. The separator code relies on line, row and spalte already
        ' being updated for the current i.
        Do
            ' Each step moves right by one thumbnail width plus a 10-pixel gap. The first image is
            ' forced back to the 24 margin.
            line = line + P0.Width + 10
            ' Without this reset the first thumbnail would start at P0.Width + 10, for example 110
            ' with a 100-pixel thumbnail, instead of at the 24-pixel margin.
            If i = 0 Then
                line = 24
            End If
            ' The usable width always leaves room for the scrollbar and a 12-pixel margin, even
            ' when the scrollbar ends up hidden. Example: Panel9.Width 600 and scrollbar 17 give a
            ' limit of 571. With P0.Width 100 the x positions are 24, 134, 244, 354 and 464. The
            ' next would be 574, and 674 > 571, so image 5 wraps.
            If line + P0.Width > Panel9.Width - VScrollBar1.Width - 12 Then
                ' A wrapped image starts the new row at x 24. The next step from there gives 24 +
                ' P0.Width + 10, for example 134, so every row uses the same x positions as the
                ' first.
                line = 24
                If row = 24 Then
                    ' row is still 24 only while the first row is being filled, so i here is the
                    ' number of images on that row (5 in the example). If the panel is narrower
                    ' than one thumbnail, the wrap already happens at i = 0 and ImagesPerLine
                    ' becomes 0.
                    ImagesPerLine = i
                End If
                ' spalte is the zero-based row number of the current image. After two wraps with
                ' P0.Height 100, spalte is 2 and row is 24 + 2 * 110 = 244. The vline code below
                ' uses spalte to pick its bar.
                spalte = spalte + 1
                row = row + P0.Height + 10
                ' ImagesVisibleUntil is the index of the last image whose row fits completely.
                ' Example: with P0.Height 100 and Panel9.Height 400 the limit is 388. Rows start
                ' at 24, 134, 244 and 354, and 354 + 100 > 388. With 5 per row that row begins at
                ' i = 15, so ImagesVisibleUntil = 14.
                If row + P0.Height > Panel9.Height - 12 And ime = 0 Then
                    ' This test runs only at a wrap, so the first row always counts as visible,
                    ' even when Panel9 is shorter than one thumbnail. If the panel is so narrow
                    ' that image 0 already wraps and the second row does not fit, i is 0 here and
                    ' ImagesVisibleUntil becomes -1.
                    ImagesVisibleUntil = i - 1
                    ime = 1
                End If
            End If
            ' When all 200 thumbnails fit, the last visible index is 199.
            If i = 199 Then
                ' The wrap test for i = 199 has already run above. If image 199 opens a row that
                ' does not fit, ime is already 1 and ImagesVisibleUntil stays at 198. So
                ' ImagesVisibleUntil is assigned on every pass, either at the first overflowing
                ' row or here.
                If ime = 0 Then
                    ImagesVisibleUntil = 199
                    ime = 1
                End If
            End If
            ' With the grid turned off, only the line placement is skipped. The thumbnails are
            ' still positioned, and the lines stay hidden from the reset above.
            If showGrid = 0 Then GoTo 10
            ' The hline controls are the vertical separators. They span the full form Height and
            ' are placed only while the first row is laid out. Later rows reuse them, which works
            ' because every row restarts at 24 with the same step.
            If row = 24 Then
                ' These 36 assignments run once for every image on the first row, not just once.
                ' The values do not change within a pass, so repeating them is harmless. The lines
                ' use the form's Height, not Panel9's, so they reach past the bottom of the grid
                ' area.
                hline0.Top = 0 : hline0.Height = Height
                hline1.Top = 0 : hline1.Height = Height
                hline2.Top = 0 : hline2.Height = Height
                hline3.Top = 0 : hline3.Height = Height
                hline4.Top = 0 : hline4.Height = Height
                hline5.Top = 0 : hline5.Height = Height
                hline6.Top = 0 : hline6.Height = Height
                hline7.Top = 0 : hline7.Height = Height
                hline8.Top = 0 : hline8.Height = Height
                hline9.Top = 0 : hline9.Height = Height
                hline10.Top = 0 : hline10.Height = Height
                hline11.Top = 0 : hline11.Height = Height
                hline12.Top = 0 : hline12.Height = Height
                hline13.Top = 0 : hline13.Height = Height
                hline14.Top = 0 : hline14.Height = Height
                hline15.Top = 0 : hline15.Height = Height
                hline16.Top = 0 : hline16.Height = Height
                hline17.Top = 0 : hline17.Height = Height
                hline18.Top = 0 : hline18.Height = Height
                hline19.Top = 0 : hline19.Height = Height
                hline20.Top = 0 : hline20.Height = Height
                hline21.Top = 0 : hline21.Height = Height
                hline22.Top = 0 : hline22.Height = Height
                hline23.Top = 0 : hline23.Height = Height
                hline24.Top = 0 : hline24.Height = Height
                hline25.Top = 0 : hline25.Height = Height
                hline26.Top = 0 : hline26.Height = Height
                hline27.Top = 0 : hline27.Height = Height
                hline28.Top = 0 : hline28.Height = Height
                hline29.Top = 0 : hline29.Height = Height
                hline30.Top = 0 : hline30.Height = Height
                hline31.Top = 0 : hline31.Height = Height
                hline32.Top = 0 : hline32.Height = Height
                hline33.Top = 0 : hline33.Height = Height
                hline34.Top = 0 : hline34.Height = Height
                hline35.Top = 0 : hline35.Height = Height
                ' hlineN sits in the middle of the 10-pixel gap to the left of image N (line - 5).
                ' There are only hline0..hline35, so columns past index 35 get no separator.
                If i = 0 Then
                    ' For image 0, line is 24, so hline0 lands at x 19. That is the same x at
                    ' which every vline bar starts, so the grid's left edge and top edge meet.
                    hline0.Left = line - 5
                    hline0.Visible = True
                End If
                If i = 1 Then
                    ' For image 1, line is 24 + P0.Width + 10. With a 100-pixel thumbnail that is
                    ' 134, so hline1 sits at 129, centred in the gap between images 0 and 1.
                    hline1.Left = line - 5
                    hline1.Visible = True
                End If
                If i = 2 Then
                    hline2.Left = line - 5
                    hline2.Visible = True
                End If
                If i = 3 Then
                    hline3.Left = line - 5
                    hline3.Visible = True
                End If
                If i = 4 Then
                    hline4.Left = line - 5
                    hline4.Visible = True
                End If
                If i = 5 Then
                    hline5.Left = line - 5
                    hline5.Visible = True
                End If
                If i = 6 Then
                    hline6.Left = line - 5
                    hline6.Visible = True
                End If
                If i = 7 Then
                    hline7.Left = line - 5
                    hline7.Visible = True
                End If
                If i = 8 Then
                    hline8.Left = line - 5
                    hline8.Visible = True
                End If
                If i = 9 Then
                    hline9.Left = line - 5
                    hline9.Visible = True
                End If
                If i = 10 Then
                    hline10.Left = line - 5
                    hline10.Visible = True
                End If
                If i = 11 Then
                    hline11.Left = line - 5
                    hline11.Visible = True
                End If
                If i = 12 Then
                    hline12.Left = line - 5
                    hline12.Visible = True
                End If
                If i = 13 Then
                    hline13.Left = line - 5
                    hline13.Visible = True
                End If
                If i = 14 Then
                    hline14.Left = line - 5
                    hline14.Visible = True
                End If
                If i = 15 Then
                    hline15.Left = line - 5
                    hline15.Visible = True
                End If
                If i = 16 Then
                    hline16.Left = line - 5
                    hline16.Visible = True
                End If
                If i = 17 Then
                    hline17.Left = line - 5
                    hline17.Visible = True
                End If
                If i = 18 Then
                    hline18.Left = line - 5
                    hline18.Visible = True
                End If
                If i = 19 Then
                    hline19.Left = line - 5
                    hline19.Visible = True
                End If
                If i = 20 Then
                    hline20.Left = line - 5
                    hline20.Visible = True
                End If
                If i = 21 Then
                    hline21.Left = line - 5
                    hline21.Visible = True
                End If
                If i = 22 Then
                    hline22.Left = line - 5
                    hline22.Visible = True
                End If
                If i = 23 Then
                    hline23.Left = line - 5
                    hline23.Visible = True
                End If
                If i = 24 Then
                    hline24.Left = line - 5
                    hline24.Visible = True
                End If
                If i = 25 Then
                    hline25.Left = line - 5
                    hline25.Visible = True
                End If
                If i = 26 Then
                    hline26.Left = line - 5
                    hline26.Visible = True
                End If
                If i = 27 Then
                    hline27.Left = line - 5
                    hline27.Visible = True
                End If
                If i = 28 Then
                    hline28.Left = line - 5
                    hline28.Visible = True
                End If
                If i = 29 Then
                    hline29.Left = line - 5
                    hline29.Visible = True
                End If
                If i = 30 Then
                    hline30.Left = line - 5
                    hline30.Visible = True
                End If
                If i = 31 Then
                    hline31.Left = line - 5
                    hline31.Visible = True
                End If
                If i = 32 Then
                    hline32.Left = line - 5
                    hline32.Visible = True
                End If
                If i = 33 Then
                    hline33.Left = line - 5
                    hline33.Visible = True
                End If
                If i = 34 Then
                    hline34.Left = line - 5
                    hline34.Visible = True
                End If
                If i = 35 Then
                    hline35.Left = line - 5
                    hline35.Visible = True
                End If

                ' This is the same test as the wrap check for the next image, so it is true only
                ' for the last image on the first row. The closing separator then goes 5 pixels
                ' past that image's right edge. In the example, image 4 at 464 puts hline5 at 569.
                If line + P0.Width + 10 + P0.Width > Panel9.Width - VScrollBar1.Width - 12 Then
                    ' The closing line takes the slot of the next index, hline(i + 1), because
                    ' that image is not on the first row and its own separator is not needed. With
                    ' P0.Width 100, a row that ends at image 0 gets hline1 at 24 + 100 + 5 = 129.
                    ' If image 0 itself already wrapped, row is no longer 24 and no hline is
                    ' placed at all.
                    If i = 0 Then
                        hline1.Left = line + P0.Width + 5
                        hline1.Visible = True
                    End If
                    If i = 1 Then
                        hline2.Left = line + P0.Width + 5
                        hline2.Visible = True
                    End If
                    If i = 2 Then
                        hline3.Left = line + P0.Width + 5
                        hline3.Visible = True
                    End If
                    If i = 3 Then
                        hline4.Left = line + P0.Width + 5
                        hline4.Visible = True
                    End If
                    If i = 4 Then
                        hline5.Left = line + P0.Width + 5
                        hline5.Visible = True
                    End If
                    If i = 5 Then
                        hline6.Left = line + P0.Width + 5
                        hline6.Visible = True
                    End If
                    If i = 6 Then
                        hline7.Left = line + P0.Width + 5
                        hline7.Visible = True
                    End If
                    If i = 7 Then
                        hline8.Left = line + P0.Width + 5
                        hline8.Visible = True
                    End If
                    If i = 8 Then
                        hline9.Left = line + P0.Width + 5
                        hline9.Visible = True
                    End If
                    If i = 9 Then
                        hline10.Left = line + P0.Width + 5
                        hline10.Visible = True
                    End If
                    If i = 10 Then
                        hline11.Left = line + P0.Width + 5
                        hline11.Visible = True
                    End If
                    If i = 11 Then
                        hline12.Left = line + P0.Width + 5
                        hline12.Visible = True
                    End If
                    If i = 12 Then
                        hline13.Left = line + P0.Width + 5
                        hline13.Visible = True
                    End If
                    If i = 13 Then
                        hline14.Left = line + P0.Width + 5
                        hline14.Visible = True
                    End If
                    If i = 14 Then
                        hline15.Left = line + P0.Width + 5
                        hline15.Visible = True
                    End If
                    If i = 15 Then
                        hline16.Left = line + P0.Width + 5
                        hline16.Visible = True
                    End If
                    If i = 16 Then
                        hline17.Left = line + P0.Width + 5
                        hline17.Visible = True
                    End If
                    If i = 17 Then
                        hline18.Left = line + P0.Width + 5
                        hline18.Visible = True
                    End If
                    If i = 18 Then
                        hline19.Left = line + P0.Width + 5
                        hline19.Visible = True
                    End If
                    If i = 19 Then
                        hline20.Left = line + P0.Width + 5
                        hline20.Visible = True
                    End If
                    If i = 20 Then
                        hline21.Left = line + P0.Width + 5
                        hline21.Visible = True
                    End If
                    If i = 21 Then
                        hline22.Left = line + P0.Width + 5
                        hline22.Visible = True
                    End If
                    If i = 22 Then
                        hline23.Left = line + P0.Width + 5
                        hline23.Visible = True
                    End If
                    If i = 23 Then
                        hline24.Left = line + P0.Width + 5
                        hline24.Visible = True
                    End If
                    If i = 24 Then
                        hline25.Left = line + P0.Width + 5
                        hline25.Visible = True
                    End If
                    If i = 25 Then
                        hline26.Left = line + P0.Width + 5
                        hline26.Visible = True
                    End If
                    If i = 26 Then
                        hline27.Left = line + P0.Width + 5
                        hline27.Visible = True
                    End If
                    If i = 27 Then
                        hline28.Left = line + P0.Width + 5
                        hline28.Visible = True
                    End If
                    If i = 28 Then
                        hline29.Left = line + P0.Width + 5
                        hline29.Visible = True
                    End If
                    If i = 29 Then
                        hline30.Left = line + P0.Width + 5
                        hline30.Visible = True
                    End If
                    If i = 30 Then
                        hline31.Left = line + P0.Width + 5
                        hline31.Visible = True
                    End If
                    If i = 31 Then
                        hline32.Left = line + P0.Width + 5
                        hline32.Visible = True
                    End If
                    If i = 32 Then
                        hline33.Left = line + P0.Width + 5
                        hline33.Visible = True
                    End If
                    If i = 33 Then
                        hline34.Left = line + P0.Width + 5
                        hline34.Visible = True
                    End If
                    ' This is the last case, and it uses hline35. A first row that ends at image
                    ' 35 or later gets no closing separator, because there is no hline36.
                    If i = 34 Then
                        hline35.Left = line + P0.Width + 5
                        hline35.Visible = True
                    End If
                End If
            End If
            ' line is 24 only at the first image of each row. The vline controls are horizontal
            ' bars that start at 19 (the 24 margin minus 5) and span the form Width.
            If line = 24 Then
                ' These assignments repeat at the start of every row. They use the form's Width,
                ' so the bars run past Panel9's right edge and past the scrollbar area.
                vline0.Left = 19 : vline0.Width = Width
                vline1.Left = 19 : vline1.Width = Width
                vline2.Left = 19 : vline2.Width = Width
                vline3.Left = 19 : vline3.Width = Width
                vline4.Left = 19 : vline4.Width = Width
                vline5.Left = 19 : vline5.Width = Width
                vline6.Left = 19 : vline6.Width = Width
                vline7.Left = 19 : vline7.Width = Width
                vline8.Left = 19 : vline8.Width = Width
                vline9.Left = 19 : vline9.Width = Width
                vline10.Left = 19 : vline10.Width = Width
                vline11.Left = 19 : vline11.Width = Width
                vline12.Left = 19 : vline12.Width = Width
                vline13.Left = 19 : vline13.Width = Width
                vline14.Left = 19 : vline14.Width = Width
                vline15.Left = 19 : vline15.Width = Width
                vline16.Left = 19 : vline16.Width = Width
                vline17.Left = 19 : vline17.Width = Width
                vline18.Left = 19 : vline18.Width = Width
                vline19.Left = 19 : vline19.Width = Width
                vline20.Left = 19 : vline20.Width = Width
                vline21.Left = 19 : vline21.Width = Width
                vline22.Left = 19 : vline22.Width = Width
                vline23.Left = 19 : vline23.Width = Width
                vline24.Left = 19 : vline24.Width = Width
                vline25.Left = 19 : vline25.Width = Width
                ' vlineN goes 5 pixels above row N. Only vline0..vline25 exist, so rows past 25
                ' get no bar, and only the bars above rows are placed.
                If spalte = 0 Then
                    ' For row 0, row is 24, so vline0.Top is 19. With P0.Height 100, row 1 starts
                    ' at 134 and vline1 goes to 129, in the middle of the 10-pixel gap between the
                    ' rows. Bars are placed for rows below the visible area as well, up to
                    ' vline25.
                    vline0.Top = row - 5
                    vline0.Visible = True
                End If
                If spalte = 1 Then
                    vline1.Top = row - 5
                    vline1.Visible = True
                End If
                If spalte = 2 Then
                    vline2.Top = row - 5
                    vline2.Visible = True
                End If
                If spalte = 3 Then
                    vline3.Top = row - 5
                    vline3.Visible = True
                End If
                If spalte = 4 Then
                    vline4.Top = row - 5
                    vline4.Visible = True
                End If
                If spalte = 5 Then
                    vline5.Top = row - 5
                    vline5.Visible = True
                End If
                If spalte = 6 Then
                    vline6.Top = row - 5
                    vline6.Visible = True
                End If
                If spalte = 7 Then
                    vline7.Top = row - 5
                    vline7.Visible = True
                End If
                If spalte = 8 Then
                    vline8.Top = row - 5
                    vline8.Visible = True
                End If
                If spalte = 9 Then
                    vline9.Top = row - 5
                    vline9.Visible = True
                End If
                If spalte = 10 Then
                    vline10.Top = row - 5
                    vline10.Visible = True
                End If
                If spalte = 11 Then
                    vline11.Top = row - 5
                    vline11.Visible = True
                End If
                If spalte = 12 Then
                    vline12.Top = row - 5
                    vline12.Visible = True
                End If
                If spalte = 13 Then
                    vline13.Top = row - 5
                    vline13.Visible = True
                End If
                If spalte = 14 Then
                    vline14.Top = row - 5
                    vline14.Visible = True
                End If
                If spalte = 15 Then
                    vline15.Top = row - 5
                    vline15.Visible = True
                End If
                If spalte = 16 Then
                    vline16.Top = row - 5
                    vline16.Visible = True
                End If
                If spalte = 17 Then
                    vline17.Top = row - 5
                    vline17.Visible = True
                End If
                If spalte = 18 Then
                    vline18.Top = row - 5
                    vline18.Visible = True
                End If
                If spalte = 19 Then
                    vline19.Top = row - 5
                    vline19.Visible = True
                End If
                If spalte = 20 Then
                    vline20.Top = row - 5
                    vline20.Visible = True
                End If
                If spalte = 21 Then
                    vline21.Top = row - 5
                    vline21.Visible = True
                End If
                If spalte = 22 Then
                    vline22.Top = row - 5
                    vline22.Visible = True
                End If
                If spalte = 23 Then
                    vline23.Top = row - 5
                    vline23.Visible = True
                End If
                If spalte = 24 Then
                    vline24.Top = row - 5
                    vline24.Visible = True
                End If
                If spalte = 25 Then
                    vline25.Top = row - 5
                    vline25.Visible = True
                End If

            End If

10:
            ' All 200 thumbnails are positioned by index, including those outside the visible
            ' area. Every step uses P0's width and height, so the layout assumes all thumbnails
            ' share P0's size.
            If i = 0 Then P0.Left = line : P0.Top = row
            ' Exactly one of these 200 tests matches in each iteration, so each P control is moved
            ' once per pass. Thumbnails beyond the visible rows get positions further down Panel9.
            If i = 1 Then P1.Left = line : P1.Top = row
            If i = 2 Then P2.Left = line : P2.Top = row
            If i = 3 Then P3.Left = line : P3.Top = row
            If i = 4 Then P4.Left = line : P4.Top = row
            If i = 5 Then P5.Left = line : P5.Top = row
            If i = 6 Then P6.Left = line : P6.Top = row
            If i = 7 Then P7.Left = line : P7.Top = row
            If i = 8 Then P8.Left = line : P8.Top = row
            If i = 9 Then P9.Left = line : P9.Top = row
            If i = 10 Then P10.Left = line : P10.Top = row
            If i = 11 Then P11.Left = line : P11.Top = row
            If i = 12 Then P12.Left = line : P12.Top = row
            If i = 13 Then P13.Left = line : P13.Top = row
            If i = 14 Then P14.Left = line : P14.Top = row
            If i = 15 Then P15.Left = line : P15.Top = row
            If i = 16 Then P16.Left = line : P16.Top = row
            If i = 17 Then P17.Left = line : P17.Top = row
            If i = 18 Then P18.Left = line : P18.Top = row
            If i = 19 Then P19.Left = line : P19.Top = row
            If i = 20 Then P20.Left = line : P20.Top = row
            If i = 21 Then P21.Left = line : P21.Top = row
            If i = 22 Then P22.Left = line : P22.Top = row
            If i = 23 Then P23.Left = line : P23.Top = row
            If i = 24 Then P24.Left = line : P24.Top = row
            If i = 25 Then P25.Left = line : P25.Top = row
            If i = 26 Then P26.Left = line : P26.Top = row
            If i = 27 Then P27.Left = line : P27.Top = row
            If i = 28 Then P28.Left = line : P28.Top = row
            If i = 29 Then P29.Left = line : P29.Top = row
            If i = 30 Then P30.Left = line : P30.Top = row
            If i = 31 Then P31.Left = line : P31.Top = row
            If i = 32 Then P32.Left = line : P32.Top = row
            If i = 33 Then P33.Left = line : P33.Top = row
            If i = 34 Then P34.Left = line : P34.Top = row
            If i = 35 Then P35.Left = line : P35.Top = row
            If i = 36 Then P36.Left = line : P36.Top = row
            If i = 37 Then P37.Left = line : P37.Top = row
            If i = 38 Then P38.Left = line : P38.Top = row
            If i = 39 Then P39.Left = line : P39.Top = row
            If i = 40 Then P40.Left = line : P40.Top = row
            If i = 41 Then P41.Left = line : P41.Top = row
            If i = 42 Then P42.Left = line : P42.Top = row
            If i = 43 Then P43.Left = line : P43.Top = row
            If i = 44 Then P44.Left = line : P44.Top = row
            If i = 45 Then P45.Left = line : P45.Top = row
            If i = 46 Then P46.Left = line : P46.Top = row
            If i = 47 Then P47.Left = line : P47.Top = row
            If i = 48 Then P48.Left = line : P48.Top = row
            If i = 49 Then P49.Left = line : P49.Top = row
            If i = 50 Then P50.Left = line : P50.Top = row
            If i = 51 Then P51.Left = line : P51.Top = row
            If i = 52 Then P52.Left = line : P52.Top = row
            If i = 53 Then P53.Left = line : P53.Top = row
            If i = 54 Then P54.Left = line : P54.Top = row
            If i = 55 Then P55.Left = line : P55.Top = row
            If i = 56 Then P56.Left = line : P56.Top = row
            If i = 57 Then P57.Left = line : P57.Top = row
            If i = 58 Then P58.Left = line : P58.Top = row
            If i = 59 Then P59.Left = line : P59.Top = row
            If i = 60 Then P60.Left = line : P60.Top = row
            If i = 61 Then P61.Left = line : P61.Top = row
            If i = 62 Then P62.Left = line : P62.Top = row
            If i = 63 Then P63.Left = line : P63.Top = row
            If i = 64 Then P64.Left = line : P64.Top = row
            If i = 65 Then P65.Left = line : P65.Top = row
            If i = 66 Then P66.Left = line : P66.Top = row
            If i = 67 Then P67.Left = line : P67.Top = row
            If i = 68 Then P68.Left = line : P68.Top = row
            If i = 69 Then P69.Left = line : P69.Top = row
            If i = 70 Then P70.Left = line : P70.Top = row
            If i = 71 Then P71.Left = line : P71.Top = row
            If i = 72 Then P72.Left = line : P72.Top = row
            If i = 73 Then P73.Left = line : P73.Top = row
            If i = 74 Then P74.Left = line : P74.Top = row
            If i = 75 Then P75.Left = line : P75.Top = row
            If i = 76 Then P76.Left = line : P76.Top = row
            If i = 77 Then P77.Left = line : P77.Top = row
            If i = 78 Then P78.Left = line : P78.Top = row
            If i = 79 Then P79.Left = line : P79.Top = row
            If i = 80 Then P80.Left = line : P80.Top = row
            If i = 81 Then P81.Left = line : P81.Top = row
            If i = 82 Then P82.Left = line : P82.Top = row
            If i = 83 Then P83.Left = line : P83.Top = row
            If i = 84 Then P84.Left = line : P84.Top = row
            If i = 85 Then P85.Left = line : P85.Top = row
            If i = 86 Then P86.Left = line : P86.Top = row
            If i = 87 Then P87.Left = line : P87.Top = row
            If i = 88 Then P88.Left = line : P88.Top = row
            If i = 89 Then P89.Left = line : P89.Top = row
            If i = 90 Then P90.Left = line : P90.Top = row
            If i = 91 Then P91.Left = line : P91.Top = row
            If i = 92 Then P92.Left = line : P92.Top = row
            If i = 93 Then P93.Left = line : P93.Top = row
            If i = 94 Then P94.Left = line : P94.Top = row
            If i = 95 Then P95.Left = line : P95.Top = row
            If i = 96 Then P96.Left = line : P96.Top = row
            If i = 97 Then P97.Left = line : P97.Top = row
            If i = 98 Then P98.Left = line : P98.Top = row
            If i = 99 Then P99.Left = line : P99.Top = row
            If i = 100 Then P100.Left = line : P100.Top = row
            If i = 101 Then P101.Left = line : P101.Top = row
            If i = 102 Then P102.Left = line : P102.Top = row
            If i = 103 Then P103.Left = line : P103.Top = row
            If i = 104 Then P104.Left = line : P104.Top = row
            If i = 105 Then P105.Left = line : P105.Top = row
            If i = 106 Then P106.Left = line : P106.Top = row
            If i = 107 Then P107.Left = line : P107.Top = row
            If i = 108 Then P108.Left = line : P108.Top = row
            If i = 109 Then P109.Left = line : P109.Top = row
            If i = 110 Then P110.Left = line : P110.Top = row
            If i = 111 Then P111.Left = line : P111.Top = row
            If i = 112 Then P112.Left = line : P112.Top = row
            If i = 113 Then P113.Left = line : P113.Top = row
            If i = 114 Then P114.Left = line : P114.Top = row
            If i = 115 Then P115.Left = line : P115.Top = row
            If i = 116 Then P116.Left = line : P116.Top = row
            If i = 117 Then P117.Left = line : P117.Top = row
            If i = 118 Then P118.Left = line : P118.Top = row
            If i = 119 Then P119.Left = line : P119.Top = row
            If i = 120 Then P120.Left = line : P120.Top = row
            If i = 121 Then P121.Left = line : P121.Top = row
            If i = 122 Then P122.Left = line : P122.Top = row
            If i = 123 Then P123.Left = line : P123.Top = row
            If i = 124 Then P124.Left = line : P124.Top = row
            If i = 125 Then P125.Left = line : P125.Top = row
            If i = 126 Then P126.Left = line : P126.Top = row
            If i = 127 Then P127.Left = line : P127.Top = row
            If i = 128 Then P128.Left = line : P128.Top = row
            If i = 129 Then P129.Left = line : P129.Top = row
            If i = 130 Then P130.Left = line : P130.Top = row
            If i = 131 Then P131.Left = line : P131.Top = row
            If i = 132 Then P132.Left = line : P132.Top = row
            If i = 133 Then P133.Left = line : P133.Top = row
            If i = 134 Then P134.Left = line : P134.Top = row
            If i = 135 Then P135.Left = line : P135.Top = row
            If i = 136 Then P136.Left = line : P136.Top = row
            If i = 137 Then P137.Left = line : P137.Top = row
            If i = 138 Then P138.Left = line : P138.Top = row
            If i = 139 Then P139.Left = line : P139.Top = row
            If i = 140 Then P140.Left = line : P140.Top = row
            If i = 141 Then P141.Left = line : P141.Top = row
            If i = 142 Then P142.Left = line : P142.Top = row
            If i = 143 Then P143.Left = line : P143.Top = row
            If i = 144 Then P144.Left = line : P144.Top = row
            If i = 145 Then P145.Left = line : P145.Top = row
            If i = 146 Then P146.Left = line : P146.Top = row
            If i = 147 Then P147.Left = line : P147.Top = row
            If i = 148 Then P148.Left = line : P148.Top = row
            If i = 149 Then P149.Left = line : P149.Top = row
            If i = 150 Then P150.Left = line : P150.Top = row
            If i = 151 Then P151.Left = line : P151.Top = row
            If i = 152 Then P152.Left = line : P152.Top = row
            If i = 153 Then P153.Left = line : P153.Top = row
            If i = 154 Then P154.Left = line : P154.Top = row
            If i = 155 Then P155.Left = line : P155.Top = row
            If i = 156 Then P156.Left = line : P156.Top = row
            If i = 157 Then P157.Left = line : P157.Top = row
            If i = 158 Then P158.Left = line : P158.Top = row
            If i = 159 Then P159.Left = line : P159.Top = row
            If i = 160 Then P160.Left = line : P160.Top = row
            If i = 161 Then P161.Left = line : P161.Top = row
            If i = 162 Then P162.Left = line : P162.Top = row
            If i = 163 Then P163.Left = line : P163.Top = row
            If i = 164 Then P164.Left = line : P164.Top = row
            If i = 165 Then P165.Left = line : P165.Top = row
            If i = 166 Then P166.Left = line : P166.Top = row
            If i = 167 Then P167.Left = line : P167.Top = row
            If i = 168 Then P168.Left = line : P168.Top = row
            If i = 169 Then P169.Left = line : P169.Top = row
            If i = 170 Then P170.Left = line : P170.Top = row
            If i = 171 Then P171.Left = line : P171.Top = row
            If i = 172 Then P172.Left = line : P172.Top = row
            If i = 173 Then P173.Left = line : P173.Top = row
            If i = 174 Then P174.Left = line : P174.Top = row
            If i = 175 Then P175.Left = line : P175.Top = row
            If i = 176 Then P176.Left = line : P176.Top = row
            If i = 177 Then P177.Left = line : P177.Top = row
            If i = 178 Then P178.Left = line : P178.Top = row
            If i = 179 Then P179.Left = line : P179.Top = row
            If i = 180 Then P180.Left = line : P180.Top = row
            If i = 181 Then P181.Left = line : P181.Top = row
            If i = 182 Then P182.Left = line : P182.Top = row
            If i = 183 Then P183.Left = line : P183.Top = row
            If i = 184 Then P184.Left = line : P184.Top = row
            If i = 185 Then P185.Left = line : P185.Top = row
            If i = 186 Then P186.Left = line : P186.Top = row
            If i = 187 Then P187.Left = line : P187.Top = row
            If i = 188 Then P188.Left = line : P188.Top = row
            If i = 189 Then P189.Left = line : P189.Top = row
            If i = 190 Then P190.Left = line : P190.Top = row
            If i = 191 Then P191.Left = line : P191.Top = row
            If i = 192 Then P192.Left = line : P192.Top = row
            If i = 193 Then P193.Left = line : P193.Top = row
            If i = 194 Then P194.Left = line : P194.Top = row
            If i = 195 Then P195.Left = line : P195.Top = row
            If i = 196 Then P196.Left = line : P196.Top = row
            If i = 197 Then P197.Left = line : P197.Top = row
            If i = 198 Then P198.Left = line : P198.Top = row
            If i = 199 Then P199.Left = line : P199.Top = row

            ' Exactly 200 iterations run (i from 0 to 199), one for each P control.
            i += 1
        Loop Until i = 200
        ' ImagesVisibleUntil is always assigned during the loop, so the copy taken here reflects
        ' the current Panel9 and P0 sizes. The scrollbar calculation below then divides by this
        ' copy.
        ImagesVisibleUntilCopy = ImagesVisibleUntil
        ' When the file count in Form4.Dateien does not exceed ImagesVisibleUntil, no paging is
        ' offered. The scrollbar is hidden and keyboard focus goes to getKeys.
        If Form4.Dateien.Items.Count <= ImagesVisibleUntil Then
            ' The comparison is against an index, not a count. With ImagesVisibleUntil 14, 14
            ' files hide the scrollbar and 15 files show it. Setting Maximum here drops any larger
            ' range left over from an earlier pass with more files.
            VScrollBar1.Maximum = 1
            VScrollBar1.Visible = False
            getKeys.Focus()
        Else

            ' ImagesVisibleUntilCopy already holds this pass's value, set right after the loop,
            ' so a size change reaches the scrollbar in the same pass. Example: copy 14, 100 files
            ' and 5 per row give Fix(100 / 14) = 7, then 14 * 7 + 14 + 1 - 5 = 108.
            VScrollBar1.Maximum = Fix(ImagesVisibleUntilCopy * Fix(Form4.Dateien.Items.Count / ImagesVisibleUntilCopy)) + ImagesVisibleUntilCopy + 1 - ImagesPerLine
            ' One page step moves by a whole screen of images (copy + 1, so 15 in the example).
            ' One small step moves by one row.
            VScrollBar1.LargeChange = ImagesVisibleUntilCopy + 1
            ' ImagesPerLine is assigned only when the first row wraps. If all 200 thumbnails fit
            ' on one row, this pass keeps the value from an earlier pass. A value of 0, from a
            ' panel narrower than one thumbnail, gives a small step of 0.
            VScrollBar1.SmallChange = ImagesPerLine
            ' ImagesStart must lie within the Minimum..Maximum set above, or the assignment raises
            ' an error and the line is skipped.
            VScrollBar1.Value = ImagesStart

            ' Focus goes to the scrollbar so the keyboard can page through the images.
            VScrollBar1.Focus()

        End If

20:     VScrollBar1_ValueChanged(Me, e)

        ' The copy keeps this pass's visible count after the scrollbar has been set up.
        ImagesVisibleUntilCopy = ImagesVisibleUntil
    End Sub


End Class
