' Full-screen viewer for the picture in PictureBox1. initForm applies the view mode saved under
' Settings\View_Viewmode (0 fit, 1 original size, 2 fill). When Settings\View_transp is 1, it also
' fades the form in with Timer1. A left click or Escape starts Timer2, which fades the form out
' and closes it, or closes it at once when fading is off. Timer3 hides the cursor after a pause,
' while moves of more than 8 pixels and opening the context menu show it again. menuOpen records
' that the context menu is up, so the click that dismisses the menu does not close the viewer.
Imports System.ComponentModel

Public Class Form2

    ''' <summary>
    ''' 1 while the cursor is shown; both closing paths in Timer2 show a hidden cursor again before
    ''' Close.
    ''' </summary>
    Dim isMouseVisible
    Dim menuOpen
    ''' <summary>
    ''' Opacity level shared by both fades: Timer1 raises it in steps of 0.1 up to 1, and Timer2
    ''' lowers it in steps of 0.1 down to 0.
    ''' </summary>
    Dim t
    ''' <summary>
    ''' Last mouse position over the picture, compared on each move to ignore jitter of up to 8
    ''' pixels.
    ''' </summary>
    Dim oldX
    Dim oldY


    Public Sub initForm()

        On Error Resume Next

        Me.Icon = Form1.Icon

        isMouseVisible = 1
        menuOpen = 0
        oldX = 0
        oldY = 0

        ' Each check reads the setting again, so a stored value other than 0, 1 or 2 applies no
        ' mode here.
        If GetSetting("Operation Center x64 Platform", "Settings", "View_Viewmode", "2") = "0" Then
            sizeFit()
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "View_Viewmode", "2") = "1" Then
            sizeOrig()
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "View_Viewmode", "2") = "2" Then
            sizeFull()
        End If


        ' With fading, the form starts invisible and Timer1 raises it; without, t starts at 1 so
        ' the state matches a finished fade-in.
        If GetSetting("Operation Center x64 Platform", "Settings", "View_transp", 1) = 1 Then

            t = 0
            Me.Opacity = 0
            Timer1.Enabled = True

        Else
            t = 1
            Me.Opacity = 1

        End If

        If Form1.lang.Text = "1" Then
            PictureBox1.AccessibleDescription = "Full screen view of a photo"

        End If

        ' Turning the timer off and on again restarts the interval before the cursor is hidden.
        Timer3.Enabled = False
        Timer3.Enabled = True

    End Sub

    Private Sub InDieZwischenablagekopierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InDieZwischenablagekopierenToolStripMenuItem.Click
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor

        Clipboard.SetImage(PictureBox1.Image)

        menuOpen = 0

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub AnBildschirmAnpassenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnBildschirmAnpassenToolStripMenuItem.Click
        On Error Resume Next

        sizeFit()


    End Sub

    Private Sub BildfüllendToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BildfüllendToolStripMenuItem.Click
        On Error Resume Next

        sizeFull()

    End Sub

    Private Sub OriginalgrößeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OriginalgrößeToolStripMenuItem.Click
        On Error Resume Next

        sizeOrig()


    End Sub

    Public Sub sizeFit()
        On Error Resume Next

        AnBildschirmAnpassenToolStripMenuItem.Checked = True
        BildfüllendToolStripMenuItem.Checked = False
        OriginalgrößeToolStripMenuItem.Checked = False

        SaveSetting("Operation Center x64 Platform", "Settings", "View_Viewmode", "0")

        ' Zoom is used only when the picture is wider or taller than the form; a smaller picture
        ' keeps its own size, centred.
        If PictureBox1.Image.Width > Me.Width Or PictureBox1.Image.Height > Me.Height Then
            PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
        Else
            PictureBox1.SizeMode = PictureBoxSizeMode.CenterImage
        End If

        menuOpen = 0
    End Sub

    Public Sub sizeFull()
        On Error Resume Next

        AnBildschirmAnpassenToolStripMenuItem.Checked = False
        BildfüllendToolStripMenuItem.Checked = True
        OriginalgrößeToolStripMenuItem.Checked = False

        SaveSetting("Operation Center x64 Platform", "Settings", "View_Viewmode", "2")

        PictureBox1.SizeMode = PictureBoxSizeMode.Zoom

        menuOpen = 0
    End Sub

    Public Sub sizeOrig()
        On Error Resume Next

        AnBildschirmAnpassenToolStripMenuItem.Checked = False
        BildfüllendToolStripMenuItem.Checked = False
        OriginalgrößeToolStripMenuItem.Checked = True

        SaveSetting("Operation Center x64 Platform", "Settings", "View_Viewmode", "1")

        PictureBox1.SizeMode = PictureBoxSizeMode.CenterImage

        menuOpen = 0
    End Sub


    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        On Error Resume Next

        If e.Button = Windows.Forms.MouseButtons.Left Then

            ' A left click that only dismisses the context menu clears the flag instead of
            ' starting the close.
            If menuOpen = 1 Then
                menuOpen = 0
                Exit Sub
            End If

            Timer2.Enabled = True

        End If

        If e.Button = Windows.Forms.MouseButtons.Right Then
            menuOpen = 1
        End If

    End Sub

    Private Sub Form2_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        On Error Resume Next

        If e.KeyCode = Keys.Escape Then
            Timer2.Enabled = True
        End If

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next

        ' On the first tick, before any opacity step, the saved mode is applied once more; this
        ' read defaults to 1, not 2 as in initForm.
        If t = 0 Then
            If GetSetting("Operation Center x64 Platform", "Settings", "View_Viewmode", "1") = "1" Then
                sizeOrig()
            ElseIf GetSetting("Operation Center x64 Platform", "Settings", "View_Viewmode", "1") = "2" Then
                sizeFull()
            Else
                sizeFit()
            End If
        End If

        t = t + 0.1
        Me.Opacity = t


        If t >= 1 Then
            Me.Opacity = 1
            Timer1.Enabled = False
        End If

    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next

        ' Without fading, the first tick closes the form at once, after stopping both timers and
        ' restoring the cursor.
        If GetSetting("Operation Center x64 Platform", "Settings", "View_transp", 1) = 0 Then


            Timer2.Enabled = False
            Timer3.Enabled = False

            If isMouseVisible = 0 Then System.Windows.Forms.Cursor.Show()

            Me.Close()

        Else

            ' No fade-out while the fade-in still runs; Timer2 stays enabled and retries on its
            ' next tick.
            If Timer1.Enabled = True Then
                Exit Sub

            End If

            t = t - 0.1
            Me.Opacity = t

            If t <= 0 Then

                Timer2.Enabled = False
                Timer3.Enabled = False

                Me.Opacity = 0

                If isMouseVisible = 0 Then System.Windows.Forms.Cursor.Show()

                Me.Close()

            End If

        End If

    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next

        Timer3.Enabled = False

        ' Skipping when already hidden keeps each Cursor.Hide paired with one Cursor.Show.
        If isMouseVisible = 0 Then Exit Sub

        ' The cursor stays visible while the context menu is in use.
        If menuOpen = 1 Then
            Exit Sub
        End If

        Cursor.Hide()
        isMouseVisible = 0

    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        On Error Resume Next
        If menuOpen = 1 Then Exit Sub

        Dim i As Integer = 0

        ' A move counts only if X or Y changed by more than 8 pixels; for example, from (100,100)
        ' to (105,109) the Y step of 9 counts, while (105,107) is ignored.
        If e.X - oldX < -8 Or e.X - oldX > 8 Then
            i = 1
        End If

        If e.Y - oldY < -8 Or e.Y - oldY > 8 Then
            i = 1
        End If

        If i = 1 Then

            Timer3.Enabled = False
            Timer3.Enabled = True

            If isMouseVisible = 0 Then
                System.Windows.Forms.Cursor.Show()
                isMouseVisible = 1
            End If

        End If

        ' The position is stored on every event, so jitter is measured against the last event, not
        ' the last counted move.
        oldX = e.X
        oldY = e.Y

    End Sub

    Private Sub InDieZwischenablagekopierenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles InDieZwischenablagekopierenToolStripMenuItem1.Click
        On Error Resume Next


        ' Both copy menu items share one handler.
        InDieZwischenablagekopierenToolStripMenuItem_Click(Me, e)

    End Sub

    Private Sub ContextMenuStrip1_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuStrip1.Opening
        On Error Resume Next

        ' Opening the menu restarts the idle interval and shows the cursor, so it stays usable
        ' inside the menu.
        Timer3.Enabled = False
        Timer3.Enabled = True

        If isMouseVisible = 0 Then
            System.Windows.Forms.Cursor.Show()
            isMouseVisible = 1
        End If

    End Sub
End Class
