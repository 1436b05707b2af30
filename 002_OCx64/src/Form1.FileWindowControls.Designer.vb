Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents ToolStripButton3 As ToolStripButton
    Friend WithEvents Dateisystem As Panel
    Friend WithEvents Vorschau As Panel
    Friend WithEvents Panel9 As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents ListView1 As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents Timer1 As Timer
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents RichTextBox1 As RichTextBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Panel27 As Panel
    Friend WithEvents Dateifenster1 As Panel
    Friend WithEvents Nav As Panel
    Friend WithEvents Label4 As Label
    Friend WithEvents rightContainer As Panel
    Friend WithEvents Dateifenster2 As Panel
    Friend WithEvents ListView2 As ListView
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents ColumnHeader9 As ColumnHeader
    Friend WithEvents ColumnHeader10 As ColumnHeader
    Friend WithEvents Timer3 As Timer
    Friend WithEvents HeaderTitle1 As Label
    Friend WithEvents HeaderTitle2 As Label
    Friend WithEvents Header_Buffer_1 As Panel
    Friend WithEvents Header_Buffer_2 As Panel
    Friend WithEvents NavContainer As Panel
    Friend WithEvents ToolStrip2 As ToolStrip
    Friend WithEvents NavCDrv0 As ToolStripButton
End Class
