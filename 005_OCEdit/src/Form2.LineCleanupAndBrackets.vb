' Cleans up the text of RichTextBox1, finds matching brackets and draws parts of the toolbar. The
' two cleanup handlers copy the document's RTF into Form3.editField, edit that copy through
' selections, and then write the whole result back into RichTextBox1 in one replacement. Protected
' text is detected when an edit leaves the text length unchanged or lands in a protected
' selection, and a message is then shown in the language chosen by Form3.lang. The bracket
' handlers move or widen RichTextBox1's selection to the partner of the bracket at the caret. The
' select-between-brackets handler relies on the find handler returning with the partner selected.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Removes line feeds at the start and end of the document, and shrinks every run of three or
    ''' more line feeds to two, so at most one empty line is left between paragraphs.
    ''' </summary>
    Private Sub ToolStripButton10_Click(sender As Object, e As EventArgs) Handles ToolStripButton10.Click
        ' On Error Resume Next
        Dim oldy
        Cursor = Cursors.WaitCursor
        Form3.editField.Clear()
        ' All edits happen on this copy, so RichTextBox1 changes only once, when the result is
        ' written back at exitnow.
        Form3.editField.Rtf = RichTextBox1.Rtf
startcheck:
        ' Line feeds at the very start and end are removed one at a time until none is left, or
        ' until one refuses the delete (protected text) and the length stays as it was.
        If Strings.Left(Form3.editField.Text, 1) = vbLf Then
            oldy = Len(Form3.editField.Text)
            Form3.editField.SelectionStart = 0
            Form3.editField.SelectionLength = 1
            Form3.editField.SelectedText = ""
            If Len(Form3.editField.Text) < oldy Then GoTo startcheck
        End If
endcheck:
        If Strings.Right(Form3.editField.Text, 1) = vbLf Then
            oldy = Len(Form3.editField.Text)
            Form3.editField.SelectionStart = Len(Form3.editField.Text) - 1
            Form3.editField.SelectionLength = 1
            Form3.editField.SelectedText = ""
            If Len(Form3.editField.Text) < oldy Then GoTo endcheck
        End If
        Dim counter As Integer, howmany
        counter = 1
loopstart:
        ' Searching starts at counter, which moves past protected matches only. After an edit the
        ' same place is searched again, so "a" & four vbLf & "b" becomes three and then two line
        ' feeds in two passes.
        howmany = InStr(counter, Form3.editField.Text, vbLf & vbLf & vbLf, vbTextCompare)
        If howmany > 0 Then
            Form3.editField.SelectionStart = howmany - 1
            Form3.editField.SelectionLength = 3
            ' A protected match is left alone, and the search resumes one character after its
            ' start so that it is not found again.
            If Form3.editField.SelectionProtected = True Then
                counter = howmany + 1
            Else
                Form3.editField.SelectedText = vbLf & vbLf
                ' oldy holds the text length after the previous edit. If the length has not
                ' changed, the protected text refused the edit, so the loop stops here instead of
                ' repeating.
                If oldy = Len(Form3.editField.Text) Then
                    If Form3.lang.Text = "1" Then
                        MsgBox("The process could not be completed because parts of the document are protected from changes.", vbOKOnly + vbCritical, Text)
                    Else
                        MsgBox("Der Vorgang konnte nicht abgeschlossen werden, weil Teile des Dokuments vor Änderungen geschützt sind.", vbOKOnly + vbCritical, Text)
                    End If
                    GoTo exitnow
                End If
                oldy = Len(Form3.editField.Text)
            End If
            GoTo loopstart
        End If
