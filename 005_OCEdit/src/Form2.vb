' Declares, as one piece of the designer-generated Form2 class, the form's controls, dialogs,
' timers and printing objects, plus a set of loosely typed state fields and a bitmap. Every
' control field is WithEvents, so Form2 methods with Handles clauses receive that control's
' events, and assigning a new instance to a field moves those handlers to it. Option Explicit On
' makes any undeclared variable a compile error. Option Strict is not switched on here, so the
' Object fields below can be used late-bound.
Option Explicit On

Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.Devices
Imports System.ComponentModel
Imports System.Drawing.Imaging

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend gives code anywhere in the same assembly direct access to these controls. Each field
    ''' is Nothing until a control instance is assigned to it.
    ''' </summary>
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Button5 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents Button7 As Button
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents Button2 As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Button3 As Button
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Button4 As Button
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents Button8 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents RichTextBox1 As RichTextBox
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents PageSetupDialog1 As PageSetupDialog
    Friend WithEvents PrintDocument1 As Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Nav As Panel
    Friend WithEvents Label6 As Label
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents ToolStripButton20 As ToolStripButton
    Friend WithEvents ToolStripButton3 As ToolStripButton
    Friend WithEvents ToolStripButton2 As ToolStripButton
    Friend WithEvents ViewMenu As Panel
    Friend WithEvents ToolStrip6 As ToolStrip
    ''' <summary>
    ''' This is typed as ToolStripButton although its name says menu item, so it behaves like a
    ''' toolbar button, including its Click and Checked handling.
    ''' </summary>
    Friend WithEvents SeitenbreiteBegrenzenToolStripMenuItem As ToolStripButton
    Friend WithEvents SyntaxHervorhebungToolStripButton As ToolStripButton
    Friend WithEvents Timer2 As Timer
    Friend WithEvents Timer3 As Timer
    Friend WithEvents LayoutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CodeformatierenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GanzerBildschirmToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MenuToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MenuStrip0 As Panel
    Friend WithEvents menuRight As PictureBox
    Friend WithEvents menuLeft As PictureBox
    ''' <summary>
    ''' This is typed as a separator despite its name, so it only draws a dividing line in its
    ''' strip.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem10 As ToolStripSeparator
    Friend WithEvents ToolStripButton19 As ToolStripButton
    Friend WithEvents ToolStripButton21 As ToolStripButton
    Friend WithEvents WeitersuchenrevToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripButton10 As ToolStripButton
    Friend WithEvents ToolStripButton22 As ToolStripButton
    Friend WithEvents confirm As Label
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents DieseKlammernToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DieseKlammernselToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' These fields are declared As Object and are private because they use class-level Dim. Each
    ''' holds Nothing until first assigned, and any number or flag stored in one is boxed. Member
    ''' calls and comparisons on them are resolved at run time, which compiles because only Option
    ''' Explicit is on.
    ''' </summary>
    Dim currRowBefore0 As Object
    Dim currRowBefore As Object
    Dim lastFontArt As Object
    Dim loadDesignDone As Object
    Dim moveResize As Object
    Dim myWindowState As Object
    Dim noSyntaxUpdateNeeded As Object
    Dim oldState As Object
    Dim origMenuHeight As Object
    Dim standardWidth As Object
    Dim standardHeight As Object
    Dim thruOnce As Object
    Dim oldX As Object
    Dim oldY As Object
    ''' <summary>
    ''' This is the only strongly typed state field. It is Nothing until a Bitmap is assigned, and a
    ''' Bitmap holds unmanaged GDI+ resources until it is disposed.
    ''' </summary>
    Dim bitmap0 As Bitmap
End Class
