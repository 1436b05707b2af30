' Declares, for one part of a partial form class, the menu items, toolbar buttons, separators,
' panels, timers and context menu the form uses, plus its untyped state fields. The WithEvents
' fields let handlers elsewhere in the class attach through Handles clauses, and assigning a new
' control to such a field moves those handlers to it. Fields declared with Dim and no type are
' Object and start as Nothing.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents DateinameAnzeigenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StatusleisteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As ToolStripSeparator
    Friend WithEvents DateinameAnzeigenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents StatusleisteToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripButton22 As ToolStripButton
    Friend WithEvents Timer14 As Timer
    Friend WithEvents Timer15 As Timer
    Friend WithEvents Timer16 As Timer
    Friend WithEvents ContextMenuStrip5 As ContextMenuStrip
    Friend WithEvents NeuEinlesenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents Line4 As Panel
    Friend WithEvents Line3 As Panel
    Friend WithEvents bottomDist As Panel
    Friend WithEvents ToolStripButton25 As ToolStripButton
    Friend WithEvents Timer17 As Timer
    Friend WithEvents TreeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer18 As Timer
    Friend WithEvents OrganisierenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LayoutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OrdnerAuswählenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AllesAuswählenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripButton23 As ToolStripButton
    Friend WithEvents ToolStripButton24 As ToolStripButton
    Friend WithEvents ToolStripButton26 As ToolStripButton
    Friend WithEvents ToolStripButton43 As ToolStripButton
    Friend WithEvents dekorPanelBottom As Panel
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator

    ''' <summary>
    ''' With no As clause this is Object, so arithmetic or comparisons on it are late-bound and
    ''' follow whatever value is stored at runtime.
    ''' </summary>
    Dim ImagesPerLine

    Dim ImagesVisibleUntil
    Dim ImagesVisibleUntilCopy

    Dim createAbbrechen
    Dim diaSchauIntervall
    Dim diaSchauEffekt
    ''' <summary>
    ''' Typed String fields with no initializer start as Nothing until the class assigns them.
    ''' </summary>
    Dim fileToEdit As String
    Dim imageList1 As System.Windows.Forms.ImageList 'Variable soll später für den Aufbau der Vorschaubilder benötigt werden
    Dim lastFolder As String 'Variable, in der der Pfad des zuletzt von der Anwendung bearbeiteten Ordners stehen soll

    Dim lastFontArt
    ''' <summary>
    ''' No initializer is given, so the field holds Nothing until the class assigns it a value.
    ''' </summary>
    Dim MarkID 'Variable, um die zu markierende Bild-Kennung zu speichern. Ergibt Null, wenn keine Markierung gerade anliegt. Startwert: -1
    Dim moveResize
    Dim oldX
    Dim oldY
    Dim originalStatusString As String
    Dim ScreenMeasures
    Dim secPath As String
    ''' <summary>
    ''' Like the other untyped fields, this starts as Nothing and takes its type from the first
    ''' value assigned.
    ''' </summary>
    Dim startExtSignalTimer

    Dim waitAfterRefreshTimer
    Dim waitAfterRefreshNow

End Class
