''' <summary>
''' Form whose Load event handler does nothing when the form loads.
''' </summary>
Public Class Form43
    Private Sub Form43_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
End Class
