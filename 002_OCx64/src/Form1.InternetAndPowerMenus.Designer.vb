Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents VereinfachteAuswahlToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ColumnHeader20 As ColumnHeader
    Friend WithEvents ColumnHeader21 As ColumnHeader
    Friend WithEvents SicherentfernenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem32 As ToolStripSeparator
    Friend WithEvents NotizzettelToDosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ContextMenuStrip10 As ContextMenuStrip
    Friend WithEvents StatusToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TastenbelegungToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents Button2 As Button
    Friend WithEvents ToolStripMenuItem33 As ToolStripSeparator
    Friend WithEvents EinfacheListeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DetaillierteListeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer34 As Timer
    Friend WithEvents Timer35 As Timer
    Friend WithEvents ToolStripMenuItem34 As ToolStripSeparator
    Friend WithEvents NeuEinlesenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents Timer36 As Timer
    Friend WithEvents Timer37 As Timer
    Friend WithEvents Timer38 As Timer
    Friend WithEvents InternetToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IPAdresseUndStandortErmittelnToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FTPToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DownloadManagerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents WebsiteHerunterladenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As ToolStripSeparator
    Friend WithEvents NetzlaufwerkVerbindenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DateiAusZwischenablageToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VerknüpfungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripButton43 As ToolStripButton
    Friend WithEvents ToolStripButton44 As ToolStripButton
    Friend WithEvents VerknüpfungToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents DateiAusZwischenablageToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents HerunterfahrenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HerunterfahrenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents NeuStartenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ArbeitsstationsperrenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BildschirmAufStandbySchaltenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents dekorPanelTop As PictureBox
    Friend WithEvents TippsTricksToolStripMenuItem As ToolStripMenuItem
End Class
