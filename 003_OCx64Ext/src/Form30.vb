''' <summary>
''' Block size of the mosaic filters. Cancel leaves the caption with a trailing space, which tells
''' Form29 to skip the preview.
''' </summary>
Public Class Form30

    Public Sub initForm()
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "Mosaic"
            Label1.Text = "Block size:"
            Button2.Text = "Cancel"
        Else
            Me.Text = "Mosaik"
        End If
        If Form60.isOn.Text = "1" Then Me.BackColor = Form60.BackColor
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Hide()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        If Form1.lang.Text = "1" Then Me.Text = "Mosaic " Else Me.Text = "Mosaik "
        Me.Hide()
    End Sub

    Private Sub Form30_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Closing with the window's X counts as cancel; the form stays for Form29 to read.
        If e.CloseReason = CloseReason.UserClosing And Me.Visible Then
            If Form1.lang.Text = "1" Then Me.Text = "Mosaic " Else Me.Text = "Mosaik "
        End If
    End Sub
End Class
