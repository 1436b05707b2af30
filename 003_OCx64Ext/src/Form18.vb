' Shows a captured screenshot, held in PictureBox2, and acts on it through six link labels: save
' to a file, copy to the clipboard, discard and capture again, discard and exit, open in an
' external editor, or print. The last save folder and the print orientation persist through
' GetSetting/SaveSetting. JPEG quality reaches this form through temporary settings that Form23 is
' shown to handle. Form1.lang picks the language and Form60 supplies the theme colours. Every
' handler runs under On Error Resume Next, so a failing statement is skipped rather than stopping
' the handler. Closing this form exits the whole application.
Imports System.Object
Imports System.Drawing.Imaging
Imports System.Drawing.Bitmap
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text

Public Class Form18
    ''' <summary>
    ''' Untyped, so it holds an Integer in an Object. It stays 0 until the first FormClosing pass
    ''' and is then set to 1, so any later re-entry returns at once.
    ''' </summary>
    Dim closingOnce = 0

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
'*****************************************************************************
'* Procedure name: LinkLabel1_LinkClicked                                    *
'*                                                                           *
'* Preconditions: This module is opened by a Click event.                    *
'*                                                                           *
'* Postconditions: The process is initiated.                                 *
'*----------------------------------------------------------------------------
        'No error handling, no error message in case of an error.       
        On Error Resume Next

        ' Only a left-button click acts; any other button leaves the handler doing nothing.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then

            Opacity = 1

            Dim newpath As String
            ' The remembered folder is used only if it still exists. If the setting is missing, or
            ' the folder is gone, the dialog opens in My Pictures with a trailing backslash.
            newpath = GetSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Dir_2", "")
            If Not IO.Directory.Exists(newpath) Then
                newpath = ""
            End If
            If newpath = "" Then
                newpath = FileIO.SpecialDirectories.MyPictures & "\"
            End If

            SaveFileDialog1.InitialDirectory = newpath
            SaveFileDialog1.DefaultExt = "*.png;*.bmp;*.dib;*.jpg;*.jpe;*.jpeg;*.jfif"

            ' A lang value of "1" selects the English filter and any other value selects German.
            ' The first filter entry, all supported formats, is the one the dialog starts on.
            If Form1.lang.Text = "1" Then
                SaveFileDialog1.Filter = "All Supported Graphics Formats|*.png;*.bmp;*.dib;*.jpg;*.jpe;*.jpeg;*.jfif|Bitmaps (*.bmp,*.dib)|*.bmp;*.dib|JPEG Files (*.jpg,*.jpe;*.jpeg;*.jfif)|*.jpg;*.jpe;*.jpeg;*.jfif|PNG Files (*.png)|*.png|All Files (*.*)|*.*"
            Else
                SaveFileDialog1.Filter = "Alle unterstützten Grafikformate|*.png;*.bmp;*.dib;*.jpg;*.jpe;*.jpe;*.jpeg;*.jfif|Bitmaps (*.bmp,*.dib)|*.bmp;*.dib|JPEG-Dateien (*.jpg,*.jpe;*.jpeg;*.jfif)|*.jpg;*.jpe;*.jpeg;*.jfif|PNG-Dateien (*.png)|*.png|Alle Dateien (*.*)|*.*"
            End If
            ' Clearing FileName makes the dialog open with no name from the previous save.
            SaveFileDialog1.FileName = ""
            If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                Dim myBitmap As Bitmap
                ' Saving works on this Bitmap copy of PictureBox2.Image, which is disposed both on
                ' the JPEG cancel path and at the end.
                myBitmap = New Bitmap(PictureBox2.Image)
                ' Clearing here means the Err.Number test after the writes reflects only errors
                ' raised from this point on.
                Err.Clear()
                Me.Cursor = Cursors.WaitCursor
                Dim newdir As String = ""
                Dim i As Integer
                ' Scans the chosen path backwards for its last backslash and keeps everything up
                ' to and including it. For example, "C:\Shots\a.png" gives "C:\Shots\". With no
                ' backslash, newdir stays empty and the next open falls back to My Pictures.
                For i = Len(SaveFileDialog1.FileName) To 1 Step -1
                    If Strings.Right(Strings.Left(SaveFileDialog1.FileName, i), 1) = "\" Then
                        newdir = Strings.Left(SaveFileDialog1.FileName, i)
                        Exit For
                    End If
                Next
                ' Stored before any write happens, so the folder is remembered even if the save
                ' fails or the JPEG dialog is cancelled.
                SaveSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Dir_2", newdir)
                ' The format is chosen only by the extension, compared case-insensitively. A name
                ' matching none of the branches writes nothing, and the existence and length
                ' checks below then decide whether the error message appears.
                If LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".bmp" Or LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".dib" Then
                    myBitmap.Save(SaveFileDialog1.FileName, ImageFormat.Bmp)
                End If
                If LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".jpg" Or LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".jpe" Or LCase(Strings.Right(SaveFileDialog1.FileName, 5)) = ".jpeg" Or LCase(Strings.Right(SaveFileDialog1.FileName, 5)) = ".jfif" Then
                    ' Preset to 1 before Form23 is shown. Unless Form23 changes it, reading back 1
                    ' below counts as a cancel.
                    SaveSetting("Operation Center x64 Platform", "Temporary", "JPEG_cancel", 1)
                    Form23.initForm()
                    Form23.ShowDialog()
                    ' On cancel the bitmap is disposed, the cursor is restored, and the handler
                    ' returns without showing any error message.
                    If GetSetting("Operation Center x64 Platform", "Temporary", "JPEG_cancel", 0) = 1 Then
                        myBitmap.Dispose()
                        Me.Cursor = Cursors.Arrow
                        Exit Sub
                    End If
                    Dim JPEGencoder As Imaging.ImageCodecInfo
                    Dim JPEGencParam As Imaging.EncoderParameters
                    Dim JPEGencPObj As Imaging.EncoderParameter
                    JPEGencoder = Form1.JPEGenc(ImageFormat.Jpeg)
                    JPEGencParam = New Imaging.EncoderParameters(1)
                    ' Read as a string with default "90" and compared numerically below. Only 100,
                    ' 95, 85, 80, 75 and 70 replace the preset 90; any other value keeps 90. For
                    ' example, "85" yields an 85& parameter. The & suffix makes the value a Long,
                    ' which selects the Long overload of EncoderParameter.
                    Dim myQuality = GetSetting("Operation Center x64 Platform", "Temporary", "Quality", CStr(90))
                    JPEGencPObj = New Imaging.EncoderParameter(Encoder.Quality, 90&)
                    If myQuality = 100 Then
                        JPEGencPObj = New Imaging.EncoderParameter(Encoder.Quality, 100&)
                    End If
                    If myQuality = 95 Then
                        JPEGencPObj = New Imaging.EncoderParameter(Encoder.Quality, 95&)
                    End If
                    If myQuality = 85 Then
                        JPEGencPObj = New Imaging.EncoderParameter(Encoder.Quality, 85&)
                    End If
                    If myQuality = 80 Then
                        JPEGencPObj = New Imaging.EncoderParameter(Encoder.Quality, 80&)
                    End If
                    If myQuality = 75 Then
                        JPEGencPObj = New Imaging.EncoderParameter(Encoder.Quality, 75&)
                    End If
                    If myQuality = 70 Then
                        JPEGencPObj = New Imaging.EncoderParameter(Encoder.Quality, 70&)
                    End If
                    ' EncoderParameters was created with one slot, so the quality parameter is the
                    ' only setting passed to the encoder.
                    JPEGencParam.Param(0) = JPEGencPObj
                    myBitmap.Save(SaveFileDialog1.FileName, JPEGencoder, JPEGencParam)
                End If
                If LCase(Strings.Right(SaveFileDialog1.FileName, 4)) = ".png" Then
                    myBitmap.Save(SaveFileDialog1.FileName, ImageFormat.Png)
                End If
                myBitmap.Dispose()
                Me.Cursor = Cursors.Arrow
                ' errno is set if any error was raised since Err.Clear, if the file is missing, or
                ' if it has zero length. When the file is missing, FileLen raises an error that
                ' Resume Next skips, and errno is already 1 anyway.
                Dim errno As Integer = 0
                If Err.Number > 0 Then errno = 1
                If Not My.Computer.FileSystem.FileExists(SaveFileDialog1.FileName) Then errno = 1
                If FileLen(SaveFileDialog1.FileName) = 0 Then errno = 1
                If errno = 1 Then
                    If Form1.lang.Text = "1" Then
                        MsgBox("An error occurred while saving the photo.", MsgBoxStyle.Critical, "Screen Capture")
                    Else
                        MsgBox("Beim Speichern des Fotos trat ein Fehler auf.", MsgBoxStyle.Critical, "Screen Capture")
                    End If
                End If
            End If
        End If

    End Sub

    Private Function JPEGenc(ByVal format As System.Drawing.Imaging.ImageFormat) As Imaging.ImageCodecInfo
