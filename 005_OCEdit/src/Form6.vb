''' <summary>
''' A dialog that lets the user pick a special character from a two-column list and insert it into
''' Form2's RichTextBox at the caret. initForm fills the list and sets its labels, in English when
''' Form3.lang holds "1" and in German otherwise, then starts Timer1. That timer fires once to move
''' focus to the list. Button1, or a double-click on a row, inserts the chosen character and closes
''' the form. Form6_Load sizes the columns and font and can copy Form15's background colour.
''' </summary>
Public Class Form6

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Only the item's first column, the character itself, is inserted, and it replaces any
        ' selected text. With no row selected, SelectedItems(0) raises an error, so On Error
        ' Resume Next skips to Close and the form closes with nothing inserted.
        Form2.RichTextBox1.SelectedText = Me.ListView1.SelectedItems(0).Text
        Me.Close()
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' Shell starts the helper program beside the application with the /help44 argument and
        ' returns without waiting for it, so the wait cursor shows only during the launch.
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help44", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Public Sub initForm()
        On Error Resume Next
        ' Clearing first keeps repeated calls from adding each entry twice.
        Me.ListView1.Items.Clear()
        If Form3.lang.Text = "1" Then
            Me.ListView1.Items.Add(New ListViewItem(New String() {"–", "Hyphen"}))
            Me.ListView1.Items.Add(New ListViewItem(New String() {"¬", "Soft Hyphen"}))
            Me.ListView1.Items.Add(New ListViewItem(New String() {"¶", "Paragraph Sign"}))
            Me.ListView1.Items.Add(New ListViewItem(New String() {"©", "Copyright"}))
            Me.ListView1.Items.Add(New ListViewItem(New String() {"®", "Registered Trademark"}))
            Me.ListView1.Items.Add(New ListViewItem(New String() {"™", "Trademark"}))
            Me.ListView1.Items.Add(New ListViewItem(New String() {"§", "Paragraph"}))
            Me.ListView1.Items.Add(New ListViewItem(New String() {"⌀", "Average"}))
            Me.ListView1.Items.Add(New ListViewItem(New String() {"∞", "Infinite"}))
            Me.ListView1.Items.Add(New ListViewItem(New String() {"...", "Ellipsis"}))
            Me.ListView1.Items.Add(New ListViewItem(New String() {"./.", "Against"}))
            Me.ListView1.Items.Add(New ListViewItem(New String() {"*", "Born"}))
            Me.ListView1.Items.Add(New ListViewItem(New String() {"†", "Died"}))
            Me.ListView1.Items.Add(New ListViewItem(New String() {"`", "Opening Quotation Mark"}))
            Me.ListView1.Items.Add(New ListViewItem(New String() {"´", "Closing Quotation Mark"}))
            Me.ListView1.Items.Add(New ListViewItem(New String() {"„", "Opening Double Quotation Mark"}))
            Me.ListView1.Items.Add(New ListViewItem(New String() {Chr(147), "Opening British Quotation Mark"}))
            Me.ListView1.Items.Add(New ListViewItem(New String() {Chr(148), "Closing Double Quotation Mark"}))
        Else
            Me.ListView1.Items.Add(New ListViewItem(New String() {"–", "Trennstrich"}))
            Me.ListView1.Items.Add(New ListViewItem(New String() {"¬", "Bedingter Trennstrich"}))
            Me.ListView1.Items.Add(New ListViewItem(New String() {"¶", "Absatzzeichen"}))
            Me.ListView1.Items.Add(New ListViewItem(New String() {"©", "Copyright"}))
            Me.ListView1.Items.Add(New ListViewItem(New String() {"®", "Eingetragene Marke"}))
            Me.ListView1.Items.Add(New ListViewItem(New String() {"™", "Trademark"}))
            Me.ListView1.Items.Add(New ListViewItem(New String() {"§", "Paragraph"}))
            Me.ListView1.Items.Add(New ListViewItem(New String() {"⌀", "Durchschnitt"}))
            Me.ListView1.Items.Add(New ListViewItem(New String() {"∞", "Unendlich"}))
            Me.ListView1.Items.Add(New ListViewItem(New String() {"...", "Auslassungspunkte"}))
            Me.ListView1.Items.Add(New ListViewItem(New String() {"./.", "Gegen"}))
            Me.ListView1.Items.Add(New ListViewItem(New String() {"*", "Geboren"}))
            Me.ListView1.Items.Add(New ListViewItem(New String() {"†", "Gestorben"}))
            Me.ListView1.Items.Add(New ListViewItem(New String() {"`", "Einfaches öffnendes Anführungszeichen"}))
            Me.ListView1.Items.Add(New ListViewItem(New String() {"´", "Einfaches schließendes Anführungszeichen"}))
            Me.ListView1.Items.Add(New ListViewItem(New String() {"„", "Öffnendes Anführungszeichen"}))
            Me.ListView1.Items.Add(New ListViewItem(New String() {Chr(147), "Öffnendes britisches Anführungszeichen"}))
            Me.ListView1.Items.Add(New ListViewItem(New String() {Chr(148), "Schließendes Anführungszeichen"}))
        End If
        ' Only the title and the Cancel caption are switched to English here; the German case
        ' keeps whatever the designer set.
        If Form3.lang.Text = "1" Then
            Me.Text = "Insert Special Character"
            Me.Button2.Text = "Cancel"
        End If
        ' Widens ColumnHeader2 to at least 60% of the list width, so a 400-pixel list gets a
        ' column of at least 240 pixels.
        If Me.ColumnHeader2.Width < Me.ListView1.Width * 0.6 Then Me.ColumnHeader2.Width = CInt(Fix(Me.ListView1.Width * 0.6))
        ' Focus is set later in Timer1_Tick, not here, so that it happens once the form can take
        ' it.
        Me.Timer1.Enabled = True
    End Sub

    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick
        On Error Resume Next
        ' Double-clicking a row runs the same path as Button1.
        Me.Button1_Click(Me, e)
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Turning the timer off first makes it a one-shot.
        Me.Timer1.Enabled = False
        Me.ListView1.Focus()
    End Sub

    Private Sub Form6_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '//////////////////////////////////////////////////////////////
        'Form6 Load
        '//////////////////////////////////////////////////////////////
        On Error Resume Next

        ' Keeps about one and a half scrollbar widths free. For a 400-pixel list and a 17-pixel
        ' scrollbar, Fix(25.5) gives 25, so newWidth is 375. Column 0 then gets Fix(375/4.33) = 86
        ' and column 1 gets Fix(375/1.3) = 288, which together fit inside 375.
        Dim newWidth As Double = Me.ListView1.Width - Fix(Form3.vscrollWidthMeasure.Width * 1.5)
        Me.ListView1.Columns(0).Width = CInt(Fix(newWidth / 4.33))
        Me.ListView1.Columns(1).Width = CInt(Fix(newWidth / 1.3))
        ' GetSetting returns 8 when no font size is stored. Any stored size of 9 or more gives
        ' 9-point text, so a stored 12 still yields 9.
        If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)) >= 9 Then
            Me.ListView1.Font = New Font(Me.ListView1.Font.Name, 9)
        Else
            Me.ListView1.Font = New Font(Me.ListView1.Font.Name, 8)
        End If

        If Form15.isOn.Text = "1" Then Me.BackColor = Form15.BackColor
    End Sub
End Class
