''' <summary>
''' Crop: the four scroll bars cut off the left, right, top and bottom edge of Form29's image (Form29
''' sets their maximum to a third of each side before initForm).
''' </summary>
Public Class Form33

    Public Sub initForm()
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "Crop Image"
            Button6.Text = "Crop"
            Button1.Text = "Cancel"
        End If
        If Form60.isOn.Text = "1" Then Me.BackColor = Form60.BackColor
        Panel1.BackgroundImage = Form29.PictureBox2.Image
        ' The scroll bars sit one under the other below the preview.
        Dim y As Integer = Panel1.Top + Panel1.Height + Panel1.Left
        For Each sb As HScrollBar In {HScrollBar1, HScrollBar2, HScrollBar3, HScrollBar4}
            sb.Left = Panel1.Left
            sb.Top = y
            sb.Value = 0
            y = y + sb.Height + Panel1.Left \ 2
        Next
        Me.ClientSize = New Size(Math.Max(Me.ClientSize.Width, Button6.Left + Button6.Width + Panel1.Left), y + Panel1.Left)
    End Sub

    ''' <summary>
    ''' The part of the image that stays, in image pixels.
    ''' </summary>
    Function cropRect() As Rectangle
        ' Maximum - LargeChange + 1 is the highest value a user can scroll to.
        Dim img As Image = Form29.PictureBox2.Image
        Return New Rectangle(HScrollBar1.Value, HScrollBar3.Value, img.Width - HScrollBar1.Value - HScrollBar2.Value, img.Height - HScrollBar3.Value - HScrollBar4.Value)
    End Function

    Private Sub HScrollBar_ValueChanged(sender As Object, e As EventArgs) Handles HScrollBar1.ValueChanged, HScrollBar2.ValueChanged, HScrollBar3.ValueChanged, HScrollBar4.ValueChanged
        Panel1.Invalidate()
    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint
        On Error Resume Next
        ' Greys out what will be cut off, in the zoomed layout of the background image.
        Dim img As Image = Form29.PictureBox2.Image
        Dim f As Double = Math.Min(Panel1.Width / img.Width, Panel1.Height / img.Height)
        Dim ox As Double = (Panel1.Width - img.Width * f) / 2
        Dim oy As Double = (Panel1.Height - img.Height * f) / 2
        Dim r As Rectangle = cropRect()
        Using br As New SolidBrush(Color.FromArgb(150, 0, 0, 0))
            Dim outer As New Region(New Rectangle(CInt(ox), CInt(oy), CInt(img.Width * f), CInt(img.Height * f)))
            outer.Exclude(New Rectangle(CInt(ox + r.X * f), CInt(oy + r.Y * f), CInt(r.Width * f), CInt(r.Height * f)))
            e.Graphics.FillRegion(br, outer)
        End Using
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        On Error Resume Next
        Dim r As Rectangle = cropRect()
        Dim bmp As New Bitmap(r.Width, r.Height)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.DrawImage(Form29.PictureBox2.Image, New Rectangle(0, 0, r.Width, r.Height), r, GraphicsUnit.Pixel)
        End Using
        Form29.createUndo()
        Form29.PictureBox2.Image = bmp.Clone
        Form29.PictureBox1.Image = bmp.Clone
        Form29.setChanges()
        Form29.updateInfo()
        Me.Hide()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Hide()
    End Sub
End Class
