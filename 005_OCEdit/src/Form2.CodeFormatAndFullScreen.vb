' Handles editor menu and toolbar commands on the editing form: a code formatter that rebuilds
' RichTextBox1's text with one tag or brace per line and tab indentation, a full-screen toggle, an
' on-demand menu bar with design-dependent colors, launchers for two modal line-editing dialogs,
' mouse-down handlers that route to hideMenus, and a backward search over either the text box or
' the CSV grid. Most handlers begin with On Error Resume Next, so a failing statement is skipped
' and the handler carries on. Shared form state ties them together: isCSV picks between the grid
' and text paths, oldState carries the window state from entering full screen to leaving it, and
' thruOnce, thruOnceMem and findRev carry the backward search's wrap-around across calls. The
' interface language is read from Form3.lang, where "1" selects English text and anything else
' German.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works on a local copy of the text: strips leading whitespace, puts every tag and brace on
    ''' its own line, then walks the line breaks from left to right inserting tabs, and finally
    ''' writes the result back. Read-only text, CSV mode and text holding neither "&lt;" nor "{" are
    ''' left untouched. Example: "if(a){b;}" splits into "if(a){", "b;" and "}"; the "{" before the
    ''' first break raises the depth to 1, so a tab goes before "b;", and the "}" line drops back to
    ''' 0, giving "if(a){" vbLf vbTab "b;" vbLf "}".
    ''' </summary>
    Private Sub CodeformatierenToolStripMenuItem_Click(sender As Object, e As EventArgs) _
        Handles CodeformatierenToolStripMenuItem.Click 'Formatiert den Code

        On Error Resume Next
        If RichTextBox1.ReadOnly = True Then
            Exit Sub
        End If
        If isCSV = 1 Then
            Exit Sub
        End If

        Dim pos As Integer = 0
        Dim pos2 As Integer = 0

        pos = InStr(1, RichTextBox1.Text, "<")
        pos2 = InStr(1, RichTextBox1.Text, "{")

        If pos = 0 And pos2 = 0 Then
            If Form3.lang.Text = "1" Then
                MsgBox("No code was recognized.", vbCritical, "Format Code")
            Else
                MsgBox("Es wurde kein Code erkannt.", vbCritical, "Code formatieren")
            End If
            Exit Sub
        End If

        ' Rich-text documents are confirmed first because assigning plain Text back drops their
        ' formatting and embedded objects.
        If isRichtext = 1 Then

            Dim ModeQ As Object

            If Form3.lang.Text = "1" Then
                ModeQ = MsgBox("All formatting and embedded objects, like images, will be lost. Do you still want to continue?",
                               vbQuestion + vbYesNo, "Format Code")
            Else
                ModeQ = MsgBox(
                    "Sämtliche Formatierungen und eingebettete Objekte, wie Bilder, gehen verloren. Möchten Sie dennoch fortfahren?",
                    vbQuestion + vbYesNo, "Code formatieren")
            End If

            If ModeQ = vbNo Then
                Exit Sub
            End If
        End If

        Me.Cursor = Cursors.WaitCursor

        ' notNow is raised for the duration of formatting; the cancel path below sets it back to
        ' 0.
        notNow = 1

        Dim document As String = RichTextBox1.Text
        Dim i As Integer
        ' Each pass turns a line break followed by 100 spaces into a break and one space, cutting
        ' very long indents down before the finer passes.
        For i = 1 To 10

            document = document.Replace(vbLf &
                                        "                                                                                                    ",
                                        vbLf & " ")
        Next

        ' Replace does not rescan its own output, so each pass removes only one more leading space
        ' and one leading tab per line; the fixed 100 passes bound the work, and longer runs keep
        ' their remainder.
        For i = 1 To 100
            document = document.Replace(vbLf & "  ", vbLf & " ")
            document = document.Replace(vbLf & vbTab, vbLf)
        Next

        ' Breaks go before each "<", after each ">" and "{", and on both sides of "}", so every
        ' tag and brace starts or ends a line.
        document = document.Replace("<", vbLf & "<")
        document = document.Replace(">", ">" & vbLf)
        document = document.Replace("{", "{" & vbLf)
        document = document.Replace("}", vbLf & "}" & vbLf)

        ' Spaces touching a break are removed one per pass, so the original indentation is dropped
        ' and only the tabs inserted below remain.
        For i = 1 To 1000
            document = document.Replace(vbLf & " ", vbLf)
            document = document.Replace(" " & vbLf, vbLf)
        Next

        ' Collapsing doubled breaks leaves no empty lines; each pass roughly halves a run of
        ' breaks.
        For i = 1 To 1000
            document = document.Replace(vbLf & vbLf, vbLf)
        Next

        If Strings.Left(document, 1) = vbLf Then
            document = Strings.Right(document, Len(document) - 1)
        End If

        ' The sentinel line is appended after a break; together they are the 18 characters cut off
        ' when the result is written back.
        document = document & vbLf & "#CODE_FORMAT_EOF#"

        ' indent is the tab depth of the line being handled; newIndent, with -99 meaning
        ' unchanged, holds a depth that takes effect only after the current line, so an opening
        ' tag keeps its parent's depth while its contents go one deeper; joined marks where the
        ' next break search starts.
        Dim indent As Integer = 0
        Dim indentLine As String
        Dim newIndent As Integer = 0
        Dim joined As Integer = 0

        ' Milliseconds since a fixed date serve as a clock; after 20 seconds the user is asked
        ' once whether to go on, and -99 switches the check off for the rest of the run.
        Dim joined_TIME As Double = (Date.UtcNow - New Date(2022, 1, 1)).TotalMilliseconds

