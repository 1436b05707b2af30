''' <summary>
''' Handles the base Load event with an empty handler, so loading this form adds no work of its own.
''' </summary>
Public Class Form4
    Private Sub Form4_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
