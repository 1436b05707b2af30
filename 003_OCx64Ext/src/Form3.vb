' Walks a folder tree and processes the files in it for several other forms, with the mode chosen
' by the number in the hidden Action text box. cmdSearch_Click collects the subfolders of dirPath
' that pass AddAndScan's filters into ListBox1 level by level, using ScanDir to list each folder's
' children. It then hands that list to searchinDescr for mode "9", or to SecondB for every mode
' other than "1". SecondB runs each semicolon-separated pattern of txtSearchSpec against every
' listed folder. Depending on the mode, it fills Form4's cleanup list, writes lines to file number
' 9, fills Form36's result list, or totals sizes for Form11's disk-usage charts. The forms
' coordinate through text boxes: CancelSearch set to "1" stops the walk between folders or files,
' GoOn is set to "1" whenever a run stops, and ConversionField serves only as scratch space for
' cutting strings by selection.
Imports System.IO.Compression
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Public Class Form3
    ''' <summary>
    ''' The program's own user folder inside Documents, ending in a backslash. In the cleanup mode
    ''' (Action "2"), any found file whose full path starts with this text, compared
    ''' case-insensitively, is left out of Form4's list.
    ''' </summary>
    Dim WorkDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"
    ''' <summary>
    ''' Parallel to RootSubdirSize. In mode "4" each index is one bucket of folders sharing a
    ''' top-level prefix such as "C:\Users\", and buckets are filled from index 1 upward. Index 0 is
    ''' never assigned and stands for files lying directly in the drive root. Both arrays hold
    ''' indices 0 to 1024.
    ''' </summary>
    Dim RootSubdir(1024) As Object
    ''' <summary>
    ''' Byte total per bucket, summed from FileLen of each file found in that bucket's folders.
    ''' Entries start as Nothing, which VB arithmetic treats as zero.
    ''' </summary>
    Dim RootSubdirSize(1024) As Object
    ''' <summary>
    ''' Highest bucket index in use. It also names the bucket that SecondB currently adds file sizes
    ''' to.
    ''' </summary>
    Dim RootSubdirMax As Object = 0
    ''' <summary>
    ''' Counts and byte totals of files whose extension marks them as documents, music, images or
    ''' videos. They are collected in mode "4" and drive the coloured bar and legend labels on
    ''' Form11.
    ''' </summary>
    Dim cntDocs As Object = 0
    Dim cntDocsBytes As Object = 0
    Dim cntMusic As Object = 0
    Dim cntMusicBytes As Object = 0
    Dim cntImages As Object = 0
    Dim cntImagesBytes As Object = 0
    Dim cntVideos As Object = 0
    Dim cntVideosBytes As Object = 0
    ''' <summary>
    ''' Prefix of the previous folder's bucket. It starts as a value no path prefix can equal, so
    ''' the first subfolder processed always opens bucket 1.
    ''' </summary>
    Dim oldRootSubdir As String = ":/\"
    Dim CSize As Object = 0
    Dim ImportCnt As Object = 0
    Dim insideTemp As Object = 0
    Sub setInsideTemp()
        insideTemp = 1
    End Sub
    Sub unsetInsideTemp()
        insideTemp = 0
    End Sub
    Dim DelCntV As Object
    Dim DirCnt As Object
    ''' <summary>
    ''' Set to 1 when the Show_Hidden setting is on at the start of a search. Only mode "10" reads
    ''' it, to decide whether hidden files are written out.
    ''' </summary>
    Dim showHiddenFilesInAssistant As Object = 0
    ''' <summary>
    ''' Filters one candidate folder path and, if it passes, appends it to ListBox1 with a trailing
    ''' backslash. The entry then becomes both a folder whose files are processed and a folder
    ''' cmdSearch_Click will expand later. Paths arrive from ScanDir already ending in "\", which
    ''' the end-of-path tests below depend on.
    ''' </summary>
    Sub AddAndScan(tempvar As String)
        On Error Resume Next
        ' The user temp folder, normalised to end in a backslash so the prefix test below cannot
        ' match a sibling folder whose name merely begins with the same text.
        Dim localTemp As String = My.Computer.FileSystem.SpecialDirectories.Temp
        If Microsoft.VisualBasic.Right(localTemp, 1) = "\" Then
        Else
            localTemp = localTemp & "\"
        End If

        If Action.Text = "2" Then
            If LCase(Microsoft.VisualBasic.Left(tempvar, Len(localTemp))) = LCase(localTemp) Then
                Exit Sub
            ElseIf LCase(Microsoft.VisualBasic.Left(tempvar, 9)) = "c:\users\" Then
                If LCase(Microsoft.VisualBasic.Right(tempvar, 10)) = "\onedrive\" Then Exit Sub
            End If
            If LCase(Microsoft.VisualBasic.Left(tempvar, 9)) = "c:\users\" Then
                If LCase(Microsoft.VisualBasic.Right(tempvar, 13)) = "\iclouddrive\" Then Exit Sub
            End If
            If LCase(Microsoft.VisualBasic.Left(tempvar, 9)) = "c:\users\" Then
                If LCase(Microsoft.VisualBasic.Right(tempvar, 11)) = "\nextcloud\" Then Exit Sub
            End If
            If LCase(Microsoft.VisualBasic.Left(tempvar, 9)) = LCase(Microsoft.VisualBasic.Left(FileIO.SpecialDirectories.MyDocuments, 1)) & ":\users\" Then
                If LCase(Microsoft.VisualBasic.Right(tempvar, 10)) = "\onedrive\" Then Exit Sub
            End If
        End If
        ' Takes the first Len(dirPath) characters of the candidate through the text box selection.
        ' The folder is kept only if that prefix equals dirPath, ignoring case; a candidate
        ' shorter than dirPath yields a shorter selection and fails the test.
        ConversionField.Text = tempvar
        ConversionField.SelectionStart = 0
        ConversionField.SelectionLength = Len(dirPath.Text)

        If LCase(ConversionField.SelectedText) = LCase(dirPath.Text) Then

            If Action.Text = "2" Then

                ' With Form4's CheckBox3 checked and enabled, only folders whose first level under
                ' the drive is Users, ProgramData or Windows survive. The tests read fixed
                ' character positions for a one-letter drive. For "C:\Windows\Temp\" the first 11
                ' characters are "C:\Windows\", whose last 10 are ":\windows\", so secCheck
                ' becomes 1.
                If Form4.CheckBox3.Checked = True And Form4.CheckBox3.Enabled = True Then
                    Dim secCheck As Integer = 0
                    If LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(ConversionField.Text, 9), 8)) = ":\users\" Then
                        secCheck = 1
                    End If
                    If LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(ConversionField.Text, 15), 14)) = ":\programdata\" Then
                        secCheck = 1
                    End If
                    If LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(ConversionField.Text, 11), 10)) = ":\windows\" Then
                        secCheck = 1
                    End If

                    If secCheck = 0 Then
                        Exit Sub
                    End If
                Else

                End If

            End If

            ' Adds a backslash only if the last character, read through the selection, is not one.
            ' ScanDir already supplies it, so normally nothing changes.
            ConversionField.Text = tempvar
            ConversionField.SelectionStart = Len(ConversionField.Text) - 1
            ConversionField.SelectionLength = 1
            If Microsoft.VisualBasic.Right(ConversionField.SelectedText, 1) = "\" Then
            Else
                tempvar = tempvar & "\"
            End If
            ' From here the folder will be expanded by cmdSearch_Click and its files handled by
            ' SecondB or searchinDescr.
            ListBox1.Items.Add(tempvar)
        End If
    End Sub
    ''' <summary>
    ''' Lists the immediate subfolders of p, one level only, and passes each to AddAndScan, which
    ''' may append it to ListBox1. Deeper levels are reached because cmdSearch_Click calls ScanDir
    ''' again for every folder appended. An empty p returns at once.
    ''' </summary>
    Sub ScanDir(p As String)
        On Error Resume Next
        If p = "" Then Exit Sub
        ' Both blocks make sure p ends with a backslash so that p & dra.Name below forms a valid
        ' child path; "D:\Data" becomes "D:\Data\".
        ConversionField.Text = p
        ConversionField.SelectionStart = Len(ConversionField.Text) - 1
        ConversionField.SelectionLength = 1


        If Microsoft.VisualBasic.Right(ConversionField.SelectedText, 1) = "\" Then
        Else
            p = p & "\"
        End If


        If Microsoft.VisualBasic.Right(p, 1) = "\" Then
        Else
            p = p & "\"
        End If
        ConversionField.Text = p
        ConversionField.SelectionStart = 0
        ConversionField.SelectionLength = 2

        Dim di As New IO.DirectoryInfo(p)
        Dim diar1 As IO.DirectoryInfo() = di.GetDirectories("*", IO.SearchOption.TopDirectoryOnly)
        Dim dra As IO.DirectoryInfo

        Dim BR As String
        For Each dra In diar1
            ' Parent path and name, so the folder keeps the spelling of dirPath (under Mono FullName
            ' comes with "/").
            BR = p & dra.Name
            If Microsoft.VisualBasic.Right(BR, 1) = "\" Then
            Else
                BR = BR & "\"
            End If

            ' Recycle bin folders at any level are never added, so their contents are not scanned.
            If Microsoft.VisualBasic.Right(LCase(BR), 14) = "\$recycle.bin\" Then

            ElseIf My.Computer.FileSystem.DirectoryExists(BR) Then

                If My.Computer.FileSystem.DirectoryExists(BR) Then


                    AddAndScan(BR)
                    ' DoEvents after each added folder keeps the form responsive during long walks
                    ' and lets a stop request be handled.
                    My.Application.DoEvents()
10:
                End If

            End If
20:
        Next
    End Sub

    ''' <summary>
    ''' Processes the files of every folder in ListBox1. For each folder it runs each pattern of
    ''' txtSearchSpec through DirectoryInfo.GetFiles and routes every found file to the branch for
    ''' the current Action value. All branches share the skip, cancel and throttling steps at labels
    ''' 15 and 16. Control moves by GoTo: label 5 takes the next pattern, 900 and 910 are the error
    ''' handlers for a folder and for a file, and 20 ends work on one folder. After the loop it
    ''' sizes Form36's description column in mode "8" and draws Form11's charts in mode "4".
    ''' </summary>
    Sub SecondB()
        On Error Resume Next
        ' Column 7 receives the sortable yyyyMMddHHmmss date string and is hidden with width 0.
        Form36.ListView1.Columns(7).Width = 0
        Dim fsMode As Integer = 0
        ' Fast_read (fsMode 1) makes every result row use the generic "Datei" icon instead of
        ' extracting icons. Full_Date switches the displayed date to a fixed day, month, year
        ' order.
        If Int(GetSetting("Operation Center x64 Platform", "Settings", "Fast_read", 0)) = 1 Then
            fsMode = 1
        End If
        Dim fullDate As Integer = 0
        If Int(GetSetting("Operation Center x64 Platform", "Settings", "Full_Date", 0)) = 1 Then
            fullDate = 1
        End If
        Dim tmpFileName As String
        Dim tmpIcon As Icon
        Dim tlic As Double
        Dim elic As TimeSpan
        Dim bfcache As String
        Dim actStep As Double
        Dim searchPattern As String
        ' tlic holds the time of the last DoEvents in milliseconds since a fixed epoch. The checks
        ' below call DoEvents at most once per second, which keeps the UI alive without paying for
        ' it on every file.
        elic = Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)
        tlic = elic.TotalMilliseconds

        bfcache = "app_"

        ' Percent of progress per folder for the status text: 5 folders give 25 per folder, so
        ' folder index 2 shows 50 %. With one folder or none the division is by zero or by -1, so
        ' the step is forced to 100.
        actStep = 100 / (ListBox1.Items.Count - 1)
        If (ListBox1.Items.Count <= 1) Then actStep = 100
        Dim vfc As Integer = 0
        For b = 0 To ListBox1.Items.Count - 1

            On Error Resume Next

            If Action.Text = "2" Then

                ' Progress text appears only for specific cleanup patterns; the catch-all specs
                ' listed here do not show it.
                If txtSearchSpec.Text <> "*.*" And
                txtSearchSpec.Text <> "*.*;" And
                txtSearchSpec.Text <> "file*.chk" Then

                    If Form1.lang.Text = "1" Then
                        Form4.Label4.Text = "Generating list of found files..." & Str(Fix(b * actStep)) & " %"
                    Else
                        Form4.Label4.Text = "Liste gefundener Dateien wird erstellt..." & Str(Fix(b * actStep)) & " %"
                    End If
                    ' The progress label refresh shares the once-per-second DoEvents throttle, so
                    ' the percentage is repainted at most once per second.
                    If (tlic + 1000) <= (Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
                        My.Application.DoEvents()
                        elic = Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)
                        tlic = elic.TotalMilliseconds
                    End If

                End If

            End If

            ' TextBox1 is a working copy of the pattern list that the block at label 5 consumes
            ' one entry at a time, so the full list is restored for every folder.
            TextBox1.Text = txtSearchSpec.Text

            ' Mode "4": the folder's bucket is the text up to the first backslash after the drive
            ' root, e.g. "C:\Users\name\Pictures\" gives "C:\Users\". A new bucket opens whenever
            ' this prefix differs from the previous folder's. The drive root itself (3 characters)
            ' never enters the loop, so its files stay in bucket 0. Because ListBox1 is ordered
            ' level by level, a prefix can come up again after another one and then opens a
            ' further bucket.
            If Action.Text = "4" Then
                For i = 4 To Len(ListBox1.Items.Item(b).ToString)
                    If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(ListBox1.Items.Item(b).ToString, i), 1) = "\" Then
                        If oldRootSubdir = Microsoft.VisualBasic.Left(ListBox1.Items.Item(b).ToString, i) Then
                            Exit For
                        Else
                            RootSubdirMax = RootSubdirMax + 1
                            RootSubdir(RootSubdirMax) = Microsoft.VisualBasic.Left(ListBox1.Items.Item(b).ToString, i)
                            oldRootSubdir = RootSubdir(RootSubdirMax)
                            If Form1.lang.Text = "1" Then
                                Form11.Label3.Text = "Determining size of " + RootSubdir(RootSubdirMax) + "..."
                            Else
                                Form11.Label3.Text = "Berechne Größe von " + RootSubdir(RootSubdirMax) + "..."
                            End If
                            Form11.Refresh()
                            Exit For
                        End If
                    End If
                Next
            End If

5:
            ' Pulls the next pattern out of TextBox1: the text before the first ";" becomes
            ' searchPattern and is removed together with the ";". For "*.tmp;*.bak" the first pass
            ' yields "*.tmp" and leaves "*.bak". The next pass finds no ";", takes "*.bak" and
            ' empties the box, and an empty box ends the folder at label 20.
            If Not TextBox1.Text = "" Then
                For i = 1 To Len(TextBox1.Text)
                    ConversionField.Text = TextBox1.Text
                    ConversionField.SelectionStart = i - 1
                    ConversionField.SelectionLength = 1
                    If ConversionField.SelectedText = ";" Then
                        TextBox1.SelectionStart = 0
                        TextBox1.SelectionLength = i - 1
                        searchPattern = TextBox1.SelectedText
                        TextBox1.SelectionLength = TextBox1.SelectionLength + 1
                        TextBox1.SelectedText = ""
                        GoTo 10
                    End If
                Next
                searchPattern = TextBox1.Text
                TextBox1.Text = ""
10:
                ' An empty entry, as between ";;", skips the file search and falls through to
                ' label 20, so patterns after it in the list are not used for this folder.
                If Not searchPattern = "" Then

                    ' While GetFiles runs, an error such as an unreadable folder jumps to 900,
                    ' which resumes at label 20 and moves on to the next folder. ListBox1 entries
                    ' end in a backslash, so full file paths below are built as folder & name.
                    On Error GoTo 900
                    Dim dirInfo As New DirectoryInfo(ListBox1.Items.Item(b).ToString)
                    For Each file As FileInfo In dirInfo.GetFiles(searchPattern)
                        tmpFileName = file.Name
                        ' From here on, an error while handling a file jumps to 910, which clears
                        ' it and resumes at label 15, so only that file is skipped.
                        On Error GoTo 910
                        If Not tmpFileName = "" Then

                            If Action.Text = "2" Then
                                ' Two log files are exempt by name. The extension rechecks below
                                ' exist because GetFiles also matches longer extensions when a
                                ' pattern's extension has three letters, so "*.bak" would also
                                ' return a ".bakup" file; only an exact ending is accepted.
                                If LCase(tmpFileName) = "st5unst.log" Then
                                Else
                                    If LCase(tmpFileName) = "st6unst.log" Then
                                    Else
                                        If searchPattern = "*.$$$" Then
                                            If LCase(Microsoft.VisualBasic.Right(tmpFileName, 4)) = ".$$$" Then
                                            Else
                                                GoTo 15
                                            End If
                                        End If
                                        If searchPattern = "*.bak" Then
                                            If LCase(Microsoft.VisualBasic.Right(tmpFileName, 4)) = ".bak" Then
                                            Else
                                                GoTo 15
                                            End If
                                        End If
                                        If searchPattern = "*.log" Then
                                            If LCase(Microsoft.VisualBasic.Right(tmpFileName, 4)) = ".log" Then
                                            Else
                                                GoTo 15
                                            End If
                                        End If
                                        If searchPattern = "*.log1" Then
                                            If LCase(Microsoft.VisualBasic.Right(tmpFileName, 5)) = ".log1" Then
                                            Else
                                                GoTo 15
                                            End If
                                        End If
                                        If searchPattern = "*.log2" Then
                                            If LCase(Microsoft.VisualBasic.Right(tmpFileName, 5)) = ".log2" Then
                                            Else
                                                GoTo 15
                                            End If
                                        End If
                                        If searchPattern = "*.old" Then
                                            If LCase(Microsoft.VisualBasic.Right(tmpFileName, 4)) = ".old" Then
                                            Else
                                                GoTo 15
                                            End If
                                        End If
                                        If searchPattern = "*.tmp" Then
                                            If LCase(Microsoft.VisualBasic.Right(tmpFileName, 4)) = ".tmp" Then
                                            Else
                                                GoTo 15
                                            End If
                                        End If
                                        ' With Form4's CheckBox2 checked, files last modified
                                        ' today or in the three days before are kept off the list
                                        ' by comparing short date strings against four dates.
                                        ' Files under WorkDir are never listed. The existence
                                        ' check drops entries that vanished since GetFiles ran,
                                        ' and items are added already ticked.
                                        If Form4.CheckBox2.Checked = True Then
                                            If FileDateTime(ListBox1.Items.Item(b).ToString & tmpFileName).ToShortDateString = Today.ToShortDateString Or FileDateTime(ListBox1.Items.Item(b).ToString & tmpFileName).ToShortDateString = Today.AddDays(-1).ToShortDateString Or FileDateTime(ListBox1.Items.Item(b).ToString & tmpFileName).ToShortDateString = Today.AddDays(-2).ToShortDateString Or FileDateTime(ListBox1.Items.Item(b).ToString & tmpFileName).ToShortDateString = Today.AddDays(-3).ToShortDateString Then
                                                GoTo 2000
                                            End If
                                            If LCase(Microsoft.VisualBasic.Left(ListBox1.Items.Item(b).ToString & tmpFileName, Len(WorkDir))) = LCase(WorkDir) Then
                                                GoTo 2000
                                            End If
                                            If My.Computer.FileSystem.FileExists(ListBox1.Items.Item(b).ToString & tmpFileName) Then
                                                Form4.CheckedListBox2.Items.Add(ListBox1.Items.Item(b).ToString & tmpFileName, True)
                                            End If
                                        Else
                                            If LCase(Microsoft.VisualBasic.Left(ListBox1.Items.Item(b).ToString & tmpFileName, Len(WorkDir))) = LCase(WorkDir) Then
                                                GoTo 2000
                                            End If
                                            If My.Computer.FileSystem.FileExists(ListBox1.Items.Item(b).ToString & tmpFileName) Then
                                                Form4.CheckedListBox2.Items.Add(ListBox1.Items.Item(b).ToString & tmpFileName, True)
                                            End If
                                        End If
                                    End If
                                End If
                            End If
2000:


                            ' Modes "3", "10" and "11" write to file number 9, which must already
                            ' be open for output when the search starts; a write error goes to 910
                            ' and skips the file.
                            If Action.Text = "3" Then PrintLine(9, ListBox1.Items.Item(b).ToString & tmpFileName)

                            If Action.Text = "4" Then
                                Dim tmplen As Object = 0
                                ' Each file counts toward at most one category, since the
                                ' extension lists do not overlap, and always toward the current
                                ' bucket. A 2,048-byte "a.JPG" adds 1 to cntImages, 2,048 to
                                ' cntImagesBytes and 2,048 to RootSubdirSize(RootSubdirMax).
                                tmplen = FileLen(ListBox1.Items.Item(b).ToString & tmpFileName)

                                If LCase(Microsoft.VisualBasic.Right(tmpFileName, 4)) = ".doc" Or LCase(Microsoft.VisualBasic.Right(tmpFileName, 4)) = ".xls" Or LCase(Microsoft.VisualBasic.Right(tmpFileName, 4)) = ".ppt" Or LCase(Microsoft.VisualBasic.Right(tmpFileName, 4)) = ".mdb" Or LCase(Microsoft.VisualBasic.Right(tmpFileName, 5)) = ".docx" Or LCase(Microsoft.VisualBasic.Right(tmpFileName, 5)) = ".xlsx" Or LCase(Microsoft.VisualBasic.Right(tmpFileName, 5)) = ".pptx" Or LCase(Microsoft.VisualBasic.Right(tmpFileName, 5)) = ".mdbx" Or LCase(Microsoft.VisualBasic.Right(tmpFileName, 6)) = ".accdb" Then
                                    cntDocs = cntDocs + 1
                                    cntDocsBytes = cntDocsBytes + tmplen
                                End If

                                If LCase(Microsoft.VisualBasic.Right(tmpFileName, 4)) = ".mp3" Or LCase(Microsoft.VisualBasic.Right(tmpFileName, 4)) = ".wav" Or LCase(Microsoft.VisualBasic.Right(tmpFileName, 4)) = ".wma" Or LCase(Microsoft.VisualBasic.Right(tmpFileName, 4)) = ".ogg" Then
                                    cntMusic = cntMusic + 1
                                    cntMusicBytes = cntMusicBytes + tmplen
                                End If

                                If LCase(Microsoft.VisualBasic.Right(tmpFileName, 4)) = ".bmp" Or LCase(Microsoft.VisualBasic.Right(tmpFileName, 4)) = ".dib" Or LCase(Microsoft.VisualBasic.Right(tmpFileName, 4)) = ".gif" Or LCase(Microsoft.VisualBasic.Right(tmpFileName, 4)) = ".png" Or LCase(Microsoft.VisualBasic.Right(tmpFileName, 4)) = ".jpg" Or LCase(Microsoft.VisualBasic.Right(tmpFileName, 4)) = ".jpe" Or LCase(Microsoft.VisualBasic.Right(tmpFileName, 5)) = ".jpeg" Or LCase(Microsoft.VisualBasic.Right(tmpFileName, 5)) = ".jfif" Or LCase(Microsoft.VisualBasic.Right(tmpFileName, 4)) = ".tif" Or LCase(Microsoft.VisualBasic.Right(tmpFileName, 5)) = ".tiff" Then
                                    cntImages = cntImages + 1
                                    cntImagesBytes = cntImagesBytes + tmplen
                                End If

                                ' ".rm" is tested on the last three characters, so "clip.rm"
                                ' counts as video while "clip.mp4" is matched by the
                                ' four-character tests.
                                If LCase(Microsoft.VisualBasic.Right(tmpFileName, 4)) = ".mts" Or LCase(Microsoft.VisualBasic.Right(tmpFileName, 4)) = ".mp4" Or LCase(Microsoft.VisualBasic.Right(tmpFileName, 4)) = ".avi" Or LCase(Microsoft.VisualBasic.Right(tmpFileName, 4)) = ".mov" Or LCase(Microsoft.VisualBasic.Right(tmpFileName, 4)) = ".ogv" Or LCase(Microsoft.VisualBasic.Right(tmpFileName, 4)) = ".flv" Or LCase(Microsoft.VisualBasic.Right(tmpFileName, 3)) = ".rm" Then
                                    cntVideos = cntVideos + 1
                                    cntVideosBytes = cntVideosBytes + tmplen
                                End If

                                RootSubdirSize(RootSubdirMax) = RootSubdirSize(RootSubdirMax) + tmplen

                            End If


                            If Action.Text = "5" Then
                                ' Mode "5" lists only files from folders under the temp folder,
                                ' with the same recent-date exclusion as mode "2" but without the
                                ' WorkDir test.
                                Dim localTemp As String = FileIO.SpecialDirectories.Temp
                                If Microsoft.VisualBasic.Right(localTemp, 1) = "\" Then
                                Else
                                    localTemp = localTemp & "\"
                                End If
                                If LCase(Microsoft.VisualBasic.Left(ListBox1.Items.Item(b).ToString, Len(localTemp))) = LCase(localTemp) Then
                                    If Form4.CheckBox2.Checked = True Then
                                        If FileDateTime(ListBox1.Items.Item(b).ToString & tmpFileName).ToShortDateString = Today.ToShortDateString Or FileDateTime(ListBox1.Items.Item(b).ToString & tmpFileName).ToShortDateString = Today.AddDays(-1).ToShortDateString Or FileDateTime(ListBox1.Items.Item(b).ToString & tmpFileName).ToShortDateString = Today.AddDays(-2).ToShortDateString Or FileDateTime(ListBox1.Items.Item(b).ToString & tmpFileName).ToShortDateString = Today.AddDays(-3).ToShortDateString Then
                                            GoTo 3000
                                        End If
                                        If My.Computer.FileSystem.FileExists(ListBox1.Items.Item(b).ToString & tmpFileName) Then
                                            Form4.CheckedListBox2.Items.Add(ListBox1.Items.Item(b).ToString & tmpFileName, True)
                                        End If
                                    Else
                                        If My.Computer.FileSystem.FileExists(ListBox1.Items.Item(b).ToString & tmpFileName) Then
                                            Form4.CheckedListBox2.Items.Add(ListBox1.Items.Item(b).ToString & tmpFileName, True)
                                        End If
                                    End If
                                End If
                            End If

3000:

                            ' Modes "6" and "7" run the same test: files in folders whose path
                            ' starts with SecurityField, compared case-insensitively, with the
                            ' recent-date exclusion when Form4's CheckBox2 is checked.
                            If Action.Text = "6" Then
                                If LCase(Microsoft.VisualBasic.Left(ListBox1.Items.Item(b).ToString, Len(SecurityField.Text))) = LCase(SecurityField.Text) Then
                                    If Form4.CheckBox2.Checked = True Then
                                        If FileDateTime(ListBox1.Items.Item(b).ToString & tmpFileName).ToShortDateString = Today.ToShortDateString Or FileDateTime(ListBox1.Items.Item(b).ToString & tmpFileName).ToShortDateString = Today.AddDays(-1).ToShortDateString Or FileDateTime(ListBox1.Items.Item(b).ToString & tmpFileName).ToShortDateString = Today.AddDays(-2).ToShortDateString Or FileDateTime(ListBox1.Items.Item(b).ToString & tmpFileName).ToShortDateString = Today.AddDays(-3).ToShortDateString Then
                                            GoTo 4000
                                        End If
                                        If My.Computer.FileSystem.FileExists(ListBox1.Items.Item(b).ToString & tmpFileName) Then
                                            Form4.CheckedListBox2.Items.Add(ListBox1.Items.Item(b).ToString & tmpFileName, True)
                                        End If
                                    Else
                                        If My.Computer.FileSystem.FileExists(ListBox1.Items.Item(b).ToString & tmpFileName) Then
                                            Form4.CheckedListBox2.Items.Add(ListBox1.Items.Item(b).ToString & tmpFileName, True)
                                        End If
                                    End If
                                End If
                            End If

4000:

                            If Action.Text = "7" Then
                                If LCase(Microsoft.VisualBasic.Left(ListBox1.Items.Item(b).ToString, Len(SecurityField.Text))) = LCase(SecurityField.Text) Then
                                    If Form4.CheckBox2.Checked = True Then
                                        If FileDateTime(ListBox1.Items.Item(b).ToString & tmpFileName).ToShortDateString = Today.ToShortDateString Or FileDateTime(ListBox1.Items.Item(b).ToString & tmpFileName).ToShortDateString = Today.AddDays(-1).ToShortDateString Or FileDateTime(ListBox1.Items.Item(b).ToString & tmpFileName).ToShortDateString = Today.AddDays(-2).ToShortDateString Or FileDateTime(ListBox1.Items.Item(b).ToString & tmpFileName).ToShortDateString = Today.AddDays(-3).ToShortDateString Then
                                            GoTo 4500
                                        End If
                                        If My.Computer.FileSystem.FileExists(ListBox1.Items.Item(b).ToString & tmpFileName) Then
                                            Form4.CheckedListBox2.Items.Add(ListBox1.Items.Item(b).ToString & tmpFileName, True)
                                        End If
                                    Else
                                        If My.Computer.FileSystem.FileExists(ListBox1.Items.Item(b).ToString & tmpFileName) Then
                                            Form4.CheckedListBox2.Items.Add(ListBox1.Items.Item(b).ToString & tmpFileName, True)
                                        End If
                                    End If
                                End If
                            End If

4500:

                            If Action.Text = "8" Then
                                ' Mode "8" filters by size in KB from Form36's TextBox3 and
                                ' TextBox4. The defaults 0 and 9999999999999 mean no limit, and
                                ' when both are in place the test is skipped; a minimum of 10
                                ' rejects files under 10,240 bytes. CLng widens the minimum before
                                ' the multiplication by 1024 so the product cannot overflow
                                ' Integer. Text that does not convert raises an error that is
                                ' handled at 910, so every file is then skipped.
                                Dim filesizeMin As Integer = 0
                                Dim filesizeMax As Long = 9999999999999
                                If Form36.TextBox3.Text = "" Then
                                Else
                                    filesizeMin = Form36.TextBox3.Text
                                End If
                                If Form36.TextBox4.Text = "" Then
                                Else
                                    filesizeMax = Form36.TextBox4.Text
                                End If

                                If filesizeMin = 0 And filesizeMax = 9999999999999 Then
                                Else
                                    If FileLen(ListBox1.Items.Item(b).ToString & tmpFileName) < CLng(filesizeMin) * 1024 Then
                                        GoTo 14
                                    End If
                                    If FileLen(ListBox1.Items.Item(b).ToString & tmpFileName) > filesizeMax * 1024 Then
                                        GoTo 14
                                    End If
                                End If

                                ' Hidden files are dropped unless Form36's CheckBox2 is checked.
                                If Form36.CheckBox2.Checked = True Then
                                Else
                                    If ((IO.File.GetAttributes(ListBox1.Items.Item(b).ToString & tmpFileName) And IO.FileAttributes.Hidden) = IO.FileAttributes.Hidden) Then
                                        GoTo 14
                                    End If
                                End If

                                ' The date filter matches the ComboBox text in either language.
                                ' "last 3 days" accepts today and the three days before (4 dates),
                                ' "last 7 days" 8 dates, and "last 30 days" 31 dates. "this year"
                                ' and "last year" compare the calendar year of the modification
                                ' time.
                                If Form36.ComboBox2.Text = "Keine Einschränkung" Or Form36.ComboBox2.Text = "No limitation" Then

                                Else


                                    If Form36.ComboBox2.Text = "heute" Or Form36.ComboBox2.Text = "today" Then
                                        If FileDateTime(ListBox1.Items.Item(b).ToString & tmpFileName).ToShortDateString = Today.ToShortDateString Then
                                        Else
                                            GoTo 14
                                        End If
                                    End If

                                    If Form36.ComboBox2.Text = "gestern" Or Form36.ComboBox2.Text = "yesterday" Then
                                        If FileDateTime(ListBox1.Items.Item(b).ToString & tmpFileName).ToShortDateString = Today.AddDays(-1).ToShortDateString Then
                                        Else
                                            GoTo 14
                                        End If
                                    End If

                                    If Form36.ComboBox2.Text = "in den letzten 3 Tagen" Or Form36.ComboBox2.Text = "in the last 3 days" Then
                                        If FileDateTime(ListBox1.Items.Item(b).ToString & tmpFileName).ToShortDateString = Today.ToShortDateString Or FileDateTime(ListBox1.Items.Item(b).ToString & tmpFileName).ToShortDateString = Today.AddDays(-1).ToShortDateString Or FileDateTime(ListBox1.Items.Item(b).ToString & tmpFileName).ToShortDateString = Today.AddDays(-2).ToShortDateString Or FileDateTime(ListBox1.Items.Item(b).ToString & tmpFileName).ToShortDateString = Today.AddDays(-3).ToShortDateString Then
                                        Else
                                            GoTo 14
                                        End If
                                    End If

                                    If Form36.ComboBox2.Text = "in den letzten 7 Tagen" Or Form36.ComboBox2.Text = "in the last 7 days" Then
                                        If FileDateTime(ListBox1.Items.Item(b).ToString & tmpFileName).ToShortDateString = Today.ToShortDateString Or FileDateTime(ListBox1.Items.Item(b).ToString & tmpFileName).ToShortDateString = Today.AddDays(-1).ToShortDateString Or FileDateTime(ListBox1.Items.Item(b).ToString & tmpFileName).ToShortDateString = Today.AddDays(-2).ToShortDateString Or FileDateTime(ListBox1.Items.Item(b).ToString & tmpFileName).ToShortDateString = Today.AddDays(-3).ToShortDateString Or FileDateTime(ListBox1.Items.Item(b).ToString & tmpFileName).ToShortDateString = Today.AddDays(-4).ToShortDateString Or FileDateTime(ListBox1.Items.Item(b).ToString & tmpFileName).ToShortDateString = Today.AddDays(-5).ToShortDateString Or FileDateTime(ListBox1.Items.Item(b).ToString & tmpFileName).ToShortDateString = Today.AddDays(-6).ToShortDateString Or FileDateTime(ListBox1.Items.Item(b).ToString & tmpFileName).ToShortDateString = Today.AddDays(-7).ToShortDateString Then
                                        Else
                                            GoTo 14
                                        End If
                                    End If

                                    If Form36.ComboBox2.Text = "in den letzten 30 Tagen" Or Form36.ComboBox2.Text = "in the last 30 days" Then
                                        Dim dtMatch As Integer = 0
                                        For dtc = 0 To 30
                                            If FileDateTime(ListBox1.Items.Item(b).ToString & tmpFileName).ToShortDateString = Today.AddDays(0 - dtc).ToShortDateString Then
                                                dtMatch = 1
                                            End If
                                        Next
                                        If dtMatch = 0 Then
                                            GoTo 14
                                        End If
                                    End If


                                    If Form36.ComboBox2.Text = "in diesem Jahr" Or Form36.ComboBox2.Text = "this year" Then
                                        If FileDateTime(ListBox1.Items.Item(b).ToString & tmpFileName).Year = Today.Year Then
                                        Else
                                            GoTo 14
                                        End If
                                    End If
                                    If Form36.ComboBox2.Text = "im letzten Jahr" Or Form36.ComboBox2.Text = "last year" Then
                                        If FileDateTime(ListBox1.Items.Item(b).ToString & tmpFileName).Year = Today.Year - 1 Then
                                        Else
                                            GoTo 14
                                        End If
                                    End If

                                End If
                                ' Content search: the file's text is loaded into Form36's
                                ' cacheField, and the row is kept only if TextBox2 occurs in it,
                                ' case-sensitively when CheckBox1 is checked.
                                If Len(Form36.TextBox2.Text) > 0 Then

                                    Form36.cacheField.Clear()


                                    ' DOCX and ODT files are ZIP archives, so the body part is
                                    ' extracted to a fixed temp file, loaded as plain text and
                                    ' stripped of tags with the non-greedy pattern "<.*?>";
                                    ' "<w:t>Hello</w:t>" becomes "Hello". The temp file is removed
                                    ' before and after use, and leaving the Using block by GoTo 12
                                    ' still disposes the archive. An archive with neither
                                    ' word/document.xml nor content.xml falls through and is read
                                    ' below as plain text.
                                    If Microsoft.VisualBasic.Right(LCase(tmpFileName), 5) = ".docx" Or Microsoft.VisualBasic.Right(LCase(tmpFileName), 4) = ".odt" Then

                                        If IO.File.Exists(FileIO.SpecialDirectories.Temp & "\~oc_search_docx.tmp") Then
                                            SetAttr(FileIO.SpecialDirectories.Temp & "\~oc_search_docx.tmp", vbNormal)
                                            IO.File.Delete(FileIO.SpecialDirectories.Temp & "\~oc_search_docx.tmp")
                                        End If

                                        Using archive As ZipArchive = System.IO.Compression.ZipFile.OpenRead(ListBox1.Items.Item(b).ToString & tmpFileName)

                                            For Each entry As ZipArchiveEntry In archive.Entries

                                                If LCase(entry.FullName.ToString) = "word/document.xml" Then

                                                    entry.ExtractToFile(FileIO.SpecialDirectories.Temp & "\~oc_search_docx.tmp", True)
                                                    Form36.cacheField.LoadFile(FileIO.SpecialDirectories.Temp & "\~oc_search_docx.tmp", RichTextBoxStreamType.PlainText)
                                                    Form36.cacheField.Text = System.Text.RegularExpressions.Regex.Replace(Form36.cacheField.Text, "<.*?>", String.Empty)
                                                    SetAttr(FileIO.SpecialDirectories.Temp & "\~oc_search_docx.tmp", vbNormal)
                                                    IO.File.Delete(FileIO.SpecialDirectories.Temp & "\~oc_search_docx.tmp")
                                                    GoTo 12

                                                End If

                                            Next

                                            For Each entry As ZipArchiveEntry In archive.Entries

                                                If LCase(entry.FullName.ToString) = "content.xml" Then

                                                    entry.ExtractToFile(FileIO.SpecialDirectories.Temp & "\~oc_search_docx.tmp", True)
                                                    Form36.cacheField.LoadFile(FileIO.SpecialDirectories.Temp & "\~oc_search_docx.tmp", RichTextBoxStreamType.PlainText)
                                                    Form36.cacheField.Text = System.Text.RegularExpressions.Regex.Replace(Form36.cacheField.Text, "<.*?>", String.Empty)
                                                    SetAttr(FileIO.SpecialDirectories.Temp & "\~oc_search_docx.tmp", vbNormal)
                                                    IO.File.Delete(FileIO.SpecialDirectories.Temp & "\~oc_search_docx.tmp")

                                                    GoTo 12

                                                End If

                                            Next
                                        End Using

                                    End If


                                    ' RTF is loaded as rich text so that cacheField.Text holds the
                                    ' visible text rather than RTF control words; every other file
                                    ' is read as plain text.
                                    If Microsoft.VisualBasic.Right(LCase(tmpFileName), 4) = ".rtf" Then
                                        Form36.cacheField.LoadFile(ListBox1.Items.Item(b).ToString & tmpFileName, RichTextBoxStreamType.RichText)
                                    Else
                                        Form36.cacheField.LoadFile(ListBox1.Items.Item(b).ToString & tmpFileName, RichTextBoxStreamType.PlainText)
                                    End If


12:

                                    If Form36.CheckBox1.Checked = True Then
                                        ' InStr returns a 1-based position, or 0 when the text is
                                        ' absent. This block is reached only with a non-empty
                                        ' TextBox2.
                                        If InStr(Form36.cacheField.Text, Form36.TextBox2.Text, vbBinaryCompare) > 0 Then
                                        Else
                                            GoTo 14
                                        End If
                                    Else
                                        If InStr(Form36.cacheField.Text, Form36.TextBox2.Text, vbTextCompare) > 0 Then
                                        Else
                                            GoTo 14
                                        End If

                                    End If
                                End If


                                ' Builds the display type from the extension: ".pdf" gives "PDF
                                ' file" or "PDF-Datei", with friendlier names substituted for TXT,
                                ' EXE and LNK.
                                Dim tmpFileInfo As FileInfo = My.Computer.FileSystem.GetFileInfo(ListBox1.Items.Item(b).ToString & tmpFileName)
                                Dim ftype As String
                                If tmpFileInfo.Extension = "" Then
                                    If Form1.lang.Text = "1" Then
                                        ftype = "File"
                                    Else
                                        ftype = "Datei"
                                    End If
                                Else
                                    If Form1.lang.Text = "1" Then
                                        ftype = UCase(Microsoft.VisualBasic.Right(tmpFileInfo.Extension, Len(tmpFileInfo.Extension) - 1)) & " file"
                                    Else
                                        ftype = UCase(Microsoft.VisualBasic.Right(tmpFileInfo.Extension, Len(tmpFileInfo.Extension) - 1)) & "-Datei"
                                    End If
                                End If

                                If Form1.lang.Text = "1" Then
                                    If ftype = "TXT file" Then ftype = "Text file"
                                    If ftype = "EXE file" Then ftype = "Application"
                                    If ftype = "LNK file" Then ftype = "Shortcut"
                                Else
                                    If ftype = "TXT-Datei" Then ftype = "Textdatei"
                                    If ftype = "EXE-Datei" Then ftype = "Anwendung"
                                    If ftype = "LNK-Datei" Then ftype = "Verknüpfung"
                                End If

                                Dim bytePadded As String = CStr(CDec(tmpFileInfo.Length))
                                Dim cnt As Integer
                                For cnt = 1 To 20 - Len(bytePadded)
                                    bytePadded = "0" & bytePadded
                                Next
                                ' byteFormat is the size with group separators for display.
                                ' sorthelper is the size padded to 20 digits (1234 becomes sixteen
                                ' zeros then "1234"), so a text sort of column 6 orders by size;
                                ' desc3 does the same for the date in column 7.
                                Dim byteFormat As String = CDec(tmpFileInfo.Length).ToString("n0")
                                ' A non-empty description on any result sets vfc, which later
                                ' decides whether the description column is shown.
                                Dim desc2 As String = Form36.getDescrFromFile(ListBox1.Items.Item(b).ToString, tmpFileName)
                                If Len(desc2) > 0 Then
                                    vfc = 1
                                End If
                                Dim sorthelper As String = tmpFileInfo.Length.ToString("D20")

                                ' In .NET custom formats "/" stands for the culture's date
                                ' separator, so the Full_Date form keeps a fixed day, month, year
                                ' order but uses local separators.
                                Dim dnBuffer As String = Strings.FormatDateTime(tmpFileInfo.LastWriteTime, DateFormat.ShortDate) + " " + Strings.FormatDateTime(tmpFileInfo.LastWriteTime, DateFormat.ShortTime)
                                If fullDate = 1 Then
                                    dnBuffer = tmpFileInfo.LastWriteTime.ToString("dd/MM/yyyy") + " " + Strings.FormatDateTime(tmpFileInfo.LastWriteTime, DateFormat.ShortTime)
                                End If

                                Dim desc3 As String = tmpFileInfo.LastWriteTime.ToString("yyyyMMddHHmmss")
                                ' bfcache is reset for every file because a ".lnk" switches it to
                                ' "lnk_".
                                bfcache = "app_"

                                ' Icons: with fsMode 1, or for a file without an extension, the
                                ' generic "Datei" icon is used. EXE and LNK files get their own
                                ' icon, cached under prefix + name + full path length, e.g.
                                ' "app_setup.exe" plus "20" for a 20-character path. All other
                                ' files share one icon per lowercase extension, taken from the
                                ' first such file found.
                                If fsMode = 1 Then

                                    Form36.ListView1.Items.Add(New ListViewItem({tmpFileName, ListBox1.Items.Item(b).ToString, byteFormat, ftype, dnBuffer, desc2, sorthelper, desc3, "", ""}, "Datei"))

                                Else
                                    If tmpFileInfo.Extension = "" Then
                                        Form36.ListView1.Items.Add(New ListViewItem({tmpFileName, ListBox1.Items.Item(b).ToString, byteFormat, ftype, dnBuffer, desc2, sorthelper, desc3, "", ""}, "Datei"))
                                    ElseIf tmpFileInfo.Extension.ToLower() = ".exe" Or tmpFileInfo.Extension.ToLower() = ".lnk" Then
                                        If tmpFileInfo.Extension.ToLower() = ".lnk" Then bfcache = "lnk_"
                                        If Not Form36.ImageList1.Images.ContainsKey(bfcache + tmpFileInfo.Name + Len(tmpFileInfo.FullName).ToString()) Then
                                            tmpIcon = System.Drawing.Icon.ExtractAssociatedIcon(tmpFileInfo.FullName)
                                            Form36.ImageList1.Images.Add(bfcache + tmpFileInfo.Name + Len(tmpFileInfo.FullName).ToString(), tmpIcon)
                                        End If
                                        Form36.ListView1.Items.Add(New ListViewItem({tmpFileName, ListBox1.Items.Item(b).ToString, byteFormat, ftype, dnBuffer, desc2, sorthelper, desc3, "", ""}, bfcache + tmpFileInfo.Name + Len(tmpFileInfo.FullName).ToString()))
                                    Else
                                        If Not Form36.ImageList1.Images.ContainsKey(tmpFileInfo.Extension.ToLower()) Then
                                            tmpIcon = System.Drawing.Icon.ExtractAssociatedIcon(tmpFileInfo.FullName)
                                            Form36.ImageList1.Images.Add(tmpFileInfo.Extension.ToLower(), tmpIcon)
                                        End If
                                        Form36.ListView1.Items.Add(New ListViewItem({tmpFileName, ListBox1.Items.Item(b).ToString, byteFormat, ftype, dnBuffer, desc2, sorthelper, desc3, "", ""}, tmpFileInfo.Extension.ToLower()))

                                    End If


                                End If
14:
                            End If

                            ' Mode "10" writes "name|folder" lines and leaves out hidden files
                            ' unless Show_Hidden was set. Form50's label is rewritten only when
                            ' the folder changes, so it is not repainted for every file.
                            If Action.Text = "10" Then
                                If My.Computer.FileSystem.FileExists(ListBox1.Items.Item(b).ToString & tmpFileName) Then
                                    If showHiddenFilesInAssistant = 1 Then
                                        PrintLine(9, tmpFileName & "|" & ListBox1.Items.Item(b).ToString)
                                    Else
                                        If ((IO.File.GetAttributes(ListBox1.Items.Item(b).ToString & tmpFileName) And IO.FileAttributes.Hidden) = IO.FileAttributes.Hidden) Then
                                        Else
                                            PrintLine(9, tmpFileName & "|" & ListBox1.Items.Item(b).ToString)
                                        End If
                                    End If


                                    If Form1.lang.Text = "1" Then
                                        If Form50.Label1.Text = "Scanning " + ListBox1.Items.Item(b).ToString Then

                                        Else
                                            Form50.Label1.Text = "Scanning " + ListBox1.Items.Item(b).ToString
                                        End If
                                    Else
                                        If Form50.Label1.Text = "Durchsuche " + ListBox1.Items.Item(b).ToString Then

                                        Else
                                            Form50.Label1.Text = "Durchsuche " + ListBox1.Items.Item(b).ToString
                                        End If
                                    End If
                                End If

                            End If
                            ' Mode "11" writes two lines per file: the folder, then the name.
                            If Action.Text = "11" Then
                                PrintLine(9, ListBox1.Items.Item(b).ToString)
                                PrintLine(9, tmpFileName)
                            End If
                        End If
15:
                        ' Per-file cancel check; setting GoOn reports that the run has stopped.
                        If CancelSearch.Text = "1" Then
                            GoOn.Text = "1"
                            Exit Sub
                        End If
                        GoTo 16
910:
                        ' Resume clears the error state so the next file can raise an error and be
                        ' handled again.
                        Resume 15
16:
                        ' Throttled DoEvents, at most once per second of wall time.
                        If (tlic + 1000) <= (Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
                            My.Application.DoEvents()
                            elic = Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)
                            tlic = elic.TotalMilliseconds
                        End If
                    Next
                    ' Back to label 5 for the next pattern of this folder.
                    GoTo 5
                End If
            End If
20:
            ' Per-folder cancel check, reached after the last pattern, after an empty pattern, or
            ' after an unreadable folder.
            If CancelSearch.Text = "1" Then
                GoOn.Text = "1"
                Exit Sub
            End If
            GoTo 21
900:
            Resume 20
21:
        Next

        ' Description column 5 is shown only if some result had a description. Its width is 300
        ' pixels, scaled when Form1's DPI measure is above 100 (150 gives 450); otherwise the
        ' column is hidden.
        If Action.Text = "8" Then
            If vfc = 1 Then
                Form36.ListView1.Columns(5).Width = 300
                If Not Form1.dpiMeasure.Width <= 100 Then
                    Form36.ListView1.Columns(5).Width = Form36.ListView1.Columns(5).Width * (Form1.dpiMeasure.Width / 100)
                End If


            Else
                Form36.ListView1.Columns(5).Width = 0
            End If
        End If

        ' Both flags set to "1" mark the run as finished.
        CancelSearch.Text = "1"
        GoOn.Text = "1"

        ' Mode "4" report. freeBytesAvailable comes from the drive whose name equals dirPath, so
        ' dirPath must be a drive root such as "C:\"; if no drive matches, it stays 0.
        If Action.Text = "4" Then
            On Error Resume Next
            Dim freeBytesAvailable As Int64 = 0
            For Each drvcMain As System.IO.DriveInfo In System.IO.DriveInfo.GetDrives()
                If LCase(drvcMain.ToString) = LCase(dirPath.Text) Then
                    freeBytesAvailable = drvcMain.TotalFreeSpace
                    Dim totalBytes As Int64 = drvcMain.TotalSize
                End If
            Next
            ' ttlBytes is the sum of scanned file sizes, not the drive's used space, so every
            ' percentage is relative to scanned bytes plus free space. tmpFactor turns bytes into
            ' percent: 60 GB scanned and 40 GB free give 100 per 100 GB, so a 30 GB bucket shows
            ' 30.00 %.
            Dim ttlBytes As Int64 = 0
            For i = 0 To RootSubdirMax
                ' The sum runs from bucket 0 through RootSubdirMax, so files lying in the drive
                ' root are included.
                ttlBytes = ttlBytes + RootSubdirSize(i)
            Next
            Dim tmpFactor As Double
            tmpFactor = 100 / (ttlBytes + freeBytesAvailable)
            Form11.TextBox1.Text = ""
            ' Bucket 0 is labelled as the drive root (the first two characters of dirPath plus
            ' "\"), the others by their prefix path. Sizes in MB use 1024^2 bytes, so 5,242,880
            ' bytes shows as 5 MB.
            For i = 0 To RootSubdirMax
                If i = 0 Then
                    If Form1.lang.Text = "1" Then
                        Form11.TextBox1.Text = Form11.TextBox1.Text + "Root Folder " + UCase(Microsoft.VisualBasic.Left(dirPath.Text, 2)) + "\  (" + Strings.Format(RootSubdirSize(i) / 1024 ^ 2, "0.#") + " MB, " + Strings.Format(tmpFactor * RootSubdirSize(i), "0.00") + " %)" + vbCr + vbLf
                    Else
                        Form11.TextBox1.Text = Form11.TextBox1.Text + "Stammordner " + UCase(Microsoft.VisualBasic.Left(dirPath.Text, 2)) + "\  (" + Strings.Format(RootSubdirSize(i) / 1024 ^ 2, "0.#") + " MB, " + Strings.Format(tmpFactor * RootSubdirSize(i), "0.00") + " %)" + vbCr + vbLf
                    End If
                Else
                    Form11.TextBox1.Text = Form11.TextBox1.Text + RootSubdir(i) + "  (" + Strings.Format(RootSubdirSize(i) / 1024 ^ 2, "0.#") + " MB, " + Strings.Format(tmpFactor * RootSubdirSize(i), "0.00") + " %)" + vbCr + vbLf
                End If
            Next
            If Form1.lang.Text = "1" Then
                Form11.TextBox1.Text = Form11.TextBox1.Text + "Free space  (" + Strings.Format(freeBytesAvailable / 1024 ^ 2, "0.#") + " MB, " + Strings.Format(tmpFactor * freeBytesAvailable, "0.00") + " %)"
            Else
                Form11.TextBox1.Text = Form11.TextBox1.Text + "Freier Speicherplatz  (" + Strings.Format(freeBytesAvailable / 1024 ^ 2, "0.#") + " MB, " + Strings.Format(tmpFactor * freeBytesAvailable, "0.00") + " %)"
            End If
            Dim ypos As Integer = 0
            ' maxhe is pixels per byte over the picture height. Each bucket is drawn as a band
            ' from its start to the bottom, and later bands paint over the lower part, so each
            ' band stays visible from its own start to the next one's. The next start is the
            ' running byte total times maxhe. Random colour channels are 64 plus 0 to 190, keeping
            ' backgrounds light under the black text.
            Dim maxhe As Double = (Form11.PictureBox1.Height - 1) / (ttlBytes + freeBytesAvailable)
            Dim pictureScale As New Bitmap(Form11.PictureBox1.Width, Form11.PictureBox1.Height)
            Dim fontMain As New Drawing.Font("Arial", 8)
            Dim brushMain As New SolidBrush(Color.Black)
            Using graphicsMain As Graphics = Graphics.FromImage(pictureScale)
                graphicsMain.Clear(Color.FromArgb(64 + Fix(Rnd() * 191), 64 + Fix(Rnd() * 191), 64 + Fix(Rnd() * 191)))

                Dim brushScale As Object
                Dim tmpHe As Long = 0
                For j = 0 To RootSubdirMax
                    tmpHe = 0
                    brushScale = New SolidBrush(Color.FromArgb(64 + Fix(Rnd() * 191), 64 + Fix(Rnd() * 191), 64 + Fix(Rnd() * 191)))
                    graphicsMain.FillRectangle(brushScale, 0, ypos, Form11.PictureBox1.Width - 1, Form11.PictureBox1.Height - 1 - ypos)
                    brushScale.Dispose()
                    ' RootSubdir(0) is never assigned, and Nothing compares equal to "" in VB, so
                    ' bucket 0 gets the root label.
                    If j = 0 And RootSubdir(j) = "" Then
                        If Form1.lang.Text = "1" Then
                            graphicsMain.DrawString("Root Folder " + UCase(Microsoft.VisualBasic.Left(dirPath.Text, 2)) + "\  (" + Strings.Format(tmpFactor * RootSubdirSize(j), "0.00") + " %)", fontMain, brushMain, 5, ypos)
                        Else
                            graphicsMain.DrawString("Stammordner " + UCase(Microsoft.VisualBasic.Left(dirPath.Text, 2)) + "\  (" + Strings.Format(tmpFactor * RootSubdirSize(j), "0.00") + " %)", fontMain, brushMain, 5, ypos)
                        End If
                    Else
                        graphicsMain.DrawString(RootSubdir(j) + "  (" + Strings.Format(tmpFactor * RootSubdirSize(j), "0.00") + " %)", fontMain, brushMain, 5, ypos)
                    End If
                    For i = 0 To j
                        tmpHe = tmpHe + RootSubdirSize(i)
                    Next
                    ypos = maxhe * tmpHe
                Next
                ' The free-space band starts after the total of all buckets and is drawn in
                ' Gainsboro.
                tmpHe = 0
                For i = 0 To RootSubdirMax
                    tmpHe = tmpHe + RootSubdirSize(i)
                Next
                ypos = maxhe * tmpHe
                brushScale = New SolidBrush(Color.Gainsboro)
                graphicsMain.FillRectangle(brushScale, 0, ypos, Form11.PictureBox1.Width - 1, Form11.PictureBox1.Height - 1 - ypos)
                brushScale.Dispose()
                If Form1.lang.Text = "1" Then
                    graphicsMain.DrawString("Free space  (" + Strings.Format(tmpFactor * freeBytesAvailable, "0.00") + " %)", fontMain, brushMain, 5, ypos)
                Else
                    graphicsMain.DrawString("Freier Speicherplatz  (" + Strings.Format(tmpFactor * freeBytesAvailable, "0.00") + " %)", fontMain, brushMain, 5, ypos)
                End If
            End Using
            fontMain.Dispose()
            brushMain.Dispose()
            ' The picture box keeps the bitmap for display, so it must stay undisposed while
            ' shown.
            Form11.PictureBox1.Image = pictureScale

            ' The 1000-pixel bar is measured in thousandths of ttlBytes. It is painted from the
            ' widest rectangle down, each narrower one covering the left part: yellow everything,
            ' then cyan up to all four categories, blue up to documents, images and music, green
            ' up to documents and images, and red for documents. With 1,000 MB scanned and 100
            ' document, 200 image, 50 music and 150 video MB, red spans 0–100, green to 300, blue
            ' to 350, cyan to 500 and yellow the rest.
            Dim pictureScaleTwo As New Bitmap(1000, 50)
            Using graphicsSecond As Graphics = Graphics.FromImage(pictureScaleTwo)
                graphicsSecond.Clear(Color.Gainsboro)
                ' The added and subtracted category totals cancel, so this width is (ttlBytes +
                ' free) in thousandths of ttlBytes, at least 1000 and therefore the full bar.
                Dim RectArea As New Rectangle(0, 0, Fix((cntDocsBytes + cntImagesBytes + cntMusicBytes + cntVideosBytes + ttlBytes + freeBytesAvailable - cntDocsBytes - cntImagesBytes - cntMusicBytes - cntVideosBytes) / (ttlBytes / 1000)), 49)
                Using barBrush As New SolidBrush(Color.FromArgb(255, 255, 64))
                    graphicsSecond.FillRectangle(barBrush, RectArea)
                End Using
                RectArea = New Rectangle(0, 0, Fix((cntDocsBytes + cntImagesBytes + cntMusicBytes + cntVideosBytes) / (ttlBytes / 1000)), 49)
                Using barBrush As New SolidBrush(Color.FromArgb(64, 255, 255))
                    graphicsSecond.FillRectangle(barBrush, RectArea)
                End Using
                RectArea = New Rectangle(0, 0, Fix((cntDocsBytes + cntImagesBytes + cntMusicBytes) / (ttlBytes / 1000)), 49)
                Using barBrush As New SolidBrush(Color.FromArgb(64, 64, 255))
                    graphicsSecond.FillRectangle(barBrush, RectArea)
                End Using
                RectArea = New Rectangle(0, 0, Fix((cntDocsBytes + cntImagesBytes) / (ttlBytes / 1000)), 49)
                Using barBrush As New SolidBrush(Color.FromArgb(64, 255, 64))
                    graphicsSecond.FillRectangle(barBrush, RectArea)
                End Using
                RectArea = New Rectangle(0, 0, Fix((cntDocsBytes) / (ttlBytes / 1000)), 49)
                Using barBrush As New SolidBrush(Color.FromArgb(255, 64, 64))
                    graphicsSecond.FillRectangle(barBrush, RectArea)
                End Using
            End Using
            Form11.PictureBox3.Image = pictureScaleTwo
            ' Legend text is appended to each label's existing caption. The plural suffix is "en"
            ' in German ("Dateien"), "s" in English ("files"), and empty for a count of exactly 1.
            Dim valueBuffer As String = "Datei"
            If Form1.lang.Text = "1" Then
                valueBuffer = "file"
            End If
            Dim langSpec As String = "en"
            If Form1.lang.Text = "1" Then
                langSpec = "s"
            End If
            If cntDocs = 1 Then
                langSpec = ""
            End If
            Form11.Label6.Text = Form11.Label6.Text + " " + Strings.Format(cntDocsBytes / 1024 ^ 2, "0.#") + " MB in" + Str(cntDocs) + " " + valueBuffer + langSpec + " (" + Strings.Format(cntDocsBytes * tmpFactor, "0.##") + " %)"
            langSpec = "en"
            If Form1.lang.Text = "1" Then
                langSpec = "s"
            End If
            If cntImages = 1 Then
                langSpec = ""
            End If
            Form11.Label7.Text = Form11.Label7.Text + " " + Strings.Format(cntImagesBytes / 1024 ^ 2, "0.#") + " MB in" + Str(cntImages) + " " + valueBuffer + langSpec + " (" + Strings.Format(cntImagesBytes * tmpFactor, "0.##") + " %)" + vbCr + vbLf
            langSpec = "en"
            If Form1.lang.Text = "1" Then
                langSpec = "s"
            End If
            If cntMusic = 1 Then
                langSpec = ""
            End If
            Form11.Label8.Text = Form11.Label8.Text + " " + Strings.Format(cntMusicBytes / 1024 ^ 2, "0.#") + " MB in" + Str(cntMusic) + " " + valueBuffer + langSpec + " (" + Strings.Format(cntMusicBytes * tmpFactor, "0.##") + " %)" + vbCr + vbLf

            langSpec = "en"
            If Form1.lang.Text = "1" Then
                langSpec = "s"
            End If
            If cntVideos = 1 Then
                langSpec = ""
            End If

            Form11.Label9.Text = Form11.Label9.Text + " " + Strings.Format(cntVideosBytes / 1024 ^ 2, "0.#") + " MB in" + Str(cntVideos) + " " + valueBuffer + langSpec + " (" + Strings.Format(cntVideosBytes * tmpFactor, "0.##") + " %)" + vbCr + vbLf

            ' Label10 shows the scanned bytes that fall in none of the four categories.
            Form11.Label10.Text = Form11.Label10.Text + " " + Strings.Format((ttlBytes - cntDocsBytes - cntImagesBytes - cntMusicBytes - cntVideosBytes) / 1024 ^ 2, "0.##") + " MB (" + Strings.Format((ttlBytes - cntDocsBytes - cntImagesBytes - cntMusicBytes - cntVideosBytes) * tmpFactor, "0.#") + " %)" + vbCr + vbLf

            Form11.Label5.Text = Form11.Label5.Text + " " + Strings.Format(freeBytesAvailable / 1024 ^ 2, "0.#") + " MB (" + Strings.Format(freeBytesAvailable * tmpFactor, "0.##") + " %)" + vbCr + vbLf
        End If
    End Sub

    ''' <summary>
    ''' Entry point of a run: resets state, lists folders level by level in ListBox1 and dispatches
    ''' on Action. Index 0 holds dirPath, and every later index is expanded once in order, so the
    ''' list grows while it is walked. The walk ends when the last appended folder has been
    ''' expanded: [C:\] becomes [C:\, C:\A\, C:\B\], then C:\A\ and C:\B\ are expanded in turn.
    ''' </summary>
    Sub cmdSearch_Click(sender As System.Object, e As System.EventArgs) Handles cmdSearch.Click
        On Error Resume Next
        ' CancelSearch is cleared first so a stop request from the previous run does not end this
        ' one at once.
        CancelSearch.Text = "0"
        showHiddenFilesInAssistant = 0
        If Int(GetSetting("Operation Center x64 Platform", "Settings", "Show_Hidden", 0)) = 1 Then
            showHiddenFilesInAssistant = 1
        End If

        lstFoundFiles.Items.Clear()

        DirCnt = 0
        DelCntV = 0
        DelCnt.Text = "0"
        ' Makes sure dirPath ends in a backslash, because AddAndScan compares every candidate
        ' against this text and SecondB appends file names straight to folder paths.
        ConversionField.Text = dirPath.Text
        ConversionField.SelectionStart = Len(dirPath.Text) - 1
        ConversionField.SelectionLength = 1


        If Microsoft.VisualBasic.Right(ConversionField.SelectedText, 1) = "\" Then
        Else
            dirPath.Text = dirPath.Text & "\"
        End If

        ' Removes one leading ";" from the pattern list so the first entry is not empty.
        txtSearchSpec.SelectionStart = 0
        txtSearchSpec.SelectionLength = 1
        If txtSearchSpec.SelectedText = ";" Then
            txtSearchSpec.SelectedText = ""
        End If
        txtSearchSpec.SelectionLength = 0

        ListBox1.Items.Clear()
        ListBox1.Items.Add(dirPath.Text)


        ' Modes "8" and "9" fill Form36's list, so its image list gets 32-bit colour, an icon size
        ' of the measured height divided by 1.2, and the generic "Datei" icon used by rows without
        ' their own icon.
        If Action.Text = "8" Or Action.Text = "9" Then
            Form36.ImageList1.ColorDepth = ColorDepth.Depth32Bit
            Form36.ImageList1.ImageSize = New Size(CInt(Fix(Form1.iconSizeMeasure.Height / 1.2)), CInt(Fix(Form1.iconSizeMeasure.Height / 1.2)))
            Dim tmpIcon As Icon = System.Drawing.Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath & "\File_ext")
            Form36.ImageList1.Images.Add("Datei", tmpIcon)
        End If


        Dim tmpdir As String = dirPath.Text
        ScanDir(tmpdir)
        Dim b As Object = 0

10:
        ' Index b starts at 1 because index 0 was expanded just above. When there are no
        ' subfolders, reading item 1 raises an error that On Error Resume Next passes over, and
        ' the loop test below then ends the walk.
        b = b + 1
        If Action.Text = "2" Then
            If Form1.lang.Text = "1" Then
                Form4.Label4.Text = "Please wait a moment – this process can take some minutes." + vbCr + vbLf + vbCr + vbLf + "Scanning " + ListBox1.Items.Item(b).ToString
            Else
                Form4.Label4.Text = "Bitte haben Sie einen Augenblick Geduld – dieser Vorgang kann mehrere Minuten beanspruchen." + vbCr + vbLf + vbCr + vbLf + "Durchsuche " + ListBox1.Items.Item(b).ToString
            End If
        End If

        ScanDir(ListBox1.Items.Item(b).ToString)

        ' DoEvents once per expanded folder lets a stop request set CancelSearch, which is checked
        ' right after.
        My.Application.DoEvents()
        If CancelSearch.Text = "1" Then
            GoOn.Text = "1"
            Exit Sub
        End If
        ' Continues while b is below the last index, which is re-read each time because ScanDir
        ' may have appended folders.
        If Not b < ListBox1.Items.Count - 1 Then
        Else
            GoTo 10
        End If
20:
        ' Mode "1" only builds the folder list, mode "9" searches descriptions, and every other
        ' mode processes files in SecondB.
        If Action.Text = "1" Then
            GoOn.Text = "1"
        Else
            If Action.Text = "9" Then

                searchinDescr()
            Else

                SecondB()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Mode "9": reads a Descriptions.oc file in each listed folder, whose lines alternate between
    ''' an entry name (a file or folder in that folder) and its description. It lists in Form36
    ''' every entry that still exists, passes the date and hidden filters, and whose description
    ''' matches Form36's TextBox1. File number 1 is used for reading and is closed after each
    ''' folder.
    ''' </summary>
    Sub searchinDescr()
        On Error Resume Next

        Dim fsMode As Integer = 0
        If Int(GetSetting("Operation Center x64 Platform", "Settings", "Fast_read", 0)) = 1 Then
            fsMode = 1
        End If
        Dim fullDate As Integer = 0
        If Int(GetSetting("Operation Center x64 Platform", "Settings", "Full_Date", 0)) = 1 Then
            fullDate = 1
        End If
        ' Folder entries use the "Ordner" icon key added here.
        Dim tmpIcon As Icon = System.Drawing.Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath & "\Folder.ico")
        Form36.ImageList1.Images.Add("Ordner", tmpIcon)

        Dim tmpRegisteredName As String
        Dim typeBuffer As String
        Dim LFB As String
        Dim bfcache As String
        bfcache = "app_"
        For scanner = 0 To ListBox1.Items.Count - 1
            If My.Computer.FileSystem.FileExists(ListBox1.Items.Item(scanner).ToString & "Descriptions.oc") Then
                FileOpen(1, ListBox1.Items.Item(scanner).ToString & "Descriptions.oc", OpenMode.Input)
                ' Entries are read in pairs before any test, so skipping one with GoTo 14 keeps
                ' the name and description lines aligned.
                While Not EOF(1)
                    Dim filename As String = LineInput(1)
                    Dim description As String = LineInput(1)
                    If Not IO.Directory.Exists(ListBox1.Items.Item(scanner).ToString & filename) And Not IO.File.Exists(ListBox1.Items.Item(scanner).ToString & filename) Then GoTo 14

                    If Form36.ComboBox2.Text = "Keine Einschränkung" Or Form36.ComboBox2.Text = "No limitation" Then

                    Else

                        If Form36.ComboBox2.Text = "heute" Or Form36.ComboBox2.Text = "today" Then
                            If FileDateTime(ListBox1.Items.Item(scanner).ToString & filename).ToShortDateString = Today.ToShortDateString Then
                            Else
                                GoTo 14
                            End If
                        End If

                        If Form36.ComboBox2.Text = "gestern" Or Form36.ComboBox2.Text = "yesterday" Then
                            If FileDateTime(ListBox1.Items.Item(scanner).ToString & filename).ToShortDateString = Today.AddDays(-1).ToShortDateString Then
                            Else
                                GoTo 14
                            End If
                        End If

                        If Form36.ComboBox2.Text = "in den letzten 3 Tagen" Or Form36.ComboBox2.Text = "in the last 3 days" Then
                            If FileDateTime(ListBox1.Items.Item(scanner).ToString & filename).ToShortDateString = Today.ToShortDateString Or FileDateTime(ListBox1.Items.Item(scanner).ToString & filename).ToShortDateString = Today.AddDays(-1).ToShortDateString Or FileDateTime(ListBox1.Items.Item(scanner).ToString & filename).ToShortDateString = Today.AddDays(-2).ToShortDateString Or FileDateTime(ListBox1.Items.Item(scanner).ToString & filename).ToShortDateString = Today.AddDays(-3).ToShortDateString Then
                            Else
                                GoTo 14
                            End If
                        End If

                        If Form36.ComboBox2.Text = "in den letzten 7 Tagen" Or Form36.ComboBox2.Text = "in the last 7 days" Then
                            If FileDateTime(ListBox1.Items.Item(scanner).ToString & filename).ToShortDateString = Today.ToShortDateString Or FileDateTime(ListBox1.Items.Item(scanner).ToString & filename).ToShortDateString = Today.AddDays(-1).ToShortDateString Or FileDateTime(ListBox1.Items.Item(scanner).ToString & filename).ToShortDateString = Today.AddDays(-2).ToShortDateString Or FileDateTime(ListBox1.Items.Item(scanner).ToString & filename).ToShortDateString = Today.AddDays(-3).ToShortDateString Or FileDateTime(ListBox1.Items.Item(scanner).ToString & filename).ToShortDateString = Today.AddDays(-4).ToShortDateString Or FileDateTime(ListBox1.Items.Item(scanner).ToString & filename).ToShortDateString = Today.AddDays(-5).ToShortDateString Or FileDateTime(ListBox1.Items.Item(scanner).ToString & filename).ToShortDateString = Today.AddDays(-6).ToShortDateString Or FileDateTime(ListBox1.Items.Item(scanner).ToString & filename).ToShortDateString = Today.AddDays(-7).ToShortDateString Then
                            Else
                                GoTo 14
                            End If
                        End If

                        If Form36.ComboBox2.Text = "in den letzten 30 Tagen" Or Form36.ComboBox2.Text = "in the last 30 days" Then
                            Dim dtMatch As Integer = 0
                            For dtc = 0 To 30
                                If FileDateTime(ListBox1.Items.Item(scanner).ToString & filename).ToShortDateString = Today.AddDays(0 - dtc).ToShortDateString Then
                                    dtMatch = 1
                                End If
                            Next
                            If dtMatch = 0 Then
                                GoTo 14
                            End If
                        End If

                        If Form36.ComboBox2.Text = "in diesem Jahr" Or Form36.ComboBox2.Text = "this year" Then
                            If FileDateTime(ListBox1.Items.Item(scanner).ToString & filename).Year = Today.Year Then
                            Else
                                GoTo 14
                            End If
                        End If
                        If Form36.ComboBox2.Text = "im letzten Jahr" Or Form36.ComboBox2.Text = "last year" Then
                            If FileDateTime(ListBox1.Items.Item(scanner).ToString & filename).Year = Today.Year - 1 Then
                            Else
                                GoTo 14
                            End If
                        End If

                    End If

                    ' Hidden entries are dropped unless Form36's CheckBox2 is checked, as in mode
                    ' "8".
                    If Form36.CheckBox2.Checked = True Then
                    Else
                        If ((IO.File.GetAttributes(ListBox1.Items.Item(scanner).ToString & filename) And IO.FileAttributes.Hidden) = IO.FileAttributes.Hidden) Then
                            GoTo 14
                        End If
                    End If

                    Dim hasMatch As Integer = 0
                    ' A search text that starts with a quote, or ends with "*" without starting
                    ' with "*", matches only at the start of the description; otherwise it matches
                    ' anywhere. Quotes and stars are removed and case is ignored in both cases.
                    ' "tax*" matches "Tax return" but not "My tax", while "tax" matches both. An
                    ' empty search text makes InStr return 1, so every existing entry is listed.
                    If Microsoft.VisualBasic.Left(Form36.TextBox1.Text, 1) = """" Or (Microsoft.VisualBasic.Right(Form36.TextBox1.Text, 1) = "*" And Not Microsoft.VisualBasic.Left(Form36.TextBox1.Text, 1) = "*") Then
                        If LCase(Microsoft.VisualBasic.Left(description, Len(Form36.TextBox1.Text.Replace("""", "").Replace("*", "")))) = LCase(Form36.TextBox1.Text).Replace("""", "").Replace("*", "") Then hasMatch = 1
                    Else
                        hasMatch = InStr(LCase(" " + description), LCase(Form36.TextBox1.Text.Replace("""", "").Replace("*", "")), vbTextCompare)
                    End If

                    If hasMatch > 0 Then

                        Dim tmpFileInfo As FileInfo = My.Computer.FileSystem.GetFileInfo(ListBox1.Items.Item(scanner).ToString & filename)
                        Dim ftype As String
                        If tmpFileInfo.Extension = "" Then
                            If Form1.lang.Text = "1" Then
                                ftype = "File"
                            Else
                                ftype = "Datei"
                            End If
                        Else
                            If Form1.lang.Text = "1" Then
                                ftype = UCase(Microsoft.VisualBasic.Right(tmpFileInfo.Extension, Len(tmpFileInfo.Extension) - 1)) & " file"
                            Else
                                ftype = UCase(Microsoft.VisualBasic.Right(tmpFileInfo.Extension, Len(tmpFileInfo.Extension) - 1)) & "-Datei"
                            End If
                        End If

                        If Form1.lang.Text = "1" Then
                            If ftype = "TXT file" Then ftype = "Text file"
                            If ftype = "EXE file" Then ftype = "Application"
                            If ftype = "LNK file" Then ftype = "Shortcut"
                        Else
                            If ftype = "TXT-Datei" Then ftype = "Textdatei"
                            If ftype = "EXE-Datei" Then ftype = "Anwendung"
                            If ftype = "LNK-Datei" Then ftype = "Verknüpfung"
                        End If

                        ' An entry that is a folder is typed as Folder, and in the generic icon
                        ' cases it uses the "Ordner" key.
                        LFB = "Datei"
                        If IO.Directory.Exists(ListBox1.Items.Item(scanner).ToString & filename) Then
                            If Form1.lang.Text = "1" Then
                                ftype = "Folder"
                            Else
                                ftype = "Ordner"
                            End If
                            LFB = "Ordner"
                        End If

                        Dim bytePadded As String = CStr(CDec(tmpFileInfo.Length))
                        For cnt = 1 To 20 - Len(bytePadded)
                            bytePadded = "0" & bytePadded
                        Next

                        Dim byteFormat As String = CDec(tmpFileInfo.Length).ToString("n0")
                        ' The description fills column 5 and typeBuffer the size sort key in
                        ' column 6, matching the column layout SecondB uses.
                        tmpRegisteredName = description
                        typeBuffer = tmpFileInfo.Length.ToString("D20")

                        Dim dnBuffer As String = Strings.FormatDateTime(tmpFileInfo.LastWriteTime, DateFormat.ShortDate) + " " + Strings.FormatDateTime(tmpFileInfo.LastWriteTime, DateFormat.ShortTime)
                        If fullDate = 1 Then
                            dnBuffer = tmpFileInfo.LastWriteTime.ToString("dd/MM/yyyy") + " " + Strings.FormatDateTime(tmpFileInfo.LastWriteTime, DateFormat.ShortTime)
                        End If

                        Dim desc3 As String = tmpFileInfo.LastWriteTime.ToString("yyyyMMddHHmmss")
                        bfcache = "app_"

                        ' Same icon rules as in SecondB, except that the generic key is LFB so
                        ' folders keep the folder icon.
                        If fsMode = 1 Then

                            Form36.ListView1.Items.Add(New ListViewItem({filename, ListBox1.Items.Item(scanner).ToString, byteFormat, ftype, dnBuffer, tmpRegisteredName, typeBuffer, desc3, "", ""}, LFB))

                        Else
                            If tmpFileInfo.Extension = "" Then
                                Form36.ListView1.Items.Add(New ListViewItem({filename, ListBox1.Items.Item(scanner).ToString, byteFormat, ftype, dnBuffer, tmpRegisteredName, typeBuffer, desc3, "", ""}, LFB))
                            ElseIf tmpFileInfo.Extension.ToLower() = ".exe" Or tmpFileInfo.Extension.ToLower() = ".lnk" Then
                                If tmpFileInfo.Extension.ToLower() = ".lnk" Then bfcache = "lnk_"
                                If Not Form36.ImageList1.Images.ContainsKey(bfcache + tmpFileInfo.Name + Len(tmpFileInfo.FullName).ToString()) Then
                                    tmpIcon = System.Drawing.Icon.ExtractAssociatedIcon(tmpFileInfo.FullName)
                                    Form36.ImageList1.Images.Add(bfcache + tmpFileInfo.Name + Len(tmpFileInfo.FullName).ToString(), tmpIcon)
                                End If
                                Form36.ListView1.Items.Add(New ListViewItem({filename, ListBox1.Items.Item(scanner).ToString, byteFormat, ftype, dnBuffer, tmpRegisteredName, typeBuffer, desc3, "", ""}, bfcache + tmpFileInfo.Name + Len(tmpFileInfo.FullName).ToString()))
                            Else

                                If Not Form36.ImageList1.Images.ContainsKey(tmpFileInfo.Extension.ToLower()) Then
                                    tmpIcon = System.Drawing.Icon.ExtractAssociatedIcon(tmpFileInfo.FullName)
                                    Form36.ImageList1.Images.Add(tmpFileInfo.Extension.ToLower(), tmpIcon)
                                End If
                                Form36.ListView1.Items.Add(New ListViewItem({filename, ListBox1.Items.Item(scanner).ToString, byteFormat, ftype, dnBuffer, tmpRegisteredName, typeBuffer, desc3, "", ""}, tmpFileInfo.Extension.ToLower()))

                            End If
                        End If

                    End If
14:
                End While
                ' FileClose releases file number 1 before the next folder's Descriptions.oc is
                ' opened under the same number.
                FileClose(1)
            End If

        Next
        ' The description column is always shown here because it holds the matched text; DPI
        ' scaling is the same as in SecondB.
        Form36.ListView1.Columns(5).Width = 300
        If Not Form1.dpiMeasure.Width <= 100 Then
            Form36.ListView1.Columns(5).Width = Form36.ListView1.Columns(5).Width * (Form1.dpiMeasure.Width / 100)
        End If
        ' Signals the end of the run; CancelSearch is left unchanged.
        GoOn.Text = "1"
    End Sub

    Private Sub Form3_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
