Public Class Form10

    ''' <summary>
    ''' The CSV cell editor: Form2 fills TextBox1 with the current cell's value before it calls this.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        If Form3.lang.Text = "1" Then
            Me.Text = "Edit Cell"
            Label1.Text = "Content of the cell:"
            Button2.Text = "Cancel"
            HelpToolStripMenuItem.Text = "&Help"
        End If
        If Form15.isOn.Text = "1" Then Me.BackColor = Form15.BackColor
        Timer1.Enabled = True
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        ' The grid is read-only, so this is the one place where a cell gets a new value.
        Form2.DataGridView1.CurrentCell.Value = TextBox1.Text
        Form2.afterFieldEdit()
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help44", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Me.Timer1.Enabled = False
        Me.TextBox1.Focus()
        Me.TextBox1.SelectAll()
    End Sub

End Class
