Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Fav4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Fav5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Fav6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Fav7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Fav8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Fav9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Fav10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Fav11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Fav12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Fav13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Fav14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton21 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Fav15 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Fav16 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Fav17 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Fav18 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Fav19 As System.Windows.Forms.ToolStripButton
    Friend WithEvents windowPanel As System.Windows.Forms.Panel
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Tastenbelegung As System.Windows.Forms.Panel
    Friend WithEvents Line4 As System.Windows.Forms.PictureBox
    Friend WithEvents Tab1 As System.Windows.Forms.Label
    Friend WithEvents Tab2 As System.Windows.Forms.Label
    Friend WithEvents Tab1b As System.Windows.Forms.Label
    Friend WithEvents Tab2b As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip4 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TabschließenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip5 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Abdeckung As System.Windows.Forms.Panel
    Friend WithEvents ToolStripButton23 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton24 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton25 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton26 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton27 As System.Windows.Forms.ToolStripButton
End Class
