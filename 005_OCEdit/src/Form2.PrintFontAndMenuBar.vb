' Handles part of the editor window's menus and toolbars: Edit and Insert menu state, Select All,
' printing, spelling and character dialogs, sorting, toolbar font sizing, and the strip that
' reveals the hidden menu bar. The handlers rely on form fields set elsewhere: pasteIn picks the
' target text box, isCSV and isRichtext pick the document mode, and moveResize with standardWidth
' and standardHeight drives window recentering. Several values are read from controls on Form3,
' namely the language flag lang, the base color backCol3, and the measuring label profBarWidth.
' Persistent flags are exchanged through GetSetting and SaveSetting under the "Operation Center
' x64 Platform" application name. Every handler runs under On Error Resume Next, so a failing
' statement is skipped instead of raising an error.
Imports System.IO.MemoryStream
Imports System.Resources
Imports vartypes = Microsoft.VisualBasic.VbVarType


Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs each time the Edit menu opens, so Undo, Redo and the protection check mark always match
    ''' RichTextBox1's current state rather than the state from the last time the menu was shown.
    ''' </summary>
    Private Sub BearbeitenToolStripMenuItem_DropDownOpening(sender As Object, e As System.EventArgs) Handles BearbeitenToolStripMenuItem.DropDownOpening
        On Error Resume Next

        If RichTextBox1.CanUndo() = True Then
            rückgängigToolStripMenuItem1.Enabled = True
        Else
            rückgängigToolStripMenuItem1.Enabled = False
        End If
        If RichTextBox1.CanRedo() = True Then
            wiederholenToolStripMenuItem.Enabled = True
        Else
            wiederholenToolStripMenuItem.Enabled = False
        End If
        If RichTextBox1.SelectionProtected() = True Then
            auswahlvorÄnderungenSchützenToolStripMenuItem.Checked = True
        Else
            auswahlvorÄnderungenSchützenToolStripMenuItem.Checked = False
        End If

    End Sub

	''' <summary>
	''' pasteIn decides which box gets Select All: values 1 to 4 go to TextBox1 to TextBox4, and any
	''' other value, including 0, falls through to RichTextBox1.
	''' </summary>
	Private Sub AllesmarkierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles allesmarkierenToolStripMenuItem.Click
		On Error Resume Next

		checkHideMenu()

		If pasteIn = 1 Then
			TextBox1.SelectAll()
		ElseIf pasteIn = 2 Then
			TextBox2.SelectAll()
		ElseIf pasteIn = 3 Then
			TextBox3.SelectAll()
		ElseIf pasteIn = 4 Then
			TextBox4.SelectAll()
		Else
			RichTextBox1.SelectAll()
		End If

	End Sub

    ''' <summary>
    ''' Prints by writing the document to a temporary file and then starting the external
    ''' OC-all-CPUs-Ext.exe with /services. A settings flag is stored first so that the helper can
    ''' read it. The wait cursor stays on until the helper has been launched or an error has been
    ''' shown.
    ''' </summary>
    Private Sub DruckenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles druckenToolStripMenuItem1.Click
		On Error Resume Next

		checkHideMenu()

        Dim tempFolder As String
        ' Both print files go into this fixed folder and are overwritten on every print. If the
        ' print file cannot be written, the user is told and the helper program is not started.
        tempFolder = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\" & "User\"

        Me.Cursor = Cursors.WaitCursor
        If isCSV = 1 Then
            ' Err is cleared before the risky call because On Error Resume Next leaves older error
            ' numbers in place, and a stale value would make the check below abort a print that
            ' actually succeeded.
            Err.Clear()
            FileOpen(1, tempFolder & "~print.txt", OpenMode.Output)
            If Err.Number <> 0 Then
                Me.Cursor = Cursors.Arrow
                MsgBox(Err.Description, MsgBoxStyle.Critical)
                Exit Sub
            End If

            Dim rCount As Integer
			' CSV mode prints the grid rather than the text box. Each row becomes its cells joined
			' with a semicolon after every cell, so a row with cells "a", "" and "b" becomes
			' "a;;b;".
			For rCount = 0 To DataGridView1.Rows.Count - 1
				Dim temp As String = ""
                Dim empty
				empty = 1
				Dim cCount As Integer
				For cCount = 0 To DataGridView1.Columns.Count - 1
					temp = temp + DataGridView1.Rows(rCount).Cells(cCount).Value + ";"
                    ' Len of an empty or unset cell value is 0, so empty stays 1 only when every
                    ' cell in the row has no text.
                    If Len(DataGridView1.Rows(rCount).Cells(cCount).Value) > 0 Then
                        empty = 0
					End If
                Next

                ' Only the final row is dropped, and only when all of its cells are empty. An
                ' empty row anywhere else is still printed as a line of semicolons.
                If rCount = DataGridView1.Rows.Count - 1 And empty = 1 Then
                Else
                    PrintLine(1, temp)
				End If

