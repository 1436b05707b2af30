' Searches a directory tree for files that match one or more semicolon-separated patterns, then
' either lists the matches in Form4.Dateien (Action "1") or copies them into a numbered import
' folder (Action "2"). cmdSearch is the entry point: it checks its guards, fixes the start path
' and builds a breadth-first queue of directories in ListBox1. It does this by calling ScanDir on
' each queued entry, and ScanDir appends the subdirectories it finds through AddAndScan. SecondB
' then runs every pattern against every queued directory and applies the size, colour, hidden-file
' and date filters. Afterwards it pads numeric "(n)" tags, can reduce the result to files that
' have identical copies, and signals the end through CancelSearch and Form3.SetCrawlingDone. The
' hidden text boxes Action, CancelSearch, GoOn and ConversionField carry state and serve as string
' scratch space between these steps.
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Security.Cryptography
Imports System.Text
Public Class Form8
    Dim DelCntV
    Dim DirCnt
    ''' <summary>
    ''' Counts consecutive failed copies in import mode. It rises on each target file that is
    ''' missing after a copy, drops back to 0 on any success and is cleared by cmdSearch. At 7 or
    ''' more, SecondB calls Form12.setFehler2.
    ''' </summary>
    Dim failCnt


    ''' <summary>
    ''' Holds the number of the last import target file. cmdSearch seeds it with the highest
    ''' five-digit number already present in the target folder, and SecondB increments it before
    ''' each copy, so new files continue the sequence.
    ''' </summary>
    Dim ImportCnt = 0
    ''' <summary>
    ''' Counts files announced as imported in Form12's label and title. It is separate from
    ''' ImportCnt, which numbers the target files.
    ''' </summary>
    Dim impCnt As Integer

    ''' <summary>
    ''' Queues tempvar in ListBox1 only if it starts, case-insensitively, with dirPath.Text, so
    ''' nothing outside the start directory enters the queue. A trailing backslash is ensured first,
    ''' because SecondB joins queue entries directly with bare file names.
    ''' </summary>
    Sub AddAndScan(tempvar As String)
        On Error Resume Next


        ConversionField.Text = tempvar
        ConversionField.SelectionStart = 0
        ' Selecting the first Len(dirPath.Text) characters of the text box extracts the prefix to
        ' compare. If tempvar is shorter, the selection is clipped and the comparison fails.
        ConversionField.SelectionLength = Len(dirPath.Text)
        If LCase(ConversionField.SelectedText) = LCase(dirPath.Text) Then
            ConversionField.Text = tempvar
            ' The last character is checked for a backslash. For example, "D:\Pics\A" becomes
            ' "D:\Pics\A\" before it is added, while "D:\Pics\A\" is left unchanged.
            ConversionField.SelectionStart = Len(ConversionField.Text) - 1
            ConversionField.SelectionLength = 1
            If ConversionField.SelectedText = "\" Then
            Else
                tempvar = tempvar & "\"
            End If


            ListBox1.Items.Add(tempvar)
        End If
    End Sub

    ''' <summary>
    ''' Lists the immediate subdirectories of p and queues each one that is kept. It does not
    ''' recurse, because cmdSearch walks the growing ListBox1 and calls this method again for every
    ''' new entry. Errors from unreadable directories are passed over by On Error Resume Next.
    ''' </summary>
    Sub ScanDir(p As String)
        On Error Resume Next
        Dim newp As String

        If p = "" Then Exit Sub

        ' Only import mode reports directory progress here. Search mode reports per directory
        ' inside SecondB instead.
        If Action.Text = "2" Then
            If Form4.lang.Text = "1" Then
                Form12.Label1.Text = "Scanning " & p & "..."
            Else
                Form12.Label1.Text = "Durchsuche " & p & "..."
            End If

        End If

        ' Ensures that p ends in a backslash, so that p & fi.Name below forms a valid path.
        ConversionField.Text = p
        ConversionField.SelectionStart = Len(ConversionField.Text) - 1
        ConversionField.SelectionLength = 1
        If ConversionField.SelectedText = "\" Then
        Else
            p = p & "\"
        End If

        ConversionField.Text = p
        ConversionField.SelectionStart = 0
        ConversionField.SelectionLength = 2

        Dim di As New IO.DirectoryInfo(p)
        Dim aryDi As IO.DirectoryInfo() = di.GetDirectories("*", SearchOption.TopDirectoryOnly)
        For Each fi In aryDi

            ' Built from p, so that it starts as dirPath does (FullName gives "/" under Mono).
            newp = p & fi.Name

            If Strings.Right(newp, 1) = "\" Then
            Else
                newp = newp & "\"
            End If

            ' Excludes any recycle bin folder. The test compares the last 14 characters of the
            ' lowercased path, which include both surrounding backslashes.
            If Strings.Right(LCase(newp), 14) = "\$recycle.bin\" Then
                GoTo 20
            End If

            ' Excludes the fwz_cache folder under the user's temp directory and the
            ' user\thumbnails folder under My Documents. The thumbnails folder sits under a folder
            ' named like the settings key read in SecondB. Both comparisons use the lowercased
            ' full path with a trailing backslash.
            If LCase(newp) = LCase(FileIO.SpecialDirectories.Temp) & "\fwz_cache\" Then
                GoTo 20
            End If
            If LCase(newp) = LCase(FileIO.SpecialDirectories.MyDocuments) & "\operation center x64 platform\user\thumbnails\" Then
                GoTo 20
            End If

            ' A subdirectory that no longer exists when it is checked is skipped. The remaining
            ' ones go to AddAndScan, which still applies the dirPath prefix test.
            If My.Computer.FileSystem.DirectoryExists(newp) Then
            Else
                GoTo 20
            End If


            If My.Computer.FileSystem.DirectoryExists(newp) Then
                ' DoEvents after each queued directory keeps the form responsive during a large
                ' crawl.
                AddAndScan(newp)
                My.Application.DoEvents()
