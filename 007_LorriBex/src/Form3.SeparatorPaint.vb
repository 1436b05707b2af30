' Custom-paints a toolbar separator by covering its area with the strip's background colour and
' then drawing a shorter vertical line in a colour read from saved settings.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripSeparator3_Paint(sender As Object, e As PaintEventArgs) Handles ToolStripSeparator3.Paint
        ' Any failure, such as a non-numeric stored colour, skips that statement instead of
        ' throwing out of the paint handler.
        On Error Resume Next
        Dim inR As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR0", 38)
        Dim inG As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG0", 38)
        Dim inB As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB0", 42)
        With e.Graphics
            Dim _coordinate As Rectangle = (DirectCast(sender, ToolStripSeparator)).Bounds
            Dim backPen As New Pen(ToolStrip4.BackColor, 30)
            .DrawLine(backPen, _coordinate.Width \ 2, 0, _coordinate.Width \ 2, _coordinate.Bottom)
            backPen.Dispose()
            ' Pen width is 1% of Form4.dpiMeasure.Width, truncated, so 250 gives 2.
            Dim linePen As New Pen(Color.FromArgb(sepIntense, inR, inG, inB), CSng(Fix(Form4.dpiMeasure.Width * 0.01)))
            ' Spans 12% to 76% of Bottom, so Bottom 25 draws from 3 to 19.
            .DrawLine(linePen, CSng(_coordinate.Width \ 2), CSng(_coordinate.Bottom * 0.12), CSng(_coordinate.Width \ 2), CSng(_coordinate.Bottom * 0.76))
            linePen.Dispose()
        End With
    End Sub

End Class
