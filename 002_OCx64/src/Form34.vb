''' <summary>
''' Show Webcam. The list holds the world map (User\Worldmap, the image that Form1.getDataFile
''' downloads each month) and the entries of Form2.Webcams ("name|address"). Form1 shows the
''' dialog only when there is a choice; with a single entry initForm shows it at once.
''' </summary>
Public Class Form34
    Dim ziele As New List(Of String)

    Public Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Me.Text = "Show Webcam"
            Button2.Text = "Cancel"
        End If
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
        End If
        ComboBox1.Items.Clear()
        ziele.Clear()
        Dim karte As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\Worldmap"
        If My.Computer.FileSystem.FileExists(karte) Then
            If Form2.lang.Text = "1" Then ComboBox1.Items.Add("World map") Else ComboBox1.Items.Add("Weltkarte")
            ziele.Add(karte)
        End If
        For Each w As Object In Form2.Webcams.Items
            Dim teile() As String = (w.ToString & "|").Split("|"c)
            If teile(1) = "" Then teile(1) = teile(0)
            ComboBox1.Items.Add(teile(0))
            ziele.Add(teile(1))
        Next
        If ComboBox1.Items.Count > 0 Then ComboBox1.SelectedIndex = 0
        If ComboBox1.Items.Count = 1 Then zeigen(0)
    End Sub

    ''' <summary>
    ''' An image file opens in the image viewer Form47, an address in the browser.
    ''' </summary>
    Sub zeigen(i As Integer)
        On Error Resume Next
        Dim ziel As String = ziele(i)
        If My.Computer.FileSystem.FileExists(ziel) Then
            Dim fs As New IO.FileStream(ziel, IO.FileMode.Open, IO.FileAccess.Read)
            Form47.PictureBox1.Image = New Bitmap(Image.FromStream(fs))
            fs.Close()
            Form47.initForm()
            Form47.Text = ComboBox1.Items(i).ToString & " - Webcam"
            Form47.ShowDialog()
        Else
            Shell("explorer """ & ziel & """", AppWinStyle.NormalFocus)
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Me.Close()
        zeigen(ComboBox1.SelectedIndex)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

End Class