10:
            End If
20:
        Next
    End Sub


    ''' <summary>
    ''' Runs the search or import over all directories queued in ListBox1. For each directory it
    ''' takes the patterns from txtSearchSpec one at a time, lists the matching files and applies
    ''' the mode-specific work to each file. Errors are routed by labels: 900 skips the rest of a
    ''' directory, and 910 skips one file. Cancelling through CancelSearch stops at the next file or
    ''' directory. After the loop, the results in Form4.Dateien are tag-padded, optionally filtered
    ''' for duplicates and written back.
    ''' </summary>
    Sub SecondB()

        On Error Resume Next
        Dim multchk = 100 / (ListBox1.Items.Count - 1)
        Dim fileName As String
        Dim validCnt
        Dim selColorCheck
        Dim showHidden = 0
        Dim AcSel As String
        ' Reads the registry setting that decides whether files with the Hidden attribute are
        ' included. Every add below checks this flag.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Hidden", 0) = 1 Then
            showHidden = 1
        Else
            showHidden = 0
        End If
        Dim timer10 = 0
        Dim exctName As String
        Dim tempvar As String

        ' The outer loop is one pass per queued directory. GoTo 5 at the end of the file loop
        ' brings control back here for the next pattern in the same directory.
        For i As Integer = 0 To ListBox1.Items.Count - 1
            On Error Resume Next
            ' Reloads the full pattern list for each directory, because the code at label 5
            ' consumes TextBox1 as it goes.
            TextBox1.Text = txtSearchSpec.Text
5:
            On Error Resume Next
            If TextBox1.Text = "" Then GoTo 20
            ' Finds the first ";" and cuts the pattern before it out of TextBox1, including the
            ' separator. For example, "*.jpg;*.png" gives AcSel "*.jpg" and leaves "*.png". The
            ' next pass takes "*.png" through the no-separator branch, and the pass after that
            ' finds TextBox1 empty.
            For j As Integer = 1 To Len(TextBox1.Text)
                ConversionField.Text = TextBox1.Text
                ConversionField.SelectionStart = j - 1
                ConversionField.SelectionLength = 1
                If ConversionField.SelectedText = ";" Then
                    TextBox1.SelectionStart = 0
                    TextBox1.SelectionLength = j - 1
                    AcSel = TextBox1.SelectedText

                    TextBox1.SelectionLength = TextBox1.SelectionLength + 1
                    TextBox1.SelectedText = ""
                    GoTo 10
                End If
            Next
            ' With no separator left, the rest of the text is the last pattern, and clearing
            ' TextBox1 makes the next pass end the directory.
            AcSel = TextBox1.Text
            TextBox1.Text = ""

