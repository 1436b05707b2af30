''' <summary>
''' Recording quality (Settings\Rec_Quality, read by Form37) and the way to the microphone test
''' (Form5, which records with the quality chosen here).
''' </summary>
Public Class Form38

    Public Sub initForm()
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "Recording Quality"
            Label1.Text = "Recording quality:"
            LinkLabel1.Text = "Test microphone"
            Button2.Text = "Cancel"
        End If
        If Form60.isOn.Text = "1" Then Me.BackColor = Form60.BackColor
        ' An empty setting means 48 kHz, as in Form37.
        ComboBox1.SelectedIndex = 3
        Dim q As String = LCase(GetSetting("Operation Center x64 Platform", "Settings", "Rec_Quality", ""))
        For i As Integer = 0 To ComboBox1.Items.Count - 1
            If LCase(ComboBox1.Items(i).ToString) = q Then ComboBox1.SelectedIndex = i
        Next
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        SaveSetting("Operation Center x64 Platform", "Settings", "Rec_Quality", ComboBox1.Text)
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        Form5.initForm()
        Form5.ShowDialog()
    End Sub

    Private Sub Form38_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.F1 Then Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help48", AppWinStyle.NormalFocus)
    End Sub
End Class
