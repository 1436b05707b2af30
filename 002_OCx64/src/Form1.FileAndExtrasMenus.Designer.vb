Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents DateiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AttributeÄndernToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DuplizierenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NeuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrdnerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DateiMitEditorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZIPArchivToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DruckenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DateiinhaltToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DateilisteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MD5ZeigenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SchließenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExtrasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FotosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OperationCenterHilfeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ÜberOperationCenterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BearbeitenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DateienvergleichenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeschreibungBearbeitenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrdnergrößenBerechnenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BaumansichtToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ASCIICodeTabelleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ErweiterteZwischenablageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformationenZuDiesemPCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LaufwerkToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KopierenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormatierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BenennenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpeicherbelegungAnalysierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptimierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DiaSchauToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WebcamBetrachtenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewMenu As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip9 As System.Windows.Forms.ToolStrip
    Friend WithEvents Layout0ToolStripButton As System.Windows.Forms.ToolStripButton
End Class