10:
            ' An empty pattern, such as one produced by two adjacent ";", ends the pattern list
            ' for this directory.
            If AcSel = "" Then GoTo 20

            ' validCnt is set when any size limit differs from its default of 0 or 99999, and
            ' selColorCheck is set when a colour is chosen. Together they decide which of the add
            ' paths below may add a file.
            validCnt = 0
            selColorCheck = 0
            If MinSizeX.Text = "0" Then
            Else
                validCnt = 1
            End If

            If MinSizeY.Text = "0" Then
            Else
                validCnt = 1
            End If

            If MaxSizeX.Text = "99999" Then
            Else
                validCnt = 1
            End If

            If MaxSizeY.Text = "99999" Then
            Else
                validCnt = 1
            End If

            If SelColor.Text = "" Then
            Else
                selColorCheck = 1
            End If

            ' If GetFiles fails, for example because access is denied or the pattern is invalid,
            ' label 900 resumes at 20. That drops the remaining patterns for this directory and
            ' moves on to the next one.
            On Error GoTo 900
            Dim dir As IO.DirectoryInfo = New IO.DirectoryInfo(ListBox1.Items(i).ToString)
            Dim fileList As IO.FileInfo() = dir.GetFiles(AcSel)
            Dim foundFile As IO.FileInfo

            For Each foundFile In fileList


                fileName = foundFile.Name
                ' From here on, an error on a single file jumps to 910, which resumes at 15. Only
                ' that file is skipped.
                On Error GoTo 910


                ' Search mode: the file is added to Form4.Dateien at most once, through whichever
                ' filter path applies. SelOK records that it has already been added.
                If Action.Text = "1" Then


                    If Form4.lang.Text = "1" Then
                        Form12.Label1.Text = "Scanning " & ListBox1.Items(i).ToString
                    Else
                        Form12.Label1.Text = "Durchsuche " & ListBox1.Items(i).ToString
                    End If

                    Dim SelOK As Integer = 0
                    Dim tempVarSel As Integer = 0
                    If validCnt = 1 Then
                        ' Loading the file as a bitmap gives its dimensions. A file that is not an
                        ' image raises an error here and is skipped through label 910.
                        PreChecker.Image = New Bitmap(ListBox1.Items(i).ToString & fileName)
                        ' Both dimensions must lie inside the inclusive limits. For example, with
                        ' Min 800x600 and Max 99999x99999, a 1024x768 image passes and a 640x480
                        ' image fails.
                        If PreChecker.Image.Width >= CInt(MinSizeX.Text) And PreChecker.Image.Height >= CInt(MinSizeY.Text) Then
                            If PreChecker.Image.Width <= CInt(MaxSizeX.Text) And PreChecker.Image.Height <= CInt(MaxSizeY.Text) Then

                                If showHidden = 1 Then
                                    If selColorCheck = 1 Then
                                        ' When a colour is also chosen, the add is postponed:
                                        ' tempVarSel marks that the size and hidden checks passed,
                                        ' and the colour test decides later.
                                        tempVarSel = 1
                                    Else


                                        Form4.Dateien.Items.Add(ListBox1.Items(i).ToString & fileName)
                                        SelOK = 1
                                    End If
                                Else
                                    If (File.GetAttributes(ListBox1.Items(i).ToString & fileName) And FileAttributes.Hidden) = FileAttributes.Hidden Then
                                    Else
                                        If selColorCheck = 1 Then
                                            tempVarSel = 1
                                        Else
                                            Form4.Dateien.Items.Add(ListBox1.Items(i).ToString & fileName)
                                            SelOK = 1
                                        End If
                                    End If
                                End If
                            End If

                        End If
                    End If

                    ' AS DANN KOMMT ERSTMALS DER HAMMER
                    If selColorCheck = 1 Then

                        ' Komponentenermittlung zunächst:
                        ' Durchschnitt von rot, grün und blau über das auf 100 x 100 verkleinerte Bild,
                        ' dann Reihenfolge der Komponenten mit Mittelwert ab 100 ermitteln

                        Dim rotCnt = 0
                        Dim gruenCnt = 0
                        Dim blauCnt = 0
                        Dim gesCnt = 0

                        ' The file is read into memory first, so the bitmap does not keep the file
                        ' open. It is then scaled to 100x100 pixels, and the averages are taken
                        ' from this thumbnail.
                        Dim tmp As New Bitmap(Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(ListBox1.Items(i).ToString & fileName))), 100, 100)

                        Using grafik As Graphics = Graphics.FromImage(tmp)
                            Dim j As Integer, k As Integer
                            Dim pixelFarbe

                            ' The loops run from 1 to 99, so row and column 0 are left out and
                            ' gesCnt ends at 99 * 99 = 9801 pixels.
                            For j = 1 To 99
                                For k = 1 To 99
                                    gesCnt = gesCnt + 1
                                    pixelFarbe = tmp.GetPixel(k, j)

                                    rotCnt = rotCnt + pixelFarbe.R
                                    gruenCnt = gruenCnt + pixelFarbe.G
                                    blauCnt = blauCnt + pixelFarbe.B

                                Next
                            Next
                        End Using

                        Dim farbe1 = ""
                        Dim farbe2 = ""
                        Dim farbe3 = ""


                        Dim farbCnt = 0


                        ' Ranks the channels whose truncated average is at least 100, strongest
                        ' first. Channels with the same value are ranked red, then green, then
                        ' blue. For example, averages R 200.7, G 150.2 and B 40 give farbe1 "rot",
                        ' farbe2 "grün" and farbe3 "". Blue is dropped because it is below 100.
                        For j2 = 255 To 100 Step -1
                            If Fix(rotCnt / gesCnt) = j2 Then
                                If farbCnt = 0 Then farbe1 = "rot"
                                If farbCnt = 1 Then farbe2 = "rot"
                                If farbCnt = 2 Then farbe3 = "rot"
                                farbCnt = farbCnt + 1
                            End If

                            If Fix(gruenCnt / gesCnt) = j2 Then
                                If farbCnt = 0 Then farbe1 = "grün"
                                If farbCnt = 1 Then farbe2 = "grün"
                                If farbCnt = 2 Then farbe3 = "grün"
                                farbCnt = farbCnt + 1
                            End If

                            If Fix(blauCnt / gesCnt) = j2 Then
                                If farbCnt = 0 Then farbe1 = "blau"
                                If farbCnt = 1 Then farbe2 = "blau"
                                If farbCnt = 2 Then farbe3 = "blau"
                                farbCnt = farbCnt + 1
                            End If


                        Next


                        ' FARBCODEEEEEEEEEEEE *1

                        Dim SelChk = 1

                        ' SelChk starts at 1 and each colour rule can only clear it. A SelColor
                        ' text that matches none of the names therefore lets every image pass.
                        If SelColor.Text = "weiß" Then
                            ' rot UND gruen UND blau im Mittel über 184
                            If (rotCnt / gesCnt) > 184 And
                               (gruenCnt / gesCnt) > 184 And
                               (blauCnt / gesCnt) > 184 Then Else SelChk = 0

                        End If

                        If SelColor.Text = "dunkler" Then
                            ' rot UND gruen UND blau im Mittel unter 72
                            If (rotCnt / gesCnt) < 72 And
                               (gruenCnt / gesCnt) < 72 And
                               (blauCnt / gesCnt) < 72 Then Else SelChk = 0

                        End If


                        ' Chromatic colours are tested only on the ranking, not on the averages.
                        ' An image with all three channels at or above 100 never matches one of
                        ' them, because each rule requires farbe3 to be empty.
                        If SelColor.Text = "grün" Then
                            ' farbe1 = grün und farbe2 und farbe3 leer
                            ' ODER farbe1 = grün , farbe2 = blau , farbe 3 nichts
                            ' ODER farbe1 = grün , farbe2 = rot  , farbe 3 nichts 
                            If farbe1 = "grün" And farbe2 = "" And farbe3 = "" Then
                                ' Doppelt anstatt trippelt
                            ElseIf farbe1 = "grün" And farbe2 = "blau" And farbe3 = "" Then
                                ' Doppelt anstatt trippelt
                            ElseIf farbe1 = "grün" And farbe2 = "rot" And farbe3 = "" Then
                                ' Doppelt anstatt trippelt
                            Else
                                SelChk = 0
                            End If
