''' <summary>
''' Hidden helper form: it is never shown. Its controls only hold the measure sizes and the
''' inverted icons that Form1, Form3 and Form10 read.
''' </summary>
Public Class Form8

End Class
