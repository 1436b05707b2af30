Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Mover_BR2 As Panel
    Friend WithEvents Mover_TR2 As Panel
    Friend WithEvents Mover_B As Panel
    Friend WithEvents Mover_BL As Panel
    Friend WithEvents Mover_BR As Panel
    Friend WithEvents windowPanel0 As Panel
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents PictureBox5 As PictureBox
    Friend WithEvents PictureBox10 As PictureBox
    Friend WithEvents MenüleisteNichtAusblendenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents leftContainer As Panel
    Friend WithEvents Panel6 As Panel
    Friend WithEvents Panel7 As Panel
    Friend WithEvents Label5 As Label
    Friend WithEvents LesezeichenAnwendungenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label6 As Label
    Friend WithEvents ListView4 As ListView
    Friend WithEvents ListView3 As ListView
    Friend WithEvents ColumnHeader13 As ColumnHeader
    Friend WithEvents ColumnHeader14 As ColumnHeader
    Friend WithEvents ColumnHeader15 As ColumnHeader
    Friend WithEvents Panel8 As Panel
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Timer15 As System.Windows.Forms.Timer
    Friend WithEvents Panel10 As Panel
    Friend WithEvents Line6 As PictureBox
    Friend WithEvents Line3 As Panel
    Friend WithEvents Line7 As Panel
    Friend WithEvents Line8 As Panel
    Friend WithEvents Line9 As PictureBox
    Friend WithEvents PluginD1ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PluginD2ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PluginD3ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem10 As ToolStripSeparator
    Friend WithEvents PluginE1ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PluginE2ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PluginE3ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As ToolStripSeparator
End Class
