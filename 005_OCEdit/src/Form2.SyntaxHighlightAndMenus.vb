' Colors delimited spans in the editor text, shows a one-time notice for DOCX and ODT files, and
' routes toolbar, grid and menu events to the form's editing routines. Timer2 triggers
' highlighting, which recolors a copy of RichTextBox1's RTF in Form3.editField and then copies the
' result back in one step, restoring selection and modified flag. Timer3 shows the notice once,
' using registry flags that stay set afterwards. Menu handlers first call checkHideMenu, which
' decides from a setting and the full-screen item whether the menu strip stays visible, and then
' call the matching routine.
Imports System.IO

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

#Region "Syntaxhervorhebung"

    ''' <summary>
    ''' Skipped entirely for rich text, so formatting the user applied is not overwritten. Four
    ''' passes run in order (angle brackets, quotes, parentheses, square brackets), each scanning
    ''' from 50000 characters before the caret to the end of the text. A later pass overrides an
    ''' earlier color where ranges overlap, so quotes inside angle brackets end up blue.
    ''' </summary>
    Sub syntaxHervorhebung()
        On Error Resume Next

        'Syntaxhervorhebung durchführen:
        If isRichtext = 1 Then Exit Sub 'Sofort beenden, falls Datei Richtext ist

        Dim u8s%
        u8s = 0
        ' Records whether u8Label was showing so it can be shown again after RichTextBox1 is
        ' reloaded.
        If u8Label.Visible = True Then u8s = 1

        Dim changed2
        ' Saved and written back at the end so recoloring leaves the document's modified flag as
        ' it was before.
        changed2 = changed

        ' Caret position and selection length, reapplied after the recolored RTF replaces the
        ' editor content.
        Dim hl% = RichTextBox1.SelectionStart
        Dim hf% = RichTextBox1.SelectionLength

        'Übertrage interimTB (Rich) in Temp-RTF um Aktuallisieren von Form3 abzufangen
        Form3.editField.Clear()
        Form3.editField.Rtf = RichTextBox1.Rtf
        Form3.editField.SelectAll()
        ' Resets the whole copy to dark gray first, so spans whose delimiters were deleted lose
        ' their old color.
        Form3.editField.SelectionColor = System.Drawing.Color.FromArgb(32, 32, 32) 'Standardwerte setzen

        'Im Sichtbereich: Markiere alles, was sich im spitzen Klammern befindet
        Dim stopwatch
        Dim test$
        ' Plain text of the copy; InStr positions are 1-based, which is why each span starts at s1
        ' - 1 in the RichTextBox.
        test = Form3.editField.Text

        Dim zeichensuche As Integer
        zeichensuche = 0
        Dim s1
        Dim suchstart As Integer
        ' Example: caret at 30000 gives 1 after clamping; caret at 120000 gives 70000. There is no
        ' upper bound, so each pass runs to the end of the text.
        suchstart = hl - 50000 'nach oben
        If suchstart < 1 Then suchstart = 1
        ' Milliseconds since a fixed date, taken once before the angle-bracket loop and compared
        ' on every iteration.
        stopwatch = DateTime.UtcNow.Subtract(New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds()
10:         s1 = 0
        s1 = InStr(suchstart, test, "<")
        ' After more than 2000 ms the angle-bracket pass stops, and zeichensuche records where it
        ' was; the later passes then stop at any match past that position. If the limit is never
        ' hit, zeichensuche stays 0 and the later passes are uncapped.
        If stopwatch + 2000 < DateTime.UtcNow.Subtract(New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds() Then
            s1 = 0
            zeichensuche = suchstart
        End If
        If s1 > 0 Then
            Dim s2%
            s2 = 0
            ' Searches from the "<" itself, so an unmatched "<" ends the pass. Example: "a <b> c"
            ' gives s1=3, s2=5, so start 2 and length 3 color "<b>".
            s2 = InStr(s1, test, ">")
            If s2 > 0 Then
                Form3.editField.SelectionStart = s1 - 1
                Form3.editField.SelectionLength = (s2 - s1) + 1
                Form3.editField.SelectionColor = System.Drawing.Color.Green
                ' The next search begins at the ">", which cannot match "<", so no span is found
                ' twice.
                suchstart = s2
                GoTo 10
            End If
        End If

        'Im Sichtbereich: Markiere alles, was sich im Anführungszeichen befindet
        suchstart = hl - 50000 'nach oben
        If suchstart < 1 Then suchstart = 1
20:         s1 = 0
        s1 = InStr(suchstart, test, Chr(34))
        If zeichensuche > 0 And s1 > zeichensuche Then s1 = 0
        If s1 > 0 Then
            Dim s2%
            s2 = 0
            ' Starts one past the opening quote so it is not taken as its own closing quote.
            ' Example: x "ab" y gives s1=3, s2=6, start 2, length 4.
            s2 = InStr(s1 + 1, test, Chr(34))
            If s2 > 0 Then
                Form3.editField.SelectionStart = s1 - 1
                Form3.editField.SelectionLength = (s2 - s1) + 1
                Form3.editField.SelectionColor = System.Drawing.Color.Blue
                ' Skips past the closing quote so it is not reused as the next opening quote.
                suchstart = s2 + 1
                GoTo 20
            End If
        End If

        'Im Sichtbereich: Markiere alles, was sich in runden Klammern befindet
        suchstart = hl - 50000 'nach oben
        If suchstart < 1 Then suchstart = 1
30:         s1 = 0
        s1 = InStr(suchstart, test, "(")
        If zeichensuche > 0 And s1 > zeichensuche Then s1 = 0
        If s1 > 0 Then
            Dim s2%
            s2 = 0
            ' The first ")" after the "(" closes the span, so nesting is not tracked: in "(a(b)c)"
            ' only "(a(b)" is colored.
            s2 = InStr(s1, test, ")")
            If s2 > 0 Then
                Form3.editField.SelectionStart = s1 - 1
                Form3.editField.SelectionLength = (s2 - s1) + 1
                Form3.editField.SelectionColor = System.Drawing.Color.Peru
                suchstart = s2
                GoTo 30
            End If
        End If

        'Im Sichtbereich: Markiere alles, was sich in quadratischen Klammern befindet
        suchstart = hl - 50000 'nach oben
        If suchstart < 1 Then suchstart = 1
40:         s1 = 0
        ' Square brackets get the same color as parentheses; this pass runs last, so it wins on
        ' overlaps.
        s1 = InStr(suchstart, test, "[")
        If zeichensuche > 0 And s1 > zeichensuche Then s1 = 0
        If s1 > 0 Then
            Dim s2%
            s2 = 0
            s2 = InStr(s1, test, "]")
            If s2 > 0 Then
                Form3.editField.SelectionStart = s1 - 1
                Form3.editField.SelectionLength = (s2 - s1) + 1
                Form3.editField.SelectionColor = System.Drawing.Color.Peru
                suchstart = s2
                GoTo 40
            End If
        End If

        RichTextBox1.Clear()
        ' The editor content is replaced only once, after all passes are done on the copy.
        RichTextBox1.Rtf = Form3.editField.Rtf
        If u8s = 1 Then u8Label.Visible = True
        RichTextBox1.SelectionStart = hl
        RichTextBox1.SelectionLength = hf

        changed = changed2
        ' Set after every completed run, including one that stopped at the time limit.
        noSyntaxUpdateNeeded = 1

    End Sub

    ''' <summary>
    ''' One-shot: the timer is disabled first so it does not fire again while highlighting runs; the
    ''' cursor shows busy during the run.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick

        On Error Resume Next
        Timer2.Enabled = False

        Me.Cursor = Cursors.AppStarting

        syntaxHervorhebung()

        Me.Cursor = Cursors.Arrow


    End Sub

#End Region

#Region "BetrachtenHinweis"

    ''' <summary>
    ''' One-shot, like Timer2; it shows at most one notice and then returns focus to the editor.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick

        On Error Resume Next
        Timer3.Enabled = False

        ' A command line ending in "/v" (any case) means view mode; only file names ending in
        ' .docx or .odt get the view notice.
        If LCase(Microsoft.VisualBasic.Right(Command(), 2)) = "/v" Then

            If LCase(Microsoft.VisualBasic.Right(dateiName, 5)) = ".docx" Or
               LCase(Microsoft.VisualBasic.Right(dateiName, 4)) = ".odt" Then

                ' Defaults to 0 and is stored as 1 after showing, so each notice appears once per
                ' user. Form3.lang "1" selects English text, anything else German.
                If GetSetting("Operation Center x64 Platform", "Settings", "Docx_Notice_Done", 0) = 0 Then
                    If Form3.lang.Text = "1" Then
                        MsgBox("DOCX and ODT documents are displayed in a simplified form.", vbInformation, "View")
                    Else
                        MsgBox("DOCX- und ODT-Dokumente werden in vereinfachter Form angezeigt.", vbInformation, "Betrachten")
                    End If
                    SaveSetting("Operation Center x64 Platform", "Settings", "Docx_Notice_Done", 1)
                End If
            End If
        ElseIf isDocx = 1 Then

            ' A separate flag, so the edit-mode notice is shown once independently of the
            ' view-mode notice.
            If GetSetting("Operation Center x64 Platform", "Settings", "Docx_Notice2_Done", 0) = 0 Then
                If Form3.lang.Text = "1" Then
                    MsgBox("DOCX and ODT documents are displayed in a simplified form. They are opened as new document and must be saved in another file format.", vbInformation, "Edit")
                Else
                    MsgBox("DOCX- und ODT-Dokumente werden in vereinfachter Form angezeigt. Sie werden als neues Dokument geöffnet und müssen in einem anderen Dateiformat gespeichert werden.", vbInformation, "Bearbeiten")
                End If
                SaveSetting("Operation Center x64 Platform", "Settings", "Docx_Notice2_Done", 1)
            End If
        End If

        RichTextBox1.Focus()

    End Sub

#End Region

#Region "MenuToolStrip"

    Private Sub StatusanzeigeToolStripButton_Click(sender As Object, e As EventArgs) Handles StatusanzeigeToolStripButton.Click

        On Error Resume Next

        ViewMenu.Visible = False

        ' Status display defaults to on (1). Turning it off clears the label and shrinks the
        ' bottom spacer to a quarter of the measured status bar height; turning it on restores the
        ' full height and refreshes the text.
        If GetSetting("Operation Center x64 Platform", "Settings", "Editor_Statusanzeige", 1) = 1 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Editor_Statusanzeige", 0)
            StatusanzeigeToolStripButton.Checked = False
            statusLabel.Text = ""
            Abstand_unten.Height = Form3.statusBar_Measure.Height \ 4
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Editor_Statusanzeige", 1)
            StatusanzeigeToolStripButton.Checked = True
            Abstand_unten.Height = Form3.statusBar_Measure.Height
            updateStatus()

        End If

        ' Relayout after the spacer height changes.
        Resizing()
        RichTextBox1.Focus()

    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        'kopieren
        On Error Resume Next
        Kopieren()

    End Sub

    Private Sub ToolStripButton20_Click(sender As Object, e As EventArgs) Handles ToolStripButton20.Click
        'einfügen
        On Error Resume Next
        Einfügen()

    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        'löschen
        On Error Resume Next

        Löschen()

    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        'suchen
        On Error Resume Next
        ' Shows the search panel on its first tab. Disabling and re-enabling Timer1 restarts its
        ' interval from zero.
        Panel2.Visible = True
        TabControl1.SelectedTab = TabControl1.TabPages(0)
        TextBox1.Focus()
        Timer1.Enabled = False
        Timer1.Enabled = True

    End Sub

    Private Sub TextBox1_GotFocus(sender As Object, e As EventArgs) Handles TextBox1.GotFocus

        On Error Resume Next
        ' pasteIn records which of the four text boxes (1 to 4) last had focus. AcceptButton makes
        ' Enter press Button1 while this box is focused.
        pasteIn = 1
        TextBox1.SelectAll()
        AcceptButton = Button1

    End Sub

    Private Sub TextBox1_LostFocus(sender As Object, e As EventArgs) Handles TextBox1.LostFocus

        On Error Resume Next

        AcceptButton = Nothing

    End Sub

    Private Sub TextBox2_GotFocus(sender As Object, e As EventArgs) Handles TextBox2.GotFocus

        On Error Resume Next
        pasteIn = 2
        TextBox2.SelectAll()
        ' TextBox2 and TextBox3 both send Enter to Button9; TextBox4 sends it to Button6.
        AcceptButton = Button9

    End Sub

    Private Sub TextBox3_GotFocus(sender As Object, e As EventArgs) Handles TextBox3.GotFocus

        On Error Resume Next
        pasteIn = 3
        TextBox3.SelectAll()
        AcceptButton = Button9

    End Sub

    Private Sub TextBox4_GotFocus(sender As Object, e As EventArgs) Handles TextBox4.GotFocus

        On Error Resume Next
        pasteIn = 4
        TextBox4.SelectAll()
        AcceptButton = Button6

    End Sub

#End Region

#Region "DataGrid"

    ''' <summary>
    ''' Double-clicking a cell opens its value in the modal Form10 editor unless the document is
    ''' view-only.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick

        On Error Resume Next

        'Falls modus Ansicht, sofort ende
        If isViewOnly = 1 Then Exit Sub

        Form10.TextBox1.Text = DataGridView1.CurrentCell.Value()
        Form10.initForm()
        Form10.ShowDialog()

    End Sub

    ''' <summary>
    ''' Marks the document modified, clears freshWindow and refreshes the status display.
    ''' </summary>
    Sub afterFieldEdit()

        On Error Resume Next

        changed = 1
        freshWindow = 0
        updateStatus()

    End Sub

    Private Sub DataGridView1_CurrentCellChanged(sender As Object, e As EventArgs) Handles DataGridView1.CurrentCellChanged

        On Error Resume Next

        updateStatus()

    End Sub

    Private Sub DataGridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyDown

        On Error Resume Next

        ' Enter opens the same cell editor as a double click. Other keys, while the menu strip is
        ' hidden, go to Button3_Click and the form's own KeyDown; Alt (Keys.Menu) shows the menu
        ' unless full screen is checked.
        If e.KeyCode = Keys.Enter Then
            'Enter: Zeile editieren

            'Falls modus Ansicht, sofort ende
            If isViewOnly = 1 Then Exit Sub

            Form10.TextBox1.Text = DataGridView1.CurrentCell.Value()
            Form10.initForm()
            Form10.ShowDialog()

        Else
            'menu ausblenden, sofortige bearbeitung, wenn darunter schon geklickt wird... etc.

            'Falls menu schon sichtbar, ende!
            If MenuStrip0.Visible = True Then Exit Sub
            Button3_Click(Me, e)
            Form2_KeyDown(Me, e)
            If e.KeyCode = Keys.Menu And GanzerBildschirmToolStripMenuItem.Checked = False Then MenuStrip0.Visible = True

        End If

    End Sub

    Private Sub DataGridView1_MouseDown(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseDown

        On Error Resume Next

        hideMenus()

    End Sub

#End Region

#Region "Menü"


    Private Sub ZentriertToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZentriertToolStripMenuItem.Click

        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()

        ' Alignment needs rich text, so isRichtext becomes 1, and syntaxHervorhebung then exits at
        ' once for this document.
        RichTextBox1.SelectionAlignment = HorizontalAlignment.Center
        changed = 1
        isRichtext = 1
        updateStatus()

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub NeuToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles NeuToolStripMenuItem1.Click

        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()

        ' Starts a separate editor instance from the application folder without waiting for it.
        Shell(My.Application.Info.DirectoryPath & "\OCEdit.exe", AppWinStyle.NormalFocus, False)
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub ÖffnenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ÖffnenToolStripMenuItem1.Click

        On Error Resume Next
        checkHideMenu()
        Öffnen()

    End Sub

    Private Sub SpeichernToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles SpeichernToolStripMenuItem1.Click

        On Error Resume Next
        checkHideMenu()

        ' CSV documents are written back to the current file name through saveCSV instead of the
        ' normal save.
        If isCSV = 1 Then
            saveCSV(dateiName)
        Else
            Speichern()
        End If

    End Sub

    Private Sub SpeichernunterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpeichernunterToolStripMenuItem.Click

        On Error Resume Next
        checkHideMenu()
        speichernUnter()

    End Sub


    Private Sub RückgängigToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles RückgängigToolStripMenuItem1.Click

        On Error Resume Next
        checkHideMenu()
        Rückgängig()

    End Sub

    Private Sub AusschneidenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AusschneidenToolStripMenuItem1.Click

        On Error Resume Next
        checkHideMenu()
        Ausschneiden()

    End Sub

    Private Sub KopierenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles KopierenToolStripMenuItem1.Click

        On Error Resume Next
        checkHideMenu()
        Kopieren()

    End Sub

    Private Sub EinfügenToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles EinfügenToolStripMenuItem2.Click

        On Error Resume Next
        checkHideMenu()
        Einfügen()

    End Sub

    Private Sub LöschenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles LöschenToolStripMenuItem1.Click

        On Error Resume Next
        checkHideMenu()
        Löschen()

    End Sub

    Private Sub SuchenToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles SuchenToolStripMenuItem2.Click

        On Error Resume Next
        checkHideMenu()
        Suchen()

    End Sub

    Private Sub ErsetzenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ErsetzenToolStripMenuItem1.Click

        On Error Resume Next
        checkHideMenu()
        Ersetzen()

    End Sub

    Private Sub GeheZuToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles GeheZuToolStripMenuItem1.Click

        On Error Resume Next
        checkHideMenu()
        GeheZu()

    End Sub

    Sub checkHideMenu()
        On Error Resume Next
        ' The menu is hidden when the setting is 0 (the default) or full screen is on. Panel3 then
        ' moves to 1.5 times the toolstrip width, truncated: a width of 41 gives 61; otherwise it
        ' sits at exactly that width.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 0 Or GanzerBildschirmToolStripMenuItem.Checked = True Then
            MenuStrip0.Visible = False
            Panel3.Left = CInt(Fix(Form3.toolstripLeft.Width * 1.5))
        Else
            MenuStrip0.Visible = True
            Panel3.Left = Form3.toolstripLeft.Width
        End If
        ViewMenu.Visible = False

    End Sub

    Private Sub AnomalienKorrigierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnomalienKorrigierenToolStripMenuItem.Click

        On Error Resume Next
        checkHideMenu()
        Form1.initForm()
        Form1.ShowDialog()

    End Sub

    Private Sub ASCIICodeTabelleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ASCIICodeTabelleToolStripMenuItem.Click

        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()

        ' Launches the external helper with the /ascii argument, without waiting.
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /ascii", AppWinStyle.NormalFocus, False)
        Me.Cursor = Cursors.Arrow
        On Error Resume Next

    End Sub

    Private Sub TextbausteineToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TextbausteineToolStripMenuItem.Click

        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()

        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /textbausteine", AppWinStyle.NormalFocus, False)
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub DatumUhrzeitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DatumUhrzeitToolStripMenuItem.Click

        On Error Resume Next
        checkHideMenu()

        Form5.initForm()
        Form5.ShowDialog()

    End Sub

    Private Sub BildToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BildToolStripMenuItem.Click

        On Error Resume Next
        checkHideMenu()

        ' Filter and title follow the language setting; the first filter entry lists every
        ' supported image type.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.DefaultExt = "*.bmp;*.dib;*.jpg;*.jpe;*.jpeg;*.jfif;*.png;*.tif;*.tiff"
        If Form3.lang.Text = "1" Then
            OpenFileDialog1.Filter = "All Supported Graphics Formats|*.bmp;*.dib;*.jpg;*.jpe;*.jpeg;*.jfif;*.png;*.tif;*.tiff|Bitmaps (*.bmp,*.dib)|*.bmp;*.dib|JPEG Files (*.jpg,*.jpe;*.jpeg)|*.jpg;*.jpe;*.jpeg;*.jfif|PNG Files (*.png)|*.png|TIFF Files (*.tif,*.tiff)|*.tif;*.tiff|All Files (*.*)|*.*"
        Else
            OpenFileDialog1.Filter = "Alle unterstützten Grafikformate|*.bmp;*.dib;*.jpg;*.jpe;*.jpeg;*.jfif;*.png;*.tif;*.tiff|Bitmaps (*.bmp,*.dib)|*.bmp;*.dib|JPEG-Dateien (*.jpg,*.jpe;*.jpeg)|*.jpg;*.jpe;*.jpeg;*.jfif|PNG-Dateien (*.png)|*.png|TIFF-Dateien (*.tif,*.tiff)|*.tif;*.tiff|Alle Dateien (*.*)|*.*"
        End If
        If Form3.lang.Text = "1" Then
            OpenFileDialog1.Title = "Insert Image"
        Else
            OpenFileDialog1.Title = "Bild einfügen"
        End If

        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            Me.Cursor = Cursors.WaitCursor
            Dim isClipboard%
            isClipboard = 0
            ' A clipboard image is kept in Form3.oldClipboard before insertPicture runs and is put
            ' back afterwards.
            If Clipboard.ContainsImage Then
                isClipboard = 1
                Form3.oldClipboard.Image = Clipboard.GetImage
            End If

            insertPicture(OpenFileDialog1.FileName)
            If isClipboard = 1 Then
                'falls bild in zwischenablage ist, Auslöser Paste-Event unterdrücken
                Clipboard.SetImage(Form3.oldClipboard.Image)
            End If
            ' Stepping the caret back one and then forward one sets SelectionStart again to its
            ' position after the insertion.
            RichTextBox1.SelectionStart = RichTextBox1.SelectionStart - 1
            RichTextBox1.SelectionStart = RichTextBox1.SelectionStart + 1

            Me.Cursor = Cursors.Arrow

        End If

    End Sub

#End Region

End Class
