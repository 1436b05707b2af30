Partial Class Form10
    Inherits System.Windows.Forms.Form

End Class
