''' <summary>
''' Applies paragraph indents and a character offset to the current selection of Form2.RichTextBox1.
''' initForm switches captions to English when Form3.lang is "1", copies Form15's background, and
''' starts Timer1, whose single tick focuses the first field. Button1 converts the three indent
''' fields to pixels through toPixels, writes them and the raw offset to the selection, then calls
''' Form2's update methods and closes.
''' </summary>
Public Class Form7

    Public Sub initForm()
        On Error Resume Next
        If Form3.lang.Text = "1" Then
            Me.Text = "Paragraph"
            Label1.Text = "Left indent:"
            Label2.Text = "Right indent:"
            Label4.Text = "Hanging indent:"
            Label3.Text = "Character offset:"
            Label7.Text = "pixels"
            Button2.Text = "Cancel"
            HelpToolStripMenuItem.Text = "&Help"
        End If
        If Form15.isOn.Text = "1" Then Me.BackColor = Form15.BackColor
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Turns a field's text back into pixels: the inverse of the caller's conversion, with either
    ''' decimal separator.
    ''' </summary>
    Private Function toPixels(ByVal fieldText As String) As Integer
        Dim scale2 As Double = 1
        ' The scale is width / 100 only above 105, so a dpiMeasure width of 120 gives 1.2 while
        ' 104 stays at 1.
        If (Form3.dpiMeasure.Width > 105) Then
            scale2 = Form3.dpiMeasure.Width / 100
        End If
        Dim perUnit As Double = 37.8
        If Label5.Text = "inch" Then perUnit = 95.93908629441624
        ' Example: "1,5" with a unit other than inch and scale 1 gives 1.5 * 37.8 = 56.7, which
        ' rounds to 57. Text that Val cannot read gives 0.
        Return CInt(Val(Replace(fieldText, ",", ".")) * perUnit * scale2)
    End Function

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        Form2.RichTextBox1.SelectionIndent = toPixels(DomainUpDown1.Text)
        Form2.RichTextBox1.SelectionRightIndent = toPixels(DomainUpDown2.Text)
        Form2.RichTextBox1.SelectionHangingIndent = toPixels(DomainUpDown4.Text)
        ' The character offset is shown raw, so it goes back unconverted.
        Form2.RichTextBox1.SelectionCharOffset = CInt(Val(DomainUpDown3.Text))
        Form2.setRTFandChanged()
        Form2.updateStatus()
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help44", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Disabled first so the focus is set only once per initForm.
        Me.Timer1.Enabled = False
        Me.DomainUpDown1.Focus()
    End Sub

End Class