200:
                        End If


                        ' The rules for gelb and orange accept exactly the same rankings, so an
                        ' image that passes one passes the other.
                        If SelColor.Text = "gelb" Then
                            ' farbe1 = rot und farbe2 = grün und farbe3 nichts
                            ' ODER farbe1 = grün , farbe2 = rot  , farbe 3 nichts 
                            If farbe1 = "rot" And farbe2 = "grün" And farbe3 = "" Then
                                ' Doppelt anstatt trippelt
                            ElseIf farbe1 = "grün" And farbe2 = "rot" And farbe3 = "" Then
                                ' Doppelt anstatt trippelt
                            Else
                                SelChk = 0
                            End If
210:
                        End If


                        If SelColor.Text = "rot" Then
                            ' farbe1 = rot und farbe2 und farbe3 leer
                            ' ODER farbe1 = rot , farbe2 = blau , farbe 3 nichts 
                            ' ODER farbe1 = blau , farbe2 = rot , farbe 3 nichts 
                            If farbe1 = "rot" And farbe2 = "" And farbe3 = "" Then
                                ' Doppelt anstatt trippelt
                            ElseIf farbe1 = "rot" And farbe2 = "blau" And farbe3 = "" Then
                                ' Doppelt anstatt trippelt
                            ElseIf farbe1 = "blau" And farbe2 = "rot" And farbe3 = "" Then
                                ' Doppelt anstatt trippelt
                            Else
                                SelChk = 0
                            End If
220:
                        End If


                        If SelColor.Text = "blau" Then
                            ' farbe1 = blau und farbe2 und farbe3 leer
                            ' ODER farbe1 = blau , farbe2 = grün , farbe 3 nichts 
                            ' ODER farbe1 = grün , farbe2 = blau , farbe 3 nichts 
                            If farbe1 = "blau" And farbe2 = "" And farbe3 = "" Then
                                ' Doppelt anstatt trippelt
                            ElseIf farbe1 = "blau" And farbe2 = "grün" And farbe3 = "" Then
                                ' Doppelt anstatt trippelt
                            ElseIf farbe1 = "grün" And farbe2 = "blau" And farbe3 = "" Then
                                ' Doppelt anstatt trippelt
                            Else
                                SelChk = 0
                            End If
230:
                        End If


                        If SelColor.Text = "orange" Then
                            ' farbe1 = rot und farbe2 = grün und farbe3 nichts
                            ' ODER farbe1 = grün , farbe2 = rot , farbe 3 nichts 
                            If farbe1 = "rot" And farbe2 = "grün" And farbe3 = "" Then
                                ' Doppelt anstatt trippelt
                            ElseIf farbe1 = "grün" And farbe2 = "rot" And farbe3 = "" Then
                                ' Doppelt anstatt trippelt
                            Else
                                SelChk = 0
                            End If
240:
                        End If


                        If SelColor.Text = "cyan" Then
                            ' farbe1 = blau und farbe2 = grün und farbe3 nichts
                            ' ODER farbe1 = grün , farbe2 = blau , farbe 3 nichts 
                            If farbe1 = "blau" And farbe2 = "grün" And farbe3 = "" Then
                                ' Doppelt anstatt trippelt
                            ElseIf farbe1 = "grün" And farbe2 = "blau" And farbe3 = "" Then
                                ' Doppelt anstatt trippelt
                            Else
                                SelChk = 0
                            End If
250:
                        End If


                        If SelColor.Text = "violett" Then
                            ' farbe1 = rot und farbe2 = blau und farbe3 nichts
                            ' ODER farbe1 = blau , farbe2 = rot , farbe 3 nichts 
                            If farbe1 = "rot" And farbe2 = "blau" And farbe3 = "" Then
                                ' Doppelt anstatt trippelt
                            ElseIf farbe1 = "blau" And farbe2 = "rot" And farbe3 = "" Then
                                ' Doppelt anstatt trippelt
                            Else
                                SelChk = 0
                            End If
