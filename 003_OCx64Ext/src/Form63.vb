''' <summary>
''' Shows a countdown window that fades in before closing. initForm hides the form and starts
''' Timer2, whose single tick reveals the form and starts Timer1. Timer1 then counts down once per
''' tick until it closes the form. quit.Text stays "1" from load on a normal countdown and becomes
''' "0" only when the link is left-clicked.
''' </summary>
Public Class Form63

    Private cnt

    Public Sub initForm()
        On Error Resume Next

        ' Label2 shows cnt - 1, so cnt 4 matches the "3" set here.
        cnt = 4
        Label2.Text = "3"
        Me.Opacity = 0.0
        Timer2.Enabled = True
    End Sub


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next

        cnt -= 1
        Label2.Text = (cnt - 1).ToString
        ' Tracing from 4, ticks give cnt 3, 2, 1, 0, showing 2, 1, 0, -1. Once cnt reaches 1, the
        ' final step waits only 500 ms, and the form closes at 0.
        If cnt = 1 Then Timer1.Interval = 500
        If cnt <= 0 Then
            Timer1.Enabled = False
            Me.Close()
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        ' A left click cancels: quit.Text becomes "0" instead of the "1" set on load, then the
        ' form closes.
        If e.Button = Windows.Forms.MouseButtons.Left Then quit.Text = "0" : Me.Close()
    End Sub

    Private Sub Form63_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Stopping both timers keeps a pending tick from running after close, whichever path
        ' closed the form.
        Timer1.Enabled = False
        Timer2.Enabled = False
    End Sub

    Private Sub Form63_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next
        quit.Text = "1"
        ' A stored size of 9 or more (default 8) picks fonts one point larger; Label2 and Label3
        ' take Label1's font name.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            Label1.Font = New System.Drawing.Font(Label1.Font.Name, 15)
            Label2.Font = New System.Drawing.Font(Label1.Font.Name, 19)
            Label3.Font = New System.Drawing.Font(Label1.Font.Name, 10)
            LinkLabel1.Font = New System.Drawing.Font(LinkLabel1.Font.Name, 10)
        Else
            Label1.Font = New System.Drawing.Font(Label1.Font.Name, 14)
            Label2.Font = New System.Drawing.Font(Label1.Font.Name, 18)
            Label3.Font = New System.Drawing.Font(Label1.Font.Name, 9)
            LinkLabel1.Font = New System.Drawing.Font(LinkLabel1.Font.Name, 9)
        End If
        If Form1.lang.Text = "1" Then
            Label1.Text = "Closing the" & vbCrLf & "slide show"
            Label3.Text = "Press Enter to" & vbCrLf & "quit immediately"
            LinkLabel1.Text = "Don´t close"
        End If

        ' Each control is centered horizontally against the form width, with Fix truncating both
        ' halves.
        Me.Label1.Left = Fix(Me.Width / 2) - Fix(Me.Label1.Width / 2)
        Me.Label2.Left = Fix(Me.Width / 2) - Fix(Me.Label2.Width / 2)
        Me.Label3.Left = Fix(Me.Width / 2) - Fix(Me.Label3.Width / 2)
        Me.LinkLabel1.Left = Fix(Me.Width / 2) - Fix(Me.LinkLabel1.Width / 2)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Each click advances the countdown by one tick, on top of Timer1's own ticks.
        Timer1_Tick(Me, e)
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
        Me.Opacity = 0.98
        ' Focusing Button1 lets the Enter key click it, which steps the countdown through
        ' Button1_Click.
        Button1.Focus()
        Timer1.Interval = 1000
        Timer1.Enabled = True
    End Sub

End Class
