' Holds the form's editor state in instance fields and disposes of the designer-created components
' when the form is disposed.
Option Explicit On

Imports Microsoft.VisualBasic.FileIO
Imports System.Collections.Generic
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.Drawing.Text
Imports Microsoft.Win32

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim changed = 0
    Dim commandCopy As String = ""
    ''' <summary>
    ''' Fields with no As clause here are typed Object, so these flags and counters hold boxed
    ''' integers starting at 0.
    ''' </summary>
    Dim csvNewName = 0
    Dim dateiName As String = ""
    Dim blockBak = 0
    Dim findRev = 0
    Dim freshWindow = 0
    Dim insertOn = 0
    Dim isCSV = 0
    Dim isDocx = 0
    Dim isRichtext = 0
    Dim isUTF8 = 0
    Dim isViewOnly = 0
    Dim lastMenuAutosize = 0
    Dim mft = 0
    Dim notNow = 0
    Dim oldLen = 0
    Dim pasteIn = 0
    Dim sepIntense = 224 'Sepia Farbe und Sättigung
    Dim Taste = 0
    Dim thruOnceMem As String = ""
    Dim wordCountCancel = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are disposed of only on an explicit Dispose call, not when disposing is
            ' False.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The Finally block ensures the base-class cleanup runs even if disposing of the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
