''' <summary>
''' Declares the public class Form2, which defines no members or behavior.
''' </summary>
Public Class Form2

End Class
