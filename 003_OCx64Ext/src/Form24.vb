''' <summary>
''' Runs a full-screen color picker over a screenshot. When the form is maximized again, Timer2
''' captures the primary screen into the background and a cached copy (bitmap0), then shows Form25.
''' Mouse moves sample bitmap0 into Form25's swatch and label. A left click either samples the click
''' point or minimizes, and a right click copies the label text to the clipboard and minimizes. The
''' form can only be closed through Escape, which sets canQuitNow in Timer1 and exits.
''' </summary>
Public Class Form24
    Dim closingOnce = 0
    Dim bitmap0 As New Bitmap(My.Computer.Screen.Bounds.Width, My.Computer.Screen.Bounds.Height)
    Dim canQuitNow = 0
    Dim isMinimized = 0
    Dim lastMM(1)
    Dim mmNow = 0

    Private Sub Form24_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        If canQuitNow = 1 Then
            ' Under Mono Application.Exit raises FormClosing again; the close runs once.
            If closingOnce = 1 Then Exit Sub
            closingOnce = 1
            Application.Exit()
        Else
            ' Any close that is not started by Timer1 is refused, so the window close button does
            ' not end the picker.
            e.Cancel = True
        End If
    End Sub

    Private Sub Form24_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Escape Then
            Timer1.Enabled = True

        End If
        If e.KeyCode = Keys.F1 Then
            Me.Cursor = Cursors.WaitCursor
            Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help66", AppWinStyle.NormalFocus)
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    Private Sub Form24_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        On Error Resume Next
        'Links?
        If e.Button = MouseButtons.Left Then
            If Timer5.Enabled = False Then
                ' A left click only samples when Timer5 is idle and no MouseMove happened during
                ' the earlier Timer3 interval. A second left click while Timer5 is still running
                ' falls through and minimizes.
                If lastMM(1) = 0 Then
                    Timer5.Enabled = True
                    Form24_MouseMove(Me, e)
                    Form25.Activate()
                    Exit Sub
                End If
            End If
        End If

        Form25.Opacity = 0
        If e.Button = MouseButtons.Left Then
            'Minimieren
            minimizeMe()

        ElseIf e.Button = MouseButtons.Right Then
            'Kopieren
            If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 1 Then My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\Sound_Sample")
            Clipboard.SetText(Form25.Label2.Text)
            minimizeMe()
        End If
    End Sub

    Public Sub minimizeMe()
        On Error Resume Next
        'Minimieren
        If isMinimized = 1 Then Exit Sub
        Me.Opacity = 0
        Me.WindowState = FormWindowState.Minimized
        Form25.WindowState = FormWindowState.Minimized
        Form25.Hide()
        isMinimized = 1
    End Sub

    Private Sub Form24_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        On Error Resume Next
        ' e.X and e.Y are client coordinates; they match screen pixels because Timer2 places the
        ' maximized form at the origin of the captured area.
        Dim getClr As Color = bitmap0.GetPixel(e.X, e.Y)

        Dim rv As String = Hex(getClr.R)
        Dim gv As String = Hex(getClr.G)
        Dim bv As String = Hex(getClr.B)
        ' Hex drops leading zeros, so R=10 gives "A" and is padded to "0A". Str puts a space
        ' before non-negative numbers, so (255,0,10) reads "RGB: 255 / 0 / 10" and "HEX: FF000A".
        If Len(rv) = 1 Then rv = "0" & rv
        If Len(gv) = 1 Then gv = "0" & gv
        If Len(bv) = 1 Then bv = "0" & bv

        Form25.Panel1.BackColor = getClr
        Form25.Label2.Text = "RGB:" & Str(getClr.R) & " /" & Str(getClr.G) & " /" & Str(getClr.B) & vbCrLf & "HEX: " & rv & gv & bv

        mmNow = 1
    End Sub

    Public Sub cacheBitmap()
        On Error Resume Next
        Dim oldBmp As Bitmap = bitmap0
        ' Sampling reads from this separate clone, so swapping or disposing BackgroundImage never
        ' touches bitmap0. The old bitmap is disposed unless it is the same object.
        bitmap0 = Me.BackgroundImage.Clone
        If oldBmp IsNot Nothing AndAlso oldBmp IsNot bitmap0 Then oldBmp.Dispose()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        DeleteSetting("Operation Center x64 Platform", "Timestamp", "color")
        ' Setting canQuitNow before Application.Exit lets the FormClosing handler allow the close.
        canQuitNow = 1
        Application.Exit()
    End Sub

    Private Sub Form24_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        For i As Integer = 0 To 5
            mmNow(i, 0) = 0
        Next
        If Form1.lang.Text = "1" Then
            Me.Text = "Determine Color Value"
        End If
        Me.Icon = Form1.Icon

        Timer3.Enabled = True

    End Sub

    Private Sub Form24_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        On Error Resume Next
        If isMinimized = 1 And Me.WindowState = FormWindowState.Maximized Then
            'Wieder grösser
            isMinimized = 0
            ' Turning the timer off and back on restarts its interval, so the capture starts one
            ' full interval after the restore.
            Timer2.Enabled = False
            Timer2.Enabled = True
        End If
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
        Me.ShowInTaskbar = False
        Me.Cursor = Cursors.WaitCursor
        Form1.Timer3.Enabled = True
        ' This pumps messages until Form1.Timer3 turns itself off, so the screen is captured only
        ' after that timer has run.
        Do
            My.Application.DoEvents()
        Loop Until Form1.Timer3.Enabled = False

        ' create a bitmap of the correct size
        Dim b As Rectangle = Screen.PrimaryScreen.Bounds

        Dim bit As New Bitmap(b.Width, b.Height)
        ' get graphics from bitmap
        Using g As Graphics = Graphics.FromImage(bit)
            ' copy screen to bitmap using graphics
            g.CopyFromScreen(0, 0, 0, 0, bit.Size)
        End Using
        ' use bitmap
        Me.ShowInTaskbar = True
        Dim oldBg As Image = Me.BackgroundImage
        Me.BackgroundImage = bit
        If oldBg IsNot Nothing AndAlso oldBg IsNot bit Then oldBg.Dispose()
        cacheBitmap()

        ' Going back to Normal lets the position at 0,0 take effect, and the form is then
        ' maximized from there, which lines its client area up with the capture.
        Me.WindowState = FormWindowState.Normal
        Me.Left = 0
        Me.Top = 0
        Me.WindowState = FormWindowState.Maximized
        Me.Refresh()
        Me.Opacity = 1
        Form25.Hide()
        Form25.Opacity = 1
        Form25.Show()
        Form25.WindowState = FormWindowState.Normal
        Me.Cursor = Cursors.Cross
    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        ' This shifts a two-step history: lastMM(1) ends up holding whether the mouse moved in the
        ' interval before the latest one.
        lastMM(1) = lastMM(0)
        lastMM(0) = mmNow
        mmNow = 0
    End Sub

    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        On Error Resume Next
        ' This is a one-shot window; while it is enabled, a left click minimizes instead of
        ' sampling.
        Timer5.Enabled = False
    End Sub
End Class
