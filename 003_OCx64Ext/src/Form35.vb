''' <summary>
''' A correction stamp for the image in PictureBox1. Shift+click records a source point and a copy
''' of the image. Later clicks and drags blend source pixels, or with U held the local mean colour,
''' into the image through a greyscale mask that updateStamp loads into mxy. Shift and U are tracked
''' in shiftPressed and uPressed, and the scroll bars, buttons and track bar forward their key
''' events to the form handlers. Each new click saves the prior image in PictureBox2 for one undo
''' level and sets changes, which the closing handler checks before discarding. Button6 hands the
''' result back to Form29.
''' </summary>
Public Class Form35
    ''' <summary>
    ''' baseX and baseY hold the Shift+click source point, and baseX2 and baseY2 hold the point
    ''' where the current stroke began, so a pixel at px reads its source at baseX + (px - baseX2).
    ''' </summary>
    Dim baseX, baseY, baseX2, baseY2
    ''' <summary>
    ''' changes is 1 once the image was edited; changesOld keeps its value from before the latest
    ''' click so undo can restore it.
    ''' </summary>
    Dim changes = 0
    Dim changesOld = 0
    ''' <summary>
    ''' isMoving is 1 while a drag forwards MouseMove to MouseDown, which keeps a drag from taking a
    ''' new undo snapshot or stroke origin; MouseUp resets it.
    ''' </summary>
    Dim isMoving = 0
    ''' <summary>
    ''' Stamp mask, indexed (column, row) with both offset by the half-size a; 61 by 61 entries fit
    ''' the largest stamp, where a = 30.
    ''' </summary>
    Dim mxy(60, 60) As Color
    ''' <summary>
    ''' sampleTaken is 0 before any Shift+click, 1 once a source was taken and 2 after undo; cloning
    ''' accepts any nonzero value, but checkUpdateStamp only rebuilds the mask at 1.
    ''' </summary>
    Dim sampleTaken = 0
    Dim shiftPressed = 0
    ''' <summary>
    ''' steps is 1 while an undoable click exists; undo clears it and disables Button6.
    ''' </summary>
    Dim steps
    Dim uPressed = 0
    Dim bitmap0 As Bitmap

    ''' <summary>
    ''' Clears mxy and fills it from the matrix image matching TrackBar1, with the same half-size a
    ''' = value * 5 that MouseDown uses, so value 4 gives a = 20 and reads the top-left 41 by 41
    ''' pixels. Track bar values other than 2 to 6 leave every entry at the default Color, whose
    ''' alpha of 0 makes the painting weight 0. Each image is read through a temporary Bitmap that
    ''' is disposed afterwards.
    ''' </summary>
    Sub updateStamp()

        On Error Resume Next
        ReDim mxy(60, 60)
        If TrackBar1.Value = 2 Then
            Dim bitmap As Bitmap = New Bitmap(Matrix_20x20.Image)
            Dim i As Integer
            Dim j As Integer
            Dim a As Integer
            a = 10
            For i = -a To a
                For j = -a To a
                    mxy(j + a, i + a) = bitmap.GetPixel(j + a, i + a)
                Next
            Next
            bitmap.Dispose()
        End If
        If TrackBar1.Value = 3 Then
            Dim bitmap As Bitmap = New Bitmap(Matrix_30x30.Image)
            Dim i As Integer
            Dim j As Integer
            Dim a As Integer
            a = 15
            For i = -a To a
                For j = -a To a
                    mxy(j + a, i + a) = bitmap.GetPixel(j + a, i + a)
                Next
            Next
            bitmap.Dispose()
        End If

        If TrackBar1.Value = 4 Then
            Dim bitmap As Bitmap = New Bitmap(Matrix_40x40.Image)
            Dim i As Integer
            Dim j As Integer
            Dim a As Integer
            a = 20
            For i = -a To a
                For j = -a To a
                    mxy(j + a, i + a) = bitmap.GetPixel(j + a, i + a)
                Next
            Next
            bitmap.Dispose()
        End If
        If TrackBar1.Value = 5 Then
            Dim bitmap As Bitmap = New Bitmap(Matrix_50x50.Image)
            Dim i As Integer
            Dim j As Integer
            Dim a As Integer
            a = 25
            For i = -a To a
                For j = -a To a
                    mxy(j + a, i + a) = bitmap.GetPixel(j + a, i + a)
                Next
            Next
            bitmap.Dispose()
        End If
        If TrackBar1.Value = 6 Then
            Dim bitmap As Bitmap = New Bitmap(Matrix_60x60.Image)
            Dim i As Integer
            Dim j As Integer
            Dim a As Integer
            a = 30
            For i = -a To a
                For j = -a To a
                    mxy(j + a, i + a) = bitmap.GetPixel(j + a, i + a)
                Next
            Next
            bitmap.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Asks only when changes is 1, in English when Form1.lang holds "1" and in German otherwise;
    ''' answering No cancels the close and keeps the edit state, while any other outcome clears both
    ''' flags.
    ''' </summary>
    Private Sub Form35_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next

        If changes = 1 Then
            Dim rc As Object
            If Form1.lang.Text = "1" Then
                rc = MsgBox("Do you really want to discard the changes?", MsgBoxStyle.YesNo _
                    Or MsgBoxStyle.Question Or MsgBoxStyle.SystemModal, "Correction Stamp")
            Else
                rc = MsgBox("Möchten Sie die Änderungen wirklich verwerfen?", MsgBoxStyle.YesNo _
                    Or MsgBoxStyle.Question Or MsgBoxStyle.SystemModal, "Korrekturstempel")
            End If
            If rc = vbNo Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        changes = 0
        changesOld = 0
    End Sub

    ''' <summary>
    ''' Escape closes the form, which still passes through the discard prompt in FormClosing.
    ''' </summary>
    Private Sub Form35_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.ShiftKey Then
            shiftPressed = 1
        End If
        If e.KeyCode = Keys.U Then
            uPressed = 1
        End If
        If e.KeyCode = Keys.Escape Then
            Close()
        End If
    End Sub

    Private Sub Form35_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyUp
        On Error Resume Next
        If e.KeyCode = Keys.ShiftKey Then
            shiftPressed = 0
        End If
        If e.KeyCode = Keys.U Then
            uPressed = 0
        End If
    End Sub

    ''' <summary>
    ''' Restores the size saved by TrackBar1_Scroll, defaulting to 3, which gives a = 15 and a 31 by
    ''' 31 stamp.
    ''' </summary>
    Private Sub Form35_Load(ByVal sender As Object, e As EventArgs) Handles Me.Load
        On Error Resume Next
        TrackBar1.Value = GetSetting("Operation Center x64 Platform", "Settings", "Stamp_Size", 3)
        Icon = Form1.Icon
    End Sub

    ''' <summary>
    ''' Shows each scroll bar only when the image overflows in that direction and counts the hidden
    ''' bars in flags. Only when both bars are visible does Panel4 fill the corner and the
    ''' horizontal bar start right of the vertical one. Scrolling is then reset so the image starts
    ''' at the top.
    ''' </summary>
    Sub Resizing()
        On Error Resume Next
        Dim flags As Integer = 0

        'Vertikale Scrollbar
        If PictureBox1.Height - Me.Height + HScrollBar1.Height * 2 < 0 Then
            VScrollBar1.Visible = False
            flags += 1
        Else
            VScrollBar1.Maximum = PictureBox1.Height - Panel1.Height + HScrollBar1.Height * 2
            VScrollBar1.Visible = True
        End If
        'Horizontale Scrollbar
        If PictureBox1.Width - Me.Width + Panel1.Width + VScrollBar1.Width * 2 < 0 Then
            HScrollBar1.Visible = False
            flags += 1
        Else
            HScrollBar1.Maximum = PictureBox1.Width - Panel5.Width + VScrollBar1.Width * 2
            HScrollBar1.Visible = True
        End If

        'scrollbars resizing and positioning
        If flags > 0 Then
            'keine oder eine Scrollbar
            Panel4.Visible = False
            VScrollBar1.Height = Panel1.Height
            HScrollBar1.Left = 0
            HScrollBar1.Width = My.Computer.Screen.Bounds.Width - Panel1.Width
            HScrollBar1.Top = My.Computer.Screen.Bounds.Height - HScrollBar1.Height
        Else
            'zwei Scrollbars
            Panel4.Visible = True
            VScrollBar1.Height = Panel1.Height - HScrollBar1.Height
            HScrollBar1.Left = VScrollBar1.Width
            HScrollBar1.Width = Panel5.Width - VScrollBar1.Width
            HScrollBar1.Top = Panel1.Height - HScrollBar1.Height
            Panel4.Left = 0
            Panel4.Width = VScrollBar1.Width
            Panel4.Height = HScrollBar1.Height
            Panel4.Top = HScrollBar1.Top
        End If

        'image positioning
        VScrollBar1.Value = 0
        HScrollBar1.Value = 0
        PictureBox1.Top = 0
        ' The image's left edge follows the same width and height tests: with no horizontal
        ' overflow it is placed at Panel5's width minus the image width.
        If PictureBox1.Width - Me.Width + Panel1.Width + VScrollBar1.Width * 2 < 0 Then
            PictureBox1.Left = Panel5.Width - PictureBox1.Width
        ElseIf PictureBox1.Height - Me.Height + HScrollBar1.Height * 2 < 0 Then
            PictureBox1.Left = 0
        Else
            PictureBox1.Left = VScrollBar1.Width
        End If
        Timer1.Enabled = False
        Timer1.Enabled = True

    End Sub


    ''' <summary>
    ''' Forwarding keys keeps Shift and U tracked whichever control has focus.
    ''' </summary>
    Private Sub HScrollBar1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles HScrollBar1.KeyDown
        On Error Resume Next
        Form35_KeyDown(Me, e)
    End Sub

    Private Sub HScrollBar1_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles HScrollBar1.KeyUp
        On Error Resume Next
        Form35_KeyUp(Me, e)
    End Sub

    ''' <summary>
    ''' When Panel4 is shown, the offset includes the vertical bar's width, matching the layout set
    ''' by Resizing.
    ''' </summary>
    Private Sub HScrollBar1_Scroll(ByVal sender As Object, e As ScrollEventArgs) Handles HScrollBar1.Scroll
        On Error Resume Next
        If Panel4.Visible Then
            PictureBox1.Left = VScrollBar1.Width - HScrollBar1.Value
        Else
            PictureBox1.Left = -HScrollBar1.Value
        End If
    End Sub

    Private Sub VScrollBar1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles VScrollBar1.KeyDown
        On Error Resume Next
        Form35_KeyDown(Me, e)
    End Sub

    Private Sub VScrollBar1_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles VScrollBar1.KeyUp
        On Error Resume Next
        Form35_KeyUp(Me, e)
    End Sub

    Private Sub VScrollBar1_Scroll(sender As Object, e As ScrollEventArgs) Handles VScrollBar1.Scroll
        PictureBox1.Top = -VScrollBar1.Value
    End Sub

    ''' <summary>
    ''' Dragging with the left button replays MouseDown with isMoving set, so each move paints one
    ''' more dab within the same undo step.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            isMoving = 1
            PictureBox1_MouseDown(Me, e)
        End If
    End Sub

    Private Sub Button2_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        On Error Resume Next
        Form35_KeyDown(Me, e)
    End Sub

    Private Sub Button2_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs)
        On Error Resume Next
        Form35_KeyUp(Me, e)
    End Sub

    ''' <summary>
    ''' createUndo runs before both of Form29's images are replaced with clones of the edited image.
    ''' changes is cleared before Close so FormClosing does not prompt.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button6.Click
        On Error Resume Next
        Form29.createUndo()
        Form29.PictureBox2.Image = PictureBox1.Image.Clone
        Form29.PictureBox1.Image = PictureBox1.Image.Clone
        changes = 0
        changesOld = 0
        Form29.setChanges()
        Form29.updateInfo()
        Me.Hide()
        Form29.Hide()
        Form29.Hide()
        Form29.Show()
        Me.Close()
    End Sub

    Private Sub Button6_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Button6.KeyDown
        On Error Resume Next
        Form35_KeyDown(Me, e)
    End Sub

    Private Sub Button6_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Button6.KeyUp
        On Error Resume Next
        Form35_KeyUp(Me, e)
    End Sub

    Private Sub TrackBar1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TrackBar1.KeyDown
        On Error Resume Next
        Form35_KeyDown(Me, e)
    End Sub

    Private Sub TrackBar1_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TrackBar1.KeyUp
        On Error Resume Next
        Form35_KeyUp(Me, e)
    End Sub

    ''' <summary>
    ''' The size is saved at once, but the mask rebuild waits for Timer2; each scroll restarts the
    ''' timer, so a run of scroll events leads to one rebuild. The AppStarting cursor marks the
    ''' pending rebuild when a source exists.
    ''' </summary>
    Private Sub TrackBar1_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles TrackBar1.Scroll
        On Error Resume Next
        SaveSetting("Operation Center x64 Platform", "Settings", "Stamp_Size", TrackBar1.Value)

        If sampleTaken = 1 Then
            Cursor = Cursors.AppStarting
        End If

        Timer2.Enabled = False
        Timer2.Enabled = True

    End Sub

    ''' <summary>
    ''' Restores the image saved by the last new click and the changes flag from before it; there is
    ''' one level only, because PictureBox2 holds a single snapshot. With sampleTaken at 2, cloning
    ''' still works from the kept bitmap0, but size changes no longer rebuild the mask through
    ''' Timer2.
    ''' </summary>
    Private Sub UndoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles UndoToolStripMenuItem.Click
        On Error Resume Next
        changes = changesOld
        PictureBox1.Image = PictureBox2.Image.Clone
        sampleTaken = 2
        If steps = 1 Then
            steps = 0
            Button6.Enabled = False
            Me.AcceptButton = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Shift+click takes the source point and builds the stamp. Then a click or drag copies the source
    ''' area, weighted by the mask (dark = fully copied), to the mouse; the source moves with the drag.
    ''' With U held the area under the mask is obscured with its mean colour instead.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        On Error Resume Next
        If e.Button <> MouseButtons.Left Then Exit Sub
        ' a is the stamp half-size: track bar value 3 gives a = 15, a 31 by 31 square centred on
        ' the mouse.
        Dim a As Integer = TrackBar1.Value * 5
        If shiftPressed = 1 Then
            baseX = e.X
            baseY = e.Y
            ' The source is read from a copy, so a drag does not copy its own strokes again.
            bitmap0 = New Bitmap(PictureBox1.Image)
            sampleTaken = 1
            updateStamp()
            Exit Sub
        End If
        ' Cloning needs a source from Shift+click, while the U mode needs none and rebuilds the
        ' mask on each call so it exists even when no Shift+click built it.
        If uPressed = 0 And sampleTaken = 0 Then Exit Sub
        If uPressed = 0 And bitmap0 Is Nothing Then Exit Sub
        If uPressed = 1 Then updateStamp()

        If isMoving = 0 Then
            ' Each new click is one step that Ctrl+Z can undo.
            changesOld = changes
            ' PictureBox2 keeps the untouched clone, and PictureBox1 receives a fresh copy that is
            ' painted in place.
            PictureBox2.Image = PictureBox1.Image.Clone
            PictureBox1.Image = New Bitmap(PictureBox1.Image)
            baseX2 = e.X
            baseY2 = e.Y
            steps = 1
            Button6.Enabled = True
            Me.AcceptButton = Button6
        End If
        changes = 1

        Dim bmp As Bitmap = PictureBox1.Image
        Dim i, j, px, py, sx, sy As Integer
        Dim meanR, meanG, meanB, cnt As Double
        ' The U mode takes the unweighted mean of every in-bounds pixel in the square; if the
        ' whole square lies outside the image, nothing is drawn.
        If uPressed = 1 Then
            For i = -a To a
                For j = -a To a
                    px = e.X + j : py = e.Y + i
                    If px >= 0 And py >= 0 And px < bmp.Width And py < bmp.Height Then
                        Dim c0 As Color = bmp.GetPixel(px, py)
                        meanR += c0.R : meanG += c0.G : meanB += c0.B : cnt += 1
                    End If
                Next
            Next
            If cnt = 0 Then Exit Sub
            meanR /= cnt : meanG /= cnt : meanB /= cnt
        End If
        For i = -a To a
            For j = -a To a
                px = e.X + j : py = e.Y + i
                If px < 0 Or py < 0 Or px >= bmp.Width Or py >= bmp.Height Then Continue For
                Dim m As Color = mxy(j + a, i + a)
                ' The weight is mask darkness times mask opacity, from 0 to 1: opaque black gives
                ' 1, opaque grey 128 gives (255 - 128) / 255 ≈ 0.50, and white or transparent
                ' gives 0. CInt makes the channel sum Integer instead of Byte.
                Dim w As Double = (255 - (CInt(m.R) + m.G + m.B) / 3) / 255 * m.A / 255
                If w <= 0 Then Continue For
                Dim dst As Color = bmp.GetPixel(px, py)
                Dim r, g, b As Double
                If uPressed = 1 Then
                    r = meanR : g = meanG : b = meanB
                Else
                    ' With source baseX = 50 and stroke start baseX2 = 200, the pixel at px = 205
                    ' reads sx = 55. baseX2 stays fixed during a drag, so the source follows the
                    ' mouse, and source points outside bitmap0 are skipped.
                    sx = baseX + (px - baseX2) : sy = baseY + (py - baseY2)
                    If sx < 0 Or sy < 0 Or sx >= bitmap0.Width Or sy >= bitmap0.Height Then Continue For
                    Dim src As Color = bitmap0.GetPixel(sx, sy)
                    r = src.R : g = src.G : b = src.B
                End If
                ' Linear blend toward the target colour that keeps the destination alpha: dst.R =
                ' 200, r = 100 and w = 0.5 give 150. Because w lies within 0 to 1, each result
                ' stays between the two inputs.
                bmp.SetPixel(px, py, Color.FromArgb(dst.A, CInt(dst.R + (r - dst.R) * w), CInt(dst.G + (g - dst.G) * w), CInt(dst.B + (b - dst.B) * w)))
            Next
        Next
        ' The bitmap was changed in place, so the box is told to repaint.
        PictureBox1.Invalidate()
    End Sub

    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        On Error Resume Next
        isMoving = 0
    End Sub

    ''' <summary>
    ''' Resets the edit state before the form is used again. Labels turn white for the four listed
    ''' design settings, and English texts replace the designer texts only when Form1.lang holds
    ''' "1".
    ''' </summary>
    Sub initForm()
        On Error Resume Next
        changes = 0
        changesOld = 0
        sampleTaken = 0
        steps = 0
        Button6.Enabled = False
        Me.AcceptButton = Nothing
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelblau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Then
            Label1.ForeColor = Color.White
            Label2.ForeColor = Color.White
            Label3.ForeColor = Color.White
            Label4.ForeColor = Color.White
            Label5.ForeColor = Color.White
            Label6.ForeColor = Color.White
        End If
        If Form1.lang.Text = "1" Then
            Label1.Text = "small"
            Label2.Text = "large"
            Label3.Text = "Size of the correction stamp:"
            Label4.Text = "Hold down the Shift key and click with the mouse on the area you want to copy. Release the Shift key and paste the copy anywhere you want by clicking with the mouse."
            Label5.Text = "Press Ctrl+Z to undo the last step."
            Label6.Text = "Press and hold the U key and draw into the image to obscure an area."
            Button6.Text = "Correction done"
            Button3.Text = "Cancel correction"
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub Button3_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Button3.KeyDown
        On Error Resume Next
        Form35_KeyDown(Me, e)
    End Sub

    Private Sub Button3_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Button3.KeyUp
        On Error Resume Next
        Form35_KeyUp(Me, e)
    End Sub

    Private Sub Form35_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Resizing()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Starts the executable in the application folder with a help argument; the wait cursor covers
    ''' only the Shell call.
    ''' </summary>
    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help19", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Timer2 acts as a one-shot: it stops itself and then runs the delayed mask rebuild.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
        checkUpdateStamp()
    End Sub

    ''' <summary>
    ''' Rebuilds the mask only while sampleTaken is 1; DoEvents lets pending messages run before the
    ''' wait cursor is shown.
    ''' </summary>
    Sub checkUpdateStamp()
        On Error Resume Next
        If sampleTaken = 1 Then
            Application.DoEvents()
            Me.Cursor = Cursors.WaitCursor
            updateStamp()
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

End Class
