''' <summary>
''' Readout of the colour under the mouse in Form24. While it is open, Timestamp\color holds the
''' current HH:mm, which keeps a second /color from starting.
''' </summary>
Public Class Form25

    Private Sub Form25_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        If Form1.lang.Text = "1" Then
            Me.Text = "Color Value"
            Label1.Text = "Right-click copies the value, Esc quits."
        End If
        If Form60.isOn.Text = "1" Then Me.BackColor = Form60.BackColor
        Timer1_Tick(Me, e)
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        SaveSetting("Operation Center x64 Platform", "Timestamp", "color", Strings.Left(TimeString, 5))
    End Sub

    Private Sub Form25_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Escape Then Form24.Timer1.Enabled = True
    End Sub

    Private Sub Form25_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Closing the readout ends the tool through Form24.Timer1, which clears the guard.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Form24.Timer1.Enabled = True
        End If
    End Sub
End Class
