''' <summary>
''' Lets the user drag a rectangle over a full-screen overlay to pick part of the screenshot held in
''' Form19.BackgroundImage. Mouse down on the form or on either label stores the start point. Moves
''' and mouse up store the end point in shared form coordinates. Mouse up or Enter then hands over
''' to EndVerarbeitung, while Timer1 repaints the dark overlay with the current rectangle and its
''' size. Init should run before each use to clear the coordinates and the drawing delay.
''' EndVerarbeitung either saves the chosen area to settings and returns to Form21, or builds a
''' shadowed preview in Form18; Escape leaves without a capture.
''' </summary>
Public Class Form20
    ''' <summary>
    ''' Drag start and end in form client coordinates, shared by all mouse handlers, Timer1 and
    ''' EndVerarbeitung; Init sets all four to -99.
    ''' </summary>
    Dim beginX As Int32
    Dim beginY As Int32
    Dim endX As Int32
    Dim endY As Int32
    ''' <summary>
    ''' Number of Timer1 ticks with a non-zero selection to skip before the outline is drawn; Init
    ''' sets it to 3.
    ''' </summary>
    Dim ignoreFirstMouseMove As Int32
    Private Sub Form20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        ' Enter zeroes the coordinates so EndVerarbeitung takes the click branch and keeps the
        ' whole screenshot.
        If e.KeyCode = Keys.Enter Then
            beginX = 0
            beginY = 0
            endX = 0
            endY = 0
            EndVerarbeitung()
        End If

        ' Escape cancels without capturing. A leading space in Label1 marks the area-setting mode,
        ' which returns to Form21 with CheckBox1 cleared; otherwise Form17 is brought back at full
        ' opacity with its Timer4 running.
        If e.KeyCode = Keys.Escape Then
            Me.Hide()
            Form19.Hide()
            If Microsoft.VisualBasic.Left(Label1.Text, 1) = " " Then
                Form21.CheckBox1.Checked = False
                Form21.Hide()
                Form21.Show()
            Else
                Form17.Hide()
                Form17.Opacity = 1
                Form17.Show()
                Form17.Timer4.Enabled = True
            End If
            Me.Close()
        End If

    End Sub

    Private Sub Form20_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            beginX = e.X
            beginY = e.Y
        End If
    End Sub

    Private Sub Form20_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        On Error Resume Next
        ' Only moves with the left button held update the end point, so plain hovering leaves the
        ' selection unchanged.
        If e.Button = MouseButtons.Left Then
            endX = e.X
            endY = e.Y
        End If
    End Sub

    Private Sub Form20_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            endX = e.X
            endY = e.Y
            EndVerarbeitung()
        End If
    End Sub

    Public Sub EndVerarbeitung()
        On Error Resume Next
        ' The swipe sound plays in the background when the stored Sound setting is 1, which is
        ' also the default when nothing is stored.
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 1 Then My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\Sound_Swipe", AudioPlayMode.Background)

        ' Normalizes the drag into a top-left corner and a positive size, whichever direction it
        ' went. Example: begin (300,200) and end (100,50) give corner (100,50) and size 200x150.
        Dim beginnX As Int32 = beginX
        Dim beginnY As Int32 = beginY
        Dim endeX As Int32 = endX - beginX
        Dim endeY As Int32 = endY - beginY

        If endX < beginX Then
            beginnX = endX
            endeX = beginX - endX
        End If
        If endY < beginY Then
            beginnY = endY
            endeY = beginY - endY
        End If

        ' A drag under 10 pixels in both directions, or with no width or no height, counts as a
        ' click and keeps the whole screenshot. The sizes are already non-negative here, so only
        ' the upper bound matters.
        ' Enter forces this branch by zeroing all four coordinates.
        If (endeX > -10 And endeX < 10 And endeY > -10 And endeY < 10) Or endeX = 0 Or endeY = 0 Then
            Form18.PictureBox2.Image = Form19.BackgroundImage
        Else
            Dim strB As New Bitmap(Form19.BackgroundImage)
            ' The new bitmap is exactly the selection size; drawing the screenshot shifted by
            ' minus the corner puts that corner at the origin and clips everything else. Example:
            ' corner (100,50) draws the screenshot at (-100,-50).
            Dim bmp As New Bitmap(endeX, endeY)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.DrawImage(strB, -beginnX, -beginnY)
            End Using
            strB.Dispose()
            Form18.PictureBox2.Image = bmp
        End If

        Me.Hide()
        Form19.Hide()
        ' Same mode check as for Escape: a leading space in Label1 means the selection defines a
        ' stored capture area instead of producing a preview.
        If Microsoft.VisualBasic.Left(Label1.Text, 1) = " " Then
            ' The click test is repeated here. A click deletes the four stored area values, while
            ' a real drag stores the corner and size, so X2 and Y2 hold width and height rather
            ' than a second corner.
            If (endeX > -10 And endeX < 10 And endeY > -10 And endeY < 10) Or endeX = 0 Or endeY = 0 Then
                Form21.CheckBox1.Checked = False
                DeleteSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Area_X1")
                DeleteSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Area_X2")
                DeleteSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Area_Y1")
                DeleteSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Area_Y2")
            Else
                SaveSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Area_X1", beginnX)
                SaveSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Area_Y1", beginnY)
                SaveSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Area_X2", endeX)
                SaveSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Area_Y2", endeY)
            End If
            Form21.Hide()
            Form21.Show()
        Else
            ' The tooltip on Form18.PictureBox1 shows the result size, ending in "pixels" when
            ' Form1.lang.Text is "1" and in "Pixel" otherwise.
            Dim tt As New ToolTip
            If Form1.lang.Text = "1" Then
                tt.SetToolTip(Form18.PictureBox1, Form18.PictureBox2.Image.Width.ToString & "x" & Form18.PictureBox2.Image.Height.ToString & " pixels")
            Else
                tt.SetToolTip(Form18.PictureBox1, Form18.PictureBox2.Image.Width.ToString & "x" & Form18.PictureBox2.Image.Height.ToString & " Pixel")
            End If

            'Schattenwurf simulieren

            Dim bmp As New Bitmap(Form18.PictureBox2.Image.Width, CInt(Form18.PictureBox2.Image.Height * 1.026))

            ' The preview bitmap is 2.6 percent taller than the capture to make room for a soft
            ' shadow below it. Thirteen nearly transparent rectangles, each 0.4 percent of the
            ' width narrower and 0.2 percent of the height lower while staying centred, overlap so
            ' the shade darkens toward the middle. Drawing the capture on top at 0,0 leaves only
            ' the bottom strip visible. Example: 1000x500 gives a 1000x513 bitmap, with the first
            ' rectangle at (20,1) 960 wide and the last at (44,13) 912 wide, ending at row 513.
            Using g As Graphics = Graphics.FromImage(bmp), shadow As New SolidBrush(Color.FromArgb(6, 0, 0, 0))
                g.Clear(Color.Transparent)

                g.FillRectangle(shadow, CInt(Form18.PictureBox2.Image.Width * 0.02), CInt(Form18.PictureBox2.Image.Height * 0.002), CInt(Form18.PictureBox2.Image.Width * 0.96), Form18.PictureBox2.Image.Height)
                g.FillRectangle(shadow, CInt(Form18.PictureBox2.Image.Width * 0.022), CInt(Form18.PictureBox2.Image.Height * 0.004), CInt(Form18.PictureBox2.Image.Width * 0.956), Form18.PictureBox2.Image.Height)
                g.FillRectangle(shadow, CInt(Form18.PictureBox2.Image.Width * 0.024), CInt(Form18.PictureBox2.Image.Height * 0.006), CInt(Form18.PictureBox2.Image.Width * 0.952), Form18.PictureBox2.Image.Height)
                g.FillRectangle(shadow, CInt(Form18.PictureBox2.Image.Width * 0.026), CInt(Form18.PictureBox2.Image.Height * 0.008), CInt(Form18.PictureBox2.Image.Width * 0.948), Form18.PictureBox2.Image.Height)
                g.FillRectangle(shadow, CInt(Form18.PictureBox2.Image.Width * 0.028), CInt(Form18.PictureBox2.Image.Height * 0.01), CInt(Form18.PictureBox2.Image.Width * 0.944), Form18.PictureBox2.Image.Height)
                g.FillRectangle(shadow, CInt(Form18.PictureBox2.Image.Width * 0.03), CInt(Form18.PictureBox2.Image.Height * 0.012), CInt(Form18.PictureBox2.Image.Width * 0.94), Form18.PictureBox2.Image.Height)
                g.FillRectangle(shadow, CInt(Form18.PictureBox2.Image.Width * 0.032), CInt(Form18.PictureBox2.Image.Height * 0.014), CInt(Form18.PictureBox2.Image.Width * 0.936), Form18.PictureBox2.Image.Height)
                g.FillRectangle(shadow, CInt(Form18.PictureBox2.Image.Width * 0.034), CInt(Form18.PictureBox2.Image.Height * 0.016), CInt(Form18.PictureBox2.Image.Width * 0.932), Form18.PictureBox2.Image.Height)
                g.FillRectangle(shadow, CInt(Form18.PictureBox2.Image.Width * 0.036), CInt(Form18.PictureBox2.Image.Height * 0.018), CInt(Form18.PictureBox2.Image.Width * 0.928), Form18.PictureBox2.Image.Height)
                g.FillRectangle(shadow, CInt(Form18.PictureBox2.Image.Width * 0.038), CInt(Form18.PictureBox2.Image.Height * 0.02), CInt(Form18.PictureBox2.Image.Width * 0.924), Form18.PictureBox2.Image.Height)
                g.FillRectangle(shadow, CInt(Form18.PictureBox2.Image.Width * 0.04), CInt(Form18.PictureBox2.Image.Height * 0.022), CInt(Form18.PictureBox2.Image.Width * 0.92), Form18.PictureBox2.Image.Height)
                g.FillRectangle(shadow, CInt(Form18.PictureBox2.Image.Width * 0.042), CInt(Form18.PictureBox2.Image.Height * 0.024), CInt(Form18.PictureBox2.Image.Width * 0.916), Form18.PictureBox2.Image.Height)
                g.FillRectangle(shadow, CInt(Form18.PictureBox2.Image.Width * 0.044), CInt(Form18.PictureBox2.Image.Height * 0.026), CInt(Form18.PictureBox2.Image.Width * 0.912), Form18.PictureBox2.Image.Height)

                g.DrawImage(Form18.PictureBox2.Image, 0, 0)
            End Using

            Form18.PictureBox1.Image = bmp

            ' Form18 is hidden and shown again with confirm hidden and its Timer1 enabled to
            ' present the new preview.
            Form18.Hide()
            Form18.confirm.Visible = False
            Form18.Show()
            Form18.Timer1.Enabled = True
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' On each tick a fresh bitmap is cleared to near-black, and the normalized selection is
    ''' outlined in white with a pen as wide as dpiMeasure.Width, with its size written to Label2.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next

        Dim beginnX As Int32 = beginX
        Dim beginnY As Int32 = beginY
        Dim endeX As Int32 = endX - beginX
        Dim endeY As Int32 = endY - beginY

        Dim bmp As New Bitmap(Me.Width, Me.Height)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.FromArgb(18, 18, 18))
            Dim drawPen As New Pen(Color.White, dpiMeasure.Width)
            If endX < beginX Then
                beginnX = endX
                endeX = beginX - endX
            End If
            If endY < beginY Then
                beginnY = endY
                endeY = beginY - endY
            End If
            ' Nothing is drawn while start and end coincide, as after Init when all four are -99.
            ' The skip counter only counts down once the selection has a size, so the outline
            ' first appears on the fourth such tick.
            If endeX = 0 And endeY = 0 Then
            Else
                If ignoreFirstMouseMove > 0 Then ignoreFirstMouseMove -= 1
                If ignoreFirstMouseMove = 0 Then
                    g.DrawRectangle(drawPen, beginnX, beginnY, endeX, endeY)
                    If Form1.lang.Text = "1" Then Label2.Text = endeX.ToString & " x " & endeY.ToString & " pixels" Else Label2.Text = endeX.ToString & " x " & endeY.ToString & " Pixel"
                End If
            End If
            drawPen.Dispose()
        End Using
        ' The previous background is disposed only after the new bitmap is assigned, so the form
        ' does not keep a disposed image. Since every tick creates a full-size bitmap, dropping
        ' this step would let them pile up.
        Dim oldBackground As Image = Me.BackgroundImage
        Me.BackgroundImage = bmp
        If oldBackground IsNot Nothing Then oldBackground.Dispose()
        Me.Refresh()
    End Sub

    Public Sub Form20_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        On Error Resume Next
        ' Keeps both labels horizontally centred whenever the overlay size changes.
        Label1.Left = CInt((Me.Width / 2) - (Label1.Width / 2))
        Label2.Left = CInt((Me.Width / 2) - (Label2.Width / 2))
    End Sub
    Private Sub Label1_MouseDown(sender As Object, e As MouseEventArgs) Handles Label1.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            ' Label mouse coordinates are relative to the label, so its Left and Top are added to
            ' map them into form coordinates. Without this, a drag passing over the label would
            ' jump toward the top-left.
            beginX = Label1.Left + e.X
            beginY = Label1.Top + e.Y
        End If
    End Sub
    Private Sub Label1_MouseMove(sender As Object, e As MouseEventArgs) Handles Label1.MouseMove
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            endX = Label1.Left + e.X
            endY = Label1.Top + e.Y
        End If
    End Sub
    Private Sub Label1_MouseUp(sender As Object, e As MouseEventArgs) Handles Label1.MouseUp
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            endX = Label1.Left + e.X
            endY = Label1.Top + e.Y
            EndVerarbeitung()
        End If
    End Sub

    ''' <summary>
    ''' Resets state before the overlay is used again. It clears the background and sets all
    ''' coordinates to -99 so start and end match and Timer1 draws nothing. It also restores the
    ''' three-tick drawing delay.
    ''' </summary>
    Public Sub Init()
        On Error Resume Next
        Me.BackgroundImage = Nothing
        beginX = -99
        beginY = -99
        endX = -99
        endY = -99
        ignoreFirstMouseMove = 3
        Label2.Text = ""
    End Sub

    Private Sub Label2_MouseDown(sender As Object, e As MouseEventArgs) Handles Label2.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            ' Same offset mapping as for Label1, for drags that start, move or end over Label2.
            beginX = Label2.Left + e.X
            beginY = Label2.Top + e.Y
        End If
    End Sub

    Private Sub Label2_MouseMove(sender As Object, e As MouseEventArgs) Handles Label2.MouseMove
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            endX = Label2.Left + e.X
            endY = Label2.Top + e.Y
        End If
    End Sub

    Private Sub Label2_MouseUp(sender As Object, e As MouseEventArgs) Handles Label2.MouseUp
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            endX = Label2.Left + e.X
            endY = Label2.Top + e.Y
            EndVerarbeitung()
        End If
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        ' One-shot: the timer disables itself first, then sets the overlay to 82 percent opacity.
        Timer2.Enabled = False
        Me.Opacity = 0.82
    End Sub

    Private Sub Form20_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
