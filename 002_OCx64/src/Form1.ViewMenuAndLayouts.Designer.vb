Partial Class Form1
    Inherits Form

    Friend WithEvents Layout1ToolStripButton As ToolStripButton
    Friend WithEvents Layout2ToolStripButton As ToolStripButton
    Friend WithEvents Layout3ToolStripButton As ToolStripButton
    Friend WithEvents Layout4ToolStripButton As ToolStripButton
    Friend WithEvents ToolStripButton4 As ToolStripButton
    Friend WithEvents ToolStripButton9 As ToolStripButton
    Friend WithEvents ToolStripButton16 As ToolStripButton
    Friend WithEvents ToolStripButton28 As ToolStripButton
    Friend WithEvents taskSel3 As Label
    Friend WithEvents taskSel2 As Label
    Friend WithEvents taskSel1 As Label
    Friend WithEvents taskSel0 As Label
    Friend WithEvents qTaskSel0 As Label
    Friend WithEvents qTaskSel1 As Label
    Friend WithEvents AnsichtToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ZweitesDateifensterToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents AufgabenVorschauToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DateifensterÜbereinanderToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GanzerBildschirmToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DateifensterAusrichtenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DateifenstertauschenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents WechselnZuToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ÜbergeordneterOrdnerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StammordnerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DesktopToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DokumenteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EingabeaufforderungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As ToolStripSeparator
    Friend WithEvents ProgrammDeinstallierenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SystemsteuerungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NeuEinlesenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OptionenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label1 As Label
    Friend WithEvents Timer9 As Timer
    Friend WithEvents favSpacer As ToolStripLabel
    Friend WithEvents navSpacer As ToolStripLabel
    Friend WithEvents Timer6 As Timer
    Friend WithEvents posOrg As PictureBox
    Friend WithEvents SchriftgrößeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AssistentenToolStripMenuItem As ToolStripMenuItem
End Class