'*****************************************************************************
'* Procedure name: JPEGenc                                                   *
'*                                                                           *
'* Postconditions: The process is initiated.                                 *
'*----------------------------------------------------------------------------
        'No error handling, no error message in case of an error.       
        On Error Resume Next

        Dim infos() As System.Drawing.Imaging.ImageCodecInfo
        ' Returns the first codec whose FormatID equals the format's Guid, searching the installed
        ' image decoders, and returns Nothing when none match.
        infos = System.Drawing.Imaging.ImageCodecInfo.GetImageDecoders()
        Dim reply As System.Drawing.Imaging.ImageCodecInfo
        For Each reply In infos
            If reply.FormatID = format.Guid Then
                Return reply
            End If
        Next
        Return Nothing
    End Function

    Private Sub Form18_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'No error handling, no error message in case of an error.
        On Error Resume Next
        ' Under Mono Application.Exit raises FormClosing again; the close runs once.
        If closingOnce = 1 Then Exit Sub
        ' The flag is set before Application.Exit, so the FormClosing that Exit raises again on
        ' this form returns at the guard. Closing this form, including through Button1, therefore
        ' ends the application.
        closingOnce = 1
        
        Application.Exit()
    End Sub

    Private Sub Form18_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'No error handling, no error message in case of an error.
        On Error Resume Next

        ' Only English texts are assigned here; for any other language the labels keep their
        ' designer texts.
        If Form1.lang.Text = "1" Then
            LinkLabel1.Text = "Save as file"
            LinkLabel2.Text = "Copy to clipboard"
            LinkLabel3.Text = "Discard and capture again"
            LinkLabel4.Text = "Discard and close"
            LinkLabel5.Text = "Edit using editor"
            LinkLabel6.Text = "Send to printer"
            SaveFileDialog1.Title = "Save As"
            PictureBox1.AccessibleDescription = "This is your screenshot"
        End If

        ' When Form60.isOn is "1", this form takes Form60's background colour. All three link
        ' colours of all six labels are set to the same light RGB(224,224,255), so a link looks
        ' the same whether it is active, visited or not.
        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
            LinkLabel1.ActiveLinkColor = System.Drawing.Color.FromArgb(224, 224, 255)
            LinkLabel1.VisitedLinkColor = System.Drawing.Color.FromArgb(224, 224, 255)
            LinkLabel1.LinkColor = System.Drawing.Color.FromArgb(224, 224, 255)
            LinkLabel2.ActiveLinkColor = System.Drawing.Color.FromArgb(224, 224, 255)
            LinkLabel2.VisitedLinkColor = System.Drawing.Color.FromArgb(224, 224, 255)
            LinkLabel2.LinkColor = System.Drawing.Color.FromArgb(224, 224, 255)
            LinkLabel3.ActiveLinkColor = System.Drawing.Color.FromArgb(224, 224, 255)
            LinkLabel3.VisitedLinkColor = System.Drawing.Color.FromArgb(224, 224, 255)
            LinkLabel3.LinkColor = System.Drawing.Color.FromArgb(224, 224, 255)
            LinkLabel4.ActiveLinkColor = System.Drawing.Color.FromArgb(224, 224, 255)
            LinkLabel4.VisitedLinkColor = System.Drawing.Color.FromArgb(224, 224, 255)
            LinkLabel4.LinkColor = System.Drawing.Color.FromArgb(224, 224, 255)
            LinkLabel5.ActiveLinkColor = System.Drawing.Color.FromArgb(224, 224, 255)
            LinkLabel5.VisitedLinkColor = System.Drawing.Color.FromArgb(224, 224, 255)
            LinkLabel5.LinkColor = System.Drawing.Color.FromArgb(224, 224, 255)
            LinkLabel6.ActiveLinkColor = System.Drawing.Color.FromArgb(224, 224, 255)
            LinkLabel6.VisitedLinkColor = System.Drawing.Color.FromArgb(224, 224, 255)
            LinkLabel6.LinkColor = System.Drawing.Color.FromArgb(224, 224, 255)
        End If

        ' Placed after the label texts are set, so the confirm label sits just right of LinkLabel2
        ' at its width at this point.
        confirm.Left = LinkLabel2.Left + LinkLabel2.Width
        Icon = Form1.Icon
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
'*****************************************************************************
'* Procedure name: LinkLabel2_LinkClicked                                    *
'*                                                                           *
'* Preconditions: This module is opened by a Click event.                    *
'*                                                                           *
'* Postconditions: The process is initiated.                                 *
'*----------------------------------------------------------------------------
        'No error handling, no error message in case of an error.       
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Me.Cursor = Cursors.WaitCursor
            ' Shown and repainted after the clipboard call, only when the copy raised no error.
            Err.Clear()
            Clipboard.SetImage(PictureBox2.Image)
            confirm.Visible = (Err.Number = 0)
            confirm.Refresh()
            Me.Cursor = Cursors.Arrow
        End If

    End Sub

    Private Sub LinkLabel4_LinkClicked(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
'*****************************************************************************
'* Procedure name: LinkLabel4_LinkClicked                                    *
'*                                                                           *
'* Preconditions: This module is opened by a Click event.                    *
'*                                                                           *
'* Postconditions: The process is initiated.                                 *
'*----------------------------------------------------------------------------
        'No error handling, no error message in case of an error.       
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' Ends the application; the FormClosing handler on this form then runs its guarded
            ' exit once.
            Application.Exit()
        End If

    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
'*****************************************************************************
'* Procedure name: LinkLabel3_LinkClicked                                    *
'*                                                                           *
'* Preconditions: This module is opened by a Click event.                    *
'*                                                                           *
'* Postconditions: The process is initiated.                                 *
'*----------------------------------------------------------------------------
        'No error handling, no error message in case of an error.       
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' Form17 is hidden, made fully opaque and shown again, which the link text presents as
            ' capturing again. This form is only hidden, so its state is kept.
            Form17.Hide()
            Form17.Opacity = 1
            Form17.Show()
            Me.Hide()
        End If
        
    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
'*****************************************************************************
'* Procedure name: HelpToolStripMenuItem_Click                               *
'*                                                                           *
'* Preconditions: This module is called by the menue.                        *
'*                                                                           *
'* Postconditions: The process is initiated.                                 *
'*----------------------------------------------------------------------------
        'No error handling, no error message in case of an error.       
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor
        ' Starts the helper executable from the application folder with the /help18 argument. The
        ' quotes keep a path containing spaces intact, and Shell returns without waiting for the
        ' helper.
        Shell("""" & My.Application.Info.DirectoryPath & "\" & "OC-all-CPUs-Ext.exe"" /help18", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
        
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
'*****************************************************************************
'* Procedure name: Button1_Click                                             *
'*                                                                           *
'* Postconditions: The process is initiated.                                 *
'*----------------------------------------------------------------------------
        'No error handling, no error message in case of an error.       
        On Error Resume Next

        ' Close raises FormClosing, whose handler exits the application.
        Me.Close()
        
    End Sub

    Private Sub LinkLabel6_LinkClicked(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel6.LinkClicked
'*****************************************************************************
'* Procedure name: LinkLabel6_LinkClicked                                    *
'*                                                                           *
'* Preconditions: This module is opened by a Click event.                    *
'*                                                                           *
'* Postconditions: The process is initiated.                                 *
'*----------------------------------------------------------------------------
        'No error handling, no error message in case of an error.       
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            PageSetupDialog1.Document = PrintDocument1
            ' Orientation is stored as "1" for landscape and "0" for portrait. The default of 1
            ' makes landscape the choice on first use.
            If GetSetting("Operation Center x64 Platform", "Settings", "Print_Orientation_Img", CStr(1)) = 1 Then
                PageSetupDialog1.PageSettings.Landscape = True
            Else
                PageSetupDialog1.PageSettings.Landscape = False
            End If

            If (PageSetupDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                ' If the OS name contains "Windows 10", compared case-insensitively, the
                ' designer's dialog style is kept. Otherwise UseEXDialog is turned off.
                If InStr(1, "   " & My.Computer.Info.OSFullName, "Windows 10", vbTextCompare) > 0 Then
                Else
                    PrintDialog1.UseEXDialog = False
                End If
                If (PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                    ' The orientation is saved only after both the page setup and the print
                    ' dialogs were confirmed.
                    If PageSetupDialog1.PageSettings.Landscape = True Then
                        SaveSetting("Operation Center x64 Platform", "Settings", "Print_Orientation_Img", CStr(1))
                    Else
                        SaveSetting("Operation Center x64 Platform", "Settings", "Print_Orientation_Img", CStr(0))
                    End If
                    ' The page settings and printer name are copied into PrintDocument1 before
                    ' Print. Print raises PrintPage, which never sets HasMorePages, so one page is
                    ' printed.
                    PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
                    PrintDocument1.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
                    PrintDocument1.Print()
                End If
            End If
        End If
        
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        'No error handling, no error message in case of an error.
        On Error Resume Next

        Dim gr As Drawing.Graphics = e.Graphics
        Dim newLeft As Integer
        Dim newWidth As Integer
        Dim newHeight As Integer
        Dim newTop As Integer

        ' Fits the image to the page width minus 7% while keeping its aspect ratio, then centres
        ' it; Bounds are in hundredths of an inch. Example for a 1100x850 landscape page and a
        ' 1920x1080 image: width is 1100-77=1023, height is 1023/1.778, rounded on assignment to
        ' 575, and left is 550-511=39. The height check limit is 850-78=772, so this fit stands,
        ' and top is 425-287=138.
        newWidth = PageSetupDialog1.PageSettings.Bounds.Width - Fix((PageSetupDialog1.PageSettings.Bounds.Width * 0.07))
        newHeight = newWidth / (PictureBox2.Image.Width / PictureBox2.Image.Height)
        newLeft = (PageSetupDialog1.PageSettings.Bounds.Width / 2) - Fix(newWidth / 2)

        ' The height limit uses twice the horizontal margin. If the height exceeds it, the image
        ' is refitted to the page height minus 7%. Example for a 850x1100 portrait page and a
        ' 1080x1920 image: first height 1406 exceeds 1040, so height becomes 1023, width 575, left
        ' 138 and top 39.
        If newHeight > PageSetupDialog1.PageSettings.Bounds.Height - (newLeft * 2) Then
            newHeight = PageSetupDialog1.PageSettings.Bounds.Height - Fix((PageSetupDialog1.PageSettings.Bounds.Height * 0.07))
            newWidth = newHeight / (PictureBox2.Image.Height / PictureBox2.Image.Width)
            newLeft = (PageSetupDialog1.PageSettings.Bounds.Width / 2) - Fix(newWidth / 2)
        End If
        newTop = (PageSetupDialog1.PageSettings.Bounds.Height / 2) - Fix(newHeight / 2)
        gr.DrawImage(PictureBox2.Image, newLeft, newTop, newWidth, newHeight)
        
    End Sub

    Private Sub LinkLabel5_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
'*****************************************************************************
'* Procedure name: LinkLabel5_LinkClicked                                    *
'*                                                                           *
'* Preconditions: This module is opened by a Click event.                    *
'*                                                                           *
'* Postconditions: The process is initiated.                                 *
'*----------------------------------------------------------------------------
        'No error handling, no error message in case of an error.       
        On Error Resume Next

        Dim FilePath As String = GetSetting("Operation Center x64 Platform", "Boot", "Dir", "")
        ' Ensures the boot folder ends in a backslash before the executable name is appended.
        If Strings.Right(FilePath, 1) = "\" Then
        Else
            FilePath = FilePath & "\"
        End If
        Dim FilePath2 As String = FileIO.SpecialDirectories.MyDocuments + "\Operation Center x64 Platform\User\"
        Me.Cursor = Cursors.WaitCursor
        ' FileMode.Create overwrites the same ~scedit.png in the user folder under My Documents on
        ' every click. The stream is closed before the helper starts, so the launched process can
        ' open the finished file. If the stream cannot be created, Resume Next skips the write and
        ' the helper is still launched.
        Dim fs As New IO.FileStream(FilePath2 + "~scedit.png", IO.FileMode.Create)
        PictureBox2.Image.Save(fs, ImageFormat.Png)
        fs.Close()
        Shell("""" & FilePath & "OC-all-CPUs-Ext.exe"" /peditorsc", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
'*****************************************************************************
'* Procedure name: Timer1_Tick                                               *
'*                                                                           *
'* Preconditions: This module is opened by timer.                            *
'*                                                                           *
'* Postconditions: The process is initiated.                                 *
'*----------------------------------------------------------------------------
        'No error handling, no error message in case of an error.       
        On Error Resume Next

        ' The timer disables itself first, so each enabling yields exactly one tick. The tick then
        ' activates the form and moves focus to Panel1.
        Timer1.Enabled = False
        Me.Activate()
        Panel1.Focus()
        
    End Sub
End Class
