Partial Class Form2
    Inherits System.Windows.Forms.Form

    Friend WithEvents AbsatzToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AusrichtungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinksbündigToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RechtsbündigToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZentriertToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OperationCenterHilfeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllesmarkierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AuswahlvorÄnderungenSchützenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents showMenuBar As System.Windows.Forms.Panel
    Friend WithEvents Line1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents SortierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroßUndKleinschreibungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InKleinbuchstabenUmwandelnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InGroßbuchstabenUmwandelnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DenErstenBuchstabenGroßschreibenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AusschneidenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KopierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EinfügenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RückgängigToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SuchenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton15 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EigenschaftenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OhneFormatierungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KopierenToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EinfügenToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents professionalBar As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton

End Class
