''' <summary>
''' Display filter: a name pattern (with * and ?) and the file types of the photo search. Apply
''' switches the filter on in Form3, Reset and closing switch it off.
''' </summary>
Public Class Form34

    Sub initForm()
        On Error Resume Next
        ' The types are added only on the first call, so reopening the form keeps the user's
        ' ticks.
        If CheckedListBox1.Items.Count = 0 Then
            CheckedListBox1.Items.Add("*.bmp;*.dib", CheckState.Checked)
            CheckedListBox1.Items.Add("*.jpg;*.jpeg;*.jfif", CheckState.Checked)
            CheckedListBox1.Items.Add("*.png", CheckState.Checked)
            CheckedListBox1.Items.Add("*.tif", CheckState.Checked)
            CheckedListBox1.Items.Add("*.gif", CheckState.Checked)
        End If
        If Form4.lang.Text = "1" Then
            Me.Text = "Display Filter"
            Label1.Text = "File name:"
            Button1.Text = "Apply"
            Button2.Text = "Reset"
        End If
        If Form17.isOn.Text = "1" Then Me.BackColor = Form17.BackColor
    End Sub

    ''' <summary>True when the file name matches the pattern and one of the ticked file types.</summary>
    Function filterErlaubt(ByVal name As String) As Boolean
        On Error Resume Next
        Dim muster As String = Trim(TextBox1.Text)
        If muster = "" Then muster = "*"
        ' A pattern without wildcards matches anywhere in the name: "urlaub" becomes "*urlaub*".
        ' An empty pattern matches every name.
        If InStr(muster, "*") = 0 And InStr(muster, "?") = 0 Then muster = "*" & muster & "*"
        ' Both sides are lowercased, so matching ignores case.
        If Not LCase(name) Like LCase(muster) Then Return False
        ' If no type is ticked, the loop finds nothing and every file is rejected.
        For Each typ In CheckedListBox1.CheckedItems
            For Each t In typ.ToString.Split(";"c)
                ' The type patterns are compared as they stand against the lowercased name.
                If LCase(name) Like t Then Return True
            Next
        Next
        Return False
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Form3.setFilterAktiv()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        ' Reset restores the defaults, an empty pattern and all types ticked, before switching the
        ' filter off.
        TextBox1.Text = ""
        For i = 0 To CheckedListBox1.Items.Count - 1
            CheckedListBox1.SetItemChecked(i, True)
        Next
        Form3.setFilterInaktiv()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' One-shot timer that moves focus into the pattern box once the form is shown.
        Timer1.Enabled = False
        TextBox1.Focus()
    End Sub

    Private Sub Form34_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Closing unregisters this window in Form3 and also switches the filter off.
        Form3.unsetRegFilterWindow()
        Form3.setFilterInaktiv()
    End Sub

End Class
