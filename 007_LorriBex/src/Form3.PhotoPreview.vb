' Loads image files into two viewers: a small preview in Form10 (Vorschau) and the full modal
' viewer Form5 (DoubleClick). For JPEG, PNG and TIFF files both methods write the path to the
' registry, start OC-all-CPUs-Ext.exe with /chkorientation, and poll the registry for up to 5
' seconds for an orientation code. They decode the file into Form4.tempField as a copy that no
' longer depends on the stream. Codes 3, 6, 8 and 9 are then applied as rotations, and the result
' goes into the target PictureBox.
Imports System.IO
Imports System.Environment
Imports System.Drawing.Imaging
Imports System.Threading
Imports Microsoft.Win32
Imports System.Threading.Thread

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    'Nicht maximierte Bildanzeige!!!!!
    Public Sub Vorschau(ByVal dn As String)
        ' Errors do not stop the method; a failed open or decode leaves the previous preview image
        ' in place.
        On Error Resume Next
        Dim exifcorr As Integer = 0
        ' The limit is on unless the setting exists and holds something other than 1; files over
        ' 10485760 bytes (10 MiB) get the placeholder image from Form4.Clear instead.
        If GetSetting("Operation Center x64 Platform", "Settings", "Preview_Limit", CType(1, String)) = 1 Then
            If FileLen(dn) > 10485760 Then
                Form10.PictureBox1.Image = Form4.Clear.Image
                Exit Sub
            End If
        End If
        If LCase(Strings.Right(dn, 4)) = ".jpg" Or LCase(Strings.Right(dn, 4)) = ".jpe" Or LCase(Strings.Right(dn, 5)) = ".jpeg" Or LCase(Strings.Right(dn, 5)) = ".jfif" Or LCase(Strings.Right(dn, 4)) = ".png" Or LCase(Strings.Right(dn, 4)) = ".tif" Or LCase(Strings.Right(dn, 5)) = ".tiff" Then
            ' The old result is removed first so the poll below cannot pick up the answer for a
            ' previous file.
            DeleteSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res")
            SaveSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_of", dn)
            Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /chkorientation", AppWinStyle.Hide)
            ' Milliseconds since 2016-01-01 UTC; only differences matter, so this value is just
            ' the start mark for the 5000 ms timeout.
            Dim cooor As Double = ((DateTime.UtcNow) - (New DateTime(2016, 1, 1, 0, 0, 0))).TotalMilliseconds
            Dim toff As Double
            Dim tdif As Double
            Do
                ' While the key is missing, the default 99999 comes back. The loop busy-polls with
                ' no sleep until the helper writes a value or the current time passes the start
                ' plus 5000 ms.
                If GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", CType(99999, String)) = 99999 Then
                    toff = cooor + 5000
                    tdif = ((DateTime.UtcNow) - (New DateTime(2016, 1, 1, 0, 0, 0))).TotalMilliseconds
                Else
                    Exit Do
                End If
            Loop Until toff < tdif
            ' After a timeout the key is still missing, so the default 0 applies and no rotation
            ' is done.
            exifcorr = GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", CType(0, String))
        End If
        Dim FS As New FileStream(dn, FileMode.Open, FileAccess.Read)

        Dim srcImage As Image = Image.FromStream(FS)
        ' Copying into a new Bitmap lets the source image and the stream be released right away;
        ' an image taken straight from FromStream would need the stream kept open.
        Form4.tempField.Image = New Bitmap(srcImage)
        srcImage.Dispose()

        FS.Close()

        ' welles stays 1 only if no rotation branch ran; it then selects the plain copy at the
        ' end.
        Dim welles As Integer = 1
        If exifcorr = 3 Then
            ' The three points are where the source's top-left, top-right and bottom-left corners
            ' land, so this draws the image turned 180 degrees at the same size.
            Dim ausstellung2() As Point = {New Point(Form4.tempField.Image.Width, Form4.tempField.Image.Height), New Point(0, Form4.tempField.Image.Height), New Point(Form4.tempField.Image.Width, 0)}
            Dim verkleinertesabbild2 As New Bitmap(Form4.tempField.Image.Width, Form4.tempField.Image.Height)
            Using g2 As Graphics = Graphics.FromImage(verkleinertesabbild2)
                g2.DrawImage(Form4.tempField.Image, ausstellung2)
            End Using
            Form10.PictureBox1.Image = verkleinertesabbild2
            welles = 0
        End If
        If exifcorr = 6 Then
            ' The target swaps width and height, and the top-left corner lands at the top right: a
            ' clockwise quarter turn. For example, 4000x3000 becomes 3000x4000 with the source
            ' origin at (3000,0).
            Dim ausstellung2() As Point = {New Point(Form4.tempField.Image.Height, 0), New Point(Form4.tempField.Image.Height, Form4.tempField.Image.Width), New Point(0, 0)}
            Dim verkleinertesabbild2 As New Bitmap(Form4.tempField.Image.Height, Form4.tempField.Image.Width)
            Using g2 As Graphics = Graphics.FromImage(verkleinertesabbild2)
                g2.DrawImage(Form4.tempField.Image, ausstellung2)
            End Using
            Form10.PictureBox1.Image = verkleinertesabbild2
            welles = 0
        End If
        If exifcorr = 8 Or exifcorr = 9 Then
            ' The source's top-left corner goes to the bottom left and its top-right to the
            ' origin: a counter-clockwise quarter turn, used for both 8 and 9.
            Dim ausstellung2() As Point = {New Point(0, Form4.tempField.Image.Width), New Point(0, 0), New Point(Form4.tempField.Image.Height, Form4.tempField.Image.Width)}
            Dim verkleinertesabbild2 As New Bitmap(Form4.tempField.Image.Height, Form4.tempField.Image.Width)
            Using g2 As Graphics = Graphics.FromImage(verkleinertesabbild2)
                g2.DrawImage(Form4.tempField.Image, ausstellung2)
            End Using
            Form10.PictureBox1.Image = verkleinertesabbild2
            welles = 0
        End If
        If welles = 1 Then
            ' A clone is shown, so Form10 does not share the bitmap object held in tempField.
            Form10.PictureBox1.Image = Form4.tempField.Image.Clone
        End If
    End Sub

    ''' <summary>
    ''' Opens the file at index ImageSelected in the modal viewer Form5; id is only checked against
    ''' ImagesVisibleUntil. The value -99 just clears viaF3.
    ''' </summary>
    Sub DoubleClick(ByVal id)
        On Error Resume Next

        If id = -99 Then
            viaF3 = 0
            Exit Sub
        End If

        If Form4.Dateien.Items.Count = 0 Then Exit Sub

        ' Exactly one entry must be left in Sammelkorb_work after finishSammelkorb, otherwise
        ' nothing opens.
        finishSammelkorb()

        'normale Ansicht
        If Form4.Sammelkorb_work.Items.Count <> 1 Then Exit Sub
        createAbbrechen = 1
        If Form4.Location.Text <> "Suchergebnis" Then
            ' If the shown folder no longer exists, the listing is re-read instead of opening a
            ' file. The search-result view has no folder and skips this check.
            If Directory.Exists(Form4.Location.Text) = False Then
                EinlesenLokal()
                Exit Sub
            End If
        End If
        ' A pending viaF3 request is consumed once and skips the visibility check; otherwise items
        ' past ImagesVisibleUntil are ignored.
        If viaF3 = 1 Then
            viaF3 = 0
        Else
            If id > ImagesVisibleUntil Then Exit Sub
        End If


