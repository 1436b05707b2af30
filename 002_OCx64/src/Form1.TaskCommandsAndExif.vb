' Runs the actions picked from a localized task menu and shows a picture's EXIF summary.
' taskselExec matches the chosen text against German and English labels and sends it to helper
' routines, other forms, external programs or its own inline code for wallpaper and rotation.
' Form2's hidden controls act as shared state for every step: Fenster picks the active file list,
' Location or Location_b holds that list's folder, and lang picks the message language. The
' wallpaper path hands work to a helper process in both directions through the user settings
' store, so the order of delete, save, launch and poll matters.
Imports System.Drawing.Imaging
Imports System.Text
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' t is the visible menu text. Each label is tested in its own If with no ElseIf, so one call
    ''' can run more than one block if labels ever overlapped.
    ''' </summary>
    Public Sub taskselExec(ByVal t As String)
        ' Any failing statement is skipped and the next one runs. With no selected item,
        ' SelectedItems(0) fails and that action quietly does nothing.
        On Error Resume Next
        Dim fenster As String
        fenster = Form2.Fenster.Text
        hideMenus()
        ' Fenster "2" means the second list and Location_b; any other value means the first list
        ' and Location. The same rule picks the path in every branch below.
        If fenster = "2" Then ListView2.Focus() Else ListView1.Focus()
        If t = "In anderes Fenster kopieren" Or t = "Copy to Other File Window" Then copyToOtherWindow()
        If t = "In anderes Fenster verschieben" Or t = "Move to Other File Window" Then moveToOtherWindow()
        If t = "Diese Datei bearbeiten" Or t = "Edit this File" Then Bearbeiten()
        If t = "Diese Datei drucken" Or t = "Print this File" Then Drucken()
        ' Archive labels end or begin with a fixed phrase and carry the archive type in between,
        ' so only the fixed part is compared.
        If Strings.Right(t, 18) = "Archiv extrahieren" Or Strings.Left(t, 8) = "Extract " Then
            ' The folder text is joined straight to the item name with no separator added.
            If Form2.Fenster.Text = "2" Then extrahiereZIP(Form2.Location_b.Text & ListView2.SelectedItems(0).Text) Else extrahiereZIP(Form2.Location.Text & ListView1.SelectedItems(0).Text)
        End If
        If Strings.Right(t, 14) = "-Archiv testen" Or Strings.Left(t, 5) = "Test " Then
            If Form2.Fenster.Text = "2" Then testZIP(Form2.Location_b.Text & ListView2.SelectedItems(0).Text) Else testZIP(Form2.Location.Text & ListView1.SelectedItems(0).Text)
        End If
        If t = "Abbild als Laufwerk öffnen" Or t = "Open Image as Drive" Then
            Dim tx_a As String
            If Form2.Fenster.Text = "2" Then tx_a = Form2.Location_b.Text & ListView2.SelectedItems(0).Text Else tx_a = Form2.Location.Text & ListView1.SelectedItems(0).Text
            Form13.initForm(tx_a)
            Form13.ShowDialog()
        End If
        If t = "Abbild auf Medium brennen" Or t = "Burn Image on Disc" Then
            Dim tx_a As String
            If Form2.Fenster.Text = "2" Then tx_a = Form2.Location_b.Text & ListView2.SelectedItems(0).Text Else tx_a = Form2.Location.Text & ListView1.SelectedItems(0).Text
            Shell("isoburn """ & tx_a & """", AppWinStyle.NormalFocus)
        End If
        If t = "Neuen Ordner erstellen" Or t = "Create New Folder" Then
            Dim curl As String
            checkHideMenu()
            If Form2.Fenster.Text = "2" Then curl = Form2.Location_b.Text Else curl = Form2.Location.Text
            ' Only the first two characters, such as "D:", are passed. checkIfOptical reports
            ' through Form2.isOptical, which is read on the next line.
            checkIfOptical(Strings.Left(curl, 2))
            If Form2.isOptical.Text = "1" Then
                Me.Cursor = Cursors.Arrow
                If Form2.lang.Text = "1" Then MsgBox("This drive Is read-only.", MsgBoxStyle.Critical, "New Folder") Else MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Critical, "Neuer Ordner")
                Exit Sub
            Else
                ' Closing first makes Form40 open fresh, and initForm runs before the modal
                ' dialog.
                Form40.Close()
                Form40.initForm()
                Form40.ShowDialog()
            End If
        End If
        If t = "Nach Dateien suchen" Or t = "Search for Files" Then NormaleSuche()
        If t = "Fotoverwaltung" Or t = "Show Photos" Then
            ' A disabled menu item is the only trial check here. It stops the action before any
            ' program is launched.
            If FotoverwaltungToolStripMenuItem.Enabled = False Then
                If Form2.lang.Text = "1" Then MsgBox("The trial period has expired. We would be pleased to welcome you as a user of the full version!", MsgBoxStyle.Critical, "Operation Center") Else MsgBox("Die Testphase ist abgelaufen. Wir würden uns freuen, Sie als Nutzer der Vollversion begrüßen zu dürfen!", MsgBoxStyle.Critical, "Operation Center")
                Exit Sub
            Else
                Me.Cursor = Cursors.WaitCursor
                ' A viewer path set by the user wins, but only if that file still exists.
                ' Otherwise control falls through to the bundled viewer.
                If GetSetting("Operation Center x64 Platform", "Settings", "Individual_Fotoverwaltung", "") <> "" Then
                    If My.Computer.FileSystem.FileExists(GetSetting("Operation Center x64 Platform", "Settings", "Individual_Fotoverwaltung", "")) Then
                        Shell(GetSetting("Operation Center x64 Platform", "Settings", "Individual_Fotoverwaltung", ""), AppWinStyle.NormalFocus)
                        Me.Cursor = Cursors.Arrow
                        Exit Sub
                    End If
                End If
                If Form2.Fenster.Text = "2" Then
                    ' The current folder is passed unquoted, so a folder with spaces arrives as
                    ' several arguments.
                    Shell(My.Application.Info.DirectoryPath & "\LorriBex.exe " & Form2.Location_b.Text, AppWinStyle.NormalFocus)
                Else
                    Shell(My.Application.Info.DirectoryPath & "\LorriBex.exe " & Form2.Location.Text, AppWinStyle.NormalFocus)
                End If
                Me.Cursor = Cursors.Arrow
            End If
        End If
        If t = "Dia-Schau" Or t = "Slide Show" Then Diaschau()
        If t = "IP-Adresse und Standort ermitteln" Or t = "Determine IP Address and Location" Then
            ' A stored value of 9 means internet access is switched off, as the message says. Any
            ' other value opens the location page in the default handler.
            If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
                If Form2.lang.Text = "1" Then MsgBox("The software´s internal access to the Internet Is disabled at the moment. You can re-enable it under ""Extras - Options - Internet Access"".", MsgBoxStyle.Information, "Determine IP Address and Location") Else MsgBox("Der programminterne Internet-Zugriff ist zurzeit deaktiviert. Unter ""Extras - Optionen - Internet-Zugriff"" können Sie ihn wieder aktivieren.", MsgBoxStyle.Information, "IP-Adresse und Standort ermitteln")
                Exit Sub
            Else
                Me.Cursor = Cursors.WaitCursor
                If Form2.lang.Text = "1" Then Shell("explorer.exe ""https://www.ip-location.example/app/location/?lang=en""", AppWinStyle.NormalFocus) Else Shell("explorer.exe ""https://www.ip-location.example/app/location/""", AppWinStyle.NormalFocus)
                Me.Cursor = Cursors.Arrow
            End If
        End If
        If t = "Speicherbedarf berechnen" Or t = "Calculate Occupied Space" Then speicherbedarfErmitteln()
        If t = "EXIF-Daten zeigen" Or t = "Show EXIF Data" Then showEXIF()
        If t = "As Desktop Wallpaper" Or t = "Als Desktophintergrund" Then
            Me.Cursor = Cursors.WaitCursor
            Dim f As String, n As Integer
            If Form2.Fenster.Text = "2" Then f = Form2.Location_b.Text & ListView2.SelectedItems(0).Text Else f = Form2.Location.Text & ListView1.SelectedItems(0).Text
            ' n holds the orientation code, and 0 means no rotation. Only the listed JPEG, PNG and
            ' TIFF extensions are checked. Other formats keep 0.
            n = 0
            If LCase(Strings.Right(f, 4)) = ".jpg" Or LCase(Strings.Right(f, 4)) = ".jpe" Or LCase(Strings.Right(f, 5)) = ".jpeg" Or LCase(Strings.Right(f, 5)) = ".jfif" Or LCase(Strings.Right(f, 4)) = ".png" Or LCase(Strings.Right(f, 4)) = ".tif" Or LCase(Strings.Right(f, 5)) = ".tiff" Then
                ' The old result is deleted first so the wait loop cannot read a value left from
                ' an earlier run.
                DeleteSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res")
                SaveSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_of", f)
                Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /chkorientation", AppWinStyle.Hide)
                ' Milliseconds are counted from a fixed base only to get a number that grows. The
                ' loop compares two such readings.
                Dim startingTime As Double = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
                ' 99999 is the "not yet written" default. The loop spins without sleeping until
                ' the helper stores a result or 5000 ms pass.
                Do Until GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 99999) <> 99999
                    If startingTime + 5000.0# < (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then Exit Do
                Loop
                ' After a timeout the setting is still missing, so n becomes 0 and the image is
                ' used unrotated.
                n = GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 0)
            End If
            ' The file is decoded from a stream and copied into a new Bitmap, so the source file
            ' is not kept locked after the stream closes.
            Dim _a As New FileStream(f, FileMode.Open, FileAccess.Read)
            Form2.TempField.Image = Nothing
            Form2.TempField.Image = New Bitmap(Bitmap.FromStream(_a))
            _a.Close()
            Dim _b As Object, c As Integer
            ' c stays 1 when no rotation branch ran, and then the image is copied unchanged below.
            c = 1
            If n = 3 Then
                ' DrawImage maps the source's upper-left, upper-right and lower-left corners to
                ' these three points. Sending them to (W,H), (0,H) and (W,-1) turns the picture
                ' 180 degrees in a bitmap of the same size.
                Dim affineParmas() As System.Drawing.Point = {New System.Drawing.Point((Form2.TempField.Image.Width), (Form2.TempField.Image.Height)), New System.Drawing.Point((0), (Form2.TempField.Image.Height)), New System.Drawing.Point((Form2.TempField.Image.Width), (-1))}
                Dim bmp As New Bitmap(Form2.TempField.Image.Width, Form2.TempField.Image.Height)
                Using g As Graphics = Graphics.FromImage(bmp)
                    g.DrawImage(Form2.TempField.Image, affineParmas)
                End Using
                _b = New Bitmap(bmp, bmp.Width, bmp.Height)
                c = 0
            End If
            If n = 6 Then
                ' The corners map to (H,0), (H,W) and (0,0), which turns the picture 90 degrees
                ' clockwise. For a 4000x3000 source the target bitmap is 3000x4000.
                Dim affineParmas() As System.Drawing.Point = {New System.Drawing.Point((Form2.TempField.Image.Height), (0)), New System.Drawing.Point((Form2.TempField.Image.Height), (Form2.TempField.Image.Width)), New System.Drawing.Point((0), (0))}
                Dim bmp As New Bitmap(Form2.TempField.Image.Height, Form2.TempField.Image.Width)
                Using g As Graphics = Graphics.FromImage(bmp)
                    g.DrawImage(Form2.TempField.Image, affineParmas)
                End Using
                _b = New Bitmap(bmp, bmp.Width, bmp.Height)
                c = 0
            End If
            If n = 8 Or n = 9 Then
                ' The corners map to (0,W), (0,0) and (H,W), which turns the picture 90 degrees
                ' counterclockwise into an H-by-W bitmap. Codes 8 and 9 share this branch.
                Dim affineParmas() As System.Drawing.Point = {New System.Drawing.Point((0), (Form2.TempField.Image.Width)), New System.Drawing.Point((0), (0)), New System.Drawing.Point((Form2.TempField.Image.Height), (Form2.TempField.Image.Width))}
                Dim bmp As New Bitmap(Form2.TempField.Image.Height, Form2.TempField.Image.Width)
                Using g As Graphics = Graphics.FromImage(bmp)
                    g.DrawImage(Form2.TempField.Image, affineParmas)
                End Using
                _b = New Bitmap(bmp, bmp.Width, bmp.Height)
                c = 0
            End If
            If c = 1 Then _b = New Bitmap(Form2.TempField.Image, Form2.TempField.Image.Width, Form2.TempField.Image.Height)
            ' _b is only Nothing when building the bitmap failed above. The preview is reset and
            ' nothing on disk is touched.
            If _b Is Nothing Then
                Form2.TempField.Image = Form2.Clear.Image.Clone()
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End If
            ' Attributes are reset so a read-only leftover can be deleted. If either file is
            ' missing, the error is skipped and the save still runs.
            System.IO.File.SetAttributes(Form2.WorkDir.Text & "Operation Center Wallpaper.jpg", FileAttribute.Normal)
            System.IO.File.SetAttributes(Form2.WorkDir.Text & "Operation Center Wallpaper.png", FileAttribute.Normal)
            My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "Operation Center Wallpaper.jpg")
            My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "Operation Center Wallpaper.png")
            ' The new wallpaper is always written as PNG. Removing the old JPG as well leaves one
            ' wallpaper file for the helper started next.
            _b.Save(Form2.WorkDir.Text & "Operation Center Wallpaper.png", Imaging.ImageFormat.Png)
            Form2.TempField.Image = Form2.Clear.Image.Clone()
            Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /wallpaper", AppWinStyle.NormalFocus)
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    Public Sub showEXIF()
        On Error Resume Next
        ' The image is loaded into a Form2 picture box only to read its property items. It is
        ' disposed after the list is built.
        If Form2.Fenster.Text = "2" Then Form2.EXIF_Field.Image = Image.FromFile(Form2.Location_b.Text & ListView2.SelectedItems(0).Text) Else Form2.EXIF_Field.Image = Image.FromFile(Form2.Location.Text & ListView1.SelectedItems(0).Text)
        Form62.ListBox1.Items.Clear()
        ' Slots 1 to 7 hold the labels, and slots 0 and 8 to 10 stay unused. A label whose tag is
        ' absent is still listed with no value.
        Dim enc As Encoding = System.Text.ASCIIEncoding.Default, txt(10) As String
        If Form2.lang.Text = "1" Then
            txt(1) = "Camera manufacturer "
            txt(2) = "Camera model "
            txt(3) = "Software version "
            txt(4) = "Date "
            txt(5) = "Objective manufacturer "
            txt(6) = "Objective model "
            txt(7) = "Flash "
        Else
            txt(1) = "Kamerahersteller "
            txt(2) = "Kameramodell "
            txt(3) = "Softwareversion "
            txt(4) = "Aufnahmedatum "
            txt(5) = "Objektivhersteller "
            txt(6) = "Objektivmodell "
            txt(7) = "Blitz "
        End If
        Dim d As String
        For Each prop As Drawing.Imaging.PropertyItem In Form2.EXIF_Field.Image.PropertyItems
            ' Tags are matched by hex text. They are EXIF Make (10F), Model (110), Software (131),
            ' DateTimeOriginal (9003), LensMake (A433), LensModel (A434) and Flash (9209).
            d = prop.Id.ToString("X")
            ' Len - 1 drops the trailing null that ends EXIF ASCII strings. A zero-length value
            ' makes GetString fail, and that line is skipped.
            If d = "10F" Then txt(1) = txt(1) & enc.GetString(prop.Value, 0, prop.Len - 1)
            If d = "110" Then txt(2) = txt(2) & enc.GetString(prop.Value, 0, prop.Len - 1)
            If d = "131" Then txt(3) = txt(3) & enc.GetString(prop.Value, 0, prop.Len - 1)
            If d = "A433" Then txt(5) = txt(5) & enc.GetString(prop.Value, 0, prop.Len - 1)
            If d = "A434" Then txt(6) = txt(6) & enc.GetString(prop.Value, 0, prop.Len - 1)
            If d = "9003" Then txt(4) = txt(4) & enc.GetString(prop.Value, 0, prop.Len - 1)
            If d = "9209" Then
                ' Only the first byte of the Flash value is checked, against a fixed list of odd
                ' codes. A listed code reads as flash on, and any other code, including odd ones
                ' not in the list, reads as not used.
                If Hex(Asc(enc.GetString(prop.Value, 0, 1))) = "1" Or Hex(Asc(enc.GetString(prop.Value, 0, 1))) = "5" Or Hex(Asc(enc.GetString(prop.Value, 0, 1))) = "7" Or Hex(Asc(enc.GetString(prop.Value, 0, 1))) = "9" Or Hex(Asc(enc.GetString(prop.Value, 0, 1))) = "D" Or Hex(Asc(enc.GetString(prop.Value, 0, 1))) = "F" Or Hex(Asc(enc.GetString(prop.Value, 0, 1))) = "19" Or Hex(Asc(enc.GetString(prop.Value, 0, 1))) = "1D" Or Hex(Asc(enc.GetString(prop.Value, 0, 1))) = "1F" Or Hex(Asc(enc.GetString(prop.Value, 0, 1))) = "41" Or Hex(Asc(enc.GetString(prop.Value, 0, 1))) = "45" Or Hex(Asc(enc.GetString(prop.Value, 0, 1))) = "47" Or Hex(Asc(enc.GetString(prop.Value, 0, 1))) = "49" Or Hex(Asc(enc.GetString(prop.Value, 0, 1))) = "4D" Or Hex(Asc(enc.GetString(prop.Value, 0, 1))) = "4F" Or Hex(Asc(enc.GetString(prop.Value, 0, 1))) = "59" Or Hex(Asc(enc.GetString(prop.Value, 0, 1))) = "5D" Or Hex(Asc(enc.GetString(prop.Value, 0, 1))) = "5F" Then If Form2.lang.Text = "1" Then txt(7) = txt(7) & "online" Else txt(7) = txt(7) & "eingeschaltet" Else If Form2.lang.Text = "1" Then txt(7) = txt(7) & "Not used" Else txt(7) = txt(7) & "nicht verwendet"
            End If
        Next
        For i = 1 To 7
            Form62.ListBox1.Items.Add(txt(i))
        Next i

        ' Disposing before the modal dialog opens releases the file that Image.FromFile kept open.
        Form2.EXIF_Field.Image.Dispose()
        ' initForm runs before ShowDialog, and the list box is already filled at that point.
        Form62.initForm()
        Form62.ShowDialog()
    End Sub

End Class