260:
                        End If


                        ' SelOK = 0 keeps a file from being added a second time.
                        If SelChk = 1 And SelOK = 0 Then
                            ' With a size filter active, the file is added only if tempVarSel
                            ' shows that the size and hidden checks passed earlier.
                            If validCnt = 1 Then

                                ' Bei validCnt = 1 (also Größenangabe) UND selColorCheck muss beides erfüllt sein
                                ' deswegen erst soweit kam es und wurde selOK auch auf 0 gesetzt
                                If tempVarSel = 1 Then

                                    Form4.Dateien.Items.Add(ListBox1.Items(i).ToString & fileName)
                                    SelOK = 1

                                End If

                            Else

                                ' falls nur die Option selektierbare Farbe
                                If showHidden = 1 Then
                                    Form4.Dateien.Items.Add(ListBox1.Items(i).ToString & fileName)
                                    SelOK = 1
                                Else
                                    If (File.GetAttributes(ListBox1.Items(i).ToString & fileName) And FileAttributes.Hidden) = FileAttributes.Hidden Then
                                    Else
                                        Form4.Dateien.Items.Add(ListBox1.Items(i).ToString & fileName)
                                        SelOK = 1
                                    End If
                                End If
                            End If
                        End If

                    End If

                    ' With no size or colour filter, every file matched by the pattern is added,
                    ' except hidden files when showHidden is 0.
                    If validCnt = 1 Or selColorCheck = 1 Then

                    Else
                        If SelOK = 1 Then
                        Else
                            If showHidden = 1 Then
                                Form4.Dateien.Items.Add(ListBox1.Items(i).ToString & fileName)
                            Else
                                If (File.GetAttributes(ListBox1.Items(i).ToString & fileName) And FileAttributes.Hidden) = FileAttributes.Hidden Then
                                Else
                                    Form4.Dateien.Items.Add(ListBox1.Items(i).ToString & fileName)
                                End If
                            End If

                        End If
                    End If
