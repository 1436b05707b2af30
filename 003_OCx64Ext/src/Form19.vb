''' <summary>
''' The frozen screenshot behind Form20's area selection.
''' </summary>
Public Class Form19
End Class
