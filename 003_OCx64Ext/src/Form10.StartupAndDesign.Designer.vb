Imports System.Windows.Forms

Partial Class Form10
    Inherits System.Windows.Forms.Form

End Class