Make_Join:
        If joined_TIME <> -99 Then
            If joined_TIME + 20 * 1000 < (Date.UtcNow - New Date(2022, 1, 1)).TotalMilliseconds Then
                Dim ModeQ As Object

                ' The percentage is joined divided by the current document length, which grows as
                ' tabs are inserted.
                If Form3.lang.Text = "1" Then
                    ModeQ = MsgBox(
                        "The process is taking longer than expected. " &
                        Fix((joined / Len(document)) * 100).ToString & " % are completed so far." & vbCrLf & vbCrLf &
                        "Choose ""Ok"" to continue or ""Cancel"" to cancel.", vbOKCancel + vbQuestion, "Format Code")
                Else
                    ModeQ = MsgBox(
                        "Der Vorgang dauert länger als erwartet. Bisher sind " &
                        Fix((joined / Len(document)) * 100).ToString &
                        " % abgeschlossen." & vbCrLf & vbCrLf &
                        "Wählen Sie ""Ok"" um fortzufahren oder ""Abbrechen"" um abzubrechen.", vbOKCancel + vbQuestion,
                        "Code formatieren")
                End If

                ' Cancel leaves RichTextBox1 unchanged because all work so far was done on the
                ' local copy.
                If ModeQ = vbCancel Then
                    Me.Cursor = Cursors.Arrow
                    notNow = 0
                    Exit Sub
                Else
                    joined_TIME = -99
                End If

            End If
        End If

        Dim joinPos As Object = 0

        ' Finds the next line break after the last one handled; when none remains the loop ends
        ' and the result is written back.
        joinPos = InStr(joined + 1, document, vbLf)

        If joinPos > 0 Then

            newIndent = -99

            ' Takes the first six characters of the line after this break, lowercased, which is
            ' enough to tell the tag names below apart; leading spaces were stripped, so a tag
            ' sits at the start of its line.
            indentLine = LCase(Strings.Right(Strings.Left(document, joinPos + 6), 6))

            If Strings.Left(indentLine, 1) = "<" Then
                Dim tag2 As String = Strings.Left(indentLine, 2)
                Dim tag3 As String = Strings.Left(indentLine, 3)
                Dim tag4 As String = Strings.Left(indentLine, 4)
                Dim tag5 As String = Strings.Left(indentLine, 5)
                Dim tag6 As String = Strings.Left(indentLine, 6)

                ' A closing tag lowers the depth before its own tabs are inserted, so it lines up
                ' with its opening tag; the depth never drops below zero.
                If tag2 = "</" Then
                    If tag6 = "</scri" Then
                        If indent > 0 Then
                            indent = indent - 1
                        End If
                    End If

                    If tag6 = "</tabl" Then
                        If indent > 0 Then
                            indent = indent - 1
                        End If
                    End If

                    If tag5 = "</div" Then
                        If indent > 0 Then
                            indent = indent - 1
                        End If
                    End If
                    If tag4 = "</ol" Then
                        If indent > 0 Then
                            indent = indent - 1
                        End If
                    End If
                    If tag4 = "</ul" Then
                        If indent > 0 Then
                            indent = indent - 1
                        End If
                    End If

                    If tag5 = "</li>" Then
                        If indent > 0 Then
                            indent = indent - 1
                        End If
                    End If

                    If tag4 = "</tr" Then
                        If indent > 0 Then
                            indent = indent - 1
                        End If
                    End If

                    If tag4 = "</td" Then
                        If indent > 0 Then
                            indent = indent - 1
                        End If
                    End If

                    If tag4 = "</p>" Then
                        If indent > 0 Then
                            indent = indent - 1
                        End If
                    End If

                Else

                    ' An opening tag only records the deeper level in newIndent, so the tag line
                    ' itself keeps the current depth.
                    If tag6 = "<scrip" Then
                        newIndent = indent + 1
                    End If

                    If tag6 = "<table" Then
                        newIndent = indent + 1
                    End If

                    If tag4 = "<div" Then
                        newIndent = indent + 1
                    End If
                    If tag3 = "<ol" Then
                        newIndent = indent + 1
                    End If
                    If tag3 = "<ul" Then
                        newIndent = indent + 1
                    End If

                    ' Checking "<li>" or "<li " keeps longer tag names such as "<link" from
                    ' matching; the "<p" check below works the same way.
                    If tag4 = "<li>" Or tag4 = "<li " Then
                        newIndent = indent + 1
                    End If

                    If tag3 = "<tr" Then
                        newIndent = indent + 1
                    End If

                    If tag3 = "<td" Then
                        newIndent = indent + 1
                    End If

                    If tag3 = "<p>" Or tag3 = "<p " Then
                        newIndent = indent + 1
                    End If
                End If


            Else

                ' A line starting with "}" drops one level for itself before its tabs are
                ' inserted.
                If Strings.Left(indentLine, 1) = "}" Then
                    If indent > 0 Then
                        indent = indent - 1
                    End If
                End If

                ' A "{" just before this break raises the level at once, so the following line is
                ' already indented; these brace rules apply only when the next line does not start
                ' with "<".
                If Strings.Right(Strings.Left(document, joinPos - 1), 1) = "{" Then
                    indent = indent + 1
                End If

            End If

            ' String.Insert counts from zero, so index joinPos is the character right after the
            ' break that InStr found at 1-based joinPos, and the tabs start the next line.
            If indent > 0 Then
                indentLine = ""
                For ij = 1 To indent
                    indentLine = indentLine & vbTab
                Next
                document = document.Insert(joinPos, indentLine)

                joined = joinPos + Len(8 * indent)
            End If

            ' The next search starts past this break; the inserted tabs are skipped over because
            ' they contain no break.
            joined = joinPos + 1

            ' A depth recorded by an opening tag takes effect from the next line on.
            If newIndent <> -99 Then
                indent = newIndent
            End If

            GoTo Make_Join
        End If

        ' Drops the sentinel and the line break before it, then any trailing breaks or tabs left
        ' at the end of the result.
        RichTextBox1.Text = Strings.Left(document, Len(document) - 18).TrimEnd(ChrW(10), ChrW(9))

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Toggles full screen through the menu item's check mark. Entering remembers in oldState
    ''' whether the window was already maximized, maximizes it and hides the menu strip, navigation,
    ''' line and professional bar; leaving restores normal size only when it was not maximized
    ''' before, and shows the menu and bars again according to saved settings.
    ''' </summary>
    Private Sub GanzerBildschirmToolStripMenuItem_Click(sender As Object, e As EventArgs) _
        Handles GanzerBildschirmToolStripMenuItem.Click

        On Error Resume Next

        If GanzerBildschirmToolStripMenuItem.Checked = True Then
            GanzerBildschirmToolStripMenuItem.Checked = False
            If oldState = 0 Then
                Me.WindowState = FormWindowState.Normal
            End If

            ' Settings are read with GetSetting, defaulting to 0; with the menu always shown the
            ' panel sits beside the left toolstrip, otherwise it is offset by one and a half of
            ' its width, e.g. 40 gives 60.
            If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 Then
                MenuStrip0.Visible = True
                Panel3.Left = Form3.toolstripLeft.Width
            Else
                Panel3.Left = CInt(Fix(Form3.toolstripLeft.Width * 1.5))
            End If

            Nav.Visible = True
            Line1.Visible = True

            If GetSetting("Operation Center x64 Platform", "Settings", "Editor_Prof", 0) = 1 Then

                ' When the command line ends with "/v", the handler returns before the
                ' professional bar is shown.
                If LCase(Strings.Right(Command(), 2)) = "/v" Then
                    Exit Sub
                End If

                ToolStripButton11.Checked = True
                professionalBar.Visible = True
            End If

        Else
            GanzerBildschirmToolStripMenuItem.Checked = True
            oldState = 0
            If Me.WindowState = FormWindowState.Maximized Then
                oldState = 1
            End If

            Me.WindowState = FormWindowState.Maximized
            ToolStripButton11.Checked = False
            professionalBar.Visible = False
            MenuStrip0.Visible = False
            Nav.Visible = False
            Line1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Shows the menu strip on demand, unless it is always shown, and tints showMenuBar from
    ''' Form3.backCol3 or from fixed colors depending on the palette and design settings.
    ''' </summary>
    Private Sub MenuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuToolStripMenuItem.Click
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 Then
            Exit Sub
        End If

        hideMenus()
        MenuStrip0.Visible = True

        If AugenschonendeFarbpaletteToolStripMenuItem.Checked = True Then
            ' The eye-friendly palette darkens each channel to 95 %, e.g. 200 becomes 190.
            showMenuBar.BackColor = Color.FromArgb(CInt(Fix(Form3.backCol3.BackColor.R * 0.95)),
                                                   CInt(Fix(Form3.backCol3.BackColor.G * 0.95)),
                                                   CInt(Fix(Form3.backCol3.BackColor.B * 0.95)))
        Else
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or
               GetSetting("Operation Center x64 Platform", "Settings", "Design",
                          "Dunkelgrau") = "Blau" Or
               GetSetting("Operation Center x64 Platform", "Settings", "Design",
                          "Dunkelgrau") = "Schwarz" Then

                If GetSetting("Operation Center x64 Platform", "Settings", "Design",
                                "Dunkelgrau") = "Schwarz" Then

                    ' The Schwarz design picks one of four fixed colors by the No_Blue_Borders
                    ' value 0 to 3; any other value leaves the color as it was.
                    If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 3 Then
                        '64,64,64
                        showMenuBar.BackColor = Color.FromArgb(64, 64, 64)
                    End If
                    If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then
                        '14,43,14
                        showMenuBar.BackColor = Color.FromArgb(14, 43, 14)
                    End If
                    If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
                        '43,29,0
                        showMenuBar.BackColor = Color.FromArgb(43, 29, 0)
                    End If
                    If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then
                        '21,24,58
                        showMenuBar.BackColor = Color.FromArgb(21, 24, 58)
                    End If
                Else

                    ' The other dark designs lighten each channel by half, e.g. 60 becomes 90; a
                    ' channel above 170 would exceed 255, FromArgb then raises an error, and On
                    ' Error Resume Next leaves the color unchanged.
                    showMenuBar.BackColor = Color.FromArgb(CInt(Fix(Form3.backCol3.BackColor.R * 1.5)),
                                                       CInt(Fix(Form3.backCol3.BackColor.G * 1.5)),
                                                       CInt(Fix(Form3.backCol3.BackColor.B * 1.5)))


                End If
            Else
                ' Every other design darkens each channel to 90 %, e.g. 200 becomes 180.
                showMenuBar.BackColor = Color.FromArgb(CInt(Fix(Form3.backCol3.BackColor.R * 0.9)),
                                                   CInt(Fix(Form3.backCol3.BackColor.G * 0.9)),
                                                   CInt(Fix(Form3.backCol3.BackColor.B * 0.9)))
            End If
        End If


    End Sub

    ''' <summary>
    ''' Prepares Form12 and shows it modally; English mode sets the title and the Button2 caption,
    ''' German mode only the title. Disabling and re-enabling Timer1 restarts its interval before
    ''' the dialog opens.
    ''' </summary>
    Private Sub ToolStripButton19_Click(sender As Object, e As EventArgs) Handles ToolStripButton19.Click
        On Error Resume Next

        If Form3.lang.Text = "1" Then
            Form12.Text = "Add Text at the End of Every Line"
            Form12.Button2.Text = "Cancel"
        Else
            Form12.Text = "Text am Ende jeder Zeile einfügen"
        End If

        Form12.TextBox1.Text = ""
        Form12.Timer1.Enabled = False
        Form12.Timer1.Enabled = True
        Form12.ShowDialog()
    End Sub

    ''' <summary>
    ''' Only English mode rewrites Form16's captions; in German mode they are left as they are, and
    ''' Timer1 is restarted the same way before the modal dialog opens.
    ''' </summary>
    Private Sub ToolStripButton21_Click(sender As Object, e As EventArgs) Handles ToolStripButton21.Click
        On Error Resume Next

        If Form3.lang.Text = "1" Then
            Form16.Text = "Cut lines"
            Form16.Button2.Text = "Cancel"
            Form16.CheckBox1.Text = "&Match case"
            Form16.Label2.Text = "Cut lines"
            Form16.RadioButton1.Text = "from left"
            Form16.RadioButton2.Text = "from right"
        End If

        Form16.Timer1.Enabled = False
        Form16.Timer1.Enabled = True
        Form16.ShowDialog()
    End Sub

    ''' <summary>
    ''' Mouse-downs on the navigation area, the menu strips, the toolbar and both side menus all
    ''' route to hideMenus.
    ''' </summary>
    Private Sub Nav_MouseDown(sender As Object, e As MouseEventArgs) Handles Nav.MouseDown
        On Error Resume Next
        hideMenus()
    End Sub

    Private Sub MenuStrip0_MouseDown(sender As Object, e As MouseEventArgs) _
        Handles MenuStrip0.MouseDown
        On Error Resume Next
        hideMenus()
    End Sub

    ''' <summary>
    ''' Items may be reordered by dragging only while ToolStrip1 is visible.
    ''' </summary>
    Private Sub MenuStrip1_MouseDown(sender As Object, e As MouseEventArgs) Handles MenuStrip1.MouseDown
        On Error Resume Next
        If ToolStrip1.Visible = True Then
            MenuStrip1.AllowItemReorder = True
        Else
            MenuStrip1.AllowItemReorder = False
        End If
        hideMenus()
    End Sub

    Private Sub ToolStrip1_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStrip1.MouseDown
        On Error Resume Next
        hideMenus()
        ' A press in the left third of Nav's width and above ToolStrip1's top padding is forwarded
        ' to showMenuBar_MouseDown, as if that bar had been pressed.
        If e.X < Nav.Width * 0.33 And e.Y < ToolStrip1.Padding.Top Then
            showMenuBar_MouseDown(Me, e)
        End If
    End Sub

    Private Sub menuLeft_MouseDown(sender As Object, e As MouseEventArgs) Handles menuLeft.MouseDown
        On Error Resume Next
        hideMenus()
    End Sub

    Private Sub menuRight_MouseDown(sender As Object, e As MouseEventArgs) _
        Handles menuRight.MouseDown
        On Error Resume Next
        hideMenus()
    End Sub

    ''' <summary>
    ''' Finds the previous match of TextBox1's text in the CSV grid or in RichTextBox1,
    ''' case-sensitively when CheckBox2 is checked. thruOnceMem remembers the last search kind; when
    ''' it differs, thruOnce is reset, so reaching the top offers one wrap to the end, and after
    ''' that wrap a further miss only reports the top.
    ''' </summary>
    Private Sub WeitersuchenrevToolStripMenuItem_Click(sender As Object, e As EventArgs) _
        Handles WeitersuchenrevToolStripMenuItem.Click

        On Error Resume Next

        If TextBox1.Text = "" Then
            Exit Sub
        End If

        If thruOnceMem = "find_rev" Then

        Else
            thruOnce = 0
            thruOnceMem = "find_rev"
        End If

        Dim findTXTPos As Integer

        ' startPos is the end of the selection; it is zero only with the caret at the very start
        ' and nothing selected.
        Dim startPos = RichTextBox1.SelectionStart + RichTextBox1.SelectionLength

        If isCSV = 1 Then
