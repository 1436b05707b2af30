Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents EntpackenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ContextMenuStrip4 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip3 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PfadInZwischenablageKopierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NameToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GrößeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TypToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZuletztGeändertToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KopierenToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Line1 As System.Windows.Forms.PictureBox
    Friend WithEvents Line2 As System.Windows.Forms.PictureBox
    Friend WithEvents NavCDrv32 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents PfadAusZwischenablageeinfügenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PfadAusZwischenablageeinfügenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Line3container As System.Windows.Forms.Panel
    Friend WithEvents Line4container As System.Windows.Forms.Panel
    Friend WithEvents NavCDrv28 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv29 As System.Windows.Forms.ToolStripButton
    Friend WithEvents UmbenennenToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NeuToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrdnerToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NeueinlesenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer6 As System.Windows.Forms.Timer
    Friend WithEvents Timer7 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VereinfachteAuswahlToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VereinfachteAuswahlToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TestenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Line3 As System.Windows.Forms.Panel
    Friend WithEvents Line4 As System.Windows.Forms.Panel
    Friend WithEvents Timer9 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NeuEinlesenToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NeuEinlesenToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents spacer As System.Windows.Forms.Panel
    Friend WithEvents dekorPanelBottom As System.Windows.Forms.Panel
    Friend WithEvents SuchenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
