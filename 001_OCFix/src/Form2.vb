''' <summary>
''' Shows a wait window during a command-line reset; its timer runs once, calls Form1.startReset
''' with 0 for /reset or 1 for /resetall, then closes the window.
''' </summary>
Public Class Form2
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Switched off first so the reset runs only once.
        Timer1.Enabled = False
        If LCase(Command) = "/reset" Then Form1.startReset(0)
        If LCase(Command) = "/resetall" Then Form1.startReset(1)
        Close()
    End Sub
    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Icon = Form1.Icon
        If GetSetting("Operation Center x64 Platform", "Boot", "Language", "") = "EN" Then
            Text = "Restore Default Settings"
            Label1.Text = "Please wait a moment..."
        End If
        If Form3.isOn.Text = "1" Then BackColor = Form3.BackColor
    End Sub
End Class
