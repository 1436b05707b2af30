Partial Class Form2
    Inherits System.Windows.Forms.Form

    Friend WithEvents Abstand_unten As Panel
    Friend WithEvents StatusanzeigeToolStripButton As ToolStripButton
    Friend WithEvents FontDialog1 As FontDialog
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents DateiToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NeuToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ÖffnenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents SpeichernToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents SpeichernunterToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DruckenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents SchließenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BearbeitenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RückgängigToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents AusschneidenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents KopierenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents EinfügenToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents SuchenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents SuchenToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents ErsetzenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents GeheZuToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ExtrasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AnomalienKorrigierenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HäufigeRechtschreibfehlerKorrigierenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ASCIICodeTabelleToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ErweiterteZwischenablageToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TextbausteineToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EinfügenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents AufzählungszeichenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DatumUhrzeitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BildToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ZeichenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FormatToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SchriftartToolStripMenuItem As ToolStripMenuItem

End Class
