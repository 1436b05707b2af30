Imports System.IO
''' <summary>
''' Extended clipboard (/eclp): while open, each new text on the clipboard is kept as a file in
''' User\Eclpb\ (at most 50, the oldest go); the list shows them newest first and copies one back.
''' </summary>
Public Class Form26
    Dim eclpDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\Eclpb\"
    Dim lastText As String = Nothing
    Dim files As New List(Of String)

    Private Sub Form26_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "Extended Clipboard"
            Button1.Text = "Copy to clipboard"
            Button2.Text = "Delete"
        End If
        If Form60.isOn.Text = "1" Then Me.BackColor = Form60.BackColor
        If Directory.Exists(eclpDir) = False Then Directory.CreateDirectory(eclpDir)
        keepClipboard()
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Stores the clipboard's text when it is new, then lists the kept texts.
    ''' </summary>
    Public Sub keepClipboard()
        On Error Resume Next
        Dim t As String = ""
        If Clipboard.ContainsText() Then t = Clipboard.GetText()
        If t <> "" And t <> lastText Then
            lastText = t
            listFiles()
            ' The newest kept text is not stored twice.
            If files.Count = 0 OrElse File.ReadAllText(files(0)) <> t Then
                File.WriteAllText(eclpDir & Format(Now, "yyyyMMdd_HHmmss_fff") & ".txt", t)
            End If
        End If
        listFiles()
        Do While files.Count > 50
            File.Delete(files(files.Count - 1))
            files.RemoveAt(files.Count - 1)
            ListBox1.Items.RemoveAt(ListBox1.Items.Count - 1)
        Loop
    End Sub

    Sub listFiles()
        On Error Resume Next
        Dim sel As Integer = ListBox1.SelectedIndex
        ' The names are times, so the reversed order puts the newest first.
        Dim arr() As String = Directory.GetFiles(eclpDir, "*.txt")
        Array.Sort(arr)
        Array.Reverse(arr)
        files = New List(Of String)(arr)
        ListBox1.Items.Clear()
        For Each f As String In files
            Dim firstLine As String = File.ReadAllText(f).Replace(vbCr, "").Replace(vbLf, " ")
            ListBox1.Items.Add(Strings.Left(firstLine, 80))
        Next
        If sel >= 0 And sel < ListBox1.Items.Count Then ListBox1.SelectedIndex = sel
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        On Error Resume Next
        TextBox1.Text = File.ReadAllText(files(ListBox1.SelectedIndex))
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click, ListBox1.DoubleClick
        On Error Resume Next
        If ListBox1.SelectedIndex < 0 Then Exit Sub
        lastText = File.ReadAllText(files(ListBox1.SelectedIndex))
        Clipboard.SetText(lastText)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        If ListBox1.SelectedIndex < 0 Then Exit Sub
        File.Delete(files(ListBox1.SelectedIndex))
        TextBox1.Text = ""
        listFiles()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        keepClipboard()
    End Sub
End Class
