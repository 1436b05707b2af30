''' <summary>
''' Marks files that exist in both folder listings of Form1 with the same name, length and SHA-256
''' hash, by selecting them in both list views. initForm must run first: it resets the cancel flag
''' and starts Timer1, whose single tick does the whole comparison and then closes the form. The
''' abbruch flag is shared by that tick, Button1 and FormClosing, so the loop can stop and the form
''' can close.
''' </summary>
Public Class Form61
	''' <summary>
	''' Cancel state: 0 while the comparison runs, 1 once a cancel is requested, and 2 after the
	''' tick finishes, which lets FormClosing allow the close.
	''' </summary>
	Dim abbruch
	Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
		On Error Resume Next
		' Disabled first so the long comparison runs only once for each initForm call.
		Timer1.Enabled = False
		Dim treffer As Integer = 0
		Dim _sha256_1, _sha256_2 As String
		' Clears earlier selections in both views so that only matches from this run stay marked.
		For i1 As Integer = 0 To Form1.ListView1.Items.Count - 1
			Form1.ListView1.Items(i1).Selected = False
		Next
		For i1 As Integer = 0 To Form1.ListView2.Items.Count - 1
			Form1.ListView2.Items(i1).Selected = False
		Next
		For i1 As Integer = 0 To Form1.ListView1.Items.Count - 1
			For i2 As Integer = 0 To Form1.ListView2.Items.Count - 1
				If Form1.ListView1.Items(i1).Text = Form1.ListView2.Items(i2).Text Then
					' Lengths are compared first, so hashes are computed only for same-named pairs
					' whose sizes agree.
					If FileLen(Form2.Location.Text & Form1.ListView1.Items(i1).Text) = FileLen(Form2.Location_b.Text & Form1.ListView2.Items(i2).Text) Then
						If Len(Form1.ListView1.Items(i1).Text) > 0 And Form1.ListView1.Items(i1).Text IsNot ".." Then
							If Form2.lang.Text = "1" Then Label1.Text = "Comparing " & Form1.ListView1.Items(i1).Text & "..." Else Label1.Text = "Vergleiche " & Form1.ListView1.Items(i1).Text & "..."
						End If
						Refresh()
						' CalculateSHA256 reports through the SHA256_MD5 text box. Seeding it with
						' 'x' before one call and 'y' before the other means that if both calls
						' leave it unchanged, the two values still differ and the pair is not
						' marked.
						Form2.SHA256_MD5.Text = "x"
						Form2.CalculateSHA256(Form2.Location.Text & Form1.ListView1.Items(i1).Text)
						_sha256_1 = Form2.SHA256_MD5.Text
						Form2.SHA256_MD5.Text = "y"
						Form2.CalculateSHA256(Form2.Location_b.Text & Form1.ListView2.Items(i2).Text)
						_sha256_2 = Form2.SHA256_MD5.Text
						If _sha256_1 = _sha256_2 Then
							' The parent-folder entry is never marked. Continue For moves on to
							' the next inner item.
							If Form1.ListView1.Items(i1).Text = ".." Then Continue For
							Form1.ListView1.Items(i1).Selected = True

							' Each pass adds one for its own side of a pair, so a matched pair
							' counts twice. The count matters only as zero versus non-zero.
							treffer += 1
						End If
					Else
						If Form2.lang.Text = "1" Then Label1.Text = "Comparing the contents of both folders..." Else Label1.Text = "Der Inhalt beider Ordner wird verglichen..."
						Refresh()
					End If
				End If
			Next
			' Lets Button1 clicks and close requests run between outer items, so abbruch can
			' change during the loop.
			Application.DoEvents()
			' Skips the result messages and jumps straight to the cancel handling.
			If abbruch = 1 Then GoTo 10
		Next
		' Mirrors the first pass with the views swapped, so the matching items in ListView2 get
		' selected too.
		For i1 As Integer = 0 To Form1.ListView2.Items.Count - 1
			For i2 As Integer = 0 To Form1.ListView1.Items.Count - 1
				If Form1.ListView2.Items(i1).Text = Form1.ListView1.Items(i2).Text Then

					If FileLen(Form2.Location_b.Text & Form1.ListView2.Items(i1).Text) = FileLen(Form2.Location.Text & Form1.ListView1.Items(i2).Text) Then
						If Len(Form1.ListView2.Items(i1).Text) > 0 And Form1.ListView2.Items(i1).Text IsNot ".." Then
							If Form2.lang.Text = "1" Then Label1.Text = "Comparing " & Form1.ListView2.Items(i1).Text & "..." Else Label1.Text = "Vergleiche " & Form1.ListView2.Items(i1).Text & "..."
						End If
						Refresh()
						Form2.SHA256_MD5.Text = "x"
						Form2.CalculateSHA256(Form2.Location_b.Text & Form1.ListView2.Items(i1).Text)
						_sha256_1 = Form2.SHA256_MD5.Text
						Form2.SHA256_MD5.Text = "y"
						Form2.CalculateSHA256(Form2.Location.Text & Form1.ListView1.Items(i2).Text)
						_sha256_2 = Form2.SHA256_MD5.Text
						If _sha256_1 = _sha256_2 Then
							If Form1.ListView2.Items(i1).Text = ".." Then Continue For
							Form1.ListView2.Items(i1).Selected = True

							treffer += 1
						End If
					Else
						If Form2.lang.Text = "1" Then Label1.Text = "Comparing the contents of both folders..." Else Label1.Text = "Der Inhalt beider Ordner wird verglichen..."

					End If
				End If
			Next
			Application.DoEvents()
			If abbruch = 1 Then GoTo 10
		Next
		If treffer = 0 Then
			If Form2.lang.Text = "1" Then MsgBox("No identical objects were found.", MsgBoxStyle.Information, "Compare Folders") Else MsgBox("Es wurden keine identischen Objekte gefunden.", MsgBoxStyle.Information, "Ordner vergleichen")
		Else
			If Form2.lang.Text = "1" Then MsgBox("Obviously identical objects were marked.", MsgBoxStyle.Information, "Compare Folders") Else MsgBox("Offensichtlich identische Objekte wurden markiert.", MsgBoxStyle.Information, "Ordner vergleichen")
		End If
10:
		If abbruch = 1 Then
			If Form2.lang.Text = "1" Then MsgBox("Cancelled by user.", MsgBoxStyle.Critical, Me.Text) Else MsgBox("Abbruch durch Nutzer.", MsgBoxStyle.Critical, Me.Text)
			Form1.setFolderSizesCancel()
		End If

		' Set to 2 before closing so FormClosing does not turn this close into another cancel
		' request.
		abbruch = 2
		Me.Close()
	End Sub
	Sub initForm()
		On Error Resume Next
		abbruch = 0
		If Form2.lang.Text = "1" Then
			Me.Text = "Compare Folders"
			Label1.Text = "Comparing the contents of both folders..."
			Button1.Text = "Cancel"
		Else
			Label1.Text = "Der Inhalt beider Ordner wird verglichen..."
		End If
		If Form64.isOn.Text = "1" Then
			Me.BackColor = Form64.BackColor
		End If
		' Starting the timer here delays the comparison until the form is shown.
		Timer1.Enabled = True
	End Sub

	Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
		On Error Resume Next
		abbruch = 1
	End Sub

	Private Sub Form61_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
		On Error Resume Next
		' A close while the comparison runs becomes a cancel request instead. The tick loop sees
		' abbruch = 1 and closes the form itself.
		If abbruch = 0 Then
			abbruch = 1
			e.Cancel = True
		End If
	End Sub

	Private Sub Form61_Load(sender As Object, e As EventArgs) Handles MyBase.Load

	End Sub
End Class
