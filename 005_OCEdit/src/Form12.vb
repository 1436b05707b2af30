''' <summary>
''' Dialog that changes the line breaks of the selection in Form2.RichTextBox1 in one of three ways,
''' chosen by its English or German window title: it replaces each break with TextBox1's text, or
''' adds that text at the start or end of every line. When nothing is selected, the whole text is
''' used. The RTF is copied into Form3.editField, edited there and copied back over the selection.
''' So a hit on protected text aborts before Form2 changes, restores its selection and shows a
''' message in the language set by Form3.lang.
''' </summary>
Public Class Form12

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' These are kept so the abort path can restore the user's selection, since the select-all
        ' below changes it.
        Dim tempfind As Integer = Form2.RichTextBox1.SelectionStart
        Dim tempfind2 As Integer = Form2.RichTextBox1.SelectionLength
        If Form2.RichTextBox1.SelectionLength = 0 Then
            ' From the start, as Mono's SelectAll selects nothing with the caret on an empty last
            ' line.
            Form2.RichTextBox1.Select(0, 0)
            Form2.RichTextBox1.SelectAll()
        End If
        Form3.editField.Clear()
        Form3.editField.Rtf = Form2.RichTextBox1.SelectedRtf
        ' Mono's RTF ends the last paragraph with a line break that the selection does not have,
        ' as one character more or hidden in the last line, which the copy back below would add.
        ' The last character is set anew from the selection, which drops such a break either way.
        Form3.editField.SelectionLength = 0
        Form3.editField.SelectionStart = Len(Form3.editField.Text) - 1
        Form3.editField.SelectionLength = 1
        Form3.editField.SelectedText = Mid(Replace(Form2.RichTextBox1.SelectedText, vbCr, ""), Len(Form3.editField.Text), 1)
        Dim tempfind1 As Integer = -1

        ' In this mode each CR LF pair is first reduced to a single LF, so the loop below replaces
        ' one character per break.
        If Me.Text = "Replace Line Breaks with Text" Or Me.Text = "Zeilenumbrüche durch Text ersetzen" Then

            Do
                tempfind1 = InStr(tempfind1 + 2, Form3.editField.Text, ChrW(13) & ChrW(10), vbTextCompare)
                If tempfind1 > 0 Then
                    Form3.editField.SelectionStart = tempfind1 - 1
                    Form3.editField.SelectionLength = 2
                    If Form3.editField.SelectionProtected = True Then GoTo AbbruchNoChanges
                    Form3.editField.SelectedText = ChrW(10)
                End If
            Loop While tempfind1 > 0

        End If

        ' -1, so that the first search starts at the text's first character.
        tempfind1 = -1
        Do
            ' InStr is 1-based, so SelectionStart takes tempfind1 - 1, and each branch moves
            ' tempfind1 so that the next search, at tempfind1 + 2, starts just past what it
            ' inserted. For example, replacing a break at 5 with "ab" fills 5 and 6, sets
            ' tempfind1 to 5 and resumes the search at 7.
            tempfind1 = InStr(tempfind1 + 2, Form3.editField.Text, ChrW(10), vbTextCompare)
            If tempfind1 = 0 Then Exit Do
            If tempfind1 > 0 Then
                ' Mono's SelectionStart keeps the last length, with which the break of an empty
                ' line would not be selected and the search would not end; it is cleared first.
                Form3.editField.SelectionLength = 0
                Form3.editField.SelectionStart = tempfind1 - 1
                Form3.editField.SelectionLength = 1
                ' Protection is checked at each break before writing, so an abort leaves Form2
                ' unchanged; editField stays half edited until the next run clears it.
                If Form3.editField.SelectionProtected = True Then GoTo AbbruchNoChanges
                If Me.Text = "Replace Line Breaks with Text" Or Me.Text = "Zeilenumbrüche durch Text ersetzen" Then
                    Form3.editField.SelectedText = Me.TextBox1.Text
                    tempfind1 = tempfind1 + Len(Me.TextBox1.Text) - 2
                End If
                If Me.Text = "Text am Anfang jeder Zeile einfügen" Or Me.Text = "Add Text at the Beginning of Every Line" Then
                    ' The break stays and the text follows it, so the text begins the next line;
                    ' the first line gets its text after the loop.
                    Form3.editField.SelectedText = ChrW(10) & Me.TextBox1.Text
                End If
                If Me.Text = "Text am Ende jeder Zeile einfügen" Or Me.Text = "Add Text at the End of Every Line" Then
                    ' With "ab" at a break at 5, "ab" and the break fill 5 to 7, and the next
                    ' search starts at 8.
                    Form3.editField.SelectedText = Me.TextBox1.Text & ChrW(10)
                    tempfind1 = tempfind1 + Len(Me.TextBox1.Text) - 1
                End If
            End If
        Loop

        If Me.Text = "Text am Ende jeder Zeile einfügen" Or Me.Text = "Add Text at the End of Every Line" Then
            ' The last line has no break after it, so it gets its text here.
            Form3.editField.SelectionStart = Len(Form3.editField.Text)
            Form3.editField.SelectionLength = 0
            Form3.editField.SelectedText = Me.TextBox1.Text

        End If

        If Me.Text = "Text am Anfang jeder Zeile einfügen" Or Me.Text = "Add Text at the Beginning of Every Line" Then
            Form3.editField.SelectionStart = 0
            Form3.editField.SelectionLength = 0
            Form3.editField.SelectedText = Me.TextBox1.Text

        End If

        ' The edited copy replaces the selection, or the whole text selected above, and the caret
        ' then goes to the start.
        Form2.RichTextBox1.SelectedRtf = Form3.editField.Rtf
        Form3.editField.Clear()

        Form2.RichTextBox1.SelectionStart = 0
        Form2.RichTextBox1.SelectionLength = 0

        GoTo AbbruchNoChanges2

AbbruchNoChanges:

        Form2.RichTextBox1.SelectionStart = tempfind
        Form2.RichTextBox1.SelectionLength = tempfind2
        ' Form3.lang holding "1" selects the English message.
        If Form3.lang.Text = "1" Then
            MsgBox("The process could not be completed because parts of the document are protected from changes.", MsgBoxStyle.Critical, Me.Text)
        Else
            MsgBox("Der Vorgang konnte nicht abgeschlossen werden, weil Teile des Dokuments vor Änderungen geschützt sind.", MsgBoxStyle.Critical, Me.Text)
        End If

AbbruchNoChanges2:

        Me.Close()
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub TextBox1_GotFocus(sender As Object, e As System.EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next
        Me.TextBox1.SelectAll()
    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' Starts OC-all-CPUs-Ext.exe from the program's folder with the /help44 argument.
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help44", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' One-shot: the timer turns itself off, then moves focus to TextBox1, whose GotFocus
        ' handler selects its text for overtyping.
        Me.Timer1.Enabled = False
        Me.TextBox1.Focus()
    End Sub

    Private Sub Form12_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        On Error Resume Next
        ' Form15.isOn holding "1" gives this dialog Form15's back colour.
        If Form15.isOn.Text = "1" Then
            Me.BackColor = Form15.BackColor
        End If

    End Sub
End Class
