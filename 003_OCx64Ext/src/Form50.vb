' Runs a cancellable scan for files that share a name inside a folder tree, then hands the result
' to Form51 as a list. Timer1_Tick drives the whole job. It clears leftover temp files and has
' Form3 search with the folder and pattern taken from Form49. It then reads ~fileop.tmp back,
' sorts it so equal names sit together, and rewrites it with only the repeated names. Each
' remaining "name|folder" line becomes a ListView row with size, type, date, description and icon.
' The abbruch flag, set by the Cancel button, is polled at DoEvents checkpoints between stages,
' while Timer2 keeps a minute-resolution timestamp in the registry until the form closes.
Imports System.IO

Public Class Form50

    ''' <summary>
    ''' Cancel flag, 0 or 1: set by Button1 and checked after each DoEvents in Timer1_Tick. It is
    ''' reset by initForm and after a finished scan.
    ''' </summary>
    Dim abbruch = 0
    Dim lastTS As String
    ''' <summary>
    ''' Folder that holds the ~fileop temp files, always ending in a backslash so names can be
    ''' appended directly.
    ''' </summary>
    Dim WorkDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"

    Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    ''' <summary>
    ''' Prepares the form before a scan: it resets the cancel flag, switches captions to English
    ''' when Form1.lang is "1", and takes Form60's colour when its theme is on. It also stores the
    ''' first HH:mm timestamp that Timer2 later refreshes.
    ''' </summary>
    Sub initForm()

        abbruch = 0

        If Form1.lang.Text = "1" Then
            Me.Text = "Find Multiple Existing Files"
            Button1.Text = "Cancel"
            Label1.Text = "Scanning..."
        End If


        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
        End If

        lastTS = Microsoft.VisualBasic.Left(TimeString, 5)
        SaveSetting("Operation Center x64 Platform", "Timestamp", "multiple", lastTS)

    End Sub

    ''' <summary>
    ''' Clears both temp files before a scan; errors from DeleteFile are suppressed, so success is
    ''' judged only by checking existence again.
    ''' </summary>
    Sub fileOpSecurity()

        On Error Resume Next

        If My.Computer.FileSystem.FileExists(WorkDir & "~fileop0.tmp") Or My.Computer.FileSystem.FileExists(WorkDir & "~fileop.tmp") Then

            My.Computer.FileSystem.DeleteFile(WorkDir & "~fileop0.tmp")
            My.Computer.FileSystem.DeleteFile(WorkDir & "~fileop.tmp")

            ' If either file survived deletion, the user is told and the program is terminated at
            ' once by End.
            If My.Computer.FileSystem.FileExists(WorkDir & "~fileop0.tmp") Or My.Computer.FileSystem.FileExists(WorkDir & "~fileop.tmp") Then

                If Form1.lang.Text = "1" Then
                    MsgBox("An error occurred. Operation Center must be closed as a precaution.",
                 MsgBoxStyle.Critical, Me.Text)
                Else
                    MsgBox("Es trat ein Fehler auf. Operation Center muss sicherheitshalber beendet werden.", MsgBoxStyle.Critical, Me.Text)
                End If

                End
                Application.Exit()

            End If

        End If

    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick

        On Error Resume Next

        ' Timer1 is a one-shot trigger for the scan, and Timer2 starts the timestamp refresh for
        ' its duration.
        Timer1.Enabled = False
        Timer2.Enabled = True
        Call fileOpSecurity()
        Application.DoEvents()
        If abbruch = 1 Then GoTo out
        ' Channel 9 is opened on the temp file and given a fixed first line, then kept open across
        ' Form3's search and closed only after cmdSearch_Click returns.
        FileOpen(9, WorkDir & "~fileop.tmp", OpenMode.Output)
        PrintLine(9, "_?????")
        Form3.Close()

        Form3.dirPath.Text = Form49.TextBox1.Text
        ' Forces a trailing backslash, e.g. "C:\Data" becomes "C:\Data\", because later paths are
        ' built as folder & name.
        If Microsoft.VisualBasic.Right(Form3.dirPath.Text, 1) = "\" Then
        Else
            Form3.dirPath.Text = Form3.dirPath.Text & "\"
        End If

        Form3.txtSearchSpec.Text = Form49.TextBox2.Text

        ' Action "10" selects the mode Form3's search runs in for this caller.
        Form3.Action.Text = "10"
        Form3.cmdSearch_Click(Me, e)
        FileClose(9)

        Application.DoEvents()
        If abbruch = 1 Then GoTo out

        ' First pass only counts lines so the array can be sized before the second pass fills it.
        Dim filecount As Integer = 0
        FileOpen(9, WorkDir & "~fileop.tmp", OpenMode.Input)
        Do Until EOF(9)
            LineInput(9)
            filecount += 1
        Loop
        FileClose(9)

        Application.DoEvents()
        If abbruch = 1 Then GoTo out

        Dim scrambled(filecount) As String
        Dim counter As Integer = 0

        FileOpen(9, WorkDir & "~fileop.tmp", OpenMode.Input)
        Do Until EOF(9)
            scrambled(counter) = LineInput(9)
            counter += 1
        Loop
        FileClose(9)

        ' Icon size follows the font-size setting (default 8, plus 2). If the measured label is 24
        ' px high, icons become Fix(24/1.2) = 20 px square.
        Dim ICONsizein As String = GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)
        Form1.iconSizeMeasure.Font = New Font(Form51.ListView1.Font.Name, ICONsizein + 2)

        Dim largeImageList1 As New ImageList
        largeImageList1.ColorDepth = ColorDepth.Depth32Bit
        Form51.ListView1.SmallImageList = largeImageList1
        largeImageList1.ImageSize = New Drawing.Size(CInt(Fix(Form1.iconSizeMeasure.Height / 1.2)), CInt(Fix(Form1.iconSizeMeasure.Height / 1.2)))

        If Form1.lang.Text = "1" Then
            Label1.Text = "Creating the list of multiple existing files..."
        Else
            Label1.Text = "Die Liste mehrfach vorhandener Dateien wird erstellt..."
        End If

        Application.DoEvents()
        If abbruch = 1 Then GoTo out
        ' Sorting whole "name|folder" lines places entries with the same name next to each other,
        ' which the pairwise loop below relies on.
        System.Array.Sort(scrambled)

        Application.DoEvents()
        If abbruch = 1 Then GoTo out

        Dim tmp As String = ""
        FileOpen(9, WorkDir & "~fileop.tmp", OpenMode.Output)


        Dim strName As String
        Dim strName1 As Array, strName2 As String()


        ' Compares each line with the one before by the name part, ignoring case, and writes every
        ' member of a run of equal names. strName remembers the last written name so the first
        ' member of a group is written only once. Example: sorted a.txt|C:\x\, a.txt|C:\y\,
        ' a.txt|C:\z\. The pair (x,y) writes x and y; the pair (y,z) skips y because strName is
        ' already a.txt, and writes z.
        For i = 1 To counter

            'Code to handle any "name"

            strName1 = scrambled(i - 1).Split("|")
            strName2 = scrambled(i).Split("|")

            If LCase(strName1(0).ToString) <> LCase(strName2(0).ToString) Then
                GoTo nextRecord
            End If

            If LCase(strName) <> LCase(strName2(0).ToString) Then
                PrintLine(9, strName1(0).ToString & "|" & strName1(1).ToString)
            End If

            strName = strName2(0).ToString

            ' For the first pair, the second line is written only if it also equals the third line
            ' as a whole, ignoring case.
            If i = 1 Then
                If LCase(scrambled(1)) <> LCase(scrambled(2)) Then GoTo nextRecord
            End If

            PrintLine(9, strName2(0).ToString & "|" & strName2(1).ToString)


nextRecord:
        Next

        FileClose(9)

        Application.DoEvents()
        If abbruch = 1 Then GoTo out

        Dim fast_read As Integer = 0

        ' Fast_read = 1 skips extracting icons from found files, and every row uses the generic
        ' "Datei" icon.
        If GetSetting("Operation Center x64 Platform", "Settings", "Fast_read", 0) = 1 Then
            fast_read = 1
        End If

        Dim fullDate As Integer = 0

        If GetSetting("Operation Center x64 Platform", "Settings", "Full_Date", 0) = 1 Then
            fullDate = 1
        End If

        If fast_read = 0 Then
            ' Seeds the image list with stock icons taken from the File_ext files in the
            ' application folder. "Datei" and ".ico" share one icon, and ".bmp" and ".dib" share
            ' the other. Since the keys already exist, these extensions are never extracted from
            ' the found files.
            Dim ico As System.Drawing.Icon = System.Drawing.Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath & "\File_ext")
            largeImageList1.Images.Add("Datei", ico)
            largeImageList1.Images.Add(".ico", ico)
            ico = System.Drawing.Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath & "\File_ext.bmp")
            largeImageList1.Images.Add(".bmp", ico)
            largeImageList1.Images.Add(".dib", ico)
        Else
            Dim ico As System.Drawing.Icon = System.Drawing.Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath & "\File_ext")
            largeImageList1.Images.Add("Datei", ico)
        End If

        Dim descrFound As Integer = 0


        Dim Art As String
        Dim Größe As String
        Dim Geändert As String
        Dim iconPrefix As String = "app_"

        Form51.ListView1.Items.Clear()

        FileOpen(9, WorkDir & "~fileop.tmp", OpenMode.Input)
        Do Until EOF(9)

            tmp = LineInput(9)
            Dim nameC As String() = tmp.Split("|")

            ' Rebuilds the full path as folder plus name, the reverse of the name|folder order in
            ' the line.
            Dim finfo As FileInfo = My.Computer.FileSystem.GetFileInfo(nameC(1).ToString & nameC(0).ToString)

            If finfo.Extension = "" Then
                If Form1.lang.Text = "1" Then
                    Art = "File"
                Else
                    Art = "Datei"
                End If
            Else
                If Form1.lang.Text = "1" Then
                    ' Type text comes from the extension without its dot, e.g. ".txt" gives "TXT
                    ' file", which the mapping below turns into "Text file".
                    Art = UCase(Microsoft.VisualBasic.Right(finfo.Extension, Len(finfo.Extension) - 1)) & " file"
                Else
                    Art = UCase(Microsoft.VisualBasic.Right(finfo.Extension, Len(finfo.Extension) - 1)) & "-Datei"
                End If

            End If

            If Form1.lang.Text = "1" Then
                If Art = "TXT file" Then Art = "Text file"
                If Art = "EXE file" Then Art = "Application"
                If Art = "LNK file" Then Art = "Shortcut"
            Else
                If Art = "TXT-Datei" Then Art = "Textdatei"
                If Art = "EXE-Datei" Then Art = "Anwendung"
                If Art = "LNK-Datei" Then Art = "Verknüpfung"
            End If

            Größe = ""
            Geändert = ""
            ' Display size uses group separators, e.g. 1234567 becomes "1,234,567" in a culture
            ' that uses commas.
            Größe = finfo.Length.ToString("n0")


            ' Any non-empty description sets descrFound, which later decides whether the
            ' description column is shown.
            Dim DESCRETION As String = getDescrFromFile(nameC(1).ToString, nameC(0).ToString)
            If Len(DESCRETION) > 0 Then
                descrFound = 1
            End If


            Dim Größe1 As String = ""
            ' Zero-padding to 20 digits makes text order match numeric order, e.g. 1234 becomes
            ' "00000000000000001234"; this hidden column serves sorting.
            Größe1 = finfo.Length.ToString("D20") 'fix the size so it sorts
            Geändert = FormatDateTime(finfo.LastWriteTime, DateFormat.ShortDate) &
            " " & FormatDateTime(finfo.LastWriteTime, DateFormat.ShortTime)

            If fullDate = 1 Then
                ' In this custom format "/" is the culture's date separator, so the day-month-year
                ' order is fixed but the separator may vary.
                Geändert = finfo.LastWriteTime.ToString("dd/MM/yyyy") & " " & FormatDateTime(finfo.LastWriteTime, DateFormat.ShortTime)
            End If

            Dim Geändert1 As String = ""
            ' Fixed-width year-to-second digits sort as text in time order, for the hidden date
            ' column.
            Geändert1 = finfo.LastWriteTime.ToString("yyyyMMddHHmmss")
            iconPrefix = "app_"

            If fast_read = 0 Then
                If finfo.Extension.ToLower = ".exe" Or finfo.Extension.ToLower = ".lnk" Then
                    If finfo.Extension.ToLower = ".lnk" Then iconPrefix = "lnk_"
                    ' EXE and LNK icons are cached per file under prefix + name + full-path
                    ' length. For example, "C:\a\tool.exe" gives "app_tool.exe13". Other types
                    ' share one icon per lowercase extension.
                    If largeImageList1.Images.ContainsKey(iconPrefix & finfo.Name & Len(finfo.FullName).ToString) = False Then
                        Dim ico As System.Drawing.Icon = System.Drawing.Icon.ExtractAssociatedIcon(finfo.FullName)
                        largeImageList1.Images.Add(iconPrefix & finfo.Name & Len(finfo.FullName).ToString, ico)
                    End If
                Else
                    If largeImageList1.Images.ContainsKey(finfo.Extension.ToLower) = False Then
                        Dim ico As System.Drawing.Icon = System.Drawing.Icon.ExtractAssociatedIcon(finfo.FullName)
                        largeImageList1.Images.Add(finfo.Extension.ToLower, ico)
                    End If
                End If
            End If

            If fast_read = 1 Then
                ' Row layout: name, folder, size, type, modified, description, two empty fields,
                ' size sort key, date sort key, two empty fields. The last argument is the
                ' image-list key.
                Form51.ListView1.Items.Add(New ListViewItem(New String() {nameC(0).ToString, nameC(1).ToString, Größe, Art, Geändert, DESCRETION, "", "", Größe1, Geändert1, "", ""}, "Datei"))
            Else

                If finfo.Extension = "" Then
                    Form51.ListView1.Items.Add(New ListViewItem(New String() {nameC(0).ToString, nameC(1).ToString, Größe, Art, Geändert, DESCRETION, "", "", Größe1, Geändert1, "", ""}, "Datei"))
                Else
                    If finfo.Extension.ToLower = ".exe" Or finfo.Extension.ToLower = ".lnk" Then
                        Form51.ListView1.Items.Add(
                       New ListViewItem(New String() {nameC(0).ToString, nameC(1).ToString, Größe, Art, Geändert, DESCRETION, "", "", Größe1, Geändert1, "", ""}, iconPrefix & finfo.Name & Len(finfo.FullName).ToString))
                    Else
                        Form51.ListView1.Items.Add(
                        New ListViewItem(New String() {nameC(0).ToString, nameC(1).ToString, Größe, Art, Geändert, DESCRETION, "", "", Größe1, Geändert1, "", ""}, finfo.Extension.ToLower))

                    End If
                End If
            End If


        Loop

        FileClose(9)
        ' The temp file is removed only after a completed pass; cancelled runs leave it for
        ' fileOpSecurity to clear next time.
        My.Computer.FileSystem.DeleteFile(WorkDir & "~fileop.tmp")

        Application.DoEvents()
        abbruch = 0


' Reached both after normal completion (abbruch already reset) and from any cancel checkpoint.
out:
        ' form quit
        If abbruch = 1 Then

            If Form1.lang.Text = "1" Then
                MsgBox("Cancelled by user.",
             MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Abbruch durch Nutzer.", MsgBoxStyle.Critical, Me.Text)
            End If

            ' Cancelling ends the whole application, not just this form.
            Application.Exit()

        Else
            If descrFound = 1 Then
                ' The description column is 300 px, scaled by dpiMeasure width over 100, e.g. 150
                ' gives 450.
                Form51.ListView1.Columns(5).Width = 300
                If Form1.dpiMeasure.Width > 100 Then
                    Form51.ListView1.Columns(5).Width = Form51.ListView1.Columns(5).Width * (Form1.dpiMeasure.Width / 100)
                End If
            Else
                ' Without any descriptions, the name and folder columns gain 100 px each and the
                ' description column is hidden.
                Form51.ListView1.Columns(0).Width = Form51.ListView1.Columns(0).Width + 100
                Form51.ListView1.Columns(1).Width = Form51.ListView1.Columns(1).Width + 100
                Form51.ListView1.Columns(5).Width = 0
            End If
            Me.Hide()
            Timer2.Enabled = False

            ' An empty result disables the file commands in Form51's menu.
            If Form51.ListView1.Items.Count = 0 Then

                Form51.ÖffnenToolStripMenuItem.Enabled = False
                Form51.ÖffnenmitToolStripMenuItem.Enabled = False
                Form51.KopierenToolStripMenuItem.Enabled = False
                Form51.LöschenToolStripMenuItem.Enabled = False
                Form51.UmbenennenToolStripMenuItem.Enabled = False

            End If

            Form51.initForm()
            ' ShowDialog blocks here until Form51 closes, so Timer1_Tick does not return before
            ' then.
            Form51.ShowDialog()

        End If

    End Sub
    Private Sub Form50_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        Timer1.Enabled = False
        Timer2.Enabled = False
        ' Removing the timestamp value is the counterpart to the writes in initForm and Timer2.
        DeleteSetting("Operation Center x64 Platform", "Timestamp", "multiple")

    End Sub

    Private Sub Form50_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        abbruch = 1
        ' Also raises Form3's cancel field so a running search can see the request; the flag here
        ' is only checked at the next checkpoint.
        Form3.CancelSearch.Text = "1"
    End Sub

    ''' <summary>
    ''' Looks up a file's description in the folder's Descriptions.oc, read as alternating name and
    ''' description lines. The name match ignores case. Returns "" when the file is missing, empty,
    ''' or holds no match.
    ''' </summary>
    Function getDescrFromFile(path As String, dn As String)

        On Error Resume Next

        Dim tmp1 As String, descr As String = ""

        If My.Computer.FileSystem.FileExists(path & "Descriptions.oc") = False Then
            Return descr
        End If


        FileOpen(1, path & "Descriptions.oc", OpenMode.Input)

        Do Until EOF(1)

            If LOF(1) = 0 Then
                Exit Do
            End If

            tmp1 = LineInput(1)

            ' A trailing name line with no description after it ends the search.
            If EOF(1) Then
                Exit Do
            End If

            descr = LineInput(1)
            ' On a match the loop is left with descr still holding that description.
            If LCase(tmp1) = LCase(dn) Then GoTo out

        Loop

        ' Loop ran out without a match, so the last read description is discarded.
        descr = ""

out:
        FileClose(1)
        Return descr
    End Function

    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick

        On Error Resume Next

        ' Writes HH:mm to the registry only when the minute changes, so ticks within the same
        ' minute cost nothing.
        If lastTS = Microsoft.VisualBasic.Left(TimeString, 5) Then
            Exit Sub
        Else
            lastTS = Microsoft.VisualBasic.Left(TimeString, 5)
            SaveSetting("Operation Center x64 Platform", "Timestamp", "multiple", lastTS)
        End If

    End Sub
End Class
