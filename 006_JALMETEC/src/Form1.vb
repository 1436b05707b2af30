' Declares the form's controls (two panel-hosted list views with six column headers each, title
' and status labels, three picture boxes, two timers, navigation labels and a menu strip with two
' items) plus private string state for the form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Form1 methods bind to these controls through Handles clauses, and assigning
    ''' a new control to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Dateifenster2 As Panel
    Friend WithEvents ListView2 As ListView
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents ColumnHeader9 As ColumnHeader
    Friend WithEvents ColumnHeader10 As ColumnHeader
    Friend WithEvents ColumnHeader11 As ColumnHeader
    Friend WithEvents ColumnHeader12 As ColumnHeader
    Friend WithEvents Header_Buffer_2 As Panel
    Friend WithEvents HeaderTitle2 As Label
    Friend WithEvents Status2 As Label
    Friend WithEvents Panel15 As Panel
    Friend WithEvents Dateifenster1 As Panel
    Friend WithEvents ListView1 As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents Header_Buffer_1 As Panel
    Friend WithEvents HeaderTitle1 As Label
    Friend WithEvents Status1 As Label
    Friend WithEvents Panel14 As Panel
    Friend WithEvents buttonDelete As PictureBox
    Friend WithEvents buttonDownload As PictureBox
    Friend WithEvents buttonUpload As PictureBox
    Friend WithEvents Timer1 As Timer
    Friend WithEvents nav2F As Label
    Friend WithEvents nav1C As Label
    Friend WithEvents nav1B As Label
    Friend WithEvents nav1A As Label
    Friend WithEvents nav1F As Label
    Friend WithEvents Timer8 As Timer
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents ShortkeysToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UmbenennenToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' Dim at class level makes these fields Private, so only Form1 members, across all its partial
    ''' files, can reach them, and each holds Nothing until assigned.
    ''' </summary>
    Dim ddStartFenster As String
    Dim execStr As String
    Dim labelEditOld As String
    Dim laufwerksListe As String
    Dim navBaseFontName As String
    Dim oldFont0 As String
    Dim secPath0 As String
    Dim statusBaseFontName As String
    ''' <summary>
    ''' With no As clause, this field is typed Object.
    ''' </summary>
    Dim startExtSignalTimer
    Dim status1_copy As String
    Dim status2_copy As String
End Class
