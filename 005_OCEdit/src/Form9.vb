Public Class Form9

    ''' <summary>
    ''' Form2 sets the English captions before this; the German ones are the designer texts.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        If Form3.lang.Text = "1" Then HelpToolStripMenuItem.Text = "&Help"
        If Form15.isOn.Text = "1" Then Me.BackColor = Form15.BackColor
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Sorts the lines of the selection, or of the whole document when nothing is selected, and
    ''' writes them back as plain text, as the caller's warnings say.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        If Form2.RichTextBox1.SelectionLength = 0 Then Form2.RichTextBox1.SelectAll()
        Dim buf As String = Form2.RichTextBox1.SelectedText
        ' A break at the end of the selection stays at the end instead of being sorted as an
        ' empty line.
        Dim lastBreak As String = ""
        If Strings.Right(buf, 1) = ChrW(10) Then
            lastBreak = ChrW(10)
            buf = Strings.Left(buf, Len(buf) - 1)
        End If
        Dim lines() As String = Split(buf, ChrW(10))
        Array.Sort(lines, StringComparer.CurrentCultureIgnoreCase)
        If RadioButton2.Checked = True Then Array.Reverse(lines)
        Form2.RichTextBox1.SelectedText = Join(lines, ChrW(10)) & lastBreak
        Form2.RichTextBox1.SelectionStart = 0
        Form2.RichTextBox1.SelectionLength = 0
        Me.Cursor = Cursors.Arrow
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
        Me.Button1.Focus()
    End Sub

End Class
