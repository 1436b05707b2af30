' Declares Form1's private state fields and the WithEvents references to its picture boxes,
' panels, labels, menus, toolbar buttons and timers; no methods appear here, so none of these
' declarations assigns or reads a value. Class-level Dim fields are private to Form1, while the
' Friend WithEvents controls are visible across the assembly and can be bound to handlers with
' Handles clauses. Each field starts at its type's default: Nothing for String, Object, Bitmap and
' ImageList, zero for Integer, and an empty Color for the Color fields.
Imports System.Runtime.InteropServices
Imports System.Security.Permissions
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each tab location string has a twin with a 0 suffix, matching the pairing of the Integer max
    ''' fields below; all four start as Nothing, not as text.
    ''' </summary>
    Dim tab1_location As String
    Dim tab2_location As String
    Dim tab1_location0 As String
    Dim tab2_location0 As String

    ''' <summary>
    ''' Integer fields default to 0, so reading tab1_max before any assignment gives 0 rather than
    ''' raising an error.
    ''' </summary>
    Dim tab1_max As Integer
    Dim tab2_max As Integer
    Dim tab1_max0 As Integer
    Dim tab2_max0 As Integer

    Dim ddStartFenster As String

    ''' <summary>
    ''' Declared As Object, so an assigned number or Boolean is boxed, and operators or member calls
    ''' on it are resolved at run time rather than checked at compile time.
    ''' </summary>
    Dim playDragLeaveSound As Object

    Dim MoveResize As Object

    Dim diaSchauIntervall As Object
    ' Alle neuen Variablen müssen hier rein ! Vorsicht bei getrennter Deklaration ('dim .. as ...' und anschließende Funktion)


    Dim diaSchauEffekt As Object

    ''' <summary>
    ''' This pair is typed As Object like the flags above, so both hold Nothing until assigned and
    ''' accept values of any type.
    ''' </summary>
    Dim rememberSelected0 As Object
    Dim rememberSelected1 As Object


    Dim labelEditOld As String


    ''' <summary>
    ''' All five old-position fields are Object, so arithmetic with them is late-bound and converts
    ''' the stored value at run time.
    ''' </summary>
    Dim oldY As Object
    Dim oldX As Object
    Dim oldY2 As Object
    Dim oldX0 As Object
    Dim oldX2 As Object


    ' Intelli Font color change
    Dim dptc As Color
    ''' <summary>
    ''' Color is a structure, so these fields can never be Nothing; unassigned they equal
    ''' Color.Empty, whose IsEmpty is True and whose A, R, G and B are all 0.
    ''' </summary>
    Dim dptc2 As Color
    Dim dpbc As Color


    Dim tbCopy As String

    Dim myWindowState As Object

    Dim quickviewCurrCellContent As String
    Dim quickviewCurrRow As Object


    Dim oldScreenBounds As String

    Dim stillWorkingMD5 As Object

    ''' <summary>
    ''' A Bitmap holds GDI+ resources, so replacing this field's image without disposing the
    ''' previous one leaves that memory held until finalization.
    ''' </summary>
    Dim dekorGrip As Bitmap

    Dim mouseMoveUpY As Object

    Dim insideQuitting As Object

    Dim selfDiagError As Object

    Dim startExtSignalTimer As Object

    Dim secPath0 As String
    Dim secPath1 As String

    Dim origMenuHeight As Object

    Dim laufwerksListe As String

    Dim navBaseFontName As String
    Dim statusBaseFontName As String

    Dim execStr As String

    Dim imageList1 As ImageList

    ''' <summary>
    ''' Components registered with this container are disposed together when the container is
    ''' disposed.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these are WithEvents fields, assigning a new control to one detaches its
    ''' Handles-bound event handlers from the old instance and attaches them to the new one.
    ''' </summary>
    Friend WithEvents Mover_TR2b As System.Windows.Forms.PictureBox
    Friend WithEvents Mover_TRb As System.Windows.Forms.PictureBox
    Friend WithEvents Mover_TLb As System.Windows.Forms.PictureBox
    Friend WithEvents Mover_BLb As System.Windows.Forms.PictureBox
    Friend WithEvents Mover_BRb As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripButton32 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton33 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton34 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton35 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread, so Tick handlers can touch the
    ''' form's controls without Invoke, but a slow handler also blocks painting and input.
    ''' </summary>
    Friend WithEvents Timer17 As System.Windows.Forms.Timer
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Despite its item-style name, this field is typed as a ToolStripSeparator, so it has no Click
    ''' behaviour of a menu item.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FotoverwaltungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer18 As System.Windows.Forms.Timer
    Friend WithEvents sizeNotice As System.Windows.Forms.Label
    Friend WithEvents Timer19 As System.Windows.Forms.Timer
    Friend WithEvents Line10 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' MenuStrip2 is a real MenuStrip, whereas MenuStrip0 further down is declared as a Panel; code
    ''' must use the member set of each declared type.
    ''' </summary>
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LaufwerkWechselnLinksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LaufwerkWechselnRechtsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeendenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LayoutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrganisierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuchenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NeuToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÖffnenUndParameterÜbergebenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents networkNoticePanel As System.Windows.Forms.Panel
    Friend WithEvents networkLink As System.Windows.Forms.Label
    Friend WithEvents Jahreszahl As System.Windows.Forms.Label
    Friend WithEvents SecondMonitorSymbolDisplay As System.Windows.Forms.PictureBox
    Friend WithEvents Timer20 As System.Windows.Forms.Timer
    Friend WithEvents taskSel4 As System.Windows.Forms.Label
    Friend WithEvents BildschirmAufStandbySchaltenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer21 As System.Windows.Forms.Timer
    Friend WithEvents monitorOffField As System.Windows.Forms.PictureBox
    Friend WithEvents Timer22 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents dekorBottom As System.Windows.Forms.Panel
    Friend WithEvents spacerBottom As System.Windows.Forms.Panel
    Friend WithEvents leftBarOpener As System.Windows.Forms.Panel
    Friend WithEvents leftBarOpener0 As System.Windows.Forms.PictureBox
    Friend WithEvents Line17 As System.Windows.Forms.PictureBox
    Friend WithEvents Line16 As System.Windows.Forms.PictureBox
    Friend WithEvents Line15 As System.Windows.Forms.PictureBox
    Friend WithEvents leftBarOpener0b As System.Windows.Forms.PictureBox
    Friend WithEvents MenüToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Being a Panel, this field supports Controls and layout members but none of the MenuStrip
    ''' item collections.
    ''' </summary>
    Friend WithEvents MenuStrip0 As System.Windows.Forms.Panel
    Friend WithEvents TastenbelegungToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem35 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuLeft As System.Windows.Forms.PictureBox
    Friend WithEvents menuRight As System.Windows.Forms.PictureBox
    Friend WithEvents FullScreenHeader As System.Windows.Forms.Panel
    Friend WithEvents PfadInDieZwischenablageKopierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer39 As System.Windows.Forms.Timer
    ''' <summary>
    ''' NavCDrv32, NavCDrv30 and NavCDrv33 are ToolStripButtons, so their clicks arrive through
    ''' Click events on the owning tool strip rather than as Control events.
    ''' </summary>
    Friend WithEvents NavCDrv32 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv30 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Timer40 As System.Windows.Forms.Timer
    Friend WithEvents Timer41 As System.Windows.Forms.Timer
    Friend WithEvents Timer42 As System.Windows.Forms.Timer
    Friend WithEvents TabWechselnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabSchließenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer43 As System.Windows.Forms.Timer
    Friend WithEvents Timer44 As System.Windows.Forms.Timer
    Friend WithEvents Timer45 As System.Windows.Forms.Timer
    Friend WithEvents Timer46 As System.Windows.Forms.Timer
    Friend WithEvents NavCDrv33 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Timer47 As System.Windows.Forms.Timer
    ''' <summary>
    ''' These three separators only draw dividing lines in their tool strip and raise no events of
    ''' interest.
    ''' </summary>
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator

End Class
