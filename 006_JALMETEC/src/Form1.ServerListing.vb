' Fills the server list (ListView2) from an FTP directory listing, and handles renaming and column
' sorting in the local list (ListView1). EinlesenServer sends a ListDirectoryDetails request built
' from the Form2 connection fields. It parses each Unix-style line into folder rows and then file
' rows, restores the stored sort, writes a status line, and finally calls secPathCheck.
' secPathCheck ends the program if the local path differs from secPath0 or the server path differs
' from secPath1, which EinlesenServer sets at its start. The label-edit handlers share
' labelEditOld: BeforeLabelEdit stores the old name and AfterLabelEdit renames on disk through a
' temporary name. Every routine runs under On Error Resume Next, so a failing statement is passed
' over instead of raised.
Imports System.IO
Imports System.Net

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds ListView2 from scratch for the folder named in Form3.locationServer, leaving it
    ''' focused with a status summary.
    ''' </summary>
    Sub EinlesenServer()
        On Error Resume Next
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' secPath1 is captured before any work so that secPathCheck, at the end, can tell whether
        ' the server path changed while the listing ran.
        secPath1 = Form3.locationServer.Text
        HeaderTitle2.Text = Form3.locationServer.Text
        HeaderTitle2.Refresh()
        Status2.Text = ""
        Status2.Refresh()

        ' The new ImageList is attached before the old one is disposed, so the list view never
        ' refers to a disposed list.
        Dim iconobj As New ImageList
        iconobj.ColorDepth = ColorDepth.Depth32Bit
        Dim oldIcons As ImageList = ListView2.SmallImageList
        ListView2.SmallImageList = iconobj
        If oldIcons IsNot Nothing Then oldIcons.Dispose()
        Form3.iconSizeMeasure.Font = ListView2.Font
        ' The icon edge is the measured text height divided by 1.2 and truncated: a height of 20
        ' gives 16.67, so icons are 16 by 16 pixels.
        iconobj.ImageSize = New Size(CInt(Fix(Form3.iconSizeMeasure.Height / 1.2)), CInt(Fix(Form3.iconSizeMeasure.Height / 1.2)))

        Dim ico As System.Drawing.Icon
        ' The keys "Ordner" and "Datei" are the image keys that the folder and file rows below
        ' refer to.
        ico = System.Drawing.Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath & "\Folder.ico")
        iconobj.Images.Add("Ordner", ico)
        ico = System.Drawing.Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath & "\File_ext")
        iconobj.Images.Add("Datei", ico)

        ListView2.Items.Clear()

        ' The header and scrolling are switched off while rows are added and are restored near the
        ' end.
        If ListView2.View = System.Windows.Forms.View.Details Then ListView2.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        ListView2.Scrollable = False
        ListView2.Refresh()

        Dim refreshSort As Integer = 0

        ' The stored FTP_Sort2 value picks the comparer: 1 sorts on subitem 4 (padded size), 2 on
        ' subitem 2 (type) and 4 on subitem 3, while other values leave the sorter as it is. A
        ' LastColumnSO2 of 99 marks an active reversed sort, so refreshSort records that the
        ' reversal must be applied again once the rows are in.
        If LastColumnSO2 = 99 Then
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", CStr(0)) = 1 Then
                LastColumnSO2 = 0
                LastColumn2 = 1
                ListView2.ListViewItemSorter = New ListViewItemComparer(4)
                refreshSort = 1
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", CStr(0)) = 2 Then
                LastColumnSO2 = 0
                LastColumn2 = 2
                ListView2.ListViewItemSorter = New ListViewItemComparer(2)
                refreshSort = 1
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", CStr(0)) = 4 Then
                LastColumnSO2 = 0
                LastColumn2 = 4
                ListView2.ListViewItemSorter = New ListViewItemComparer(3)
                refreshSort = 1
            End If
        Else
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", CStr(0)) = 1 Then
                LastColumn2 = 1
                ListView2.ListViewItemSorter = New ListViewItemComparer(4)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", CStr(0)) = 2 Then
                LastColumn2 = 2
                ListView2.ListViewItemSorter = New ListViewItemComparer(2)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", CStr(0)) = 4 Then
                LastColumn2 = 4
                ListView2.ListViewItemSorter = New ListViewItemComparer(3)
            End If
        End If

        ' The request URL is the server text from Form2.ComboBox1 directly followed by the current
        ' server path, with no separator added.
        Dim request As FtpWebRequest = CType(WebRequest.Create(Form2.ComboBox1.Text & Form3.locationServer.Text), FtpWebRequest)
        request.Credentials = New NetworkCredential(Form2.TextBox2.Text, Form2.TextBox4.Text)
        request.Method = WebRequestMethods.Ftp.ListDirectoryDetails

        ' Passive mode follows CheckBox2; when it is unchecked, active mode is used.
        If Form2.CheckBox2.Checked = False Then
            request.UsePassive = False
        Else
            request.UsePassive = True
        End If

        ' Err is cleared so that Err.Number reflects only GetResponse; under On Error Resume Next
        ' a failed request leaves reader as Nothing instead of raising.
        Err.Clear()
        Dim reader As StreamReader = New StreamReader(request.GetResponse().GetResponseStream())
        If Err.Number > 0 Then
            ' A serverFail of 1 or 2 suppresses the message and continues at the reading step; any
            ' other value shows a message and leaves the method.
            If serverFail = 1 Then serverFail = 2
            If serverFail = 2 Then GoTo serverFailContinue
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            ' connectionWasHere is set to 1 after a request succeeds further down, so it selects
            ' the "interrupted" text over the "could not connect" text.
            If connectionWasHere = 1 Then
                If Form3.lang.Text = "1" Then
                    MsgBox("The connection to the FTP server was interrupted. Check your Internet connection.", MsgBoxStyle.Critical, Me.Text)
                Else
                    MsgBox("Die Verbindung zum FTP-Server wurde unterbrochen. Prüfen Sie Ihre Internetverbindung.", MsgBoxStyle.Critical, Me.Text)
                End If
            Else
                If Form3.lang.Text = "1" Then
                    MsgBox("A connection to the FTP server could not be established. Check the Internet connection and if the access detail is correct.", MsgBoxStyle.Critical, Me.Text)
                Else
                    MsgBox("Es konnte keine Verbindung zum FTP-Server hergestellt werden. Prüfen Sie, ob eine Internetverbindung besteht und die Zugangsdaten korrekt sind.", MsgBoxStyle.Critical, Me.Text)
                End If
                ' Strips a trailing ":port" from the server text when it matches TextBox1: with
                ' TextBox1 "21" and a server text ending in ":21", the last three characters are
                ' removed before Form2 is shown again for new access details.
                If Len(Form2.TextBox1.Text) > 0 And Strings.Right(Form2.ComboBox1.Text, Len(Form2.TextBox1.Text) + 1) = ":" & Form2.TextBox1.Text Then Form2.ComboBox1.Text = Strings.Left(Form2.ComboBox1.Text, Len(Form2.ComboBox1.Text) - Len(Form2.TextBox1.Text) - 1)
                Form2.unsetWentThruOK()
                Form2.Show()
            End If
            Exit Sub
        End If
