' Part of the Form2 editor window that handles clipboard copy and paste, the professional editing
' toolbar's text transforms, and menu, reading-mode and close handling. The transforms copy
' RichTextBox1's text or RTF into hidden rich text boxes on Form3 (editField, insertField,
' duplikateListe), edit it there, and write the result back into RichTextBox1 with the caret at
' the start. Settings persist through GetSetting and SaveSetting under "Operation Center x64
' Platform". Each Private Sub begins with On Error Resume Next, so a failing step is skipped and
' the next line still runs. Texts are English when Form3.lang.Text is "1" and German otherwise.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public so code outside this form can set wordCountCancel; this method only ever sets it to
    ''' 1.
    ''' </summary>
    Public Sub setWordCountCancel()
        wordCountCancel = 1
    End Sub

	''' <summary>
	''' Copies plain text only, so formatting is not copied. The length check avoids
	''' Clipboard.SetText, which throws on an empty string.
	''' </summary>
	Private Sub KopierenToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles KopierenToolStripMenuItem2.Click
		On Error Resume Next
		checkHideMenu()
		If RichTextBox1.SelectionLength > 0 Then Clipboard.SetText(RichTextBox1.SelectedText)
	End Sub

	''' <summary>
	''' Refused in view-only mode. Clipboard text that starts with "{\rtf" (compared in lower case)
	''' is RTF markup that arrived as plain text. It is loaded into the hidden insertField so that
	''' only its readable text is inserted, not the markup itself.
	''' </summary>
	Private Sub EinfügenToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles EinfügenToolStripMenuItem3.Click
		On Error Resume Next
		If isViewOnly = 1 Then Exit Sub
		Cursor = Cursors.WaitCursor
		checkHideMenu()
		Form3.insertField.Clear()
		If LCase(Strings.Left(Clipboard.GetText, 5)) = "{\rtf" Then
			Form3.insertField.Rtf = Clipboard.GetText
			RichTextBox1.SelectedText = Form3.insertField.Text
		Else
			RichTextBox1.SelectedText = Clipboard.GetText
		End If
		Cursor = Cursors.Arrow
	End Sub

	Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs)
		On Error Resume Next
	End Sub

	''' <summary>
	''' This handler and the three that follow forward toolbar clicks to the matching menu handlers,
	''' passing Me as sender.
	''' </summary>
	Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
		On Error Resume Next
		SortierenToolStripMenuItem_Click(Me, e)
	End Sub

	Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
		On Error Resume Next
		InKleinbuchstabenUmwandelnToolStripMenuItem_Click(Me, e)
	End Sub

	Private Sub ToolStripButton8_Click(sender As Object, e As EventArgs) Handles ToolStripButton8.Click
		On Error Resume Next
		InGroßbuchstabenUmwandelnToolStripMenuItem_Click(Me, e)
	End Sub

	Private Sub ToolStripButton6_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
		On Error Resume Next
		DenErstenBuchstabenGroßschreibenToolStripMenuItem_Click(Me, e)
	End Sub

	''' <summary>
	''' Opens Form12 to prepend text to lines. Button2 is renamed only for English, so the German
	''' button keeps its designer text. Timer1 is switched off and on to restart its interval before
	''' the modal show. ToolStripButton16 opens the same dialog and differs only in the title.
	''' </summary>
	Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles ToolStripButton9.Click
		On Error Resume Next
		If Form3.lang.Text = "1" Then
            Form12.Text = "Add Text at the Beginning of Every Line"
            Form12.Button2.Text = "Cancel"
        Else
            Form12.Text = "Text am Anfang jeder Zeile einfügen"
        End If
        Form12.TextBox1.Text = ""
        Form12.Timer1.Enabled = False
        Form12.Timer1.Enabled = True
        Form12.ShowDialog()
	End Sub

	''' <summary>
	''' Toggles the professional toolbar and stores the state as Editor_Prof 0 or 1. GetSetting
	''' returns a string, which VB converts for the comparison with 1. Resizing runs after the
	''' visibility change so the layout takes the bar's new height into account.
	''' </summary>
	Private Sub ToolStripButton11_Click(sender As Object, e As EventArgs) Handles ToolStripButton11.Click
		On Error Resume Next
		If isViewOnly = 1 Then Exit Sub
		ViewMenu.Visible = False
		If GetSetting("Operation Center x64 Platform", "Settings", "Editor_Prof", 0) = 1 Then
			SaveSetting("Operation Center x64 Platform", "Settings", "Editor_Prof", 0)
			ToolStripButton11.Checked = False
			professionalBar.Visible = False
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Editor_Prof", 1)
            ToolStripButton11.Checked = True
            professionalBar.Visible = True
        End If
        Resizing()
		' When the stored Boot setting equals the fixed value and the bar has just been turned on,
		' a notice is shown, but the bar stays visible.
		If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400800000000105a_00000000cccdc813000000550007800" Then
			If ToolStripButton11.Checked Then
                If Form3.lang.Text = "1" Then
                    MsgBox("This function is not available in the SE version.", MsgBoxStyle.Information, "Professional Editing")
                Else
                    MsgBox("Diese Funktion ist in der SE-Version nicht verfügbar.", MsgBoxStyle.Information, "Professionelle Bearbeitung")
                End If
            End If
		End If
		RichTextBox1.Focus()
	End Sub

	Private Sub ToolStripButton13_Click(sender As Object, e As EventArgs) Handles ToolStripButton13.Click
		On Error Resume Next
		AllesmarkierenToolStripMenuItem_Click(Me, e)
	End Sub

	''' <summary>
	''' Joins lines by deleting line feeds from the selection, or from the whole document when
	''' nothing is selected. InStr is 1-based and SelectionStart is 0-based, hence foundPos - 1. For
	''' "a\nb", InStr gives 2, index 1 is deleted, and "ab" remains.
	''' </summary>
	Private Sub ToolStripButton14_Click(sender As Object, e As EventArgs) Handles ToolStripButton14.Click
		On Error Resume Next
		Cursor = Cursors.WaitCursor
		If RichTextBox1.SelectionLength = 0 Then RichTextBox1.SelectAll()
        Form3.editField.Clear()
        Form3.editField.Rtf = RichTextBox1.SelectedRtf
        Dim nextStart As Integer = 1
' After each deletion the text is shorter, so the search repeats from the same nextStart. Only a
' protected hit moves nextStart past it; otherwise the loop would find that same line feed again.
Lbl10:  Dim foundPos As Object = InStr(nextStart, Form3.editField.Text, vbLf, CompareMethod.Text)
		If foundPos > 0 Then
            If Form3.editField.SelectionProtected Then
                nextStart = foundPos + 1
            Else
                Form3.editField.SelectionStart = foundPos - 1
                Form3.editField.SelectionLength = 1
                Form3.editField.SelectedText = ""
            End If
			GoTo Lbl10
		End If
        ' Replaces only the selection, which is the whole document when SelectAll ran above, and
        ' then collapses the caret to the start.
        RichTextBox1.SelectedRtf = Form3.editField.Rtf
        RichTextBox1.SelectionStart = 0
        RichTextBox1.SelectionLength = 0
        Cursor = Cursors.Arrow
	End Sub

	''' <summary>
	''' Works on the whole document's RTF, not the selection, and writes back through SelectAll so
	''' that RichTextBox1 keeps its undo path.
	''' </summary>
	Private Sub ToolStripButton18_Click(sender As Object, e As EventArgs) Handles ToolStripButton18.Click
		On Error Resume Next
        Form3.editField.Clear()
        Form3.editField.Rtf = RichTextBox1.Rtf
		Dim nextStart As Integer = 1
		While True
			' foundPos is 1-based and is used directly as a 0-based start, so the second blank of
			' the pair is deleted. For "a  b", InStr gives 2 and index 2 is removed. Repeating
			' this shrinks any unprotected run of blanks to one.
			Dim foundPos As Object = InStr(nextStart, Form3.editField.Text, "  ", CompareMethod.Text) 'Lookup repeating blancs
			If foundPos > 0 Then
                Form3.editField.SelectionStart = foundPos
                Form3.editField.SelectionLength = 1
                If Form3.editField.SelectionProtected Then
                    nextStart = foundPos + 1
                Else
                    Form3.editField.SelectedText = ""
                End If
            Else
                Exit While
            End If
        End While
        RichTextBox1.SelectAll()
        RichTextBox1.SelectedRtf = Form3.editField.Rtf
        RichTextBox1.SelectionStart = 0
        RichTextBox1.SelectionLength = 0
	End Sub

	''' <summary>
	''' Tidies line breaks in the whole document: it trims leading and trailing line feeds, then
	''' collapses runs of line feeds. Protected characters stop the trimming loops at that point.
	''' </summary>
	Private Sub ToolStripButton17_Click(sender As Object, e As EventArgs) Handles ToolStripButton17.Click
		On Error Resume Next
		Cursor = Cursors.WaitCursor
        Form3.editField.Clear()
        Form3.editField.Rtf = RichTextBox1.Rtf
		'Remove prepending linebreaks
LblL3:  If Strings.Left(Form3.editField.Text, 1) = vbLf Then
            Form3.editField.SelectionStart = 0
            Form3.editField.SelectionLength = 1
            ' A selection that does not take the line feed (Mono after an earlier delete) ends
            ' the loop, as the delete would change nothing.
            If Not Form3.editField.SelectionProtected And Form3.editField.SelectedText = vbLf Then
                Form3.editField.SelectedText = ""
                GoTo LblL3
            End If
        End If
		'Remove appending linebreaks
LblL5:  If Strings.Right(Form3.editField.Text, 1) = vbLf Then
            ' Len - 1 is the 0-based index of the last character.
            Form3.editField.SelectionStart = Len(Form3.editField.Text) - 1
            Form3.editField.SelectionLength = 1
            If Not Form3.editField.SelectionProtected And Form3.editField.SelectedText = vbLf Then
                Form3.editField.SelectedText = ""
                GoTo LblL5
            End If
        End If
		'Two or more line breaks to 1 line break
        Dim oldLength, foundPos
        Dim nextStart As Integer = 1
' Example: "a\n\n\nb" (length 5). The hit at 2 selects indices 1 to 2, which become one "\n",
' giving "a\n\nb" (length 4, stored in oldLength). The next pass gives "a\nb" (length 3). The
' search then finds nothing and the loop ends.
LblL10: foundPos = InStr(nextStart, Form3.editField.Text, Chr(10) & Chr(10), CompareMethod.Text)
		If foundPos > 0 Then
            Form3.editField.SelectionStart = foundPos - 1
            Form3.editField.SelectionLength = 2
            If Form3.editField.SelectionProtected Then
                nextStart = foundPos + 1
            Else
                Form3.editField.SelectedText = Chr(10)
                ' A replacement that succeeds always shortens the text by one. An unchanged length
                ' therefore means the edit was blocked, so the user is told and whatever was
                ' already done is written back. oldLength starts empty, so the first replacement
                ' never takes this branch.
                If oldLength = Len(Form3.editField.Text) Then
                    If Form3.lang.Text = "1" Then
                        MsgBox("The process could not be completed because parts of the document are protected from changes.", MsgBoxStyle.Critical, Text)
                    Else
                        MsgBox("Der Vorgang konnte nicht abgeschlossen werden, weil Teile des Dokuments vor Änderungen geschützt sind.", MsgBoxStyle.Critical, Text)
                    End If
                    GoTo Lbl21
                End If
                oldLength = Len(Form3.editField.Text)
            End If
            GoTo LblL10
        End If
' Reached normally or from the protection abort. Either way the edited copy replaces the whole
' document.
Lbl21:  RichTextBox1.SelectAll()
        RichTextBox1.SelectedRtf = Form3.editField.Rtf
        RichTextBox1.SelectionStart = 0
        RichTextBox1.SelectionLength = 0
        Cursor = Cursors.Arrow
	End Sub

	Private Sub ToolStripButton16_Click(sender As Object, e As EventArgs) Handles ToolStripButton16.Click
		On Error Resume Next
		If Form3.lang.Text = "1" Then
            Form12.Text = "Replace Line Breaks with Text"
            Form12.Button2.Text = "Cancel"
        Else
            Form12.Text = "Zeilenumbrüche durch Text ersetzen"
        End If
        Form12.TextBox1.Text = ""
        Form12.Timer1.Enabled = False
        Form12.Timer1.Enabled = True
        Form12.ShowDialog()
	End Sub

	''' <summary>
	''' TextBox1 and TextBox2 mirror each other. Any edit in either box resets thruOnce to 0, and
	''' text in TextBox2 also hides the confirm control.
	''' </summary>
	Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
		On Error Resume Next
		TextBox1.Text = TextBox2.Text
        If Len(TextBox2.Text) > 0 Then confirm.Visible = False
		thruOnce = 0
	End Sub

	Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
		On Error Resume Next
		TextBox2.Text = TextBox1.Text
		thruOnce = 0
	End Sub

	''' <summary>
	''' Removes duplicate lines from the selection, or from the whole document after confirmation.
	''' Each of the three prompts warns about a different case: no selection, formatting that will
	''' be lost, or both. Cancel leaves the document untouched.
	''' </summary>
	Private Sub ToolStripButton12_Click(sender As Object, e As EventArgs) Handles ToolStripButton12.Click
		On Error Resume Next
		If RichTextBox1.SelectionLength = 0 And isRichtext = 1 Then
            Dim quest
            If Form3.lang.Text = "1" Then
                quest = MsgBox("You have not marked a section of text. If you continue the function will be applied to the entire document. Portions of this document contain formatting. All formatting and embedded objects, like images, inside the selected section will be lost.", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Remove Duplicates")
            Else
                quest = MsgBox("Sie haben keinen Textabschnitt markiert. Wenn Sie fortfahren, wird die Funktion auf das gesamte Dokument angewendet. Teile dieses Dokuments enthalten Formatierungen. Sämtliche Formatierungen und eingebettete Objekte, wie Bilder, innerhalb des ausgewählten Abschnitts gehen verloren.", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Duplikate entfernen")
            End If
            If quest = MsgBoxResult.Ok Then
            Else
                Exit Sub
            End If
        ElseIf RichTextBox1.SelectionLength = 0 Then
            Dim quest
            If Form3.lang.Text = "1" Then
                quest = MsgBox("You have not marked a section of text. If you continue the function will be applied to the entire document.", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Remove Duplicates")
            Else
                quest = MsgBox("Sie haben keinen Textabschnitt markiert. Wenn Sie fortfahren, wird die Funktion auf das gesamte Dokument angewendet.", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Duplikate entfernen")
            End If
            If quest = MsgBoxResult.Ok Then
            Else
                Exit Sub
            End If
        ElseIf isRichtext = 1 Then
            Dim quest
            If Form3.lang.Text = "1" Then
                quest = MsgBox("Portions of this document contain formatting. All formatting and embedded objects, like images, inside the selected section will be lost.", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Remove Duplicates")
            Else
                quest = MsgBox("Teile dieses Dokuments enthalten Formatierungen. Sämtliche Formatierungen und eingebettete Objekte, wie Bilder, innerhalb des ausgewählten Abschnitts gehen verloren.", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Duplikate entfernen")
            End If
            If quest = MsgBoxResult.Ok Then
            Else
                Exit Sub
            End If
        End If
Lbl10:  Cursor = Cursors.WaitCursor
        Dim tempDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"
        ' From here the selection is always non-empty unless the document itself is empty.
        If RichTextBox1.SelectionLength = 0 Then RichTextBox1.SelectAll()
        ' Err is cleared first so that the check below reports only a failure to write the
        ' temporary file. Otherwise Resume Next would carry on and read a stale or missing file.
        Err.Clear()
        FileOpen(1, tempDir & "~professionalediting.tmp", OpenMode.Output)
        ' PrintLine adds a line ending, so the last line of the selection is read back like the
        ' others.
        PrintLine(1, RichTextBox1.SelectedText)
        FileClose(1)
        If Err.Number <> 0 Then
            Cursor = Cursors.Arrow
            Exit Sub
        End If
        Form3.duplikateListe.Items.Clear()
        Dim lastEntry As String = ""
        Dim thisEntry As String
        FileOpen(1, tempDir & "~professionalediting.tmp", OpenMode.Input)
		Do While Not EOF(1)
			' thisEntry holds the previous line, so a line equal to the one before it is skipped
			' at once. Because lastEntry starts as "", an empty first line is also skipped.
			thisEntry = lastEntry
			lastEntry = LineInput(1)
			If thisEntry = lastEntry Then
				Continue Do
			End If
            Form3.duplikateListe.Items.Add(lastEntry)
        Loop
		FileClose(1)
		My.Computer.FileSystem.DeleteFile(tempDir & "~professionalediting.tmp")
' Whenever two items match, index x is removed and the scan restarts from the beginning. The
' restart is needed because RemoveAt shifts the indices the For bounds were built on. The last
' occurrence survives: [a, b, a] loses index 0 and becomes [b, a].
Lbl19:  For x As Integer = 0 To Form3.duplikateListe.Items.Count - 1
			For y As Integer = 0 To Form3.duplikateListe.Items.Count - 1
				If x = y Then
					Continue For
				End If
                If Form3.duplikateListe.Items(x).ToString = Form3.duplikateListe.Items(y).ToString Then
                    Form3.duplikateListe.Items.RemoveAt(x)
                    GoTo Lbl19
                End If
            Next
        Next
        ' Rebuilds the text with vbNewLine after every item, including the last, and inserts it as
        ' plain text, so formatting in the selection is lost as the prompts warned.
        lastEntry = ""
        For y As Integer = 0 To Form3.duplikateListe.Items.Count - 1
            lastEntry = lastEntry & Form3.duplikateListe.Items(y).ToString & vbNewLine
        Next
        RichTextBox1.SelectedText = lastEntry
		RichTextBox1.SelectionStart = 0
		RichTextBox1.SelectionLength = 0
        Cursor = Cursors.Arrow
	End Sub

	''' <summary>
	''' These DropDownOpening handlers, and the Bearbeiten click handler further down, call
	''' hideMenus before a top-level menu opens.
	''' </summary>
	Private Sub DateiToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles DateiToolStripMenuItem.DropDownOpening
		On Error Resume Next
		hideMenus()
	End Sub

	Private Sub SuchenToolStripMenuItem1_DropDownOpening(sender As Object, e As EventArgs) Handles SuchenToolStripMenuItem1.DropDownOpening
		On Error Resume Next
		hideMenus()
	End Sub

	Private Sub ExtrasToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles ExtrasToolStripMenuItem.DropDownOpening
		On Error Resume Next
		hideMenus()
	End Sub

	Private Sub FormatToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles FormatToolStripMenuItem.DropDownOpening
		On Error Resume Next
		hideMenus()
	End Sub

	Private Sub ToolStripMenuItem2_DropDownOpening(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.DropDownOpening
		On Error Resume Next
		hideMenus()
	End Sub

	''' <summary>
	''' Toggles the eye-friendly palette. The setting is deleted when turning off and stored as 1
	''' when turning on, and loadDesignDone is cleared only on the off path. showMenuBar reads
	''' Form3.backCol3 after loadDesign has run, so it gets whatever colour that call left there.
	''' </summary>
	Private Sub AugenschonendeFarbpaletteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AugenschonendeFarbpaletteToolStripMenuItem.Click
		On Error Resume Next
		checkHideMenu()
		If AugenschonendeFarbpaletteToolStripMenuItem.Checked Then
            AugenschonendeFarbpaletteToolStripMenuItem.Checked = False
            DeleteSetting("Operation Center x64 Platform", "Settings", "Editor_Augenschonend")
            loadDesignDone = 0
        Else
            AugenschonendeFarbpaletteToolStripMenuItem.Checked = True
            SaveSetting("Operation Center x64 Platform", "Settings", "Editor_Augenschonend", 1)
        End If
        loadDesign()
        showMenuBar.BackColor = Form3.backCol3.BackColor
	End Sub

	''' <summary>
	''' Reading mode takes the editor's background colour. Form13 opens fully transparent, and its
	''' Timer1 is restarted just before the modal show.
	''' </summary>
	Private Sub LesemodusToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LesemodusToolStripMenuItem.Click
		On Error Resume Next
		checkHideMenu()
        Form13.BackColor = RichTextBox1.BackColor
		Form13.Opacity = 0
		Form13.Timer1.Enabled = False
		Form13.Timer1.Enabled = True
		Form13.ShowDialog()
	End Sub

	''' <summary>
	''' Single-shot timer: it disables itself first, so syntaxHervorhebung runs once each time
	''' Timer6 is enabled. The AppStarting cursor is shown while it runs.
	''' </summary>
	Private Sub Timer6_Tick(sender As Object, e As EventArgs) Handles Timer6.Tick
		On Error Resume Next
		Timer6.Enabled = False
		Cursor = Cursors.AppStarting
		syntaxHervorhebung()
		Cursor = Cursors.Arrow
	End Sub

	''' <summary>
	''' Each click undoes one layer, in this order: the menu strip (unless it is set to show
	''' always), the view menu, the u8 label, full screen. Only when none of these applies does the
	''' form close.
	''' </summary>
	Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
		On Error Resume Next
		If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 0 And MenuStrip0.Visible = True Then
			' Fix truncates, so for example a toolstripLeft width of 25 gives 37.5 and then 37.
			Panel3.Left = CInt(Fix(Form3.toolstripLeft.Width * 1.5))
			MenuStrip0.Visible = False
        ElseIf ViewMenu.Visible = True Then
            ViewMenu.Visible = False
        ElseIf u8Label.Visible = True Then ' role out u8 codation label
            u8Label.Visible = False
            Resizing()
        ElseIf GanzerBildschirmToolStripMenuItem.Checked Then
            GanzerBildschirmToolStripMenuItem_Click(Me, e)
        Else
            ' Waits one Timer7 interval before closing. DoEvents keeps messages flowing so that
            ' Timer7_Tick can run and disable the timer, which ends the loop.
            Timer7.Enabled = True
Lbl1:
            Application.DoEvents()
            If Timer7.Enabled Then
                GoTo Lbl1
            End If
            Close()
        End If
	End Sub

	''' <summary>
	''' Ends the wait loop in Button10_Click by turning itself off.
	''' </summary>
	Private Sub Timer7_Tick(sender As Object, e As EventArgs) Handles Timer7.Tick
		On Error Resume Next
		Timer7.Enabled = False
	End Sub

	''' <summary>
	''' Only the left button toggles the professional toolbar; other buttons are ignored.
	''' </summary>
	Private Sub PictureBox9_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox9.MouseDown
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			ToolStripButton11_Click(Me, e)
		End If
	End Sub

	''' <summary>
	''' Both repeat entries call Wiederholen, but only this one runs checkHideMenu first.
	''' </summary>
	Private Sub WiederholenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WiederholenToolStripMenuItem.Click
		On Error Resume Next
		checkHideMenu()
		Wiederholen()
	End Sub

	Private Sub WiederholenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles WiederholenToolStripMenuItem1.Click
		On Error Resume Next
		Wiederholen()
	End Sub

	''' <summary>
	''' Shell returns as soon as the helper program has started, so the wait cursor covers only the
	''' launch of the helper with the /symbole argument.
	''' </summary>
	Private Sub SymboleUndEmojisToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SymboleUndEmojisToolStripMenuItem.Click
		On Error Resume Next
		Cursor = Cursors.WaitCursor
		checkHideMenu()
		Call Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /symbole", AppWinStyle.NormalFocus)
		Cursor = Cursors.Arrow
		On Error Resume Next
	End Sub

	Private Sub ErsetzenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ErsetzenToolStripMenuItem.Click
		On Error Resume Next
		Ersetzen()
	End Sub

	Private Sub GeheZuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GeheZuToolStripMenuItem.Click
		On Error Resume Next
		GeheZu()
	End Sub

	Private Sub BearbeitenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BearbeitenToolStripMenuItem.Click
		On Error Resume Next
		hideMenus()
	End Sub

	Private Sub AnsichtToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles AnsichtToolStripMenuItem.DropDownOpening
		On Error Resume Next
		hideMenus()
	End Sub

	Private Sub StatusanzeigeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StatusanzeigeToolStripMenuItem.Click
		On Error Resume Next
		StatusanzeigeToolStripButton_Click(Me, e)
	End Sub

	Private Sub ProfessionelleBearbeitungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProfessionelleBearbeitungToolStripMenuItem.Click
		On Error Resume Next
		ToolStripButton11_Click(Me, e)
	End Sub

	''' <summary>
	''' Clears both checks and then sets them from the toolbar buttons, so the context menu always
	''' mirrors the current state.
	''' </summary>
	Private Sub ContextMenuStrip2_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip2.Opening
		On Error Resume Next
        StatusanzeigeToolStripMenuItem.Checked = False
        ProfessionelleBearbeitungToolStripMenuItem.Checked = False
        If StatusanzeigeToolStripButton.Checked Then StatusanzeigeToolStripMenuItem.Checked = True
        If ToolStripButton11.Checked Then ProfessionelleBearbeitungToolStripMenuItem.Checked = True
	End Sub

	''' <summary>
	''' On hover, the button text turns black only on Windows 11, when Form15.isOn.Text is "0", and
	''' when the stored Design is one of the four listed values. Dunkelgrau is the default when no
	''' Design is stored.
	''' </summary>
	Private Sub ToolStripButton15_MouseEnter(sender As Object, e As EventArgs) Handles ToolStripButton15.MouseEnter
		On Error Resume Next
		If InStr(" " & My.Computer.Info.OSFullName, "Windows 11") > 0 And Form15.isOn.Text = "0" Then
			If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelblau" Then ToolStripButton15.ForeColor = Color.Black
		End If
	End Sub
End Class
