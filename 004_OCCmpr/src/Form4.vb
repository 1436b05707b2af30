''' <summary>
''' Flags a dark background: checkContrast sets isOn to "1" when all three BackColor channels are
''' below 128, and Form3 reads that flag.
''' </summary>
Public Class Form4

    Public Sub checkContrast()
        On Error Resume Next
        Dim red, green, blue As Integer : red = Me.BackColor.R : green = Me.BackColor.G : blue = Me.BackColor.B
        If red < 128 And green < 128 And blue < 128 Then
            isOn.Text = "1"
        End If
    End Sub

    Private Sub Form4_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
