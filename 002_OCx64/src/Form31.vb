''' <summary>
''' List of the files that Copy Volume (Form21) could not copy. Form21 fills ListBox1 and the
''' texts and starts Timer1 before ShowDialog.
''' </summary>
Public Class Form31

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Me.Close()
    End Sub

    ''' <summary>
    ''' One-shot once the dialog shows: theme, first entry selected, focus on the list.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
        End If
        If ListBox1.Items.Count > 0 Then ListBox1.SelectedIndex = 0
        ListBox1.Focus()
    End Sub

End Class
