' Runs a progress dialog that does one of three long jobs, chosen by the exact window title: batch
' conversion of the files listed in Form4.Sammelkorb_work, downloading the checked entries of
' Form2 into numbered files, or a file search through Form8. initForm resets the shared flags that
' the Timer1 handler later reads. The handler does the whole job in one tick and pumps messages
' along the way, so Button1 can set the cancel flag and change the title. setFehler, setFehler2
' and setHeicWebP let other forms raise flags, which are reported in message boxes before Form3 is
' refreshed and the dialog closes.
Imports System.Drawing.Imaging

Public Class Form12
    ''' <summary>
    ''' Cancel flag: Button1 sets it to 1; the import loop and the final reports check it.
    ''' </summary>
    Dim abbruch
    ''' <summary>
    ''' Set to 1 through setFehler or setFehler2; reported as an error only on the second import
    ''' path.
    ''' </summary>
    Dim fehlerImp = 0
    ''' <summary>
    ''' Becomes 1 once a HEIC or WebP file was imported, so a format note is shown at the end.
    ''' </summary>
    Dim heicWebP = 0
    ''' <summary>
    ''' Becomes 1 once an SVG file was downloaded; only the download import reports it.
    ''' </summary>
    Dim svgImp = 0
    ''' <summary>
    ''' Counts downloads started in this run and feeds the "n/total" progress shown in the title.
    ''' </summary>
    Dim impCnt As Integer
    ''' <summary>
    ''' Set to 1 after this dialog minimized Form3, so a later resize or move knows to restore it.
    ''' </summary>
    Dim wasMinimized
    ''' <summary>
    ''' Form3's window state captured in initForm: 2 means maximized, 0 means anything else.
    ''' </summary>
    Dim oldWS

    ''' <summary>
    ''' Resets every flag and counter, so flags left from an earlier run cannot leak into the next
    ''' one. It also records Form3's state for the minimize mirroring, localizes the title when lang
    ''' is "1", and takes Form17's back color when isOn is "1".
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        Me.WindowState = FormWindowState.Normal
        abbruch = 0
        fehlerImp = 0
        heicWebP = 0
        svgImp = 0
        impCnt = 0
        wasMinimized = 0
        If (Form3.WindowState = FormWindowState.Maximized) Then
            oldWS = 2
        Else
            oldWS = 0
        End If

        If Form4.lang.Text = "1" Then
            Me.Text = "Search Photos"
            Button1.Text = "Cancel"
        End If

        If Form17.isOn.Text = "1" Then
            Me.BackColor = Form17.BackColor
        End If

    End Sub

    ''' <summary>
    ''' Marks an error so that the second import path shows "An error occurred" at the end.
    ''' </summary>
    Public Sub setFehler()
        fehlerImp = 1
    End Sub

    ''' <summary>
    ''' Like setFehler, and it also asks Form8 to stop its search by setting CancelSearch to "1".
    ''' </summary>
    Public Sub setFehler2()
        fehlerImp = 1
        Form8.CancelSearch.Text = "1"
    End Sub

    ''' <summary>
    ''' Turns itself off first so the long job runs only once. With On Error Resume Next, a failing
    ''' statement is skipped and the job goes on. Only the batch save steps check Err, and they
    ''' record the failure in CopyFailed.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick

        On Error Resume Next

        Timer1.Enabled = False

        Dim CopyFailed As Integer = 0
        Dim Quelldatei As String
        Dim ziel As String

        ' Batch conversion starts when the title matches exactly. After a cancel, Button1 has
        ' added a trailing space, which this test excludes.
        If Me.Text = "Stapelumwandlung" Or Me.Text = "Batch Conversion" Then
            '
            ' Stapelumwandlung
            '
            For ii_st = 0 To Form4.Sammelkorb_work.Items.Count - 1
                ' Label text and Refresh give visible progress, because this loop runs on the UI
                ' thread.
                If Form4.lang.Text = "1" Then
                    Label1.Text = "Processing " + Form4.Sammelkorb_work.Items(ii_st).ToString + "..."
                Else
                    Label1.Text = "Verarbeite " + Form4.Sammelkorb_work.Items(ii_st).ToString + "..."
                End If
                Me.Refresh()

                Dim orientierung As Integer = 0
                ' The orientation check runs only for JPEG, PNG and TIFF extensions; other files
                ' keep orientierung = 0 and are not rotated.
                If LCase(Strings.Right(Form4.Sammelkorb_work.Items(ii_st).ToString, 4)) = ".jpg" _
                Or LCase(Strings.Right(Form4.Sammelkorb_work.Items(ii_st).ToString, 4)) = ".jpe" _
                Or LCase(Strings.Right(Form4.Sammelkorb_work.Items(ii_st).ToString, 5)) = ".jpeg" _
                Or LCase(Strings.Right(Form4.Sammelkorb_work.Items(ii_st).ToString, 5)) = ".jfif" _
                Or LCase(Strings.Right(Form4.Sammelkorb_work.Items(ii_st).ToString, 4)) = ".png" _
                Or LCase(Strings.Right(Form4.Sammelkorb_work.Items(ii_st).ToString, 4)) = ".tif" _
                Or LCase(Strings.Right(Form4.Sammelkorb_work.Items(ii_st).ToString, 5)) = ".tiff" Then
                    ' Talks to a hidden helper executable through registry values. It clears the
                    ' old result, stores the path to check, starts the helper without waiting,
                    ' then polls until the result is no longer the 99999 sentinel or 5000 ms have
                    ' passed. If the helper times out, the final read defaults to 0, meaning no
                    ' rotation.
                    DeleteSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res")
                    SaveSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_of", Form4.Sammelkorb_work.Items(ii_st).ToString)
                    Shell(My.Application.Info.DirectoryPath + "\OC-all-CPUs-Ext.exe /chkorientation", AppWinStyle.Hide, False)
                    Dim dtm_S As Double = DateTime.UtcNow.Subtract(New DateTime(2016, 1, 1)).TotalMilliseconds
                    Do While GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 99999) = 99999
                        If dtm_S + 5000 < DateTime.UtcNow.Subtract(New DateTime(2016, 1, 1)).TotalMilliseconds Then Exit Do
                    Loop
                    orientierung = GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 0)
                End If

                ' Read through a stream: under Mono GDI+ opens a path by itself, past MONO_IOMAP.
                Form4.tempField.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Form4.Sammelkorb_work.Items(ii_st).ToString)))

                ' Korrektur der Fotoausrichtung für Smartphone-Fotos etc.
                If orientierung = 3 Then
                    ' DrawImage with three points maps the source's upper-left, upper-right and
                    ' lower-left corners. Sending them to (W,H), (0,H) and (W,0) turns the image
                    ' by 180°, so the canvas keeps its W×H size.
                    Dim p As Point() = New Point() {New Point(Form4.tempField.Image.Width, Form4.tempField.Image.Height), New Point(0, Form4.tempField.Image.Height), New Point(Form4.tempField.Image.Width, 0)}
                    Dim newImage180 As Bitmap = New Bitmap(Form4.tempField.Image.Width, Form4.tempField.Image.Height)

                    Using g As Graphics = Graphics.FromImage(newImage180)
                        g.DrawImage(Form4.tempField.Image, p)
                    End Using

                    Form4.tempField.Image = newImage180
                End If

                If orientierung = 6 Then
                    ' The canvas is H×W. The top edge goes to the right side, running down from
                    ' (H,0) to (H,W), and the lower-left corner goes to (0,0). This turns the
                    ' image 90° clockwise.
                    Dim p As Point() = New Point() {New Point(Form4.tempField.Image.Height, 0), New Point(Form4.tempField.Image.Height, Form4.tempField.Image.Width), New Point(0, 0)}
                    Dim newImage90OV As Bitmap = New Bitmap(Form4.tempField.Image.Height, Form4.tempField.Image.Width)

                    Using g As Graphics = Graphics.FromImage(newImage90OV)
                        g.DrawImage(Form4.tempField.Image, p)
                    End Using

                    Form4.tempField.Image = newImage90OV
                End If

                If orientierung = 8 Or orientierung = 9 Then
                    ' The canvas is H×W. The top edge goes to the left side, running up from (0,W)
                    ' to (0,0), and the lower-left corner goes to (H,W). This turns the image 90°
                    ' counterclockwise.
                    Dim p As Point() = New Point() {New Point(0, Form4.tempField.Image.Width), New Point(0, 0), New Point(Form4.tempField.Image.Height, Form4.tempField.Image.Width)}
                    Dim newImage90UV As Bitmap = New Bitmap(Form4.tempField.Image.Height, Form4.tempField.Image.Width)

                    Using g As Graphics = Graphics.FromImage(newImage90UV)
                        g.DrawImage(Form4.tempField.Image, p)
                    End Using

                    Form4.tempField.Image = newImage90UV
                End If

                '
                ' ohne Änderungen
                '
                Dim newImageF As Bitmap
                ' Stapelumwandung_Option selects the size: 0 keeps the size, 1 scales by a
                ' percentage, 2 fits the image inside a box from Form14.
                If GetSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Option", 0) = 0 Then
                    newImageF = New Bitmap(Form4.tempField.Image)
                End If

                '
                ' Prozentual
                '
                Dim neuBreite = 0
                Dim neuHoehe = 0
                ' Starts from the original size, so a percent value not listed here leaves the
                ' image unchanged. Fix drops the fraction: a 4000×3000 image at "75 %" becomes
                ' 3000×2250.
                If GetSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Option", 0) = 1 Then
                    neuBreite = Form4.tempField.Image.Width
                    neuHoehe = Form4.tempField.Image.Height

                    If GetSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Prozent", "") = "25 %" Then
                        neuBreite = Fix(Form4.tempField.Image.Width * 0.25)
                        neuHoehe = Fix(Form4.tempField.Image.Height * 0.25)
                    End If

                    If GetSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Prozent", "") = "50 %" Then
                        neuBreite = Fix(Form4.tempField.Image.Width * 0.5)
                        neuHoehe = Fix(Form4.tempField.Image.Height * 0.5)
                    End If

                    If GetSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Prozent", "") = "75 %" Then
                        neuBreite = Fix(Form4.tempField.Image.Width * 0.75)
                        neuHoehe = Fix(Form4.tempField.Image.Height * 0.75)
                    End If

                    If GetSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Prozent", "") = "125 %" Then
                        neuBreite = Fix(Form4.tempField.Image.Width * 1.25)
                        neuHoehe = Fix(Form4.tempField.Image.Height * 1.25)
                    End If

                    If GetSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Prozent", "") = "150 %" Then
                        neuBreite = Fix(Form4.tempField.Image.Width * 1.5)
                        neuHoehe = Fix(Form4.tempField.Image.Height * 1.5)
                    End If

                    If GetSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Prozent", "") = "175 %" Then
                        neuBreite = Fix(Form4.tempField.Image.Width * 1.75)
                        neuHoehe = Fix(Form4.tempField.Image.Height * 1.75)
                    End If

                    If GetSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Prozent", "") = "200 %" Then
                        neuBreite = Fix(Form4.tempField.Image.Width * 2)
                        neuHoehe = Fix(Form4.tempField.Image.Height * 2)
                    End If

                    newImageF = New Bitmap(Form4.tempField.Image, neuBreite, neuHoehe)
                End If

                '
                ' Proportional vergrößern/verkleinern
                '
                If GetSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Option", 0) = 2 Then
                    ' Fits the image into the box given by Form14.TextBox2/3 and keeps its aspect
                    ' ratio, so images already inside the box keep their size. Example: 4000×3000
                    ' into 800×800 gives f = 5 and 800×600; the height test then does not apply.
                    neuBreite = Form14.TextBox2.Text
                    neuHoehe = Form14.TextBox3.Text

                    Dim a = neuBreite
                    Dim b = neuHoehe

                    Dim f As Double = 1
                    a = Form4.tempField.Image.Width
                    b = Form4.tempField.Image.Height
                    ' The width is reduced first. The height test then works on the already scaled
                    ' height, so both limits hold at the end.
                    If a > neuBreite Then
                        f = a / neuBreite
                        b = b / f
                        a = a / f
                    End If
                    If b > neuHoehe Then
                        f = b / neuHoehe
                        a = a / f
                        b = b / f
                    End If

                    newImageF = New Bitmap(Form4.tempField.Image, a, b)
                End If

                '
                ' Varianten:
                '
                Dim pfadKurz As String
                ' Dir returns only the file name. The loop below cuts off the text after the last
                ' dot, so "IMG_1.jpg" becomes "IMG_1" and the output becomes target folder +
                ' "IMG_1_conv.<ext>".
                pfadKurz = Dir(Form4.Sammelkorb_work.Items(ii_st).ToString, FileAttribute.Hidden Or FileAttribute.ReadOnly Or FileAttribute.System)
                For a = Len(pfadKurz) To 1 Step -1
                    If Strings.Right(Strings.Left(pfadKurz, a), 1) = "." Then
                        pfadKurz = Strings.Left(pfadKurz, a - 1)
                        Exit For
                    End If
                Next

                '
                ' Bitmap
                '
                If Form14.ComboBox1.Text = "Bitmap (*.bmp)" Then
                    ' Err is cleared before each save, so Err.Number afterwards reflects only the
                    ' create/save step. A failure sets CopyFailed but does not stop the loop.
                    Err.Clear()
                    ' Saved through a stream: under Mono GDI+ opens a path by itself, past MONO_IOMAP.
                    Using cfs As IO.FileStream = IO.File.Create(Form14.TextBox1.Text + pfadKurz + "_conv.bmp")
                        newImageF.Save(cfs, Imaging.ImageFormat.Bmp)
                    End Using
                    If Err.Number > 0 Then
                        CopyFailed = 1
                    End If
                End If

                '
                ' JPEG
                '
                If Form14.ComboBox1.Text = "JPEG (*.jpg)" Then
                    Err.Clear()
                    Dim jpgEncoder As System.Drawing.Imaging.ImageCodecInfo
                    jpgEncoder = Form3.JPEGenc(System.Drawing.Imaging.ImageFormat.Jpeg)
                    Dim myEncoder As System.Drawing.Imaging.Encoder
                    myEncoder = System.Drawing.Imaging.Encoder.Quality
                    Dim myEncoderParameters As New EncoderParameters(1)
                    ' Only 100, 95, 85, 80, 75 and 70 are mapped; every other stored value,
                    ' including the default, encodes at quality 90.
                    Dim jpqStr As String = GetSetting("Operation Center x64 Platform", "Settings", "JPEG_Quality", 90)
                    Dim myEncoderParameter As New EncoderParameter(myEncoder, 90)
                    If jpqStr = 100 Then
                        myEncoderParameter = New EncoderParameter(myEncoder, 100)
                    End If
                    If jpqStr = 95 Then
                        myEncoderParameter = New EncoderParameter(myEncoder, 95)
                    End If
                    If jpqStr = 85 Then
                        myEncoderParameter = New EncoderParameter(myEncoder, 85)
                    End If
                    If jpqStr = 80 Then
                        myEncoderParameter = New EncoderParameter(myEncoder, 80)
                    End If
                    If jpqStr = 75 Then
                        myEncoderParameter = New EncoderParameter(myEncoder, 75)
                    End If
                    If jpqStr = 70 Then
                        myEncoderParameter = New EncoderParameter(myEncoder, 70)
                    End If
                    myEncoderParameters.Param(0) = myEncoderParameter
                    Using cfs As IO.FileStream = IO.File.Create(Form14.TextBox1.Text + pfadKurz + "_conv.jpg")
                        newImageF.Save(cfs, jpgEncoder, myEncoderParameters)
                    End Using
                    If Err.Number > 0 Then
                        CopyFailed = 1
                    End If
                End If

                '
                ' PNG
                '
                If Form14.ComboBox1.Text = "PNG (*.png)" Then
                    Err.Clear()
                    Using cfs As IO.FileStream = IO.File.Create(Form14.TextBox1.Text + pfadKurz + "_conv.png")
                        newImageF.Save(cfs, Imaging.ImageFormat.Png)
                    End Using
                    If Err.Number > 0 Then
                        CopyFailed = 1
                    End If
                End If

                '
                ' ThumbnailInfos entfernen
                '
                Dim FilestrX As String
                ' Builds the cache name of the output file: its full path with "\" and ":" turned
                ' into "-". Any cached thumbnail and its ".info" file are deleted, so they are
                ' made again from the new image.
                FilestrX = Form14.TextBox1.Text + pfadKurz + "_conv.png"

                If Form14.ComboBox1.Text = "Bitmap (*.bmp)" Then
                    FilestrX = Form14.TextBox1.Text + pfadKurz + "_conv.bmp"
                End If
                If Form14.ComboBox1.Text = "JPEG (*.jpg)" Then
                    FilestrX = Form14.TextBox1.Text + pfadKurz + "_conv.jpg"
                End If

                FilestrX = Replace(FilestrX, "\", "-")
                FilestrX = Replace(FilestrX, ":", "-")

                If System.IO.File.Exists((Form4.Thumbnails.Text + FilestrX)) Then
                    My.Computer.FileSystem.DeleteFile(Form4.Thumbnails.Text + FilestrX)
                End If

                If System.IO.File.Exists((Form4.Thumbnails.Text + FilestrX + ".info")) Then
                    My.Computer.FileSystem.DeleteFile(Form4.Thumbnails.Text + FilestrX + ".info")
                End If

                ' Pumps messages, so a click on Button1 can change the title before the check
                ' below.
                My.Application.DoEvents()

                '
                ' Ist der Zielordner gleich
                '
                Quelldatei = LCase(Form4.Location.Text)
                ' Both folders are lower-cased and lose a trailing backslash, so "C:\Pics\" and
                ' "c:\pics" compare equal. If they match, the view is reloaded later, because it
                ' then shows the new files.
                ziel = LCase(Form14.TextBox1.Text)
                If Strings.Right(Quelldatei, 1) = "\" Then Quelldatei = Strings.Left(Quelldatei, Len(Quelldatei) - 1)
                If Strings.Right(ziel, 1) = "\" Then ziel = Strings.Left(ziel, Len(ziel) - 1)

                ' A cancel click has added a trailing space to the title. The loop is then left by
                ' jumping to the shared end section, which reports and reloads instead of running
                ' the normal batch ending.
                If Me.Text = "Stapelumwandlung " Or Me.Text = "Batch Conversion " Then GoTo 10

            Next

            ' The normal batch ending: report any failed save, return focus to Form3, and reload
            ' it only when the output went into the folder being shown.
            If CopyFailed = 1 Then
                If Form4.lang.Text = "1" Then MsgBox("An error occurred.", vbCritical + vbOKOnly, Me.Text) Else MsgBox("Es trat ein Fehler auf.", vbCritical + vbOKOnly, Me.Text)
            End If

            Me.Hide()
            Form3.Activate()

            If Quelldatei = ziel Then
                Form3.setWaitAfterRefreshNow()
                Form3.EinlesenLokal()
            End If

            Me.Close()
            Exit Sub

        End If

        ' This download import needs the trailing space in the title; titles without the space
        ' fall through to the search path further down.
        If Me.Text = "Fotos importieren " Or Me.Text = "Import Photos " Then
            '
            ' Import
            '
            Dim numIMP As Integer = 0
            ' Finds the highest five-digit number already in use after the name prefix. Each
            ' download first adds 1, so if "…00007.jpg" exists the next file becomes "…00008".
            ' This scan tests all 100,000 numbers, whatever exists.
            Dim fnIMP = Dir(Form2.TextBox2.Text + Form2.TextBox3.Text + "*.*", FileAttribute.Hidden Or FileAttribute.ReadOnly Or FileAttribute.System)
            If Len(fnIMP) > 0 Then
                For cnt = 0 To 99999 Step 1
                    Dim fnIMP2 = ""
                    fnIMP2 = Dir(Form2.TextBox2.Text + Form2.TextBox3.Text + Format(cnt, "00000") + "*.*", FileAttribute.Hidden Or FileAttribute.ReadOnly Or FileAttribute.System)
                    If Len(fnIMP2) > 0 Then numIMP = cnt
                Next
            End If

            For ii_st = 0 To Form2.CheckedListBox1.CheckedItems.Count - 1

                Dim endung As String = ""
                ' The extension is the text after the last dot of the URL. It is then cut at the
                ' first character not allowed in a file name, or at "-", so "a.jpg?w=2" becomes
                ' "jpg".
                For cnt = Len(Form2.CheckedListBox1.CheckedItems(ii_st).ToString) To 1 Step -1
                    If Strings.Right(Strings.Left(Form2.CheckedListBox1.CheckedItems(ii_st).ToString, cnt), 1) = "." Then
                        endung = Strings.Right(Form2.CheckedListBox1.CheckedItems(ii_st).ToString, Len(Form2.CheckedListBox1.CheckedItems(ii_st).ToString) - cnt)
                        Exit For
                    End If
                Next
                For cnt = 1 To Len(endung)
                    If Strings.Right(Strings.Left(endung, cnt), 1) = "/" Or
                        Strings.Right(Strings.Left(endung, cnt), 1) = "\" Or
                        Strings.Right(Strings.Left(endung, cnt), 1) = ":" Or
                        Strings.Right(Strings.Left(endung, cnt), 1) = "?" Or
                        Strings.Right(Strings.Left(endung, cnt), 1) = "*" Or
                        Strings.Right(Strings.Left(endung, cnt), 1) = Chr(34) Or
                        Strings.Right(Strings.Left(endung, cnt), 1) = "<" Or
                        Strings.Right(Strings.Left(endung, cnt), 1) = ">" Or
                        Strings.Right(Strings.Left(endung, cnt), 1) = "|" Or
                        Strings.Right(Strings.Left(endung, cnt), 1) = "-" Then
                        endung = Strings.Left(endung, cnt - 1)
                        Exit For
                    End If
                Next
                ' From here on the title holds a progress count. It no longer equals the import
                ' title, but this block ends with Exit Sub, so that does not matter.
                impCnt = impCnt + 1
                If Form4.lang.Text = "1" Then
                    Label1.Text = "Importing " + Form2.TextBox2.Text + Form2.TextBox3.Text + Format(numIMP, "00000") + "." + endung + "..."
                    If impCnt > 0 Then Me.Text = "Import Photos – " + impCnt.ToString("n0") + "/" + Form2.CheckedListBox1.CheckedItems.Count.ToString("n0") + " imported"
                Else
                    Label1.Text = "Importiere " + Form2.TextBox2.Text + Form2.TextBox3.Text + Format(numIMP, "00000") + "." + endung + "..."
                    If impCnt > 0 Then Me.Text = "Fotos importieren – " + impCnt.ToString("n0") + "/" + Form2.CheckedListBox1.CheckedItems.Count.ToString("n0") + " importiert"
                End If
                Me.Refresh()

                numIMP = numIMP + 1

                ' The download timeout in milliseconds depends on Longer_Timeout: 0 gives 7000, 1
                ' gives 12000, 2 gives 20000. The call overwrites an existing file of the same
                ' name.
                Dim timeoutIMP As Integer = 7000
                If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 1 Then
                    timeoutIMP = 12000
                End If
                If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 2 Then
                    timeoutIMP = 20000
                End If
                My.Computer.Network.DownloadFile(Form2.CheckedListBox1.CheckedItems(ii_st).ToString, Form2.TextBox2.Text + Form2.TextBox3.Text + Format(numIMP, "00000") + "." + endung, "", "", False, timeoutIMP, True)

                If LCase(endung) = "heic" Or LCase(endung) = "webp" Then heicWebP = 1
                If LCase(endung) = "svg" Then svgImp = 1

                ' Same cache name rule as the batch conversion, so a stale thumbnail for a reused
                ' number is removed.
                Dim imp_Dateiname = Form2.TextBox2.Text + Form2.TextBox3.Text + Format(numIMP, "00000") + "." + endung
                imp_Dateiname = Replace(imp_Dateiname, "\", "-")
                imp_Dateiname = Replace(imp_Dateiname, ":", "-")
                If System.IO.File.Exists((Form4.Thumbnails.Text + imp_Dateiname)) Then
                    My.Computer.FileSystem.DeleteFile(Form4.Thumbnails.Text + imp_Dateiname)
                End If
                If System.IO.File.Exists((Form4.Thumbnails.Text + imp_Dateiname + ".info")) Then
                    My.Computer.FileSystem.DeleteFile(Form4.Thumbnails.Text + imp_Dateiname + ".info")
                End If

                Application.DoEvents()

                ' Cancel is checked after each file, so the download in progress finishes first.
                If abbruch = 1 Then
                    Exit For
                End If

            Next

            If abbruch = 1 Then
                If Form4.lang.Text = "1" Then MsgBox("Cancelled by user.", vbCritical + vbOKOnly, Me.Text) Else MsgBox("Abbruch durch Nutzer.", vbCritical + vbOKOnly, Me.Text)
            End If

            If heicWebP = 1 Then
                If Form4.lang.Text = "1" Then MsgBox("Photos in HEIC and/or WebP format were also imported. Show Photos cannot display this image format.", vbInformation + vbOKOnly, "Note") Else MsgBox("Es wurden auch Fotos in den Formaten HEIC und/oder WebP importiert. Die Fotoverwaltung kann dieses Bildformat nicht darstellen.", vbInformation + vbOKOnly, "Hinweis")
            End If

            If svgImp = 1 Then
                If Form4.lang.Text = "1" Then MsgBox("Images in SVG format were also imported. Show Photos cannot display this image format.", vbInformation + vbOKOnly, "Note") Else MsgBox("Es wurden auch Grafiken im Format SVG importiert. Die Fotoverwaltung kann dieses Bildformat nicht darstellen.", vbInformation + vbOKOnly, "Hinweis")
            End If

            ' After an import, Form3 shows the import folder and reloads it.
            Me.Hide()
            Form3.Activate()

            Form4.Location.Text = Form2.TextBox2.Text
            Form3.setWaitAfterRefreshNow()
            Form3.EinlesenLokal()

            Me.Close()
            Exit Sub

        End If

        ' The search and import titles keep the search spec the user chose; every other title
        ' limits the search to image extensions.
        If Me.Text = "Fotos suchen" Or
            Me.Text = "Search Photos" Or
            Strings.Left(Me.Text, 17) = "Fotos importieren" Or
            Strings.Left(Me.Text, 13) = "Import Photos" Then
        Else
            '
            ' andere Suchvarianten: nur Bildformate
            '
            Form8.txtSearchSpec.Text = "*.bmp;*.dib;*.gif;*.jpg;*.jpe;*.jpeg;*.jfif;*.png;*.tif;*.tiff;"
        End If

        ' Runs Form8's search. setFehler2 or Button1 can stop it through CancelSearch.
        Form8.cmdSearch()

        '
        ' import 2
        '
        If Strings.Left(Me.Text, 17) = "Fotos importieren" Or Strings.Left(Me.Text, 13) = "Import Photos" Then

            ' The second import path: titles starting with the import text but not ending in a
            ' space. It reports here and resets abbruch, so the shared end section does not report
            ' the cancel again.
            If abbruch = 1 Then
                If Form4.lang.Text = "1" Then MsgBox("Cancelled by user.", vbCritical + vbOKOnly, Me.Text) Else MsgBox("Abbruch durch Nutzer.", vbCritical + vbOKOnly, Me.Text)
            End If

            If fehlerImp = 1 Then
                If Form4.lang.Text = "1" Then MsgBox("An error occurred.", vbCritical + vbOKOnly, Me.Text) Else MsgBox("Es trat ein Fehler auf.", vbCritical + vbOKOnly, Me.Text)
            End If

            If heicWebP = 1 Then
                If Form4.lang.Text = "1" Then MsgBox("Photos in HEIC and/or WebP format were also imported. Show Photos cannot display this image format.", vbInformation + vbOKOnly, "Note") Else MsgBox("Es wurden auch Fotos in den Formaten HEIC und/oder WebP importiert. Die Fotoverwaltung kann dieses Bildformat nicht darstellen.", vbInformation + vbOKOnly, "Hinweis")
            End If

            abbruch = 0

            ' Form3 is pointed at Form8.TempField's location and reloaded.
            Form4.Location.Text = Form8.TempField.Text
            Form3.setWaitAfterRefreshNow()
            Form3.EinlesenLokal()

        End If

        ' "Suchergebnis" marks the view as a search result and not as a folder.
        If Me.Text = "Fotos suchen" Or Me.Text = "Search Photos" Then Form4.Location.Text = "Suchergebnis"

        If Form4.lang.Text = "1" Then
            Form3.Text = "Search Result – Show Photos"
        Else
            Form3.Text = "Suchergebnis – Fotoverwaltung"
        End If

        ' Adds up the byte sizes of every listed file. Example: a total of 3,145,728 bytes shows
        ' as "3" MB, and 1,572,864 bytes shows as "1.5".
        Dim mul As Long = 0
        For a = 0 To Form4.Dateien.Items.Count - 1
            mul = mul + FileLen(Form4.Dateien.Items(a).ToString)
        Next

        If Form4.Dateien.Items.Count > 0 Then
            Dim ps As String = ""
            If Form4.Dateien.Items.Count = 1 Then
            Else
                ps = "s"
            End If
            If Form4.lang.Text = "1" Then
                ' Str puts a leading space before positive numbers, which supplies the gap after
                ' "contains".
                Form3.Label1.Text = "The search result contains" + Str(Form4.Dateien.Items.Count) + " photo" + ps + ", " + Format(mul / 1024 / 1024, "0.##") + " MB approx."
            Else
                Form3.Label1.Text = "Das Suchergebnis enthält" + Str(Form4.Dateien.Items.Count) + " Foto" + ps + ", " + Format(mul / 1024 / 1024, "0.##") + " MB insgesamt."
            End If
        Else
            If Form4.lang.Text = "1" Then
                Form3.Label1.Text = "The search result contains no photos."
            Else
                Form3.Label1.Text = "Das Suchergebnis enthält keine Fotos."
            End If
        End If

        Form3.updateOriginalStatus()

10:

        ' The shared end section. It is reached after a search or import, or by the jump from a
        ' cancelled batch loop.
        If abbruch = 1 Then
            If Form4.lang.Text = "1" Then MsgBox("Cancelled by user.", vbCritical + vbOKOnly, Me.Text) Else MsgBox("Abbruch durch Nutzer.", vbCritical + vbOKOnly, Me.Text)
        End If

        If CopyFailed = 1 Then
            If Form4.lang.Text = "1" Then MsgBox("An error occurred.", vbCritical + vbOKOnly, Me.Text) Else MsgBox("Es trat ein Fehler auf.", vbCritical + vbOKOnly, Me.Text)
        End If

        ' Scrolls Form3 to the top and turns Timer2 off and on, which restarts its interval.
        Form3.VScrollBar1.Value = 0
        Form3.Timer2.Enabled = False
        Form3.Timer2.Enabled = True

        ' A search result is not a folder, so the folder reload is skipped. For other modes the
        ' Quelldatei/ziel comparison decides, and these values are set only by the batch loop.
        If Me.Text = "Fotos suchen" Or Me.Text = "Search Photos" Then GoTo 20

        If Quelldatei = ziel Then
            Form3.setWaitAfterRefreshNow()
            Form3.EinlesenLokal()
        End If

20:

        Me.Close()

    End Sub

    ''' <summary>
    ''' Lets other code report that a HEIC or WebP file was included, so the format note is shown.
    ''' </summary>
    Public Sub setHeicWebP()
        On Error Resume Next
        heicWebP = 1
    End Sub

    ''' <summary>
    ''' Sets the cancel flag and, per mode, marks the title with a trailing space, which the running
    ''' job reads as the signal to stop. Each of the three If blocks asks Form8 to cancel in its
    ''' Else branch, so for most titles CancelSearch is set more than once.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        abbruch = 1
        If Me.Text = "Präsentation erstellen" Then
            Me.Text = "Präsentation erstellen "
        Else
            Form8.CancelSearch.Text = "1"
        End If

        ' The batch loop sees the space-suffixed title at its next check, after the current file
        ' has been saved.
        If Me.Text = "Stapelumwandlung" Or Me.Text = "Batch Conversion" Then
            If Me.Text = "Stapelumwandlung" Then Me.Text = "Stapelumwandlung "
            If Me.Text = "Batch Conversion" Then Me.Text = "Batch Conversion "
        Else
            Form8.CancelSearch.Text = "1"
        End If

        If Me.Text = "Für E-Mail-Versand optimieren" Then
            Me.Text = "Für E-Mail-Versand optimieren "
        Else
            Form8.CancelSearch.Text = "1"
        End If
    End Sub

    ''' <summary>
    ''' Mirrors this dialog's state onto Form3. Minimizing the dialog minimizes Form3. A later event
    ''' restores Form3 to the state recorded in initForm, maximized when oldWS is 2.
    ''' </summary>
    Private Sub Form12_ResizeEnd(sender As Object, e As EventArgs) Handles MyBase.ResizeEnd
        On Error Resume Next
        If Me.WindowState = FormWindowState.Minimized Then
            Form3.WindowState = FormWindowState.Minimized
            wasMinimized = 1
        ElseIf wasMinimized = 1 Then
            If oldWS = 2 Then
                Form3.WindowState = FormWindowState.Maximized
            Else
                Form3.WindowState = FormWindowState.Normal
            End If
        End If
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Sends Move events through the same handler, so the state check also runs when the window
    ''' moves.
    ''' </summary>
    Private Sub Form12_Move(sender As Object, e As EventArgs) Handles Me.Move
        On Error Resume Next
        Form12_ResizeEnd(Me, e)
    End Sub
End Class
