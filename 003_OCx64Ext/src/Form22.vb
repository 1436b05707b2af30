Imports System.Drawing.Imaging
''' <summary>
''' Mass capture as Form21 set it up: each click on "Aufnehmen" (or Enter) hides this window,
''' captures the screen or the stored area and saves it as the next numbered file
''' (Capture_0001.png ...) in Screen_Capture_Dir, in Screen_Capture_Format.
''' </summary>
Public Class Form22
    ''' <summary>
    ''' Counts the captures saved while this window is open. It rises only after a successful save
    ''' in captureNow and is shown in Label1. File numbering comes from the files already in the
    ''' folder, not from this counter.
    ''' </summary>
    Dim shots = 0
    ''' <summary>
    ''' Set to 1 on the first FormClosing, so the closing that Application.Exit raises again for
    ''' this form returns at once instead of calling Application.Exit a second time.
    ''' </summary>
    Dim closingNow = 0

    Private Sub Form22_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "Mass Capture"
            Button1.Text = "Capture"
            Button2.Text = "Finish"
            Label1.Text = "0 captures"
        End If
        ' When Form60.isOn holds "1", this window takes Form60's background colour.
        If Form60.isOn.Text = "1" Then Me.BackColor = Form60.BackColor
        ' Puts the window 20 pixels from the right and bottom edges of the primary screen's
        ' working area. For example, with a working area ending at 1920 and a window 300 wide,
        ' Left is 1600.
        Me.Left = Screen.PrimaryScreen.WorkingArea.Right - Me.Width - 20
        Me.Top = Screen.PrimaryScreen.WorkingArea.Bottom - Me.Height - 20
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' The window leaves the screen first, the capture follows on Timer1.
        Me.Opacity = 0
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' One-shot timer: it is stopped first, so each click gives exactly one capture.
        Timer1.Enabled = False
        Dim f As String = captureNow()
        ' The window comes back even when the capture failed.
        Me.Opacity = 1
        ' An empty path means the save failed and captureNow has already shown the message, so the
        ' sound and the label update are skipped.
        If f <> "" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 1 Then My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\Sound_Capture")
            If Form1.lang.Text = "1" Then
                Label1.Text = shots & " captures – " & IO.Path.GetFileName(f)
            Else
                Label1.Text = shots & " Aufnahmen – " & IO.Path.GetFileName(f)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Captures and saves one image; returns its path, or "" when it could not be saved.
    ''' </summary>
    Public Function captureNow() As String
        On Error Resume Next
        ' The whole primary screen is captured unless a usable stored area replaces these bounds.
        Dim b As Rectangle = Screen.PrimaryScreen.Bounds
        If GetSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Ausschnitt", 0) = 1 Then
            ' X2 and Y2 hold width and height (Form20).
            Dim w As Integer = GetSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Area_X2", 0)
            Dim h As Integer = GetSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Area_Y2", 0)
            ' The area is used only when both width and height are positive; otherwise the full
            ' screen stays. Example: X1=100, Y1=50, X2=400, Y2=300 copies a 400×300 block starting
            ' at screen point (100,50).
            If w > 0 And h > 0 Then b = New Rectangle(GetSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Area_X1", 0), GetSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Area_Y1", 0), w, h)
        End If
        Dim bmp As New Bitmap(b.Width, b.Height)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.CopyFromScreen(b.X, b.Y, 0, 0, bmp.Size)
        End Using

        Dim dir As String = GetSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Dir", FileIO.SpecialDirectories.MyPictures & "\")
        ' The folder must end in a backslash because the file name is appended directly.
        If Strings.Right(dir, 1) <> "\" Then dir = dir & "\"
        Dim fmt As String = GetSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Format", "PNG (*.png)")
        ' Any format text other than the bitmap and JPEG entries falls back to PNG.
        Dim ext As String = ".png"
        If fmt = "Bitmap (*.bmp)" Then ext = ".bmp"
        If fmt = "JPEG (*.jpg,*.jpe,*.jpeg)" Then ext = ".jpg"
        ' Finds the first free number. If Capture_0001 and Capture_0002 exist, n ends at 3 and the
        ' file is Capture_0003. Past 9999, "0000" gives five digits.
        Dim n As Integer = 0
        Dim f As String
        Do
            n = n + 1
            f = dir & "Capture_" & Format(n, "0000") & ext
        Loop While IO.File.Exists(f)

        ' With On Error Resume Next, earlier failures would leave Err set. Clearing it here means
        ' the check below reflects only opening and saving the file.
        Err.Clear()
        Dim fs As New IO.FileStream(f, IO.FileMode.Create)
        If ext = ".bmp" Then bmp.Save(fs, ImageFormat.Bmp)
        If ext = ".png" Then bmp.Save(fs, ImageFormat.Png)
        If ext = ".jpg" Then
            ' JPEG quality comes from the Temporary section, 90 by default, and is passed as a
            ' Long quality parameter to the encoder Form1.JPEGenc returns.
            Dim q As Long = GetSetting("Operation Center x64 Platform", "Temporary", "Quality", CStr(90))
            Dim p As New EncoderParameters(1)
            p.Param(0) = New EncoderParameter(Encoder.Quality, q)
            bmp.Save(fs, Form1.JPEGenc(ImageFormat.Jpeg), p)
        End If
        fs.Close()
        ' FileMode.Create can leave a file behind even when encoding fails, so an error number
        ' alone also counts as failure.
        If Err.Number <> 0 Or IO.File.Exists(f) = False Then
            If Form1.lang.Text = "1" Then
                MsgBox("The capture could not be saved.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Die Aufnahme konnte nicht gespeichert werden.", MsgBoxStyle.Critical, Me.Text)
            End If
            Return ""
        End If
        ' Counted only after a save that raised no error and left the file on disk.
        shots = shots + 1
        Return f
    End Function

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Finishing closes the window, and FormClosing then ends the whole application.
        Me.Close()
    End Sub

    Private Sub Form22_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        If closingNow = 1 Then Exit Sub
        closingNow = 1
        Application.Exit()
    End Sub
End Class