10:
			Next
            FileClose(1)
        Else
            Err.Clear()
            If isRichtext = 1 Then
                ' The file type follows the document mode: rich text is saved as ~print.rtf with
                ' its formatting, and plain text is saved as ~print.txt.
                RichTextBox1.SaveFile(tempFolder & "~print.rtf", RichTextBoxStreamType.RichText)
            Else
                RichTextBox1.SaveFile(tempFolder & "~print.txt", RichTextBoxStreamType.PlainText)
            End If
            If Err.Number <> 0 Then
                Me.Cursor = Cursors.Arrow
                MsgBox(Err.Description, MsgBoxStyle.Critical)
                Exit Sub
            End If
        End If

        ' The parameter is written before Shell runs so that the value is in place when the helper
        ' starts. Shell is called with Wait set to False, so this form does not wait for the
        ' helper to finish.
        SaveSetting("Operation Center x64 Platform", "Temporary", "services_param", 3)
		Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe" & " /services", AppWinStyle.NormalFocus, False)
		Me.Cursor = Cursors.Arrow

	End Sub

	''' <summary>
	''' Opens the Form4 dialog only when the document can be changed: it returns silently for
	''' read-only text, for CSV mode, and for text that is empty or contains only whitespace.
	''' </summary>
	Private Sub HäufigeRechtschreibfehlerKorrigierenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles häufigeRechtschreibfehlerKorrigierenToolStripMenuItem.Click
		On Error Resume Next

		If RichTextBox1.ReadOnly Then
			Exit Sub
		End If

        If isCSV = 1 Then
			Exit Sub
		End If
        If Trim(RichTextBox1.Text) = "" Then
			Exit Sub
		End If
        checkHideMenu()

		Form4.initForm()
		' Form4's timer is enabled before ShowDialog, because ShowDialog blocks this handler until
		' the dialog closes.
		Form4.Timer1.Enabled = True
		Form4.ShowDialog()

	End Sub

	Private Sub ZeichenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles zeichenToolStripMenuItem.Click
		On Error Resume Next

		checkHideMenu()

		Form6.initForm()
		Form6.ShowDialog()

	End Sub

	''' <summary>
	''' Polls two conditions on each tick. First, a shared Quit_all setting of 1 stops the timer and
	''' closes the form. Second, when moveResize is nonzero, a window moved far off the left edge is
	''' recentered.
	''' </summary>
	Private Sub Timer4_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer4.Tick

		On Error Resume Next

		If GetSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 0) = 1 Then
			Timer4.Enabled = False
			Me.Close()
		End If

		If moveResize = 0 Then
			Exit Sub
		End If

		Dim retMove As Integer = 0
		' A Left below -200 counts as lost off-screen, and only the left edge is checked. The
		' window is then reset to its standard size and centered in the working area. For example,
		' a working area at 0 with width 1920 and a standardWidth of 800 gives Left = 0 + 960 -
		' 400 = 560.
		If Me.Left < -200 Then
			retMove = 1
		End If

		If retMove = 1 Then
			Dim tempStandardWidth, tempStandardHeight
			tempStandardWidth = standardWidth
			tempStandardHeight = standardHeight
			Me.Left = My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width / 2 - tempStandardWidth / 2
			Me.Width = CInt(tempStandardWidth)
			Me.Top = My.Computer.Screen.WorkingArea.Top + My.Computer.Screen.WorkingArea.Height / 2 - tempStandardHeight / 2
			Me.Height = CInt(tempStandardHeight)
		End If

	End Sub

    ''' <summary>
    ''' Applies a font size to the toolbar items using two derived values. f is clamped to the range
    ''' 9 to 11, and fData is capped at 9 with no lower bound. For example, an input of 12 gives f =
    ''' 11 and fData = 9, while an input of 8 gives f = 9 and fData = 8.
    ''' </summary>
    Sub setFontArt(ByVal f)
        On Error Resume Next

        Dim dummy
        dummy = f
        Dim fData
        fData = f
        If f < 9 Then
            f = 9
        End If
        If f > 11 Then
            f = 11
        End If

        If fData > 9 Then
            fData = 9
        End If

        statusLabel.Font = New Font(statusLabel.Font.Name, fData)
        ToolStripLabel2.Font = New Font(ToolStripLabel2.Font.Name, f)
        ToolStripLabel3.Font = New Font(ToolStripLabel3.Font.Name, f)

        ToolStripButton2.Font = New Font(ToolStripButton2.Font.Name, fData)
        ToolStripButton5.Font = New Font(ToolStripButton5.Font.Name, fData)

        ToolStripButton5.Font = New Font(ToolStripButton5.Font.Name, f)
        ToolStripButton6.Font = New Font(ToolStripButton6.Font.Name, f)
        ToolStripButton7.Font = New Font(ToolStripButton7.Font.Name, f)
        ToolStripButton8.Font = New Font(ToolStripButton8.Font.Name, f)
        ToolStripButton9.Font = New Font(ToolStripButton9.Font.Name, f)
        ToolStripButton11.Font = New Font(ToolStripButton11.Font.Name, f)
        ToolStripButton12.Font = New Font(ToolStripButton12.Font.Name, f)
        ToolStripButton13.Font = New Font(ToolStripButton13.Font.Name, f)
        ToolStripButton14.Font = New Font(ToolStripButton14.Font.Name, f)
        ToolStripButton16.Font = New Font(ToolStripButton16.Font.Name, f)
        ToolStripButton17.Font = New Font(ToolStripButton17.Font.Name, f)
        ToolStripButton18.Font = New Font(ToolStripButton18.Font.Name, f)
        ToolStripButton19.Font = New Font(ToolStripButton19.Font.Name, f)
        ToolStripButton21.Font = New Font(ToolStripButton21.Font.Name, f)
        ToolStripButton22.Font = New Font(ToolStripButton22.Font.Name, f)

        ' profBarWidth on Form3 serves as a measuring control: it receives the toolbar font and
        ' the button text for the current language, and its Width is read below.
        Form3.profBarWidth.Font = New Font(ToolStripButton18.Font.Name, f)
        If Form3.lang.Text = "1" Then
            Form3.profBarWidth.Text = ToolStripButton9.Text
        Else
            Form3.profBarWidth.Text = ToolStripButton18.Text
        End If

        ' The bar gets 21% more room than the measured width, truncated to a whole number, so a
        ' measured width of 100 gives 121.
        professionalBar.Width = CInt(Fix(Form3.profBarWidth.Width * 1.21))


        SeitenbreiteBegrenzenToolStripMenuItem.Font = New Font(SeitenbreiteBegrenzenToolStripMenuItem.Font.Name, f)
        statusanzeigeToolStripButton.Font = New Font(statusanzeigeToolStripButton.Font.Name, f)
        SyntaxHervorhebungToolStripButton.Font = New Font(SyntaxHervorhebungToolStripButton.Font.Name, f)


        statusLabel.Font = New Font(statusLabel.Font.Name, fData)
        ToolStripButton15.Font = New Font(ToolStripButton15.Font.Name, fData)

        LinkLabel1.Font = New Font(LinkLabel1.Font.Name, fData)

        ' At size 9, LinkLabel1 is centered vertically on TextBox2. With TextBox2.Top = 10, a
        ' height of 24 and a label height of 16, this gives 10 + 12 - 8 = 14. When
        ' dpiMeasure.Height is 100, the label moves up a further 2, giving 12. The confirm control
        ' is then aligned to the same Top.
        If fData = 9 Then
            LinkLabel1.Top = CInt(TextBox2.Top + Fix(TextBox2.Height / 2) - Fix(LinkLabel1.Height / 2))
            If Form3.dpiMeasure.Height = 100 Then LinkLabel1.Top = CInt(LinkLabel1.Top - Fix(Form3.dpiMeasure.Height / 50))
            confirm.Top = LinkLabel1.Top
        End If

    End Sub

	''' <summary>
	''' A left click shows MenuStrip0 only if it is hidden, calling hideMenus first. It then gives
	''' the strip its pressed color. Other mouse buttons and clicks while the menu is already
	''' visible change nothing.
	''' </summary>
	Private Sub showMenuBar_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles showMenuBar.MouseDown

		On Error Resume Next

		If e.Button = Windows.Forms.MouseButtons.Left Then
			If MenuStrip0.Visible = True Then
				Exit Sub
			End If
			hideMenus()
			MenuStrip0.Visible = True
            MenuStrip0.Refresh()


            ' Color choice: the eye-friendly palette darkens backCol3 to 95%. The Schwarz design
            ' uses a fixed color chosen by No_Blue_Borders, where only the values 0 to 3 set a
            ' color and any other value leaves it unchanged. Dunkelgrau and Blau brighten backCol3
            ' by 1.5, so an R of 40 becomes 60. All other designs darken backCol3 to 90%.
            If augenschonendeFarbpaletteToolStripMenuItem.Checked Then
				showMenuBar.BackColor = Color.FromArgb(CInt(Fix(Form3.backCol3.BackColor.R * 0.95)), CInt(Fix(Form3.backCol3.BackColor.G * 0.95)), CInt(Fix(Form3.backCol3.BackColor.B * 0.95)))

			Else
                If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                    If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                        If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 3 Then
                            showMenuBar.BackColor = Color.FromArgb(64, 64, 64)
                        End If

                        If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then
                            showMenuBar.BackColor = Color.FromArgb(14, 43, 14)
                        End If

                        If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
                            showMenuBar.BackColor = Color.FromArgb(43, 29, 0)
                        End If
                        If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then
                            showMenuBar.BackColor = Color.FromArgb(21, 24, 58)
                        End If
                    Else
                        showMenuBar.BackColor = Color.FromArgb(CInt(Fix(Form3.backCol3.BackColor.R * 1.5)), CInt(Fix(Form3.backCol3.BackColor.G * 1.5)), CInt(Fix(Form3.backCol3.BackColor.B * 1.5)))
                    End If
                Else
                    showMenuBar.BackColor = Color.FromArgb(CInt(Fix(Form3.backCol3.BackColor.R * 0.9)), CInt(Fix(Form3.backCol3.BackColor.G * 0.9)), CInt(Fix(Form3.backCol3.BackColor.B * 0.9)))
                End If
			End If

		End If

	End Sub

	''' <summary>
	''' Sets the hover color using the same branches as MouseDown but with different factors and
	''' fixed colors. It skips this while the menu is visible, so hovering does not recolor the
	''' strip once it has been opened.
	''' </summary>
	Private Sub showMenuBar_MouseEnter(sender As Object, e As EventArgs) Handles showMenuBar.MouseEnter

		On Error Resume Next

		If MenuStrip0.Visible = True Then
			Exit Sub
		End If
		If augenschonendeFarbpaletteToolStripMenuItem.Checked Then
			showMenuBar.BackColor = Color.FromArgb(CInt(Fix(Form3.backCol3.BackColor.R * 0.8)), CInt(Fix(Form3.backCol3.BackColor.G * 0.8)), CInt(Fix(Form3.backCol3.BackColor.B * 0.8)))

		Else

            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                    If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 3 Then
                        showMenuBar.BackColor = Color.FromArgb(64, 64, 64)
                    End If

                    If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then
                        showMenuBar.BackColor = Color.FromArgb(12, 61, 15)
                    End If

                    If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
                        showMenuBar.BackColor = Color.FromArgb(56, 39, 5)
                    End If
                    If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then
                        showMenuBar.BackColor = Color.FromArgb(23, 36, 89)
                    End If
                Else
                    showMenuBar.BackColor = Color.FromArgb(CInt(Fix(Form3.backCol3.BackColor.R * 1.25)), CInt(Fix(Form3.backCol3.BackColor.G * 1.25)), CInt(Fix(Form3.backCol3.BackColor.B * 1.25)))
                End If
			Else
				showMenuBar.BackColor = Color.FromArgb(CInt(Fix(Form3.backCol3.BackColor.R * 0.9)), CInt(Fix(Form3.backCol3.BackColor.G * 0.9)), CInt(Fix(Form3.backCol3.BackColor.B * 0.9)))
			End If
		End If

	End Sub

	''' <summary>
	''' Resets the strip to the plain backCol3 color, undoing both the hover and the pressed colors.
	''' </summary>
	Private Sub showMenuBar_MouseLeave(sender As Object, e As EventArgs) Handles showMenuBar.MouseLeave
		On Error Resume Next

		showMenuBar.BackColor = Form3.backCol3.BackColor

	End Sub

    ''' <summary>
    ''' Runs when the Insert menu opens. It syncs the bullet check mark with the current selection
    ''' after calling hideMenus.
    ''' </summary>
    Private Sub EinfügenToolStripMenuItem1_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles einfügenToolStripMenuItem1.DropDownOpening
        On Error Resume Next

        hideMenus()

        If RichTextBox1.SelectionBullet Then
			AufzählungszeichenToolStripMenuItem.Checked = True
		Else
			AufzählungszeichenToolStripMenuItem.Checked = False
		End If

	End Sub

	''' <summary>
	''' Asks for confirmation before opening the Form9 sort dialog, and Cancel ends the handler.
	''' When there is no selection and the document is rich text, a single combined message is
	''' shown. Otherwise, a missing selection and rich-text formatting each get their own message,
	''' so a plain-text document with a selection goes straight to the dialog.
	''' </summary>
	Private Sub SortierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles sortierenToolStripMenuItem.Click
		On Error Resume Next

		checkHideMenu()

        If RichTextBox1.SelectionLength = 0 And isRichtext = 1 Then
			Dim tempORC
            If Form3.lang.Text = "1" Then
                tempORC = MsgBox("You have not marked a section of text. If you continue the sort will be applied to the entire document. Portions of this document contain formatting. All formatting and embedded objects, like images, inside the selected section will be lost.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information Or MsgBoxStyle.OkCancel, "Sort")
            Else
                tempORC = MsgBox("Sie haben keinen Textabschnitt markiert. Wenn Sie fortfahren, wird die Sortierung auf das gesamte Dokument angewendet. Teile dieses Dokuments enthalten Formatierungen. Sämtliche Formatierungen und eingebettete Objekte, wie Bilder, innerhalb des ausgewählten Abschnitts gehen verloren.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information Or MsgBoxStyle.OkCancel, "Sortieren")
            End If
            If tempORC = MsgBoxResult.Ok Then

            Else
                Exit Sub
            End If
        Else
            If RichTextBox1.SelectionLength = 0 Then
                Dim tempORC
                If Form3.lang.Text = "1" Then
                    tempORC = MsgBox("You have not marked a section of text. If you continue the sort will be applied to the entire document.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information Or MsgBoxStyle.OkCancel, "Sort")
                Else
                    tempORC = MsgBox("Sie haben keinen Textabschnitt markiert. Wenn Sie fortfahren, wird die Sortierung auf das gesamte Dokument angewendet.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information Or MsgBoxStyle.OkCancel, "Sortieren")
                End If
                If tempORC = MsgBoxResult.Ok Then

                Else
                    Exit Sub
                End If
            End If
            If isRichtext = 1 Then
                Dim tempORC
                If Form3.lang.Text = "1" Then
                    tempORC = MsgBox("Portions of this document contain formatting. All formatting and embedded objects, like images, inside the selected section will be lost.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information Or MsgBoxStyle.OkCancel, "Sort")
                Else
                    tempORC = MsgBox("Teile dieses Dokuments enthalten Formatierungen. Sämtliche Formatierungen und eingebettete Objekte, wie Bilder, innerhalb des ausgewählten Abschnitts gehen verloren.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information Or MsgBoxStyle.OkCancel, "Sortieren")
                End If
                If tempORC = MsgBoxResult.Ok Then

                Else
                    Exit Sub
                End If
            End If
        End If
10:
		' English captions are set only when lang is "1". In every other case Form9 keeps the text
		' it already has.
		If Form3.lang.Text = "1" Then
			Form9.Text = "Sort"
			Form9.Label1.Text = "In which order do you want to sort?"
			Form9.RadioButton1.Text = "Ascending (A-Z)"
			Form9.RadioButton2.Text = "Descending (Z-A)"
			Form9.Button2.Text = "Cancel"
		End If

		' initForm runs before ShowDialog, so the dialog is prepared before it opens as a modal
		' window.
		Form9.initForm()
		Form9.ShowDialog()

    End Sub


End Class
