Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents NavCDrv1 As ToolStripButton
    Friend WithEvents NavCDrv2 As ToolStripButton
    Friend WithEvents NavCDrv3 As ToolStripButton
    Friend WithEvents NavCDrv4 As ToolStripButton
    Friend WithEvents NavCDrv5 As ToolStripButton
    Friend WithEvents NavCDrv6 As ToolStripButton
    Friend WithEvents NavCDrv7 As ToolStripButton
    Friend WithEvents NavCDrv8 As ToolStripButton
    Friend WithEvents NavCDrv9 As ToolStripButton
    Friend WithEvents NavCDrv10 As ToolStripButton
    Friend WithEvents NavCDrv11 As ToolStripButton
    Friend WithEvents NavCDrv12 As ToolStripButton
    Friend WithEvents NavCDrv13 As ToolStripButton
    Friend WithEvents NavCDrv14 As ToolStripButton
    Friend WithEvents NavCDrv15 As ToolStripButton
    Friend WithEvents NavCDrv16 As ToolStripButton
    Friend WithEvents Status1 As Label
    Friend WithEvents Status2 As Label
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents Panel11 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Timer2 As Timer
    Friend WithEvents Timer4 As Timer
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Panel13 As Panel
    Friend WithEvents Panel14 As Panel
    Friend WithEvents nav1F As Label
    Friend WithEvents nav1B As Label
    Friend WithEvents nav1A As Label
    Friend WithEvents Panel15 As Panel
    Friend WithEvents nav2B As Label
    Friend WithEvents nav2A As Label
    Friend WithEvents nav2F As Label
    Friend WithEvents DragDropMenu As Panel
    Friend WithEvents ToolStrip3 As ToolStrip
    Friend WithEvents ToolStripButton5 As ToolStripButton
    Friend WithEvents ToolStripButton6 As ToolStripButton
    Friend WithEvents ToolStripButton7 As ToolStripButton
End Class
