Public Class Form16

    ''' <summary>
    ''' Cuts each line of the selection, or of the whole document, at the first occurrence of the
    ''' given text: "von links" drops what stands left of it, "von rechts" what stands right of
    ''' it. The text itself stays, and a line without it is left as it is.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        If TextBox1.Text = "" Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Dim tempfind As Integer = Form2.RichTextBox1.SelectionStart
        Dim tempfind2 As Integer = Form2.RichTextBox1.SelectionLength
        ' Select(0, 0) here and the last character set anew below as in Form12, for Mono.
        If Form2.RichTextBox1.SelectionLength = 0 Then Form2.RichTextBox1.Select(0, 0) : Form2.RichTextBox1.SelectAll()
        Form3.editField.Clear()
        ' As in Form12, the edits go to the scratch copy, so protected text aborts with the
        ' document unchanged.
        Form3.editField.Rtf = Form2.RichTextBox1.SelectedRtf
        Form3.editField.SelectionLength = 0
        Form3.editField.SelectionStart = Len(Form3.editField.Text) - 1
        Form3.editField.SelectionLength = 1
        Form3.editField.SelectedText = Mid(Replace(Form2.RichTextBox1.SelectedText, vbCr, ""), Len(Form3.editField.Text), 1)
        Dim compare As CompareMethod = CompareMethod.Text
        If CheckBox1.Checked = True Then compare = CompareMethod.Binary
        Dim lineStart As Integer = 1
        Dim lineEnd, hit As Integer
        Do While lineStart <= Len(Form3.editField.Text)
            lineEnd = InStr(lineStart, Form3.editField.Text, ChrW(10))
            If lineEnd = 0 Then lineEnd = Len(Form3.editField.Text) + 1
            hit = InStr(lineStart, Form3.editField.Text, TextBox1.Text, compare)
            If hit > 0 And hit + Len(TextBox1.Text) <= lineEnd Then
                If RadioButton1.Checked = True Then
                    Form3.editField.SelectionStart = lineStart - 1
                    Form3.editField.SelectionLength = hit - lineStart
                Else
                    Form3.editField.SelectionStart = hit - 1 + Len(TextBox1.Text)
                    Form3.editField.SelectionLength = lineEnd - hit - Len(TextBox1.Text)
                End If
                If Form3.editField.SelectionProtected = True Then GoTo AbbruchNoChanges
                lineEnd = lineEnd - Form3.editField.SelectionLength
                Form3.editField.SelectedText = ""
            End If
            lineStart = lineEnd + 1
        Loop

        Form2.RichTextBox1.SelectedRtf = Form3.editField.Rtf
        Form3.editField.Clear()
        Form2.RichTextBox1.SelectionStart = 0
        Form2.RichTextBox1.SelectionLength = 0
        GoTo AbbruchNoChanges2

AbbruchNoChanges:
        Form2.RichTextBox1.SelectionStart = tempfind
        Form2.RichTextBox1.SelectionLength = tempfind2
        If Form3.lang.Text = "1" Then
            MsgBox("The process could not be completed because parts of the document are protected from changes.", MsgBoxStyle.Critical, Me.Text)
        Else
            MsgBox("Der Vorgang konnte nicht abgeschlossen werden, weil Teile des Dokuments vor Änderungen geschützt sind.", MsgBoxStyle.Critical, Me.Text)
        End If

AbbruchNoChanges2:
        Me.Close()
        Me.Cursor = Cursors.Arrow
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
    End Sub

    Private Sub Form16_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        On Error Resume Next
        ' Form2 sets no colours for this dialog, so it takes Form15's here, as Form12 does.
        If Form15.isOn.Text = "1" Then Me.BackColor = Form15.BackColor
        If Form3.lang.Text = "1" Then HelpToolStripMenuItem.Text = "&Help"
    End Sub

    Private Sub TextBox1_GotFocus(sender As Object, e As System.EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next
        Me.TextBox1.SelectAll()
    End Sub
End Class
