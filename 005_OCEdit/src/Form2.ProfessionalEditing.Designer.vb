Partial Class Form2
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Line3 As System.Windows.Forms.Panel
    Friend WithEvents ToolStripButton14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton16 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton18 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton17 As System.Windows.Forms.ToolStripButton
    Friend WithEvents AnsichtToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AugenschonendeFarbpaletteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LesemodusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer6 As System.Windows.Forms.Timer
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Timer7 As System.Windows.Forms.Timer
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents WiederholenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents WiederholenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SymboleUndEmojisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ErsetzenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GeheZuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents StatusanzeigeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProfessionelleBearbeitungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents limiterLeft As System.Windows.Forms.Panel
    Friend WithEvents limiterRight As System.Windows.Forms.Panel
    Friend WithEvents statusLabel As System.Windows.Forms.Label
    Friend WithEvents AufOffeneKlammernPrüfenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer8 As System.Windows.Forms.Timer
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents u8Label As System.Windows.Forms.Panel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents WeitersuchenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StrgYToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DenErstenBuchstabenEinesSatzesGroßschreibenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlocksatzToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
