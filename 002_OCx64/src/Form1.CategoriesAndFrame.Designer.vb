Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel2 As Panel
    Friend WithEvents Line2 As Panel
    Friend WithEvents Line1 As PictureBox
    Friend WithEvents Timer11 As Timer
    Friend WithEvents Timer13 As Timer
    Friend WithEvents Timer14 As Timer
    Friend WithEvents Fav20 As ToolStripButton
    Friend WithEvents Fav21 As ToolStripButton
    Friend WithEvents Fav22 As ToolStripButton
    Friend WithEvents Fav23 As ToolStripButton
    Friend WithEvents Fav24 As ToolStripButton
    Friend WithEvents Fav25 As ToolStripButton
    Friend WithEvents Fav26 As ToolStripButton
    Friend WithEvents Fav27 As ToolStripButton
    Friend WithEvents Fav28 As ToolStripButton
    Friend WithEvents Fav29 As ToolStripButton
    Friend WithEvents Fav30 As ToolStripButton
    Friend WithEvents Fav31 As ToolStripButton
    Friend WithEvents Fav32 As ToolStripButton
    Friend WithEvents Fav33 As ToolStripButton
    Friend WithEvents Fav34 As ToolStripButton
    Friend WithEvents ToolStripButton13 As ToolStripButton
    Friend WithEvents ToolStripButton30 As ToolStripButton
    Friend WithEvents ToolStripButton31 As ToolStripButton
    Friend WithEvents kategSelector As Panel
    Friend WithEvents kategCyan As PictureBox
    Friend WithEvents kategYellow As PictureBox
    Friend WithEvents kategGreen As PictureBox
    Friend WithEvents kategRed As PictureBox
    Friend WithEvents Header As Panel
    Friend WithEvents ThreeD6 As PictureBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Mover_T As Panel
    Friend WithEvents Mover_TL As Panel
    Friend WithEvents Mover_TR As Panel
    Friend WithEvents Mover_L As Panel
    Friend WithEvents Mover_BL2 As Panel
    Friend WithEvents Mover_TL2 As Panel
    Friend WithEvents Mover_R As Panel
End Class
