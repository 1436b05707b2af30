' Handles closing the editor window with a save prompt unless the document is view-only, restarts
' a timer when the Alt key is pressed outside full-screen mode, and pastes clipboard text into
' whichever box the pasteIn flag selects. A paste into the main rich text box or grid sets the
' changed flag, which the closing handler later checks. Pasted single symbol characters get the
' Segoe UI Symbol font.
Option Explicit On

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Private Sub Form2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Any error in the prompt or the save is skipped silently, and the form then closes unless
        ' Cancel was already set.
        On Error Resume Next
        If isViewOnly = 1 Then 'Nur lesen
            Exit Sub
        End If

        ' Only a changed flag of exactly 1 triggers the prompt; answering No falls through and
        ' lets the form close without saving.
        If changed = 1 Then
            Dim pp
            ' A lang text of "1" selects the English prompt, and any other value selects German.
            If Form3.lang.Text = "1" Then
                pp = MsgBox("The document has been modified since last saving." & vbNewLine & "Do you want to save changes now?", vbYesNoCancel Or vbQuestion, "Edit")
            Else
                pp = MsgBox("Das Dokument wurde seit dem letzten Speichern geändert." & vbNewLine & "Möchten Sie die Änderungen jetzt speichern?", vbYesNoCancel Or vbQuestion, "Bearbeiten")
            End If

            If pp = vbYes Then
                Speichern()
                ' If Speichern leaves the flag at 1, the save did not clear it, so closing is
                ' cancelled and the edits stay open.
                If changed = 1 Then
                    e.Cancel = True
                End If
            End If
            If pp = vbCancel Then
                e.Cancel = True
            End If
        End If
    End Sub


    Private Sub Form2_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        ' Keys.Menu is the Alt key, and the non-short-circuit And evaluates both conditions.
        If e.KeyCode = Keys.Menu And Not GanzerBildschirmToolStripMenuItem.Checked Then
            Me.CancelButton = Button10
            ' Switching Enabled off and on restarts the timer's interval, so repeated Alt presses
            ' postpone its tick.
            Timer1.Enabled = False
            Timer1.Enabled = True

        End If

    End Sub
    ''' <summary>
    ''' pasteIn values 1 to 4 route to the four plain text boxes, and any other value pastes into
    ''' the document; the view-only check comes after these branches, so the small boxes still
    ''' accept a paste in view-only mode.
    ''' </summary>
    Sub Einfügen()
        On Error Resume Next
        If pasteIn = 1 Then
            TextBox1.Paste()
        Else
            If pasteIn = 2 Then
                TextBox2.Paste()
            Else
                If pasteIn = 3 Then
                    TextBox3.Paste()
                Else
                    If pasteIn = 4 Then
                        TextBox4.Paste()
                    Else


                        If isViewOnly = 1 Then 'Nur lesen
                            Exit Sub
                        End If

                        Me.Cursor = Cursors.WaitCursor
                        ' The caret position before the insert is kept so a pasted symbol can be
                        ' reselected afterwards.
                        Dim alteStelle = RichTextBox1.SelectionStart
                        hideMenus()
                        If isCSV = 1 Then
                            ' In CSV mode the clipboard text replaces the whole value of the
                            ' current grid cell.
                            DataGridView1.CurrentCell().Value = Clipboard.GetText()
                        Else
                            ' Text starting with "{\rtf" in any letter case is inserted as RTF
                            ' markup, which switches the document to rich text.
                            If LCase(Microsoft.VisualBasic.Left(Clipboard.GetText(), 5)) = "{\rtf" Then
                                RichTextBox1.SelectedRtf = Clipboard.GetText()
                                isRichtext = 1
                            Else
                                RichTextBox1.SelectedText = Clipboard.GetText()
                            End If
                        End If
                        ' A symbol counts only when the clipboard holds exactly that character,
                        ' not when it appears among other text.
                        Dim isSymbol = 0
                        If Clipboard.GetText() = "📞" Then isSymbol = 1
                        If Clipboard.GetText() = "✉" Then isSymbol = 1
                        If Clipboard.GetText() = "📧" Then isSymbol = 1
                        If Clipboard.GetText() = "😊" Then isSymbol = 1
                        If Clipboard.GetText() = "😐" Then isSymbol = 1
                        If Clipboard.GetText() = "☹" Then isSymbol = 1
                        If Clipboard.GetText() = "😮" Then isSymbol = 1
                        If Clipboard.GetText() = "⇦" Then isSymbol = 1
                        If Clipboard.GetText() = "⇧" Then isSymbol = 1
                        If Clipboard.GetText() = "⇨" Then isSymbol = 1
                        If Clipboard.GetText() = "⇩" Then isSymbol = 1
                        If Clipboard.GetText() = "☑" Then isSymbol = 1
                        If Clipboard.GetText() = "☒" Then isSymbol = 1

                        If Clipboard.GetText() = "✈" Then isSymbol = 1
                        If Clipboard.GetText() = "🚗" Then isSymbol = 1
                        If Clipboard.GetText() = "⛵" Then isSymbol = 1
                        If Clipboard.GetText() = "⛱" Then isSymbol = 1
                        If Clipboard.GetText() = "⛭" Then isSymbol = 1

                        If Clipboard.GetText() = "👍" Then isSymbol = 1
                        If Clipboard.GetText() = "👎" Then isSymbol = 1
                        If isSymbol = 1 And isCSV <> 1 Then
                            RichTextBox1.SelectionStart = alteStelle
                            ' The pasted span from the old caret is selected so its font can be
                            ' changed at the current size, and then the caret moves to just after
                            ' it.
                            RichTextBox1.SelectionLength = Len(Clipboard.GetText())
                            RichTextBox1.SelectionFont = New Font("Segoe UI Symbol", RichTextBox1.SelectionFont.Size)
                            RichTextBox1.SelectionStart = alteStelle + Len(Clipboard.GetText())
                            RichTextBox1.SelectionLength = 0
                            isRichtext = 1
                        End If
                        ' Every paste that reaches this point marks the document as changed, in
                        ' CSV mode too, so closing will prompt.
                        changed = 1
                        Me.Cursor = Cursors.Arrow
                    End If
                End If
            End If
        End If
    End Sub

End Class
