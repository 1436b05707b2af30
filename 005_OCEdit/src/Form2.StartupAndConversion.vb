' Runs the startup of an editor window and switches its text box between plain-text and rich-text
' modes. Form2_Load passes a chain of exit checks (command-line switch, stored settings, Wine,
' OneDrive, external editor, removable-drive and trial checks). It then applies registry settings,
' loads the file named on the command line, localizes the UI to English when Form3.lang holds "1",
' and finally starts the periodic timers. convertToText rebuilds the box's content as plain text
' in one template font through Form3.editField. convertToRichtext only sets flags and menu
' visibility. Both methods share the isRichtext and isViewOnly state with the rest of the form.
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.IO
Imports System.Windows.Forms
Imports System.Runtime.CompilerServices
Imports Microsoft.VisualBasic.FileIO
Imports System.Text

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Every failing statement below is skipped. Examples are MkDir on an existing folder and
        ' file I/O on a missing .inf file, so the load continues instead of throwing.
        On Error Resume Next
        ' With the "/prepare" argument, in any letter case, the process ends before any window or
        ' setting is touched.
        If LCase(Command()) = "/prepare" Then
            Application.Exit()
            Exit Sub
        End If
        If GetSetting("Operation Center x64 Platform", "Temporary", "Quit_all", "0") = 1 Then
            Application.Exit()
            Exit Sub
        End If
        ' The mere presence of the Software\Wine key under the current user makes the application
        ' exit.
        If My.Computer.Registry.CurrentUser.OpenSubKey("Software\Wine") IsNot Nothing Then
            Application.Exit()
            Exit Sub
        End If
        ' Cuts the last 9 characters off the Documents path, so "C:\Users\X\Documents" becomes
        ' "C:\Users\X\". The search below then looks for "C:\Users\X\onedrive\" inside the program
        ' folder, case-insensitively.
        Dim homenetto As String = Strings.Left(SpecialDirectories.MyDocuments, Len(SpecialDirectories.MyDocuments) - 9)
        If InStr(" " & My.Application.Info.DirectoryPath & "\", homenetto & "onedrive\", CompareMethod.Text) > 0 Then
            MsgBox("Operation Center kann nicht von OneDrive ausgeführt werden / Operation Center cannot be run from OneDrive", MsgBoxStyle.Critical, "Operation Center")
            End
        End If
        ' When an individual editor path is stored and the call is not a "/v" view request, that
        ' program is started with the unchanged command line and this instance quits. Shell does
        ' not wait for the other program.
        If GetSetting("Operation Center x64 Platform", "Settings", "Individual_Editor", "") <> "" Then
            If LCase(Strings.Right(Command, 2)) <> "/v" Then
                If My.Computer.FileSystem.FileExists(GetSetting("Operation Center x64 Platform", "Settings", "Individual_Editor", "")) = True Then
                    Cursor = Cursors.WaitCursor
                    Shell("""" & GetSetting("Operation Center x64 Platform", "Settings", "Individual_Editor", "") & """ " & Command, AppWinStyle.NormalFocus)
                    Cursor = Cursors.Arrow
                    Application.Exit()
                    Exit Sub
                End If
            End If
        End If
        If GetSetting("Operation Center x64 Platform", "Boot", "Language", "") = "EN" Then
            Form3.lang.Text = "1"
        End If
        ' k becomes 1 when the drive whose first two characters (letter and colon) match the
        ' program folder is not a fixed drive.
        Dim k As Integer = 0
        Dim dinf As DriveInfo() = DriveInfo.GetDrives()
        For Each dInf1 As DriveInfo In dinf
            If LCase(Strings.Left(dInf1.Name, 2)) = LCase(Strings.Left(My.Application.Info.DirectoryPath, 2)) Then
                If dInf1.DriveType = DriveType.Fixed Then Continue For
                k = 1
            End If
        Next
        ' On a non-fixed drive, startup continues only if the first line of OC-all-CPUs.inf equals
        ' the fixed string. A missing file leaves the variable empty and leads to exit.
        If k = 1 Then
            FileOpen(19, My.Application.Info.DirectoryPath & "\OC-all-CPUs.inf", OpenMode.Input)
            Dim frequentOCChanger As String = LineInput(19)
            FileClose(19)
            If frequentOCChanger = "6400000008020400800000000105a_00000000ccccc813000000000007800" Then GoTo 10
            Application.Exit()
            End
        ElseIf GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000103a_00000000ccccc813000000000007800" And GetSetting("Operation Center x64 Platform", "Settings", "Day", "22") > 21 Then
            If LCase(Strings.Right(Command, 2)) = "/v" Then GoTo 10
            If Form3.lang.Text = "1" Then
                MsgBox("The trial period has expired. We would be pleased to welcome you as a user of the full version!", MsgBoxStyle.Critical, "Operation Center")
            Else
                MsgBox("Die Testphase ist abgelaufen. Wir würden uns freuen, Sie als Nutzer der Vollversion begrüßen zu dürfen!", MsgBoxStyle.Information, "Operation Center")
            End If
            Application.Exit()
            End
        End If
10:
        setFontArt(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", "8"))
        ' Creates the per-user folders; if they already exist, the error is swallowed.
        MkDir(SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\")
        MkDir(SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\")
        ' A trailing "/v" marks view-only mode and is cut from the copy of the command line.
        ' Quotes are then stripped so the remainder can be used as a plain path.
        If LCase(Strings.Right(Command, 2)) = "/v" Then
            isViewOnly = 1
            commandCopy = Strings.Left(Command, Len(Command) - 2)
        Else
            commandCopy = Command()
        End If
        commandCopy = commandCopy.Replace("""", "")
        Form15.checkContrast()
        loadDesign()
        ' Stored options are applied by calling the menu click handler, reusing the same code that
        ' runs when the user clicks it.
        If GetSetting("Operation Center x64 Platform", "Settings", "Editor_Augenschonend", "0") = 1 Then
            AugenschonendeFarbpaletteToolStripMenuItem_Click(Me, e)
        End If
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add("Position")
        If Form3.lang.Text = "1" Then ComboBox1.Items.Add("Line") Else ComboBox1.Items.Add("Zeile")
        ComboBox1.Text = "Position"
        ' In view mode, the whole text gets a 76-pixel indent on both sides. The selection is then
        ' collapsed so nothing stays highlighted.
        If LCase(Strings.Right(Command, 2)) = "/v" Then
            RichTextBox1.SelectAll()
            RichTextBox1.SelectionIndent = 76
            RichTextBox1.SelectionRightIndent = 76
            RichTextBox1.SelectionLength = 0
        End If
        ' The undo history and changed flag are reset so that setup work is neither undoable nor
        ' counted as an unsaved edit.
        RichTextBox1.ClearUndo()
        changed = 0
        If isViewOnly = 1 Then
            If Form3.lang.Text = "1" Then Me.Text = "untitled – View" Else Me.Text = "unbenannt – Betrachten"
        Else
            If Form3.lang.Text = "1" Then Me.Text = "untitled – Edit" Else Me.Text = "unbenannt – Bearbeiten"
        End If
        updateStatus()
        ' A stored 0 is first rewritten to 1, then the click handler is invoked. The option is
        ' applied through the handler's own path rather than set directly.
        If GetSetting("Operation Center x64 Platform", "Settings", "Editor_Seitenbreite_begrenzen", "1") = 0 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Editor_Seitenbreite_begrenzen", "1")
            SeitenbreiteBegrenzenToolStripMenuItem_Click(Me, e)
        End If
        ' The box starts in plain-text mode before any file is loaded.
        convertToText()
        ' With no file argument, the window is marked fresh. Editor and grid fonts become one
        ' point larger than the menu font.
        If commandCopy = "" Then
            freshWindow = 1
            RichTextBox1.Font = New Font(RichTextBox1.Font.Name, SeitenbreiteBegrenzenToolStripMenuItem.Font.Size + 1)
            DataGridView1.Font = New Font(DataGridView1.Font.Name, SeitenbreiteBegrenzenToolStripMenuItem.Font.Size + 1)
        Else
            If My.Computer.FileSystem.FileExists(commandCopy) = True Then
                loadAtStart(commandCopy)
            Else
                ' A missing file gets a message titled for view or edit mode in the current
                ' language. The process then exits with changed cleared.
                If LCase(Strings.Right(Command, 2)) = "/v" Then
                    If Form3.lang.Text = "1" Then MsgBox("The file """ & commandCopy & """ does not exist anymore.", MsgBoxStyle.Critical, "View") Else MsgBox("Die Datei """ & commandCopy & """ existiert nicht mehr.", MsgBoxStyle.Critical, "Betrachten")
                Else
                    If Form3.lang.Text = "1" Then MsgBox("The file """ & commandCopy & """ does not exist anymore.", MsgBoxStyle.Critical, "Edit") Else MsgBox("Die Datei """ & commandCopy & """ existiert nicht mehr.", MsgBoxStyle.Critical, "Bearbeiten")
                End If
                changed = 0
                Application.Exit()
                Exit Sub
            End If
        End If
        ' Cleared again because loading the file must not leave the document marked as modified.
        changed = 0
        ' Same pattern as the page-width option: reset the stored value to 1 and let the click
        ' handler apply it.
        If GetSetting("Operation Center x64 Platform", "Settings", "Editor_Statusanzeige", "1") = 0 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Editor_Statusanzeige", "1")
            StatusanzeigeToolStripButton_Click(Me, e)
        Else
            updateStatus()
        End If
        ' In view-only mode, the professional-editing toggle is hidden. Otherwise the professional
        ' bar appears when Editor_Prof is 1.
        If isViewOnly = 1 Then
            ToolStripButton11.Visible = False
        Else
            If GetSetting("Operation Center x64 Platform", "Settings", "Editor_Prof", "0") = 1 Then
                professionalBar.Visible = True
                ToolStripButton11.Checked = True
            End If
        End If
        ' Panel3's left edge is shifted by the width of Form3's left toolstrip, or by 1.5 times
        ' that width when the main menu is hidden.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", "0") = 1 Then
            Panel3.Left = Form3.toolstripLeft.Width
        Else
            MenuStrip0.Visible = False
            Panel3.Left = CInt(Fix(Form3.toolstripLeft.Width * 1.5))
        End If

        ' German captions come from the designer. Only the English language flag "1" replaces them
        ' here.
        If Form3.lang.Text = "1" Then
            DateiToolStripMenuItem.Text = "&File"
            BearbeitenToolStripMenuItem.Text = "&Edit"
            SuchenToolStripMenuItem1.Text = "&Search"
            ExtrasToolStripMenuItem.Text = "E&xtras"
            EinfügenToolStripMenuItem1.Text = "&Insert"
            FormatToolStripMenuItem.Text = "Forma&t"
            NeuToolStripMenuItem1.Text = "&New"
            ÖffnenToolStripMenuItem1.Text = "&Open..."
            SpeichernToolStripMenuItem1.Text = "&Save"
            SpeichernunterToolStripMenuItem.Text = "S&ave As..."
            DruckenToolStripMenuItem1.Text = "&Print..."
            EigenschaftenToolStripMenuItem.Text = "P&roperties"
            SchließenToolStripMenuItem.Text = "&Close"
            RückgängigToolStripMenuItem1.Text = "&Undo"
            WiederholenToolStripMenuItem1.Text = "&Redo"
            AusschneidenToolStripMenuItem1.Text = "Cu&t"
            EinfügenToolStripMenuItem2.Text = "&Paste"
            KopierenToolStripMenuItem1.Text = "&Copy"
            LöschenToolStripMenuItem1.Text = "&Delete"
            OhneFormatierungToolStripMenuItem.Text = "&Without Formatting"
            KopierenToolStripMenuItem2.Text = "&Copy"
            EinfügenToolStripMenuItem3.Text = "&Paste"
            AllesmarkierenToolStripMenuItem.Text = "Select &All"
            AuswahlvorÄnderungenSchützenToolStripMenuItem.Text = "&Protect Selection from Changes"
            SuchenToolStripMenuItem2.Text = "&Find..."
            ErsetzenToolStripMenuItem1.Text = "&Replace..."
            GeheZuToolStripMenuItem1.Text = "&Go To..."
            AnsichtToolStripMenuItem.Text = "&View"
            AugenschonendeFarbpaletteToolStripMenuItem.Text = "&Eye-Friendly Color Palette"
            LesemodusToolStripMenuItem.Text = "&Reading Mode"
            GanzerBildschirmToolStripMenuItem.Text = "F&ull Page View"
            AufzählungszeichenToolStripMenuItem.Text = "&Bullet Points"
            DatumUhrzeitToolStripMenuItem.Text = "&Date && Time..."
            BildToolStripMenuItem.Text = "&Image..."
            ZeichenToolStripMenuItem.Text = "&Special Character..."
            SchriftartToolStripMenuItem.Text = "&Font..."
            AbsatzToolStripMenuItem.Text = "&Paragraph..."
            AusrichtungToolStripMenuItem.Text = "&Aligmnent"
            LinksbündigToolStripMenuItem.Text = "&Left"
            RechtsbündigToolStripMenuItem.Text = "&Right"
            ZentriertToolStripMenuItem.Text = "&Center"
            BlocksatzToolStripMenuItem.Text = "&Justified"
            GroßUndKleinschreibungToolStripMenuItem.Text = "&Upper and Lower Case"
            InGroßbuchstabenUmwandelnToolStripMenuItem.Text = "Convert to &Upper Case"
            InKleinbuchstabenUmwandelnToolStripMenuItem.Text = "Convert to &Lower Case"
            DenErstenBuchstabenGroßschreibenToolStripMenuItem.Text = "Convert First Letter of a &Word to Upper Case"
            DenErstenBuchstabenEinesSatzesGroßschreibenToolStripMenuItem.Text = "Convert First Letter of a &Sentence to Upper Case"
            AnomalienKorrigierenToolStripMenuItem.Text = "Remove &Anomalies..."
            HäufigeRechtschreibfehlerKorrigierenToolStripMenuItem.Text = "&Find Frequent Spelling Mistakes..."
            AufOffeneKlammernPrüfenToolStripMenuItem.Text = "Check for Open &Brackets"
            CodeformatierenToolStripMenuItem.Text = "&Format Code"
            SortierenToolStripMenuItem.Text = "S&ort..."
            ASCIICodeTabelleToolStripMenuItem.Text = "&ASCII Code Table"
            SymboleUndEmojisToolStripMenuItem.Text = "&Symbols and Emojis"
            TextbausteineToolStripMenuItem.Text = "&Text Modules"
            ErweiterteZwischenablageToolStripMenuItem.Text = "E&xtended Clipboard"
            OperationCenterHilfeToolStripMenuItem.Text = "Operation Center &Help"
            SeitenbreiteBegrenzenToolStripMenuItem.Text = "&Limit Page Width"
            StatusanzeigeToolStripButton.Text = "&Status Display"
            ToolStripLabel2.Text = "   Upper and Lower Case:"
            ToolStripButton7.Text = "   Convert to &Lower Case"
            ToolStripButton8.Text = "   Convert to &Upper Case"
            ToolStripButton6.Text = "   Convert &First Letter to Upper Case"
            ToolStripButton5.Text = "   Sort..."
            ToolStripButton9.Text = "   Add Text at the Beginning of Every Line..."
            ToolStripButton19.Text = "   Add Text at the End of Every Line..."
            ToolStripButton12.Text = "   Remove Duplicates..."
            ToolStripButton13.Text = "   Select All"
            ToolStripButton14.Text = "   Remove Line Breaks"
            ToolStripButton16.Text = "   Replace Line Breaks with Text..."
            ToolStripLabel3.Text = "   Editing Lists:"
            ToolStripButton10.Text = "   Remove Multiple Empty Lines"
            ToolStripButton17.Text = "   Remove All Empty Lines"
            ToolStripButton22.Text = "   Remove Spaces at the Beginning and End"
            ToolStripButton18.Text = "   Remove Multiple Space Characters"
            ToolStripButton21.Text = "   Cut Off Lines..."
            ToolStripButton11.Text = "&Professional Editing"
            SyntaxHervorhebungToolStripButton.Text = "Syntax &Highlighting"
            ToolStripButton11.Text = "&Professional Editing"
            RückgängigToolStripMenuItem.Text = "&Undo"
            WiederholenToolStripMenuItem.Text = "&Redo"
            AusschneidenToolStripMenuItem.Text = "Cu&t"
            EinfügenToolStripMenuItem.Text = "&Paste"
            KopierenToolStripMenuItem.Text = "&Copy"
            LöschenToolStripMenuItem.Text = "&Delete"
            SuchenToolStripMenuItem.Text = "&Find..."
            ErsetzenToolStripMenuItem.Text = "&Replace..."
            GeheZuToolStripMenuItem.Text = "&Go To..."
            ToolStripButton1.ToolTipText = "Copy"
            ToolStripButton2.ToolTipText = "Find"
            ToolStripButton20.ToolTipText = "Paste"
            ToolStripButton3.ToolTipText = "Delete"
            StatusanzeigeToolStripMenuItem.Text = "&Status Display"
            ProfessionelleBearbeitungToolStripMenuItem.Text = "&Professional Editing"
            TabPage1.Text = "Find"
            TabPage2.Text = "Replace"
            TabPage3.Text = "Go To"
            Button2.Text = "Cancel"
            Button5.Text = "Cancel"
            Button8.Text = "Cancel"
            Button7.Text = "&Count all appearances"
            Button9.Text = "&Replace"
            Button4.Text = "Replace &all"
            LinkLabel1.Text = "Clear both input fields"
            Label1.Text = "Find what:"
            CheckBox1.Text = "&Match case"
            CheckBox2.Text = "&Match case"
            Label2.Text = "Find what:"
            Label3.Text = "Replace with:"
            Label5.Text = "Unit:"
            Label4.Text = "Value:"
            ToolStripButton4.ToolTipText = "Save"
            ToolStripButton1.ToolTipText = "Copy"
            ToolStripButton20.ToolTipText = "Paste"
            ToolStripButton3.ToolTipText = "Delete"
            ToolStripButton2.ToolTipText = "Find"
            ToolStripButton4.AccessibleDescription = "Save"
            ToolStripButton1.AccessibleDescription = "Copy"
            ToolStripButton20.AccessibleDescription = "Paste"
            ToolStripButton3.AccessibleDescription = "Delete"
            ToolStripButton2.AccessibleDescription = "Find"
            Label14.Text = "Apparently, this file is UTF-8 encoded, which can lead to display errors with special characters."
            LinkLabel2.Text = "Open this file with UTF-8 now"
        End If

        ' Places LinkLabel2 after Label14 with a gap equal to Label14's left margin. For example,
        ' Left 10 and Width 300 gives 320, which is 10 pixels past the label's end.
        LinkLabel2.Left = Label14.Left * 2 + Label14.Width

        ' For one specific stored "$$$" value, the extended clipboard and text modules are hidden
        ' and ToolStrip2 is disabled.
        If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400800000000105a_00000000cccdc813000000550007800" Then
            ErweiterteZwischenablageToolStripMenuItem.Visible = False
            TextbausteineToolStripMenuItem.Visible = False
            ToolStrip2.Enabled = False
        End If

        Dim ttip As New ToolTip
        If Form3.lang.Text = "1" Then
            ttip.SetToolTip(PictureBox9, "Close")
            PictureBox9.AccessibleDescription = "Close"
        Else
            ttip.SetToolTip(PictureBox9, "Schließen")
        End If

        Dim callThread As Integer = 0

        ' Files ending in .txt, .rtf or .csv never get syntax highlighting at startup. For other
        ' names, the stored option checks the button and schedules Timer6 at the end of the load.
        If LCase(Strings.Right(dateiName, 4)) = ".txt" Or LCase(Strings.Right(dateiName, 4)) = ".rtf" Or LCase(Strings.Right(dateiName, 4)) = ".csv" Then
        ElseIf GetSetting("Operation Center x64 Platform", "Settings", "Editor_Syntaxhervorhebung", "0") = 1 Then
            SyntaxHervorhebungToolStripButton.Checked = True
            callThread = 1
        End If

        ' The menu height is captured while AutoSize is still on. The full-width option can then
        ' freeze the menu at that height after turning AutoSize off.
        origMenuHeight = MenuStrip1.Height
        If GetSetting("Operation Center x64 Platform", "Settings", "Menu_Full_Width", "0") = 1 Then
            MenuStrip1.AutoSize = False
            MenuStrip1.Height = origMenuHeight
            lastMenuAutosize = 1
        End If

        confirm.Left = LinkLabel1.Left + LinkLabel1.Width

        limiterLeft.Width = 1
        limiterRight.Width = 1

        ' Records the window size as it stands after setup.
        standardWidth = Me.Width
        standardHeight = Me.Height

        ' One tick's work runs immediately so it is in effect before the timer fires for the first
        ' time.
        Timer5_Tick(Me, e)

        ' Removes the temporary UTF-8 marker so a stale value does not affect this window.
        DeleteSetting("Operation Center x64 Platform", "Temporary", "is_UTF8")

        ' Without fading, opacity is set directly to 0.99 or 1. Otherwise the form is shown and
        ' messages are pumped until Timer8 is disabled again. The load does not continue past the
        ' loop until that happens.
        If GetSetting("Operation Center x64 Platform", "Settings", "Main_Windows_no_Fading", "0") = 1 Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Main_Windows_transparent", "0") = 1 Then Opacity = 0.99 Else Opacity = 1
        Else
            Me.Show()
            Application.DoEvents()
            Timer8.Enabled = True
            Do
                Application.DoEvents()
            Loop While Timer8.Enabled = True
        End If

20:
        ' Timers start only at the very end, after the layout and the file are in place.
        Timer3.Enabled = True
        Timer4.Enabled = True
        Timer5.Enabled = True
        If callThread = 1 Then
            Timer6.Enabled = True
        End If

    End Sub


    ''' <summary>
    ''' Switches only the mode flag and, in view-only mode, the menu items for formatted paste. The
    ''' box content is not converted.
    ''' </summary>
    Public Sub convertToRichtext()
        On Error Resume Next
        isRichtext = 1
        If isViewOnly = 1 Then
            convertToViewOnly()
            OhneFormatierungToolStripMenuItem.Visible = True
            EinfügenToolStripMenuItem3.Visible = False
            ToolStripMenuItem8.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Copies the plain text into Form3.editField and gives all of it Form3.fontTemplate's font.
    ''' Its RTF then replaces the box content, so every previous formatting is dropped. Because the
    ''' text itself is identical, the saved selection (for example start 5, length 3) still points
    ''' at the same characters when restored. Syntax highlighting and view-only styling are applied
    ''' again afterwards because the RTF swap removes them.
    ''' </summary>
    Public Sub convertToText()
        On Error Resume Next
        isRichtext = 0
        SyntaxHervorhebungToolStripButton.Enabled = True
        Dim positionStart As Integer = RichTextBox1.SelectionStart
        Dim positionLength As Integer = RichTextBox1.SelectionLength
        Form3.editField.Text = RichTextBox1.Text
        Form3.editField.SelectAll()
        Form3.editField.SelectionFont = Form3.fontTemplate.Font
        RichTextBox1.Rtf = Form3.editField.Rtf
        RichTextBox1.SelectionStart = positionStart
        RichTextBox1.SelectionLength = positionLength
        syntaxHervorhebung()
        If isViewOnly = 1 Then convertToViewOnly()
    End Sub

End Class
