' Lists plug-in files from the user's Documents plug-in folder and closes the dialog from two
' buttons. loadPlugInList fills ListBox2 with one line from each matching file and disables
' Button5 to Button7. When reloadPlugins equals 1, Button2 has Form1 reload plug-ins before
' closing.
Partial Public Class Form25
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox

    Dim reloadPlugins

    Sub loadPlugInList()
        On Error Resume Next
        Dim plugFolder As String
        Dim pFile As String

        plugFolder = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\Plug-Ins\"
        ListBox2.Items.Clear()
        pFile = Dir(plugFolder & "*.ocpl*")
        Do Until pFile = ""
            FileOpen(1, plugFolder & pFile, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
            Dim lineRead As String = LineInput(1)
            ' The first line is discarded, so the second line becomes the list entry.
            lineRead = LineInput(1)
            FileClose(1)
            If LCase(Microsoft.VisualBasic.Right(pFile, 5)) = ".ocpl" Or LCase(Microsoft.VisualBasic.Right(pFile, 9)) = ".ocpl_dea" Then ListBox2.Items.Add(lineRead)
            pFile = Dir()
        Loop
        Button5.Enabled = False
        Button6.Enabled = False
        Button7.Enabled = False
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        ' Closing is refused while fontPanel is visible.
        If fontPanel.Visible = True Then Exit Sub
        If reloadPlugins = 1 Then Form1.LoadPlugins()
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        Call Apply()
        fontPanel.Visible = False
        Me.Close()
    End Sub
End Class
