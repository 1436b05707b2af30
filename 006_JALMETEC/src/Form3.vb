''' <summary>
''' Declares a form class whose Load event handler runs no code.
''' </summary>
Public Class Form3

    Private Sub Form3_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
