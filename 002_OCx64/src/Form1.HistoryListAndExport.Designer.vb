Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents FreischaltcodekaufenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer28 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripButton22 As System.Windows.Forms.ToolStripButton
    Friend WithEvents InZIPArchivPackenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolStripButton36 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton37 As System.Windows.Forms.ToolStripButton
    Friend WithEvents USBLink As System.Windows.Forms.Label
    Friend WithEvents DateienVonUSBGerätHerunterladenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem26 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DateilisteExportierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer29 As System.Windows.Forms.Timer
    Friend WithEvents BatteriestandToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Layout5ToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Timer30 As Timer
    Friend WithEvents ToolStripButton38 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Timer31 As System.Windows.Forms.Timer
    Friend WithEvents VerlaufMenu As Panel
    Friend WithEvents ToolStrip6 As ToolStrip
    Friend WithEvents Verlauf0 As ToolStripButton
    Friend WithEvents Verlauf1 As ToolStripButton
    Friend WithEvents Verlauf2 As ToolStripButton
    Friend WithEvents Verlauf3 As ToolStripButton
    Friend WithEvents Verlauf4 As ToolStripButton
    Friend WithEvents Verlauf5 As ToolStripButton
    Friend WithEvents Verlauf6 As ToolStripButton
    Friend WithEvents Verlauf7 As ToolStripButton
    Friend WithEvents Verlauf8 As ToolStripButton
    Friend WithEvents Verlauf9 As ToolStripButton
    Friend WithEvents Verlauf10 As ToolStripButton
    Friend WithEvents Verlauf11 As ToolStripButton
    Friend WithEvents Verlauf12 As ToolStripButton
    Friend WithEvents Verlauf13 As ToolStripButton
    Friend WithEvents Verlauf14 As ToolStripButton
    Friend WithEvents Verlauf15 As ToolStripButton
    Friend WithEvents Verlauf16 As ToolStripButton
    Friend WithEvents Verlauf17 As ToolStripButton
    Friend WithEvents Verlauf18 As ToolStripButton
    Friend WithEvents Verlauf19 As ToolStripButton
    Friend WithEvents ToolStripButton39 As ToolStripButton
    Friend WithEvents LesezeichenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VerlaufToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents InZIPArchivPackenToolStripMenuItem1 As ToolStripMenuItem
End Class
