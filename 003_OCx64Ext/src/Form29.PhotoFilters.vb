Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.Drawing
Imports System

Partial Public Class Form29
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole filter in one call on the UI thread: it sets up the controls, scales the
    ''' source, runs exactly one filter branch, then publishes the result and restores the controls
    ''' and cursor.
    ''' </summary>
    Public Sub ApplyFilter()
        ' Any statement that throws is skipped and execution goes on with the next one, so a
        ' failed step leaves variables and controls as they were instead of ending the method, and
        ' the cursor reset at label 30 is still reached.
        On Error Resume Next

        ' Label 30 resets the cursor to the arrow; both the normal end and the early GoTo 30 reach
        ' it.
        Cursor = Cursors.WaitCursor

        ' Declared without a type, so these hold Object values; the scaled sizes can be fractional
        ' (e.g. 600.0) until they are converted when stored in the Size below.
        Dim width, height

        ' Preview mode: the target size starts as PictureBox2's own size and is reduced below only
        ' for large images.
        If Vorschau = 1 Then
            width = PictureBox2.Image.Width
            height = PictureBox2.Image.Height
            ' The preview is reduced only when a side exceeds 900 pixels. The longer side is then set
            ' to 900 and the other follows the aspect ratio, e.g. 1800x1200 gives 900 / 1.5 = 600.
            If PictureBox2.Image.Width > 900 Or PictureBox2.Image.Height > 900 Then
                If PictureBox2.Image.Width > PictureBox2.Image.Height Then
                    width = 900
                    height = 900 / (PictureBox2.Image.Width / PictureBox2.Image.Height)
                Else
                    height = 900
                    width = 900 * (PictureBox2.Image.Width / PictureBox2.Image.Height)
                End If
            End If

            ' For these filters the preview is computed at PictureBox3's full size rather than the
            ' reduced size, because in apply mode this preview is copied unchanged instead of
            ' being recomputed.
            If FilterSelected = "Videozeilen" Or
                FilterSelected = "Rauschen" Or
                FilterSelected = "Rauschen (stark)" Or
                FilterSelected = "Mosaik..." Or
                FilterSelected = "Offenes Mosaik..." Or
                FilterSelected = "Gemälde" Or
                FilterSelected = "Vereisung" Or
                FilterSelected = "Zeichnung" Or
                FilterSelected = "Graustufen" Or
                FilterSelected = "Helligkeit" Or
                FilterSelected = "Sättigung erhöhen" Or
                FilterSelected = "Sättigung reduzieren" Then
                width = PictureBox3.Image.Width
                height = PictureBox3.Image.Height
            End If
            ' The same full-size rule for the English captions.
            If FilterSelected = "Video lines" Or
                FilterSelected = "Noise" Or
                FilterSelected = "Noise (strong)" Or
                FilterSelected = "Mosaic..." Or
                FilterSelected = "Open mosaic..." Or
                FilterSelected = "Painting" Or
                FilterSelected = "Freezing" Or
                FilterSelected = "Drawing" Or
                FilterSelected = "Greyscale" Or
                FilterSelected = "Increase saturation" Or
                FilterSelected = "Reduce saturation" Then
                width = PictureBox3.Image.Width
                height = PictureBox3.Image.Height
            End If
            ' The accept and cancel buttons are shown but disabled while the preview is computed;
            ' Refresh repaints the form before the long loops start, since nothing else repaints
            ' it until the method returns.
            Label6.Enabled = True
            Label7.Enabled = True
            Button1.BackColor = Color.Transparent
            Button1.Enabled = False
            Button2.Enabled = False
            Button1.Visible = True
            Button2.Visible = True

            Refresh()
        Else

            ' Apply mode for filters whose preview was already made at full size: the preview in
            ' PictureBox1 becomes the result in PictureBox2, and GoTo 30 skips the filtering, the
            ' progress bar and the PictureBox1 assignment, so random filters are not rerun with
            ' different values.
            If FilterSelected = "Videozeilen" Or
                FilterSelected = "Rauschen" Or
                FilterSelected = "Rauschen (stark)" Or
                FilterSelected = "Mosaik..." Or
                FilterSelected = "Offenes Mosaik..." Or
                FilterSelected = "Gemälde" Or
                FilterSelected = "Vereisung" Or
                FilterSelected = "Zeichnung" Or
                FilterSelected = "Graustufen" Or
                FilterSelected = "Sättigung erhöhen" Or
                FilterSelected = "Sättigung reduzieren" Then
                PictureBox2.Image = PictureBox1.Image
                GoTo 30
            End If
            ' The same shortcut for the English captions.
            If FilterSelected = "Video lines" Or
                FilterSelected = "Noise" Or
                FilterSelected = "Noise (strong)" Or
                FilterSelected = "Mosaic..." Or
                FilterSelected = "Open mosaic..." Or
                FilterSelected = "Painting" Or
                FilterSelected = "Freezing" Or
                FilterSelected = "Drawing" Or
                FilterSelected = "Greyscale" Or
                FilterSelected = "Increase saturation" Or
                FilterSelected = "Reduce saturation" Then
                PictureBox2.Image = PictureBox1.Image
                GoTo 30
            End If

            ' All other filters are computed for real in apply mode, with the buttons hidden and
            ' the progress bar shown during the work.
            Button1.Visible = False
            Button2.Visible = False

            ProgressBar1.Visible = True

            ' Apply mode always uses PictureBox3's size, so the result is not limited to the
            ' 900-pixel preview size.
            width = PictureBox3.Image.Width
            height = PictureBox3.Image.Height
        End If

        Dim s As Size
        s.Width = width
        s.Height = height

        ' Resamples PictureBox2's image to the chosen size; every branch below reads and writes
        ' this copy, and it is the bitmap finally placed in PictureBox1.
        Dim bildkopie As Bitmap = New Bitmap(PictureBox2.Image, s)

        Dim pixcol As Color

        ' Object-typed working channels shared by the pixel filters; values are clamped to 0 to
        ' 255 only in the final else-branch.
        Dim r, g, b, c, h, m

        If FilterSelected = "-90°" Then
            ' Bild um 90° drehen

            Dim p(2) As Point
            ' The three points are the destinations of the source's upper-left, upper-right and
            ' lower-left corners on a canvas with width and height swapped: the top edge ends up
            ' along the left side, pointing upward, so the image turns 90° counterclockwise; e.g.
            ' a 400x300 source gives a 300x400 result.
            p(0) = New Point(0, bildkopie.Width)
            p(1) = New Point(0, 0)
            p(2) = New Point(bildkopie.Height, bildkopie.Width)

            ' Kopie erstellen
            Dim bild As Bitmap = New Bitmap(bildkopie.Height, bildkopie.Width)

            Using g90 As Graphics = Graphics.FromImage(bild)
                g90.DrawImage(bildkopie, p)
            End Using

            ' Overwrites the top row with the colours of the row below it, so the edge row matches
            ' its neighbour after the transformed draw.
            For i = 0 To bild.Width - 1
                bild.SetPixel(i, 0, bild.GetPixel(i, 1))
            Next

            ' Clone returns Object; the late-bound assignment makes the rotated bitmap the working
            ' copy.
            bildkopie = bild.Clone

        ElseIf FilterSelected = "90°" Then
            ' Bild um 90° drehen

            Dim p(2) As Point
            ' Upper-left goes to the top-right corner, upper-right to the bottom-right and
            ' lower-left to the top-left, which turns the image 90° clockwise on the swapped
            ' canvas.
            p(0) = New Point(bildkopie.Height, 0)
            p(1) = New Point(bildkopie.Height, bildkopie.Width)
            p(2) = New Point(0, 0)

            ' Kopie erstellen
            Dim bild As Bitmap = New Bitmap(bildkopie.Height, bildkopie.Width)

            Using g90 As Graphics = Graphics.FromImage(bild)
                g90.DrawImage(bildkopie, p)
            End Using

            ' Here the left column takes the colours of column 1, for the same edge reason as the
            ' -90° case.
            For i = 0 To bild.Height - 1
                bild.SetPixel(0, i, bild.GetPixel(1, i))
            Next

            bildkopie = bild.Clone

        ElseIf FilterSelected = "180°" Then
            ' Bild um 180° drehen

            Dim p(2) As Point
            ' Upper-left maps to bottom-right and upper-right to bottom-left, which gives a 180°
            ' turn at the same size; both the top row and the left column are then replaced by
            ' their neighbours.
            p(0) = New Point(bildkopie.Width, bildkopie.Height)
            p(1) = New Point(0, bildkopie.Height)
            p(2) = New Point(bildkopie.Width, 0)

            ' Kopie erstellen
            Dim bild As Bitmap = New Bitmap(bildkopie.Width, bildkopie.Height)

            Using g90 As Graphics = Graphics.FromImage(bild)
                g90.DrawImage(bildkopie, p)
            End Using

            For i = 0 To bild.Width - 1
                bild.SetPixel(i, 0, bild.GetPixel(i, 1))
            Next

            For i = 0 To bild.Height - 1
                bild.SetPixel(0, i, bild.GetPixel(1, i))
            Next

            bildkopie = bild.Clone

        ElseIf FilterSelected = "Gemälde" Or FilterSelected = "Painting" Then

            ' Painting: short strokes in the colour of the pixel where each stroke starts, drawn
            ' onto the same bitmap, so later reads can pick up colours already painted.
            Dim j, k As Integer
            For i = 0 To bildkopie.Height - 1

                For n = 0 To bildkopie.Width - 1

                    pixcol = bildkopie.GetPixel(n, i)
                    ' Stroke length j is 1 to Width/70 and upward slant k is Width/300; e.g. width
                    ' 700 gives j from 1 to 10 and k = 2, so a stroke rises 0 or 1 pixel.
                    j = 1 + Fix(Rnd() * (bildkopie.Width / 70))
                    k = Fix(bildkopie.Width / 300)

                    Using gr = Graphics.FromImage(bildkopie)
                        ' Pen thickness follows the height, e.g. 1 pixel for a height of 400.
                        Dim p As New Pen(pixcol, CSng(bildkopie.Height / 400))
                        gr.DrawLine(p, n, i, n + j, i - Fix(Rnd() * k))
                        p.Dispose()
                    End Using

                    ' Changing the loop variable skips past the stroke; with the For step the next
                    ' start is n + j + 2, so only one pixel per stroke is sampled.
                    n = n + j + 1
                Next
                ' Percentage of rows done, truncated, e.g. row 150 of 200 gives 75; the value 100
                ' is set only after the loop.
                ProgressBar1.Value = Fix((100 / bildkopie.Height) * i)
                ProgressBar1.Refresh()
            Next

        ElseIf FilterSelected = "Vereisung" Or FilterSelected = "Freezing" Then

            Dim j, k As Integer
            ' Freezing: like Painting but with longer, 1-pixel strokes that slant downward, so
            ' they reach rows not yet read and their colours spread further down the image.
            For i = 0 To bildkopie.Height - 1

                For n = 0 To bildkopie.Width - 1

                    pixcol = bildkopie.GetPixel(n, i)

                    m = Rnd() * 1.0F

                    r = Fix(pixcol.R * (0.5 + m))
                    g = Fix(pixcol.G * (0.5 + m))
                    b = Fix(pixcol.B * (0.5 + m))

                    ' E.g. width 700 gives strokes of 1 to 20 pixels and k = 11, i.e. a downward
                    ' drop of 0 to 10 rows.
                    j = 1 + Fix(Rnd() * (bildkopie.Width / 35))
                    k = Fix(bildkopie.Width / 60)

                    Using gr = Graphics.FromImage(bildkopie)
                        Dim p As New Pen(pixcol)
                        gr.DrawLine(p, n, i, n + j, i + Fix(Rnd() * k))
                        p.Dispose()
                    End Using

                    n = n + j + 1
                Next
                ProgressBar1.Value = Fix((100 / bildkopie.Height) * i)
                ProgressBar1.Refresh()
            Next

        ElseIf FilterSelected = "Zeichnung" Or FilterSelected = "Drawing" Then

            ' Drawing: Painting's stroke pattern with a 1-pixel pen and a smaller slant of
            ' Width/600, e.g. 1 pixel for widths from 600 to 1199.
            Dim j, k As Integer
            For i = 0 To bildkopie.Height - 1

                For n = 0 To bildkopie.Width - 1

                    pixcol = bildkopie.GetPixel(n, i)
                    r = pixcol.R
                    g = pixcol.G
                    b = pixcol.B

                    j = 1 + Fix(Rnd() * (bildkopie.Width / 70))
                    k = Fix(bildkopie.Width / 600)

                    Using gr = Graphics.FromImage(bildkopie)
                        Dim p As New Pen(pixcol)
                        gr.DrawLine(p, n, i, n + j, i - Fix(Rnd() * k))
                        p.Dispose()
                    End Using

                    n = n + j + 1
                Next
                ProgressBar1.Value = Fix((100 / bildkopie.Height) * i)
                ProgressBar1.Refresh()
            Next

        ElseIf FilterSelected = "Graustufen" Or FilterSelected = "Greyscale" Then

            Dim bild As Object, scaleMatrix As ColorMatrix, attributeGr As ImageAttributes

            bild = bildkopie.Clone
            ' GDI+ multiplies the row vector (R, G, B, A, 1) by this matrix, so every output
            ' channel becomes 0.299 R + 0.587 G + 0.114 B; alpha passes through unchanged.
            scaleMatrix = New ColorMatrix(New Single()() {
                              New Single() {0.299!, 0.299!, 0.299!, 0, 0},
                              New Single() {0.587!, 0.587!, 0.587!, 0, 0},
                              New Single() {0.114!, 0.114!, 0.114!, 0, 0},
                              New Single() {0, 0, 0, 1, 0},
                              New Single() {0, 0, 0, 0, 1}})

            attributeGr = New ImageAttributes
            attributeGr.SetColorMatrix(scaleMatrix)

            ' The clone is drawn onto itself through the matrix attributes, replacing each pixel
            ' with its transformed colour.
            Using graphic = Graphics.FromImage(bild)
                graphic.DrawImage(bild,
                                  New Rectangle(0, 0, bild.Width, bild.Height),
                                  0, 0, bild.Width, bild.Height,
                                  GraphicsUnit.Pixel,
                                  attributeGr)
            End Using

            bildkopie = bild.clone
            bild = Nothing

        ElseIf FilterSelected = "Videozeilen" Or FilterSelected = "Video lines" Then

            Dim bild
            bild = bildkopie.Clone

            Using gr As Graphics = Graphics.FromImage(bild)
                ' Draws Form70's Videozeilen picture stretched over the whole bitmap, on top of
                ' the existing pixels.
                gr.DrawImage(Form70.Videozeilen.Image, 0, 0, bild.width, bild.height)
            End Using

            bildkopie = bild.clone
            bild = Nothing

        ElseIf FilterSelected = "Helligkeit" Then

            ' Both values come from this form's trackbars. The RGB scale is 1 + basic and the
            ' added offset is 1.5 * kontr - basic / 2 on a 0 to 1 scale; e.g. TrackBar1 = 20 and
            ' TrackBar2 = 8 give a scale of 1.1 and an offset of 0.25, so a channel at 0.5 becomes
            ' 0.8.
            Dim kontr = TrackBar1.Value / 100
            Dim basic = TrackBar2.Value / 80

            Dim bild As Bitmap
            bild = bildkopie.Clone

            Dim scaleMatrix As New ColorMatrix(New Single()() _
              {New Single() {1 + basic, 0, 0, 0, 0},
               New Single() {0, 1 + basic, 0, 0, 0},
               New Single() {0, 0, 1 + basic, 0, 0},
               New Single() {0, 0, 0, 1, 0},
               New Single() {kontr + kontr / 2 - basic / 2,
                kontr + kontr / 2 - basic / 2,
                kontr + kontr / 2 - basic / 2, 0, 1}})

            Dim attributeGr As New ImageAttributes
            attributeGr.SetColorMatrix(scaleMatrix)

            Using graphic = Graphics.FromImage(bild)
                graphic.DrawImage(bild,
                                  New Rectangle(0, 0, bild.Width, bild.Height),
                                  0, 0, bild.Width, bild.Height,
                                  GraphicsUnit.Pixel,
                                  attributeGr)
            End Using

            bildkopie = bild.Clone

            bild = Nothing

        ElseIf FilterSelected = "Sättigung erhöhen" Or FilterSelected = "Increase saturation" Then
            Dim bild As Bitmap
            bild = bildkopie.Clone

            ' Each output channel becomes s * channel + (1 - s) * L, where L = 0.3086 R + 0.6094 G
            ' + 0.082 B; since these weights sum to 1, grey pixels stay unchanged. With s = 1.1,
            ' (200, 100, 100) has L = 130.86 and becomes about (206.9, 96.9, 96.9). A new
            ' ColorMatrix starts as the identity, so alpha and the last row need no setup.
            Dim newsaturation As New ColorMatrix
            Dim saturation As Single = 1.1F
            newsaturation.Matrix00 = (0.3086F * (1 - saturation)) + saturation
            newsaturation.Matrix01 = 0.3086F * (1 - saturation)
            newsaturation.Matrix02 = 0.3086F * (1 - saturation)
            newsaturation.Matrix10 = 0.6094F * (1 - saturation)
            newsaturation.Matrix11 = (0.6094F * (1 - saturation)) + saturation
            newsaturation.Matrix12 = 0.6094F * (1 - saturation)
            newsaturation.Matrix20 = 0.082F * (1 - saturation)
            newsaturation.Matrix21 = 0.082F * (1 - saturation)
            newsaturation.Matrix22 = (0.082F * (1 - saturation)) + saturation
            newsaturation.Matrix33 = 1

            Dim attributes As New ImageAttributes
            attributes.SetColorMatrix(newsaturation)

            Using gr As Graphics = Graphics.FromImage(bild)
                gr.DrawImage(bild,
                           New Rectangle(0, 0, bild.Width, bild.Height),
                           0, 0, bild.Width, bild.Height,
                           GraphicsUnit.Pixel,
                           attributes)
            End Using

            bildkopie = bild.Clone
            bild = Nothing

        ElseIf FilterSelected = "Sättigung reduzieren" Or FilterSelected = "Reduce saturation" Then

            Dim bild As Bitmap
            bild = bildkopie.Clone

            Dim newsaturation As New ColorMatrix
            ' The same matrix with s = 0.9 pulls channels toward L instead, e.g. (200, 100, 100)
            ' becomes about (193.1, 103.1, 103.1).
            Dim saturation As Single = 0.9F
            newsaturation.Matrix00 = (0.3086F * (1 - saturation)) + saturation
            newsaturation.Matrix01 = 0.3086F * (1 - saturation)
            newsaturation.Matrix02 = 0.3086F * (1 - saturation)
            newsaturation.Matrix10 = 0.6094F * (1 - saturation)
            newsaturation.Matrix11 = (0.6094F * (1 - saturation)) + saturation
            newsaturation.Matrix12 = 0.6094F * (1 - saturation)
            newsaturation.Matrix20 = 0.082F * (1 - saturation)
            newsaturation.Matrix21 = 0.082F * (1 - saturation)
            newsaturation.Matrix22 = (0.082F * (1 - saturation)) + saturation
            newsaturation.Matrix33 = 1

            Dim attributes As New ImageAttributes
            attributes.SetColorMatrix(newsaturation)

            Using gr As Graphics = Graphics.FromImage(bild)
                gr.DrawImage(bild,
                           New Rectangle(0, 0, bild.Width, bild.Height),
                           0, 0, bild.Width, bild.Height,
                           GraphicsUnit.Pixel,
                           attributes)
            End Using

            bildkopie = bild.Clone
            bild = Nothing

        ElseIf FilterSelected = "Mosaik..." Or FilterSelected = "Mosaic..." Then

            ' Mosaic: the block size is Form30's TrackBar1 value; the top-left pixel of each block
            ' gives the colour of the whole square, e.g. size 10 fills pixels 0 to 9 with the
            ' colour of pixel (0, 0).
            For i = 0 To bildkopie.Height - 1 Step Form30.TrackBar1.Value

                For j = 0 To bildkopie.Width - 1 Step Form30.TrackBar1.Value
                    pixcol = bildkopie.GetPixel(j, i)
                    r = pixcol.R
                    g = pixcol.G
                    b = pixcol.B

                    Using gr = Graphics.FromImage(bildkopie)
                        Dim mybrush As New SolidBrush(pixcol)
                        gr.FillRectangle(mybrush, j, i, Form30.TrackBar1.Value, Form30.TrackBar1.Value)
                        mybrush.Dispose()
                    End Using
                Next
                ProgressBar1.Value = Fix((100 / bildkopie.Height) * i)
                ProgressBar1.Refresh()
            Next

        ElseIf FilterSelected = "Offenes Mosaik..." Or FilterSelected = "Open mosaic..." Then

            For i = 0 To bildkopie.Height - 1 Step Form30.TrackBar1.Value

                For j = 0 To bildkopie.Width - 1 Step Form30.TrackBar1.Value
                    pixcol = bildkopie.GetPixel(j, i)
                    r = pixcol.R
                    g = pixcol.G
                    b = pixcol.B

                    Using gr = Graphics.FromImage(bildkopie)
                        Dim myPen As New Pen(pixcol)
                        ' Open mosaic outlines each block instead of filling it; a rectangle of
                        ' size - 1 covers columns j to j + size - 1, so neighbouring outlines
                        ' touch without overlapping and the block interiors keep their pixels.
                        gr.DrawRectangle(myPen, j, i, Form30.TrackBar1.Value - 1, Form30.TrackBar1.Value - 1)
                        myPen.Dispose()
                    End Using
                Next
                ProgressBar1.Value = Fix((100 / bildkopie.Height) * i)
                ProgressBar1.Refresh()
            Next

        ElseIf FilterSelected = "Horizontal spiegeln" Or FilterSelected = "Mirror horizontal" Then

            Dim p(2) As Point
            ' Upper-left goes to the top-right and upper-right to the top-left, which flips left
            ' and right at the same size.
            p(0) = New Point(bildkopie.Width, 0)
            p(1) = New Point(0, 0)
            p(2) = New Point(bildkopie.Width, bildkopie.Height)

            Dim bild As Bitmap = New Bitmap(bildkopie.Width, bildkopie.Height)

            Using g90 As Graphics = Graphics.FromImage(bild)
                g90.DrawImage(bildkopie, p)
            End Using

            bildkopie = bild.Clone

        ElseIf FilterSelected = "Vertikal spiegeln" Or FilterSelected = "Mirror vertical" Then

            Dim p(2) As Point
            ' Upper-left goes to the bottom-left and lower-left to the top-left, which flips top
            ' and bottom.
            p(0) = New Point(0, bildkopie.Height)
            p(1) = New Point(bildkopie.Width, bildkopie.Height)
            p(2) = New Point(0, 0)

            Dim bild As Bitmap = New Bitmap(bildkopie.Width, bildkopie.Height)

            Using g90 As Graphics = Graphics.FromImage(bild)
                g90.DrawImage(bildkopie, p)
            End Using

            bildkopie = bild.Clone

        ElseIf FilterSelected = "Linke Hälfte spiegeln" Or FilterSelected = "Mirror left half" Then

            For i = 0 To bildkopie.Height - 1
                ' Copies column j to column Width - 1 - j, up to column (Width - 1) / 2; e.g.
                ' width 6 copies 0 to 5, 1 to 4 and 2 to 3, and width 5 also copies the centre
                ' column 2 onto itself.
                For j = 0 To (bildkopie.Width - 1) / 2
                    pixcol = bildkopie.GetPixel(j, i)
                    r = pixcol.R
                    g = pixcol.G
                    b = pixcol.B

                    ' FromArgb with three values writes fully opaque pixels, so any alpha of the
                    ' source is dropped, as in the other per-pixel filters.
                    bildkopie.SetPixel(bildkopie.Width - 1 - j, i, Color.FromArgb(r, g, b))
                Next
                ProgressBar1.Value = Fix((100 / bildkopie.Height) * i)
                ProgressBar1.Refresh()
            Next

        ElseIf FilterSelected = "Obere Hälfte spiegeln" Or FilterSelected = "Mirror top half" Then

            For i = 0 To bildkopie.Width - 1
                ' Column by column, copies row j to row Height - 1 - j for the top half; the
                ' progress bar counts columns here.
                For j = 0 To (bildkopie.Height - 1) / 2
                    pixcol = bildkopie.GetPixel(i, j)
                    r = pixcol.R
                    g = pixcol.G
                    b = pixcol.B

                    bildkopie.SetPixel(i, bildkopie.Height - 1 - j, Color.FromArgb(r, g, b))
                Next
                ProgressBar1.Value = Fix((100 / bildkopie.Width) * i)
                ProgressBar1.Refresh()
            Next

        ElseIf FilterSelected = "Rechte Hälfte spiegeln" Or FilterSelected = "Mirror right half" Then

            Dim zaehler
            For i = 0 To bildkopie.Height - 1
                ' The counter starts at the middle column and moves left while j moves right, so
                ' the right half is mirrored onto the left; e.g. width 7 copies column 4 to 3, 5
                ' to 2 and 6 to 1, and also column 3 onto itself.
                zaehler = Fix((bildkopie.Width - 1) / 2)
                For j = Fix((bildkopie.Width - 1) / 2) To bildkopie.Width - 1
                    pixcol = bildkopie.GetPixel(Fix(j), i)
                    r = pixcol.R
                    g = pixcol.G
                    b = pixcol.B
                    ' Writes happen only for counter values above 0, so column 0 is not written
                    ' and a negative counter, as with width 8, never reaches SetPixel.
                    If zaehler > 0 Then bildkopie.SetPixel(Fix(zaehler), i, Color.FromArgb(r, g, b))
                    zaehler = zaehler - 1
                Next
                ProgressBar1.Value = Fix((100 / bildkopie.Height) * i)
                ProgressBar1.Refresh()
            Next

        ElseIf FilterSelected = "Untere Hälfte spiegeln" Or FilterSelected = "Mirror bottom half" Then

            Dim zaehler
            For i = 0 To bildkopie.Width - 1
                zaehler = Fix((bildkopie.Height - 1) / 2)
                ' The start is not truncated, so an even height gives fractional steps, e.g.
                ' height 8 runs j = 3.5, 4.5, 5.5, 6.5, read by Fix as rows 3 to 6 and written to
                ' rows 3, 2 and 1.
                For j = (bildkopie.Height - 1) / 2 To bildkopie.Height - 1
                    pixcol = bildkopie.GetPixel(i, Fix(j))
                    r = pixcol.R
                    g = pixcol.G
                    b = pixcol.B
                    If zaehler > 0 Then bildkopie.SetPixel(i, Fix(zaehler), Color.FromArgb(r, g, b))
                    zaehler = zaehler - 1
                Next
                ProgressBar1.Value = Fix((100 / bildkopie.Width) * i)
                ProgressBar1.Refresh()
            Next
        Else

            ' sonst: Andere Filter, die den Bild-Buffer nach Farben durchkämmen

            Dim korrektur_r, korrektur_g, korrektur_b As Double

            ' GetSetting reads the stored per-channel corrections, with 0 when absent; each
            ' becomes a factor of 1 + value / 25, e.g. 5 gives 1.2 and -5 gives 0.8.
            korrektur_r = 1 + CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Korrektur_R", 0)) / 25
            korrektur_g = 1 + CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Korrektur_G", 0)) / 25
            korrektur_b = 1 + CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Korrektur_B", 0)) / 25

            For i = 0 To bildkopie.Height - 1

                For j = 0 To bildkopie.Width - 1

                    ' Per pixel, the block below that matches the caption edits r, g and b; the
                    ' caption strings are distinct, so only one block runs for a given filter.
                    pixcol = bildkopie.GetPixel(j, i)
                    r = pixcol.R
                    g = pixcol.G
                    b = pixcol.B

                    If FilterSelected = "Altes Foto" Or FilterSelected = "Old photo" Then
                        ' alteFotos
                        b = b * 0.75
                    End If

                    If FilterSelected = "Farbanzahl reduzieren" Or FilterSelected = "Reduce number of colors" Then
                        ' farbanzahlReduzieren
                        r = Fix(r / 8) * 8
                        g = Fix(g / 8) * 8
                        b = Fix(b / 8) * 8
                    End If

                    If FilterSelected = "Farben tauschen" Or FilterSelected = "Change colors" Then
                        ' Kanäle tauschen
                        c = r
                        r = g
                        g = b
                        b = c
                    End If

                    If FilterSelected = "Farben tauschen (Variante 2)" Or
                        FilterSelected = "Change colors (variation 2)" Then
                        ' Kanäle tauschen
                        c = b
                        b = g
                        g = r
                        r = c
                    End If

                    If FilterSelected = "Farbkorrektur..." Or FilterSelected = "Color correction..." Then
                        ' Farbkorrektur...
                        r = pixcol.R * korrektur_r
                        g = pixcol.G * korrektur_g
                        b = pixcol.B * korrektur_b
                    End If

                    If FilterSelected = "Kontrast erhöhen" Or FilterSelected = "Increase contrast" Then
                        ' kontrasterhoehen
                        Dim v, w
                        ' The truncated channel average decides the direction. Below 128 the pixel
                        ' is scaled by 1 - (128 - v) / 640, e.g. v = 64 gives 0.9; from 128 up it
                        ' is scaled by 1 + (v - 128) / 1280, e.g. v = 192 gives 1.05 and v = 255
                        ' about 1.099.
                        v = Fix((r + g + b) / 3)
                        If v < 128 Then
                            w = 1 - (128 - v) * 0.0015625
                            r = Fix(r * w)
                            g = Fix(g * w)
                            b = Fix(b * w)
                        Else
                            w = 1 + (-(128 - v) * 0.00078125)
                            r = Fix(r * w)
                            g = Fix(g * w)
                            b = Fix(b * w)

                            If r > 255 Then r = 255
                            If g > 255 Then g = 255
                            If b > 255 Then b = 255
                        End If
                    End If

                    If FilterSelected = "Kontrast erhöhen (nur dunkle Bereiche)" Or
                        FilterSelected = "Increase contrast (only dark areas)" Then
                        ' kontrasterhoehen_1
                        Dim v, w
                        ' Only the darkening half of the contrast rule; pixels with an average of
                        ' 128 or more keep their colour.
                        v = Fix((r + g + b) / 3)
                        If v < 128 Then
                            w = 1 - (128 - v) * 0.0015625
                            r = Fix(r * w)
                            g = Fix(g * w)
                            b = Fix(b * w)
                        End If
                    End If

                    If FilterSelected = "Kanäle tauschen (rot und blau)" Or
                        FilterSelected = "Change channels (red and blue)" Then
                        ' Kanäle tauschen
                        c = r
                        r = b
                        b = c
                    End If

                    If FilterSelected = "Kanäle tauschen (grün und blau)" Or
                        FilterSelected = "Change channels (green and blue)" Then
                        ' Kanäle tauschen
                        c = g
                        g = b
                        b = c
                    End If

                    If FilterSelected = "Kanäle tauschen (rot und grün)" Or
                        FilterSelected = "Change channels (red and green)" Then
                        ' Kanäle tauschen
                        c = r
                        r = g
                        g = c
                    End If

                    If FilterSelected = "Farben umkehren" Or FilterSelected = "Invert colors" Then
                        ' Farben umkehren
                        r = 255 - r
                        g = 255 - g
                        b = 255 - b
                    End If

                    If FilterSelected = "Graustufen (kalt)" Or FilterSelected = "Greyscale (cold)" Then
                        ' graustufenKalt
                        h = r + g + b
                        r = Fix(h / 3)
                        g = Fix(h / 3)
                        b = Fix((h / 3) * 1.1)
                    End If

                    If FilterSelected = "Graustufen (vergilbt)" Or FilterSelected = "Greyscale (yellowed)" Then
                        ' graustufenVergilbt
                        h = r + g + b
                        ' Blue is the average divided by 1.1 instead, e.g. an average of 120 gives
                        ' a blue of 109.
                        r = Fix(h / 3)
                        g = Fix(h / 3)
                        b = Fix(h / 3 / 1.1)
                    End If

                    If FilterSelected = "Rauschen" Or FilterSelected = "Noise" Then
                        ' Rauschen
                        m = Rnd() * 0.2
                        r = Fix(r * (0.9 + m))
                        g = Fix(g * (0.9 + m))
                        b = Fix(b * (0.9 + m))
                    End If

                    If FilterSelected = "Rauschen (stark)" Or FilterSelected = "Noise (strong)" Then
                        ' Rauschen (stark)
                        m = Rnd() * 0.3
                        r = Fix(r * (0.85 + m))
                        g = Fix(g * (0.85 + m))
                        b = Fix(b * (0.85 + m))
                    End If

                    ' Clamp shared by all per-pixel filters, needed because the correction,
                    ' contrast, cold greyscale and noise steps can leave the 0 to 255 range that
                    ' FromArgb accepts.
                    If r < 0 Then r = 0
                    If g < 0 Then g = 0
                    If b < 0 Then b = 0

                    If r > 255 Then r = 255
                    If g > 255 Then g = 255
                    If b > 255 Then b = 255

                    bildkopie.SetPixel(j, i, Color.FromArgb(r, g, b))

                    If FilterSelected = "Rauschen" Or FilterSelected = "Noise" Then
                        ' Noise also skips 0 to 14 extra pixels after each written one, so only
                        ' part of a row is changed; the strong variant skips at most 5, which
                        ' alters more pixels.
                        j = j + Fix(Rnd() * 15)
                    End If
                    If FilterSelected = "Rauschen (stark)" Or FilterSelected = "Noise (strong)" Then
                        j = j + Fix(Rnd() * 6)
                    End If
                Next
                ProgressBar1.Value = Fix((100 / bildkopie.Height) * i)
                ProgressBar1.Refresh()
            Next
        End If

20:     ProgressBar1.Value = 100
        ' The bar is forced to 100 because the loops only report the rows or columns started,
        ' which stays below 100.
        ProgressBar1.Refresh()

        ' After a preview the buttons are enabled again and the accept button is highlighted in
        ' light green.
        If Vorschau = 1 Then
            Label6.Enabled = True
            Label7.Enabled = True
            Button1.BackColor = Color.LightGreen
            Button1.Enabled = True
            Button2.Enabled = True
            Button1.Visible = True
            Button2.Visible = True
            Panel1.Enabled = True
        End If

        ' The result is shown in PictureBox1; in apply mode it replaces the earlier preview there.
        PictureBox1.Image = bildkopie
        ProgressBar1.Visible = False

        ' A quarter turn swaps the sides, so the size label shows PictureBox3's height before its
        ' width; Right(Str(x), Len - 1) removes the leading space that Str puts before a positive
        ' number, e.g. " 1200" becomes "1200". The megapixel figure is width times height divided
        ' by one million, e.g. 1500x1000 gives 1.5.
        If FilterSelected = "-90°" Or FilterSelected = "90°" Then
            If Form1.lang.Text = "1" Then
                Label9.Text = Strings.Right(Str(PictureBox3.Image.Height), Len(Str(PictureBox3.Image.Height)) - 1) + "x" + Strings.Right(Str(PictureBox3.Image.Width), Len(Str(PictureBox3.Image.Width)) - 1) + " pixels" + vbCrLf + Format(PictureBox3.Image.Width * PictureBox3.Image.Height / 1000000, "0.##") + " megapixels"
            Else
                Label9.Text = Strings.Right(Str(PictureBox3.Image.Height), Len(Str(PictureBox3.Image.Height)) - 1) + "x" + Strings.Right(Str(PictureBox3.Image.Width), Len(Str(PictureBox3.Image.Width)) - 1) + " Pixel" + vbCrLf + Format(PictureBox3.Image.Width * PictureBox3.Image.Height / 1000000, "0.##") + " Megapixel"
            End If
        Else
            ' Other filters keep the image size, so the size text stored in lastInfo is shown
            ' again.
            Label9.Text = lastInfo
        End If

30:     Cursor = Cursors.Arrow

    End Sub

End Class
