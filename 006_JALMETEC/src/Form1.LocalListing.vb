' Rebuilds the local file pane: it checks and corrects the current path in Form3.locationLocal,
' then refills ListView1 with that folder's subfolders and files. Entry names are first collected
' into Form3.ListBox1 (folders) and Form3.ListBox2 (files). The routine then turns each name into
' a seven-column row with an icon from a freshly built ImageList, and ends with a summary in
' Status1. Registry settings under "Operation Center x64 Platform" control the date format, fast
' reading, hidden entries, sort order and sound. The shared fields LastColumnSO, LastColumn and
' tooLong carry sort and path-length state between calls.
Imports System.IO
Imports System.Security
Imports Microsoft.Win32.SafeHandles
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rereads the folder named in Form3.locationLocal, which must end with a backslash because
    ''' names are appended to it directly. Callers change that text box first and then call this
    ''' routine.
    ''' </summary>
    Sub EinlesenLokal()
        ' Any failing statement is skipped and the routine carries on, so unreadable entries or a
        ' failed icon extraction do not stop the listing.
        On Error Resume Next
        ' Timer8 stays off while the list is rebuilt and is switched back on only after the rows
        ' and status line are complete.
        Timer8.Enabled = False
        Cursor = Cursors.WaitCursor

        Dim showDateTimeDMY As Integer = 0
        ' A Full_Date value of 1 switches the modified-date column from the system short date to a
        ' fixed dd/MM/yyyy form.
        If GetSetting("Operation Center x64 Platform", "Settings", "Full_Date", 0) = 1 Then showDateTimeDMY = 1

        ' UNC paths beginning with two backslashes are refused and the pane falls back to the C:\
        ' root.
        If Strings.Left(Form3.locationLocal.Text, 2) = "\\" Then
            If Form3.lang.Text = "1" Then
                MsgBox("Direct access to a network is not possible. Assign a drive letter to network drives via ""Drive – Connect to Network Drive..."" instead.", MsgBoxStyle.Critical, "Open")
            Else
                MsgBox("Der direkte Zugriff auf ein Netzwerk ist nicht möglich. Weisen Sie Netzlaufwerken stattdessen mit der Funktion ""Laufwerk – Netzlaufwerk verbinden..."" einen Laufwerksbuchstaben zu.", MsgBoxStyle.Critical, "Öffnen")
            End If
            Form3.locationLocal.Text = "C:\"
        End If

        ' A folder that no longer exists also falls back to C:\, so the listing below always has
        ' an existing starting path.
        If My.Computer.FileSystem.DirectoryExists(Form3.locationLocal.Text) = False Then
            If Form3.lang.Text = "1" Then
                MsgBox("The path """ & Form3.locationLocal.Text & """ was not found.", MsgBoxStyle.Critical, "Open")
            Else
                MsgBox("Der Pfad """ & Form3.locationLocal.Text & """ wurde nicht gefunden.", MsgBoxStyle.Critical, "Öffnen")
            End If
            Form3.locationLocal.Text = "C:\"
        End If

        EinlesenLaufwerke()

        ListView1.Items.Clear()
        ' The header and scrollbars are hidden while rows are added and restored at the end of the
        ' routine.
        If ListView1.View = View.Details Then ListView1.HeaderStyle = ColumnHeaderStyle.None
        ListView1.Scrollable = False
        ListView1.Refresh()
        scrollViaKeys = 0

        'Nachsehen ob Schnelleinlesung aktiviert ist
        Dim fastReading As Integer = 0
        If GetSetting("Operation Center x64 Platform", "Settings", "Fast_read", 0) = 1 Then fastReading = 1

        secPath0 = Form3.locationLocal.Text

        Dim documentsProblemCheck As Integer = 0

        ' The five extra separators guarantee at least six fields after Split, so indexes 0 to 5
        ' exist even when the setting is empty. Field 0 is the folder name, field 1 is the label
        ' shown in the header, field 3 must be "on" and field 5 must be "show".
        Dim cloud0_split() As String = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud0", "") & "|||||").Split("|")
        Dim cloud1_split() As String = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud1", "") & "|||||").Split("|")
        Dim cloud2_split() As String = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud2", "") & "|||||").Split("|")

        Dim cloudPath0a As String = ""
        Dim cloudPath1a As String = ""
        Dim cloudCounter1a As Integer = 0
        For b = 1 To Len(SpecialDirectories.MyDocuments)
            If Strings.Right(Strings.Left(SpecialDirectories.MyDocuments, b), 1) = "\" Then
                cloudCounter1a += 1
                If cloudCounter1a = 3 Then
                    cloudPath0a = LCase(Strings.Left(SpecialDirectories.MyDocuments, b) & cloud1_split(0)) & "\"
                    cloudPath1a = LCase(Strings.Left(SpecialDirectories.MyDocuments, b) & cloud2_split(0)) & "\"
                    Exit For
                End If
            End If
        Next


        ' The cloud0 folder is looked for under Pictures, while cloud1 and cloud2 sit directly in
        ' the profile folder found above.
        Dim cloudPath0 As String = LCase(SpecialDirectories.MyPictures & "\" & cloud0_split(0) & "\")
        Dim cloudPath_ByDocuments As String = Strings.Left(LCase(SpecialDirectories.MyDocuments), Len(SpecialDirectories.MyDocuments) - 9) & "onedrive\"
        ' The local path is compared in lower case against each known cloud prefix, and the first
        ' match replaces that prefix in the header with a short label. At the exact root of such a
        ' folder the header is only the label plus a backslash, and documentsProblemCheck then
        ' suppresses the ".." row.
        If Strings.Left(LCase(Form3.locationLocal.Text), Len(cloudPath_ByDocuments)) = cloudPath_ByDocuments Then
            HeaderTitle1.Text = "OneDrive\" & Strings.Right(Form3.locationLocal.Text, Len(Form3.locationLocal.Text) - Len(cloudPath_ByDocuments))
            If HeaderTitle1.Text = "OneDrive\" Then documentsProblemCheck = 1

        ElseIf Strings.Left(LCase(Form3.locationLocal.Text), Len(cloudPath0)) = cloudPath0 And Len(cloud0_split(0)) > 0 And cloud0_split(3) = "on" And cloud0_split(5) = "show" Then
            HeaderTitle1.Text = cloud0_split(1) & "\" & Strings.Right(Form3.locationLocal.Text, Len(Form3.locationLocal.Text) - Len(cloudPath0))
            If HeaderTitle1.Text = cloud0_split(1) & "\" Then documentsProblemCheck = 1


        ElseIf Strings.Left(LCase(Form3.locationLocal.Text), Len(cloudPath0a)) = cloudPath0a And Len(cloud1_split(0)) > 0 And cloud1_split(3) = "on" And cloud1_split(5) = "show" Then
            HeaderTitle1.Text = cloud1_split(1) & "\" & Strings.Right(Form3.locationLocal.Text, Len(Form3.locationLocal.Text) - Len(cloudPath0a))
            If HeaderTitle1.Text = cloud1_split(1) & "\" Then documentsProblemCheck = 1

        ElseIf Strings.Left(LCase(Form3.locationLocal.Text), Len(cloudPath1a)) = cloudPath1a And Len(cloud2_split(0)) > 0 And cloud2_split(3) = "on" And cloud2_split(5) = "show" Then
            HeaderTitle1.Text = cloud2_split(1) & "\" & Strings.Right(Form3.locationLocal.Text, Len(Form3.locationLocal.Text) - Len(cloudPath1a))
            If HeaderTitle1.Text = cloud2_split(1) & "\" Then documentsProblemCheck = 1


        Else
            HeaderTitle1.Text = Form3.locationLocal.Text
        End If
        HeaderTitle1.Refresh()
        Status1.Text = ""
        Status1.Refresh()
        ' Each refresh builds a new image list and disposes the previous one only after ListView1
        ' has been switched over, so the view never points at a disposed list.
        Dim CustomIcons As New ImageList
        CustomIcons.ColorDepth = ColorDepth.Depth32Bit
        Dim oldIcons As ImageList = ListView1.SmallImageList
        ListView1.SmallImageList = CustomIcons
        If oldIcons IsNot Nothing Then oldIcons.Dispose()
        ' The icon edge is the measured height divided by 1.2 and truncated. A measured height of
        ' 24 gives 20 by 20 pixel icons.
        CustomIcons.ImageSize = New Size(CInt(Fix(Form3.iconSizeMeasure.Height / 1.2)), CInt(Fix(Form3.iconSizeMeasure.Height / 1.2)))
        Dim cloudDrive As Icon
        cloudDrive = Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath & "\Folder.ico")
        ' "Ordner" and "Datei" are the keys later used for folder rows and for files without their
        ' own icon.
        CustomIcons.Images.Add("Ordner", cloudDrive)
        cloudDrive = Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath & "\File_ext")
        CustomIcons.Images.Add("Datei", cloudDrive)
        ' Without fast reading, .ico, .bmp and .dib files get fixed icons here, so they are not
        ' extracted from every file below.
        If fastReading = 0 Then
            cloudDrive = Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath & "\File_ext")
            CustomIcons.Images.Add("Datei", cloudDrive)
            CustomIcons.Images.Add(".ico", cloudDrive)
            cloudDrive = Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath & "\File_ext.bmp")
            CustomIcons.Images.Add(".bmp", cloudDrive)
            CustomIcons.Images.Add(".dib", cloudDrive)
        End If

        Cursor = Cursors.WaitCursor
        Dim Fullpath As String = Form3.locationLocal.Text

        'Für Timer, ob Ladevorgang fortgeschritten ist
        Dim TimeCheck As Date = DateTime.UtcNow
        ' Milliseconds since a fixed starting instant. Only the difference to later readings
        ' matters, and it drives the 500 ms status updates.
        Dim TimeCheck2 As Double = TimeCheck.Subtract(New DateTime(2016, 1, 1, 0, 0, 0, 0)).TotalMilliseconds

        Form3.ListBox1.Items.Clear()
        Form3.ListBox2.Items.Clear()

        Dim Sort As Integer = 0

        ' LastColumnSO = 99 marks a pending default sort. FTP_Sort values 1 to 4 pick comparer
        ' columns 4 (size digits), 2 (type), 5 (date digits) and 3 (date text), and in that case
        ' Sort = 1 asks for the position column to be filled after loading.
        If LastColumnSO = 99 Then
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 1 Then
                LastColumnSO = 0
                LastColumn = 1
                ListView1.ListViewItemSorter = (New ListViewItemComparer(4))
                Sort = 1
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 2 Then
                LastColumnSO = 0
                LastColumn = 2
                ListView1.ListViewItemSorter = (New ListViewItemComparer(2))
                Sort = 1
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 3 Then
                LastColumnSO = 0
                LastColumn = 3
                ListView1.ListViewItemSorter = (New ListViewItemComparer(5))
                Sort = 1
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 4 Then
                LastColumnSO = 0
                LastColumn = 4
                ListView1.ListViewItemSorter = (New ListViewItemComparer(3))
                Sort = 1
            End If
        Else
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 1 Then
                LastColumn = 1
                ListView1.ListViewItemSorter = (New ListViewItemComparer(4))
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 2 Then
                LastColumn = 2
                ListView1.ListViewItemSorter = (New ListViewItemComparer(2))
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 3 Then
                LastColumn = 3
                ListView1.ListViewItemSorter = (New ListViewItemComparer(5))
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 4 Then
                LastColumn = 4
                ListView1.ListViewItemSorter = (New ListViewItemComparer(3))
            End If
        End If

        Dim hiddenFiles As Integer = 0
        ' The value 7 means hidden entries are listed. Otherwise every entry carrying the Hidden
        ' attribute is skipped.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Hidden", 0) = 1 Then hiddenFiles = 7

        ' Dir is asked for read-only, hidden, system and directory entries as well as normal
        ' files, and each later Dir() call without arguments returns the next match until "" ends
        ' the loop.
        Dim dat As String = Dir(Fullpath & "*.*", FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.System + FileAttribute.Directory)
        Do While dat <> ""
            If My.Computer.FileSystem.DirectoryExists(Fullpath & dat) = True Then
                If hiddenFiles = 7 Then
                    Form3.ListBox1.Items.Add(dat)
                ElseIf (File.GetAttributes(Fullpath & dat) And FileAttributes.Hidden) <> FileAttributes.Hidden Then
                    Form3.ListBox1.Items.Add(dat)
                End If
            ElseIf hiddenFiles = 7 Then
                Form3.ListBox2.Items.Add(dat)
            ElseIf (File.GetAttributes(Fullpath & dat) And FileAttributes.Hidden) <> FileAttributes.Hidden Then
                Form3.ListBox2.Items.Add(dat)
            End If
            dat = Dir()
        Loop
        Dim FolderCount As Integer = 0
        Dim FileCount As Integer = 0
        Dim AppSize As Long = 0
        Dim FileSize As String = ""
        Dim IconExtractName As String = "app_"
        Dim LastWriteText As String
        Dim ItemName As String
        Dim LastWriteNum As String
        Dim FileSizeNum As String

        If Form3.lang.Text = "1" Then
            ItemName = "Folder"
        Else
            ItemName = "Ordner"
        End If

        LastWriteText = ""

        ListView1.Items.Clear()
        ' The ".." row is added only below a drive root, which is longer than three characters
        ' like "C:\", and not at a cloud root.
        If Len(Fullpath) > 3 And documentsProblemCheck = 0 Then
            If Form3.lang.Text = "1" Then
                ListView1.Items.Add(New ListViewItem(New String() {"..", "", "Folder", "", "", "", ""}, "Ordner"))
            Else
                ListView1.Items.Add(New ListViewItem(New String() {"..", "", "Ordner", "", "", "", ""}, "Ordner"))
            End If
        End If
        ' Folder rows leave the size digits empty. They reuse FileSize, which is still "" because
        ' files are processed only after this loop.
        For I = 0 To Form3.ListBox1.Items.Count - 1
            Dim fiL As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(Fullpath & Form3.ListBox1.Items.Item(I).ToString)
            LastWriteText = FormatDateTime(fiL.LastWriteTime, 2) & " " & FormatDateTime(fiL.LastWriteTime, 3)
            If showDateTimeDMY = 1 Then LastWriteText = fiL.LastWriteTime.ToString("dd/MM/yyyy") & " " & FormatDateTime(fiL.LastWriteTime, 3)
            ' The date column shows formatted text, while column 5 holds yyyyMMddHHmmss digits so
            ' that string comparison follows time order.
            LastWriteNum = fiL.LastWriteTime.ToString("yyyyMMddHHmmss")
            ListView1.Items.Add(New ListViewItem(New String() {Form3.ListBox1.Items.Item(I).ToString, FileSize, ItemName, LastWriteText, "", LastWriteNum, ""}, "Ordner"))

            FolderCount = FolderCount + 1
            ' Once more than 1000 rows exist, the status line shows the running count at most
            ' every 500 ms, minus one to leave out the ".." row.
            If ListView1.Items.Count > 1000 Then
                'alle 500 ms überprüfen (Status-Update)
                If TimeCheck2 + 500 <= DateTime.UtcNow.Subtract(New DateTime(2016, 1, 1, 0, 0, 0, 0)).TotalMilliseconds Then
                    If Form3.lang.Text = "1" Then
                        Status1.Text = (ListView1.Items.Count - 1).ToString("n0") & " objects..."
                    Else
                        Status1.Text = (ListView1.Items.Count - 1).ToString("n0") & " Objekte..."
                    End If
                    Status1.Refresh()
                    TimeCheck = DateTime.UtcNow
                    TimeCheck2 = TimeCheck.Subtract(New DateTime(2016, 1, 1, 0, 0, 0, 0)).TotalMilliseconds
                End If

            End If
        Next
        'Alle Dateieinträge hinzufügen
        For I = 0 To Form3.ListBox2.Items.Count - 1
            Dim File_Counter As String = Fullpath & Form3.ListBox2.Items.Item(I).ToString
            Dim fi As FileInfo = Nothing
            fi = My.Computer.FileSystem.GetFileInfo(File_Counter)
            ' Entries that vanished between Dir and this call are skipped, so they are not
            ' counted.
            If fi Is Nothing OrElse Not fi.Exists Then Continue For
            FileSize = (fi.Length).ToString("n0")

            ' AppSize adds up only file lengths and feeds the total size shown in the status line.
            AppSize = AppSize + fi.Length

            If fi.Extension = "" Then
                If Form3.lang.Text = "1" Then
                    ItemName = "File"
                Else
                    ItemName = "Datei"
                End If
            Else
                If Form3.lang.Text = "1" Then
                    ' The type text is the extension without its dot in upper case, so ".txt"
                    ' becomes "TXT file" and is then renamed "Text file" below.
                    ItemName = UCase(Strings.Right(fi.Extension, Len(fi.Extension) - 1)) & " file"
                Else
                    ItemName = UCase(Strings.Right(fi.Extension, Len(fi.Extension) - 1)) & "-Datei"
                End If
            End If

            If Form3.lang.Text = "1" Then
                If ItemName = "TXT file" Then ItemName = "Text file"
                If ItemName = "EXE file" Then ItemName = "Application"
                If ItemName = "LNK file" Then ItemName = "Shortcut"
            Else
                If ItemName = "TXT-Datei" Then ItemName = "Textdatei"
                If ItemName = "EXE-Datei" Then ItemName = "Anwendung"
                If ItemName = "LNK-Datei" Then ItemName = "Verknüpfung"
            End If

            ' Column 4 holds the length as 20 zero-padded digits, so 1234 becomes sixteen zeros
            ' followed by 1234 and sorts correctly as text.
            FileSizeNum = (fi.Length).ToString("D20")
            LastWriteText = FormatDateTime(fi.LastWriteTime, 2) & " " & FormatDateTime(fi.LastWriteTime, 3)
            If showDateTimeDMY = 1 Then LastWriteText = fi.LastWriteTime.ToString("dd/MM/yyyy") & " " & FormatDateTime(fi.LastWriteTime, 3)
            LastWriteNum = fi.LastWriteTime.ToString("yyyyMMddHHmmss")

            IconExtractName = "app_"
            If fastReading = 0 Then
                ' Executables and shortcuts carry their own icons, so each is stored under its own
                ' name with an "app_" or "lnk_" prefix. All other files share one icon per
                ' lower-case extension, extracted from the first file found with that extension.
                If fi.Extension.ToLower = ".exe" Or fi.Extension.ToLower = ".lnk" Then
                    If fi.Extension.ToLower = ".lnk" Then IconExtractName = "lnk_"
                    If CustomIcons.Images.ContainsKey(IconExtractName & fi.Name) = False Then
                        cloudDrive = Icon.ExtractAssociatedIcon(fi.FullName)
                        CustomIcons.Images.Add(IconExtractName & fi.Name, cloudDrive)
                        If cloudDrive IsNot Nothing Then cloudDrive.Dispose()
                    End If
                Else
                    If CustomIcons.Images.ContainsKey(fi.Extension.ToLower) = False Then
                        cloudDrive = Icon.ExtractAssociatedIcon(fi.FullName)
                        CustomIcons.Images.Add(fi.Extension.ToLower, cloudDrive)
                        If cloudDrive IsNot Nothing Then cloudDrive.Dispose()
                    End If
                End If

            End If
            ' With fast reading every file gets the generic "Datei" icon and no extraction is
            ' done. Files without an extension get it in every mode.
            If fastReading = 1 Then
                ListView1.Items.Add(New ListViewItem(New String() {Form3.ListBox2.Items.Item(I).ToString, FileSize, ItemName, LastWriteText, FileSizeNum, LastWriteNum, ""}, "Datei"))
            ElseIf fi.Extension = "" Then
                ListView1.Items.Add(New ListViewItem(New String() {Form3.ListBox2.Items.Item(I).ToString, FileSize, ItemName, LastWriteText, FileSizeNum, LastWriteNum, ""}, "Datei"))
            ElseIf fi.Extension.ToLower = ".exe" Or fi.Extension.ToLower = ".lnk" Then
                ListView1.Items.Add(New ListViewItem(New String() {Form3.ListBox2.Items.Item(I).ToString, FileSize, ItemName, LastWriteText, FileSizeNum, LastWriteNum, ""}, IconExtractName & fi.Name))
            Else
                ListView1.Items.Add(New ListViewItem(New String() {Form3.ListBox2.Items.Item(I).ToString, FileSize, ItemName, LastWriteText, FileSizeNum, LastWriteNum, ""}, fi.Extension.ToLower))
            End If
            FileCount = FileCount + 1
            If ListView1.Items.Count > 1000 Then
                'alle 500 ms überprüfen
                If TimeCheck2 + 500 <= DateTime.UtcNow.Subtract(New DateTime(2016, 1, 1, 0, 0, 0, 0)).TotalMilliseconds Then
                    If Form3.lang.Text = "1" Then
                        Status1.Text = (ListView1.Items.Count - 1).ToString("n0") & " objects..."
                    Else
                        Status1.Text = (ListView1.Items.Count - 1).ToString("n0") & " Objekte..."
                    End If
                    Status1.Refresh()
                    TimeCheck = DateTime.UtcNow
                    TimeCheck2 = TimeCheck.Subtract(New DateTime(2016, 1, 1, 0, 0, 0, 0)).TotalMilliseconds
                End If

            End If
        Next
        Dim TotalDriveSpace As Long = 0

        Dim Drivelist As IO.DriveInfo() = IO.DriveInfo.GetDrives()
        For Each Laufwerk As IO.DriveInfo In Drivelist
            ' The drive is matched on its first two characters, such as "C:", against the start of
            ' the listed path.
            If LCase(Strings.Left(Laufwerk.ToString, 2)) = LCase(Strings.Left(Fullpath, 2)) Then
                TotalDriveSpace = Laufwerk.TotalFreeSpace
            End If
        Next

        Dim FreeSpace As String = Fix(TotalDriveSpace / 1024).ToString & " KB"

        ' Free space is shown in KB, then MB above 1,048,576 bytes and GB above 1,073,741,824
        ' bytes. For example, 5,368,709,120 bytes becomes "5.0 GB".
        If TotalDriveSpace > 1048576 Then FreeSpace = Format(TotalDriveSpace / 1048576, "#.0").ToString & " MB"
        If TotalDriveSpace > 1073741824 Then FreeSpace = Format(TotalDriveSpace / 1073741824, "#.0").ToString & " GB"

        Dim TotalSize As String = Fix(AppSize / 1024).ToString & " KB"
        ' The same scale is applied to the total file size. For example, 1,572,864 bytes becomes
        ' "1.5 MB".
        If AppSize >= 1048576 Then TotalSize = Format(AppSize / 1048576, "#.0").ToString & " MB"
        If AppSize >= 1073741824 Then TotalSize = Format(AppSize / 1073741824, "#.0").ToString & " GB"


        Dim Statusline As String
        If Form3.lang.Text = "1" Then
            ' Builds the summary from both counts. Two folders and one file give "3 objects,
            ' including 2 folders and 1 file (size), space free.", and two folders with no files
            ' give "2 objects, including 2 folders, space free."
            If FolderCount + FileCount = 1 Then
                Statusline = (FolderCount + FileCount).ToString("n0") & " object, including "
            Else
                Statusline = (FolderCount + FileCount).ToString("n0") & " objects, including "
            End If
        Else
            If FolderCount + FileCount = 1 Then
                Statusline = (FolderCount + FileCount).ToString("n0") & " Objekt, darunter "
            Else
                Statusline = (FolderCount + FileCount).ToString("n0") & " Objekte, darunter "
            End If
        End If

        If FolderCount = 0 Then
        ElseIf Form3.lang.Text = "1" Then
            If FolderCount = 1 Then
                Statusline = Statusline & FolderCount.ToString("n0") & " folder"
            Else
                Statusline = Statusline & FolderCount.ToString("n0") & " folders"
            End If
        Else
            ' The German word "Ordner" is the same in singular and plural, so no count check is
            ' needed here.
            Statusline = Statusline & FolderCount.ToString("n0") & " Ordner"
        End If

        If FolderCount = 0 Then
        ElseIf FileCount = 0 Then
        ElseIf Form3.lang.Text = "1" Then
            Statusline = Statusline & " and "
        Else
            Statusline = Statusline & " und "
        End If

        ' An empty folder replaces the whole sentence with a short message that states only the
        ' free space.
        If FolderCount + FileCount = 0 Then
            If Form3.lang.Text = "1" Then
                Statusline = "No objects found, " & FreeSpace & " free."
            Else
                Statusline = "Keine Objekte gefunden, " & FreeSpace & " frei."
            End If
        ElseIf FileCount = 1 Then
            If Form3.lang.Text = "1" Then
                Statusline = Statusline & FileCount.ToString("n0") & " file (" & TotalSize & "), " & FreeSpace & " free."
            Else
                Statusline = Statusline & FileCount.ToString("n0") & " Datei (" & TotalSize & "), " & FreeSpace & " frei."
            End If
        ElseIf FileCount > 0 Then
            If Form3.lang.Text = "1" Then
                Statusline = Statusline & FileCount.ToString("n0") & " files (" & TotalSize & "), " & FreeSpace & " free."
            Else
                Statusline = Statusline & FileCount.ToString("n0") & " Dateien (" & TotalSize & "), " & FreeSpace & " frei."
            End If
        Else
            If Form3.lang.Text = "1" Then
                Statusline = Statusline & ", " & FreeSpace & " free."
            Else
                Statusline = Statusline & ", " & FreeSpace & " frei."
            End If
        End If

        setLastOpenedFolder()

        Status1.Text = Statusline
        ' A copy of the final summary is kept in status1_copy.
        status1_copy = Statusline

        If Sort = 1 Then
            ' Writes each row's reverse position as 20 zero-padded digits into column 6. With
            ' three rows, the first gets 2, the second 1 and the last 0. Sorting then switches to
            ' that column, and LastColumnSO goes back to 99.
            For b = 0 To ListView1.Items.Count - 1
                ListView1.Items(b).SubItems(6).Text = (ListView1.Items.Count - 1 - b).ToString("D20")
            Next
            ListView1.ListViewItemSorter = (New ListViewItemComparer(6))
            LastColumnSO = 99
        End If

        ListView1.FocusedItem = ListView1.Items.Item(0)
        ListView1.Focus()
        ' The listed path is stored as LastDirectory_FTP.
        SaveSetting("Operation Center x64 Platform", "Settings", "LastDirectory_FTP", Fullpath)

        Timer8.Enabled = True

        Cursor = Cursors.Default
        'Sound
        If noRefreshSoundNow = 1 Then
            'nothing
        ElseIf GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 1 Then
            My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\Sound_ChDir")
        End If

        secPathCheck()
        ' Paths of 248 or more characters set tooLong to 1, but only from 0.
        If tooLong = 0 And Len(Fullpath) >= 248 Then tooLong = 1
        ' LastColumnSO is reset to 0 here, so the 99 written during sorting does not last beyond
        ' this call.
        LastColumnSO = 0
        If ListView1.View = View.Details Then ListView1.HeaderStyle = ColumnHeaderStyle.Clickable
        ListView1.Scrollable = True
        ListView1.Focus()
        Cursor = Cursors.Arrow
        ' After the notice tooLong becomes 2, so later calls do not repeat it until something sets
        ' tooLong back to 0.
        If tooLong = 1 Then
            If Form3.lang.Text = "1" Then
                MsgBox("Not all objects may be displayed because the maximum length of the path has been reached.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Möglicherweise werden nicht alle Objekte angezeigt, weil die maximale Länge des Pfads erreicht ist.", MsgBoxStyle.Information, Me.Text)
            End If
            tooLong = 2
        End If
    End Sub
End Class