10:

        Dim exifcorr As Integer = 0
        ' Same orientation query and 5-second poll as in Vorschau, here for the selected list
        ' entry.
        If LCase(Strings.Right(Form4.Dateien.Items(CType(ImageSelected, Integer)).ToString, 4)) = ".jpg" Or LCase(Strings.Right(Form4.Dateien.Items(CType(ImageSelected, Integer)).ToString, 4)) = ".jpe" Or LCase(Strings.Right(Form4.Dateien.Items(CType(ImageSelected, Integer)).ToString, 5)) = ".jpeg" Or LCase(Strings.Right(Form4.Dateien.Items(CType(ImageSelected, Integer)).ToString, 5)) = ".jfif" Or LCase(Strings.Right(Form4.Dateien.Items(CType(ImageSelected, Integer)).ToString, 4)) = ".png" Or LCase(Strings.Right(Form4.Dateien.Items(CType(ImageSelected, Integer)).ToString, 4)) = ".tif" Or LCase(Strings.Right(Form4.Dateien.Items(CType(ImageSelected, Integer)).ToString, 5)) = ".tiff" Then
            DeleteSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res")
            SaveSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_of", Form4.Dateien.Items(CType(ImageSelected, Integer)).ToString)
            Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /chkorientation", AppWinStyle.Hide)
            Dim cooor As Double = ((DateTime.UtcNow) - (New DateTime(2016, 1, 1, 0, 0, 0))).TotalMilliseconds
            Dim toff As Double
            Dim tdif As Double
            Do
                If GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", CType(99999, String)) = 99999 Then
                    toff = cooor + 5000
                    tdif = ((DateTime.UtcNow) - (New DateTime(2016, 1, 1, 0, 0, 0))).TotalMilliseconds
                Else
                    Exit Do
                End If
            Loop Until toff < tdif
            exifcorr = GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", CType(0, String))
        End If

        ' Clearing Err here means the check after the cleanup only reacts to failures in opening,
        ' decoding or copying the file.
        Err.Clear()
        Dim FS As New FileStream(Form4.Dateien.Items(CType(ImageSelected, Integer)).ToString, FileMode.Open, FileAccess.Read)

        Dim srcImage As Image = Image.FromStream(FS)
        Dim tempbitmap As New Bitmap(srcImage.Width, srcImage.Height)

        ' GIFs are redrawn onto a blank bitmap of the same size and cloned; other formats are
        ' copied directly.
        If LCase(Strings.Right(Form4.Dateien.Items(CType(ImageSelected, Integer)).ToString, 4)) = ".gif" Then
            'Code vom Bildbearbeitungsforum angepasst. Was immer es da auch für Probleme geben sollte, hier bekommen wir die besten ergebnisse!
            Using gr As Graphics = Graphics.FromImage(tempbitmap)
                gr.DrawImage(srcImage, 0, 0, tempbitmap.Width, tempbitmap.Height)
            End Using
            Form4.tempField.Image = tempbitmap.Clone
        Else
            Form4.tempField.Image = New Bitmap(srcImage)
        End If
        FS.Close()
        srcImage.Dispose()
        tempbitmap.Dispose()
        ' Any error from the file steps above aborts before Form5 is touched.
        If Err.Number <> 0 Then Exit Sub

        Dim welles As Integer = 1
        ' Same rotation cases and point mapping as in Vorschau, with Form5 as the target.
        If exifcorr = 3 Then
            Dim ausstellung2() As Point = {New Point(Form4.tempField.Image.Width, Form4.tempField.Image.Height), New Point(0, Form4.tempField.Image.Height), New Point(Form4.tempField.Image.Width, 0)}
            Dim verkleinertesabbild2 As New Bitmap(Form4.tempField.Image.Width, Form4.tempField.Image.Height)
            Using g2 As Graphics = Graphics.FromImage(verkleinertesabbild2)
                g2.DrawImage(Form4.tempField.Image, ausstellung2)
            End Using
            Form5.PictureBox1.Image = verkleinertesabbild2
            welles = 0
        End If
        If exifcorr = 6 Then
            Dim ausstellung2() As Point = {New Point(Form4.tempField.Image.Height, 0), New Point(Form4.tempField.Image.Height, Form4.tempField.Image.Width), New Point(0, 0)}
            Dim verkleinertesabbild2 As New Bitmap(Form4.tempField.Image.Height, Form4.tempField.Image.Width)
            Using g2 As Graphics = Graphics.FromImage(verkleinertesabbild2)
                g2.DrawImage(Form4.tempField.Image, ausstellung2)
            End Using
            Form5.PictureBox1.Image = verkleinertesabbild2
            welles = 0
        End If
        If exifcorr = 8 Or exifcorr = 9 Then
            Dim ausstellung2() As Point = {New Point(0, Form4.tempField.Image.Width), New Point(0, 0), New Point(Form4.tempField.Image.Height, Form4.tempField.Image.Width)}
            Dim verkleinertesabbild2 As New Bitmap(Form4.tempField.Image.Height, Form4.tempField.Image.Width)
            Using g2 As Graphics = Graphics.FromImage(verkleinertesabbild2)
                g2.DrawImage(Form4.tempField.Image, ausstellung2)
            End Using
            Form5.PictureBox1.Image = verkleinertesabbild2
            welles = 0
        End If
        If welles = 1 Then
            Form5.PictureBox1.Image = Form4.tempField.Image.Clone
        End If
        minimizeExtraWindows()

        ' Hiding and re-showing the PictureBox makes it draw the newly assigned image.
        Form5.PictureBox1.Visible = False
        Form5.PictureBox1.Visible = True
        Form5.initForm(Form4.Dateien.Items(CType(ImageSelected, Integer)).ToString)
        ' The position passed on is one-based, so ImageSelected 0 shows as 1.
        Form5.setBildPos(ImageSelected + 1)

        ' Language "1" switches the context-menu captions to English.
        If Form4.lang.Text = "1" Then
            Form5.InDieZwischenablagekopierenToolStripMenuItem.Text = "&Copy to Clipboard"
            Form5.OriginalgrößeToolStripMenuItem.Text = "&Original Size"
            Form5.BildfüllendToolStripMenuItem.Text = "&Fill"
            Form5.AnBildschirmAnpassenToolStripMenuItem.Text = "&Autosize"
        End If
        ' Form5 opens fully transparent, and Timer5 is enabled first so it runs while the dialog
        ' is up.
        Form5.Opacity = 0.0
        Form5.Timer5.Enabled = True
        ' ShowDialog blocks until Form5 closes; only then is tempField cleared.
        Form5.ShowDialog()

        Form4.tempField.Image = Nothing

        ' The close time is stored on the same 2016-based millisecond scale used for the timeouts
        ' above.
        waitAfterRefreshTimer = ((DateTime.UtcNow) - (New DateTime(2016, 1, 1, 0, 0, 0))).TotalMilliseconds

    End Sub

End Class