top:
            ' The grid search begins on the row above the current cell and walks rows upward and
            ' columns right to left, so the current row itself is not searched.
            Dim startPosCSV As Integer = DataGridView1.CurrentCell.RowIndex
            For zk As Integer = startPosCSV - 1 To 0 Step -1

                For uu As Integer = DataGridView1.Columns.Count - 1 To 0 Step -1
                    findTXTPos = 0
                    If CheckBox2.Checked = True Then
                        ' Prefixing a space gives a string to search even when the cell is empty.
                        findTXTPos = InStr(1, " " + DataGridView1.Rows(zk).Cells(uu).Value, TextBox1.Text,
                                           vbBinaryCompare)
                    Else
                        findTXTPos = InStr(1, " " + DataGridView1.Rows(zk).Cells(uu).Value, TextBox1.Text,
                                           vbTextCompare)
                    End If
                    If findTXTPos > 0 Then
                        DataGridView1.CurrentCell = DataGridView1(uu, zk)
                        startPosCSV = zk
                        Exit Sub
                    End If

                Next
            Next
            Dim ModeQ As Object
            If thruOnce = 1 Then
                If Form3.lang.Text = "1" Then
                    MsgBox("The beginning of the document has been reached.", vbInformation, "Find")
                Else
                    MsgBox("Der Dokumentenanfang ist erreicht.", vbInformation, "Suchen")
                End If
            Else
                If Form3.lang.Text = "1" Then
                    ModeQ = MsgBox(
                        "The beginning of the document has been reached. Do you want to continue from the end of the document?",
                        vbQuestion + vbYesNo, "Find")
                Else
                    ModeQ = MsgBox(
                        "Das Dokumentenanfang ist erreicht. Möchten Sie am Ende des Dokuments fortfahren?",
                        vbQuestion + vbYesNo, "Suchen")
                End If

                If ModeQ = vbYes Then
                    ' Wrapping selects the first cell of the last row and jumps back to the label
                    ' above, which reads the start row again from the current cell.
                    DataGridView1.CurrentCell = DataGridView1(0, DataGridView1.RowCount - 1)

                    startPosCSV = DataGridView1.RowCount - 1
                    findTXTPos = 0
                    thruOnce = 1
                    GoTo top
                End If
            End If

        Else

            Dim pos As Integer

            ' SelectionStart is zero-based, so as a 1-based position pos is the character just
            ' before the selection; InStrRev then only accepts matches ending there, so the
            ' current selection is not found again.
            If startPos <> 0 Then
                pos = RichTextBox1.SelectionStart

                If findRev = 1 Then
                    findRev = 0
                    pos = RichTextBox1.SelectionStart
                End If
            End If

