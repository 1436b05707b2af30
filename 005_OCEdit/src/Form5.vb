''' <summary>
''' Dialog that lists the current date and time in several formats and inserts the chosen entry into
''' Form2's RichTextBox. initForm must run before the dialog is shown, because it fills the list. It
''' uses Form3.lang to pick English or German wording. It then starts Timer1, which moves focus to
''' the list. Double-clicking an entry does the same as Button1, and Button2 closes without
''' inserting.
''' </summary>
Public Class Form5

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Setting SelectedText replaces whatever is selected in Form2's editor, or inserts at the
        ' caret when nothing is selected.
        Form2.RichTextBox1.SelectedText = ListBox1.Text
        Me.Close()
    End Sub

    Public Sub initForm()
        On Error Resume Next
        If Form3.lang.Text = "1" Then
            Me.Text = "Insert Date & Time"
            Button2.Text = "Cancel"
        End If
        Dim monCH As String
        Dim ue As String = ""
        ListBox1.Items.Clear()
        ' Each pass adds four entries, so the list ends up with twelve: the first pass has no
        ' time, the second adds hours and minutes, and the third adds the full time. TimeString is
        ' "HH:mm:ss", so Left(…, 5) keeps "HH:mm".
        For j = 1 To 3
            If j = 2 Then ue = ", " & Microsoft.VisualBasic.Strings.Left(TimeString, 5)
            If j = 3 Then ue = ", " & TimeString
            ' Day and month come without leading zeros, and the year is cut to two digits here and
            ' kept as four on the next line.
            ListBox1.Items.Add(Now.Day.ToString & "." & Now.Month.ToString & "." & Microsoft.VisualBasic.Strings.Right(Now.Year.ToString, 2) & ue)
            ListBox1.Items.Add(Now.Day.ToString & "." & Now.Month.ToString & "." & Now.Year.ToString & ue)
            ' Month names are English only when Form3.lang is "1". Any other value gets German
            ' names.
            If Form3.lang.Text = "1" Then
                If Now.Month = 1 Then monCH = "January"
                If Now.Month = 2 Then monCH = "February"
                If Now.Month = 3 Then monCH = "March"
                If Now.Month = 4 Then monCH = "April"
                If Now.Month = 5 Then monCH = "May"
                If Now.Month = 6 Then monCH = "June"
                If Now.Month = 7 Then monCH = "July"
                If Now.Month = 8 Then monCH = "August"
                If Now.Month = 9 Then monCH = "September"
                If Now.Month = 10 Then monCH = "October"
                If Now.Month = 11 Then monCH = "November"
                If Now.Month = 12 Then monCH = "December"
            Else
                If Now.Month = 1 Then monCH = "Januar"
                If Now.Month = 2 Then monCH = "Februar"
                If Now.Month = 3 Then monCH = "März"
                If Now.Month = 4 Then monCH = "April"
                If Now.Month = 5 Then monCH = "Mai"
                If Now.Month = 6 Then monCH = "Juni"
                If Now.Month = 7 Then monCH = "Juli"
                If Now.Month = 8 Then monCH = "August"
                If Now.Month = 9 Then monCH = "September"
                If Now.Month = 10 Then monCH = "Oktober"
                If Now.Month = 11 Then monCH = "November"
                If Now.Month = 12 Then monCH = "Dezember"
            End If
            If Form3.lang.Text = "1" Then
                ' English long dates are written as day, month name, year, while the German branch
                ' adds a period after the day.
                ListBox1.Items.Add(Now.Day.ToString & " " & monCH & " " & Microsoft.VisualBasic.Strings.Right(Now.Year.ToString, 2) & ue)
                ListBox1.Items.Add(Now.Day.ToString & " " & monCH & " " & Now.Year.ToString & ue)
            Else
                ListBox1.Items.Add(Now.Day.ToString & ". " & monCH & " " & Microsoft.VisualBasic.Strings.Right(Now.Year.ToString, 2) & ue)
                ListBox1.Items.Add(Now.Day.ToString & ". " & monCH & " " & Now.Year.ToString & ue)
            End If
        Next
        ' The stored font size defaults to 8. Any value of 9 or more gives size 9, and anything
        ' lower gives 8.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then ListBox1.Font = New Font(ListBox1.Font.Name, 9) Else ListBox1.Font = New Font(ListBox1.Font.Name, 8)
        If Form15.isOn.Text = "1" Then Me.BackColor = Form15.BackColor
        ' Focus is set from the timer rather than here, so it happens after this setup has
        ' finished.
        Timer1.Enabled = True
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help44", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles ListBox1.DoubleClick
        On Error Resume Next
        ' Double-click goes through the same insert-and-close path as Button1.
        Button1_Click(Me, e)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' The timer turns itself off first, so the focus change happens once per initForm call.
        Timer1.Enabled = False
        ListBox1.Focus()
    End Sub

    Private Sub Form5_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

    End Sub

End Class
