Public Class Form11

    ''' <summary>
    ''' Form2 fills every field before ShowDialog. Only the word count of a long document is left
    ''' to LinkLabel1.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Form2.wordCount()
        Me.Cursor = Cursors.Arrow
        If Me.Visible = True Then confirm.Visible = True
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub Form11_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' A count still running in wordCount stops at its next DoEvents.
        Form2.setWordCountCancel()
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Me.Timer1.Enabled = False
        If Form3.lang.Text = "1" Then HelpToolStripMenuItem.Text = "&Help"
        If Form15.isOn.Text = "1" Then Me.BackColor = Form15.BackColor
        Me.Button2.Focus()
    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help44", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