serverFailContinue:
        Dim data As String = reader.ReadLine
        Dim list As New List(Of String)

        ' Lines are collected until ReadLine returns Nothing at the end of the stream.
        While Not data Is Nothing
            list.Add(data)
            data = reader.ReadLine
        End While

        ' The ".." parent row is added only when the server path is longer than one character, so
        ' a one-character root path gets none.
        If Len(Form3.locationServer.Text) > 1 Then
            If Form3.lang.Text = "1" Then
                ListView2.Items.Add(New ListViewItem(New String() {"..", "", "Folder", "", "", "", ""}, "Ordner"))
            Else
                ListView2.Items.Add(New ListViewItem(New String() {"..", "", "Ordner", "", "", "", ""}, "Ordner"))
            End If

        End If
        Dim folder As Integer = 0
        Dim datei As Integer = 0
        Dim ansicht As String
        Dim itemsize As Long = 0
        Dim FileSize As Long = 0
        Dim Dateiname As String
        Dim results() As Object = list.ToArray()

        connectionWasHere = 1

        ' Each line is reduced to single spaces before splitting; one Replace pass roughly halves
        ' a run of spaces, and 80 passes shorten any run to one. The fields then follow the Unix
        ' ls -l layout, with the name starting at index 8, and runs of spaces inside a name are
        ' collapsed as well.
        For i As Integer = 0 To results.Length - 1
            results(i) = results(i).ToString.Replace(vbLf, " ")
            For Z = 1 To 80
                results(i) = results(i).ToString.Replace("  ", " ")
            Next Z
            Dim parts() As String = results(i).ToString.Split(" ")
            Dateiname = parts(8).ToString
            ' Names that contain spaces are rejoined from index 9 onward, stopping at the first
            ' empty part; "... 12:00 My Docs" gives parts(8) "My" and parts(9) "Docs", so the name
            ' is "My Docs".
            For ZZ = 9 To parts.Length - 1
                If Len(parts(ZZ).ToString) > 0 Then
                    Dateiname = Dateiname & " " & parts(ZZ).ToString
                Else
                    Exit For
                End If
            Next ZZ
            ' The leading character of the mode field decides the kind: "d" is listed as a folder
            ' and "-" as a file, and other lines (links, devices) are skipped. This pass adds only
            ' folders, so they sort ahead of files.
            If Strings.Left(parts(0), 1) = "d" Then
                If Form3.lang.Text = "1" Then
                    ListView2.Items.Add(New ListViewItem(New String() {Dateiname, "", "Folder", "", "", "", ""}, "Ordner"))
                Else
                    ListView2.Items.Add(New ListViewItem(New String() {Dateiname, "", "Ordner", "", "", "", ""}, "Ordner"))
                End If
                folder = folder + 1
            End If
        Next

        ' A second pass over the same lines adds only plain files ("-"), so every folder row comes
        ' before every file row in insertion order.
        For i As Integer = 0 To results.Length - 1
            results(i) = results(i).ToString.Replace(vbLf, " ")
            For Z = 1 To 80
                results(i) = results(i).ToString.Replace("  ", " ")
            Next Z
            Dim parts() As String = results(i).ToString.Split(" ")
            ansicht = ""
            If Strings.Left(parts(0), 1) = "-" Then
                Form3.Temp.Text = ""
                ' The size is read only when field 5 is not empty. Subitem 1 shows the size with
                ' group separators, and subitem 4 holds it zero-padded to 20 digits so that text
                ' order matches numeric order: 1536 becomes "1,536" (separator per culture) and
                ' "00000000000000001536". FileSize sums these sizes for the status line.
                If Len(parts(5).ToString) > 0 Then
                    itemsize = CLng(parts(4))
                    ansicht = CLng(parts(4)).ToString("n0")
                    Form3.Temp.Text = itemsize.ToString("D20")
                    FileSize = FileSize + Int(Form3.Temp.Text)
                End If
                Dateiname = parts(8).ToString
                For ZZ = 9 To parts.Length - 1
                    If Len(parts(ZZ).ToString) > 0 Then
                        Dateiname = Dateiname & " " & parts(ZZ).ToString
                    Else
                        Exit For
                    End If
                Next ZZ
                If Form3.lang.Text = "1" Then
                    ' Row layout: 0 name, 1 displayed size, 2 type, 4 padded size, and 6 left
                    ' empty for the reversal step below.
                    ListView2.Items.Add(New ListViewItem(New String() {Dateiname, ansicht, "File", "", Form3.Temp.Text, "", ""}, "Datei"))
                Else
                    ListView2.Items.Add(New ListViewItem(New String() {Dateiname, ansicht, "Datei", "", Form3.Temp.Text, "", ""}, "Datei"))
                End If
                datei = datei + 1
            End If
        Next

        Dim statusItems As String
        Dim FileSizeReadable As String
        ansicht = itemsize.ToString("n0")

        ' Str puts a leading space before a non-negative number, which supplies the gaps between
        ' the parts: 2 folders and 1 file give "3 objects, including 2 folders and 1 file (12
        ' KB)."
        If Form3.lang.Text = "1" Then
            If folder + datei = 1 Then
                statusItems = Trim(Str(folder + datei)) & " object, including"
            Else
                statusItems = Trim(Str(folder + datei)) & " objects, including"
            End If
        Else
            If folder + datei = 1 Then
                statusItems = Trim(Str(folder + datei)) & " Objekt, darunter"
            Else
                statusItems = Trim(Str(folder + datei)) & " Objekte, darunter"
            End If
        End If

        ' KB is the byte total divided by 1024 and truncated; from 1,048,576 bytes MB is used and
        ' from 1,073,741,824 bytes GB, each with one decimal. For 1,500,000 bytes the text is
        ' first "1464 KB", then 1500000/1048576 = 1.43 gives "1.4 MB".
        If FileSize > 0 Then
            FileSizeReadable = Fix(FileSize / 1024).ToString & " KB"
            If FileSize >= 1048576 Then FileSizeReadable = Format(FileSize / 1048576, "#.0").ToString & " MB"
            If FileSize >= 1073741824 Then FileSizeReadable = Format(FileSize / 1073741824, "#.0").ToString & " GB"
        End If

        If folder = 0 Then
        Else
            If Form3.lang.Text = "1" Then
                If folder = 1 Then
                    statusItems = statusItems & Str(folder) & " folder"
                Else
                    statusItems = statusItems & Str(folder) & " folders"
                End If
            Else
                statusItems = statusItems & Str(folder) & " Ordner"
            End If
        End If

        ' "and" is added only when both folders and files are present.
        If folder = 0 Then
        Else
            If datei = 0 Then
                GoTo NoNeedForOneMoreAnd
            Else
                If Form3.lang.Text = "1" Then
                    statusItems = statusItems & " and"
                Else
                    statusItems = statusItems & " und"
                End If
            End If
        End If

