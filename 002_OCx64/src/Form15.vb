''' <summary>
''' The "New" popup (Ctrl+N): the entries of the New menu of the main window as buttons.
''' </summary>
Public Class Form15

    Public Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Me.Text = "New"
            Label1.Text = "Create new:"
            Button1.Text = "&Folder"
            Button2.Text = "File in &editor"
            Button3.Text = "File from &clipboard"
            Button4.Text = "&Shortcut"
            Button5.Text = "ZIP &archive"
        End If
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
        End If
        ' The popup opens in the middle of the main window.
        Me.StartPosition = FormStartPosition.Manual
        Me.Left = Form1.Left + (Form1.Width - Me.Width) \ 2
        Me.Top = Form1.Top + (Form1.Height - Me.Height) \ 2
        Me.TopMost = True
    End Sub

    ''' <summary>
    ''' Each button closes the popup and runs the matching item of Form1's New menu.
    ''' </summary>
    Private Sub Button_Click(sender As Object, e As EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click
        On Error Resume Next
        Me.Close()
        Form1.Activate()
        If sender Is Button1 Then Form1.OrdnerToolStripMenuItem_Click(Me, e)
        If sender Is Button2 Then Form1.DateiMitEditorToolStripMenuItem_Click(Me, e)
        If sender Is Button3 Then Form1.NeuAusZwischenablage()
        If sender Is Button4 Then Form1.NeueVerknüpfung()
        If sender Is Button5 Then Form1.ZIPArchivToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub Form15_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>
    ''' A modeless popup closes as soon as it loses focus.
    ''' </summary>
    Private Sub Form15_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        On Error Resume Next
        Me.Close()
    End Sub

End Class
