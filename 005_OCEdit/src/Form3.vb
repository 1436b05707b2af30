''' <summary>
''' Declares a public class; this declaration's body adds no members or behaviour.
''' </summary>
Public Class Form3

End Class
