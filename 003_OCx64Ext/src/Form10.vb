' Closing the form stops Timer2, deletes the stored ascii timestamp setting unless lastTS0 is 1,
' then exits the whole application.
Imports System.Management
Imports System.Speech.Synthesis
Partial Public Class Form10
    Inherits System.Windows.Forms.Form

    Dim closingOnce = 0

    Private Sub Form10_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Under Mono Application.Exit raises FormClosing again; the close runs once.
        If closingOnce = 1 Then Exit Sub
        ' Set before Application.Exit, so the nested FormClosing call returns at the check above.
        closingOnce = 1
        Timer2.Enabled = False
        If lastTS0 = 1 Then
        Else
            DeleteSetting("Operation Center x64 Platform", "Timestamp", "ascii")
        End If
        Application.Exit()
    End Sub


End Class
