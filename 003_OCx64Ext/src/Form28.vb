Imports System.IO
''' <summary>
''' Fills Form36.ListView1 with one item per Start-menu shortcut (name, SubItems(1) = .lnk path).
''' </summary>
Public Class Form28

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Disabling the timer first makes the scan run once, because the DoEvents calls below
        ' could otherwise let another tick start a second scan.
        Timer1.Enabled = False
        Form36.ListView1.Items.Clear()
        ' The all-users Start menu is scanned before the current user's, and a shortcut found in
        ' both appears twice.
        Dim menus() As String = {Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Microsoft\Windows\Start Menu\",
                                 Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Microsoft\Windows\Start Menu\"}
        For Each menuDir As String In menus
            If Directory.Exists(menuDir) Then
                For Each lnk As String In Directory.GetFiles(menuDir, "*.lnk", SearchOption.AllDirectories)
                    With Form36.ListView1.Items.Add(Path.GetFileNameWithoutExtension(lnk))
                        .SubItems.Add(lnk)
                        .ImageKey = "applist"
                    End With
                    ' Every 50 items, pending messages are processed so the window stays
                    ' responsive during long scans.
                    If Form36.ListView1.Items.Count Mod 50 = 0 Then My.Application.DoEvents()
                Next
            End If
        Next
        Me.Close()
    End Sub

    Private Sub Form28_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' Form60's colour is copied only when its isOn text is "1".
        If Form60.isOn.Text = "1" Then Me.BackColor = Form60.BackColor
    End Sub
End Class
