''' <summary>
''' Fades itself in, then shows Form2's document in Form14 as a modal dialog holding a read-only,
''' unprotected, indented and zoomed copy. Once that dialog ends, it fades out and closes. Each fade
''' step waits on Timer2, which turns itself off on its first tick, so a step lasts one Timer2
''' interval while DoEvents keeps the forms responsive.
''' </summary>
Public Class Form13

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next

        Me.Timer1.Enabled = False
        Dim tempint As Integer = 0

        ' Opacity rises from 0 to 1 in 21 steps of 0.05.
        Do Until tempint > 100
            Me.Opacity = tempint / 100
            Me.Timer2.Enabled = True
            Do Until Me.Timer2.Enabled = False
                Application.DoEvents()
            Loop
            tempint = tempint + 5
        Loop


        ' ShowDialog fails on a form that is already shown, so Form14 is closed first.
        Form14.Close()
        Form14.Opacity = 0
        Form14.RichTextBox1.ReadOnly = False
        Form14.RichTextBox1.Clear()
        Form14.RichTextBox1.Rtf = Form2.RichTextBox1.Rtf
        Form14.RichTextBox1.SelectAll()
        ' Protection is lifted from the copy only, and ReadOnly is set again once formatting is
        ' done.
        Form14.RichTextBox1.SelectionProtected = False
        Form14.RichTextBox1.SelectionLength = 0
        Form14.RichTextBox1.SelectAll()

        ' Side margins are 1% of the screen width in portrait and 5% in landscape, scaled by
        ' Form3.dpiMeasure.Width / 100. For a 1920-wide screen and a width of 96, 1920 * 0.05 *
        ' 0.96 = 92.16, which is truncated to 92.
        If My.Computer.Screen.Bounds.Width < My.Computer.Screen.Bounds.Height Then
            Form14.RichTextBox1.SelectionIndent = CInt(Fix((My.Computer.Screen.Bounds.Width * 0.01) * (Form3.dpiMeasure.Width / 100)))
            Form14.RichTextBox1.SelectionHangingIndent = 0
            Form14.RichTextBox1.SelectionRightIndent = CInt(Fix((My.Computer.Screen.Bounds.Width * 0.01) * (Form3.dpiMeasure.Width / 100)))
        Else
            Form14.RichTextBox1.SelectionIndent = CInt(Fix((My.Computer.Screen.Bounds.Width * 0.05) * (Form3.dpiMeasure.Width / 100)))
            Form14.RichTextBox1.SelectionHangingIndent = 0
            Form14.RichTextBox1.SelectionRightIndent = CInt(Fix((My.Computer.Screen.Bounds.Width * 0.05) * (Form3.dpiMeasure.Width / 100)))
        End If
        Form14.RichTextBox1.SelectionStart = 0
        Form14.RichTextBox1.SelectionLength = 0

        Form14.RichTextBox1.ReadOnly = True

        Form14.BackColor = Form2.RichTextBox1.BackColor
        Form14.RichTextBox1.BackColor = Form2.RichTextBox1.BackColor

        Form14.RichTextBox1.ZoomFactor = 1
        Form14.RichTextBox1.ZoomFactor = 2

        Form14.Timer1.Enabled = True

        Form14.ShowDialog()


        Dim tempint2 As Integer = 100

        Do While tempint2 >= 0
            Me.Opacity = tempint2 / 100

            Me.Timer2.Enabled = True
            Do While Me.Timer2.Enabled = True
                Application.DoEvents()
            Loop

            tempint2 = tempint2 - 5

        Loop

        Me.Close()

    End Sub

    Private Sub Form13_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Me.Timer2.Enabled = False

    End Sub
End Class