exitnow:
        ' Replacing the selected RTF of the whole text puts the cleaned copy back with its
        ' formatting, and the caret then goes to the start.
        RichTextBox1.SelectAll()
        RichTextBox1.SelectedRtf = Form3.editField.Rtf
        RichTextBox1.SelectionStart = 0
        RichTextBox1.SelectionLength = 0
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Trims spaces at the start and end of the document, then removes spaces at line starts (vbLf
    ''' &amp; " "), and only when none is left removes spaces at line ends (" " &amp; vbLf). Any
    ''' refused edit is reported after the result is written back.
    ''' </summary>
    Private Sub ToolStripButton22_Click(sender As Object, e As EventArgs) Handles ToolStripButton22.Click
        Dim oldy, protSelection
        protSelection = 0
        ' On Error Resume Next
        Cursor = Cursors.WaitCursor
        Form3.editField.Clear()
        Form3.editField.Rtf = RichTextBox1.Rtf
startcheck:
        If Strings.Left(Form3.editField.Text, 1) = " " Then
            Form3.editField.SelectionStart = 0
            Form3.editField.SelectionLength = 1
            Form3.editField.SelectedText = ""
            ' A protected position makes the trim give up at this end and go on to the next step,
            ' with the failure noted for the closing message.
            If Form3.editField.SelectionProtected Then
                protSelection = 1
                GoTo endcheck
            End If
            GoTo startcheck
        End If
endcheck:
        If Strings.Right(Form3.editField.Text, 1) = " " Then
            Form3.editField.SelectionStart = Len(Form3.editField.Text) - 1
            Form3.editField.SelectionLength = 1
            Form3.editField.SelectedText = ""
            If Form3.editField.SelectionProtected Then
                protSelection = 1
                GoTo count1
            End If
            GoTo endcheck
        End If
count1:
        Dim counter As Integer, howmany
        counter = 1
loopstart:
        ' Each hit loses one space, so "x" & vbLf & "  y" needs two passes to become "x" & vbLf &
        ' "y".
        howmany = InStr(counter, Form3.editField.Text, vbLf & " ", vbTextCompare)
        If howmany > 0 Then
            Form3.editField.SelectionStart = howmany - 1
            Form3.editField.SelectionLength = 2
            If Form3.editField.SelectionProtected = True Then
                counter = howmany + 1
            Else
                Form3.editField.SelectedText = vbLf
                If oldy = Len(Form3.editField.Text) Then
                    protSelection = 1
                    GoTo exitnow
                End If
                oldy = Len(Form3.editField.Text)
            End If
        Else
            ' The line-start search has run out, so the line-end search begins again from the
            ' first character.
            counter = 1
count2:
            howmany = InStr(counter, Form3.editField.Text, " " & vbLf, vbTextCompare)
            If howmany > 0 Then
                Form3.editField.SelectionStart = howmany - 1
                Form3.editField.SelectionLength = 2
                If Form3.editField.SelectionProtected = True Then
                    counter = howmany + 1
                    ' The line-end search continues past a protected match without going back to
                    ' the line-start search.
                    GoTo count2
                Else
                    Form3.editField.SelectedText = vbLf
                    If oldy = Len(Form3.editField.Text) Then
                        protSelection = 1
                        GoTo exitnow
                    End If
                    oldy = Len(Form3.editField.Text)
                End If
            Else
                GoTo exitnow
            End If
        End If
        ' After any edit the line-start search runs again from counter before line ends are looked
        ' at.
        GoTo loopstart
exitnow:
        RichTextBox1.SelectAll()
        RichTextBox1.SelectedRtf = Form3.editField.Rtf
        RichTextBox1.SelectionStart = 0
        RichTextBox1.SelectionLength = 0
        ' The warning comes after the write-back, so all edits that did succeed are kept in the
        ' document.
        If protSelection = 1 Then
            If Form3.lang.Text = "1" Then
                MsgBox("The process could not be completed because parts of the document are protected from changes.", vbOKOnly + vbCritical, Text)
            Else
                MsgBox("Der Vorgang konnte nicht abgeschlossen werden, weil Teile des Dokuments vor Änderungen geschützt sind.", vbOKOnly + vbCritical, Text)
            End If
        End If
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The menu bar is shown only while the pointer is in the left third of Nav's width and above
    ''' the toolbar's top padding, and it is hidden anywhere else on the toolbar.
    ''' </summary>
    Private Sub ToolStrip1_MouseMove(sender As Object, e As MouseEventArgs) Handles ToolStrip1.MouseMove
        ' On Error Resume Next
        If e.X < Nav.Width * 0.33 And e.Y < ToolStrip1.Padding.Top Then
            showMenuBar_MouseEnter(Me, e)
        Else
            showMenuBar_MouseLeave(Me, e)
        End If
    End Sub

    Private Sub ToolStrip1_MouseLeave(sender As Object, e As EventArgs) Handles ToolStrip1.MouseLeave
        ' On Error Resume Next
        showMenuBar_MouseLeave(Me, e)
    End Sub

    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged
        ' On Error Resume Next
        If Len(TextBox3.Text) > 0 Then
            ' Once something is typed into TextBox3, the confirm control is hidden.
            confirm.Visible = False
        End If
    End Sub

    Private Sub DataGridView1_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        ' On Error Resume Next
        thruOnce = 0
    End Sub

    ''' <summary>
    ''' Covers the default separator with a 30 pixel line in the toolbar colour. It then draws a
    ''' thin line in Form3.lineCol's colour with alpha sepIntense, from 12% to 76% of the height,
    ''' with a width of 1% of Form3.dpiMeasure's width, cut down to a whole number.
    ''' </summary>
    Private Sub ToolStripSeparator2_Paint(sender As Object, e As PaintEventArgs) Handles ToolStripSeparator2.Paint
        ' On Error Resume Next
        Dim g As Graphics = e.Graphics
        Dim r As Rectangle = CType(sender, ToolStripSeparator).Bounds
        g.DrawLine(New Pen(ToolStrip1.BackColor, 30), r.Width \ 2, 0, r.Width \ 2, r.Bottom)
        g.DrawLine(New Pen(Color.FromArgb(sepIntense, Form3.lineCol.BackColor), Fix(Form3.dpiMeasure.Width * 0.01)), CSng(r.Width \ 2), CSng(r.Bottom * 0.12), CSng(r.Width \ 2), CSng(r.Bottom * 0.76))
    End Sub

    ''' <summary>
    ''' Draws the same thin line as ToolStripSeparator2_Paint does.
    ''' </summary>
    Private Sub ToolStripSeparator1_Paint(sender As Object, e As PaintEventArgs) Handles ToolStripSeparator1.Paint
        ' On Error Resume Next
        Dim g As Graphics = e.Graphics
        Dim r As Rectangle = CType(sender, ToolStripSeparator).Bounds
        g.DrawLine(New Pen(ToolStrip1.BackColor, 30), r.Width \ 2, 0, r.Width \ 2, r.Bottom)
        g.DrawLine(New Pen(Color.FromArgb(sepIntense, Form3.lineCol.BackColor), Fix(Form3.dpiMeasure.Width * 0.01)), CSng(r.Width \ 2), CSng(r.Bottom * 0.12), CSng(r.Width \ 2), CSng(r.Bottom * 0.76))
    End Sub

    ''' <summary>
    ''' Moves the selection to the closing bracket that matches the opening bracket at or just
    ''' before the caret. A closing bracket there is handed to theseBracketsReverse instead. If no
    ''' bracket or partner is found, the old selection is restored.
    ''' </summary>
    Private Sub DieseKlammernToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DieseKlammernToolStripMenuItem.Click

        On Error Resume Next

        If isCSV = 1 Then Exit Sub 'do not perform in pure CSV text
        Dim savestart, savelen
        savestart = RichTextBox1.SelectionStart
        savelen = RichTextBox1.SelectionLength
        Dim startbracket As String
        startbracket = ""
        Dim counter As Integer
        counter = 0
startcheck:
        ' A length of 1 selects the character just after the caret, which is the one being tested.
        RichTextBox1.SelectionLength = 1  'check start bracket
        If RichTextBox1.SelectedText = "(" Then startbracket = "("
        If RichTextBox1.SelectedText = "{" Then startbracket = "{"
        If RichTextBox1.SelectedText = "[" Then startbracket = "["
        If RichTextBox1.SelectedText = ")" Then theseBracketsReverse() : Exit Sub 'ignore end brackets
        If RichTextBox1.SelectedText = "}" Then theseBracketsReverse() : Exit Sub 'ignore end brackets
        If RichTextBox1.SelectedText = "]" Then theseBracketsReverse() : Exit Sub 'ignore end brackets
        ' Only one step back is tried, so the bracket must lie right after or right before the
        ' caret.
        If startbracket = "" And counter = 0 Then
            RichTextBox1.SelectionStart = RichTextBox1.SelectionStart - 1
            counter = 1
            GoTo startcheck
        End If
        'no bracket found, exiting
        If startbracket = "" Then
            RichTextBox1.SelectionStart = savestart
            RichTextBox1.SelectionLength = savelen
            Exit Sub
        End If


        Cursor = Cursors.WaitCursor
        Dim tempString As String
        ' The scan covers the text from the opening bracket on, at most 200000 characters, so
        ' position chars in tempString is SelectionStart + chars - 1 in the document.
        tempString = Strings.Left(Strings.Right(RichTextBox1.Text, Len(RichTextBox1.Text) - RichTextBox1.SelectionStart), 200000)
        Dim counterA, counterB, counterC As Integer
        counterA = 0
        counterB = 0
        counterC = 0
        Dim chars As Integer
        ' Each bracket type has its own depth counter. The opening bracket at chars = 1 sets its
        ' counter to 1, and the partner is the first closing bracket of the same type that brings
        ' it back to 0.
        For chars = 1 To Len(tempString)
            Select Case Strings.Right(Strings.Left(tempString, chars), 1)
                Case "("
                    counterA = counterA + 1
                Case "{"
                    counterB = counterB + 1
                Case "["
                    counterC = counterC + 1
                Case ")"
                    counterA = counterA - 1
                Case "}"
                    counterB = counterB - 1
                Case "]"
                    counterC = counterC - 1
                Case Else
                    ' For other characters the loop jumps ahead to the nearest bracket. The search
                    ' runs in " " & tempString, so a hit at nextPos is position nextPos - 1 in
                    ' tempString.
                    Dim smallest As Integer = 999999999
                    Dim nextPos = 0
                    nextPos = InStr(chars + 1, " " & tempString, "(")
                    If nextPos > 0 Then
                        If smallest > nextPos - 1 Then smallest = nextPos - 1
                    End If
                    nextPos = 0
                    nextPos = InStr(chars + 1, " " & tempString, "{")
                    If nextPos > 0 Then
                        If smallest > nextPos - 1 Then smallest = nextPos - 1
                    End If
                    nextPos = 0
                    nextPos = InStr(chars + 1, " " & tempString, "[")
                    If nextPos > 0 Then
                        If smallest > nextPos - 1 Then smallest = nextPos - 1
                    End If
                    nextPos = 0
                    nextPos = InStr(chars + 1, " " & tempString, ")")
                    If nextPos > 0 Then
                        If smallest > nextPos - 1 Then smallest = nextPos - 1
                    End If
                    nextPos = 0
                    nextPos = InStr(chars + 1, " " & tempString, "}")
                    If nextPos > 0 Then
                        If smallest > nextPos - 1 Then smallest = nextPos - 1
                    End If
                    nextPos = 0
                    nextPos = InStr(chars + 1, " " & tempString, "]")
                    If nextPos > 0 Then
                        If smallest > nextPos - 1 Then smallest = nextPos - 1
                    End If
                    ' For "(ab)" at chars = 2 the ")" is found at nextPos 5, so smallest is 4.
                    ' Setting chars to 3 lets Next go straight to 4.
                    If smallest < 999999999 And smallest > chars Then chars = smallest - 1 : GoTo nextChar
            End Select
            ' end bracket found
            If Strings.Right(Strings.Left(tempString, chars), 1) = ")" And startbracket = "(" Then
                If counterA = 0 Then
                    RichTextBox1.SelectionStart = RichTextBox1.SelectionStart + chars - 1
                    RichTextBox1.SelectionLength = 1
                    RichTextBox1.ScrollToCaret()
                    Cursor = Cursors.Arrow
                    Exit Sub
                End If
            End If
            If Strings.Right(Strings.Left(tempString, chars), 1) = "}" And startbracket = "{" Then
                If counterB = 0 Then
                    RichTextBox1.SelectionStart = RichTextBox1.SelectionStart + chars - 1
                    RichTextBox1.SelectionLength = 1
                    RichTextBox1.ScrollToCaret()
                    Cursor = Cursors.Arrow
                    Exit Sub
                End If
            End If
            If Strings.Right(Strings.Left(tempString, chars), 1) = "]" And startbracket = "[" Then
                If counterC = 0 Then
                    RichTextBox1.SelectionStart = RichTextBox1.SelectionStart + chars - 1
                    RichTextBox1.SelectionLength = 1
                    RichTextBox1.ScrollToCaret()
                    Cursor = Cursors.Arrow
                    Exit Sub
                End If
            End If
nextChar:
        Next
        ' No partner was found in the scanned text, so the caret and selection are put back as
        ' they were.
        RichTextBox1.SelectionStart = savestart
        RichTextBox1.SelectionLength = savelen
        Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Widens the selection so that it runs from a bracket to its partner, both included, using the
    ''' find handler above to place the partner.
    ''' </summary>
    Private Sub DieseKlammernselToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DieseKlammernselToolStripMenuItem.Click
        ' On Error Resume Next
        Dim olds As Integer
        olds = RichTextBox1.SelectionStart
        DieseKlammernToolStripMenuItem_Click(Me, e)
        ' An unchanged caret means no partner was found, so the selection is left as it is.
        If olds = RichTextBox1.SelectionStart Then Exit Sub
        If olds > RichTextBox1.SelectionStart Then
            ' The partner lies before the old caret, so the selection runs from it up to the old
            ' caret position.
            RichTextBox1.SelectionLength = olds - RichTextBox1.SelectionStart
        Else
            Dim counter As Integer
            ' With the caret just after the opening bracket, that bracket lies one character back.
            If InStr("({[", Mid(RichTextBox1.Text, olds + 1, 1)) = 0 Then olds = olds - 1
            counter = RichTextBox1.SelectionStart - olds
            ' Selects from the opening bracket through the partner, which is why counter + 1 is used.
            RichTextBox1.SelectionStart = olds
            RichTextBox1.SelectionLength = counter + 1
        End If
        ' If the selection already ends on a closing bracket it is complete. Otherwise it stops
        ' just before that bracket and grows by one to include it.
        If Strings.Right(RichTextBox1.SelectedText, 1) = ")" Or Strings.Right(RichTextBox1.SelectedText, 1) = "}" Or Strings.Right(RichTextBox1.SelectedText, 1) = "]" Then Exit Sub
        RichTextBox1.SelectionLength = RichTextBox1.SelectionLength + 1
    End Sub

End Class
