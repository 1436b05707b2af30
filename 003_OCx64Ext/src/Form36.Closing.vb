' Runs once per close: keeps today's search index date and temp file, deletes both otherwise, then
' exits the application.
Imports System.Security
Imports System.Threading
Imports Microsoft.Win32
Imports System.Management
Imports System.Speech.Synthesis
Imports System.Drawing.Drawing2D
Imports OCx64Ext.My.Resources

Partial Public Class Form36
    Inherits System.Windows.Forms.Form
    Dim closingOnce = 0

    Private Sub Form36_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Errors from a missing setting or file are skipped, so Application.Exit still runs.
        On Error Resume Next
        ' Under Mono Application.Exit raises FormClosing again; the close runs once.
        If closingOnce = 1 Then Exit Sub
        closingOnce = 1
        abbruchIndex = 1
        ' Only an exact match with today's DateString keeps the index.
        If GetSetting("Operation Center x64 Platform", "Settings", "Search_Index_Date") = DateString Then

        Else
            DeleteSetting("Operation Center x64 Platform", "Settings", "Search_Index_Date")
            My.Computer.FileSystem.DeleteFile(WorkDir & "~indexedsearch.tmp")
        End If
        Application.Exit()


    End Sub
End Class
