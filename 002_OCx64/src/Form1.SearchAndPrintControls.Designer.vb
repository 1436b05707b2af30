Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Timer5 As Timer
    Friend WithEvents Button1 As Button
    Friend WithEvents PageSetupDialog1 As PageSetupDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents suchContainer As Panel
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents LinkLabel8 As LinkLabel
    Friend WithEvents LinkLabel7 As LinkLabel
    Friend WithEvents ToolStripButton8 As ToolStripButton
    Friend WithEvents MainMenu As Panel
    Friend WithEvents ToolStrip5 As ToolStrip
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents StatusleisteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TastenbelegungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripButton14 As ToolStripButton
    Friend WithEvents ToolStripButton15 As ToolStripButton
    Friend WithEvents ToolStrip8 As ToolStrip
    Friend WithEvents ToolStripButton10 As ToolStripButton
    Friend WithEvents ToolStripButton11 As ToolStripButton
    Friend WithEvents ToolStripButton18 As ToolStripButton
    Friend WithEvents ToolStripButton20 As ToolStripButton
    Friend WithEvents Timer7 As Timer
    Friend WithEvents ContextMenuStrip2 As ContextMenuStrip
    Friend WithEvents PfadInZwischenablageKopierenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ContextMenuStrip3 As ContextMenuStrip
    Friend WithEvents PfadInZwischenablageKopierenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents Panel4 As Panel
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents ToolStripTextBox1 As ToolStripTextBox
    Friend WithEvents nav1C As Label
    Friend WithEvents nav2C As Label
    Friend WithEvents Timer8 As Timer
    Friend WithEvents FavMenu As Panel
    Friend WithEvents ToolStrip12 As ToolStrip
    Friend WithEvents LesezeichenHinzufügenToolStripButton As ToolStripButton
    Friend WithEvents LesezeichenVerwaltenToolStripButton As ToolStripButton
    Friend WithEvents Fav0 As ToolStripButton
    Friend WithEvents Fav1 As ToolStripButton
    Friend WithEvents Fav2 As ToolStripButton
    Friend WithEvents Fav3 As ToolStripButton
End Class