Tryagain:

            findTXTPos = 0

            If pos = 0 Then
                ' The case-insensitive search lowercases both strings and then compares them
                ' binary.
                If CheckBox2.Checked = True Then
                    findTXTPos = InStrRev("    " & RichTextBox1.Text, TextBox1.Text, 1, vbBinaryCompare)
                Else
                    findTXTPos = InStrRev("    " & LCase(RichTextBox1.Text), LCase(TextBox1.Text), 1, vbBinaryCompare)
                End If
                ' A match within the four spaces lies before the text, so it counts as none.
                If findTXTPos < 5 Then
                    findTXTPos = 0
                    GoTo nexk
                Else
                    RichTextBox1.SelectionStart = findTXTPos - 5
                    RichTextBox1.SelectionLength = Len(TextBox1.Text)
                End If
            Else
                If CheckBox2.Checked = True Then
                    findTXTPos = InStrRev(RichTextBox1.Text, TextBox1.Text, pos, vbBinaryCompare)
                Else
                    findTXTPos = InStrRev(LCase(RichTextBox1.Text), LCase(TextBox1.Text), pos, vbBinaryCompare)
                End If
                If findTXTPos = 0 Then
                    GoTo nexk
                End If

                If findTXTPos = 0 Then
                    GoTo nexk
                Else
                    ' InStrRev returns a 1-based position, so one is subtracted for the zero-based
                    ' SelectionStart.
                    RichTextBox1.SelectionStart = findTXTPos - 1
                    RichTextBox1.SelectionLength = Len(TextBox1.Text)
                End If
            End If

