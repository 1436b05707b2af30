''' <summary>
''' Asks whether to check for updates now. initForm switches the texts to English when Form2.lang
''' holds "1", takes Form64's background in dark mode and starts Timer1, which moves focus to
''' focusPanel on its first tick. Yes restarts Form1.Timer18, and both buttons close the dialog.
''' </summary>
Public Class Form12

    Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Me.Text = "Check for Updates"
            Label2.Text = "You should always keep Operation Center up to date."
            Label1.Text = "Do you want to check for updates now?"
            Button1.Text = "Yes"
            Button2.Text = "No"
            LinkLabel1.Text = "Privacy Statement"
        End If
        If Form64.isOn.Text = "1" Then 'waehrend Win11 Darkmode
            Me.BackColor = Form64.BackColor
            LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
        End If
        ' Focus is set from Timer1 rather than here, so it happens after initForm has returned.
        Timer1.Enabled = True
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Switching the timer off before on restarts its interval, so the update query waits one
        ' full Timer18 period from this click even if the timer was already running.
        Form1.Timer18.Enabled = False
        Form1.Timer18.Enabled = True 'erst jetzt auf update abfragen
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        ' Only left clicks open the page, through explorer; the language flag picks the English or
        ' the German privacy page.
        If e.Button = MouseButtons.Left Then
            Me.Cursor = Cursors.WaitCursor
            If Form2.lang.Text = "1" Then
                Shell("explorer ""https://www.vendor.example/privacy.php""", AppWinStyle.NormalFocus)
            Else
                Shell("explorer ""https://www.vendor.example/datenschutz.php""", AppWinStyle.NormalFocus)
            End If
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' The timer is disabled first so that the focus move happens only once.
        Timer1.Enabled = False
        focusPanel.Focus()
    End Sub

    Private Sub Form12_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
End Class
