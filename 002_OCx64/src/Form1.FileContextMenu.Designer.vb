Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents PluginD4ToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents PluginD5ToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents PluginE4ToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents PluginE5ToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip6 As Windows.Forms.ContextMenuStrip
    Friend WithEvents KopierenToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerschiebenToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents UmbenennenToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As Windows.Forms.ToolStripSeparator
    Friend WithEvents PluginK1ToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents PluginK2ToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents PluginK3ToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents PluginK4ToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents PluginK5ToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents SicherLöschenToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents MehrfachVorhandeneDateienAuffindenToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColumnHeader16 As Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader19 As Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As Windows.Forms.ColumnHeader
    Friend WithEvents Timer16 As Windows.Forms.Timer
    Friend WithEvents Label8 As Windows.Forms.Label
    Friend WithEvents SpeicherbedarfBerechnenToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÖffnenToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÖffnenmitToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As Windows.Forms.ToolStripSeparator
    Friend WithEvents Mover_Tb As Windows.Forms.PictureBox
    Friend WithEvents Mover_Bb As Windows.Forms.PictureBox
    Friend WithEvents Mover_Lb As Windows.Forms.PictureBox
    Friend WithEvents Mover_Rb As Windows.Forms.PictureBox
    Friend WithEvents Mover_BL2b As Windows.Forms.PictureBox
    Friend WithEvents Mover_TL2b As Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As Windows.Forms.PictureBox
    Friend WithEvents Mover_BR2b As Windows.Forms.PictureBox
End Class