18:
                End If

                ' Import mode: each file gets the next sequence number and is copied to
                ' TempField.Text & Form11.TextBox2.Text & "00000"-formatted number & "." &
                ' extension.
                If Action.Text = "2" Then


                    ' With Form11.CheckBox1 checked, only files whose last-write date is today are
                    ' imported. The same test is repeated before the copy below, so the progress
                    ' count and the copy both apply it.
                    If Form11.CheckBox1.Checked = True Then

                        If FileDateTime(ListBox1.Items(i).ToString & fileName).Day = Date.Today.Day And
                       FileDateTime(ListBox1.Items(i).ToString & fileName).Month = Date.Today.Month And
                       FileDateTime(ListBox1.Items(i).ToString & fileName).Year = Date.Today.Year Then

                            If Form4.lang.Text = "1" Then
                                Form12.Label1.Text = "Importing " & ListBox1.Items(i).ToString & fileName & "..."
                            Else
                                Form12.Label1.Text = "Importiere " & ListBox1.Items(i).ToString & fileName & "..."
                            End If

                            ' HEIC and WebP files are detected by their last five characters, and
                            ' Form12 is notified through setHeicWebP.
                            If LCase(Strings.Right(fileName, 5)) = ".heic" Or LCase(Strings.Right(fileName, 5)) = ".webp" Then
                                Form12.setHeicWebP()
                            End If


                            impCnt = impCnt + 1
                            Form12.Refresh()


                        End If
                    Else
                        If Form4.lang.Text = "1" Then
                            Form12.Label1.Text = "Importing " & ListBox1.Items(i).ToString & fileName & "..."
                        Else
                            Form12.Label1.Text = "Importiere " & ListBox1.Items(i).ToString & fileName & "..."
                        End If

                        If LCase(Strings.Right(fileName, 5)) = ".heic" Or LCase(Strings.Right(fileName, 5)) = ".webp" Then
                            Form12.setHeicWebP()
                        End If


                        impCnt = impCnt + 1
                        Form12.Refresh()

                    End If

                    If Form4.lang.Text = "1" Then
                        ' The "n0" format adds thousands separators to the count in the window
                        ' title.
                        If impCnt > 0 Then Form12.Text = "Import Photos – " & impCnt.ToString("n0") & " imported"
                    Else
                        If impCnt > 0 Then Form12.Text = "Fotos importieren – " & impCnt.ToString("n0") & " importiert"
                    End If

                    exctName = ""

                    ' Scans backwards for the last "." and takes the text after it as the
                    ' extension. For example, "IMG_1.JPG" has its dot at position 6, giving
                    ' Right(name, 3) = "JPG". A name without a dot leaves exctName empty, so the
                    ' target name ends in ".".
                    For bxy = Len(fileName) To 1 Step -1
                        If Strings.Right(Strings.Left(fileName, bxy), 1) = "." Then
                            exctName = Strings.Right(fileName, Len(fileName) - bxy)
                            Exit For
                        End If
                    Next

                    ' While copying, errors are ignored instead of jumping to 910. A failed copy
                    ' is then detected by the File.Exists check that follows.
                    On Error Resume Next

                    If Form11.CheckBox1.Checked = True Then

                        If FileDateTime(ListBox1.Items(i).ToString & fileName).Day = Date.Today.Day And
                       FileDateTime(ListBox1.Items(i).ToString & fileName).Month = Date.Today.Month And
                       FileDateTime(ListBox1.Items(i).ToString & fileName).Year = Date.Today.Year Then

                            ImportCnt = ImportCnt + 1


                            ' The target is overwritten if it exists. The number follows the
                            ' highest existing one found by cmdSearch, so for example, after an
                            ' existing 00012, the next file becomes 00013.
                            FileIO.FileSystem.CopyFile(ListBox1.Items(i).ToString & fileName, TempField.Text & Form11.TextBox2.Text & Format(ImportCnt, "00000") & "." & exctName, True)

                            If Not File.Exists(TempField.Text & Form11.TextBox2.Text & Format(ImportCnt, "00000") & "." & exctName) Then
                                failCnt = failCnt + 1
                                Form12.setFehler()
                            Else
                                failCnt = 0
                            End If

                        End If
                    Else
                        ImportCnt = ImportCnt + 1


                        FileIO.FileSystem.CopyFile(ListBox1.Items(i).ToString & fileName, TempField.Text & Form11.TextBox2.Text & Format(ImportCnt, "00000") & "." & exctName, True)

                        If Not File.Exists(TempField.Text & Form11.TextBox2.Text & Format(ImportCnt, "00000") & "." & exctName) Then
                            failCnt = failCnt + 1
                            Form12.setFehler()
                        Else
                            failCnt = 0
                        End If

                    End If

                    ' Seven or more failed copies in a row trigger Form12.setFehler2 once per
                    ' further failed file, because failCnt is reset only by a success.
                    If failCnt >= 7 Then
                        Form12.setFehler2()
                    End If


                    ' The flattened target path names its cached thumbnail. Backslashes and colons
                    ' become "-", so for example "C:\Imp\IMG_00013.jpg" becomes
                    ' "C--Imp-IMG_00013.jpg". Any thumbnail and .info file stored under that name
                    ' in Form4.Thumbnails are deleted, because the target file has just been
                    ' written anew.
                    Dim ChkName = TempField.Text & Form11.TextBox2.Text & Format(ImportCnt, "00000") & "." & exctName

                    ' * As DANN KOMMT JETZT EIN HÄSSLICHES STÜCK THUMBNAIL
                    ChkName = Replace(ChkName, "\", "-")
                    ChkName = Replace(ChkName, ":", "-")


                    ' ****ERST ABER THUMBNAIL RAUS!

                    If File.Exists(Form4.Thumbnails.Text & ChkName) Then
                        My.Computer.FileSystem.DeleteFile(Form4.Thumbnails.Text & ChkName)
                    End If

                    If File.Exists(Form4.Thumbnails.Text & ChkName & ".info") Then
                        My.Computer.FileSystem.DeleteFile(Form4.Thumbnails.Text & ChkName & ".info")
                    End If
                    ' *********


                    On Error GoTo 910
                End If
15:
                ' Checked after every file, including files skipped by an error. A cancel sets
                ' GoOn, tells Form3 that crawling is done and leaves without the tag or duplicate
                ' processing.
                If CancelSearch.Text = "1" Then
                    GoOn.Text = "1"
                    Form3.SetCrawlingDone()
                    Exit Sub
                Else
                    GoTo 16
                End If
910:
                ' Resume clears the pending error, which lets the next file use the 910 handler
                ' again, and then continues at the cancel check.
                Resume 15
16:
                ' DoEvents runs only on every third file, which keeps the UI responsive while
                ' limiting the overhead on large folders.
                timer10 = timer10 + 1
                If timer10 = 3 Then timer10 = 0
                If timer10 = 0 Then My.Application.DoEvents()
            Next
            ' Returns to label 5 to take the next pattern for the same directory. The pattern list
            ' decides when the directory is finished.
            GoTo 5
20:
            If CancelSearch.Text = "1" Then
                GoOn.Text = "1"
                Form3.SetCrawlingDone()
                Exit Sub
            Else
                GoTo 21
            End If
900:
            ' Like 910, this Resume clears the error state before the directory-level cancel check
            ' at 20.
            Resume 20
21:
            My.Application.DoEvents()

        Next
        ' ab hier Tags

        Form4.Dateien_Sort.Items.Clear()
        ' Rewrites each result path whose file name contains "(" followed by a digit. The text
        ' inside the first parentheses after the last backslash is left-padded with "?" to 20
        ' characters. "?" cannot appear in Windows file names, so every later use strips it with
        ' Replace to get the real path back.
        For aa1 = 0 To Form4.Dateien.Items.Count - 1
            tempvar = Form4.Dateien.Items(aa1).ToString
            Dim ch2 As Object
            ' ch2 is the position of the last backslash, so the search for the tag starts at the
            ' start of the file name.
            ch2 = InStrRev(tempvar, "\")

            ' Only the "(0" test starts at ch2, while "(1" to "(9" search the whole path. A digit
            ' after "(" in a folder name also qualifies, but p1 below still looks only in the file
            ' name.
            If InStr(ch2, tempvar, "(0", CompareMethod.Text) > 0 Or
               InStr(tempvar, "(1", CompareMethod.Text) > 0 Or
               InStr(tempvar, "(2", CompareMethod.Text) > 0 Or
               InStr(tempvar, "(3", CompareMethod.Text) > 0 Or
               InStr(tempvar, "(4", CompareMethod.Text) > 0 Or
               InStr(tempvar, "(5", CompareMethod.Text) > 0 Or
               InStr(tempvar, "(6", CompareMethod.Text) > 0 Or
               InStr(tempvar, "(7", CompareMethod.Text) > 0 Or
               InStr(tempvar, "(8", CompareMethod.Text) > 0 Or
               InStr(tempvar, "(9", CompareMethod.Text) > 0 Then
                Dim p1 As Object
                Dim p2 As Object
                p1 = 0
                p1 = InStr(ch2, tempvar, "(", CompareMethod.Text)
                p2 = 0
                p2 = InStr(p1, tempvar, ")", CompareMethod.Text)
                If p1 > 0 And p2 > 0 And p2 > p1 Then
                    ' EIN TAG GEFUNDEN
                    Dim part1 = Strings.Left(tempvar, p1)
                    ' part2 is the text strictly between p1 and p2, and part1 keeps everything up
                    ' to and including "(". For example, "C:\F\Trip (12).jpg" becomes "C:\F\Trip
                    ' (??????????????????12).jpg". A tag of 20 or more characters is not padded.
                    Dim part2 = Strings.Right(Strings.Left(tempvar, p2 - 1), p2 - p1 - 1)

                    For i1234 = 1 To 20 - Len(part2)
                        part2 = "?" & part2
                    Next

                    tempvar = part1 & part2 & Strings.Right(tempvar, Len(tempvar) - p2 + 1)

                End If
            End If


            Form4.Dateien_Sort.Items.Add(tempvar)
        Next

        ' Duplicate mode: each file gets a key made from the hex SHA-256 of its content followed
        ' by its length in bytes. Only files whose key occurs at least twice are kept.
        If CheckBox1.Checked = True Then

            Dim quickchk As Integer = 0
            ' IN DIESEM FALL ZUSÄTZLICH GRÖÁE UND 
            Dim allSortName(Form4.Dateien_Sort.Items.Count - 1) As String
            Dim aSnrCnt As Integer = 0

            For azz = 0 To Form4.Dateien_Sort.Items.Count - 1
                If Form4.lang.Text = "1" Then
                    ' The percentage divides by Count - 1, so the last file shows 100 %.
                    Form12.Label1.Text = "Comparing the contents of the photos... " & Fix(azz / (Form4.Dateien_Sort.Items.Count - 1) * 100).ToString & " %"
                Else
                    Form12.Label1.Text = "Vergleiche den Inhalt der Fotos... " & Fix(azz / (Form4.Dateien_Sort.Items.Count - 1) * 100).ToString & " %"
                End If

                quickchk = quickchk + 1
                ' Every 100 files, the UI is pumped and a cancel is honoured. Cancelling here
                ' clears both result lists and jumps to 30.
                If quickchk = 100 Then
                    quickchk = 0

                    Application.DoEvents()
                    If CancelSearch.Text = "1" Then
                        Form4.Dateien.Items.Clear()
                        Form4.Dateien_Sort.Items.Clear()
                        GoTo 30
                    End If
                End If

                ' The "?" padding is removed so that the real file is opened. Opening with
                ' FileShare.Read lets other readers use the file at the same time.
                Dim sha As New SHA256CryptoServiceProvider
                Dim fs As New FileStream(Form4.Dateien_Sort.Items(azz).ToString.Replace("?", ""),
                                         FileMode.Open, FileAccess.Read, FileShare.Read)
                sha.ComputeHash(fs)
                fs.Close()
                Dim hash As Byte() = sha.Hash

                Dim sb As New StringBuilder
                For Each b As Byte In hash
                    sb.Append(String.Format("{0:X2}", b))
                Next
                ' Adding the length to the hash string makes the key a combined content and size
                ' match. allSortName is filled in the same order as Dateien_Sort, so index azz
                ' refers to the same file in both.
                allSortName(aSnrCnt) = sb.ToString & FileLen(Form4.Dateien_Sort.Items(azz).ToString.Replace("?", "")).ToString

                aSnrCnt = aSnrCnt + 1
            Next

            If Form4.lang.Text = "1" Then
                Form12.Label1.Text = "Comparing the contents of the photos... 100 %"
            Else
                Form12.Label1.Text = "Vergleiche den Inhalt der Fotos... 100 %"
            End If
            Form12.Refresh()

            Dim AddMulti(Form4.Dateien_Sort.Items.Count - 1) As String
            Dim Add_MultiCnt As Integer = 0

            ' Compares every pair of files. Each file with at least one equal key elsewhere is
            ' added once to AddMulti. For example, with a.jpg and b.jpg identical and c.jpg
            ' unique, AddMulti holds a.jpg and b.jpg, so every member of a duplicate group is
            ' kept.
            For asdf = 0 To Form4.Dateien_Sort.Items.Count - 1
                For asdf2 = 0 To Form4.Dateien_Sort.Items.Count - 1
                    If asdf = asdf2 Then
                    Else
                        ' The dubChk scan keeps a file from being added once for each copy it
                        ' matches. This matters when three or more files are equal.
                        If allSortName(asdf) = allSortName(asdf2) Then
                            Dim dubChk = 0
                            For asdf3 = 0 To Add_MultiCnt - 1
                                If AddMulti(asdf3) = Form4.Dateien_Sort.Items(asdf).ToString.Replace("?", "") Then dubChk = 1
                            Next
                            If dubChk = 0 Then
                                AddMulti(Add_MultiCnt) = Form4.Dateien_Sort.Items(asdf).ToString.Replace("?", "")
                                Add_MultiCnt = Add_MultiCnt + 1

                            End If


                        End If

                    End If
                Next
            Next

            ' AddMulti entries have already had their "?" removed, so the padding is not restored
            ' for duplicate results.
            Form4.Dateien_Sort.Items.Clear()
            For i1 = 0 To Add_MultiCnt - 1
                Form4.Dateien_Sort.Items.Add(AddMulti(i1))
            Next


            ' resDuplicate tells Form4 whether the list now holds only duplicate groups.
            Form4.resDuplicate.Text = "1"
        Else
            Form4.resDuplicate.Text = "0"
        End If

        ' Form4.Dateien is rebuilt from Dateien_Sort with every "?" removed, so it ends with real
        ' paths in Dateien_Sort's order.
        Form4.Dateien.Items.Clear()

        For i1 = 0 To Form4.Dateien_Sort.Items.Count - 1
            tempvar = Form4.Dateien_Sort.Items(i1).ToString
            tempvar = tempvar.Replace("?", "")
            Form4.Dateien.Items.Add(tempvar)
        Next

30:
        ' Setting CancelSearch to "1" also marks the run as finished for any code that watches the
        ' flag.
        CancelSearch.Text = "1"
        Form3.SetCrawlingDone()
    End Sub

    ''' <summary>
    ''' Starts a run. It seeds the import numbering, resets the results and counters, and refuses to
    ''' start while the directory queue, ListBox2 or the file list still holds entries. It then
    ''' waits for one Timer1 tick, builds the directory queue breadth-first and hands over to
    ''' SecondB.
    ''' </summary>
    Sub cmdSearch()

        On Error Resume Next

        ' Clears any earlier cancel. Both the crawl loop below and SecondB stop as soon as this
        ' flag becomes "1".
        CancelSearch.Text = "0"

        ' The first Dir call only checks whether any file with the target prefix exists. If one
        ' does, every number from 00000 to 99999 is probed, and ImportCnt ends at the highest
        ' number found. For example, existing files 00000 to 00012 give 12, so the next import is
        ' 00013.
        If Action.Text = "2" Then

            Dim tarCnt As String = Dir(TempField.Text & Form11.TextBox2.Text & "*.*", vbReadOnly + vbHidden + vbSystem)   ' Retrieve the first entry.
            If Len(tarCnt) > 0 Then
                Dim tarCnt2 As String
                Dim tCnt As Integer
                tCnt = 0
                Do
                    tarCnt2 = ""
                    tarCnt2 = Dir(TempField.Text & Form11.TextBox2.Text & Format(tCnt, "00000") & "*.*", vbReadOnly + vbHidden + vbSystem)
                    If Len(tarCnt2) > 0 Then
                        ImportCnt = tCnt
                    End If
                    tCnt = tCnt + 1
                Loop While tCnt <= 99999

            End If
        End If


        Form4.Dateien.Items.Clear()
        DirCnt = 0
        DelCntV = 0
        DelCnt.Text = "0"
        failCnt = 0


        ' A run only proceeds when ListBox1, ListBox2 and lstFoundFiles are all empty. Otherwise
        ' Form3 is closed and nothing is scanned.
        If ListBox1.Items.Count > 0 Then

            Form3.Close()
            Exit Sub
        End If

        If ListBox2.Items.Count > 0 Then

            Form3.Close()
            Exit Sub
        End If

        If lstFoundFiles.Items.Count > 0 Then

            Form3.Close()
            Exit Sub
        End If


        ' dirPath.Text ordentlich machen:

        Timer1.Enabled = True
        ' Pumps messages until Timer1_Tick switches the timer off, so the scan starts only after
        ' one timer interval has passed.
        Do
            My.Application.DoEvents()
        Loop While Timer1.Enabled = True

        ' Ensures that dirPath ends in a backslash. AddAndScan compares its prefix against paths
        ' that ScanDir builds with backslashes.
        ConversionField.Text = dirPath.Text
        ConversionField.SelectionStart = Len(dirPath.Text) - 1
        ConversionField.SelectionLength = 1
        If ConversionField.SelectedText = "\" Then
        Else
            dirPath.Text = dirPath.Text & "\"
        End If

        ' Removes a single leading ";" so that the first pattern SecondB takes is not empty.
        txtSearchSpec.SelectionStart = 0
        txtSearchSpec.SelectionLength = 1
        If txtSearchSpec.SelectedText = ";" Then txtSearchSpec.SelectedText = ""

        txtSearchSpec.SelectionLength = 0


        ' The start directory is the first queue entry. ScanDir adds its subdirectories after it.
        ListBox1.Items.Clear()
        ListBox1.Items.Add(dirPath.Text)

        Dim startDir As String

        startDir = dirPath.Text

        ScanDir(startDir)


        Dim timer10 As Object
        timer10 = 0
        ' Walks the queue from index 1 while ScanDir keeps appending, which gives a breadth-first
        ' crawl of the whole tree. With no subdirectories, Items(1) raises an error that On Error
        ' Resume Next passes over, and the Until test then ends the loop.
        Do
10:
            timer10 = timer10 + 1
            ScanDir(ListBox1.Items(timer10).ToString)
            My.Application.DoEvents()
            If CancelSearch.Text = "1" Then
                GoOn.Text = "1"
                Form3.SetCrawlingDone()
                Exit Sub
            End If
        Loop Until timer10 >= ListBox1.Items.Count - 1

20:
        ' SecondB runs only after the whole queue has been built.
        SecondB()

    End Sub


    ''' <summary>
    ''' Turning the timer off here is what ends the wait loop in cmdSearch.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
    End Sub

    Private Sub Form8_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
