''' <summary>
''' "Notizen &amp; To-Do" (/notizzettel): three notes in Settings\notizzettel, notizzettel2 and
''' notizzettel3, and a to-do list in Settings\todo_list (one entry a line, "[x] " marks a done one).
''' </summary>
Public Class Form15

    Private Sub Form15_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "Notes & To-Do"
            TabPage1.Text = "Note 1"
            TabPage2.Text = "Note 2"
            TabPage3.Text = "Note 3"
            Button1.Text = "Add"
            Button2.Text = "Remove"
        End If
        If Form60.isOn.Text = "1" Then Me.BackColor = Form60.BackColor
        TextBox1.Text = GetSetting("Operation Center x64 Platform", "Settings", "notizzettel", "")
        TextBox2.Text = GetSetting("Operation Center x64 Platform", "Settings", "notizzettel2", "")
        TextBox3.Text = GetSetting("Operation Center x64 Platform", "Settings", "notizzettel3", "")
        CheckedListBox1.Items.Clear()
        ' Splitting on vbLf and then trimming vbCr reads lists separated by either LF or CRLF.
        ' Blank entries are skipped, including the empty one after the final vbLf that saveNotes
        ' writes. For example, "[x] Milk" & vbLf & "Bread" & vbLf loads "Milk" checked and "Bread"
        ' unchecked.
        For Each entry As String In Split(GetSetting("Operation Center x64 Platform", "Settings", "todo_list", ""), vbLf)
            entry = entry.TrimEnd(vbCr)
            If entry = "" Then Continue For
            If Strings.Left(entry, 4) = "[x] " Then
                ' Mid is 1-based, so Mid(entry, 5) drops exactly the four-character "[x] " prefix.
                CheckedListBox1.Items.Add(Mid(entry, 5), True)
            Else
                CheckedListBox1.Items.Add(entry, False)
            End If
        Next
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Input that is only whitespace is ignored, and the trimmed text is what gets stored.
        If Trim(TextBox4.Text) = "" Then Exit Sub
        CheckedListBox1.Items.Add(Trim(TextBox4.Text), False)
        TextBox4.Text = ""
        TextBox4.Focus()
    End Sub

    Private Sub TextBox4_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox4.KeyDown
        ' SuppressKeyPress keeps the Enter key itself from being passed on to the text box after
        ' the item is added.
        If e.KeyCode = Keys.Enter Then Button1_Click(Me, e) : e.SuppressKeyPress = True
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        ' SelectedIndex is -1 when nothing is selected, so no item is removed then.
        If CheckedListBox1.SelectedIndex >= 0 Then CheckedListBox1.Items.RemoveAt(CheckedListBox1.SelectedIndex)
    End Sub

    Public Sub saveNotes()
        On Error Resume Next
        SaveSetting("Operation Center x64 Platform", "Settings", "notizzettel", TextBox1.Text)
        SaveSetting("Operation Center x64 Platform", "Settings", "notizzettel2", TextBox2.Text)
        SaveSetting("Operation Center x64 Platform", "Settings", "notizzettel3", TextBox3.Text)
        Dim todo As String = ""
        For i As Integer = 0 To CheckedListBox1.Items.Count - 1
            ' Each item is written followed by vbLf, with "[x] " in front when checked. This is
            ' the format Form15_Load parses back.
            todo = todo & If(CheckedListBox1.GetItemChecked(i), "[x] ", "") & CheckedListBox1.Items(i).ToString & vbLf
        Next
        SaveSetting("Operation Center x64 Platform", "Settings", "todo_list", todo)
    End Sub

    Private Sub Form15_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Saving happens on every close, whatever the close reason, so the notes and the list
        ' persist.
        saveNotes()
    End Sub
End Class
