''' <summary>
''' Closing this form ends the whole application: unless setNoQuit was called beforehand, it calls
''' Form32.setCancelled, deletes the pcinfo timestamp setting and calls Application.Exit. The
''' closingOnce flag keeps this from running more than once.
''' </summary>
Public Class Form66
    Dim closingOnce = 0
    Dim noQuit = 0

    Sub setNoQuit()
        noQuit = 1
    End Sub

    Private Sub Form66_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
        End If
    End Sub

    Private Sub Form66_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        On Error Resume Next
        ' Under Mono Application.Exit raises FormClosing again; the close runs once.
        If closingOnce = 1 Then Exit Sub
        closingOnce = 1
        If noQuit = 0 Then
            Form32.setCancelled()
            DeleteSetting("Operation Center x64 Platform", "Timestamp", "pcinfo")
            Application.Exit()
        End If
    End Sub
End Class
