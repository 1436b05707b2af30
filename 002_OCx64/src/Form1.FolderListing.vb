' Fills one of the two file panes with the contents of a local folder, driven by the pane selector
' Form2.Fenster.Text ("2" means the second pane, ListView2 and Location_b; anything else means
' ListView1 and Location). It first checks the path, then builds a header title that hides mapped
' OneDrive or cloud roots, and blanks the pane. Next it applies the saved sort column and builds
' fresh icon lists. It then collects folder and file names into Form2.ListBox1 and Form2.ListBox2,
' turns them into nine-column rows, and colours rows from Categorization.oc. Finally it writes the
' status summary, records history and settings, and runs follow-up routines.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the selected pane's folder and rebuilds that pane completely. It depends on the
    ''' current folder path ending in a backslash, because names and "*.*" are appended to it
    ''' directly.
    ''' </summary>
    Sub EinlesenLokal()
        ' Any failing statement is skipped and execution continues. The error checks further down,
        ' and the guards against empty or missing values, rely on this: a failed call simply
        ' leaves the variable it would have set untouched.
        On Error Resume Next
        ' Both timers stay stopped for the whole read. They are restarted only after the rows, the
        ' status text and the saved settings have been updated.
        Timer8.Enabled = False
        Timer30.Enabled = False
        Cursor = Cursors.WaitCursor
        ' Milliseconds elapsed since a fixed reference instant. It is used only as a moving
        ' baseline so the progress text further down is refreshed at most once every 500 ms.
        Dim lngCurrentTimestamp As Double = (DateTime.UtcNow - New System.DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
        ' The pane selector is saved here and written back after each outside call and block. That
        ' way every later branch keeps targeting the pane this read started on.
        Dim Fenster_backup As String = Form2.Fenster.Text
        ' UNC paths (starting with two backslashes) are refused with a localized message and
        ' replaced by "C:\". The existence check below then runs on that replacement.
        If Form2.Fenster.Text = "2" Then
            If Microsoft.VisualBasic.Left(Form2.Location_b.Text, 2) = "\\" Then
                If Form2.lang.Text = "1" Then
                    MsgBox("Direct access to a network is not possible. Assign a drive letter to network drives via " & Chr(34) & "Drive – Connect to Network Drive..." & Chr(34) & " instead.", MsgBoxStyle.Critical, "Open")
                Else
                    MsgBox("Der direkte Zugriff auf ein Netzwerk ist nicht möglich. Weisen Sie Netzlaufwerken stattdessen mit der Funktion " & Chr(34) & "Laufwerk – Netzlaufwerk verbinden..." & Chr(34) & " einen Laufwerksbuchstaben zu.", MsgBoxStyle.Critical, "Öffnen")
                End If
                Form2.Location_b.Text = "C:\"
            End If
            ' A missing folder also falls back to "C:\". The read therefore always continues with
            ' some path instead of aborting.
            If Not My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text) Then
                If Form2.lang.Text = "1" Then
                    MsgBox("The path " & Chr(34) & Form2.Location_b.Text & Chr(34) & " was not found.", MsgBoxStyle.Critical, "Open")
                Else
                    MsgBox("Der Pfad " & Chr(34) & Form2.Location_b.Text & Chr(34) & " wurde nicht gefunden.", MsgBoxStyle.Critical, "Öffnen")
                End If
                Form2.Location_b.Text = "C:\"
            End If
        Else
            ' The first pane gets the same two checks against Form2.Location.
            If Microsoft.VisualBasic.Left(Form2.Location.Text, 2) = "\\" Then
                If Form2.lang.Text = "1" Then
                    MsgBox("Direct access to a network is not possible. Assign a drive letter to network drives via " & Chr(34) & "Drive – Connect to Network Drive..." & Chr(34) & " instead.", MsgBoxStyle.Critical, "Open")
                Else
                    MsgBox("Der direkte Zugriff auf ein Netzwerk ist nicht möglich. Weisen Sie Netzlaufwerken stattdessen mit der Funktion " & Chr(34) & "Laufwerk – Netzlaufwerk verbinden..." & Chr(34) & " einen Laufwerksbuchstaben zu.", MsgBoxStyle.Critical, "Öffnen")
                End If
                Form2.Location.Text = "C:\"
            End If
            If Not My.Computer.FileSystem.DirectoryExists(Form2.Location.Text) Then
                If Form2.lang.Text = "1" Then
                    MsgBox("The path " & Chr(34) & Form2.Location.Text & Chr(34) & " was not found.", MsgBoxStyle.Critical, "Open")
                Else
                    MsgBox("Der Pfad " & Chr(34) & Form2.Location.Text & Chr(34) & " wurde nicht gefunden.", MsgBoxStyle.Critical, "Öffnen")
                End If
                Form2.Location.Text = "C:\"
            End If
        End If
        Form2.Fenster.Text = Fenster_backup
        ' Set to 1 when the path is exactly the root of a mapped OneDrive or cloud folder. In that
        ' case the ".." parent row is left out.
        Dim istMediaOrdner As Integer = 0
        ' Each cloud setting is a pipe-separated record. Appending five pipes guarantees at least
        ' six fields, so indexes 0 to 5 exist even for an empty setting: "" becomes six empty
        ' strings. Field 0 is the local folder name, field 1 the display name, and fields 3 and 5
        ' must read "on" and "show".
        Dim aktivesCloudLokalPos() As String = (Microsoft.VisualBasic.GetSetting("Operation Center x64 Platform", "Temporary", "cloud0", "") + "|||||").Split("|")
        Dim aktivesCloud2LokalPos() As String = (Microsoft.VisualBasic.GetSetting("Operation Center x64 Platform", "Temporary", "cloud1", "") + "|||||").Split("|")
        Dim aktivesCloud3LokalPos() As String = (Microsoft.VisualBasic.GetSetting("Operation Center x64 Platform", "Temporary", "cloud2", "") + "|||||").Split("|")
        Dim cloud1 As String = ""
        Dim cloud2 As String = ""
        Dim slashZähler As Integer = 0
        ' Walks the documents path one character at a time to find the third backslash. For
        ' "C:\Users\X\Documents" this stops at "C:\Users\X\", and the two cloud folder names are
        ' appended to that prefix in lower case.
        For ssdf0234 As Integer = 1 To Len(My.Computer.FileSystem.SpecialDirectories.MyDocuments)
            If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(My.Computer.FileSystem.SpecialDirectories.MyDocuments, ssdf0234), 1) = "\" Then
                slashZähler += 1
                If slashZähler = 3 Then
                    cloud1 = LCase(Microsoft.VisualBasic.Left(My.Computer.FileSystem.SpecialDirectories.MyDocuments, ssdf0234) & aktivesCloud2LokalPos(0)) & "\"
                    cloud2 = LCase(Microsoft.VisualBasic.Left(My.Computer.FileSystem.SpecialDirectories.MyDocuments, ssdf0234) & aktivesCloud3LokalPos(0)) & "\"
                    Exit For
                End If
            End If
        Next
        ' The first cloud mapping is resolved under the pictures folder rather than the profile
        ' folder.
        Dim Bilder As String = LCase(My.Computer.FileSystem.SpecialDirectories.MyPictures & "\" & aktivesCloudLokalPos(0) & "\")
        Dim LokalerOneDriveOrdner As String = Microsoft.VisualBasic.Left(LCase(My.Computer.FileSystem.SpecialDirectories.MyDocuments), Len(My.Computer.FileSystem.SpecialDirectories.MyDocuments) - 9) & "onedrive\"
        If Form2.Fenster.Text = "2" Then
            secPath1 = Form2.Location_b.Text
            ' The comparisons use lower-cased prefixes, so they ignore case. The displayed
            ' remainder is cut from the original text and keeps its casing. For example
            ' "C:\Users\X\OneDrive\Work" shows as "OneDrive\Work".
            If Microsoft.VisualBasic.Left(LCase(Form2.Location_b.Text), Len(LokalerOneDriveOrdner)) = LokalerOneDriveOrdner Then
                HeaderTitle2.Text = "OneDrive\" & Microsoft.VisualBasic.Right(Form2.Location_b.Text, Len(Form2.Location_b.Text) - Len(LokalerOneDriveOrdner))
                ' An empty remainder means the pane is at the mapped root itself, so there is no
                ' parent row to offer.
                If HeaderTitle2.Text = "OneDrive\" Then istMediaOrdner = 1
            ElseIf Microsoft.VisualBasic.Left(LCase(Form2.Location_b.Text), Len(Bilder)) = Bilder And Len(aktivesCloudLokalPos(0)) > 0 And aktivesCloudLokalPos(3) = "on" And aktivesCloudLokalPos(5) = "show" Then
                HeaderTitle2.Text = aktivesCloudLokalPos(1) & "\" & Microsoft.VisualBasic.Right(Form2.Location_b.Text, Len(Form2.Location_b.Text) - Len(Bilder))
                If HeaderTitle2.Text = aktivesCloudLokalPos(1) & "\" Then istMediaOrdner = 1
            ElseIf Microsoft.VisualBasic.Left(LCase(Form2.Location_b.Text), Len(cloud1)) = cloud1 And Len(aktivesCloud2LokalPos(0)) > 0 And aktivesCloud2LokalPos(3) = "on" And aktivesCloud2LokalPos(5) = "show" Then
                HeaderTitle2.Text = aktivesCloud2LokalPos(1) & "\" & Microsoft.VisualBasic.Right(Form2.Location_b.Text, Len(Form2.Location_b.Text) - Len(cloud1))
                If HeaderTitle2.Text = aktivesCloud2LokalPos(1) & "\" Then istMediaOrdner = 1
            ElseIf Microsoft.VisualBasic.Left(LCase(Form2.Location_b.Text), Len(cloud2)) = cloud2 And Len(aktivesCloud3LokalPos(0)) > 0 And aktivesCloud3LokalPos(3) = "on" And aktivesCloud3LokalPos(5) = "show" Then
                HeaderTitle2.Text = aktivesCloud3LokalPos(1) & "\" & Microsoft.VisualBasic.Right(Form2.Location_b.Text, Len(Form2.Location_b.Text) - Len(cloud2))
                If HeaderTitle2.Text = aktivesCloud3LokalPos(1) & "\" Then istMediaOrdner = 1
            Else
                HeaderTitle2.Text = Form2.Location_b.Text
            End If
            HeaderTitle2.Refresh()
            ' The list is emptied and repainted at once, so the user sees a blank pane during a
            ' slow read. The header and scrolling are disabled until the read finishes, when they
            ' are restored together.
            ListView2.Items.Clear()
            If ListView2.View = View.Details Then ListView2.HeaderStyle = ColumnHeaderStyle.None
            ListView2.Scrollable = False
            Status2.Text = ""
            ListView2.Refresh()
            Status2.Refresh()
        Else
            ' The first pane repeats the title mapping using Form2.Location, HeaderTitle1 and
            ' Status1.
            secPath0 = Form2.Location.Text
            If Microsoft.VisualBasic.Left(LCase(Form2.Location.Text), Len(LokalerOneDriveOrdner)) = LokalerOneDriveOrdner Then
                HeaderTitle1.Text = "OneDrive\" & Microsoft.VisualBasic.Right(Form2.Location.Text, Len(Form2.Location.Text) - Len(LokalerOneDriveOrdner))
                If HeaderTitle1.Text = "OneDrive\" Then istMediaOrdner = 1
            ElseIf Microsoft.VisualBasic.Left(LCase(Form2.Location.Text), Len(Bilder)) = Bilder And Len(aktivesCloudLokalPos(0)) > 0 And aktivesCloudLokalPos(3) = "on" And aktivesCloudLokalPos(5) = "show" Then
                HeaderTitle1.Text = aktivesCloudLokalPos(1) & "\" & Microsoft.VisualBasic.Right(Form2.Location.Text, Len(Form2.Location.Text) - Len(Bilder))
                If HeaderTitle1.Text = aktivesCloudLokalPos(1) & "\" Then istMediaOrdner = 1
            ElseIf Microsoft.VisualBasic.Left(LCase(Form2.Location.Text), Len(cloud1)) = cloud1 And Len(aktivesCloud2LokalPos(0)) > 0 And aktivesCloud2LokalPos(3) = "on" And aktivesCloud2LokalPos(5) = "show" Then
                HeaderTitle1.Text = aktivesCloud2LokalPos(1) & "\" & Microsoft.VisualBasic.Right(Form2.Location.Text, Len(Form2.Location.Text) - Len(cloud1))
                If HeaderTitle1.Text = aktivesCloud2LokalPos(1) & "\" Then istMediaOrdner = 1
            ElseIf Microsoft.VisualBasic.Left(LCase(Form2.Location.Text), Len(cloud2)) = cloud2 And Len(aktivesCloud3LokalPos(0)) > 0 And aktivesCloud3LokalPos(3) = "on" And aktivesCloud3LokalPos(5) = "show" Then
                HeaderTitle1.Text = aktivesCloud3LokalPos(1) & "\" & Microsoft.VisualBasic.Right(Form2.Location.Text, Len(Form2.Location.Text) - Len(cloud2))
                If HeaderTitle1.Text = aktivesCloud3LokalPos(1) & "\" Then istMediaOrdner = 1
            Else
                HeaderTitle1.Text = Form2.Location.Text
            End If
            HeaderTitle1.Refresh()
            ListView1.Items.Clear()
            If ListView1.View = View.Details Then ListView1.HeaderStyle = ColumnHeaderStyle.None
            ListView1.Scrollable = False
            Status1.Text = ""
            ListView1.Refresh()
            Status1.Refresh()
        End If

        Fenster_backup = Form2.Fenster.Text
        ' The selector is saved around this call and restored after it, so the rest of the read
        ' still addresses the same pane.
        EinlesenLaufwerke()
        Form2.Fenster.Text = Fenster_backup

        ' Becomes 1 only when a saved sort was applied while the pane carried the 99 marker. It
        ' triggers the position keys written at the end of the method.
        Dim sort_ok As Integer = 0
        If Form2.Fenster.Text = "2" Then
            ' The value 99 is the marker this method leaves behind after it has written position
            ' keys. In that state the saved sort is applied again and the marker is cleared to 0.
            If LastColumnSO2 = 99 Then
                ' Saved sort 1 to 4 maps to a comparer column: 1 uses column 5 (the padded size),
                ' 2 uses column 2 (type), 3 uses column 6 (the timestamp key) and 4 uses column 4
                ' (description). Any other value, including the default 0, leaves the sorter
                ' unchanged.
                If Microsoft.VisualBasic.GetSetting("Operation Center x64 Platform", "Settings", "Sort2", 0) = 1 Then
                    LastColumnSO2 = 0
                    LastColumn2 = 1
                    ListView2.ListViewItemSorter = New ListViewItemComparer(5)
                    sort_ok = 1
                End If
                If Microsoft.VisualBasic.GetSetting("Operation Center x64 Platform", "Settings", "Sort2", 0) = 2 Then
                    LastColumnSO2 = 0
                    LastColumn2 = 2
                    ListView2.ListViewItemSorter = New ListViewItemComparer(2)
                    sort_ok = 1
                End If
                If Microsoft.VisualBasic.GetSetting("Operation Center x64 Platform", "Settings", "Sort2", 0) = 3 Then
                    LastColumnSO2 = 0
                    LastColumn2 = 3
                    ListView2.ListViewItemSorter = New ListViewItemComparer(6)
                    sort_ok = 1
                End If
                If Microsoft.VisualBasic.GetSetting("Operation Center x64 Platform", "Settings", "Sort2", 0) = 4 Then
                    LastColumnSO2 = 0
                    LastColumn2 = 4
                    ListView2.ListViewItemSorter = New ListViewItemComparer(4)
                    sort_ok = 1
                End If
            Else
                ' Without the marker, the saved sort still picks the comparer, but LastColumnSO2
                ' and sort_ok are left untouched.
                If Microsoft.VisualBasic.GetSetting("Operation Center x64 Platform", "Settings", "Sort2", 0) = 1 Then
                    LastColumn2 = 1
                    ListView2.ListViewItemSorter = New ListViewItemComparer(5)
                End If
                If Microsoft.VisualBasic.GetSetting("Operation Center x64 Platform", "Settings", "Sort2", 0) = 2 Then
                    LastColumn2 = 2
                    ListView2.ListViewItemSorter = New ListViewItemComparer(2)
                End If
                If Microsoft.VisualBasic.GetSetting("Operation Center x64 Platform", "Settings", "Sort2", 0) = 3 Then
                    LastColumn2 = 3
                    ListView2.ListViewItemSorter = New ListViewItemComparer(6)
                End If
                If Microsoft.VisualBasic.GetSetting("Operation Center x64 Platform", "Settings", "Sort2", 0) = 4 Then
                    LastColumn2 = 4
                    ListView2.ListViewItemSorter = New ListViewItemComparer(4)
                End If
            End If
        Else
            ' The same mapping for the first pane, using the "Sort" setting and LastColumnSO.
            If LastColumnSO = 99 Then
                If Microsoft.VisualBasic.GetSetting("Operation Center x64 Platform", "Settings", "Sort", 0) = 1 Then
                    LastColumnSO = 0
                    LastColumn = 1
                    ListView1.ListViewItemSorter = New ListViewItemComparer(5)
                    sort_ok = 1
                End If
                If Microsoft.VisualBasic.GetSetting("Operation Center x64 Platform", "Settings", "Sort", 0) = 2 Then
                    LastColumnSO = 0
                    LastColumn = 2
                    ListView1.ListViewItemSorter = New ListViewItemComparer(2)
                    sort_ok = 1
                End If
                If Microsoft.VisualBasic.GetSetting("Operation Center x64 Platform", "Settings", "Sort", 0) = 3 Then
                    LastColumnSO = 0
                    LastColumn = 3
                    ListView1.ListViewItemSorter = New ListViewItemComparer(6)
                    sort_ok = 1
                End If
                If Microsoft.VisualBasic.GetSetting("Operation Center x64 Platform", "Settings", "Sort", 0) = 4 Then
                    LastColumnSO = 0
                    LastColumn = 4
                    ListView1.ListViewItemSorter = New ListViewItemComparer(4)
                    sort_ok = 1
                End If
            Else
                If Microsoft.VisualBasic.GetSetting("Operation Center x64 Platform", "Settings", "Sort", 0) = 1 Then
                    LastColumn = 1
                    ListView1.ListViewItemSorter = New ListViewItemComparer(5)
                End If
                If Microsoft.VisualBasic.GetSetting("Operation Center x64 Platform", "Settings", "Sort", 0) = 2 Then
                    LastColumn = 2
                    ListView1.ListViewItemSorter = New ListViewItemComparer(2)
                End If
                If Microsoft.VisualBasic.GetSetting("Operation Center x64 Platform", "Settings", "Sort", 0) = 3 Then
                    LastColumn = 3
                    ListView1.ListViewItemSorter = New ListViewItemComparer(6)
                End If
                If Microsoft.VisualBasic.GetSetting("Operation Center x64 Platform", "Settings", "Sort", 0) = 4 Then
                    LastColumn = 4
                    ListView1.ListViewItemSorter = New ListViewItemComparer(4)
                End If
            End If
        End If

        scrollViaKeys = 0
        Dim schnelleLaufwerke As Integer = 0
        ' Fast reading skips all per-file icon extraction, and every file row then uses the
        ' generic "Datei" icon.
        If Microsoft.VisualBasic.GetSetting("Operation Center x64 Platform", "Settings", "Fast_read", 0) = 1 Then schnelleLaufwerke = 1

        ' Fresh 32-bit image lists are built on each read, so icons from the previous folder do
        ' not build up. Only the list assigned to the active pane is filled below.
        Dim imageListS As New ImageList
        Dim imageListL As New ImageList
        imageListS.ColorDepth = ColorDepth.Depth32Bit
        imageListL.ColorDepth = ColorDepth.Depth32Bit
        Dim altesImageList As ImageList = Nothing
        If Form2.Fenster.Text = "2" Then
            altesImageList = Me.ListView2.SmallImageList
            Me.ListView2.SmallImageList = imageListL
            ' The replaced list is disposed only if the other pane is not also using it. Disposing
            ' a shared list would take the icons out from under the other pane.
            If altesImageList IsNot Nothing AndAlso altesImageList IsNot Me.ListView1.SmallImageList Then altesImageList.Dispose()
            ' The icon edge is the measured height divided by 1.2, with the fraction cut off. For
            ' example, a height of 24 gives 20 x 20 pixels.
            imageListL.ImageSize = New Size(CInt(Fix(Form2.iconSizeMeasure.Height / 1.2)), CInt(Fix(Form2.iconSizeMeasure.Height / 1.2)))
        Else
            altesImageList = Me.ListView1.SmallImageList
            Me.ListView1.SmallImageList = imageListS
            If altesImageList IsNot Nothing AndAlso altesImageList IsNot Me.ListView2.SmallImageList Then altesImageList.Dispose()
            imageListS.ImageSize = New Size(CInt(Fix(Form2.iconSizeMeasure.Height / 1.2)), CInt(Fix(Form2.iconSizeMeasure.Height / 1.2)))
        End If

        ' All folder rows, including "..", use the "Ordner" key loaded from Folder.ico in the
        ' program folder.
        Dim ImGi As System.Drawing.Icon = System.Drawing.Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath & "\Folder.ico")
        If Form2.Fenster.Text = "2" Then
            imageListL.Images.Add("Ordner", ImGi)
        Else
            imageListS.Images.Add("Ordner", ImGi)
        End If
        ImGi.Dispose()

        ' Fixed icons are stored under ".ico", ".bmp" and ".dib" ahead of time. Because those keys
        ' already exist, the per-extension lookup below never extracts icons from files with these
        ' extensions.
        If schnelleLaufwerke = 0 Then
            ImGi = System.Drawing.Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath & "\File_ext")
            If Form2.Fenster.Text = "2" Then
                imageListL.Images.Add("Datei", ImGi)
                imageListL.Images.Add(".ico", ImGi)
            Else
                imageListS.Images.Add("Datei", ImGi)
                imageListS.Images.Add(".ico", ImGi)
            End If
            ImGi.Dispose()
            ImGi = System.Drawing.Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath & "\File_ext.bmp")
            If Form2.Fenster.Text = "2" Then
                imageListL.Images.Add(".bmp", ImGi)
                imageListL.Images.Add(".dib", ImGi)
            Else
                imageListS.Images.Add(".bmp", ImGi)
                imageListS.Images.Add(".dib", ImGi)
            End If
            ImGi.Dispose()
        Else
            ' In fast mode only the generic file icon is needed.
            ImGi = System.Drawing.Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath & "\File_ext")
            If Form2.Fenster.Text = "2" Then
                imageListL.Images.Add("Datei", ImGi)
            Else
                imageListS.Images.Add("Datei", ImGi)
            End If
            ImGi.Dispose()
        End If

        Dim Verzeichnispfad As String = Form2.Location.Text
        If Form2.Fenster.Text = "2" Then Verzeichnispfad = Form2.Location_b.Text
        ' Two hidden list boxes on Form2 serve as scratch space: ListBox1 collects folder names
        ' and ListBox2 collects file names, in the order Dir$ returns them.
        Form2.ListBox1.Items.Clear()
        Form2.ListBox2.Items.Clear()

        Dim Attributes As Integer = 0
        ' The value 7 means hidden entries are shown. With any other setting, entries carrying the
        ' Hidden attribute are filtered out below.
        If Microsoft.VisualBasic.GetSetting("Operation Center x64 Platform", "Settings", "Show_Hidden", 0) = 1 Then Attributes = 7
        Form2.Fenster.Text = Fenster_backup
        ' The first Dir$ call starts the enumeration with a pattern and an attribute mask that
        ' also includes hidden, read-only, system and directory entries. Each later Dir$() without
        ' arguments returns the next name, and an empty string ends the loop.
        Dim SingleDir As String = Dir$(Verzeichnispfad & "*.*", vbHidden + vbReadOnly + vbSystem + vbDirectory)
        Do While SingleDir <> ""
            ' Names are sorted into folders and files by asking whether the combined path is a
            ' directory.
            If My.Computer.FileSystem.DirectoryExists(Verzeichnispfad & SingleDir) Then
                If Attributes = 7 Then
                    Form2.ListBox1.Items.Add(SingleDir)
                Else
                    If (File.GetAttributes(Verzeichnispfad & SingleDir) And FileAttributes.Hidden) <> FileAttributes.Hidden Then Form2.ListBox1.Items.Add(SingleDir)
                End If
            Else
                If Attributes = 7 Then
                    Form2.ListBox2.Items.Add(SingleDir)
                Else
                    If (File.GetAttributes(Verzeichnispfad & SingleDir) And FileAttributes.Hidden) <> FileAttributes.Hidden Then Form2.ListBox2.Items.Add(SingleDir)
                End If
            End If
            ' Advances the enumeration started at the first Dir$ call. Nothing else may call Dir$
            ' inside this loop, or the sequence would be lost.
            SingleDir = Dir$()
        Loop
        Dim FiSi As String = ""
        Dim Verzeichnisgröße As String = ""
        Dim OrdnerAnzahl As Integer = 0
        Dim DateienAnzahl As Integer = 0
        Dim DateienGröße As Long = 0
        ' Takes three states: 2 means the folder has no Descriptions.oc, so no lookups are made; 0
        ' means the file exists but no description has been found yet; 1 means at least one row
        ' has a non-empty description, which later widens column 4.
        Dim DescrAvailable As Integer = 0
        Dim Typ As String
        Dim ArrowParent As String
        ' The type text shown for every folder row.
        If Form2.lang.Text = "1" Then
            ArrowParent = "Folder"
        Else
            ArrowParent = "Ordner"
        End If
        Dim LastModHidd As String = ""

        Dim modifiedDate As String = ""
        If Form2.Fenster.Text = "2" Then
            ' The description file is looked up in the current folder itself, under a fixed file
            ' name.
            If Not My.Computer.FileSystem.FileExists(Form2.Location_b.Text & "Descriptions.oc") Then DescrAvailable = 2
        Else
            If Not My.Computer.FileSystem.FileExists(Form2.Location.Text & "Descriptions.oc") Then DescrAvailable = 2
        End If

        ' A parent ".." row is added only below a drive root and outside mapped roots. "C:\" has
        ' length 3 and gets none, while "C:\a\" has length 5 and gets one.
        If Len(Verzeichnispfad) > 3 And istMediaOrdner = 0 Then
            If Form2.Fenster.Text = "2" Then
                If Form2.lang.Text = "1" Then
                    ' Every row has nine text columns: name, display size, type, modified date,
                    ' description, padded size key, timestamp key, and two more. Column 8 later
                    ' receives the position key.
                    ListView2.Items.Add(New System.Windows.Forms.ListViewItem(New String() {"..", "", "Folder", "", "",
                        "", "", "", ""}, "Ordner"))
                Else
                    ListView2.Items.Add(New System.Windows.Forms.ListViewItem(New String() {"..", "", "Ordner", "", "",
                        "", "", "", ""}, "Ordner"))
                End If
            Else
                If Form2.lang.Text = "1" Then
                    ListView1.Items.Add(New System.Windows.Forms.ListViewItem(New String() {"..", "", "Folder", "", "",
                        "", "", "", ""}, "Ordner"))
                Else
                    ListView1.Items.Add(New System.Windows.Forms.ListViewItem(New String() {"..", "", "Ordner", "", "",
                        "", "", "", ""}, "Ordner"))
                End If
            End If
        End If

        Form2.Fenster.Text = Fenster_backup

        Dim FiIn As System.IO.FileInfo
        ' One row per collected folder. The size column stays empty because Verzeichnisgröße is
        ' still blank until the file loop.
        For j As Integer = 0 To Form2.ListBox1.Items.Count() - 1
            FiIn = My.Computer.FileSystem.GetFileInfo(Verzeichnispfad & Form2.ListBox1.Items(j).ToString)
            ' The date column uses the culture's short date and short time.
            modifiedDate = FormatDateTime(FiIn.LastWriteTime, DateFormat.ShortDate) & " " & FormatDateTime(FiIn.LastWriteTime, DateFormat.ShortTime)
            ' With fullDate set to 1, the day, month and four-digit year are always shown,
            ' separated by the culture's date separator.
            If fullDate = 1 Then modifiedDate = FiIn.LastWriteTime.ToString("dd/MM/yyyy") & " " & FormatDateTime(FiIn.LastWriteTime, DateFormat.ShortTime)
            ' A fixed-width, year-first key, so sorting column 6 as text matches time order. A
            ' time of 14:05:09 ends the key in "140509".
            LastModHidd = FiIn.LastWriteTime.ToString("yyyyMMddHHmmss")
            ' The empty branch skips description lookups when no description file exists. FiSi
            ' then keeps its empty start value.
            If DescrAvailable = 2 Then
            Else
                If Form2.Fenster.Text = "2" Then
                    FiSi = getDescrFromFile(Form2.Location_b.Text, Form2.ListBox1.Items(j).ToString)
                Else
                    FiSi = getDescrFromFile(Form2.Location.Text, Form2.ListBox1.Items(j).ToString)
                End If
                ' A single non-empty description anywhere is enough to make the description column
                ' visible at the end.
                If Len(FiSi) > 0 Then DescrAvailable = 1
            End If
            If Form2.Fenster.Text = "2" Then
                ListView2.Items.Add(New System.Windows.Forms.ListViewItem(New String() {Form2.ListBox1.Items(j).ToString, Verzeichnisgröße, ArrowParent, modifiedDate, FiSi, "", LastModHidd, "", ""}, "Ordner"))
            Else
                ListView1.Items.Add(New System.Windows.Forms.ListViewItem(New String() {Form2.ListBox1.Items(j).ToString, Verzeichnisgröße, ArrowParent, modifiedDate, FiSi, "", LastModHidd, "", ""}, "Ordner"))
            End If
            OrdnerAnzahl += 1
            If Form2.Fenster.Text = "2" Then
                ' Progress appears only for large folders (over 1000 rows), and at most every 500
                ' ms, so repainting does not slow down the read. The baseline timestamp moves
                ' forward after each update.
                If ListView2.Items.Count > 1000 Then
                    If lngCurrentTimestamp + 500 <= (DateTime.UtcNow - New System.DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
                        If Form2.lang.Text = "1" Then
                            Status2.Text = (ListView2.Items.Count - 1).ToString("n0") & " objects..."
                        Else
                            Status2.Text = (ListView2.Items.Count - 1).ToString("n0") & " Objekte..."
                        End If
                        Status2.Refresh()
                        lngCurrentTimestamp = (DateTime.UtcNow - New System.DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
                    End If
                End If
            Else
                If ListView1.Items.Count > 1000 Then
                    If lngCurrentTimestamp + 500 <= (DateTime.UtcNow - New System.DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
                        If Form2.lang.Text = "1" Then
                            Status1.Text = (ListView1.Items.Count - 1).ToString("n0") & " objects..."
                        Else
                            Status1.Text = (ListView1.Items.Count - 1).ToString("n0") & " Objekte..."
                        End If
                        Status1.Refresh()
                        lngCurrentTimestamp = (DateTime.UtcNow - New System.DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
                    End If
                End If
            End If
        Next
        Form2.Fenster.Text = Fenster_backup

        ' One row per collected file, with its size, a localized type, its icon and the sort keys.
        For j As Integer = 0 To Form2.ListBox2.Items.Count() - 1
            ' Declared inside the loop so it is reset on every pass. If GetFileInfo fails under
            ' Resume Next, the value stays Nothing and the entry is skipped instead of reusing the
            ' previous file.
            Dim FiIn2 As System.IO.FileInfo = Nothing
            FiIn2 = My.Computer.FileSystem.GetFileInfo(Verzeichnispfad & Form2.ListBox2.Items(j).ToString)
            If FiIn2 Is Nothing OrElse Not FiIn2.Exists Then Continue For
            Dim fileSize As Long = FiIn2.Length
            ' The display size uses thousands separators. The running total feeds the summary
            ' line.
            Verzeichnisgröße = fileSize.ToString("n0")
            DateienGröße = DateienGröße + FiIn2.Length
            ' The type is the extension without its dot, in upper case, plus a localized suffix:
            ' ".txt" becomes "TXT file" or "TXT-Datei". A file without an extension is just "File"
            ' or "Datei".
            If FiIn2.Extension = "" Then
                If Form2.lang.Text = "1" Then
                    Typ = "File"
                Else
                    Typ = "Datei"
                End If
            Else
                If Form2.lang.Text = "1" Then
                    Typ = UCase(Microsoft.VisualBasic.Right(FiIn2.Extension, Len(FiIn2.Extension) - 1)) & " file"
                Else
                    Typ = UCase(Microsoft.VisualBasic.Right(FiIn2.Extension, Len(FiIn2.Extension) - 1)) & "-Datei"
                End If
            End If
            If Form2.lang.Text = "1" Then
                ' Three common types are replaced by friendlier names after the generic text is
                ' built. For example, "EXE file" becomes "Application".
                If Typ = "TXT file" Then Typ = "Text file"
                If Typ = "EXE file" Then Typ = "Application"
                If Typ = "LNK file" Then Typ = "Shortcut"
            Else
                If Typ = "TXT-Datei" Then Typ = "Textdatei"
                If Typ = "EXE-Datei" Then Typ = "Anwendung"
                If Typ = "LNK-Datei" Then Typ = "Verknüpfung"
            End If
            If DescrAvailable = 2 Then
            Else
                If Form2.Fenster.Text = "2" Then
                    FiSi = getDescrFromFile(Form2.Location_b.Text, Form2.ListBox2.Items(j).ToString)
                Else
                    FiSi = getDescrFromFile(Form2.Location.Text, Form2.ListBox2.Items(j).ToString)
                End If
                If Len(FiSi) > 0 Then DescrAvailable = 1
            End If
            fileSize = FiIn2.Length
            ' The size is padded to 20 digits so text sorting follows numeric order: 1536 becomes
            ' "00000000000000001536".
            Dim fileSizeSort As String = fileSize.ToString("D20")
            modifiedDate = FormatDateTime(FiIn2.LastWriteTime, DateFormat.ShortDate) & " " & FormatDateTime(FiIn2.LastWriteTime, DateFormat.ShortTime)
            If fullDate = 1 Then modifiedDate = FiIn2.LastWriteTime.ToString("dd/MM/yyyy") & " " & FormatDateTime(FiIn2.LastWriteTime, DateFormat.ShortTime)
            LastModHidd = FiIn2.LastWriteTime.ToString("yyyyMMddHHmmss")
            ' Programs and shortcuts each carry their own icon, so they are cached per file name
            ' under an "app_" or "lnk_" prefix. Every other file shares one icon per lower-cased
            ' extension.
            Dim iconKeyPrefix As String = "app_"
            If schnelleLaufwerke = 0 Then
                If Form2.Fenster.Text = "2" Then
                    ' An icon is extracted only when its key is missing from the pane's list, so
                    ' each key is filled at most once per read.
                    If FiIn2.Extension.ToLower = ".exe" Or FiIn2.Extension.ToLower = ".lnk" Then
                        If FiIn2.Extension.ToLower = ".lnk" Then iconKeyPrefix = "lnk_"
                        If Not imageListL.Images.ContainsKey(iconKeyPrefix & FiIn2.Name) Then
                            ImGi = System.Drawing.Icon.ExtractAssociatedIcon(FiIn2.FullName)
                            imageListL.Images.Add(iconKeyPrefix & FiIn2.Name, ImGi)
                            ImGi.Dispose()
                        End If
                    Else
                        ' The first file seen with a given extension supplies the icon for every
                        ' later file with that extension.
                        If Not imageListL.Images.ContainsKey(FiIn2.Extension.ToLower) Then
                            ImGi = System.Drawing.Icon.ExtractAssociatedIcon(FiIn2.FullName)
                            imageListL.Images.Add(FiIn2.Extension.ToLower, ImGi)
                            ImGi.Dispose()
                        End If
                    End If
                Else
                    If FiIn2.Extension.ToLower = ".exe" Or FiIn2.Extension.ToLower = ".lnk" Then
                        If FiIn2.Extension.ToLower = ".lnk" Then iconKeyPrefix = "lnk_"
                        If Not imageListS.Images.ContainsKey(iconKeyPrefix & FiIn2.Name) Then
                            ImGi = System.Drawing.Icon.ExtractAssociatedIcon(FiIn2.FullName)
                            imageListS.Images.Add(iconKeyPrefix & FiIn2.Name, ImGi)
                            ImGi.Dispose()
                        End If
                    Else
                        If Not imageListS.Images.ContainsKey(FiIn2.Extension.ToLower) Then
                            ImGi = System.Drawing.Icon.ExtractAssociatedIcon(FiIn2.FullName)
                            imageListS.Images.Add(FiIn2.Extension.ToLower, ImGi)
                            ImGi.Dispose()
                        End If
                    End If
                End If
            End If
            Form2.Fenster.Text = Fenster_backup
            If Form2.Fenster.Text = "2" Then
                ' The icon key chosen for the row must match the key added above: "Datei" in fast
                ' mode or for files without an extension, the prefixed name for programs and
                ' shortcuts, and the extension otherwise.
                If schnelleLaufwerke = 1 Then
                    ListView2.Items.Add(New System.Windows.Forms.ListViewItem(New String() {FiIn2.Name, Verzeichnisgröße, Typ, modifiedDate, FiSi, fileSizeSort, LastModHidd, "", ""}, "Datei"))
                Else
                    If FiIn2.Extension = "" Then
                        ListView2.Items.Add(New System.Windows.Forms.ListViewItem(New String() {FiIn2.Name, Verzeichnisgröße, Typ, modifiedDate, FiSi, fileSizeSort, LastModHidd, "", ""}, "Datei"))
                    ElseIf FiIn2.Extension.ToLower = ".exe" Or FiIn2.Extension.ToLower = ".lnk" Then
                        ListView2.Items.Add(New System.Windows.Forms.ListViewItem(New String() {FiIn2.Name, Verzeichnisgröße, Typ, modifiedDate, FiSi, fileSizeSort, LastModHidd, "", ""}, iconKeyPrefix & FiIn2.Name))
                    Else
                        ListView2.Items.Add(New System.Windows.Forms.ListViewItem(New String() {FiIn2.Name, Verzeichnisgröße, Typ, modifiedDate, FiSi, fileSizeSort, LastModHidd, "", ""}, FiIn2.Extension.ToLower))
                    End If
                End If
            Else
                If schnelleLaufwerke = 1 Then
                    ListView1.Items.Add(New System.Windows.Forms.ListViewItem(New String() {FiIn2.Name, Verzeichnisgröße, Typ, modifiedDate, FiSi, fileSizeSort, LastModHidd, "", ""}, "Datei"))
                Else
                    If FiIn2.Extension = "" Then
                        ListView1.Items.Add(New System.Windows.Forms.ListViewItem(New String() {FiIn2.Name, Verzeichnisgröße, Typ, modifiedDate, FiSi, fileSizeSort, LastModHidd, "", ""}, "Datei"))
                    ElseIf FiIn2.Extension.ToLower = ".exe" Or FiIn2.Extension.ToLower = ".lnk" Then
                        ListView1.Items.Add(New System.Windows.Forms.ListViewItem(New String() {FiIn2.Name, Verzeichnisgröße, Typ, modifiedDate, FiSi, fileSizeSort, LastModHidd, "", ""}, iconKeyPrefix & FiIn2.Name))
                    Else
                        ListView1.Items.Add(New System.Windows.Forms.ListViewItem(New String() {FiIn2.Name, Verzeichnisgröße, Typ, modifiedDate, FiSi, fileSizeSort, LastModHidd, "", ""}, FiIn2.Extension.ToLower))
                    End If
                End If
            End If
            ' After the row is added, the throttled progress update runs as in the folder loop.
            DateienAnzahl += 1
            If Form2.Fenster.Text = "2" Then
                If ListView2.Items.Count > 1000 Then
                    If lngCurrentTimestamp + 500 <= (DateTime.UtcNow - New System.DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
                        If Form2.lang.Text = "1" Then
                            Status2.Text = (ListView2.Items.Count - 1).ToString("n0") & " objects..."
                        Else
                            Status2.Text = (ListView2.Items.Count - 1).ToString("n0") & " Objekte..."
                        End If
                        Status2.Refresh()
                        lngCurrentTimestamp = (DateTime.UtcNow - New System.DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
                    End If
                End If
            Else
                If ListView1.Items.Count > 1000 Then
                    If lngCurrentTimestamp + 500 <= (DateTime.UtcNow - New System.DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
                        If Form2.lang.Text = "1" Then
                            Status1.Text = (ListView1.Items.Count - 1).ToString("n0") & " objects..."
                        Else
                            Status1.Text = (ListView1.Items.Count - 1).ToString("n0") & " Objekte..."
                        End If
                        Status1.Refresh()
                        lngCurrentTimestamp = (DateTime.UtcNow - New System.DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
                    End If
                End If
            End If
        Next

        ' Colour categories are read from Categorization.oc in the current folder, if that file
        ' exists.
        Dim catAvailable As Integer = 0
        If Form2.Fenster.Text = "2" Then
            If My.Computer.FileSystem.FileExists(Form2.Location_b.Text & "Categorization.oc") Then catAvailable = 1
        Else
            If My.Computer.FileSystem.FileExists(Form2.Location.Text & "Categorization.oc") Then catAvailable = 1
        End If

        If catAvailable = 1 Then
            Dim Current_Line As String
            ' Clearing the error first means the loop condition below only sees errors raised from
            ' the file open onward. A failed open therefore ends the loop at once.
            Err.Clear()
            If LCase(Form2.Fenster.Text) = "2" Then
                ' File number 1 is hard-coded, so no other file may be open under that number
                ' while this runs.
                FileOpen(1, Form2.Location_b.Text & "Categorization.oc", OpenMode.Input)
            Else
                FileOpen(1, Form2.Location.Text & "Categorization.oc", OpenMode.Input)
            End If
            Do Until Err.Number <> 0 OrElse EOF(1)
                Current_Line = LineInput(1)
                If LCase(Form2.Fenster.Text) = "2" Then
                    For i As Integer = 0 To ListView2.Items.Count() - 1
                        ' Each line is a name followed by one code letter. "report.txtr" matches
                        ' the row "report.txt", ignoring case. Every line is compared against
                        ' every row, so the cost grows with lines times rows.
                        If LCase(ListView2.Items.Item(i).Text) = Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Left(Current_Line, Len(Current_Line) - 1)) Then
                            ' The letters r, y, g and c take the colour of the matching swatch's
                            ' background. Any other letter leaves the row's colour unchanged.
                            If Microsoft.VisualBasic.Right(Current_Line, 1) = "r" Then
                                ListView2.Items.Item(i).ForeColor = kategRed.BackColor
                            End If
                            If Microsoft.VisualBasic.Right(Current_Line, 1) = "y" Then
                                ListView2.Items.Item(i).ForeColor = kategYellow.BackColor
                            End If
                            If Microsoft.VisualBasic.Right(Current_Line, 1) = "g" Then
                                ListView2.Items.Item(i).ForeColor = kategGreen.BackColor
                            End If
                            If Microsoft.VisualBasic.Right(Current_Line, 1) = "c" Then
                                ListView2.Items.Item(i).ForeColor = kategCyan.BackColor
                            End If
                        End If
                    Next
                Else
                    For i As Integer = 0 To ListView1.Items.Count() - 1
                        If LCase(ListView1.Items.Item(i).Text) = Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Left(Current_Line, Len(Current_Line) - 1)) Then
                            If Microsoft.VisualBasic.Right(Current_Line, 1) = "r" Then
                                ListView1.Items.Item(i).ForeColor = kategRed.BackColor
                            End If
                            If Microsoft.VisualBasic.Right(Current_Line, 1) = "y" Then
                                ListView1.Items.Item(i).ForeColor = kategYellow.BackColor
                            End If
                            If Microsoft.VisualBasic.Right(Current_Line, 1) = "g" Then
                                ListView1.Items.Item(i).ForeColor = kategGreen.BackColor
                            End If
                            If Microsoft.VisualBasic.Right(Current_Line, 1) = "c" Then
                                ListView1.Items.Item(i).ForeColor = kategCyan.BackColor
                            End If
                        End If
                    Next
                End If
            Loop
            FileClose(1)
        End If

        ' Free space comes from the drive whose first two characters match the path, such as "c:"
        ' for "C:\a\". If no drive matches, the value stays 0.
        Dim FreeDriveSpace As Long = 0
        Dim drives As IO.DriveInfo() = IO.DriveInfo.GetDrives()
        For Each drive As IO.DriveInfo In drives
            If Form2.Fenster.Text = "2" Then
                If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Left(drive.ToString, 2)) = Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Left(Form2.Location_b.Text, 2)) Then
                    FreeDriveSpace = drive.TotalFreeSpace
                End If
            Else
                If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Left(drive.ToString, 2)) = Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Left(Form2.Location.Text, 2)) Then
                    FreeDriveSpace = drive.TotalFreeSpace
                End If
            End If
        Next
        ' Free space is shown in whole kilobytes, switching to megabytes above 1,048,576 bytes and
        ' to gigabytes above 1,073,741,824 bytes, with one decimal. For example, 5,368,709,120
        ' bytes reads "5.0 GB".
        Dim BytesFreeKB As Double = Microsoft.VisualBasic.Fix(FreeDriveSpace / 1024)
        Dim Frespace As String = BytesFreeKB.ToString & " KB"
        If FreeDriveSpace > 1048576 Then Frespace = Microsoft.VisualBasic.Format(FreeDriveSpace / 1048576, "#.0").ToString & " MB"
        If FreeDriveSpace > 1073741824 Then Frespace = Microsoft.VisualBasic.Format(FreeDriveSpace / 1073741824, "#.0").ToString & " GB"

        Dim Statustext As String
        ' The summary starts with the total count, choosing singular or plural. The ".." row is
        ' not counted because only OrdnerAnzahl and DateienAnzahl are added.
        If Form2.lang.Text = "1" Then
            If (OrdnerAnzahl + DateienAnzahl) = 1 Then
                Statustext = (OrdnerAnzahl + DateienAnzahl).ToString("n0") & " object, including "
            Else
                Statustext = (OrdnerAnzahl + DateienAnzahl).ToString("n0") & " objects, including "
            End If
        Else
            If (OrdnerAnzahl + DateienAnzahl) = 1 Then
                Statustext = (OrdnerAnzahl + DateienAnzahl).ToString("n0") & " Objekt, darunter "
            Else
                Statustext = (OrdnerAnzahl + DateienAnzahl).ToString("n0") & " Objekte, darunter "
            End If
        End If
        ' The folder part appears only when folders exist. " and " follows only when files come
        ' after it.
        If Not OrdnerAnzahl = 0 Then
            If Form2.lang.Text = "1" Then
                If OrdnerAnzahl = 1 Then
                    Statustext = Statustext & OrdnerAnzahl.ToString("n0") & " folder"
                Else
                    Statustext = Statustext & OrdnerAnzahl.ToString("n0") & " folders"
                End If
            Else
                Statustext = Statustext & OrdnerAnzahl.ToString("n0") & " Ordner"
            End If
            If Not DateienAnzahl = 0 Then
                If Form2.lang.Text = "1" Then
                    Statustext = Statustext & " and "
                Else
                    Statustext = Statustext & " und "
                End If
            End If
        End If
        ' Total file size uses the same units, but with inclusive thresholds. Exactly 1,048,576
        ' bytes already reads "1.0 MB", and 1,572,864 bytes reads "1.5 MB".
        BytesFreeKB = Microsoft.VisualBasic.Fix(DateienGröße / 1024)
        Dim Grö_e As String = BytesFreeKB.ToString & " KB"
        If DateienGröße >= 1048576 Then Grö_e = Microsoft.VisualBasic.Format(DateienGröße / 1048576, "#.0").ToString & " MB"
        If DateienGröße >= 1073741824 Then Grö_e = Microsoft.VisualBasic.Format(DateienGröße / 1073741824, "#.0").ToString & " GB"
        ' An empty folder replaces the whole sentence. Otherwise it ends with the file part and
        ' free space, as in "5 objects, including 3 folders and 2 files (1.5 MB), 10.0 GB free.".
        If (OrdnerAnzahl + DateienAnzahl) = 0 Then
            If Form2.lang.Text = "1" Then
                Statustext = "No objects found, " & Frespace & " free."
            Else
                Statustext = "Keine Objekte gefunden, " & Frespace & " frei."
            End If
        ElseIf DateienAnzahl = 1 Then
            If Form2.lang.Text = "1" Then
                Statustext = Statustext & DateienAnzahl.ToString("n0") & " file (" & Grö_e & "), " & Frespace & " free."
            Else
                Statustext = Statustext & DateienAnzahl.ToString("n0") & " Datei (" & Grö_e & "), " & Frespace & " frei."
            End If
        ElseIf DateienAnzahl > 0 Then
            If Form2.lang.Text = "1" Then
                Statustext = Statustext & DateienAnzahl.ToString("n0") & " files (" & Grö_e & "), " & Frespace & " free."
            Else
                Statustext = Statustext & DateienAnzahl.ToString("n0") & " Dateien (" & Grö_e & "), " & Frespace & " frei."
            End If
        Else
            ' Folders only: the free space follows directly after the folder part.
            If Form2.lang.Text = "1" Then
                Statustext = Statustext & ", " & Frespace & " free."
            Else
                Statustext = Statustext & ", " & Frespace & " frei."
            End If
        End If
        ' The status is also kept in a copy field. The header and scrolling disabled at the start
        ' are restored here.
        If Form2.Fenster.Text = "2" Then
            Status2.Text = Statustext
            status2_copy = Statustext
            If ListView2.View = View.Details Then ListView2.HeaderStyle = ColumnHeaderStyle.Clickable
            ListView2.Scrollable = True
            ' Focuses the first row. In an empty list this access fails and is skipped.
            ListView2.FocusedItem = Me.ListView2.Items.Item(0)
            ListView2.Focus()
        Else
            Status1.Text = Statustext
            status1_copy = Statustext
            If ListView1.View = View.Details Then ListView1.HeaderStyle = ColumnHeaderStyle.Clickable
            ListView1.Scrollable = True
            ListView1.FocusedItem = Me.ListView1.Items.Item(0)
            ListView1.Focus()
        End If
        ' The description column is shown 300 pixels wide only if some row has a description, and
        ' collapsed to zero width otherwise.
        If DescrAvailable = 1 Then
            If Form2.Fenster.Text = "2" Then
                ListView2.Columns(4).Width = 300
            Else
                ListView1.Columns(4).Width = 300
            End If
        Else
            If Form2.Fenster.Text = "2" Then
                ListView2.Columns(4).Width = 0
            Else
                ListView1.Columns(4).Width = 0
            End If
        End If
        setLastFolder()
        resetTasksel()
        ' Both panes' paths are saved on every read, whichever pane was refreshed.
        SaveSetting("Operation Center x64 Platform", "Settings", "LastDirectory", Form2.Location.Text)
        SaveSetting("Operation Center x64 Platform", "Settings", "LastDirectory0", Form2.Location_b.Text)
        suchContainer.Visible = False

        ' The timers stopped at the start are restarted only after all rows and the summary are in
        ' place.
        Timer8.Enabled = True
        Timer30.Enabled = True

        ' An earlier copy of the current path is removed from the history, stopping at the first
        ' match. The path is then added at the end, so the latest visit is always last.
        For i99 As Integer = 0 To Form2.verlaufsListe.Items.Count - 1
            If Form2.Fenster.Text = "2" Then
                If Form2.verlaufsListe.Items.Item(i99).ToString = Form2.Location_b.Text Then
                    Form2.verlaufsListe.Items.RemoveAt(i99)
                    Exit For
                End If
            Else
                If Form2.verlaufsListe.Items.Item(i99).ToString = Form2.Location.Text Then
                    Form2.verlaufsListe.Items.RemoveAt(i99)
                    Exit For
                End If
            End If
        Next
        If Form2.Fenster.Text = "2" Then
            Form2.verlaufsListe.Items.Add(Form2.Location_b.Text)
        Else
            Form2.verlaufsListe.Items.Add(Form2.Location.Text)
        End If

        Cursor = Cursors.Default
        ' The change-directory sound plays unless noRefreshSoundNow is 1. The sound setting
        ' defaults to on.
        If noRefreshSoundNow = 1 Then
        Else
            If Microsoft.VisualBasic.GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 1 Then My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\Sound_ChDir")
        End If
        secPathCheck()

        ' Records whether the pane is currently sorted descending (1) or not (0). A sort applied
        ' from the 99 marker overwrites this value below.
        If Form2.Fenster.Text = "2" Then
            LastColumnSO2 = 0
            If ListView2.Sorting = SortOrder.Descending Then LastColumnSO2 = 1
        Else
            LastColumnSO = 0
            If ListView1.Sorting = SortOrder.Descending Then LastColumnSO = 1
        End If

        ' The housekeeping routines run only when their data file exists in the current folder.
        If Form2.Fenster.Text = "2" Then
            If System.IO.File.Exists(Form2.Location_b.Text & "Descriptions.oc") Then
                trimDescr()
            End If
            If System.IO.File.Exists(Form2.Location_b.Text & "Categorization.oc") Then
                trimCateg()
            End If
        Else
            If System.IO.File.Exists(Form2.Location.Text & "Descriptions.oc") Then
                trimDescr()
            End If
            If System.IO.File.Exists(Form2.Location.Text & "Categorization.oc") Then trimCateg()
        End If
        ' Writes a position key in column 8 and switches the sorter to it, then sets the 99 marker
        ' so the next read applies the saved sort again.
        If sort_ok = 1 Then
            If Form2.Fenster.Text = "2" Then
                For i As Integer = 0 To ListView2.Items.Count - 1
                    ' Keys count down from the end and are padded to 20 digits. With three rows,
                    ' the first gets "...002" and the last "...000".
                    ListView2.Items.Item(i).SubItems(8).Text = (ListView2.Items.Count - 1 - i).ToString("D20")
                Next
                ListView2.ListViewItemSorter = New ListViewItemComparer(8)
                LastColumnSO2 = 99
            Else
                For i As Integer = 0 To ListView1.Items.Count - 1
                    ListView1.Items.Item(i).SubItems(8).Text = (ListView1.Items.Count - 1 - i).ToString("D20")
                Next
                ListView1.ListViewItemSorter = New ListViewItemComparer(8)
                LastColumnSO = 99
            End If
        End If
        ' The flag moves from 0 to 1 only when the path is 248 characters or longer.
        If Form2.Fenster.Text = "2" Then
            If tooLong = 0 Then
                If Len(Form2.Location_b.Text) >= 248 Then
                    tooLong = 1
                End If
            End If
        Else
            If tooLong = 0 Then
                If Len(Form2.Location.Text) >= 248 Then
                    tooLong = 1
                End If
            End If
        End If
        If tooLong = 1 Then
            If Form2.lang.Text = "1" Then
                MsgBox("Not all objects may be displayed because the maximum length of the path has been reached.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Möglicherweise werden nicht alle Objekte angezeigt, weil die maximale Länge des Pfads erreicht ist.", MsgBoxStyle.Information, Me.Text)
            End If
            ' Setting the flag to 2 ensures the long-path notice is shown only once, since later
            ' reads see neither 0 nor 1.
            tooLong = 2
        End If
        If Microsoft.VisualBasic.GetSetting("Operation Center x64 Platform", "Settings", "Auto_Calc_Folder_Sizes", 0) = 1 Then
            ' Processing pending window messages first lets the finished list paint before the
            ' optional folder-size calculation starts.
            Application.DoEvents()
            ordnergrößenBerechnen(0)
        End If
    End Sub

End Class
