' Opens the selected local program with the parameters typed in (context menu "Öffnen und
' Parameter übergeben...", enabled for a single .exe in the local pane).
Public Class Form8
    Dim programm As String

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        ' The path is quoted so a name with spaces stays one argument; the parameters follow as typed.
        Shell(Chr(34) & programm & Chr(34) & " " & TextBox1.Text, AppWinStyle.NormalFocus, False)
        Cursor = Cursors.Arrow
        Me.Close()
    End Sub

    Public Sub initform()
        On Error Resume Next
        programm = Form3.locationLocal.Text & Form1.ListView1.SelectedItems(0).Text
        TextBox1.Text = ""
        If Form3.lang.Text = "1" Then
            Me.Text = "Open and pass Parameters"
            Label1.Text = "Parameters for " & Form1.ListView1.SelectedItems(0).Text & ":"
            Button2.Text = "Cancel"
        Else
            Label1.Text = "Parameter für " & Form1.ListView1.SelectedItems(0).Text & ":"
        End If
        If Form10.isOn.Text = "1" Then
            Me.BackColor = Form10.BackColor
        End If
    End Sub
End Class
