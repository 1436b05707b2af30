Public Class Form14

    ''' <summary>
    ''' Form13 fills RichTextBox1, sets Opacity to 0 and starts Timer1 before ShowDialog; each tick
    ''' raises the opacity by 5 percent.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        If Me.Opacity >= 1 Then
            Me.Timer1.Enabled = False
        Else
            Me.Opacity = Me.Opacity + 0.05
        End If
    End Sub

    Private Sub Form14_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub RichTextBox1_Click(sender As Object, e As EventArgs) Handles RichTextBox1.Click, Me.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub Form14_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        Me.Timer1.Enabled = False
    End Sub

End Class
