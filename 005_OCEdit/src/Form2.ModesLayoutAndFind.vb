' Switches the editor form between CSV grid mode and read-only mode by hiding or disabling editing
' entries, lays out the text box with an optional centered page width, and runs go-to-line and
' text search on either RichTextBox1 or DataGridView1. Form-level flags isCSV, isViewOnly,
' noSyntaxUpdateNeeded, thruOnce and thruOnceMem decide which control the handlers act on, whether
' highlighting is scheduled and whether a search may wrap. Resize events and menu changes restart
' Timer1, whose tick turns itself off and calls Resizing, so layout runs once after a burst of
' changes. Key and focus events in the text box go through Button3_Click, which shows or hides the
' menu strip, and restart Timer2 only when the highlighting button is checked and
' noSyntaxUpdateNeeded is zero. Every routine uses On Error Resume Next, so a failing statement is
' skipped and the rest still runs.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Public Sub convertToCSV()
        'Wenn das geöffnete Dokument eine CSV-Datei ist, werden spezielle Steuerelemente aktiviert.

        On Error Resume Next

        ' isCSV is set first because later handlers (find, go-to, cancel, view-only focus) read it
        ' to target DataGridView1 instead of RichTextBox1.
        isCSV = 1
        SeitenbreiteBegrenzenToolStripMenuItem.Enabled = False
        SyntaxHervorhebungToolStripButton.Enabled = False
        EinfügenToolStripMenuItem1.Visible = False
        FormatToolStripMenuItem.Visible = False
        AnomalienKorrigierenToolStripMenuItem.Visible = False
        HäufigeRechtschreibfehlerKorrigierenToolStripMenuItem.Visible = False
        CodeformatierenToolStripMenuItem.Visible = False
        ToolStripMenuItem1.Visible = False
        SortierenToolStripMenuItem.Visible = False

        DataGridView1.Visible = True
        DataGridView1.BringToFront()
        RichTextBox1.Visible = False

        DataGridView1.Focus()

        ToolStrip2.Enabled = False
        ErsetzenToolStripMenuItem1.Visible = False
        ErsetzenToolStripMenuItem.Visible = False
        ' RemoveByKey removes nothing when the key is absent, so convertToViewOnly can repeat this
        ' call after this routine.
        TabControl1.TabPages.RemoveByKey("TabPage2")
        LesemodusToolStripMenuItem.Visible = False

        AllesmarkierenToolStripMenuItem.Enabled = False
        AuswahlvorÄnderungenSchützenToolStripMenuItem.Enabled = False

        AufOffeneKlammernPrüfenToolStripMenuItem.Visible = False
        Button7.Enabled = False

        ' In grid mode the unit list holds only the line entry; the grid branch of Button6_Click
        ' reads the row number from TextBox4 and never looks at this combo.
        ComboBox1.Items.Clear()

        ' Form3.lang.Text "1" selects English; any other value falls through to German.
        If Form3.lang.Text = "1" Then
            'English
            ComboBox1.Items.Add("Line")
            ComboBox1.Text = "Line"
        Else
            'Deutsch
            ComboBox1.Items.Add("Zeile")
            ComboBox1.Text = "Zeile"
        End If

        ' This call must come after isViewOnly is set, and convertToViewOnly reads isCSV to choose
        ' which control gets focus.
        If isViewOnly = 1 Then
            convertToViewOnly()
        End If

    End Sub

    ''' <summary>
    ''' Makes the text box read-only and hides or disables the save, undo, redo, cut, delete, paste,
    ''' replace and format entries in both menus and the toolbar; it is called on its own or from
    ''' convertToCSV.
    ''' </summary>
    Public Sub convertToViewOnly()
        'Wenn das geöffnete Dokument nicht veränderbar ist, werden in allen Menüs entsprechende Einträge deaktiviert und unsichtbar gemacht.

        On Error Resume Next

        RichTextBox1.ReadOnly = True
        SpeichernToolStripMenuItem1.Visible = False
        SpeichernunterToolStripMenuItem.Visible = False
        RückgängigToolStripMenuItem1.Visible = False
        WiederholenToolStripMenuItem.Visible = False
        AusschneidenToolStripMenuItem1.Visible = False
        LöschenToolStripMenuItem1.Visible = False
        EinfügenToolStripMenuItem1.Visible = False
        ErsetzenToolStripMenuItem1.Visible = False
        EinfügenToolStripMenuItem2.Visible = False
        OhneFormatierungToolStripMenuItem.Visible = False
        ToolStripMenuItem8.Visible = False
        FormatToolStripMenuItem.Visible = False
        AnomalienKorrigierenToolStripMenuItem.Visible = False
        HäufigeRechtschreibfehlerKorrigierenToolStripMenuItem.Visible = False
        CodeformatierenToolStripMenuItem.Visible = False
        TabControl1.TabPages.RemoveByKey("TabPage2")

        ToolStripMenuItem1.Visible = False
        ToolStripMenuItem3.Visible = False
        SortierenToolStripMenuItem.Visible = False
        AuswahlvorÄnderungenSchützenToolStripMenuItem.Visible = False
        ProfessionelleBearbeitungToolStripMenuItem.Visible = False
        AufOffeneKlammernPrüfenToolStripMenuItem.Visible = False

        ToolStripButton3.Enabled = False
        ToolStripButton4.Enabled = False
        ToolStripButton20.Enabled = False

        RückgängigToolStripMenuItem.Visible = False
        WiederholenToolStripMenuItem1.Visible = False
        ToolStripMenuItem9.Visible = False
        ToolStripMenuItem3.Visible = False
        AusschneidenToolStripMenuItem.Visible = False
        LöschenToolStripMenuItem.Visible = False
        EinfügenToolStripMenuItem.Visible = False

        ' The four tool entries are disabled only when the stored "$$$" Boot value still equals
        ' the default passed here and the Day setting is above 21; with nothing stored, both
        ' defaults make the test true.
        If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000103a_00000000ccccc813000000000007800" And GetSetting("Operation Center x64 Platform", "Settings", "Day", 22) > 21 Then
            ASCIICodeTabelleToolStripMenuItem.Enabled = False
            SymboleUndEmojisToolStripMenuItem.Enabled = False
            ErweiterteZwischenablageToolStripMenuItem.Enabled = False
            TextbausteineToolStripMenuItem.Enabled = False
        End If

        ' Focus goes to the control that convertToCSV left visible, so keyboard input lands in the
        ' grid or the text box.
        If isCSV = 1 Then
            DataGridView1.Focus()
        Else
            RichTextBox1.Focus()
        End If

    End Sub
    Private Sub Form2_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        'Steuerung der Seitenbreite & Steuerelemente-Position bei Größenänderung des Hauptfensters

        On Error Resume Next
        ' Restoring the window to Normal while full screen is still checked runs the full-screen
        ' click handler so that mode and window state agree.
        If (Me.WindowState = FormWindowState.Normal) And (GanzerBildschirmToolStripMenuItem.Checked = True) Then
            GanzerBildschirmToolStripMenuItem_Click(Me, e)
        End If
        ' Turning the timer off and on restarts its interval, so a stream of resize events delays
        ' Resizing until they stop.
        Timer1.Enabled = False
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Places the text box inside Panel1 and then aligns the menu-strip helpers; it runs from
    ''' Timer1 and directly after the find panel closes.
    ''' </summary>
    Public Sub Resizing()
        'Seitenbreite festlegen

        On Error Resume Next

        Dim ftv As Integer = Panel1.Width

        ' With the page-width setting at 1 (also the default), the box is centered at
        ' Form3.maxWidthMeasure.Width unless the panel is too narrow. Example: measure 800, panel
        ' 1000: 1000 is not below Fix(654.8) = 654 and 500 - 400 = 100 ≥ 0, so width 800, left
        ' 100; panel 700 gives 350 - 400 < 0, so the box spans the full panel.
        If GetSetting("Operation Center x64 Platform", "Settings", "Editor_Seitenbreite_begrenzen", 1) = 1 Then
            If ftv < Fix(Form3.maxWidthMeasure.Width * 0.8185) Then
                RichTextBox1.Width = Panel1.Width
                RichTextBox1.Left = 0
            Else
                If Panel1.Width / 2 - Fix(Form3.maxWidthMeasure.Width / 2) < 0 Then
                    RichTextBox1.Width = Panel1.Width
                    RichTextBox1.Left = 0
                Else
                    RichTextBox1.Width = Form3.maxWidthMeasure.Width
                    RichTextBox1.Left = Panel1.Width / 2 - Fix(Form3.maxWidthMeasure.Width / 2)
                    ' The limiter markers only move in the centered case; in the other branches
                    ' they keep their previous positions.
                    limiterLeft.Left = RichTextBox1.Left - limiterLeft.Width
                    limiterRight.Left = RichTextBox1.Left + RichTextBox1.Width
                End If
            End If
        Else
            RichTextBox1.Width = Panel1.Width
            RichTextBox1.Left = 0
        End If

        ' The bottom label's height is subtracted only while it is visible, so the text box
        ' reclaims that space when the label is hidden.
        Dim u8Height As Integer = 0

        If u8Label.Visible = True Then
            u8Height = u8Label.Height
        End If

        RichTextBox1.Height = Panel1.Height - Abstand_unten.Height - u8Height
        RichTextBox1.Refresh()

        'Professionelle Bearbeitung:
        ViewMenu.Height = ToolStrip6.Height - 10

        Line3.Left = professionalBar.Width - 1
        PictureBox9.Left = professionalBar.Width - Fix(PictureBox9.Width * 1.5)

        ' Without AutoSize, MenuStrip1 keeps a margin equal to its Left on both sides of
        ' MenuStrip0, and menuRight is then aligned to MenuStrip1's right edge.
        If MenuStrip1.AutoSize = False Then
            MenuStrip1.Width = MenuStrip0.Width - Fix(MenuStrip1.Left * 2)
        End If
        menuRight.Left = MenuStrip1.Left + MenuStrip1.Width - menuRight.Width

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next

        ' The timer is one-shot: it stops itself before calling Resizing, so each restart gives
        ' exactly one layout pass.
        Timer1.Enabled = False

        Resizing()
    End Sub

    Private Sub RichTextBox1_GotFocus(sender As Object, e As EventArgs) Handles RichTextBox1.GotFocus
        On Error Resume Next

        ' Gaining focus clears pasteIn and applies the menu-visibility rules of Button3_Click.
        pasteIn = 0
        Button3_Click(Me, e)

    End Sub

    Private Sub RichTextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles RichTextBox1.KeyDown
        'INSERT

        On Error Resume Next

        ' Insert toggles insertOn between 0 and 1 before the early exit, so the flag follows every
        ' Insert press even while the menu strip is shown.
        If e.KeyCode = Keys.Insert Then
            If insertOn = 1 Then
                insertOn = 0
            Else
                insertOn = 1
            End If
        End If

        ' While MenuStrip0 is visible, the menu logic and the form-wide key handler are skipped
        ' for this key.
        If MenuStrip0.Visible = True Then Exit Sub

        Button3_Click(Me, e)
        Form2_KeyDown(Me, e)

        ' Alt (Keys.Menu) outside full screen hides the other menus and shows MenuStrip0.
        If e.KeyCode = Keys.Menu And GanzerBildschirmToolStripMenuItem.Checked = False Then
            hideMenus()
            MenuStrip0.Visible = True
        End If

    End Sub

    Private Sub RichTextBox1_KeyUp(sender As Object, e As KeyEventArgs) Handles RichTextBox1.KeyUp
        On Error Resume Next

        ' noSyntaxUpdateNeeded above 0 blocks scheduling of highlighting; letters, Enter and Space
        ' clear a value of 2, navigation and modifier keys and digits 1 and 3–7 leave it
        ' unchanged, and any other key sets 0.
        If e.KeyCode >= Keys.A And e.KeyCode <= Keys.Z Then
            If noSyntaxUpdateNeeded = 2 Then
                noSyntaxUpdateNeeded = 0
            End If
        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Space Or e.KeyCode = Keys.ShiftKey Or e.KeyCode = Keys.ControlKey Or e.KeyCode = Keys.Menu Or e.KeyCode = Keys.CapsLock Or e.KeyCode = Keys.PageUp Or e.KeyCode = Keys.PageDown Or e.KeyCode = Keys.End Or e.KeyCode = Keys.Home Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.D1 Or e.KeyCode = Keys.D3 Or e.KeyCode = Keys.D4 Or e.KeyCode = Keys.D5 Or e.KeyCode = Keys.D6 Or e.KeyCode = Keys.D7 Then
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Space Then
                If noSyntaxUpdateNeeded = 2 Then
                    noSyntaxUpdateNeeded = 0
                End If
            End If
        Else
            noSyntaxUpdateNeeded = 0
        End If

        ' Any active selection sets the flag to 2. Example: after Shift+Right selects text, Timer2
        ' stays off; a letter typed over it resets the flag to 0 and, with highlighting checked,
        ' restarts Timer2.
        If RichTextBox1.SelectionLength > 0 Then noSyntaxUpdateNeeded = 2

        updateStatus()

        If SyntaxHervorhebungToolStripButton.Checked = True Then
            ' Timer2 is always stopped first and restarted only when the flag is 0, so every
            ' qualifying key postpones highlighting by a full interval.
            Timer2.Enabled = False
            If noSyntaxUpdateNeeded > 0 Then Exit Sub
            Timer2.Enabled = True
        End If

    End Sub

    Private Sub RichTextBox1_LinkClicked(sender As Object, e As LinkClickedEventArgs) Handles RichTextBox1.LinkClicked
        'Fragen, ob externe Anwendung gestartet werden soll, wenn man mit der Maus auf einen im Dokument eingebetteten Link klickt

        On Error Resume Next

        Dim c0 As Integer = 0

        For Each c As Char In e.LinkText
            If AscW(c) > &HFF Then
                c0 = 1
                Exit For
            End If
        Next

        If Strings.Left(LCase(e.LinkText), 7) = "file://" Then
            c0 = 2
        End If

        Dim j As Object

        If Form3.lang.Text = "1" Then
            'English
            If c0 = 2 Then
                j = MsgBox("This link points to a file located on your PC." & Chr(13) & Chr(10) & "This is a potential security risk. Visit anyway?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Warning")
            End If
            If c0 = 1 Then
                j = MsgBox("This link contains characters that may visually resemble normal letters but originate from different scripts. This may be an indication of a deceptive link." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "This is a potential security risk. Visit anyway?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Warning")
            End If
            If c0 = 0 Then
                j = MsgBox("Do you want to visit """ & e.LinkText & """ now?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Open Link")
            End If
        Else
            'Deutsch
            If c0 = 2 Then
                j = MsgBox("Dieser Link verweist auf eine Datei, die sich auf Ihrem PC befindet." & Chr(13) & Chr(10) & "Das ist ein potentielles Sicherheitsrisiko. Trotzdem besuchen?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Warnung")
            End If
            If c0 = 1 Then
                j = MsgBox("Dieser Link enthält Zeichen, die möglicherweise optisch normalen Buchstaben ähneln, aber aus anderen Schriftsystemen stammen. Dies kann ein Hinweis auf einen täuschenden Link sein." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Das ist ein potentielles Sicherheitsrisiko. Trotzdem besuchen?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Warnung")
            End If
            If c0 = 0 Then
                j = MsgBox("Möchten Sie """ & e.LinkText & """ jetzt besuchen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Link öffnen")
            End If
        End If

5:
        ' Only a Yes answer opens the link.
        If j = MsgBoxResult.Yes Then
            Dim d As String
            Me.Cursor = Cursors.WaitCursor
            d = e.LinkText
            If LCase(Strings.Left(d, 6)) = "ftp://" Then GoTo 10
            If LCase(Strings.Left(d, 7)) = "http://" Then GoTo 10
            If LCase(Strings.Left(d, 8)) = "https://" Then GoTo 10
            If LCase(Strings.Left(d, 7)) = "file://" Then GoTo 10
            d = "http://" & d
10:
            ' Double quotes are removed before the link is wrapped in quotes, so it reaches
            ' explorer as one quoted argument.
            d = Replace(d, Chr(34), "")
            Shell("explorer " & Chr(34) & d & Chr(34), AppWinStyle.NormalFocus)
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    Private Sub RichTextBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles RichTextBox1.MouseDown
        'Nur aus RTF: Durch Klick auf "Vollständigen Text anzeigen" in RTF wird Text aus der anderen Sprache angezeigt.

        On Error Resume Next

        hideMenus()
        Button3_Click(Me, e)

        ' When the open file is eula_en.rtf in the application directory (compared
        ' case-insensitively) and the click puts the caret inside either fixed character range,
        ' the executable in that directory is started with the German file plus "/v", CheckBox1 is
        ' unchecked and this form closes.
        If LCase(dateiName) = LCase(My.Application.Info.DirectoryPath & "\eula_en.rtf") Then
            If RichTextBox1.SelectionStart >= 353 And RichTextBox1.SelectionStart <= 378 Or RichTextBox1.SelectionStart >= 525 And RichTextBox1.SelectionStart <= 555 Then
                Shell(My.Application.Info.DirectoryPath & "\OCEdit.exe " & My.Application.Info.DirectoryPath & "\EULA_DE.rtf/v", AppWinStyle.NormalFocus)
                CheckBox1.Checked = False
                Me.Close()
            End If
        End If
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        'Menüleiste anzeigen

        On Error Resume Next

        ' With Show_Menu_always at 0 (also the default) or in full screen, a visible MenuStrip0 is
        ' hidden and the routine exits there, so ViewMenu and Timer1 are left untouched on that
        ' path; Panel3 moves to 1.5 times the toolstripLeft width.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 0 Or GanzerBildschirmToolStripMenuItem.Checked = True Then
            Panel3.Left = CInt(Fix(Form3.toolstripLeft.Width * 1.5))

            'nicht immer anzeigen:
            If MenuStrip0.Visible = True Then
                MenuStrip0.Visible = False
                Exit Sub
            End If
        Else

            'Immer anzeigen, wenn nicht Ganzer Bildschirm
            MenuStrip0.Visible = True
            Panel3.Left = Form3.toolstripLeft.Width
        End If

        ViewMenu.Visible = False

        Timer1.Enabled = False
        Timer1.Enabled = True
    End Sub


    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        'Cancel Find/Replace

        On Error Resume Next

        ' Clearing AcceptButton stops Enter from triggering the find buttons once the panel is
        ' hidden.
        AcceptButton = Nothing
        Panel2.Visible = False

        ' Layout is recomputed at once instead of through Timer1, then focus returns to the active
        ' editor and Escape is bound to Button10 again.
        Resizing()

        If isCSV = 1 Then
            DataGridView1.Focus()
        Else
            RichTextBox1.Focus()
        End If

        Me.CancelButton = Button10
    End Sub
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        'Cancel Replace All

        On Error Resume Next

        ' Runs the same close steps as Button2_Click.
        AcceptButton = Nothing
        Panel2.Visible = False

        Resizing()

        If isCSV = 1 Then
            DataGridView1.Focus()
        Else
            RichTextBox1.Focus()
        End If

        Me.CancelButton = Button10
    End Sub
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        'Finden

        On Error Resume Next

        ' Go-to for the panel's number field; empty input does nothing.
        If TextBox4.Text = "" Then Exit Sub

        If isCSV = 1 Then
            'Element im CSV-Raster finden
            If CInt(TextBox4.Text) > DataGridView1.Rows.Count Then
                DataGridView1.CurrentCell = DataGridView1.Item(0, DataGridView1.Rows.Count - 1)
                DataGridView1.Focus()
            Else
                If CInt(TextBox4.Text) < 1 Then
                    DataGridView1.CurrentCell = DataGridView1.Item(0, 0)
                Else
                    DataGridView1.CurrentCell = DataGridView1.Item(0, CInt(TextBox4.Text) - 1)
                End If
                DataGridView1.Focus()
            End If
        Else
            'normale TextBox
            RichTextBox1.SelectionLength = 0

            ' Position mode puts the caret at value - 1, or at 0 for values below 1.
            If ComboBox1.Text = "Position" Then

                If CLng(TextBox4.Text) < 1 Then
                    RichTextBox1.SelectionStart = 0
                Else
                    If CLng(TextBox4.Text) > RichTextBox1.SelectionStart Then
                        RichTextBox1.SelectionStart = CLng(TextBox4.Text) - 1
                    Else
                        RichTextBox1.SelectionStart = CLng(TextBox4.Text) - 1
                    End If
                End If

            Else

                If CLng(TextBox4.Text) <= 1 Then
                    RichTextBox1.SelectionStart = 0
                Else
                    For i As Integer = 1 To Len(RichTextBox1.Text)
                        If RichTextBox1.GetLineFromCharIndex(i) + 1 = CLng(TextBox4.Text) Then
                            RichTextBox1.SelectionStart = i
                            RichTextBox1.Focus()
                            GoTo 10
                        End If
                    Next
                    RichTextBox1.SelectionStart = Len(RichTextBox1.Text)
                End If

            End If

10:
            updateStatus()

            RichTextBox1.Focus()
        End If
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        'Suchen nach Text in Datei

        On Error Resume Next

        If TextBox1.Text = "" Then Exit Sub

        ' thruOnceMem remembers the last search kind; coming from another kind resets thruOnce so
        ' the wrap prompt is offered again.
        If thruOnceMem = "find" Then

        Else
            thruOnce = 0
            thruOnceMem = "find"
        End If

        If isCSV = 1 Then

            Dim q2 As Integer
            Dim m2 As Object

5:
            ' Grid search starts at the row after the current cell's row and checks every column,
            ' so other cells of the current row are not searched; CheckBox2 chooses binary
            ' (case-sensitive) or text comparison, and each cell value gets a leading space.
            q2 = DataGridView1.CurrentCell.RowIndex
6:

            For i As Integer = q2 + 1 To DataGridView1.Rows.Count - 1
                For u As Integer = 0 To DataGridView1.Columns.Count - 1
                    m2 = 0
                    If CheckBox2.Checked Then
                        m2 = InStr(1, " " + DataGridView1.Rows(i).Cells(u).Value, TextBox1.Text, CompareMethod.Binary)
                    Else
                        m2 = InStr(1, " " + DataGridView1.Rows(i).Cells(u).Value, TextBox1.Text, CompareMethod.Text)
                    End If

                    If m2 > 0 Then
                        ' The first hit becomes the current cell, so the next call continues below
                        ' that row.
                        DataGridView1.CurrentCell = DataGridView1.Item(u, i)
                        q2 = i
                        Exit Sub
                    End If
                Next
            Next

            ' After one wrap, thruOnce is 1 and a further miss only shows the end-of-document
            ' message.
            If thruOnce = 1 Then
                'Schon einmal durchgegangen
                If Form3.lang.Text = "1" Then
                    MsgBox("The end of the document has been reached.", MsgBoxStyle.Information, "Find")
                Else
                    MsgBox("Das Dokumentenende ist erreicht.", MsgBoxStyle.Information, "Suchen")
                End If
            Else
                Dim j2 As Object
                If Form3.lang.Text = "1" Then
                    j2 = MsgBox("The end of the document has been reached. Do you want to continue from the beginning of the document?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Find")
                Else
                    j2 = MsgBox("Das Dokumentenende ist erreicht. Möchten Sie am Anfang des Dokuments fortfahren?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Suchen")
                End If

                ' On Yes, q2 = -1 makes the loop restart at row 0, and thruOnce = 1 limits the
                ' next miss to the message.
                If j2 = MsgBoxResult.Yes Then
                    DataGridView1.CurrentCell = DataGridView1.Item(0, 0)
                    q2 = -1
                    m2 = 0
                    thruOnce = 1
                    GoTo 6
                Else
                    Exit Sub
                End If

            End If

        Else

            Dim n As Integer

            ' n stays 0 only when the caret is at index 0 with no selection, so the search then
            ' starts at the first character.
            If RichTextBox1.SelectionStart + RichTextBox1.SelectionLength = 0 Then

            Else
                ' InStr is 1-based, so SelectionStart + 1 is the current match. With a selection,
                ' +2 starts one character later, so the same match is not found again.
                n = RichTextBox1.SelectionStart + If(RichTextBox1.SelectionLength > 0, 2, 1)
            End If

            Dim g1 As Integer
10:
            g1 = 0
            If n = 0 Then
                If CheckBox2.Checked Then
                    g1 = InStr(1, RichTextBox1.Text, TextBox1.Text, CompareMethod.Binary)
                Else
                    ' Case-insensitive search lowercases both strings and then compares them
                    ' binary.
                    g1 = InStr(1, LCase(RichTextBox1.Text), LCase(TextBox1.Text), CompareMethod.Binary)
                End If
                If g1 = 0 Then GoTo 15
                ' Example: text "abc", search "b". InStr gives 2, and 2 - 1 = index 1, from 1-based
                ' to 0-based.
                RichTextBox1.SelectionStart = g1 - 1
                ' The match is left selected with the search text's length, so the next Find
                ' starts one character after its start.
                RichTextBox1.SelectionLength = Len(TextBox1.Text)
            Else
                If CheckBox2.Checked Then
                    g1 = InStr(n, RichTextBox1.Text, TextBox1.Text, CompareMethod.Binary)
                Else
                    g1 = InStr(n, LCase(RichTextBox1.Text), LCase(TextBox1.Text), CompareMethod.Binary)
                End If

                If g1 = 0 Then GoTo 15
                If g1 = 0 Then GoTo 15
                RichTextBox1.SelectionStart = g1 - 1
                RichTextBox1.SelectionLength = Len(TextBox1.Text)
            End If

15:
            ' g1 is 0 when no match was found from n to the end of the text.
            If g1 = 0 Then

                If thruOnce = 1 Then
                    'Schon einmal durchgegangen
                    If Form3.lang.Text = "1" Then
                        MsgBox("The end of the document has been reached.", MsgBoxStyle.Information, "Find")
                    Else
                        MsgBox("Das Dokumentenende ist erreicht.", MsgBoxStyle.Information, "Suchen")
                    End If

                Else

                    Dim j As Object
                    If Form3.lang.Text = "1" Then
                        j = MsgBox("The end of the document has been reached. Do you want to continue from the beginning of the document?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Find")
                    Else
                        j = MsgBox("Das Dokumentenende ist erreicht. Möchten Sie am Anfang des Dokuments fortfahren?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Suchen")
                    End If

                    If j = MsgBoxResult.Yes Then
                        thruOnce = 1
                        RichTextBox1.SelectionStart = 0
                        RichTextBox1.SelectionLength = 0
                        If CheckBox2.Checked Then
                            ' On a wrap the term is first checked at index 0 and selected there;
                            ' otherwise n = 2 and the search reruns from the second character,
                            ' since position 1 was just tested.
                            If Strings.Left(RichTextBox1.Text, Len(TextBox1.Text)) = TextBox1.Text Then
                                RichTextBox1.SelectionLength = Len(TextBox1.Text)
                            Else
                                n = 2
                                GoTo 10
                            End If
                        Else
                            If LCase(Strings.Left(RichTextBox1.Text, Len(TextBox1.Text))) = LCase(TextBox1.Text) Then
                                RichTextBox1.SelectionLength = Len(TextBox1.Text)
                            Else
                                n = 2
                                GoTo 10
                            End If
                        End If
                    End If

                End If

            End If

        End If
    End Sub
End Class
