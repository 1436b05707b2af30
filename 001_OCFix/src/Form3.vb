''' <summary>
''' Marks a dark background by setting isOn's Text to "1" when every RGB channel of BackColor is
''' below 128.
''' </summary>
Public Class Form3
    Public Sub checkContrast()
        On Error Resume Next
        ' For example, a BackColor of (100, 50, 200) fails the check because blue is 200, so isOn
        ' keeps its current text.
        If Me.BackColor.R < 128 And Me.BackColor.G < 128 And Me.BackColor.B < 128 Then
            isOn.Text = "1"
        End If
    End Sub
    Private Sub Form3_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
