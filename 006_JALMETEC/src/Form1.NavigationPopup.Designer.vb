Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents KopierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NeuerOrdnerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BearbeitenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BetrachtenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NavContainer As System.Windows.Forms.Panel
    Friend WithEvents Abdeckung As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents NavCDrv0 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv15 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv16 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip8 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton18 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton19 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NeuEinlesenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HilfeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents navSpacer As System.Windows.Forms.ToolStripLabel
    Friend WithEvents NavCDrv17 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv18 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv19 As System.Windows.Forms.ToolStripButton
End Class
