Partial Public Class Form2
    Inherits System.Windows.Forms.Form

#Region "Search and replace"

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' Verwende diese Funktion, um Text zu zählen und das Ergebnis anzuzeigen.
        Dim myCount

        ' Lösche Fehler zu Beginn.
        On Error Resume Next

        ' Funktion verlassen, wenn nach einem leeren Wert gesucht wird.
        If TextBox1.Text = "" Then
            ' An empty term would also make the division below divide by zero.
            Exit Sub
        End If

        ' Nach dem angegebenen Text suchen und ihn zählen.
        ' Hier stehendes TextBox1.Text ist Suchtext. "myCount" ist Zähler.
        Cursor = Cursors.WaitCursor

        If CheckBox2.Checked = True Then
            ' Each removed occurrence shortens the text by the term's length. Example: "abcabc"
            ' without "bc" is 2 characters long, so (6 - 2) / 2 = 2. Overlapping matches count
            ' only once: "aa" in "aaa" gives 1.
            myCount = (RichTextBox1.Text.Length - RichTextBox1.Text.Replace(TextBox1.Text, "").Length) / TextBox1.Text.Length
        Else
            myCount = (RichTextBox1.Text.Length - LCase(RichTextBox1.Text).Replace(LCase(TextBox1.Text), "").Length) / TextBox1.Text.Length
        End If

        Cursor = Cursors.Arrow

        ' Hinweis anzeigen.
        If Form3.lang.Text = "1" Then
            If myCount = 0 Then
                MsgBox("No appearances were found.", MsgBoxStyle.Information, "Count all appearances")
            ElseIf myCount = 1 Then
                MsgBox("1 appearance was found.", MsgBoxStyle.Information, "Count all appearances")
            ElseIf myCount > 1 Then
                MsgBox(myCount.ToString & " appearances were found.", MsgBoxStyle.Information, "Count all appearances")
            End If
        Else
            If myCount = 0 Then
                MsgBox("Es wurden keine Vorkommen gefunden.", MsgBoxStyle.Information, "Vorkommen zählen")
            ElseIf myCount = 1 Then
                MsgBox("Es wurde 1 Vorkommen gefunden.", MsgBoxStyle.Information, "Vorkommen zählen")
            ElseIf myCount > 1 Then
                ' Str puts a leading space before a positive number, which separates it from
                ' "wurden".
                MsgBox("Es wurden" & Str(myCount) & " Vorkommen gefunden.", MsgBoxStyle.Information, "Vorkommen zählen")
            End If
        End If
    End Sub

    Private Sub RichTextBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles RichTextBox1.MouseUp
        ' Lösche Fehler zu Beginn.
        On Error Resume Next

        updateStatus()
    End Sub

    Private Sub RichTextBox1_TextChanged(sender As Object, e As EventArgs) Handles RichTextBox1.TextChanged
        ' Lösche Fehler zu Beginn.
        On Error Resume Next

        ' Any edit clears thruOnce, so the interactive replace again asks before wrapping around.
        changed = 1
        freshWindow = 0
        thruOnce = 0

        ' Hide the u8 label if visible
        If u8Label.Visible = True Then
            ' Hiding the panel changes the layout, so Resizing is called again.
            u8Label.Visible = False
            Resizing()
        End If
    End Sub

    Sub Kopieren()
        ' Lösche Fehler zu Beginn.
        On Error Resume Next

        ' Die Kopie wird auf zwei Weisen ausgeführt. Erstens wird überprüft, ob eines der 
        ' Textfelder angeklickt wurde. Sollte dem so sein, wird der dort markierte Text
        ' kopiert. Falls keines der vier Textfelder angeklickt ist, wird der
        ' ausgewählte Text in der RichTextBox kopiert.

        If pasteIn = 1 Then
            ' pasteIn 1 to 4 names the search or replace field that has the focus. Those fields
            ' take precedence over the document and the grid.
            TextBox1.Copy()
            Exit Sub
        ElseIf pasteIn = 2 Then
            TextBox2.Copy()
            Exit Sub
        ElseIf pasteIn = 3 Then
            TextBox3.Copy()
            Exit Sub
        ElseIf pasteIn = 4 Then
            TextBox4.Copy()
            Exit Sub
        End If

        hideMenus()

        ' Zelle kopieren, wenn es sich um eine Tabelle handelt

        If isCSV = 1 Then
            ' In CSV mode only the current cell's value is copied. With On Error Resume Next, an
            ' exception from SetText, for instance on an empty cell, is skipped silently.
            Clipboard.SetText(DataGridView1.CurrentCell.Value)
            Exit Sub
        End If

        ' Kopieren aus der FormRichTextBox1 für irgendein anderes Dokument.

        If RichTextBox1.SelectionLength > 0 Then
            If isRichtext = 1 Then
                ' Rich text documents copy the RTF string of the selection, so formatting is kept.
                ' Other documents copy plain text. The RTF string goes in as RTF for other programs
                ' and as text, from which this editor's paste takes it as formatted content.
                Dim rtfData As New DataObject(DataFormats.Rtf, RichTextBox1.SelectedRtf)
                rtfData.SetText(RichTextBox1.SelectedRtf)
                Clipboard.SetDataObject(rtfData, True)
            Else
                Clipboard.SetText(RichTextBox1.SelectedText)
            End If
        End If
    End Sub

    Sub updateStatus()
        ' Lösche Fehler zu Beginn.
        On Error Resume Next

        ' Ausrichtung im Menü anzeigen, außer bei CSV.
        If isCSV = 1 Then
        Else
            LinksbündigToolStripMenuItem.Checked = False
            RechtsbündigToolStripMenuItem.Checked = False
            ZentriertToolStripMenuItem.Checked = False

            ' SelectionAlignment values 0, 1 and 2 are Left, Right and Center of
            ' HorizontalAlignment.
            If RichTextBox1.SelectionAlignment = 0 Then
                LinksbündigToolStripMenuItem.Checked = True
            End If

            If RichTextBox1.SelectionAlignment = 1 Then
                RechtsbündigToolStripMenuItem.Checked = True
            End If

            If RichTextBox1.SelectionAlignment = 2 Then
                ZentriertToolStripMenuItem.Checked = True
            End If
        End If

        ' Beenden, wenn Statusleiste nicht sichtbar ist.
        If StatusanzeigeToolStripButton.Checked = False Then
            Exit Sub
        End If

        ' Gebe Text für die Statusleiste an.
        Dim caps As String = ""

        If Form3.lang.Text = "1" Then
            If My.Computer.Keyboard.CapsLock = True Then
                caps = "CAPS LOCK     "
            End If

            If My.Computer.Keyboard.NumLock = True Then
                caps += "NUM LOCK     "
            End If

            ' Insert Taste anzeigen
            If insertOn = 1 Then
                caps = caps & "INSERT     "
            End If
        Else
            If My.Computer.Keyboard.CapsLock = True Then
                caps = "FESTSTELLTASTE     "
            End If

            If My.Computer.Keyboard.NumLock = True Then
                caps += "NUM LOCK     "
            End If

            ' Insert Taste anzeigen
            If insertOn = 1 Then
                caps = caps & "EINFÜGEN     "
            End If
        End If

        ' Abschnittsmarkier-Zeigreihe einstellen.
        Dim selected As String = ""

        If RichTextBox1.SelectionLength > 0 Then
            ' A selection that covers the whole text is shown as "all selected" instead of a
            ' count.
            If RichTextBox1.SelectionLength >= Len(RichTextBox1.Text) Then
                If Form3.lang.Text = "1" Then
                    selected = "(all selected) "
                Else
                    selected = "(alles markiert) "
                End If
            Else
                If Form3.lang.Text = "1" Then
                    selected = "(" & RichTextBox1.SelectionLength.ToString & " selected) "
                Else
                    selected = "(" & RichTextBox1.SelectionLength.ToString & " markiert) "
                End If
            End If
        End If

        ' Read-only documents never show the unsaved-changes asterisk, even when changed is 1.
        If isViewOnly = 1 Then
            ' Dont show asterisk for read only
        ElseIf changed = 1 Then
            selected = selected & "*"
        End If

        ' "Zeile" anzeigen. Füge Zeigereihe für markierten Abschntt ein.
        If Form3.lang.Text = "1" Then
            If isCSV = 1 Then
                ' Row and column indexes are 0-based, so 1 is added for display.
                statusLabel.Text = caps & "Line " & (DataGridView1.CurrentCell.RowIndex + 1).ToString("n0") & "  –  Column " & (DataGridView1.CurrentCell.ColumnIndex + 1).ToString("n0") & " " & selected
            Else
                ' Pos is 1-based, and the total is length + 1 so the caret after the last
                ' character fits. For 10 characters that is 11/11.
                statusLabel.Text = caps & "Line " & (RichTextBox1.GetLineFromCharIndex(RichTextBox1.SelectionStart) + 1).ToString("n0") & "  –  Pos " & (RichTextBox1.SelectionStart + 1).ToString & "/" & (Len(RichTextBox1.Text) + 1).ToString & " " & selected
            End If
        Else
            If isCSV = 1 Then
                statusLabel.Text = caps & "Zeile " & (DataGridView1.CurrentCell.RowIndex + 1).ToString("n0") & "  –  Spalte " & (DataGridView1.CurrentCell.ColumnIndex + 1).ToString("n0") & " " & selected
            Else
                statusLabel.Text = caps & "Zeile " & (RichTextBox1.GetLineFromCharIndex(RichTextBox1.SelectionStart) + 1).ToString("n0") & "  –  Pos " & (RichTextBox1.SelectionStart + 1).ToString & "/" & (Len(RichTextBox1.Text) + 1).ToString & " " & selected
            End If
        End If
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Dim wo As Integer

        ' Lösche Fehler zu Beginn.
        On Error Resume Next

        ' Die Funktion wird verlassen, wenn kein Text als Bezug angegeben wurde.
        If TextBox2.Text = "" Then
            Exit Sub
        End If

        ' Ersetzen
        Dim icount As Integer = 0
        Dim pos As Integer
        Dim startSearch As Integer
        Dim uReply
        Dim replace

        thruOnce = 0
        Dim firstTerm As Integer = 0

