' Editor-window handlers that act on RichTextBox1. Bracket checking, sentence capitalisation and
' justification each copy text or RTF into a scratch control on Form3, work on it there, and then
' clear it. Multi-line commands first widen the selection to whole lines or paragraphs and restore
' the caret afterwards. The shared fields mft, notNow, thruOnce, changed and isRichtext carry
' state between these handlers. The RTF commands rely on Form3.editField being empty when they
' start, and they leave it empty when they finish.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When the mouse leaves the button, its text turns white again on Windows 11 if
    ''' Form15.isOn.Text is "0" and one of four dark designs is active; nothing changes while the
    ''' eye-friendly palette is checked.
    ''' </summary>
    Private Sub ToolStripButton15_MouseLeave(sender As Object, e As System.EventArgs) Handles ToolStripButton15.MouseLeave
        On Error Resume Next
        If AugenschonendeFarbpaletteToolStripMenuItem.Checked = True Then
            Exit Sub
        End If

        ' The leading space means a match can never be at position 1, so any hit gives a result
        ' above 0.
        If InStr(" " & My.Computer.Info.OSFullName, "Windows 11") > 0 And Form15.isOn.Text = "0" Then
            ' Because the default is "Dunkelgrau", a design that was never saved counts as dark.
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelblau" Then ToolStripButton15.ForeColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Keeps a running balance for each bracket kind, adding one for every opener and subtracting
    ''' one for every closer, then reports the size of each non-zero balance in English or German.
    ''' </summary>
    Private Sub AufOffeneKlammernPrüfenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AufOffeneKlammernPrüfenToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor

        Dim runde_klammer As Integer = 0
        Dim geschweifte_klammer As Integer = 0
        Dim eckige_klammer As Integer = 0
        Form3.bracketCheckField.Text = RichTextBox1.Text
        ' The loop runs to Len inclusive; at that last index the selection is empty and matches
        ' nothing, so no character is counted twice or missed.
        For i As Integer = 0 To Len(Form3.bracketCheckField.Text)
            Form3.bracketCheckField.SelectionStart = i
            Form3.bracketCheckField.SelectionLength = 1
            If Form3.bracketCheckField.SelectedText = "(" Then runde_klammer += 1
            If Form3.bracketCheckField.SelectedText = "{" Then geschweifte_klammer += 1
            If Form3.bracketCheckField.SelectedText = "[" Then eckige_klammer += 1
            If Form3.bracketCheckField.SelectedText = ")" Then runde_klammer -= 1
            If Form3.bracketCheckField.SelectedText = "}" Then geschweifte_klammer -= 1
            If Form3.bracketCheckField.SelectedText = "]" Then eckige_klammer -= 1
        Next
        Form3.bracketCheckField.Text = ""
        Me.Cursor = Cursors.Arrow
        Dim what As String = ""
        ' The sign is dropped so that surplus closers are reported like surplus openers, e.g.
        ' "())" nets -1 and is shown as 1. Only totals are compared, so ")(" nets 0.
        If runde_klammer < 0 Then runde_klammer = 0 - runde_klammer
        If geschweifte_klammer < 0 Then geschweifte_klammer = 0 - geschweifte_klammer
        If eckige_klammer < 0 Then eckige_klammer = 0 - eckige_klammer
        If runde_klammer > 0 Then what = what & vbCrLf & "(  ) – " & runde_klammer.ToString
        If geschweifte_klammer > 0 Then what = what & vbCrLf & "{  } – " & geschweifte_klammer.ToString
        If eckige_klammer > 0 Then what = what & vbCrLf & "[  ] – " & eckige_klammer.ToString
        ' Form3.lang.Text of "1" selects English texts; any other value selects German.
        If Form3.lang.Text = "1" Then
            If what = "" Then
                what = "No open brackets were found."
            Else
                what = "Open brackets were found:" & what
            End If
            MsgBox(what, MsgBoxStyle.Information, "Check for Open Brackets")
        Else
            If what = "" Then
                what = "Es wurden keine offenen Klammern gefunden."
            Else
                what = "Es wurden offene Klammern gefunden:" & what
            End If
            MsgBox(what, MsgBoxStyle.Information, "Auf offene Klammern prüfen")
        End If
    End Sub

    ''' <summary>
    ''' Fade-in: each tick raises mft by one and sets the opacity to mft/10 (tick 3 gives 0.3). At
    ''' 10 the opacity is 1.0, or 0.99 when the transparency setting is 1, and the timer stops.
    ''' </summary>
    Private Sub Timer8_Tick(sender As System.Object, e As System.EventArgs) Handles Timer8.Tick
        On Error Resume Next
        mft = mft + 1
        If mft = 10 Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Main_Windows_transparent", 0) = 1 Then
                Me.Opacity = 0.99
            Else
                Me.Opacity = mft / 10
            End If
        Else
            Me.Opacity = mft / 10
        End If
        If mft = 10 Then
            Timer8.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A left click shows the confirm panel with both input boxes emptied and the cursor in
    ''' TextBox2.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            confirm.Visible = True
            TextBox2.Text = ""
            TextBox3.Text = ""
            TextBox2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Clicking the status label acts as if the editor had received focus.
    ''' </summary>
    Private Sub statusLabel_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles statusLabel.MouseDown
        On Error Resume Next
        RichTextBox1_GotFocus(Me, e)
    End Sub

    Private Sub Abstand_unten_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Abstand_unten.MouseDown
        On Error Resume Next
        RichTextBox1_GotFocus(Me, e)
    End Sub

    ''' <summary>
    ''' Records that the file is to be reopened as UTF-8, starts a new OCEdit.exe on the same file
    ''' (adding "/v" when in view-only mode) and ends this process.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next
        SaveSetting("Operation Center x64 Platform", "Temporary", "is_UTF8", 1)
        If isViewOnly = 1 Then
            Shell(My.Application.Info.DirectoryPath & "\OCEdit.exe " & dateiName & "/v", AppWinStyle.NormalFocus, False, -1)
        Else
            Shell(My.Application.Info.DirectoryPath & "\OCEdit.exe " & dateiName, AppWinStyle.NormalFocus, False, -1)
        End If
        ' changed is cleared before End, which stops the program at once.
        changed = 0
        End

    End Sub

    Private Sub Label14_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label14.MouseDown
        On Error Resume Next
        u8Label.Visible = False
    End Sub

    ''' <summary>
    ''' "Find next" opens the search when no search text exists yet; otherwise it repeats the search
    ''' through Button1_Click.
    ''' </summary>
    Private Sub WeitersuchenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles WeitersuchenToolStripMenuItem.Click
        On Error Resume Next
        If TextBox1.Text = "" Then
            SuchenToolStripMenuItem_Click(Me, e)
        Else
            Button1_Click(Me, e)
        End If
    End Sub

    ''' <summary>
    ''' Removes every line the selection touches. Read-only text and CSV mode are left alone.
    ''' </summary>
    Private Sub StrgYToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles StrgYToolStripMenuItem.Click
        On Error Resume Next
        If RichTextBox1.ReadOnly = True Then
            Exit Sub
        End If
        If isCSV = 1 Then
            Exit Sub
        End If
        Dim anfang As Object = RichTextBox1.SelectionStart
        Dim anfangZeile As Object = RichTextBox1.GetLineFromCharIndex(RichTextBox1.SelectionStart)
        ' endeIndex is the last selected character; with an empty selection the calculation gives
        ' start-1, so the caret position is used instead. Example: start 12, length 5 gives 16.
        Dim endeIndex As Integer = RichTextBox1.SelectionStart + RichTextBox1.SelectionLength - 1
        If endeIndex < RichTextBox1.SelectionStart Then
            endeIndex = RichTextBox1.SelectionStart
        End If
        Dim endeZeile As Object = RichTextBox1.GetLineFromCharIndex(endeIndex)
        Dim m_sel_start As Object
        Dim m_sel_length As Object = RichTextBox1.SelectionLength
        Dim endeallesZ As Object = Len(RichTextBox1.Text)
        Dim i As Object
        ' Scans from the start of the text for the first index on the starting line, which is the
        ' beginning of that line.
        For i = 0 To Len(RichTextBox1.Text)
            If RichTextBox1.GetLineFromCharIndex(i) = anfangZeile Then
                RichTextBox1.SelectionStart = i
                m_sel_start = i
                Exit For
            End If
        Next
        ' Finds the first index on a line after endeZeile, so the range includes the final line
        ' break.
        For i = RichTextBox1.SelectionStart To Len(RichTextBox1.Text)
            If RichTextBox1.GetLineFromCharIndex(i) > endeZeile Then
                RichTextBox1.SelectionLength = i - m_sel_start
                Exit For
            End If
        Next
        ' If no later line exists, the For loop finishes with i one past Len, so this assignment
        ' also covers deleting through the end of the text.
        RichTextBox1.SelectionLength = i - m_sel_start
        Ausschneiden()

        ' If the length did not change, nothing was removed, and the user's original selection is
        ' restored.
        If Len(RichTextBox1.Text) = endeallesZ Then
            RichTextBox1.SelectionStart = anfang
            RichTextBox1.SelectionLength = m_sel_length
        End If
    End Sub

    ''' <summary>
    ''' Capitalises the first letter after . : ! ? or a line feed and lowercases every other letter,
    ''' inside the selection or, after confirmation, in the whole text. Working on the selected RTF
    ''' in Form3.editField keeps the formatting.
    ''' </summary>
    Private Sub DenErstenBuchstabenEinesSatzesGroßschreibenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DenErstenBuchstabenEinesSatzesGroßschreibenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        If RichTextBox1.SelectionLength = 0 Then
            If Form3.lang.Text = "1" Then
                If MsgBox("Do you want to apply this change to the complete text?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Upper and Lower Case") = MsgBoxResult.No Then
                    Exit Sub
                End If
            Else
                If MsgBox("Möchten Sie diese Änderung auf den gesamten Text anwenden?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Groß- und Kleinschreibung") = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            RichTextBox1.SelectAll()
        End If
        Me.Cursor = Cursors.WaitCursor
        ' The flag starts at 1, so the first letter is treated as the start of a sentence.
        ' Example: "hi. there" becomes "Hi. There".
        Dim satzzeichen As Integer = 1
        Dim sstart, slen As Integer
        sstart = RichTextBox1.SelectionStart
        slen = RichTextBox1.SelectionLength
        Form3.editField.Clear()
        Form3.editField.Rtf = RichTextBox1.SelectedRtf
        For i = 0 To Len(Form3.editField.Text) - 1
            Form3.editField.SelectionStart = i
            Form3.editField.SelectionLength = 1
            If Form3.editField.SelectedText = "." Then
                satzzeichen = 1
            ElseIf Form3.editField.SelectedText = ":" Then
                satzzeichen = 1
            ElseIf Form3.editField.SelectedText = "!" Then
                satzzeichen = 1
            ElseIf Form3.editField.SelectedText = "?" Then
                satzzeichen = 1
            ElseIf Form3.editField.SelectedText = vbLf Then
                satzzeichen = 1
            Else
                ' Spaces, CR and LF leave the flag as it is, so the next letter after them is
                ' still capitalised.
                If Asc(Form3.editField.SelectedText) = 10 Or _
                    Asc(Form3.editField.SelectedText) = 13 Or _
                    Asc(Form3.editField.SelectedText) = 32 Then

                ElseIf satzzeichen = 1 Then
                    Form3.editField.SelectedText = Form3.editField.SelectedText.ToUpper
                    satzzeichen = 0
                Else
                    Form3.editField.SelectedText = Form3.editField.SelectedText.ToLower
                End If
            End If
