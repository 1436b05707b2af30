' Provides the case-conversion, properties/word-count, settings-polling, context-menu and
' Enter-key handlers for the editor form. The three case commands share one pipeline. They copy
' the RTF of RichTextBox1's selection into the scratch box Form3.editField, or the whole text
' after a Yes in the confirmation box. They change the text there one character at a time and
' paste the RTF back, then remove any extra line break and restore the old selection. The
' properties command fills Form11 and shows it modally, calling wordCount directly for texts up to
' 32768 characters. wordCount uses Form3.wordCntField as its scratch box and polls
' wordCountCancel, which is reset before each run.
Partial Public Class Form2
    Inherits Form

    Private Sub InKleinbuchstabenUmwandelnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InKleinbuchstabenUmwandelnToolStripMenuItem.Click
        ' Any failing statement is skipped and the next one runs, so the handler continues even if
        ' a step fails part way.
        On Error Resume Next
        checkHideMenu()
        Dim markstart, marklen, textlen As Integer
        'mindestens einen Buchstaben (Kleinodreinschreibung)
        If RichTextBox1.SelectionLength = 0 Then
            ' Declared as Object and compared with MsgBoxResult.No further down; Form3.lang.Text
            ' of "1" selects the English prompt, anything else the German one.
            Dim answer As Object
            If Form3.lang.Text = "1" Then
                answer = MsgBox("Do you want to apply this change to the complete text?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Upper and Lower Case")
            Else
                answer = MsgBox("Möchten Sie diese Änderung auf den gesamten Text anwenden?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Groß- und Kleinschreibung")
            End If
            ' No leaves the text untouched; Yes turns the empty selection into the whole text,
            ' which is then converted like any selection.
            If answer = MsgBoxResult.No Then
                Exit Sub
            Else
                ' From the start, as Mono's SelectAll selects nothing with the caret on an empty
                ' last line.
                RichTextBox1.Select(0, 0)
                RichTextBox1.SelectAll()
            End If
        End If
        Me.Cursor = Cursors.WaitCursor

        ' markstart and marklen restore the user's selection at the end; textlen is compared after
        ' the paste to tell whether the paste added a character.
        markstart = RichTextBox1.SelectionStart
        marklen = RichTextBox1.SelectionLength
        textlen = Len(RichTextBox1.Text)

        Form3.editField.Clear()
        Form3.editField.Rtf = RichTextBox1.SelectedRtf
        ' As in Form12, the last character is set anew from the selection, which drops the line
        ' break that Mono's RTF adds after the last paragraph.
        Form3.editField.SelectionLength = 0
        ' Points at the last character of the scratch box (0-based), which is either the
        ' selection's own last character or the trailing line break Mono's RTF adds.
        Form3.editField.SelectionStart = Len(Form3.editField.Text) - 1
        Form3.editField.SelectionLength = 1
        ' Mid takes the character at the scratch box's length from the CR-free selection. Example:
        ' selection "abc" arriving as "abc"+LF (length 4) gives Mid("abc",4,1) = "", so the LF is
        ' deleted; arriving as "abc" (length 3) gives "c", so nothing changes.
        Form3.editField.SelectedText = Mid(Replace(RichTextBox1.SelectedText, vbCr, ""), Len(Form3.editField.Text), 1)
        ' Each character is selected and replaced through SelectedText instead of rewriting Text,
        ' because setting Text on a RichTextBox would drop the RTF formatting of the whole box.
        For i As Integer = 0 To Len(Form3.editField.Text) - 1
            Form3.editField.SelectionStart = i
            Form3.editField.SelectionLength = 1
            ' Line feeds, carriage returns and spaces are passed over, since they have no case.
            If Asc(Form3.editField.SelectedText) = 10 Or Asc(Form3.editField.SelectedText) = 13 Or Asc(Form3.editField.SelectedText) = 32 Then
                Continue For
            End If
            Form3.editField.SelectedText = Form3.editField.SelectedText.ToLower
        Next
        ' The pasted RTF ends in a paragraph break, which can make the text one character longer: on
        ' Windows right after the pasted text unless the selection ended in a line feed, under Mono
        ' at the end of its line when that line had none. The first line feed from the end of the
        ' pasted text on is then deleted. Example: start 10 and 5 characters search from 15.
        RichTextBox1.SelectedRtf = Form3.editField.Rtf
        ' Equal length means the paste added no extra paragraph break, so nothing has to be
        ' removed.
        If Len(RichTextBox1.Text) = textlen Then
            'do nothing
        Else
            ' InStr works 1-based, so markstart + length + 1 starts the search right after the
            ' pasted text, and subtracting 1 turns the hit back into a 0-based SelectionStart.
            RichTextBox1.SelectionStart = InStr(markstart + Len(Form3.editField.Text) + 1, RichTextBox1.Text, vbLf) - 1
            RichTextBox1.SelectionLength = 1
            RichTextBox1.SelectedText = ""
        End If
        ' Reselects the original range, so after a whole-text run everything stays selected.
        RichTextBox1.SelectionStart = markstart
        RichTextBox1.SelectionLength = marklen

        ' Empties the scratch box so no converted text is left in Form3.
        Form3.editField.Clear()
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same pipeline as the lowercase handler, with ToUpper in the character loop; the comments
    ''' there on the last-character fix and the paragraph-break removal apply here too.
    ''' </summary>
    Private Sub InGroßbuchstabenUmwandelnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InGroßbuchstabenUmwandelnToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Dim markstart, marklen, textlen As Integer
        'mindestens einen Buchstaben (Kleinodreinschreibung)
        If RichTextBox1.SelectionLength = 0 Then
            Dim answer As Object
            If Form3.lang.Text = "1" Then
                answer = MsgBox("Do you want to apply this change to the complete text?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Upper and Lower Case")
            Else
                answer = MsgBox("Möchten Sie diese Änderung auf den gesamten Text anwenden?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Groß- und Kleinschreibung")
            End If
            If answer = MsgBoxResult.No Then
                Exit Sub
            Else
                RichTextBox1.Select(0, 0)
                RichTextBox1.SelectAll()
            End If
        End If
        Me.Cursor = Cursors.WaitCursor

        markstart = RichTextBox1.SelectionStart
        marklen = RichTextBox1.SelectionLength
        textlen = Len(RichTextBox1.Text)

        Form3.editField.Clear()
        Form3.editField.Rtf = RichTextBox1.SelectedRtf
        Form3.editField.SelectionLength = 0
        Form3.editField.SelectionStart = Len(Form3.editField.Text) - 1
        Form3.editField.SelectionLength = 1
        ' Replaces the scratch box's last character with the matching character of the CR-free
        ' selection, or with nothing when it is Mono's added line break.
        Form3.editField.SelectedText = Mid(Replace(RichTextBox1.SelectedText, vbCr, ""), Len(Form3.editField.Text), 1)
        For i As Integer = 0 To Len(Form3.editField.Text) - 1
            Form3.editField.SelectionStart = i
            Form3.editField.SelectionLength = 1
            If Asc(Form3.editField.SelectedText) = 10 Or Asc(Form3.editField.SelectedText) = 13 Or Asc(Form3.editField.SelectedText) = 32 Then
                Continue For
            End If
            Form3.editField.SelectedText = Form3.editField.SelectedText.ToUpper
        Next
        ' Pasting RTF replaces only the current selection of RichTextBox1, so text outside the
        ' marked range is not touched.
        RichTextBox1.SelectedRtf = Form3.editField.Rtf
        If Len(RichTextBox1.Text) = textlen Then
            'do nothing
        Else
            RichTextBox1.SelectionStart = InStr(markstart + Len(Form3.editField.Text) + 1, RichTextBox1.Text, vbLf) - 1
            RichTextBox1.SelectionLength = 1
            RichTextBox1.SelectedText = ""
        End If
        RichTextBox1.SelectionStart = markstart
        RichTextBox1.SelectionLength = marklen

        Form3.editField.Clear()
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Capitalizes word starts. antistart is a flag: while it is 1, the next character that is not
    ''' LF, CR or space is uppercased and the flag is cleared; every other character is lowercased.
    ''' Example: "hELLO wORLD" gives "Hello World", because the space sets the flag again before
    ''' "w".
    ''' </summary>
    Private Sub DenErstenBuchstabenGroßschreibenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DenErstenBuchstabenGroßschreibenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Dim markstart, marklen, antistart, textlen As Integer
        'mindestens einen Buchstaben
        If RichTextBox1.SelectionLength = 0 Then
            Dim answer As Object
            If Form3.lang.Text = "1" Then
                answer = MsgBox("Do you want to apply this change to the complete text?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Upper and Lower Case")
            Else
                answer = MsgBox("Möchten Sie diese Änderung auf den gesamten Text anwenden?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Groß- und Kleinschreibung")
            End If
            If answer = MsgBoxResult.No Then
                Exit Sub
            Else
                RichTextBox1.Select(0, 0)
                RichTextBox1.SelectAll()
            End If
        End If
        Me.Cursor = Cursors.WaitCursor
        ' Starting with the flag set makes the first letter of the selection uppercase even when
        ' no separator precedes it.
        antistart = 1
        markstart = RichTextBox1.SelectionStart
        marklen = RichTextBox1.SelectionLength
        textlen = Len(RichTextBox1.Text)
        Form3.editField.Clear()
        Form3.editField.Rtf = RichTextBox1.SelectedRtf
        Form3.editField.SelectionLength = 0
        Form3.editField.SelectionStart = Len(Form3.editField.Text) - 1
        Form3.editField.SelectionLength = 1
        Form3.editField.SelectedText = Mid(Replace(RichTextBox1.SelectedText, vbCr, ""), Len(Form3.editField.Text), 1)
        For i As Integer = 0 To Len(Form3.editField.Text) - 1
            Form3.editField.SelectionStart = i
            Form3.editField.SelectionLength = 1
            ' Space, the listed punctuation marks, LF and the double quote Chr(34) set the flag. A
            ' punctuation mark is not skipped below, so it passes through ToUpper itself and the
            ' flag is cleared again on that mark.
            If Asc(Form3.editField.SelectedText) = 32 Then
                antistart = 1
            End If
            If Form3.editField.SelectedText = "." Then
                antistart = 1
            End If
            If Form3.editField.SelectedText = ":" Then
                antistart = 1
            End If
            If Form3.editField.SelectedText = "," Then
                antistart = 1
            End If
            If Form3.editField.SelectedText = ";" Then
                antistart = 1
            End If
            If Form3.editField.SelectedText = "-" Then
                antistart = 1
            End If
            If Form3.editField.SelectedText = "!" Then
                antistart = 1
            End If
            If Form3.editField.SelectedText = "?" Then
                antistart = 1
            End If
            If Form3.editField.SelectedText = "(" Then
                antistart = 1
            End If
            If Form3.editField.SelectedText = "[" Then
                antistart = 1
            End If
            If Form3.editField.SelectedText = Chr(10) Then
                antistart = 1
            End If
            If Form3.editField.SelectedText = Chr(34) Then
                antistart = 1
            End If
            ' Whitespace keeps the flag as it is and is left unchanged.
            If Asc(Form3.editField.SelectedText) = 10 Or Asc(Form3.editField.SelectedText) = 13 Or Asc(Form3.editField.SelectedText) = 32 Then
                Continue For
            End If
            If antistart = 1 Then
                Form3.editField.SelectedText = Form3.editField.SelectedText.ToUpper
                antistart = 0
            Else
                Form3.editField.SelectedText = Form3.editField.SelectedText.ToLower
            End If
        Next
        Form3.editField.SelectAll()
        RichTextBox1.SelectedRtf = Form3.editField.Rtf
        ' Same length check as in the other two case handlers; only an added paragraph break is
        ' searched for and deleted.
        If Len(RichTextBox1.Text) = textlen Then
            'do nothing
        Else
            RichTextBox1.SelectionStart = InStr(markstart + Len(Form3.editField.Text) + 1, RichTextBox1.Text, vbLf) - 1
            RichTextBox1.SelectionLength = 1
            RichTextBox1.SelectedText = ""
        End If
        RichTextBox1.SelectionStart = markstart
        RichTextBox1.SelectionLength = marklen

        Form3.editField.Clear()
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Polls the stored settings on each tick and applies only what changed. GetSetting returns
    ''' strings, and the numeric comparisons rely on VB's implicit conversion; the second argument
    ''' of each call is the default used when no value is stored.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        On Error Resume Next
        ' moveResize defaults to 1 when the setting has never been stored.
        If GetSetting("Operation Center x64 Platform", "Settings", "Move_Resize", 1) = 1 Then moveResize = 1 Else moveResize = 0

        If GetSetting("Operation Center x64 Platform", "Settings", "Menu_Full_Width", 0) = 1 Then
            ' lastMenuAutosize records the last applied menu mode, so the height reset and the
            ' call to Timer1_Tick run once per switch and not on every tick.
            If MenuStrip1.AutoSize = True And lastMenuAutosize = 0 Then
                MenuStrip1.AutoSize = 0
                MenuStrip1.Height = origMenuHeight
                lastMenuAutosize = 1
                ' Timer1_Tick is called directly so the change takes effect without waiting for
                ' that timer.
                Me.Timer1_Tick(Me, e)
            End If
        Else
            If MenuStrip1.AutoSize = False And lastMenuAutosize = 1 Then
                MenuStrip1.AutoSize = 1
                lastMenuAutosize = 0
                Me.Timer1_Tick(Me, e)
            End If
        End If

        ' The change between 8 and 9-or-more is tracked, and lastFontSize records the last
        ' applied size of 9 or more, so going from 9 to 12 is applied as well. A stored size
        ' below 8 matches neither exit, so setFontArt runs on every tick.
        Static lastFontSize As String = ""
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 And lastFontArt = 1 And GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) = lastFontSize Then Exit Sub
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) = 8 And lastFontArt = 0 Then Exit Sub

        ' 9 or more records the size in lastFontSize as well as setting lastFontArt; smaller sizes
        ' only clear lastFontArt.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            setFontArt(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8))
            lastFontArt = 1
            lastFontSize = GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)
        Else
            setFontArt(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8))
            lastFontArt = 0
        End If
    End Sub

    ''' <summary>
    ''' The edit commands below only forward to the helper of the same name, with any error
    ''' suppressed.
    ''' </summary>
    Private Sub AusschneidenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AusschneidenToolStripMenuItem.Click
        On Error Resume Next
        Ausschneiden()
    End Sub

    Private Sub KopierenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KopierenToolStripMenuItem.Click
        On Error Resume Next
        Kopieren()
    End Sub

    Private Sub EinfügenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EinfügenToolStripMenuItem.Click
        On Error Resume Next
        Einfügen()
    End Sub

    Private Sub LöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem.Click
        On Error Resume Next
        Löschen()
    End Sub

    Private Sub RückgängigToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RückgängigToolStripMenuItem.Click
        On Error Resume Next
        Rückgängig()
    End Sub

    Private Sub SuchenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuchenToolStripMenuItem.Click
        On Error Resume Next
        Suchen()
    End Sub

    ''' <summary>
    ''' Recomputed each time the menu opens, so Undo and Redo match the editor's current history.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        On Error Resume Next
        If RichTextBox1.CanUndo Then
            RückgängigToolStripMenuItem.Enabled = True
        Else
            RückgängigToolStripMenuItem.Enabled = False
        End If
        If RichTextBox1.CanRedo Then
            WiederholenToolStripMenuItem1.Enabled = True
        Else
            WiederholenToolStripMenuItem1.Enabled = False
        End If
        ' In view-only mode the replace item is hidden; this handler never shows it again.
        If isViewOnly = 1 Then
            ErsetzenToolStripMenuItem.Visible = False
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        On Error Resume Next
        Speichern()
    End Sub

    ''' <summary>
    ''' Each control that has a related button makes that button the form's AcceptButton while it
    ''' has focus, so Enter presses it: CheckBox2 uses Button1, CheckBox1 uses Button9 and ComboBox1
    ''' uses Button6. Losing focus clears AcceptButton so Enter in other controls presses nothing.
    ''' </summary>
    Private Sub CheckBox2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.GotFocus
        On Error Resume Next
        Me.AcceptButton = Button1
    End Sub

    Private Sub CheckBox2_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.LostFocus
        On Error Resume Next
        Me.AcceptButton = Nothing
    End Sub

    ''' <summary>
    ''' TextBox2, TextBox3 and TextBox4 only clear AcceptButton here; none is set for them in this
    ''' file.
    ''' </summary>
    Private Sub TextBox2_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.LostFocus
        On Error Resume Next
        Me.AcceptButton = Nothing
    End Sub

    Private Sub TextBox3_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.LostFocus
        On Error Resume Next
        Me.AcceptButton = Nothing
    End Sub

    Private Sub CheckBox1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.GotFocus
        On Error Resume Next
        Me.AcceptButton = Button9
    End Sub

    Private Sub CheckBox1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.LostFocus
        On Error Resume Next
        Me.AcceptButton = Nothing
    End Sub

    Private Sub ComboBox1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.GotFocus
        On Error Resume Next
        Me.AcceptButton = Button6
    End Sub

    Private Sub ComboBox1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.LostFocus
        On Error Resume Next
        Me.AcceptButton = Nothing
    End Sub

    Private Sub TextBox4_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.LostFocus
        On Error Resume Next
        Me.AcceptButton = Nothing
    End Sub

    ''' <summary>
    ''' Fills Form11 with document type, path, file size and counts, choosing English or German
    ''' text, then shows it modally.
    ''' </summary>
    Private Sub EigenschaftenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EigenschaftenToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        If Form3.lang.Text = "1" Then
            If isRichtext = 1 Then
                Form11.Label6.Text = "Richtext document"
            Else
                Form11.Label6.Text = "text based or binary"
            End If
        Else
            If isRichtext = 1 Then
                Form11.Label6.Text = "Richtext-Dokument"
            Else
                Form11.Label6.Text = "textbasiert oder binär"
            End If
        End If
        ' The CSV label is set last, so it replaces either rich-text or plain-text type.
        If isCSV = 1 Then
            If Form3.lang.Text = "1" Then
                Form11.Label6.Text = "CSV file"
            Else
                Form11.Label6.Text = "CSV-Datei"
            End If
        End If

        Dim buf As String = RichTextBox1.Text
        ' Only spaces are removed for the second count, so tabs and line breaks still count as
        ' characters.
        buf = Replace(buf, " ", "")

        Form11.Label8.Text = Len(RichTextBox1.Text).ToString("n0")
        Form11.Label9.Text = Len(buf).ToString("n0")
        ' GetLineFromCharIndex is 0-based, so the line holding the last position plus 1 is the
        ' number of lines.
        Form11.Label12.Text = (RichTextBox1.GetLineFromCharIndex(Len(RichTextBox1.Text)) + 1).ToString("n0")
        If dateiName = "" Then
            If Form3.lang.Text = "1" Then
                Form11.TextBox1.Text = "Not saved yet"
            Else
                Form11.TextBox1.Text = "Noch nicht gespeichert"
            End If
            Form11.Label7.Text = "–"
        Else
            Form11.TextBox1.Text = dateiName
            Form11.Label7.Text = "–"
            If Form3.lang.Text = "1" Then
                ' FileLen reads the size of the file on disk, so unsaved edits are not reflected.
                Form11.Label7.Text = FileLen(dateiName).ToString("n0") + " bytes"
            Else
                Form11.Label7.Text = FileLen(dateiName).ToString("n0") + " Bytes"
            End If
        End If
        ' Labels are switched to English only when lang is "1"; otherwise they are left as they
        ' are.
        If Form3.lang.Text = "1" Then
            Form11.Text = "Properties"
            Form11.Label1.Text = "Path:"
            Form11.Label2.Text = "Document type:"
            Form11.Label3.Text = "File size:"
            Form11.Label4.Text = "Number of characters:"
            Form11.Label5.Text = "Number of characters" + vbNewLine + "(without spaces):"
            Form11.Label10.Text = "Number of words:"
            Form11.Label13.Text = "Number of lines:"
            Form11.LinkLabel1.Text = "Count now"
            Form11.Button2.Text = "Close"
        End If
        ' Above 32768 characters the count is not run here; the "Count now" link is shown instead
        ' and the count label is hidden.
        If Len(RichTextBox1.Text) > 32768 Then
            Form11.Label11.Visible = False
            Form11.LinkLabel1.Visible = True
        Else
            wordCount()
        End If
        ' For CSV files all character and word count fields, including the link, are hidden.
        If isCSV = 1 Then
            Form11.Label4.Visible = False
            Form11.Label5.Visible = False
            Form11.Label8.Visible = False
            Form11.Label9.Visible = False
            Form11.Label10.Visible = False
            Form11.Label11.Visible = False
            Form11.LinkLabel1.Visible = False
        End If
        ' Reset before the dialog opens, so a cancel flag left from an earlier count does not stop
        ' a new one.
        wordCountCancel = 0
        Me.Cursor = Cursors.Arrow
        Form11.confirm.Visible = False
        Form11.Timer1.Enabled = True
        Form11.ShowDialog()
    End Sub

    ''' <summary>
    ''' Counts words by turning every line break into a space, then removing punctuation marks that
    ''' stand alone between spaces. Each space not preceded by another space then counts as the end
    ''' of a word. A progress figure is shown every 750 ms, and the count stops early when
    ''' wordCountCancel becomes 1 during a DoEvents.
    ''' </summary>
    Sub wordCount()
        On Error Resume Next
        wordCountCancel = 0
        ' The added space makes sure the last word is followed by a space and therefore counted.
        Dim wordCountBuf2 As String = RichTextBox1.Text & " "
        ' Each form of line break becomes a space; a double LF becomes a single space, and CR+LF
        ' is replaced before a lone LF or CR.
        wordCountBuf2 = wordCountBuf2.Replace(vbLf + vbLf, " ")
        wordCountBuf2 = wordCountBuf2.Replace(vbNewLine, " ")
        wordCountBuf2 = wordCountBuf2.Replace(vbLf, " ")
        wordCountBuf2 = wordCountBuf2.Replace(vbCr, " ")
        Form3.wordCntField.Text = wordCountBuf2
        Dim temp9 As Object

        Dim wordCounter As Integer = 0
        Dim index As Integer
        ' Slot 0 stays empty; the loops below read slots 1 to 37.
        Dim wordCB(37) As String
        wordCB(1) = "-"
        wordCB(2) = "."
        wordCB(3) = ":"
        wordCB(4) = "!"
        wordCB(5) = "?"
        wordCB(6) = ";"
        wordCB(7) = ","
        wordCB(8) = "_"
        wordCB(9) = "+"
        wordCB(10) = "/"
        wordCB(11) = "\"
        wordCB(12) = "*"
        wordCB(13) = "#"
        wordCB(14) = "("
        wordCB(15) = ")"
        wordCB(16) = "["
        wordCB(17) = "]"
        wordCB(18) = "{"
        wordCB(19) = "}"
        wordCB(20) = "("
        wordCB(21) = Chr(34)
        wordCB(22) = "§"
        wordCB(23) = "$"
        wordCB(24) = "€"
        wordCB(25) = "@"
        wordCB(26) = "µ"
        wordCB(27) = "&"
        wordCB(28) = "="
        wordCB(29) = "´"
        wordCB(30) = "`"
        wordCB(31) = "'"
        wordCB(32) = "~"
        wordCB(33) = "<"
        wordCB(34) = ">"
        wordCB(35) = "|"
        wordCB(36) = "^"
        wordCB(37) = "°"

        Dim tempz As Double
        ' Milliseconds since a fixed reference time; only differences of this value are used, for
        ' the 750 ms progress interval.
        tempz = (DateTime.UtcNow - (New DateTime(2022, 1, 1, 0, 0, 0))).TotalMilliseconds

10:     For index = 1 To 37
            temp9 = 0
            ' Binary compare matches the mark exactly; a hit is replaced by one space, so " - " in
            ' "a - b " leaves "a b ".
            temp9 = InStr(1, Form3.wordCntField.Text, " " + wordCB(index) + " ", CompareMethod.Binary)
            If temp9 > 0 Then
                Form3.wordCntField.SelectionStart = temp9 - 1
                Form3.wordCntField.SelectionLength = 3
                Form3.wordCntField.SelectedText = " "
            End If
            ' After a hit the label jumps back and the For starts again from slot 1, so it stops
            ' only when no slot finds a match. Example: "a - - b" becomes "a - b" and then "a b".
            If temp9 <> 0 Then GoTo 10
        Next
        ' DoEvents lets Form11 run its events, which can set wordCountCancel; a cancel skips
        ' counting and shows 0.
        System.Windows.Forms.Application.DoEvents()
        If wordCountCancel = 1 Then
            GoTo 20
        End If
        Dim markbuf As String
        ' SelectionStart is 0-based, so positions 1 to Len are read: the first character is never
        ' looked at, and the last pass selects nothing. Example: "ab  cd " counts the spaces at 2
        ' and 6 and skips the one at 3, giving 2.
        For index = 1 To Len(Form3.wordCntField.Text)
            Form3.wordCntField.SelectionStart = index
            Form3.wordCntField.SelectionLength = 1
            If Form3.wordCntField.SelectedText = " " Then
                If markbuf = " " Then
                    GoTo 15
                End If
                wordCounter += 1
            End If
15:         markbuf = Form3.wordCntField.SelectedText

            ' At most every 750 ms the running count is shown and events are processed, so the
            ' dialog stays responsive and a cancel can show the count reached so far.
            If tempz + 750 < (DateTime.UtcNow - (New DateTime(2022, 1, 1, 0, 0, 0))).TotalMilliseconds Then
                tempz = (DateTime.UtcNow - (New DateTime(2022, 1, 1, 0, 0, 0))).TotalMilliseconds

                Form11.LinkLabel1.Visible = False
                Form11.confirm.Visible = False
                Form11.Label11.Visible = True
                Form11.Label11.Text = wordCounter.ToString("n0")
                System.Windows.Forms.Application.DoEvents()
                If wordCountCancel = 1 Then
                    GoTo 20
                End If
            End If
        Next
        ' A text that starts with a space and a line break begins with two spaces in the scratch
        ' box. Since position 0 is never read, the space at 1 counts as a word end with no word
        ' before it, so one is taken off.
        If Strings.Left(RichTextBox1.Text, 2) = " " + Chr(10) Then wordCounter -= 1
        If Strings.Left(RichTextBox1.Text, 2) = " " + Chr(13) Then wordCounter -= 1
        If wordCounter < 0 Then wordCounter = 0
20:     If Form3.wordCntField.Text = "" Then wordCounter = 0
        ' Shows the final count in place of the "Count now" link.
        Form11.Label11.Text = wordCounter.ToString("n0")
        Form11.LinkLabel1.Visible = False
        Form11.Label11.Visible = True
    End Sub

End Class
