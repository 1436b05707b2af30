Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents NavCDrv20 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv21 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv22 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv23 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv24 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv25 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv26 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv27 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents AllesMarkierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents nav1E As System.Windows.Forms.Label
    Friend WithEvents nav1D As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents networkNoticePanel As Panel
    Friend WithEvents networkLink As Label
    Friend WithEvents Timer4 As Timer
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents ÖffnenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ÖffnenMitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ÖffnenUndParameterÜbergebenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents ContextMenuStrip2 As ContextMenuStrip
    Friend WithEvents KopierenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents UmbenennenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripSeparator
    Friend WithEvents NeuToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OrdnerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DateiMitEditorToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ZIPArchivToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BearbeitenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents KopierenToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents ToolStripDropDownButton1 As ToolStripDropDownButton
    Friend WithEvents NameToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GrößeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TypToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ZuletztGeändertToolStripMenuItem As ToolStripMenuItem
End Class