10:
        Next
        Form3.editField.SelectAll()
        RichTextBox1.SelectedRtf = Form3.editField.Rtf
        ' Checks the last character of the reinserted range; unless it is a line feed, the
        ' character right after the range is deleted.
        RichTextBox1.SelectionStart = sstart + slen - 1
        RichTextBox1.SelectionLength = 1
        If Asc(RichTextBox1.SelectedText) = 10 Then
        Else
            RichTextBox1.SelectionStart = sstart + slen
            RichTextBox1.SelectionLength = 1
            RichTextBox1.SelectedText = ""
        End If
        ' Restores the original selection so that the user sees the same range afterwards.
        RichTextBox1.SelectionStart = sstart
        RichTextBox1.SelectionLength = slen
        Form3.editField.Clear()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub u8Label_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles u8Label.MouseDown
        On Error Resume Next
        u8Label.Visible = False
    End Sub

    ''' <summary>
    ''' Justifies every paragraph the selection touches, widening the selection from the line feed
    ''' before it to the line feed after it.
    ''' </summary>
    Public Sub setJustified()
        On Error Resume Next
        Dim sstart, slen As Integer
        sstart = RichTextBox1.SelectionStart
        slen = RichTextBox1.SelectionLength
        Dim suchbegin, suchende As Integer
        suchbegin = 0
        suchende = 0
        ' InStrRev returns a 1-based position, which as a 0-based index points just past the line
        ' feed. Example: in "ab" & vbLf & "cd" with the caret at 4, it returns 3, which is "c". A
        ' start of 0 is not valid for InStrRev; the error is skipped and the selection starts at
        ' 0.
        suchbegin = InStrRev(RichTextBox1.Text, vbLf, RichTextBox1.SelectionStart)
        If suchbegin > 0 Then
            RichTextBox1.SelectionStart = suchbegin
        Else
            RichTextBox1.SelectionStart = 0
        End If
