''' <summary>
''' Dialog for one spelling hit: initForm sets the captions and background, then starts a one-shot
''' timer that focuses Replace. Each button either reports the choice to Form4 (found, abort or
''' ignore word) or just closes. Replace also writes Label3's text over the current selection in
''' Form2.RichTextBox1 before closing.
''' </summary>
Public Class Form8
	Public Sub initForm()
		On Error Resume Next

		' English captions are set only when Form3.lang.Text is "1"; otherwise the designer's
		' captions stay.
		If Form3.lang.Text = "1" Then
			Text = "Find Frequent Spelling Mistakes"
			Button1.Text = "&Replace"
			Button2.Text = "Do &not replace"
			Button3.Text = "Cancel"
			Button4.Text = "&Ignore Word"
			Label1.Text = "This word is obviously misspelled."
			Label2.Text = "Suggestion by the dictonary:"

		End If

		Button4.Enabled = True

		If Form15.isOn.Text = "1" Then
			BackColor = Form15.BackColor
		End If
		' Focus moves to Button1 on the first tick, after the form is shown, and the tick disables
		' the timer so it fires once.
		Timer1.Enabled = True

	End Sub

	Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
		On Error Resume Next

		Form4.setFoundSomething()
		Form2.RichTextBox1.SelectedText = Label3.Text
		' Protection is checked only after the selection was assigned, and the message language
		' follows Form3.lang.
		If Form2.RichTextBox1.SelectionProtected = True Then
			If Form3.lang.Text = "1" Then
				MsgBox("This correction cannot be applied because this section of the document is protected from changes.", MsgBoxStyle.Critical, Me.Text)
			Else
				MsgBox("Diese Korrektur kann nicht angewendet werden, weil dieser Abschnitt des Dokuments vor Änderungen geschützt ist.", MsgBoxStyle.Critical, Me.Text)
			End If
		End If
		Me.Close()
	End Sub

	Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
		On Error Resume Next
		' Closes without notifying Form4, unlike the other buttons.
		Me.Close()
	End Sub

	Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
		On Error Resume Next

		Form4.setAbbruch()
		Me.Close()
	End Sub

	Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
		On Error Resume Next

		Timer1.Enabled = False

		Button1.Focus()
	End Sub

	Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
		On Error Resume Next

		Cursor = Cursors.WaitCursor
		' Errors from a missing helper executable are ignored by On Error Resume Next.
		Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help44", AppWinStyle.NormalFocus)
		Cursor = Cursors.Arrow

	End Sub

	Private Sub Form8_Load(sender As Object, e As EventArgs) Handles Me.Load

	End Sub

	Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
		On Error Resume Next

		Form4.setIgnoreWord()
		Me.Close()
	End Sub
End Class