NoNeedForOneMoreAnd:

        ' With no rows at all, the whole text is replaced by the not-found message; a file count
        ' of zero adds no file part.
        If folder + datei = 0 Then
            If Form3.lang.Text = "1" Then
                statusItems = "No objects found."
            Else
                statusItems = "Keine Objekte gefunden."
            End If
        Else
            If datei = 1 Then
                If Form3.lang.Text = "1" Then
                    statusItems = statusItems & Str(datei) & " file (" & FileSizeReadable & ")."
                Else
                    statusItems = statusItems & Str(datei) & " Datei (" & FileSizeReadable & ")."
                End If
            Else
                If datei > 0 Then
                    If Form3.lang.Text = "1" Then
                        statusItems = statusItems & Str(datei) & " files (" & FileSizeReadable & ")."
                    Else
                        statusItems = statusItems & Str(datei) & " Dateien (" & FileSizeReadable & ")."
                    End If
                End If
            End If
        End If

        setLastOpenedFolder()

        ' Reapplies the reversed order: each row gets its position counted from the end, padded to
        ' 20 digits, in subitem 6, and sorting on that subitem flips the current order. With three
        ' rows, the first gets "…02" and the last gets "…00".
        If refreshSort = 1 Then
            For i As Integer = 0 To ListView2.Items.Count - 1
                ListView2.Items.Item(i).SubItems(6).Text = (ListView2.Items.Count - 1 - i).ToString("D20")
            Next
            ListView2.ListViewItemSorter = New ListViewItemComparer(6)
            LastColumnSO2 = 99
        End If

        If ListView2.View = System.Windows.Forms.View.Details Then ListView2.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Clickable
        ListView2.Scrollable = True
        ListView2.Focus()

        ' status2_copy keeps a second copy of the same status text.
        Status2.Text = statusItems
        status2_copy = statusItems

        LastColumnSO2 = 0

        ' The change-folder sound plays unless noRefreshSoundNow is 1 or the Sound setting
        ' (default 1) is something other than 1.
        If noRefreshSoundNow = 1 Then GoTo noRefreshSound2
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", CStr(1)) = 1 Then My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\Sound_ChDir")
noRefreshSound2:

        ' Focus goes to the first row, which is ".." whenever the server path is longer than one
        ' character.
        ListView2.FocusedItem = ListView2.Items(0)
        ListView2.Focus()
        ' Runs last, so a path change during the listing is caught after the list has been filled.
        secPathCheck()

        Me.Cursor = System.Windows.Forms.Cursors.Arrow


    End Sub

    ''' <summary>
    ''' Compares the current local and server paths with secPath0 and secPath1; if either differs,
    ''' it shows a message and stops the program with End, otherwise it returns without further
    ''' effect.
    ''' </summary>
    Sub secPathCheck()

        On Error Resume Next

        Dim secPathOkay As Integer = 0
        ' The Then branch is empty, so secPathOkay becomes 1 only on a mismatch.
        If secPath0 = Form3.locationLocal.Text Then Else secPathOkay = 1

        If secPath1 = Form3.locationServer.Text Then Else secPathOkay = 1

        If secPathOkay = 0 Then Exit Sub

        If Form3.lang.Text = "1" Then
            MsgBox("An error occurred. Operation Center must be closed as a precaution.", MsgBoxStyle.Critical, Me.Text)
        Else
            MsgBox("Es trat ein Fehler auf. Operation Center muss sicherheitshalber beendet werden.", MsgBoxStyle.Critical, Me.Text)
        End If

        End
        System.Windows.Forms.Application.[Exit]()

    End Sub

    ''' <summary>
    ''' Applies an in-place rename from the local list to the disk. An unchanged name cancels the
    ''' edit. The rename is attempted only when no file or folder with the new name exists. In every
    ''' case the old path is checked afterwards, and if it still exists the edit is cancelled and an
    ''' error shown, which also covers a name that was already taken.
    ''' </summary>
    Private Sub ListView1_AfterLabelEdit(sender As System.Object, e As System.Windows.Forms.LabelEditEventArgs) Handles ListView1.AfterLabelEdit
        On Error Resume Next
        If labelEditOld = e.Label.ToString Then e.CancelEdit = True : Exit Sub

        Dim RenameNo As Integer = 0
        Dim RenameDir As Integer = 0

        ' RenameDir decides whether the result is checked as a folder or as a file, and which
        ' message wording is used.
        If My.Computer.FileSystem.DirectoryExists(Form3.locationLocal.Text & labelEditOld) = True Then RenameDir = 1

        If My.Computer.FileSystem.DirectoryExists(Form3.locationLocal.Text & e.Label.ToString) = True Then RenameNo = 1
        If My.Computer.FileSystem.FileExists(Form3.locationLocal.Text & e.Label.ToString) = True Then RenameNo = 1

        If RenameNo = 0 Then
            ' The rename goes in two steps through ___RENAME___TEMP in the same folder: old name
            ' to temp, then temp to new name. If a temp file is left behind after the second step,
            ' it is renamed back to the old name.
            Rename(Form3.locationLocal.Text & labelEditOld, Form3.locationLocal.Text & "___RENAME___TEMP")
            Rename(Form3.locationLocal.Text & "___RENAME___TEMP", Form3.locationLocal.Text & e.Label.ToString)
            If My.Computer.FileSystem.FileExists(Form3.locationLocal.Text & "___RENAME___TEMP") = True Then Rename(Form3.locationLocal.Text & "___RENAME___TEMP", Form3.locationLocal.Text & labelEditOld)
        End If
        ' The old path still existing means the rename did not happen, so the list label reverts.
        If RenameDir = 1 Then
            If My.Computer.FileSystem.DirectoryExists(Form3.locationLocal.Text & labelEditOld) = True Then
                e.CancelEdit = True
                If Form3.lang.Text = "1" Then
                    MsgBox("The folder could not be renamed.", MsgBoxStyle.Critical, "Rename")
                Else
                    MsgBox("Der Ordner konnte nicht umbenannt werden.", MsgBoxStyle.Critical, "Umbenennen")
                End If
            End If
        Else
            If My.Computer.FileSystem.FileExists(Form3.locationLocal.Text & labelEditOld) = True Then
                e.CancelEdit = True
                If Form3.lang.Text = "1" Then
                    MsgBox("The file could not be renamed.", MsgBoxStyle.Critical, "Rename")
                Else
                    MsgBox("Die Datei konnte nicht umbenannt werden.", MsgBoxStyle.Critical, "Umbenennen")
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Editing is refused while Timer3 runs or while a ___RENAME___TEMP file exists in the local
    ''' folder, since AfterLabelEdit uses that name for its two-step rename; otherwise the current
    ''' text is stored for AfterLabelEdit.
    ''' </summary>
    Private Sub ListView1_BeforeLabelEdit(sender As System.Object, e As System.Windows.Forms.LabelEditEventArgs) Handles ListView1.BeforeLabelEdit
        On Error Resume Next
        If Timer3.Enabled = True Then e.CancelEdit = True : Exit Sub
        If My.Computer.FileSystem.FileExists(Form3.locationLocal.Text & "___RENAME___TEMP") = True Then e.CancelEdit = True : Exit Sub
        labelEditOld = ListView1.Items(e.Item).Text
    End Sub

    ''' <summary>
    ''' Sorts the local list by the clicked column and stores the choice in the FTP_Sort setting.
    ''' </summary>
    Private Sub ListView1_ColumnClick(sender As System.Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        On Error Resume Next
        If NavContainer.Visible = True Then NavContainer.Visible = False : ListView1.Focus()
        Form3.Fenster.Text = "1"
        ' Column 0 cycles through states: clicked while already current, it goes from unsorted to
        ' descending (setting 5, LastColumnSO 1), and from descending back to unsorted (setting 0)
        ' with a reload through EinlesenLokal.
        If e.Column = 0 Then
            If LastColumn = 0 Then
                If ListView1.Sorting = System.Windows.Forms.SortOrder.Descending Then
                    ListView1.Sorting = System.Windows.Forms.SortOrder.None
                    SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", CStr(0))
                    EinlesenLokal()
                Else
                    ListView1.Sorting = System.Windows.Forms.SortOrder.Descending
                    SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", CStr(5))
                    LastColumnSO = 1
                End If
            Else
                ' Coming from another column, the items are cleared and the alternating
                ' assignments leave Sorting at None before the folder is reloaded with setting 0.
                LastColumn = 0
                ListView1.Items.Clear()
                ListView1.Sorting = System.Windows.Forms.SortOrder.None
                ListView1.Sorting = System.Windows.Forms.SortOrder.Descending
                ListView1.Sorting = System.Windows.Forms.SortOrder.None
                ListView1.Sorting = System.Windows.Forms.SortOrder.Descending
                ListView1.Sorting = System.Windows.Forms.SortOrder.None
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", CStr(0))
                EinlesenLokal()
            End If
            Exit Sub
        End If
        ' Clicking the same column again reverses the order through subitem 6, as in
        ' EinlesenServer. LastColumnSO then becomes 99, or falls back to 0 when it was 99.
        If e.Column = LastColumn Then
            For i As Integer = 0 To ListView1.Items.Count - 1
                ListView1.Items.Item(i).SubItems(6).Text = (ListView1.Items.Count - 1 - i).ToString("D20")
            Next
            ListView1.ListViewItemSorter = New ListViewItemComparer(6)
            If LastColumnSO = 99 Then LastColumnSO = 0 Else LastColumnSO = 99
            Exit Sub
        Else
            ' Choosing a new column ends any reversal. The saved FTP_Sort value equals the column
            ' number, and each column sorts on a hidden subitem: column 1 on 4, 2 on 2, 3 on 5 and
            ' 4 on 3.
            LastColumnSO = 0
            If e.Column = 1 Then LastColumn = 1 : ListView1.ListViewItemSorter = New ListViewItemComparer(4) : SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", CStr(1))
            If e.Column = 2 Then LastColumn = 2 : ListView1.ListViewItemSorter = New ListViewItemComparer(2) : SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", CStr(2))
            If e.Column = 3 Then LastColumn = 3 : ListView1.ListViewItemSorter = New ListViewItemComparer(5) : SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", CStr(3))
            If e.Column = 4 Then LastColumn = 4 : ListView1.ListViewItemSorter = New ListViewItemComparer(3) : SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", CStr(4))
        End If

    End Sub


End Class
