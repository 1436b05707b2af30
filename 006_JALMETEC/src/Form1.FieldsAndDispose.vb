' Declares Form1's state fields, starting as zero flags, empty strings and a "/" path, builds the
' form's controls in the constructor and releases them on disposal.
Imports System.Windows.Automation
Imports System.Drawing.Drawing2D
Imports System.Text.Encoding
Imports System.Security
Imports System.Security.Cryptography
Imports System.Windows.Forms.ListView
Imports System.Net.Sockets
Imports System.Runtime.InteropServices.Marshal
Imports System.ComponentModel
Imports Microsoft.SqlServer.Server

Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    Dim secPath1 As String = "/"
    ''' <summary>
    ''' Declared without an As clause, this and the other untyped fields here are Object and hold a
    ''' boxed Integer 0 at start.
    ''' </summary>
    Dim connectionWasHere = 0
    Dim serverFail = 0
    Dim mft = 0
    Dim noDriveUpdate = 0
    Dim noRefreshSoundNow = 0
    Dim oldLoc As String = ""
    Dim oldLoc_b As String = ""

    Dim tooLong = 0

    Dim scrollViaKeys = 0
    Dim navContainerFenster = 0
    Dim navOpenedByKey = 0
    Dim LastColumn = 0
    Dim LastColumnSO = 0
    Dim LastColumn2 = 0
    Dim LastColumnSO2 = 0
    Dim Taste = 0

    Dim highContrast = 0
    Dim highContrastOld = 0

    Dim startUpCompleted = 0

    ''' <summary>
    ''' InitializeComponent creates the controls and the components container that Dispose later
    ''' releases.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base form dispose even if releasing the components throws.
        Try
            ' When disposing is False, only the base call runs and the components are not touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.

End Class