5:
        ' Startposition der Suche hinter dem Cursor bestimmen.
        If RichTextBox1.SelectionStart + RichTextBox1.SelectionLength = 0 Then
        ElseIf RichTextBox1.SelectionLength = 0 Then
            ' InStr is 1-based, so SelectionStart + 1 starts at the caret.
            wo = RichTextBox1.SelectionStart + 1
        Else
            ' InStr is 1-based, so SelectionStart + 1 is the selection start and + 2 begins one
            ' character later, skipping the current match. With no selection at index 0, wo keeps
            ' its previous value.
            wo = RichTextBox1.SelectionStart + 2
        End If

        ' Erster Durchlauf der Schleife ist für Abschnitt, der ersetzt werden soll.
        ' Der nachfolgende Durchlauf dient zum Bewegen außerhalb des betroffenen
        ' Textes.

        Do
10:
            startSearch = 0
            If wo = 0 Then
                ' Vom Anfang an suchen.
                ' Suchen nach Muster.

                If CheckBox1.Checked = True Then
                    ' InStr is 1-based, which the - 1 below
                    ' undoes. Example: a match at the very start returns 1 and gives
                    ' SelectionStart 0.
                    startSearch = InStr(1, RichTextBox1.Text, TextBox2.Text, vbBinaryCompare)
                Else
                    startSearch = InStr(1, LCase(RichTextBox1.Text), LCase(TextBox2.Text), vbBinaryCompare)
                End If

                If startSearch <> 0 Then
                    ' Gefunden. Fundstelle markieren.
                    RichTextBox1.SelectionStart = startSearch - 1
                    RichTextBox1.SelectionLength = Len(TextBox2.Text)
                End If
            Else
                ' Ab der Startposition suchen.

                If CheckBox1.Checked = True Then
                    startSearch = InStr(wo, RichTextBox1.Text, TextBox2.Text, vbBinaryCompare)
                Else
                    startSearch = InStr(wo, LCase(RichTextBox1.Text), LCase(TextBox2.Text), vbBinaryCompare)
                End If

                If startSearch <> 0 Then
                    RichTextBox1.SelectionStart = startSearch - 1
                    RichTextBox1.SelectionLength = Len(TextBox2.Text)
                End If
            End If

            ' Wenn am Dokumentanfang ein Treffer markiert wurde, diesen verwenden.
            If icount = 1 Then
                ' icount = 1 means the wrap-around branch already selected a match at index 0,
                ' which counts as found and ends the loop.
                startSearch = 1
            End If

            If startSearch = 0 Then
                ' Dokumentende aus unserer Sicht. Nächste beginnen?
                RichTextBox1.SelectionStart += 1

                ' thruOnce is 1 after one wrap-around, so reaching the end a second time stops
                ' instead of asking again.
                If thruOnce = 1 Then
                    If Form3.lang.Text = "1" Then
                        MsgBox("The end of the document has been reached.", MsgBoxStyle.Information, "Replace")
                    Else
                        MsgBox("Das Dokumentenende ist erreicht.", MsgBoxStyle.Information, "Ersetzen")
                    End If
                    Exit Sub
                Else
                    thruOnce = 1
                End If

                ' Aussageprüfung
                If Form3.lang.Text = "1" Then
                    uReply = (MsgBox("The end of the document has been reached. Do you want to continue from the beginning of the document?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Replace"))
                Else
                    uReply = (MsgBox("Das Dokumentenende ist erreicht. Möchten Sie am Anfang des Dokuments fortfahren?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Ersetzen"))
                End If

                ' Any answer other than Yes ends the search.
                If uReply = MsgBoxResult.Yes Then
                    RichTextBox1.SelectionStart = 0
                    RichTextBox1.SelectionLength = 0

                    ' Suche nach Muster.
                    If CheckBox1.Checked = True Then
                        ' A match at index 0 is selected here directly. Otherwise the search
                        ' restarts from the top through GoTo 5 with wo = 0.
                        If Strings.Left(RichTextBox1.Text, Len(TextBox2.Text)) = TextBox2.Text Then

                            ' Auswahl auswählen. Könnte markierter Text sein.
                            RichTextBox1.SelectionLength = Len(TextBox2.Text)

                            icount = 1
                        Else
                            wo = 0
                            GoTo 5
                        End If
                    Else
                        If LCase(Strings.Left(RichTextBox1.Text, Len(TextBox2.Text))) = LCase(TextBox2.Text) Then

                            ' Auswahl auswählen. Könnte markierter Text sein.
                            RichTextBox1.SelectionLength = Len(TextBox2.Text)

                            icount = 1
                        Else
                            wo = 0
                            GoTo 5
                        End If
                    End If

                Else
                    Exit Sub
                End If
            Else
                ' Schleife verlassen.
                Exit Do
            End If

        Loop

        If icount = 1 Then
            icount = 0
        End If

        ' Ersetze, wenn gewünscht.
        If Form3.lang.Text = "1" Then
            replace = MsgBox("Do you want to replace this appearance?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "Replace")
        Else
            replace = MsgBox("Möchten Sie dieses Vorkommen ersetzen?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "Ersetzen")
        End If

        If replace = MsgBoxResult.Yes Then
            ' Prüfe, ob Abschnitt gegen Änderungen geschützt ist.
            If RichTextBox1.SelectionProtected = True Then
                If Form3.lang.Text = "1" Then
                    MsgBox("This section is protected from changes.", MsgBoxStyle.Critical, "Replace")
                Else
                    MsgBox("Dieser Abschnitt ist gegen Änderungen geschützt.", MsgBoxStyle.Critical, "Ersetzen")
                End If
            Else
                ' TextChanged fires on the replacement below and resets thruOnce to 0, so its
                ' value is saved here and restored afterwards; otherwise one wrap-around would be
                ' forgotten after every replacement.
                firstTerm = thruOnce

                pos = RichTextBox1.SelectionStart

                RichTextBox1.SelectedText = TextBox3.Text
                ' Leaves the caret just after the inserted text, so the +1 above starts the next
                ' search just after the replacement. Example: pos 10, replacement "xyz" gives
                ' SelectionStart 13, wo 14, which is 0-based index 13, the first character after
                ' "xyz".
                RichTextBox1.SelectionStart = pos + Len(TextBox3.Text)

                thruOnce = firstTerm
            End If
        End If

        ' Bei Abbruch beenden, sonst mit dem nächsten Vorkommen fortfahren.
        If replace = MsgBoxResult.Cancel Then
            Exit Sub
        Else
            GoTo 5
        End If
    End Sub

    Private Sub Button4_Click_1(sender As Object, e As EventArgs) Handles Button4.Click
        ' Lösche Fehler zu Beginn.
        On Error Resume Next

        ' Die Funktion wird verlassen, wenn kein Text als Bezug angegeben wurde.
        If TextBox2.Text = "" Then
            Exit Sub
        End If

        ' Ersetzen
        Dim wo As Integer
        Dim startSearch As Integer = 1
        Dim protFlag As Integer = 0

        Do
10:
            ' Suchen nach Muster.
            If CheckBox1.Checked = True Then
                wo = InStr(startSearch, RichTextBox1.Text, TextBox2.Text, vbBinaryCompare)
            Else
                wo = InStr(startSearch, LCase(RichTextBox1.Text), LCase(TextBox2.Text), vbBinaryCompare)
            End If
            If wo > 0 Then
                RichTextBox1.SelectionStart = wo - 1
                RichTextBox1.SelectionLength = Len(TextBox2.Text)
                If RichTextBox1.SelectionProtected = True Then
                    ' A protected match is left in place and skipped by one character. The flag
                    ' triggers the warning after the loop.
                    startSearch = wo + 1
                    protFlag = 1
                Else
                    RichTextBox1.SelectedText = TextBox3.Text
                    ' Resumes after the inserted text so a replacement that contains the search
                    ' term is not found again. Example: replacing "a" with "aa" at 1 resumes at 3.
                    startSearch = wo + Len(TextBox3.Text)
                End If
            Else
                Exit Do
            End If
        Loop

20:
        If protFlag = 1 Then
            If Form3.lang.Text = "1" Then
                MsgBox("Not all replacements could be made, because parts of the document are protected from changes.", MsgBoxStyle.Critical, "Edit")
            Else
                MsgBox("Es konnten nicht alle Ersetzungen vorgenommen werden, weil Teile des Dokuments vor Änderungen geschützt sind.", MsgBoxStyle.Critical, "Bearbeiten")
            End If
        End If
    End Sub

#End Region

    Sub Rückgängig()
        ' Lösche Fehler zu Beginn.
        On Error Resume Next

        ' Exits early so the wait cursor and hideMenus run only when there is something to undo.
        If RichTextBox1.CanUndo = False Then
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        hideMenus()
        RichTextBox1.Undo()

        Cursor = Cursors.Arrow
    End Sub

    Sub Wiederholen()
        ' Lösche Fehler zu Beginn.
        On Error Resume Next

        If RichTextBox1.CanRedo = False Then
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        hideMenus()
        RichTextBox1.Redo()

        Cursor = Cursors.Arrow
    End Sub

    Sub AllesMarkieren()
        ' Lösche Fehler zu Beginn.
        On Error Resume Next

        RichTextBox1.SelectAll()
    End Sub

    Sub Ausschneiden()
        ' Lösche Fehler zu Beginn.
        On Error Resume Next

        ' "Ausschneiden" erfolgt auf zwei Möglichkeiten. Erstens wird überprüft, ob 
        ' eines der vier Textfelder angeklickt ist. Sollte dem so sein, wird die 
        ' Information ausgeschnitten. Falls kein Textfeld angeklickt ist, wird der 
        ' in der RichTextBox markierte Teil ausgeschnitten. Wenn keiner Teil markiert ist, 
        ' geschieht nichts.

        If pasteIn = 1 Then
            ' The field is handled before the read-only check, so the search fields can still be
            ' cut in view-only mode.
            TextBox1.Cut()
            Exit Sub
        ElseIf pasteIn = 2 Then
            TextBox2.Cut()
            Exit Sub
        ElseIf pasteIn = 3 Then
            TextBox3.Cut()
            Exit Sub
        ElseIf pasteIn = 4 Then
            TextBox4.Cut()
            Exit Sub
        End If

        ' Abbrechen, wenn nur-lesen Modus.
        If isViewOnly = 1 Then
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        hideMenus()

        ' Ausschneiden von Zelle, wenn CSV.
        If isCSV = 1 Then
            Clipboard.SetText(DataGridView1.CurrentCell.Value)
            ' Cutting in CSV mode empties the cell instead of removing it.
            DataGridView1.CurrentCell.Value = ""
        Else
            ' Ansonsten gewöhnlich fortfahren und ausschneiden.
            If isRichtext = 1 Then
                Dim rtfData As New DataObject(DataFormats.Rtf, RichTextBox1.SelectedRtf)
                rtfData.SetText(RichTextBox1.SelectedRtf)
                Clipboard.SetDataObject(rtfData, True)
            Else
                Clipboard.SetText(RichTextBox1.SelectedText)
            End If

            ' Setting SelectedText to "" removes the selection. With nothing selected, nothing is
            ' removed.
            RichTextBox1.SelectedText = ""
        End If

        ' Marks the document as modified for the asterisk in the status bar.
        changed = 1
        Cursor = Cursors.Arrow
    End Sub

    Sub Löschen()
        ' Lösche Fehler zu Beginn.
        On Error Resume Next

        ' Abbrechen, wenn nur-lesen Modus.
        If isViewOnly = 1 Then
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        hideMenus()

        ' Löschen, wenn es sich um eine Tabelle handelt und gehe zurück.
        If isCSV = 1 Then
            DataGridView1.CurrentCell.Value = ""
        Else
            RichTextBox1.SelectedText = ""
        End If

        changed = 1
        Cursor = Cursors.Arrow
    End Sub


End Class
