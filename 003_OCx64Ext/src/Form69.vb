''' <summary>
''' Shows a briefly visible form and then closes it on its own. initform hides Form67 after a 150 ms
''' spin and starts Timer2; Timer2's tick raises this form's opacity and starts Timer1, whose first
''' tick closes it. A left click on the form or on Res, or Escape, closes it early without touching
''' Form67's cancel flag.
''' </summary>
Public Class Form69

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
        Opacity = 0.9
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        Close()
    End Sub

    Public Sub initform()
        On Error Resume Next

        Form67.Timer3.Enabled = False
        Form67.BackColor = Color.FromArgb(0, 160, 0)
        Form67.BackgroundImage = Nothing : Form67.Refresh()
        Dim tt As Double = (Date.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
        Do : Loop Until tt + 150 < (Date.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
        Form67.Opacity = 0 : Timer2.Enabled = True

    End Sub

    Private Sub Form69_MouseDown(sender As Object, e As MouseEventArgs) Handles MyBase.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Timer2.Enabled = False : Timer1.Enabled = False : Close()
        End If
    End Sub

    Private Sub Res_MouseDown(sender As Object, e As MouseEventArgs) Handles Res.MouseDown
        On Error Resume Next
        ' Forwards the click so that the Res control closes the form just as a left click on the
        ' form itself would.
        Form69_MouseDown(Me, e)
    End Sub

    Private Sub Form69_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        If e.KeyCode = Windows.Forms.Keys.Escape Then
            Timer2.Enabled = False : Timer1.Enabled = False : Close()
        End If
    End Sub
End Class
