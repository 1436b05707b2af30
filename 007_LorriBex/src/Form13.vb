''' <summary>
''' Shows a list window whose title switches to English when Form4.lang is "1", and whose font size
''' and background come from the Font_Size setting and Form17. initForm must run before the window
''' is shown. It ends by starting Timer1, whose single tick moves focus into ListBox1.
''' </summary>
Public Class Form13
	Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
		On Error Resume Next
		Me.Close()
	End Sub

	Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
		On Error Resume Next
		Me.Cursor = Cursors.WaitCursor
		Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help77", vbNormalFocus)
		Me.Cursor = Cursors.Arrow
	End Sub
	Sub initForm()
		On Error Resume Next
		If Form4.lang.Text = "1" Then
			Me.Text = "EXIF Data"

		End If
		' A stored Font_Size of 9 or more gives 9 points, while anything lower, or no setting
		' (default 8), gives 8.
		If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
			ListBox1.Font = New Font(ListBox1.Font.Name, 9)
		Else
			ListBox1.Font = New Font(ListBox1.Font.Name, 8)
		End If
		If Form17.isOn.Text = "1" Then
			Me.BackColor = Form17.BackColor
		End If
		Timer1.Enabled = True

	End Sub

	Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
		On Error Resume Next
		' Disabling first makes this a one-shot tick.
		Timer1.Enabled = False
		ListBox1.Focus()
	End Sub

	Private Sub Form13_Load(sender As Object, e As EventArgs) Handles MyBase.Load

	End Sub
End Class
