Public Class Form10

    Private Sub Form10_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Public Sub checkContrast()
        On Error Resume Next

        ' Dark only if all three channels are under 128, so (100,100,200) doesn't count. isOn is
        ' set back to "0" here when the background is not dark.
        If BackColor.R < 128 And BackColor.G < 128 And BackColor.B < 128 Then
            isOn.Text = "1"
        Else
            isOn.Text = "0"
        End If

    End Sub

End Class
