' Opens a file given by path into the form's editor and picks the loader from the file's
' extension. CSV goes to loadCSV. DOCX and ODT are converted to RTF by the external
' OCPreviewExt.exe through a temporary file, RTF is loaded directly, and anything else is read as
' text, either as UTF-8 or as plain text with a check for signs of misread UTF-8. The converter is
' driven through registry settings under "Operation Center x64 Platform", which this code writes
' before starting it and polls afterwards. After loading, the shared fields changed, dateiName,
' isDocx and isUTF8 are set, the window title is built, and the open and save dialogs start in the
' file's folder. Messages are English when Form3.lang.Text is "1" and German otherwise.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On Error Resume Next means no exception leaves this method: a failing line is skipped and
    ''' execution goes on. Each file read is therefore wrapped in Err.Clear and an Err.Number check,
    ''' which records the failure in hasError so it can be reported near the end.
    ''' </summary>
    Sub loadAtStart(dn As String)
        On Error Resume Next
        If Not My.Computer.FileSystem.FileExists(dn) Then
            If Form3.lang.Text = "1" Then
                MsgBox("The file """ & dn & """ does not exist anymore.", MsgBoxStyle.Critical, "Edit")
            Else
                MsgBox("Die Datei """ & dn & """ existiert nicht mehr.", MsgBoxStyle.Critical, "Bearbeiten")
            End If
            ' A missing file only raises the message and resets changed; dateiName, the title and
            ' the box contents are left as they were.
            changed = 0
        Else
            Dim hasError As Integer = 0
            ' Extensions are compared on the lower-cased tail of the path, so "DATA.CSV" also
            ' matches. The CSV case leaves through Exit Sub and skips the title, dateiName and
            ' changed handling at the end.
            If LCase(Strings.Right(dn, 4)) = ".csv" Then
                '' Spreadsheet
                loadCSV(dn)
                Exit Sub
            ElseIf LCase(Strings.Right(dn, 5)) = ".docx" = True Or LCase(Strings.Right(dn, 4)) = ".odt" = True Then
                ''' DOCX or ODT
                Dim docxPath As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"
                ' The path handed to the converter goes into the xmldoc_preview setting; the same
                ' value is polled below, and the wait ends once it reads empty.
                SaveSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview", dn)
                SaveSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview_mode", 0)
                ' The image width limit is divided by the measured DPI width taken as a
                ' percentage, but only above 105. For example, a maxImageWidth of 600 with a
                ' dpiMeasure width of 150 gives 600 / 1.5 = 400, while a measure of 100 passes 600
                ' unchanged.
                If Not Form3.dpiMeasure.Width <= 105 Then
                    SaveSetting("Operation Center x64 Platform", "Temporary", "docx_image_width_limiter", Form3.maxImageWidth.Width / (Form3.dpiMeasure.Width / 100))
                Else
                    SaveSetting("Operation Center x64 Platform", "Temporary", "docx_image_width_limiter", Form3.maxImageWidth.Width)
                End If
                ' Shell starts the converter hidden and returns at once, so the loop below is what
                ' waits for it to finish.
                Call Shell(My.Application.Info.DirectoryPath & "\OCPreviewExt.exe /xmldoc_preview", AppWinStyle.Hide)
                Dim docXMLError As Integer = 0
                Dim docXMLErrorTimer As Double = 0
                ' Elapsed time is counted in milliseconds from a fixed reference point; the loop
                ' compares the current count against this start value plus 60000, a one-minute
                ' limit.
                docXMLErrorTimer = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
                Do
                    ' GetSetting without a default returns an empty string when the value is
                    ' missing, so the wait ends both when the value is blanked and when it is
                    ' gone; DeleteSetting then removes any empty leftover. The check repeats with
                    ' no pause between reads.
                    If GetSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview") = "" Then
                        DeleteSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview")
                        Exit Do
                    ElseIf docXMLErrorTimer + 60000 <= (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
                        ' After a minute with the value still set, docXMLError marks a timeout,
                        ' which is acted on only after the read below.
                        docXMLError = 1
                        Exit Do
                    End If
                Loop
8:
                ' The box is reset to editable and emptied, so only a /v command line makes it
                ' read-only again after this load.
                RichTextBox1.ReadOnly = False
                RichTextBox1.Clear()
                ' The preview file is read before the timeout flag is checked. If the file is
                ' missing or unreadable, hasError is set and the box stays cleared.
                Err.Clear()
                ' The converter's output is read as ASCII and assigned as RTF markup, so the box
                ' shows the formatted document rather than its raw text.
                RichTextBox1.Rtf = My.Computer.FileSystem.ReadAllText(docxPath & "~preview.tmp", System.Text.Encoding.ASCII)
                If Err.Number > 0 Then
                    hasError = 1
                End If
                ' Command() returns the process's command-line argument string; if it ends with
                ' "/v" in any letter case, the loaded document is made read-only.
                If LCase(Strings.Right(Command(), 2)) = "/v" Then
                    RichTextBox1.ReadOnly = True
                End If
                If docXMLError = 1 Then
                    If Form3.lang.Text = "1" Then
                        MsgBox("The file """ & dn & """ could not be loaded.", MsgBoxStyle.Critical, "View")
                    Else
                        MsgBox("Die Datei """ & dn & """ konnte nicht geladen werden.", MsgBoxStyle.Critical, "Betrachten")
                    End If
                    ' A timeout ends the whole application rather than leaving an empty editor
                    ' open.
                    Application.Exit()
                    Exit Sub
                End If
                ' isDocx flags that the content came through the converter; the temporary preview
                ' file is deleted only on this path, after the content is in the box.
                isDocx = 1
                convertToRichtext()
                My.Computer.FileSystem.DeleteFile(docxPath & "~preview.tmp")
            ElseIf LCase(Strings.Right(dn, 4)) = ".rtf" Then
                ' Unlike the DOCX branch, convertToRichtext runs before the content is loaded; the
                ' file itself is then read as ASCII and applied as RTF markup.
                convertToRichtext()
                RichTextBox1.ReadOnly = False
                RichTextBox1.Clear()
                Err.Clear()
                RichTextBox1.Rtf = My.Computer.FileSystem.ReadAllText(dn, System.Text.Encoding.ASCII)
                If Err.Number > 0 Then
                    hasError = 1
                End If
                If LCase(Strings.Right(Command(), 2)) = "/v" Then
                    RichTextBox1.ReadOnly = True
                End If
            Else
                ' Text files use one point more than the SeitenbreiteBegrenzenToolStripMenuItem
                ' font, so 9 pt becomes 10 pt, for both the rich text box and the grid.
                RichTextBox1.Font = New Font(RichTextBox1.Font.Name, (SeitenbreiteBegrenzenToolStripMenuItem.Font.Size + 1))
                DataGridView1.Font = New Font(DataGridView1.Font.Name, (SeitenbreiteBegrenzenToolStripMenuItem.Font.Size + 1))
                convertToText()

                ''' UTF-8
                If GetSetting("Operation Center x64 Platform", "Settings", "Editor_UTF8_as_Default", 0) = 1 Then
                    If GetSetting("Operation Center x64 Platform", "Temporary", "is_UTF8", 0) = 0 Then
                        SaveSetting("Operation Center x64 Platform", "Temporary", "is_UTF8", 1)
                    End If
                End If
                If GetSetting("Operation Center x64 Platform", "Temporary", "is_UTF8", 0) = 2 Then
                    DeleteSetting("Operation Center x64 Platform", "Temporary", "is_UTF8")
                End If

                ' Only a stored 1 selects the UTF-8 read; isUTF8 records the choice for the rest
                ' of the form.
                If GetSetting("Operation Center x64 Platform", "Temporary", "is_UTF8", 0) = 1 Then
                    isUTF8 = 1
                    Err.Clear()
                    RichTextBox1.Text = My.Computer.FileSystem.ReadAllText(dn, System.Text.Encoding.UTF8)
                    If Err.Number > 0 Then
                        hasError = 1
                    End If
                    ' Selecting all text lets the font and, in view mode, the 76-pixel left and
                    ' right indents apply to every paragraph. Setting SelectionLength to 0
                    ' afterwards collapses the selection so nothing stays highlighted.
                    RichTextBox1.SelectAll()
                    RichTextBox1.Font = New Font(RichTextBox1.Font.Name, (SeitenbreiteBegrenzenToolStripMenuItem.Font.Size + 1))
                    If LCase(Strings.Right(Command(), 2)) = "/v" Then
                        RichTextBox1.SelectionIndent = 76
                        RichTextBox1.SelectionRightIndent = 76
                    End If
                    RichTextBox1.SelectionLength = 0
                Else

                    Err.Clear()
                    ' LoadFile with PlainText does not decode the bytes as UTF-8, so UTF-8
                    ' accented letters can appear as two-character sequences; the checks below
                    ' look for such sequences.
                    RichTextBox1.LoadFile(dn, RichTextBoxStreamType.PlainText)
                    If Err.Number > 0 Then
                        hasError = 1
                    End If
                    ' isUTF8_convert and code_sourceFile are 0/1 flags. code_sourceFile limits the
                    ' sequence search to the listed text-like extensions, each matched on the
                    ' lower-cased tail of the path.
                    Dim isUTF8_convert As Integer = 0
                    Dim code_sourceFile As Integer = 0
                    If LCase(Strings.Right(dn, 4)) = ".asm" Then
                        code_sourceFile = 1
                    End If
                    If LCase(Strings.Right(dn, 4)) = ".asp" Then
                        code_sourceFile = 1
                    End If
                    If LCase(Strings.Right(dn, 4)) = ".bas" Then
                        code_sourceFile = 1
                    End If
                    If LCase(Strings.Right(dn, 4)) = ".bat" Then
                        code_sourceFile = 1
                    End If
                    If LCase(Strings.Right(dn, 2)) = ".c" Then
                        code_sourceFile = 1
                    End If
                    If LCase(Strings.Right(dn, 4)) = ".cpp" Then
                        code_sourceFile = 1
                    End If
                    If LCase(Strings.Right(dn, 3)) = ".cs" Then
                        code_sourceFile = 1
                    End If
                    If LCase(Strings.Right(dn, 4)) = ".css" Then
                        code_sourceFile = 1
                    End If
                    If LCase(Strings.Right(dn, 4)) = ".diz" Then
                        code_sourceFile = 1
                    End If
                    If LCase(Strings.Right(dn, 5)) = ".html" Then
                        code_sourceFile = 1
                    End If
                    If LCase(Strings.Right(dn, 4)) = ".htm" Then
                        code_sourceFile = 1
                    End If
                    If LCase(Strings.Right(dn, 4)) = ".inf" Then
                        code_sourceFile = 1
                    End If
                    If LCase(Strings.Right(dn, 4)) = ".ini" Then
                        code_sourceFile = 1
                    End If
                    If LCase(Strings.Right(dn, 4)) = ".log" Then
                        code_sourceFile = 1
                    End If
                    If LCase(Strings.Right(dn, 5)) = ".java" Then
                        code_sourceFile = 1
                    End If
                    If LCase(Strings.Right(dn, 4)) = ".jsp" Then
                        code_sourceFile = 1
                    End If
                    If LCase(Strings.Right(dn, 3)) = ".js" Then
                        code_sourceFile = 1
                    End If
                    If LCase(Strings.Right(dn, 3)) = ".md" Then
                        code_sourceFile = 1
                    End If
                    If LCase(Strings.Right(dn, 4)) = ".mkd" Then
                        code_sourceFile = 1
                    End If
                    If LCase(Strings.Right(dn, 9)) = ".markdown" Then
                        code_sourceFile = 1
                    End If
                    If LCase(Strings.Right(dn, 4)) = ".nfo" Then
                        code_sourceFile = 1
                    End If
                    If LCase(Strings.Right(dn, 4)) = ".php" Then
                        code_sourceFile = 1
                    End If
                    If LCase(Strings.Right(dn, 3)) = ".py" Then
                        code_sourceFile = 1
                    End If
                    If LCase(Strings.Right(dn, 4)) = ".pyw" Then
                        code_sourceFile = 1
                    End If
                    If LCase(Strings.Right(dn, 4)) = ".reg" Then
                        code_sourceFile = 1
                    End If
                    If LCase(Strings.Right(dn, 4)) = ".rtf" Then
                        code_sourceFile = 1
                    End If
                    If LCase(Strings.Right(dn, 4)) = ".sql" Then
                        code_sourceFile = 1
                    End If
                    If LCase(Strings.Right(dn, 4)) = ".txt" Then
                        code_sourceFile = 1
                    End If
                    If LCase(Strings.Right(dn, 4)) = ".url" Then
                        code_sourceFile = 1
                    End If
                    If LCase(Strings.Right(dn, 3)) = ".vb" Then
                        code_sourceFile = 1
                    End If
                    If LCase(Strings.Right(dn, 4)) = ".vbs" Then
                        code_sourceFile = 1
                    End If
                    If LCase(Strings.Right(dn, 4)) = ".yml" Then
                        code_sourceFile = 1
                    End If
                    If LCase(Strings.Right(dn, 4)) = ".xml" Then
                        code_sourceFile = 1
                    End If
                    If code_sourceFile = 1 Then
                        ' Each pair starting with Ã or â€ is what a UTF-8 encoded accented letter
                        ' or symbol looks like when its bytes are read as single-byte characters.
                        ' The ElseIf chain stops at the first pair found and keeps only the flag,
                        ' not which pair matched.
                        If InStr(RichTextBox1.Text, "Ã¤") > 0 Then
                            isUTF8_convert = 1
                        ElseIf InStr(RichTextBox1.Text, "Ã¶") > 0 Then
                            isUTF8_convert = 1
                        ElseIf InStr(RichTextBox1.Text, "Ã¼") > 0 Then
                            isUTF8_convert = 1
                        ElseIf InStr(RichTextBox1.Text, "Ã„") > 0 Then
                            isUTF8_convert = 1
                        ElseIf InStr(RichTextBox1.Text, "Ã–") > 0 Then
                            isUTF8_convert = 1
                        ElseIf InStr(RichTextBox1.Text, "Ãœ") > 0 Then
                            isUTF8_convert = 1
                        ElseIf InStr(RichTextBox1.Text, "ÃŸ") > 0 Then
                            isUTF8_convert = 1
                        ElseIf InStr(RichTextBox1.Text, "Ã¡") > 0 Then
                            isUTF8_convert = 1
                        ElseIf InStr(RichTextBox1.Text, "Ã¢") > 0 Then
                            isUTF8_convert = 1
                        ElseIf InStr(RichTextBox1.Text, "Ã©") > 0 Then
                            isUTF8_convert = 1
                        ElseIf InStr(RichTextBox1.Text, "Ãª") > 0 Then
                            isUTF8_convert = 1
                        ElseIf InStr(RichTextBox1.Text, "Ã¨") > 0 Then
                            isUTF8_convert = 1
                        ElseIf InStr(RichTextBox1.Text, "Ã" & ChrW(173)) > 0 Then
                            isUTF8_convert = 1
                        ElseIf InStr(RichTextBox1.Text, "Ã®") > 0 Then
                            isUTF8_convert = 1
                        ElseIf InStr(RichTextBox1.Text, "Ã¬") > 0 Then
                            isUTF8_convert = 1
                        ElseIf InStr(RichTextBox1.Text, "Ã³") > 0 Then
                            isUTF8_convert = 1
                        ElseIf InStr(RichTextBox1.Text, "Ã´") > 0 Then
                            isUTF8_convert = 1
                        ElseIf InStr(RichTextBox1.Text, "Ã²") > 0 Then
                            isUTF8_convert = 1
                        ElseIf InStr(RichTextBox1.Text, "Ãº") > 0 Then
                            isUTF8_convert = 1
                        ElseIf InStr(RichTextBox1.Text, "Ã»") > 0 Then
                            isUTF8_convert = 1
                        ElseIf InStr(RichTextBox1.Text, "Ã¹") > 0 Then
                            isUTF8_convert = 1
                        ElseIf InStr(RichTextBox1.Text, "Ã‚") > 0 Then
                            isUTF8_convert = 1
                        ElseIf InStr(RichTextBox1.Text, "Ã€") > 0 Then
                            isUTF8_convert = 1
                        ElseIf InStr(RichTextBox1.Text, "Ã‰") > 0 Then
                            isUTF8_convert = 1
                        ElseIf InStr(RichTextBox1.Text, "ÃŠ") > 0 Then
                            isUTF8_convert = 1
                        ElseIf InStr(RichTextBox1.Text, "Ãˆ") > 0 Then
                            isUTF8_convert = 1
                        ElseIf InStr(RichTextBox1.Text, "ÃŽ") > 0 Then
                            isUTF8_convert = 1
                        ElseIf InStr(RichTextBox1.Text, "ÃŒ") > 0 Then
                            isUTF8_convert = 1
                        ElseIf InStr(RichTextBox1.Text, "Ã’") > 0 Then
                            isUTF8_convert = 1
                        ElseIf InStr(RichTextBox1.Text, "Ãš") > 0 Then
                            isUTF8_convert = 1
                        ElseIf InStr(RichTextBox1.Text, "Ã›") > 0 Then
                            isUTF8_convert = 1
                        ElseIf InStr(RichTextBox1.Text, "Ã™") > 0 Then
                            isUTF8_convert = 1
                        ElseIf InStr(RichTextBox1.Text, "â€ž") > 0 Then
                            isUTF8_convert = 1
                        ElseIf InStr(RichTextBox1.Text, "â€œ") > 0 Then
                            isUTF8_convert = 1
                        ElseIf InStr(RichTextBox1.Text, "â€") > 0 Then
                            isUTF8_convert = 1
                        ElseIf InStr(RichTextBox1.Text, "â€¢") > 0 Then
                            isUTF8_convert = 1
                        ElseIf InStr(RichTextBox1.Text, "â‚¬") > 0 Then
                            isUTF8_convert = 1
                        ElseIf InStr(RichTextBox1.Text, "â€" & Chr(147)) > 0 Then
                            isUTF8_convert = 1
                        End If
9:
                        If isUTF8_convert = 1 Then
                            ' Finding a sequence only makes u8Label visible; the loaded text and
                            ' the is_UTF8 setting are not changed here.
                            u8Label.Visible = True
                        End If
                    End If
                End If
            End If
10:
            ' Every branch reaches this point except CSV, a missing file and a DOCX timeout. The
            ' loaded file counts as unchanged, and dateiName takes the path before the view-mode
            ' and DOCX checks below may clear it.
            changed = 0
            dateiName = dn
            ' In view mode the file name is kept. Otherwise a DOCX or ODT leaves dateiName empty,
            ' the title shows untitled, a read error is reported here, and the folder setup below
            ' is skipped.
            If LCase(Strings.Right(Command(), 2)) = "/v" Then
            ElseIf LCase(Strings.Right(dn, 5)) = ".docx" = True Or LCase(Strings.Right(dn, 4)) = ".odt" = True Then
                dateiName = ""
                If hasError = 1 Then
                    If Form3.lang.Text = "1" Then
                        MsgBox("An error occurred while reading the file.", MsgBoxStyle.Critical, "Error")
                    Else
                        MsgBox("Beim Lesen der Datei trat ein Fehler auf.", MsgBoxStyle.Critical, "Fehler")
                    End If
                End If
                If Form3.lang.Text = "1" Then
                    Me.Text = "untitled – Edit"
                Else
                    Me.Text = "unbenannt – Bearbeiten"
                End If
                Exit Sub
            End If
            If Form3.lang.Text = "1" Then
                If isViewOnly = 1 Then
                    ' Dir with these attribute flags returns only the file name of the matching
                    ' entry, including hidden, system and read-only files, so the title shows the
                    ' name without its folder. The View or Edit suffix follows isViewOnly, not the
                    ' "/v" switch, and in view mode a DOCX or ODT also gets its name here.
                    Me.Text = Dir(dateiName, FileAttribute.Normal Or FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System) & " – View"
                Else
                    Me.Text = Dir(dateiName, FileAttribute.Normal Or FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System) & " – Edit"
                End If
            Else
                If isViewOnly = 1 Then
                    Me.Text = Dir(dateiName, FileAttribute.Normal Or FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System) & " – Betrachten"
                Else
                    Me.Text = Dir(dateiName, FileAttribute.Normal Or FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System) & " – Bearbeiten"
                End If
            End If
            Dim fdpath As String = ""
            ' Scanning from the end finds the last backslash, so fdpath keeps the folder with its
            ' trailing backslash: "C:\Docs\a.txt" stops at i = 8 and gives "C:\Docs\". A path with
            ' no backslash leaves both dialogs unchanged.
            For i = Len(dateiName) To 1 Step -1
                If Strings.Right(Strings.Left(dateiName, i), 1) = "\" Then
                    fdpath = Strings.Left(dateiName, i)
                    OpenFileDialog1.InitialDirectory = fdpath
                    SaveFileDialog1.InitialDirectory = fdpath
                    Exit For
                End If
            Next
            ' For text and RTF files, and for DOCX and ODT in view mode, a read error is reported
            ' only after the content, title and dialog folders have been set, so the editor stays
            ' open with whatever was loaded.
            If hasError = 1 Then
                If Form3.lang.Text = "1" Then
                    MsgBox("An error occurred while reading the file.", MsgBoxStyle.Critical, "Error")
                Else
                    MsgBox("Beim Lesen der Datei trat ein Fehler auf.", MsgBoxStyle.Critical, "Fehler")
                End If
            End If
        End If

    End Sub
End Class
