''' <summary>
''' Adds a text module to Form13, or replaces the selected one when the caller titled the form
''' "Textbaustein bearbeiten" / "Edit Text Module".
''' </summary>
Public Class Form14
    Dim isEdit = 0

    Public Sub initForm()
        On Error Resume Next
        Me.Icon = Form1.Icon
        isEdit = 0
        If Me.Text = "Textbaustein bearbeiten" Or Me.Text = "Edit Text Module" Then isEdit = 1
        If Form1.lang.Text = "1" Then
            If isEdit = 0 Then Me.Text = "Add Text Module"
            Button2.Text = "Cancel"
        End If
        If Form60.isOn.Text = "1" Then Me.BackColor = Form60.BackColor
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        If Trim(TextBox1.Text) = "" Then Exit Sub
        ' Line breaks are stored as a literal "\n", as Form13 reads them.
        Dim raw As String = TextBox1.Text.Replace(vbCrLf, "\n").Replace(vbLf, "\n").Replace(vbCr, "\n")
        If isEdit = 1 And Form13.ListView1.SelectedIndices.Count > 0 Then
            Dim it As ListViewItem = Form13.ListView1.Items(Form13.ListView1.SelectedIndices(0))
            it.Text = raw.Replace("\n", "  ")
            it.SubItems(1).Text = raw
        Else
            With Form13.ListView1.Items.Add(raw.Replace("\n", "  "))
                .SubItems.Add(raw)
            End With
        End If
        Form13.updateList()
        Me.Close()
    End Sub
End Class
