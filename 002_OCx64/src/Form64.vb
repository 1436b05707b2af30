''' <summary>
''' Marks a dark background: checkContrast sets isOn to "1" when all colour channels are below 128.
''' </summary>
Public Class Form64

    Public Sub checkContrast()

        On Error Resume Next

        If Me.BackColor.R < 128 And Me.BackColor.G < 128 And Me.BackColor.B < 128 Then
            isOn.Text = "1"

        End If


    End Sub

    Private Sub Form64_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load


    End Sub
End Class
