''' <summary>
''' Passes its key-down and key-up events to Form3's handlers, so keys pressed here act as they
''' would on Form3. Timer1 fires once and brings Form3 to the front, while Timer2 only switches
''' itself off.
''' </summary>
Public Class Form10
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub Panel27_Paint(sender As Object, e As PaintEventArgs) Handles Panel27.Paint

    End Sub

    Private Sub Form10_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        Form3.Form3_KeyDown(Me, e)
    End Sub
    Private Sub Form10_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        On Error Resume Next
        Form3.Form3_KeyUp(Me, e)
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Me.Timer1.Enabled = False
        Form3.Activate()
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Me.Timer2.Enabled = False
    End Sub
End Class
