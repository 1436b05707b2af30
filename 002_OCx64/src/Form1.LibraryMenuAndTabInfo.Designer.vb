Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents FreischaltcodeeingebenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents wavePanel As PictureBox
    Friend WithEvents NavCDrv28 As ToolStripButton
    Friend WithEvents FreischaltcodekaufenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents PfadAusZwischenablageeinfügenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PfadAusZwischenablageeinfügenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents AnwendungAlsLesezeichenSpeichernToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PictureBox11 As PictureBox
    Friend WithEvents Schließen As PictureBox
    Friend WithEvents tabInfo1 As Label
    Friend WithEvents tabInfo2 As Label
    Friend WithEvents ContextMenuStrip9 As ContextMenuStrip
    Friend WithEvents AusblendenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AlsAdministratorAusführenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer32 As Timer
    Friend WithEvents SHA256ZeigenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem27 As ToolStripMenuItem
    Friend WithEvents SymboleUndEmojisToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem28 As ToolStripSeparator
    Friend WithEvents leftSpacer As Panel
    Friend WithEvents NavCDrv31 As ToolStripButton
    Friend WithEvents NavCDrv29 As ToolStripButton
    Friend WithEvents ToolStripMenuItem29 As ToolStripSeparator
    Friend WithEvents DownloadsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BilderToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem30 As ToolStripSeparator
    Friend WithEvents WeitereBibliothekenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MusikToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VideosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripButton40 As ToolStripButton
    Friend WithEvents ToolStripButton41 As ToolStripButton
    Friend WithEvents ToolStripButton42 As ToolStripButton
    Friend WithEvents ToolStripButton19 As ToolStripButton
    Friend WithEvents BewertungImMicrosoftStoreSchreibenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TestenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer12 As Timer
    Friend WithEvents Timer33 As Timer
    Friend WithEvents Label11 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents taskSel5 As Label
    Friend WithEvents ToolStripMenuItem31 As ToolStripSeparator
End Class
