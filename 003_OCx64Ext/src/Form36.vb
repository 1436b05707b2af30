' Declares the design-time half of a Windows Forms window: its controls, menus, folder dialog,
' timers and image list as event-bound fields, plus a few private fields that hold runtime state.
' The constructor builds the control tree by calling InitializeComponent before anything else may
' touch these fields. Dispose releases the components container and then the form itself. Because
' the class is Partial, every member declared here is shared with all other parts of the same
' class.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form36
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to these controls with Handles clauses. Assigning a different
    ''' control to one of these fields moves those handlers to the new instance, so a replacement
    ''' control should be stored through the field.
    ''' </summary>
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents LinkLabel2 As LinkLabel
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents Button2 As Button
    Friend WithEvents Label11 As Label
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents BetrachtenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BearbeitenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HilfeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ListView1 As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents ColumnHeader9 As ColumnHeader
    Friend WithEvents ColumnHeader10 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents Button3 As Button
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents ÖffnenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ÖffnenmitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents KopierenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UmbenennenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents UmbenennenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents KopierenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Timer2 As Timer
    Friend WithEvents heightReduced As Panel
    Friend WithEvents heightFull As Panel
    Friend WithEvents searchBackground As PictureBox
    Friend WithEvents Lupe As PictureBox
    Friend WithEvents VerknüpfungAufDemDesktopErstellenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DateinameToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GrößeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TypToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ZuletztGeändertToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BeschreibungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents infoPanel As Panel
    Friend WithEvents Label14 As Label
    Friend WithEvents Timer3 As Timer
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents Label15 As Label
    Friend WithEvents Timer4 As Timer
    Friend WithEvents indexPanel As Panel
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents LinkLabel3 As LinkLabel
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents CheckBox5 As CheckBox
    Friend WithEvents Timer5 As Timer
    Friend WithEvents cacheField As RichTextBox
    Friend WithEvents AnwendungAlsLesezeichenSpeichernToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label17 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Line4 As Panel
    Friend WithEvents Line3 As Panel
    Friend WithEvents Line1 As Panel
    Friend WithEvents Line2 As Panel
    Friend WithEvents applist0 As PictureBox
    Friend WithEvents appMeasure As Label
    Friend WithEvents dekorPanelBottom2 As Panel
    Friend WithEvents dekorPanelBottom As Panel
    Friend WithEvents LinkLabel5 As LinkLabel
    Friend WithEvents LinkLabel4 As LinkLabel
    Friend WithEvents pathDisplay As Label

    ''' <summary>
    ''' These are declared without As, so each is typed Object and starts as Nothing. Operations on
    ''' them are resolved at run time. Before assignment, VB treats Nothing as 0 in arithmetic and
    ''' as an empty string in concatenation, so Nothing + 1 gives 1.
    ''' </summary>
    Dim abbruch, abbruchIndex, LastColumn, LastColumnSO, lastFontSize, oldHeight, oldCol0Width
    Dim selPath As String
    ''' <summary>
    ''' This initializer is evaluated once per form instance, before the constructor body runs. The
    ''' trailing backslash lets a file name be appended directly, as in WorkDir &amp; name.
    ''' </summary>
    Dim WorkDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"
    Dim activeColor As Color
    Dim DriveWatcher As String
    ''' <summary>
    ''' Unlike the Object fields above, this field and the next start at 0. Comparisons against 0
    ''' therefore hold before any code assigns them.
    ''' </summary>
    Dim insideHiddenChange = 0
    Dim clickedNo = 0

    ''' <summary>
    ''' InitializeComponent must come first. Until it runs, every control field above is Nothing,
    ''' and any access to one raises a NullReferenceException.
    ''' </summary>
    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form releases its window handle and child controls even
        ' if disposing the container throws.
        Try
            ' disposing is False when this is called from the finalizer, where other managed
            ' objects may already have been collected. The container is therefore disposed only on
            ' an explicit Dispose call, and the null check skips a container that was never
            ' created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
