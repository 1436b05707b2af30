Public Class Form1

    Public Sub initForm()
        On Error Resume Next
        If Form3.lang.Text = "1" Then
            Me.Text = "Remove Anomalies"
            Label1.Text = "Character sequences left by UTF-8 text read with the wrong code page (e.g. ""Ã¤"" instead of ""ä"") are corrected in the selection or in the whole document."
            Button2.Text = "Cancel"
            HelpToolStripMenuItem.Text = "&Help"
        End If
        If Form15.isOn.Text = "1" Then Me.BackColor = Form15.BackColor
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Replaces the UTF-8 mojibake sequences that loadAtStart and loadCSV look for with the
    ''' characters they stand for, in the selection or in the whole document.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' "â€" alone stands for the closing quotation mark, whose third byte the code page lacks,
        ' so it comes after the longer sequences that begin with it.
        Dim anomalies() As String = {"Ã¤", "Ã¶", "Ã¼", "Ã„", "Ã–", "Ãœ", "ÃŸ", "Ã¡", "Ã¢", "Ã©", "Ãª", "Ã¨", "Ã" & ChrW(173), "Ã®", "Ã¬", "Ã³", "Ã´", "Ã²", "Ãº", "Ã»", "Ã¹", "Ã‚", "Ã€", "Ã‰", "ÃŠ", "Ãˆ", "ÃŽ", "ÃŒ", "Ã’", "Ãš", "Ã›", "Ã™", "â€ž", "â€œ", "â€¢", "â‚¬", "â€" & ChrW(8220), "â€"}
        Dim corrections() As String = {"ä", "ö", "ü", "Ä", "Ö", "Ü", "ß", "á", "â", "é", "ê", "è", "í", "î", "ì", "ó", "ô", "ò", "ú", "û", "ù", "Â", "À", "É", "Ê", "È", "Î", "Ì", "Ò", "Ú", "Û", "Ù", ChrW(8222), ChrW(8220), "•", "€", "–", ChrW(8221)}
        ' The replacements are made in place, so the formatting around them stays. As with
        ' "Alle ersetzen", a hit in protected text is skipped.
        If Form2.RichTextBox1.SelectionLength = 0 Then Form2.RichTextBox1.SelectAll()
        Dim selStart As Integer = Form2.RichTextBox1.SelectionStart
        Dim selEnd As Integer = selStart + Form2.RichTextBox1.SelectionLength
        Dim i As Integer
        For k As Integer = 0 To UBound(anomalies)
            i = InStr(selStart + 1, Form2.RichTextBox1.Text, anomalies(k), CompareMethod.Binary)
            Do While i > 0 And i + Len(anomalies(k)) - 1 <= selEnd
                Form2.RichTextBox1.SelectionStart = i - 1
                Form2.RichTextBox1.SelectionLength = Len(anomalies(k))
                If Form2.RichTextBox1.SelectionProtected = False Then
                    Form2.RichTextBox1.SelectedText = corrections(k)
                    selEnd = selEnd - Len(anomalies(k)) + Len(corrections(k))
                End If
                i = InStr(i + 1, Form2.RichTextBox1.Text, anomalies(k), CompareMethod.Binary)
            Loop
        Next k

        Form2.RichTextBox1.SelectionStart = 0
        Form2.RichTextBox1.SelectionLength = 0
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
        Me.Button1.Focus()
    End Sub

End Class