10:
        suchende = 0
        ' The 1-based start sstart+slen begins the search at the last selected character. The
        ' length includes the line feed that is found, or runs to the end of the text when none is
        ' found.
        suchende = InStr(sstart + slen, RichTextBox1.Text, vbLf)
        If suchende > 0 Then
            RichTextBox1.SelectionLength = suchende - RichTextBox1.SelectionStart
        Else
            RichTextBox1.SelectionLength = Len(RichTextBox1.Text) - RichTextBox1.SelectionStart
        End If
20:
        Form3.editField.Clear()
        Form3.editField.Rtf = RichTextBox1.SelectedRtf
        Form3.editField.SelectAll()
        ' HorizontalAlignment has no justify value, so the text is centred to produce \qc and that
        ' control word is then rewritten to \qj, which is RTF justification.
        Form3.editField.SelectionAlignment = HorizontalAlignment.Center
        Form3.editField.Rtf = Form3.editField.Rtf.Replace("\qc", "\qj")
        RichTextBox1.SelectedRtf = Form3.editField.Rtf
        Form3.editField.Clear()
        RichTextBox1.SelectionStart = sstart
        RichTextBox1.SelectionLength = slen
    End Sub

    ''' <summary>
    ''' Justifies the text, then marks the document as changed and as rich text before refreshing
    ''' the status bar.
    ''' </summary>
    Private Sub BlocksatzToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BlocksatzToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        setJustified()
        changed = 1
        isRichtext = 1
        updateStatus()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ToolStripButton15_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton15.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        tsb15_md()
    End Sub

    ''' <summary>
    ''' Toggles the layout menu. When opening it, the menu is placed below ToolStripButton15 by
    ''' adding up the widths and margins of the toolbar items to its left.
    ''' </summary>
    Public Sub tsb15_md()
        On Error Resume Next
        If GanzerBildschirmToolStripMenuItem.Checked = True Then
            Exit Sub
        End If
        If ViewMenu.Visible = True Then
            ViewMenu.Visible = False
            RichTextBox1.Focus()
        Else
            checkHideMenu()
            ' Syntax highlighting is switched off for rich-text documents.
            If isRichtext = 1 Then SyntaxHervorhebungToolStripButton.Enabled = False
            ViewMenu.Left = Panel3.Left + ToolStrip1.Padding.Left + ToolStripButton1.Width + ToolStripButton2.Width + ToolStripButton20.Width + ToolStripButton3.Width + ToolStripButton4.Width + ToolStripButton4.Margin.Left + ToolStripButton1.Margin.Left + ToolStripButton2.Margin.Left + ToolStripButton15.Margin.Left + ToolStripSeparator1.Width + ToolStripSeparator2.Width + ToolStripButton2.Margin.Right + ToolStripButton4.Margin.Right + ToolStripButton20.Margin.Right
            If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 Then
                ' The vertical offset depends on whether the main menu is always shown and is
                ' scaled from Form3.dpiMeasure; Fix truncates the result to whole pixels.
                ViewMenu.Top = MenuStrip1.Height + Nav.Height - Fix(Form3.dpiMeasure.Height / 50)
            Else
                ViewMenu.Top = Nav.Height - Fix(Form3.dpiMeasure.Height / 33)
            End If
            If GanzerBildschirmToolStripMenuItem.Checked = True Then
                ViewMenu.Top = 0
            End If
            ViewMenu.BringToFront()
            ViewMenu.Height = ToolStrip6.Height - 10
            ViewMenu.Visible = True
            ToolStrip6.Focus()
        End If
    End Sub

    Private Sub LayoutToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles LayoutToolStripMenuItem.Click
        On Error Resume Next
        tsb15_md()
    End Sub

    ''' <summary>
    ''' Keeps CheckBox1 in step with this box. notNow stops the other box's handler from echoing the
    ''' change back, so it must be reset to 0 afterwards.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox2.CheckedChanged
        On Error Resume Next
        If notNow = 1 Then Exit Sub
        thruOnce = 0
        notNow = 1
        CheckBox1.Checked = CheckBox2.Checked
        notNow = 0
    End Sub

    ''' <summary>
    ''' Mirror of the handler above; it also resets thruOnce whenever the user changes the box.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged
        On Error Resume Next
        If notNow = 1 Then Exit Sub
        thruOnce = 0
        notNow = 1
        CheckBox2.Checked = CheckBox1.Checked
        notNow = 0
    End Sub

End Class
