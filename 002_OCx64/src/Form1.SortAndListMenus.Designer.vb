Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripMenuItem19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DateifensterAngleichenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OrdnervergleichenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SortierenNachToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GrößeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TypToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZuletztGeändertToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AttributeÄndernToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DuplizierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SicherLöschenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NeuToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrdnerToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DateiMitEditorToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZIPArchivToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BearbeitenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Timer23 As System.Windows.Forms.Timer
    Friend WithEvents ContextMenuStrip7 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ÖffnenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VerknüpfungAufDemDesktopErstellenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip8 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents LesezeichenverwaltenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÖffnenToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem25 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BereinigenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeschreibungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents editDescrLabel As System.Windows.Forms.Label
    Friend WithEvents Timer24 As System.Windows.Forms.Timer
    Friend WithEvents NeuerTabToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer25 As System.Windows.Forms.Timer
    Friend WithEvents Timer26 As System.Windows.Forms.Timer
    Friend WithEvents PrüfenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Line13 As System.Windows.Forms.Panel
    Friend WithEvents Line12 As System.Windows.Forms.Panel
    Friend WithEvents Line11 As System.Windows.Forms.Panel
    Friend WithEvents Line14 As System.Windows.Forms.Panel
    Friend WithEvents EntpackenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer27 As System.Windows.Forms.Timer
End Class
