''' <summary>
''' Image viewer of Form1.Betrachten. Form1 sets PictureBox1.Image and the title; the context menu
''' copies the image or switches between original size, fill and fit to the window.
''' </summary>
Public Class Form47

    Public Sub initForm()
        On Error Resume Next
        ' The window takes 80 % of the screen and starts with the picture fitted into it.
        Dim bereich As Rectangle = Screen.FromControl(Form1).WorkingArea
        Me.Size = New Size(bereich.Width * 0.8, bereich.Height * 0.8)
        Me.StartPosition = FormStartPosition.CenterScreen
        AnBildschirmAnpassenToolStripMenuItem_Click(Me, EventArgs.Empty)
    End Sub

    Private Sub InDieZwischenablagekopierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InDieZwischenablagekopierenToolStripMenuItem.Click
        On Error Resume Next
        Clipboard.SetImage(PictureBox1.Image)
    End Sub

    ''' <summary>
    ''' Pixel for pixel; the panel scrolls when the picture is larger than the window.
    ''' </summary>
    Private Sub OriginalgrößeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OriginalgrößeToolStripMenuItem.Click
        On Error Resume Next
        PictureBox1.Dock = DockStyle.None
        PictureBox1.SizeMode = PictureBoxSizeMode.AutoSize
        PictureBox1.Location = New Point(0, 0)
        setzeHaken(OriginalgrößeToolStripMenuItem)
    End Sub

    ''' <summary>
    ''' Stretched over the whole window.
    ''' </summary>
    Private Sub BildfüllendToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BildfüllendToolStripMenuItem.Click
        On Error Resume Next
        PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        PictureBox1.Dock = DockStyle.Fill
        setzeHaken(BildfüllendToolStripMenuItem)
    End Sub

    ''' <summary>
    ''' Fitted into the window with its proportions kept.
    ''' </summary>
    Private Sub AnBildschirmAnpassenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnBildschirmAnpassenToolStripMenuItem.Click
        On Error Resume Next
        PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
        PictureBox1.Dock = DockStyle.Fill
        setzeHaken(AnBildschirmAnpassenToolStripMenuItem)
    End Sub

    Sub setzeHaken(m As ToolStripMenuItem)
        OriginalgrößeToolStripMenuItem.Checked = (m Is OriginalgrößeToolStripMenuItem)
        BildfüllendToolStripMenuItem.Checked = (m Is BildfüllendToolStripMenuItem)
        AnBildschirmAnpassenToolStripMenuItem.Checked = (m Is AnBildschirmAnpassenToolStripMenuItem)
    End Sub

    Private Sub Form47_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
