''' <summary>
''' Slide show with the "Feuer/fire" transition: Form42's show (same values, keys and timers, which
''' Form44 starts the same way), and each new picture rises out of flames drawn over it.
''' </summary>
Public Class Form56
    Inherits Form42

    Dim lastImage As Image = Nothing
    Dim fireStep As Integer = 0
    Dim fireRnd As New Random()
    Friend WithEvents fireTimer As New Timer With {.Interval = 40}

    Private Sub Leinwand_Paint(sender As Object, e As PaintEventArgs) Handles Leinwand.Paint
        On Error Resume Next
        If Leinwand.Image IsNot lastImage Then
            lastImage = Leinwand.Image
            If lastImage IsNot Form43.Clear.Image Then
                fireStep = 24
                fireTimer.Enabled = True
            End If
        End If
        If fireStep > 0 Then drawFire(e.Graphics, Leinwand.ClientSize, fireStep)
    End Sub

    ''' <summary>
    ''' Flames from the bottom edge; they cover the picture fully at step 24 and are gone at 0.
    ''' </summary>
    Sub drawFire(g As Graphics, sz As Size, stepNow As Integer)
        Dim h As Integer = sz.Height * stepNow \ 24
        Using back As New SolidBrush(Color.FromArgb(Math.Min(255, stepNow * 14), 20, 0, 0))
            g.FillRectangle(back, 0, sz.Height - h, sz.Width, h)
        End Using
        For x As Integer = 0 To sz.Width Step Math.Max(4, sz.Width \ 120)
            Dim fh As Integer = h * (0.6 + fireRnd.NextDouble() * 0.5)
            Dim c As Color = Color.FromArgb(Math.Min(255, 90 + stepNow * 7), 255, fireRnd.Next(60, 200), 0)
            Using br As New Drawing2D.LinearGradientBrush(New Rectangle(x, sz.Height - fh - 1, 12, fh + 2), c, Color.FromArgb(0, 255, 255, 0), Drawing2D.LinearGradientMode.Vertical)
                br.RotateTransform(180)
                g.FillEllipse(br, x - 6, sz.Height - fh, 16, fh * 2)
            End Using
        Next
    End Sub

    Private Sub fireTimer_Tick(sender As Object, e As EventArgs) Handles fireTimer.Tick
        fireStep = fireStep - 1
        If fireStep <= 0 Then fireTimer.Enabled = False
        Leinwand.Invalidate()
    End Sub
End Class
