Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the single selected local file for editing. Image extensions go to one program and
    ''' everything else to another, and which pair is used depends on the Internal_Editor setting.
    ''' </summary>
    Private Sub BearbeitenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BearbeitenToolStripMenuItem.Click
        On Error Resume Next
        ' Editing is only offered for the local pane, so the handler returns when the server pane
        ' is active.
        If Form3.Fenster.Text = "2" Then Exit Sub
        If ListView1.SelectedItems(0).Text = "" Then Exit Sub
        If ListView1.SelectedItems.Count > 1 Then Exit Sub ' Nur eine Datei auf neue Fenster öffnen
        ' The name must still exist as a file in the current local folder, so folders and list
        ' entries that are out of date are ignored.
        If Not My.Computer.FileSystem.FileExists(Form3.locationLocal.Text & ListView1.SelectedItems(0).Text) Then Exit Sub
        Dim itype As Integer = 0 ' 0 = Text, 1 = Bild
        ' Each test compares the lowercased last 4 or 5 characters, so "Photo.JPEG" matches
        ' ".jpeg" and sets itype to 1. A name with none of these endings keeps 0 and is treated as
        ' text.
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".bmp" Then itype = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".dib" Then itype = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".gif" Then itype = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".jpg" Then itype = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".jpe" Then itype = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 5)) = ".jpeg" Then itype = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 5)) = ".jfif" Then itype = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".png" Then itype = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".tif" Then itype = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 5)) = ".tiff" Then itype = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".wmf" Then itype = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".rle" Then itype = 1
        Cursor = Cursors.WaitCursor
        ' With no stored value the default 1 applies, so the bundled programs are used unless the
        ' setting holds something else.
        If GetSetting("Operation Center x64 Platform", "Settings", "Internal_Editor", 1) = 1 Then
            If itype = 1 Then
                ' The path is appended directly after the /peditor switch, with no space or quotes
                ' between them.
                Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /peditor" & Form3.locationLocal.Text & ListView1.SelectedItems(0).Text, AppWinStyle.NormalFocus)
            Else
                Shell(My.Application.Info.DirectoryPath & "\OCEdit.exe " & Form3.locationLocal.Text & ListView1.SelectedItems(0).Text, AppWinStyle.NormalFocus)
            End If
        Else
            If itype = 1 Then
                ' Here the path is wrapped in quotes, so a name with spaces reaches explorer.exe
                ' or notepad.exe as one argument.
                Shell("explorer.exe """ & Form3.locationLocal.Text & ListView1.SelectedItems(0).Text & """", AppWinStyle.NormalFocus)
            Else
                Shell("notepad.exe """ & Form3.locationLocal.Text & ListView1.SelectedItems(0).Text & """", AppWinStyle.NormalFocus)
            End If
        End If
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Shows the selected file for viewing. From the server pane it is first downloaded into the
    ''' temp folder. Images then open in Form5 with orientation correction, and other files open in
    ''' OCEdit in view mode.
    ''' </summary>
    Private Sub BetrachtenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BetrachtenToolStripMenuItem.Click
        On Error Resume Next

        Dim local_file As String
        If Form3.Fenster.Text = "2" Then
            If ListView2.SelectedItems(0).Text = "" Then Exit Sub
            If ListView2.SelectedItems.Count > 1 Then Exit Sub ' Nur eine Datei auf neue Fenster öffnen
            ' Rows whose type column reads "Ordner" or "Folder" are folders in either language and
            ' cannot be viewed.
            If ListView2.SelectedItems(0).SubItems(2).Text = "Ordner" Or ListView2.SelectedItems(0).SubItems(2).Text = "Folder" Then Exit Sub
            ' Stops when the name would resolve to a path outside the temp folder, before anything
            ' there is deleted or written.
            If Not IsInTempFolder(ListView2.SelectedItems(0).Text) Then Exit Sub
            Cursor = Cursors.WaitCursor
            ' Clearing the attributes first lets a read-only or hidden copy left by an earlier
            ' view be deleted.
            SetAttr(Microsoft.VisualBasic.FileIO.SpecialDirectories.Temp & "\" & ListView2.SelectedItems(0).Text, vbNormal) ' Dateiattribute löschen
            My.Computer.FileSystem.DeleteFile((Microsoft.VisualBasic.FileIO.SpecialDirectories.Temp & "\" & ListView2.SelectedItems(0).Text))
            ' Errors from the delete above, for example when no earlier copy exists, are cleared
            ' so that the check below reacts only to the download.
            Err.Clear()
            ' The URL is built from the text of Form2's ComboBox1, the current server path and the
            ' file name. The user name and password come from Form2's TextBox2 and TextBox4.
            My.Computer.Network.DownloadFile(Form2.ComboBox1.Text & Form3.locationServer.Text & ListView2.SelectedItems(0).Text, (Microsoft.VisualBasic.FileIO.SpecialDirectories.Temp & "\" & ListView2.SelectedItems(0).Text), Form2.TextBox2.Text, Form2.TextBox4.Text)
            If Err.Number > 0 Then
                Cursor = Cursors.Arrow
                If Form3.lang.Text = "1" Then
                    MsgBox("An error occurred.", MsgBoxStyle.Critical, "View")
                Else
                    MsgBox("Es trat ein Fehler auf.", MsgBoxStyle.Critical, "Betrachten")
                End If
                Exit Sub
            End If
            local_file = (Microsoft.VisualBasic.FileIO.SpecialDirectories.Temp & "\" & ListView2.SelectedItems(0).Text)
            Cursor = Cursors.Arrow
        Else
            If ListView1.SelectedItems(0).Text = "" Then Exit Sub
            If ListView1.SelectedItems.Count > 1 Then Exit Sub ' Nur eine Datei auf neue Fenster öffnen
            If Not My.Computer.FileSystem.FileExists(Form3.locationLocal.Text & ListView1.SelectedItems(0).Text) Then Exit Sub
            local_file = Form3.locationLocal.Text & ListView1.SelectedItems(0).Text
        End If
        Dim itype As Integer = 0 ' 0 = Text, 1 = Bild
        If LCase(Microsoft.VisualBasic.Right(local_file, 4)) = ".bmp" Then itype = 1
        If LCase(Microsoft.VisualBasic.Right(local_file, 4)) = ".dib" Then itype = 1
        If LCase(Microsoft.VisualBasic.Right(local_file, 4)) = ".gif" Then itype = 1
        If LCase(Microsoft.VisualBasic.Right(local_file, 4)) = ".jpg" Then itype = 1
        If LCase(Microsoft.VisualBasic.Right(local_file, 4)) = ".jpe" Then itype = 1
        If LCase(Microsoft.VisualBasic.Right(local_file, 5)) = ".jpeg" Then itype = 1
        If LCase(Microsoft.VisualBasic.Right(local_file, 5)) = ".jfif" Then itype = 1
        If LCase(Microsoft.VisualBasic.Right(local_file, 4)) = ".png" Then itype = 1
        If LCase(Microsoft.VisualBasic.Right(local_file, 4)) = ".tif" Then itype = 1
        If LCase(Microsoft.VisualBasic.Right(local_file, 5)) = ".tiff" Then itype = 1
        If LCase(Microsoft.VisualBasic.Right(local_file, 4)) = ".wmf" Then itype = 1
        If LCase(Microsoft.VisualBasic.Right(local_file, 4)) = ".rle" Then itype = 1
        If itype = 1 Then
            Dim tempviewpath As String
            If Form3.Fenster.Text = "2" Then ' Wenn Fenster 2 = Server
                tempviewpath = (Microsoft.VisualBasic.FileIO.SpecialDirectories.Temp & "\" & ListView2.SelectedItems(0).Text)
            Else
                tempviewpath = (Form3.locationLocal.Text & ListView1.SelectedItems(0).Text)
            End If
            ' Stays 0 for image formats not in the list below, so those images are shown as
            ' stored.
            Dim checkorientation As Integer = 0
            If LCase(Microsoft.VisualBasic.Right(tempviewpath, 4)) = ".jpg" Or LCase(Microsoft.VisualBasic.Right(tempviewpath, 4)) = ".jpe" _
                Or LCase(Microsoft.VisualBasic.Right(tempviewpath, 5)) = ".jpeg" Or LCase(Microsoft.VisualBasic.Right(tempviewpath, 5)) = ".jfif" _
                Or LCase(Microsoft.VisualBasic.Right(tempviewpath, 4)) = ".png" Or LCase(Microsoft.VisualBasic.Right(tempviewpath, 4)) = ".tif" _
                Or LCase(Microsoft.VisualBasic.Right(tempviewpath, 5)) = ".tiff" Then
                ' Sendet an OC den Befehl vorher erst die Drehung nach Exif zu erkennen.
                DeleteSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res")
                ' The old result was removed just before, so the wait below cannot pick up a value
                ' left from an earlier image. The path is handed to the helper through the
                ' registry.
                SaveSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_of", tempviewpath)
                ' The helper runs hidden, and the loop below waits for it to write
                ' Check_Orientation_res.
                Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /chkorientation", AppWinStyle.Hide)
                Dim s1, s2 As Double
                ' Milliseconds since a fixed date. Only the difference to s2 matters.
                s1 = (DateTime.UtcNow - New DateTime(2016, 1, 1)).TotalMilliseconds
                ' 99999 is the default returned while the result is missing, so the loop waits for
                ' the helper and gives up after 5000 ms.
                Do While GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 99999) = 99999
                    s2 = (DateTime.UtcNow - New DateTime(2016, 1, 1)).TotalMilliseconds
                    If (s1 + 5000) < s2 Then
                        Exit Do  ' nach einer bestimmten Zeit wird die Schleife abgebrochen
                    End If
                Loop
                ' If the helper never answered, the default 0 leaves the image unrotated.
                checkorientation = GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 0)
            End If
            Dim fs = New FileStream(tempviewpath, FileMode.Open, FileAccess.Read)
            Dim src As Image = Image.FromStream(fs)
            Dim img As Bitmap = New Bitmap(src.Width, _
            src.Height)
            If LCase(Microsoft.VisualBasic.Right(tempviewpath, 4)) = ".gif" Then
                Using g As Graphics = Graphics.FromImage(img)
                    g.DrawImage(src, 0, 0, img.Width, img.Height)
                End Using
                ' For GIFs, only what was drawn onto the new bitmap is kept, and a clone of it is
                ' stored.
                Form3.tempField.Image = CType(img.Clone, Image)
            Else
                ' Other formats are copied into a new Bitmap, so the stored image no longer needs
                ' the stream that is closed below.
                Form3.tempField.Image = New Bitmap(src)
            End If
            ' The stream can be closed here because tempField holds a copy rather than the
            ' streamed image. Closing it releases the file, so the next view of the same name can
            ' delete it.
            src.Dispose()
            fs.Close()
            Dim canshow As Integer = 1
            ' destPoints give where the source's upper-left, upper-right and lower-left corners
            ' land. (W,H), (0,H) and (W,0) turn the image by 180 degrees at the same size.
            If checkorientation = 3 Then
                Dim destPoints As Point() = New Point(2) {New Point(Form3.tempField.Image.Width, Form3.tempField.Image.Height), New Point(0, Form3.tempField.Image.Height), New Point(Form3.tempField.Image.Width, 0)}
                ' Now our bitmap image bmpImage without backcolor with rotated image
                Dim bmpImage As Bitmap = New Bitmap(Form3.tempField.Image.Width, Form3.tempField.Image.Height)
                Using g As Graphics = Graphics.FromImage(bmpImage)
                    g.DrawImage(Form3.tempField.Image, destPoints)
                End Using
                Form5.PictureBox1.Image = bmpImage
                canshow = 0
            End If
            If checkorientation = 6 Then
                ' The target swaps width and height, and corners at (H,0), (H,W) and (0,0) turn
                ' the image 90 degrees clockwise, so a 4000×3000 picture becomes 3000×4000.
                Dim destPoints As Point() = New Point(2) {New Point(Form3.tempField.Image.Height, 0), New Point(Form3.tempField.Image.Height, Form3.tempField.Image.Width), New Point(0, 0)}
                ' Now our bitmap image bmpImage without backcolor with rotated image
                Dim bmpImage As Bitmap = New Bitmap(Form3.tempField.Image.Height, Form3.tempField.Image.Width)
                Using g As Graphics = Graphics.FromImage(bmpImage)
                    g.DrawImage(Form3.tempField.Image, destPoints)
                End Using
                Form5.PictureBox1.Image = bmpImage
                canshow = 0
            End If
            ' Values 8 and 9 are handled alike. Corners at (0,W), (0,0) and (H,W) turn the image
            ' 90 degrees counter-clockwise into an H by W bitmap.
            If checkorientation = 8 Or checkorientation = 9 Then
                Dim destPoints As Point() = New Point(2) {New Point(0, Form3.tempField.Image.Width), New Point(0, 0), New Point(Form3.tempField.Image.Height, Form3.tempField.Image.Width)}
                ' Now our bitmap image bmpImage without backcolor with rotated image
                Dim bmpImage As Bitmap = New Bitmap(Form3.tempField.Image.Height, Form3.tempField.Image.Width)
                Using g As Graphics = Graphics.FromImage(bmpImage)
                    g.DrawImage(Form3.tempField.Image, destPoints)
                End Using
                Form5.PictureBox1.Image = bmpImage
                canshow = 0
            End If
            ' canshow is still 1 only when none of the rotation branches ran, and then a clone of
            ' the unrotated image is shown.
            If canshow = 1 Then Form5.PictureBox1.Image = CType(Form3.tempField.Image.Clone, Image)
            Form5.initForm()
            ' Menu texts are switched to English only when lang is "1". Otherwise only the window
            ' title is set here.
            If Form3.lang.Text = "1" Then
                ' Dir with these attribute flags returns just the file name, even for hidden,
                ' read-only or system files, and that name becomes the window title.
                Form5.Text = Dir(tempviewpath, FileAttribute.Hidden Or FileAttribute.ReadOnly Or FileAttribute.System) & " - View"
                Form5.InDieZwischenablagekopierenToolStripMenuItem.Text = "&Copy to Clipboard"
                Form5.OriginalgrößeToolStripMenuItem.Text = "&Original Size"
                Form5.BildfüllendToolStripMenuItem.Text = "&Fill"
                Form5.AnBildschirmAnpassenToolStripMenuItem.Text = "&Autosize"
            Else
                Form5.Text = Dir(tempviewpath, FileAttribute.Hidden Or FileAttribute.ReadOnly Or FileAttribute.System) & " - Betrachten"
            End If
            ' Shown modally, so the handler returns only after the viewer closes.
            Form5.ShowDialog()
        Else
            ' Non-image files open in OCEdit with "/v" appended straight after the path.
            Shell(My.Application.Info.DirectoryPath & "\OCEdit.exe " & local_file & "/v", AppWinStyle.NormalFocus)
        End If
    End Sub

    ''' <summary>
    ''' A left click moves the pane chosen by navContainerFenster one folder up and then hides the
    ''' navigation menu.
    ''' </summary>
    Private Sub ToolStripButton10_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton10.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If navContainerFenster = 1 Then
                ListView1.Focus()
                ' Fenster must be set before Übergeordnet, which reads it to decide which pane's
                ' path to shorten.
                Form3.Fenster.Text = "1"
                Übergeordnet()
            Else
                ListView2.Focus()
                Form3.Fenster.Text = "2"
                ' Scans back from the second-to-last character to the previous slash, so "/a/b/"
                ' becomes "/a/". For "/" the loop does not run and nothing is reloaded.
                For i As Integer = Microsoft.VisualBasic.Len(Form3.locationServer.Text) - 1 To 1 Step -1
                    If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form3.locationServer.Text, i), 1) = "/" Then
                        Form3.locationServer.Text = Microsoft.VisualBasic.Left(Form3.locationServer.Text, i)
                        EinlesenServer()
                        Exit For
                    End If
                Next i
            End If
10:         NavContainer.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' A left click sends the chosen pane to its root, the local pane through Stammordner and the
    ''' server pane to "/", and then hides the menu.
    ''' </summary>
    Private Sub ToolStripButton11_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton11.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If navContainerFenster = 1 Then
                ListView1.Focus()
                Form3.Fenster.Text = "1"
                Stammordner()
            Else
                ListView2.Focus()
                Form3.Fenster.Text = "2"
                Form3.locationServer.Text = "/"
                EinlesenServer()
            End If
            NavContainer.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Joins the name to the temp folder, resolves any "." and ".." parts, and checks that the
    ''' result still starts with the temp folder path.
    ''' </summary>
    Private Function IsInTempFolder(ByVal name As String) As Boolean
        Try
            ' Appending the separator after trimming makes "C:\Temp\" the prefix, so a sibling
            ' such as "C:\TempX\file" does not match.
            Dim tempDir As String = Path.GetFullPath(Microsoft.VisualBasic.FileIO.SpecialDirectories.Temp).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) & Path.DirectorySeparatorChar
            Dim fullPath As String = Path.GetFullPath(Microsoft.VisualBasic.FileIO.SpecialDirectories.Temp & "\" & name)
            ' A name such as "..\x.txt" resolves to the parent folder and returns False.
            Return fullPath.StartsWith(tempDir, StringComparison.OrdinalIgnoreCase)
        Catch
            ' Any exception from path resolution, such as invalid characters, counts as outside
            ' the temp folder.
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Moves the active pane one folder up by cutting its path after the previous separator and
    ''' then reading the pane again.
    ''' </summary>
    Sub Übergeordnet()
        On Error Resume Next

        If Form3.Fenster.Text = "2" Then
            For i As Integer = Microsoft.VisualBasic.Len(Form3.locationServer.Text) - 1 To 1 Step -1
                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form3.locationServer.Text, i), 1) = "/" Then
                    Form3.locationServer.Text = Microsoft.VisualBasic.Left(Form3.locationServer.Text, i)
                    EinlesenServer()
                    Exit For
                End If
            Next i
        Else
            ' Local paths accept either separator, so "C:\a\b\" becomes "C:\a\". "C:\" finds no
            ' earlier separator and stays unchanged without a reload.
            For i As Integer = Microsoft.VisualBasic.Len(Form3.locationLocal.Text) - 1 To 1 Step -1
                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form3.locationLocal.Text, i), 1) = "\" Or Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form3.locationLocal.Text, i), 1) = "/" Then
                    Form3.locationLocal.Text = Microsoft.VisualBasic.Left(Form3.locationLocal.Text, i)
                    EinlesenLokal()
                    Exit For
                End If
            Next i
        End If
    End Sub

End Class
