' Saves the editor's document to disk as rich text, as plain text (default encoding or UTF-8
' without a byte order mark) or, for grid documents, as semicolon-separated CSV. Speichern writes
' to the current dateiName and falls back to speichernUnter when there is no name, and both hand
' CSV documents to saveCSVas and saveCSV. Each write path can first rename the existing file to
' name.bak, depending on a registry setting, and runs under On Error Resume Next, so failures are
' detected only by checking Err().Number afterwards. The form flags changed, blockBak, isUTF8 and
' csvNewName carry state between these methods: a failed save sets blockBak so the next attempt
' skips the backup rename, and a successful one clears changed.
Imports System.IO
Imports System.Text

Partial Public Class Form2
    Inherits Form

    ''' <summary>
    ''' Save As for text and rich text documents; CSV documents are passed on to saveCSVas before
    ''' any dialog setup.
    ''' </summary>
    Public Sub speichernUnter()
        On Error Resume Next

        If isViewOnly = 1 Then
            Exit Sub
        End If


        hideMenus()


        If isCSV = 1 Then
            ' it's a CSV file
            saveCSVas()
            Exit Sub
        End If

        ' Form3.lang holding "1" selects English texts; any other value selects German. The filter
        ' order matters because FilterIndex values 1 to 6 below refer to these entries.
        If Form3.lang.Text = "1" Then
            SaveFileDialog1.Filter =
                "Text Files (*.txt)|*.txt|Text Files UTF-8 encoded (*.txt)|*.txt|Richtext Documents (*.rtf)|*.rtf|CSV Files (*.csv)|*.csv|CSV Files UTF-8 encoded (*.csv)|*.csv|All Files (*.*)|*.*"
        Else
            SaveFileDialog1.Filter =
                "Textdateien (*.txt)|*.txt|Textdateien UTF-8-codiert (*.txt)|*.txt|Richtext-Dokumente (*.rtf)|*.rtf|CSV-Dateien (*.csv)|*.csv|CSV-Dateien UTF-8-codiert (*.csv)|*.csv|Alle Dateien (*.*)|*.*"
        End If

        Dim saveInBackground As Integer = 0
        ' Preselects the filter from the document state, with later checks overriding earlier
        ' ones. Example: UTF-8 default on and isRichtext = 1 gives 2, then 3, so the rich text
        ' entry wins; a plain document with isUTF8 = 1 starts at 1 and is moved to 2 by the last
        ' check.
        SaveFileDialog1.FilterIndex = 1
        If GetSetting("Operation Center x64 Platform", "Settings", "Editor_UTF8_as_Default", 0) = 1 Then
            SaveFileDialog1.FilterIndex = 2
        End If

        If isRichtext = 1 Then
            SaveFileDialog1.FilterIndex = 3
        End If

        If isCSV = 1 Then
            SaveFileDialog1.FilterIndex = 4
        End If

        If isCSV = 1 And isUTF8 = 1 Then
            SaveFileDialog1.FilterIndex = 5
        End If

        If SaveFileDialog1.FilterIndex = 1 And isUTF8 = 1 Then
            SaveFileDialog1.FilterIndex = 2
        End If

        If Form3.lang.Text = "1" Then
            SaveFileDialog1.Title = "Save As"
        Else
            SaveFileDialog1.Title = "Speichern unter"
        End If

        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            ' The format is chosen by the typed extension, not by the filter: "Report.RTF"
            ' lowercases to ".rtf" and is saved as rich text even if a text filter was selected.
            If LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".rtf" Then
                convertToRichtext()
                isUTF8 = 0

                ' Clears any earlier error so the Err().Number checks below only see failures from
                ' the backup rename and the save itself.
                Err.Clear()
                ' Backup step: a stale .bak is made writable and deleted so the rename cannot
                ' collide with it. If the rename fails, nothing is written and control jumps to
                ' the error report.
                If GetSetting("Operation Center x64 Platform", "Settings", "Editor_Create_Bak_File", 1) = 1 And blockBak = 0 Then
                    If IO.File.Exists(SaveFileDialog1.FileName) Then
                        'Umbenennen in .bak
                        If IO.File.Exists(SaveFileDialog1.FileName & ".bak") Then
                            SetAttr(SaveFileDialog1.FileName & ".bak", vbNormal)
                            File.Delete(SaveFileDialog1.FileName & ".bak")
                        End If
                        Rename(SaveFileDialog1.FileName, SaveFileDialog1.FileName & ".bak")
                        If Err().Number > 0 Then
                            saveInBackground = 1
                            GoTo 10
                        End If
                    End If
                End If

                RichTextBox1.SaveFile(SaveFileDialog1.FileName, RichTextBoxStreamType.RichText)
                If Err().Number > 0 Then
                    saveInBackground = 1
                End If
            Else

                ' Saving a rich text document under a non-rtf name strips formatting, so the user
                ' must confirm; answering No leaves the method without saving and without
                ' restoring the cursor changed just above.
                If isRichtext = 1 Then
                    ' convert to text
                    Me.Cursor = Cursors.Arrow
                    If Form3.lang.Text = "1" Then
                        If MsgBox(
                                "Do you really want to save this document as a text file? All formatting and embedded objects, like images, " &
                                "will be lost.",
                                vbYesNo + vbQuestion, "Save As") = vbNo Then
                            Exit Sub
                        End If
                    Else
                        If MsgBox("Möchten Sie dieses Dokument wirklich im " &
                                  "Textformat speichern? Sämtliche Formatierungen und eingebettete Objekte, wie Bilder, " &
                                  "gehen verloren.", vbYesNo + vbQuestion, "Speichern unter") = vbNo Then
                            Exit Sub
                        End If
                    End If
                    Me.Cursor = Cursors.WaitCursor
                    convertToText()
                End If

                isUTF8 = 0
                Err.Clear()
                If GetSetting("Operation Center x64 Platform", "Settings", "Editor_Create_Bak_File", 1) = 1 And blockBak = 0 Then
                    If IO.File.Exists(SaveFileDialog1.FileName) Then
                        'Umbenennen in .bak
                        If IO.File.Exists(SaveFileDialog1.FileName & ".bak") Then
                            SetAttr(SaveFileDialog1.FileName & ".bak", vbNormal)
                            File.Delete(SaveFileDialog1.FileName & ".bak")
                        End If
                        Rename(SaveFileDialog1.FileName, SaveFileDialog1.FileName & ".bak")
                        If Err().Number > 0 Then
                            saveInBackground = 1
                            GoTo 10
                        End If
                    End If
                End If

                ' Only the second filter entry writes UTF-8, through a StreamWriter with
                ' UTF8Encoding(False) so no byte order mark is emitted; every other entry,
                ' including the CSV and All Files entries, goes through the PlainText save.
                If SaveFileDialog1.FilterIndex = 2 Then
                    isUTF8 = 1
                    Dim UTF8Encoding As New System.Text.UTF8Encoding(False)
                    Dim nd As New StreamWriter(SaveFileDialog1.FileName, False, UTF8Encoding)
                    nd.Write(RichTextBox1.Text)
                    nd.Close()
                Else
                    RichTextBox1.SaveFile(SaveFileDialog1.FileName, RichTextBoxStreamType.PlainText)
                End If
                If Err().Number > 0 Then
                    saveInBackground = 1
                    GoTo 10
                End If
            End If

            Me.Cursor = Cursors.Arrow
            '---------------end save in background----

10:
            ' changed is saved in d and cleared, then restored on failure so the document still
            ' counts as unsaved; the jumps here bypass the cursor reset above, which is why the
            ' error branch resets it again.
            Dim d = changed
            changed = 0
            If saveInBackground = 1 Then
                changed = d
                ' Suppresses the backup rename on the next save attempt after a failure.
                blockBak = 1

                Me.Cursor = Cursors.Arrow
                If Form3.lang.Text = "1" Then
                    MsgBox(
                        "An error occurred while saving. Please save this file in a different location to avoid data loss.",
                        vbCritical, "Save As")
                Else
                    MsgBox(
                        "Beim Speichern trat ein Fehler auf. Bitte speichern Sie diese Datei an einem anderen Ort, um Datenverlust zu vermeiden.",
                        vbCritical, "Speichern unter")
                End If
            Else
                ' Only a successful save adopts the new name. Dir with the read-only, hidden and
                ' system flags returns just the file name part even for files with those
                ' attributes, and that name plus a mode suffix becomes the window title.
                dateiName = SaveFileDialog1.FileName
                If Form3.lang.Text = "1" Then
                    If isViewOnly = 1 Then
                        Me.Text = Dir(dateiName, vbReadOnly Or FileAttribute.Hidden Or FileAttribute.System) & " – View"
                    Else
                        Me.Text = Dir(dateiName, vbReadOnly Or FileAttribute.Hidden Or FileAttribute.System) & " – Edit"
                    End If
                Else
                    If isViewOnly = 1 Then
                        Me.Text = Dir(dateiName, vbReadOnly Or FileAttribute.Hidden Or FileAttribute.System) & " – Betrachten"
                    Else
                        Me.Text = Dir(dateiName, vbReadOnly Or FileAttribute.Hidden Or FileAttribute.System) &
                                  " – Bearbeiten"
                    End If
                End If

                blockBak = 0
            End If

            updateStatus()
        End If
    End Sub

    ''' <summary>
    ''' Save As for grid documents. saveCSV reports success by setting csvNewName to 1, which is the
    ''' only signal used here to adopt the new name and retitle the window.
    ''' </summary>
    Public Sub saveCSVas()
        '------------------------------------------------
        'save as for csv file
        '------------------------------------------------

        On Error Resume Next

        hideMenus()

        If Form3.lang.Text = "1" Then
            SaveFileDialog1.Filter = "CSV Files (*.csv)|*.csv|CSV Files UTF-8 encoded (*.csv)|*.csv|All Files (*.*)|*.*"
        Else
            SaveFileDialog1.Filter =
                "CSV-Dateien (*.csv)|*.csv|CSV-Dateien UTF-8-codiert (*.csv)|*.csv|Alle Dateien (*.*)|*.*"
        End If

        ' Reset before the dialog so a cancelled dialog leaves csvNewName at 0 and the name and
        ' title untouched.
        csvNewName = 0
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            ' The second filter entry means UTF-8; any other choice clears isUTF8, which saveCSV
            ' reads to decide on the conversion pass.
            isUTF8 = If(SaveFileDialog1.FilterIndex = 2, 1, 0)
            saveCSV(SaveFileDialog1.FileName)
            Me.Cursor = Cursors.Arrow
        End If

        If csvNewName = 1 Then
            dateiName = SaveFileDialog1.FileName

            If Form3.lang.Text = "1" Then
                If isViewOnly = 1 Then
                    Me.Text = Dir(dateiName, vbReadOnly Or FileAttribute.Hidden Or FileAttribute.System) & " – View"
                Else
                    Me.Text = Dir(dateiName, vbReadOnly Or FileAttribute.Hidden Or FileAttribute.System) & " – Edit"
                End If
            Else
                If isViewOnly = 1 Then
                    Me.Text = Dir(dateiName, vbReadOnly Or FileAttribute.Hidden Or FileAttribute.System) & " – Betrachten"
                Else
                    Me.Text = Dir(dateiName, vbReadOnly Or FileAttribute.Hidden Or FileAttribute.System) & " – Bearbeiten"
                End If
            End If

            changed = 0
        End If

        updateStatus()

    End Sub

    ''' <summary>
    ''' Writes the grid rows to dn as semicolon-separated lines. The existing file's attributes are
    ''' saved, cleared to normal so a read-only or hidden file can be renamed and overwritten, and
    ''' restored afterwards.
    ''' </summary>
    Public Sub saveCSV(ByVal dn As String)
        '----------------------------------------------------------
        'csv
        '----------------------------------------------------------

        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor
        ' Cleared at entry so that only the success branch at the end can report a completed save
        ' to saveCSVas.
        csvNewName = 0

        hideMenus()

        Dim fileExists As Integer = 0
        Dim attr As Integer = 0

        If IO.File.Exists(dn) Then
            fileExists = 1
            attr = GetAttr(dn)
            SetAttr(dn, vbNormal)
        End If

        Dim saveInBackground As Integer = 0

        Err.Clear()
        If GetSetting("Operation Center x64 Platform", "Settings", "Editor_Create_Bak_File", 1) = 1 And blockBak = 0 Then
            If IO.File.Exists(dn) Then
                'Umbenennen in .bak
                If IO.File.Exists(dn & ".bak") Then
                    SetAttr(dn & ".bak", vbNormal)
                    File.Delete(dn & ".bak")
                End If
                Rename(dn, dn & ".bak")
                If Err().Number > 0 Then
                    saveInBackground = 1
                    SetAttr(dn, attr)
                    GoTo 20
                End If
            End If
        End If

        ' File number 1 is fixed; the error branch below closes it again so a write that failed
        ' midway does not keep the file open.
        FileOpen(1, dn, OpenMode.Output)

        Dim line As String
        Dim nl As Object
        ' Each cell value is followed by ";", so a row with cells "a", "b" and empty becomes
        ' "a;b;;". nl stays 1 only while every cell in the row is empty.
        For i = 0 To DataGridView1.Rows.Count - 1
            line = ""
            nl = 1
            For j = 0 To DataGridView1.Columns.Count - 1
                line = line + DataGridView1.Rows(i).Cells(j).Value + ";"
                If Len(DataGridView1.Rows(i).Cells(j).Value) > 0 Then
                    nl = 0
                End If
            Next
            ' A row is skipped only if it is the last one and all its cells are empty, so blank
            ' rows in the middle are kept as lines of semicolons.
            If i = DataGridView1.Rows.Count - 1 And nl = 1 Then
                'do nothing
            Else
                PrintLine(1, line)
            End If
10:
        Next

        FileClose(1)

        ' The file is written first in the default encoding, then read back with Encoding.Default
        ' and rewritten with Encoding.UTF8, which places a byte order mark at the start, unlike
        ' the text saves in this class.
        If isUTF8 = 1 Then
            'convert to UTF8
            Dim text As String = System.IO.File.ReadAllText(dn, System.Text.Encoding.Default)
            System.IO.File.WriteAllText(dn, text, Encoding.UTF8)
        End If


        If Err().Number > 0 Then
            saveInBackground = 1
        End If

        If fileExists = 1 Then
            ' Not reached when the backup rename failed; that path restores the attributes
            ' itself.
            SetAttr(dn, attr)
        End If

20:
        Me.Cursor = Cursors.Arrow
        '---------------end save in background----
        If saveInBackground = 1 Then
            ' Releases file number 1 in case the failure happened while it was still open.
            FileClose(1)
            blockBak = 1

            If Form3.lang.Text = "1" Then
                MsgBox(
                    "An error occurred while saving. Please save this file in a different location to avoid data loss.",
                    vbCritical, "Save As")
            Else
                MsgBox(
                    "Beim Speichern trat ein Fehler auf. Bitte speichern Sie diese Datei an einem anderen Ort, um Datenverlust zu vermeiden.",
                    vbCritical, "Speichern unter")
            End If
        Else
            ' Success clears the unsaved flag, tells saveCSVas to adopt the name, and re-enables
            ' the backup rename for later saves.
            changed = 0
            csvNewName = 1

            blockBak = 0

        End If

        updateStatus()
    End Sub

    ''' <summary>
    ''' Clicking the panel closes the menu and returns focus to whichever editor is active: the grid
    ''' for CSV documents, the rich text box otherwise.
    ''' </summary>
    Private Sub Panel1_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel1.MouseDown
        On Error Resume Next
        hideMenus()
        If isCSV = 1 Then
            DataGridView1.Focus()
        Else
            RichTextBox1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Save to the current file name. CSV documents go to saveCSV, or to saveCSVas when unnamed;
    ''' unnamed text documents go to speichernUnter.
    ''' </summary>
    Public Sub Speichern()

        On Error Resume Next

        If isViewOnly = 1 Then
            Exit Sub
        End If

        hideMenus()

        Dim convertToText2

        convertToText2 = 0

        If isCSV = 1 Then
            If dateiName = "" Then
                saveCSVas()
            Else
                saveCSV(dateiName)
            End If
            Exit Sub
        End If

        Dim saveInBackground As Integer

        ' Files named .rtf and documents with isDocx set skip the prompt; a rich text document
        ' under another existing name must be confirmed.
        If LCase(Strings.Right(dateiName, 4)) = ".rtf" Or isDocx = 1 Then
        ElseIf (isRichtext = 1 And Len(dateiName) > 0) Then
            Dim ans
            If Form3.lang.Text = "1" Then
                ' The button flags add up to 3, the Yes/No/Cancel set, which is why the answer is
                ' compared with vbYes, vbNo and vbCancel. Yes hands over to Save As, No saves as
                ' text further below.
                ans = MsgBox(
                    "This document contains formatted text or graphics. You must " &
                    "save it in Richtext format to keep these elements. Save in Richtext format now?",
                    vbOKCancel + vbQuestion + vbAbortRetryIgnore, "Save")
            Else
                ans = MsgBox(
                    "In diesem Dokument sind formatierter Text oder Grafiken " &
                    "enthalten. Sie müssen es im Richtext-Format speichern, damit diese Elemente erhalten bleiben. " &
                    "Jetzt im Richtext-Format speichern?", vbOKCancel + vbQuestion + vbAbortRetryIgnore, "Speichern")
            End If
            If ans = vbCancel Then
                Exit Sub
            End If
            If ans = vbNo Then
                ' convert to text
                isRichtext = 0
                convertToText2 = 1
            End If
            If ans = vbYes Then
                speichernUnter()
                Exit Sub
            End If
        End If


        If dateiName = "" Then

            speichernUnter()
        Else
            '-------------------------save in background----
            saveInBackground = 0

            Dim fileExists = 0
            Dim attr = 0


            ' As in saveCSV, the attributes are cleared to normal before the backup rename and
            ' write, and restored both on success and when the rename fails.
            If IO.File.Exists(dateiName) Then
                fileExists = 1
                attr = GetAttr(dateiName)
                SetAttr(dateiName, vbNormal)
            End If

            Me.Cursor = Cursors.WaitCursor

            Err.Clear()

            If GetSetting("Operation Center x64 Platform", "Settings", "Editor_Create_Bak_File", 1) = 1 And blockBak = 0 Then
                If IO.File.Exists(dateiName) Then
                    'Umbenennen in .bak
                    If IO.File.Exists(dateiName & ".bak") Then
                        SetAttr(dateiName & ".bak", vbNormal)
                        File.Delete(dateiName & ".bak")
                    End If
                    Rename(dateiName, dateiName & ".bak")
                    If Err().Number > 0 Then
                        saveInBackground = 1
                        SetAttr(dateiName, attr)
                        GoTo 10
                    End If
                End If
            End If

            ' With a .rtf name the content is written as rich text; otherwise isUTF8 decides
            ' between UTF-8 without a byte order mark and the PlainText save.
            If LCase(Strings.Right(dateiName, 4)) = ".rtf" Then
                RichTextBox1.SaveFile(dateiName, RichTextBoxStreamType.RichText)
            Else

                If isUTF8 = 1 Then
                    Dim UTF8Encoding As New System.Text.UTF8Encoding(False)
                    Dim nd As New StreamWriter(dateiName, False, UTF8Encoding)
                    nd.Write(RichTextBox1.Text)
                    nd.Close()
                Else
                    RichTextBox1.SaveFile(dateiName, RichTextBoxStreamType.PlainText)
                End If
            End If

            If Err().Number > 0 Then
                saveInBackground = 1
            End If

            ' When the user chose text, the content is converted and written again, so the file
            ' ends up holding the converted plain text.
            If convertToText2 = 1 Then
                convertToText()
                Err.Clear()
                If isUTF8 = 1 Then
                    isUTF8 = 1
                    Dim UTF8Encoding As New System.Text.UTF8Encoding(False)
                    Dim nd As New StreamWriter(dateiName, False, UTF8Encoding)
                    nd.Write(RichTextBox1.Text)
                    nd.Close()
                Else
                    RichTextBox1.SaveFile(dateiName, RichTextBoxStreamType.PlainText)
                End If

                If Err().Number > 0 Then
                    saveInBackground = 1
                End If
            End If

            If fileExists = 1 Then
                SetAttr(dateiName, attr)
            End If
10:

            Me.Cursor = Cursors.Arrow
            '---------------end save in background----
            If saveInBackground = 1 Then
                ' Same failure handling as speichernUnter: changed stays set and the next attempt
                ' skips the backup rename.
                blockBak = 1
                If Form3.lang.Text = "1" Then
                    MsgBox(
                        "An error occurred while saving. Please save this file in a different location to avoid data loss.",
                        vbCritical, "Save")
                Else
                    MsgBox(
                        "Beim Speichern trat ein Fehler auf. Bitte speichern Sie diese Datei an einem anderen Ort, um Datenverlust zu vermeiden.",
                        vbCritical, "Speichern")
                End If
            Else
                blockBak = 0
                changed = 0
            End If

            updateStatus()
        End If
    End Sub

    ''' <summary>
    ''' Called at the start of each save path and on panel clicks so the view menu is hidden before
    ''' dialogs or focus changes.
    ''' </summary>
    Sub hideMenus()

        On Error Resume Next

        ViewMenu.Visible = False

    End Sub


End Class
