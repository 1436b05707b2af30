''' <summary>
''' "Interessante RSS-Feeds": Form2 fills ListBox1 with the feed names and the hidden ListBox2,
''' at the same index, with "name}description}url}args". OK or a double-click saves the URL as
''' Settings\RSS_URL, which Form2 reads back; Cancel leaves it.
''' </summary>
Public Class Form5

    Public Sub initForm()
        On Error Resume Next

        If Form1.lang.Text = "1" Then
            Me.Text = "Interesting RSS feeds"
            Button2.Text = "Cancel"
        End If

        If Form9.isOn.Text = "1" Then
            Me.BackColor = Form9.BackColor
        End If

        Label1.Text = ""
        If ListBox1.Items.Count > 0 Then ListBox1.SelectedIndex = 0
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        On Error Resume Next
        Label1.Text = Split(ListBox2.Items(ListBox1.SelectedIndex).ToString, "}")(1)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click, ListBox1.DoubleClick
        On Error Resume Next
        If ListBox1.SelectedIndex < 0 Then Exit Sub
        SaveSetting("Operation Center x64 Platform", "Settings", "RSS_URL", Split(ListBox2.Items(ListBox1.SelectedIndex).ToString, "}")(2))
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

End Class
