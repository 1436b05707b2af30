''' <summary>
''' Marks the form as dark by setting isOn to "1" when every background colour channel is below 128.
''' </summary>
Public Class Form60
    Sub checkContrast()
On Error Resume Next
        If Me.BackColor.R < 128 And Me.BackColor.G < 128 And Me.BackColor.B < 128 Then
            Me.isOn.Text = "1"
        End If
    End Sub
    Private Sub Form60_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
End Class
