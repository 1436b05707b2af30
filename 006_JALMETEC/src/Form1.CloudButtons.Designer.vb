Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents NavCDrv31 As ToolStripButton
    Friend WithEvents NavCDrv30 As ToolStripButton
    Friend WithEvents NavCDrv33 As ToolStripButton
End Class
