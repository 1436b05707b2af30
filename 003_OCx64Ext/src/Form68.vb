''' <summary>
''' Counts down in Label2, then closes unless the user cancels. initform must run first: it turns
''' Form67 green, hides it and starts Timer2, whose one tick shows this form and starts the Timer1
''' countdown. Clicking Label3 or pressing Escape writes "1" to Form67.shutdownCancel before
''' closing.
''' </summary>
Public Class Form68

    ''' <summary>
    ''' Held as Object, so its arithmetic is late-bound; from 4 the label shows 4, 3, 2, 1, 0, -1,
    ''' then the form closes.
    ''' </summary>
    Dim cnt As Object = 4

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Interval = 1000
        Label2.Text = cnt.ToString
        cnt -= 1
        ' The tick after 0 comes 500 ms later; it shows -1, restores 1000 ms and drops cnt to -2,
        ' which closes the form.
        If cnt = -1 Then Timer1.Interval = 500
        If cnt < -1 Then Timer2.Enabled = False : Close()
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
        Opacity = 0.97
        Timer1.Enabled = True
    End Sub

    Public Sub initform()
        On Error Resume Next

        Form67.Timer3.Enabled = False
        Form67.BackColor = Color.FromArgb(0, 160, 0)
        Form67.BackgroundImage = Nothing : Form67.Refresh()
        SaveSetting("Operation Center x64 Platform", "Temporary", "Speech_done", 3)
        Dim tt As Double = (Date.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
        Do : Loop Until tt + 150 < (Date.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds

        Form67.Opacity = 0

        If Form1.lang.Text = "1" Then Label3.Text = "Cancel"

        Label3.Left = Fix(Width / 2) - Fix(Label3.Width / 2)

        Timer2.Enabled = True

    End Sub

    Private Sub Label3_MouseDown(sender As Object, e As MouseEventArgs) Handles Label3.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Form67.shutdownCancel.Text = "1"
            Timer2.Enabled = False : Timer1.Enabled = False
            Close()
        End If
    End Sub

    Private Sub Form68_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        If e.KeyCode = Windows.Forms.Keys.Escape Then
            Form67.shutdownCancel.Text = "1"
            Timer2.Enabled = False : Timer1.Enabled = False
            Close()
        End If
    End Sub

    Private Sub Form68_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
End Class