nexk:


            If findTXTPos = 0 Then
                'nicht gefunden

                If thruOnce = 1 Then
                    If Form3.lang.Text = "1" Then
                        MsgBox("The beginning of the document has been reached.", vbInformation, "Find")
                    Else
                        MsgBox("Der Dokumentenanfang ist erreicht.", vbInformation, "Suchen")
                    End If
                Else

                    Dim ModeQ As Object
                    If Form3.lang.Text = "1" Then
                        ModeQ = MsgBox(
                            "The beginning of the document has been reached. Do you want to continue from the end of the document?",
                            vbQuestion + vbYesNo, "Find")
                    Else
                        ModeQ =
                            MsgBox(
                                "Der Dokumentenanfang ist erreicht. Möchten Sie am Ende des Dokuments fortfahren?",
                                vbQuestion +
                                vbYesNo, "Suchen")
                    End If

                    If ModeQ = vbYes Then
                        thruOnce = 1

                        ' An oversized SelectionStart puts the caret at the end of the text;
                        ' findRev marks the wrap, and the recursive call then searches backward
                        ' from the end, with thruOnce set so a second miss only reports the top.
                        RichTextBox1.SelectionStart = 999999999
                        RichTextBox1.SelectionLength = 0
                        findRev = 1

                        WeitersuchenrevToolStripMenuItem_Click(Me, e)
                    End If
                End If
            End If
        End If
    End Sub

End Class
