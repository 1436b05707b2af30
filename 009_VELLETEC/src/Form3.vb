Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Media

Public Class Form3

    Dim WorkDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"

    Public Sub initForm()

        On Error Resume Next

        Me.Icon = Form1.Icon

        Dim path As String = FileIO.SpecialDirectories.MyDocuments

        For i = Len(path) To 1 Step -1
            If Strings.Right(Strings.Left(path, i), 1) = "\" Then
                path = Strings.Left(path, i)
                GoTo 10
            End If
        Next

        ' Under Mono MyDocuments is the home folder itself, with no "\" in it: that folder is watched.
        path = path & "/"
10:

        ' Mono hands the watcher's events to this form only once its window handle exists.
        CreateHandle()
        FileSystemWatcher1.Path = path
        FileSystemWatcher1.EnableRaisingEvents = True
        Timer1.Enabled = True

    End Sub

    Dim doNotPlaySound = 0
    Dim isBookmarks
    Dim lastFile As String
    Dim viaKeys = 0

    Dim quitting = 0

    Public Sub quitForm()
        quitting = 1
    End Sub
    ''' <summary>
    ''' Enter does not open the selection here: it restarts Timer2 (disabling and re-enabling resets
    ''' its interval), so the open runs in Timer2_Tick, the same path a mouse click takes.
    ''' </summary>
    Private Sub ListView1_KeyDown(sender As Object, e As KeyEventArgs) Handles ListView1.KeyDown

        On Error Resume Next

        If e.KeyCode = Keys.Enter Then

            Timer2.Enabled = False
            Timer2.Enabled = True

        End If

        If e.KeyCode = Keys.Escape Then
            hideMe()
        End If

    End Sub

    ''' <summary>
    ''' ListView2 is a hidden store of recent files: column 0 holds seconds since 1/1/1970 (local
    ''' time), column 1 the full path. Each tick drops entries more than 3600 seconds old; e.g. an
    ''' entry stamped 1000 goes once the clock passes 4600. The loop runs backwards so RemoveAt does
    ''' not shift items that are still to be checked.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        On Error Resume Next

        For i = ListView2.Items.Count - 1 To 0 Step -1
            If CLng(ListView2.Items.Item(i).Text) + 3600 < CLng(Fix((Date.Now() - #1/1/1970#).TotalSeconds)) Then
                ListView2.Items.RemoveAt(i)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Records a changed file in ListView2 if its extension is one of the listed document or image
    ''' types. The match is case-insensitive and looks only at the last 4, 5 or 6 characters, so
    ''' "Report.DOCX" matches ".docx".
    ''' </summary>
    Private Sub FileSystemWatcher1_Changed(sender As Object, e As System.IO.FileSystemEventArgs) Handles FileSystemWatcher1.Changed

        On Error Resume Next

        Dim createView = 0
        If LCase(Strings.Right(e.FullPath, 4)) = LCase(".doc") Then createView = 1
        If LCase(Strings.Right(e.FullPath, 4)) = LCase(".xls") Then createView = 1
        If LCase(Strings.Right(e.FullPath, 4)) = LCase(".ppt") Then createView = 1
        If LCase(Strings.Right(e.FullPath, 4)) = LCase(".mdb") Then createView = 1
        If LCase(Strings.Right(e.FullPath, 4)) = LCase(".rtf") Then createView = 1
        If LCase(Strings.Right(e.FullPath, 5)) = LCase(".docx") Then createView = 1
        If LCase(Strings.Right(e.FullPath, 5)) = LCase(".xlsx") Then createView = 1
        If LCase(Strings.Right(e.FullPath, 5)) = LCase(".pptx") Then createView = 1
        If LCase(Strings.Right(e.FullPath, 6)) = LCase(".accdb") Then createView = 1
        If LCase(Strings.Right(e.FullPath, 5)) = LCase(".tmdx") Then createView = 1
        If LCase(Strings.Right(e.FullPath, 5)) = LCase(".pmdx") Then createView = 1
        If LCase(Strings.Right(e.FullPath, 4)) = LCase(".prd") Then createView = 1
        If LCase(Strings.Right(e.FullPath, 4)) = LCase(".csv") Then createView = 1
        If LCase(Strings.Right(e.FullPath, 4)) = LCase(".txt") Then createView = 1
        If LCase(Strings.Right(e.FullPath, 4)) = LCase(".bmp") Then createView = 1
        If LCase(Strings.Right(e.FullPath, 4)) = LCase(".dib") Then createView = 1
        If LCase(Strings.Right(e.FullPath, 4)) = LCase(".jpg") Then createView = 1
        If LCase(Strings.Right(e.FullPath, 4)) = LCase(".jpe") Then createView = 1
        If LCase(Strings.Right(e.FullPath, 5)) = LCase(".jpeg") Then createView = 1
        If LCase(Strings.Right(e.FullPath, 5)) = LCase(".jfif") Then createView = 1
        If LCase(Strings.Right(e.FullPath, 4)) = LCase(".png") Then createView = 1
        If LCase(Strings.Right(e.FullPath, 4)) = LCase(".gif") Then createView = 1
        If LCase(Strings.Right(e.FullPath, 4)) = LCase(".tif") Then createView = 1
        If LCase(Strings.Right(e.FullPath, 5)) = LCase(".tiff") Then createView = 1
        ' The repeat check runs before the extension filter, so lastFile is updated by every
        ' event. A second event for the same path is ignored only until an event for another path
        ' arrives.
        If lastFile = e.FullPath Then Exit Sub
        lastFile = e.FullPath
        If createView = 0 Then Exit Sub

        ' Files under the "appdata\" folder beneath the watched folder are never recorded. The
        ' prefix comparison ignores case.
        If LCase(Strings.Left(e.FullPath, Len(FileSystemWatcher1.Path & "appdata\"))) = LCase(FileSystemWatcher1.Path & "appdata\") Then
            Exit Sub
        End If

        ' Drops an earlier entry for the same path, so the path is added again below with a fresh
        ' timestamp at the end of the list.
        For i = 0 To ListView2.Items.Count - 1
            If ListView2.Items.Item(i).SubItems(1).Text = e.FullPath Then
                ListView2.Items.RemoveAt(i)
            End If
        Next

        Dim counter As Integer = 0
10:
        If counter > 900 Then Exit Sub

        ' Appends the row as {timestamp, path}. Rows therefore stay in arrival order, oldest
        ' first, which is the order showDocs lists them in.
        ListView2.Items.Add(New ListViewItem(New String() {Fix((Date.Now() - #1/1/1970#).TotalSeconds), e.FullPath}))

    End Sub

    ''' <summary>
    ''' Rebuilds ListView1 from ListView2 as the recent-documents view. Only office and text
    ''' extensions are shown, although the watcher also records image files. Each call starts a new
    ''' ImageList, so cached icons do not carry over between calls.
    ''' </summary>
    Public Sub showDocs()

        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor

        isBookmarks = 0

        Dim iconList As New ImageList()
        Form8.iconSizeMeasure.Font = ListView1.Font

        ListView1.LargeImageList = iconList
        ' Icons are sized from the measuring control's height at ListView1's font. For example, a
        ' height of 24 gives 24/1.2 = 20, so icons are 20 x 20 pixels.
        iconList.ImageSize = New Size(CInt(Fix(Form8.iconSizeMeasure.Height / 1.2)), CInt(Fix(Form8.iconSizeMeasure.Height / 1.2)))

        ListView1.Items.Clear()

        For i = 0 To ListView2.Items.Count - 1

            Dim createViewEnable As Integer = 0

            If LCase(Strings.Right(ListView2.Items(i).SubItems(1).Text, 4)) = LCase(".doc") Then createViewEnable = 1
            If LCase(Strings.Right(ListView2.Items(i).SubItems(1).Text, 4)) = LCase(".xls") Then createViewEnable = 1
            If LCase(Strings.Right(ListView2.Items(i).SubItems(1).Text, 4)) = LCase(".ppt") Then createViewEnable = 1
            If LCase(Strings.Right(ListView2.Items(i).SubItems(1).Text, 4)) = LCase(".mdb") Then createViewEnable = 1
            If LCase(Strings.Right(ListView2.Items(i).SubItems(1).Text, 4)) = LCase(".rtf") Then createViewEnable = 1
            If LCase(Strings.Right(ListView2.Items(i).SubItems(1).Text, 5)) = LCase(".docx") Then createViewEnable = 1
            If LCase(Strings.Right(ListView2.Items(i).SubItems(1).Text, 5)) = LCase(".xlsx") Then createViewEnable = 1
            If LCase(Strings.Right(ListView2.Items(i).SubItems(1).Text, 5)) = LCase(".pptx") Then createViewEnable = 1
            If LCase(Strings.Right(ListView2.Items(i).SubItems(1).Text, 6)) = LCase(".accdb") Then createViewEnable = 1
            If LCase(Strings.Right(ListView2.Items(i).SubItems(1).Text, 5)) = LCase(".tmdx") Then createViewEnable = 1
            If LCase(Strings.Right(ListView2.Items(i).SubItems(1).Text, 5)) = LCase(".pmdx") Then createViewEnable = 1
            If LCase(Strings.Right(ListView2.Items(i).SubItems(1).Text, 4)) = LCase(".prd") Then createViewEnable = 1
            If LCase(Strings.Right(ListView2.Items(i).SubItems(1).Text, 4)) = LCase(".csv") Then createViewEnable = 1
            If LCase(Strings.Right(ListView2.Items(i).SubItems(1).Text, 4)) = LCase(".txt") Then createViewEnable = 1

            If createViewEnable = 1 Then

                ' Entries whose file has since been deleted or moved are skipped, but they stay in
                ' ListView2 until Timer1 ages them out.
                If IO.File.Exists(ListView2.Items(i).SubItems(1).Text) Then

                    Dim item As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(ListView2.Items(i).SubItems(1).Text)
                    ' Icons are cached per extension: the first existing file of each type
                    ' supplies the icon, and each item refers to it by its extension key.
                    If iconList.Images.ContainsKey(item.Extension) = False Then
                        Dim icon As Drawing.Icon
                        icon = System.Drawing.Icon.ExtractAssociatedIcon(item.FullName)
                        iconList.Images.Add(item.Extension, icon)
                    End If
                    ListView1.Items.Add(New ListViewItem(New String() {ListView2.Items(i).SubItems(1).Text}, item.Extension))

                End If

            End If

        Next

        If ListView1.Items.Count = 0 Then Label1.Visible = True Else Label1.Visible = False

        ' When the view was opened from the keyboard, the first item is preselected so Enter acts
        ' on it at once.
        If ListView1.Items.Count > 0 Then
            If viaKeys = 1 Then
                ListView1.Items.Item(0).Selected = True
            End If
        End If

        If Form1.lang.Text = "1" Then Label1.Text = "No entries yet" Else Label1.Text = "Noch keine Einträge"

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Lists up to 35 bookmark files from WorkDir, showing each name without its ".Bookmark"
    ''' suffix. Sets isBookmarks so Timer2_Tick treats the selection as a bookmark name rather than
    ''' a path.
    ''' </summary>
    Public Sub showBookmarks()

        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor

        isBookmarks = 1

        Dim iconList As New ImageList()
        Form8.iconSizeMeasure.Font = ListView1.Font

        ListView1.LargeImageList = iconList
        iconList.ImageSize = New Size(CInt(Fix(Form8.iconSizeMeasure.Height / 1.2)), CInt(Fix(Form8.iconSizeMeasure.Height / 1.2)))

        ListView1.Items.Clear()

        Dim counter As Integer = 0

        Dim file As String = Dir(WorkDir & "*.Bookmark")
        Do While file <> ""
            counter = counter + 1
            ' The suffix ".Bookmark" is 9 characters long, so "Home.Bookmark" appears as "Home".
            ListView1.Items.Add(Strings.Left(file, Len(file) - 9))
            ' The limit is checked after the Add, so the list holds at most 35 entries.
            If counter >= 35 Then Exit Do
            file = Dir()
        Loop

        If ListView1.Items.Count = 0 Then Label1.Visible = True Else Label1.Visible = False

        If ListView1.Items.Count > 0 Then
            If viaKeys = 1 Then
                ListView1.Items.Item(0).Selected = True
            End If
        End If

        If Form1.lang.Text = "1" Then Label1.Text = "No bookmarks yet" & vbNewLine & vbNewLine & vbNewLine & "Run ""Operation Center"" and choose ""Bookmarks – Add Bookmark"" to create one" Else Label1.Text = "Noch keine Lesezeichen" & vbNewLine & vbNewLine & vbNewLine & "Starten Sie ""Operation Center"" und wählen Sie ""Lesezeichen – Lesezeichen hinzufügen"" um eins zu erstellen"

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Performs the open that the key and mouse handlers deferred, acting on the first selected
    ''' item. If nothing is selected, Item(0) throws, On Error Resume Next leaves file as "", and
    ''' the form just hides.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick

        On Error Resume Next

        Timer2.Enabled = False

        Me.Cursor = Cursors.WaitCursor

        Dim file As String = ""
        file = ListView1.SelectedItems.Item(0).Text

        If file = "" Then
            hideMe()
        Else

            ' Setting this suppresses the swipe sound for this hide only, because hideMe clears
            ' the flag when it consumes it.
            doNotPlaySound = 1
            hideMe()

            If isBookmarks = 1 Then
                hideMe()
                Dim linkDescription As String
                Dim linkTarget As String
                ' A bookmark file holds two lines: the link (a URL, a folder or a file path), then
                ' a check number for that link.
                FileOpen(1, WorkDir & file & ".Bookmark", OpenMode.Input)
                linkDescription = LineInput(1)
                linkTarget = LineInput(1)
                FileClose(1)
                ' The check number is 12 plus the sum of the character codes of a string built
                ' from the link, the link's first 11 characters and the bookmark's name. Editing
                ' the link or renaming the file changes the sum, so the bookmark is rejected.
                Dim dat As String = "000080300000005760000932j" & linkDescription & Strings.Left(linkDescription, 11) & "604339000" & file & "0400021700800"
                Dim dat2 As Integer = 12
                For i = 1 To Len(dat)
                    dat2 = dat2 + Asc(Strings.Right(Strings.Left(dat, i), 1))
                Next
                ' The link is later passed to Shell inside double quotes, and an ftp link is
                ' appended unquoted. Links with a quote, and ftp links with a space or tab, are
                ' therefore refused so each one stays a single command-line argument.
                Dim linkIsSingleArgument As Boolean = InStr(linkDescription, """") = 0
                If LCase(Strings.Left(linkDescription, 6)) = LCase("ftp://") Then
                    linkIsSingleArgument = linkIsSingleArgument AndAlso linkDescription.IndexOfAny(New Char() {" "c, ControlChars.Tab}) < 0
                End If
                If dat2.ToString = linkTarget AndAlso linkIsSingleArgument Then

                Else
                    Me.Cursor = Cursors.Arrow
                    If Form1.lang.Text = "1" Then
                        MsgBox("This Bookmark is damaged or it was tried to be manipulated. Please delete it and create it again.", vbCritical, "Bookmarks")
                    Else
                        MsgBox("Dieses Lesezeichen ist beschädigt oder es wurde zu manipulieren versucht. Bitte löschen Sie es und erstellen Sie es neu.", vbCritical, "Lesezeichen")
                    End If
                    Exit Sub
                End If

                ' For ftp links: if no individual FTP program is set, the bundled client is
                ' started with the link unless a process named jalmetec is already running. If an
                ' individual program is set and exists, it is started without the link. If it is
                ' set but missing, the code falls back to the bundled client.
                If LCase(Strings.Left(linkDescription, 6)) = LCase("ftp://") Then
                    If GetSetting("Operation Center x64 Platform", "Settings", "Individual_FTP", "") = "" Then
                        Dim jalmetecCounter = 0
                        For Each p As Process In Process.GetProcesses
                            If LCase(p.ProcessName) = LCase("jalmetec") Then jalmetecCounter = 1 : Exit For
                        Next
                        If jalmetecCounter = 1 Then
                            Me.Cursor = Cursors.Arrow
                            If Form1.lang.Text = "1" Then
                                MsgBox("The FTP client is already running. Connect to this server there.", vbInformation, "Bookmarks")
                            Else
                                MsgBox("Der FTP-Klient wird bereits ausgeführt. Verbinden Sie sich dort mit diesem Server.", vbInformation, "Lesezeichen")
                            End If
                            Exit Sub
                        Else
                            GoTo standardFTP
                        End If
                    Else
                        If My.Computer.FileSystem.FileExists(GetSetting("Operation Center x64 Platform", "Settings", "Individual_FTP", "")) Then
                            Shell(GetSetting("Operation Center x64 Platform", "Settings", "Individual_FTP", ""), AppWinStyle.NormalFocus, False)
                            Me.Cursor = Cursors.Arrow
                            Exit Sub
                        Else
standardFTP:
                            Shell(My.Application.Info.DirectoryPath & "\JALMETEC.exe " & linkDescription, AppWinStyle.NormalFocus, False)
                        End If
                    End If
                End If

                ' Web links are handed to explorer in quotes. Ftp links were already handled
                ' above, so their branch here is empty.
                If LCase(Strings.Left(linkDescription, 7)) = LCase("http://") Or LCase(Strings.Left(linkDescription, 8)) = LCase("https://") Then

                    Shell("explorer """ & linkDescription & """", AppWinStyle.NormalFocus, False)
                Else

                    If LCase(Strings.Left(linkDescription, 6)) = LCase("ftp://") Then

                    Else

                        ' A folder is opened by starting OC-all-CPUs.exe with no argument. The
                        ' folder, always with a trailing backslash, is passed only through the
                        ' LastDirectory setting written just before the start. This does not
                        ' happen if that program is already running.
                        If FileIO.FileSystem.DirectoryExists(linkDescription) Then
                            If Strings.Right(linkDescription, 1) = "\" Then
                            Else
                                linkDescription = linkDescription & "\"
                            End If

                            Dim ocallCPUsCounter = 0
                            For Each p As Process In Process.GetProcesses
                                If LCase(p.ProcessName) = "oc-all-cpus" Then ocallCPUsCounter = 1 : Exit For
                            Next
                            If ocallCPUsCounter = 1 Then
                                Me.Cursor = Cursors.Arrow
                                If Form1.lang.Text = "1" Then
                                    MsgBox("""Operation Center"" is already running. Open this folder via the ""Bookmarks"" menu there.", vbInformation, "Bookmarks")
                                Else
                                    MsgBox("""Operation Center"" wird bereits ausgeführt. Öffnen Sie diesen Ordner dort über das Menü ""Lesezeichen"".", vbInformation, "Lesezeichen")
                                End If
                                Exit Sub
                            Else
                                SaveSetting("Operation Center x64 Platform", "Settings", "LastDirectory", linkDescription)
                                Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs.exe", AppWinStyle.NormalFocus, False)
                            End If
                        ElseIf FileIO.FileSystem.FileExists(linkDescription) Then

                            Shell("explorer """ & linkDescription & """", AppWinStyle.NormalFocus, False)

                        Else
                            Dim ask
                            If Form1.lang.Text = "1" Then
                                ask = MsgBox("The object this bookmark refers to does not exist anymore. Do you want to remove the bookmark?", vbQuestion + vbYesNo, "Bookmarks")
                            Else
                                ask = MsgBox("Das Objekt, auf welches das Lesezeichen verweist, existiert nicht mehr. Möchten Sie das Lesezeichen entfernen?", vbQuestion + vbYesNo, "Lesezeichen")
                            End If
                            If ask = vbYes Then
                                ' The attributes are reset to Normal first so a read-only bookmark
                                ' file can be deleted. The list is then rebuilt without it.
                                IO.File.SetAttributes(WorkDir & file & ".Bookmark", FileAttribute.Normal)

                                'This could be a failure, when the File is in Use
                                My.Computer.FileSystem.DeleteFile(WorkDir & file & ".Bookmark")

                                showBookmarks()
                            End If

                        End If
                    End If
                End If
20:
            Else
                ' In the recent-documents view the item text is the full path, so it is opened
                ' directly through explorer.exe.
                Shell("explorer.exe """ & file & """", AppWinStyle.NormalFocus, False)
            End If

        End If

        ' The early Exit Sub paths above set the cursor themselves, since they skip this line.
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Like Enter, a left click only restarts Timer2, so the open happens in the timer's tick
    ''' rather than inside the mouse event.
    ''' </summary>
    Private Sub ListView1_MouseDown(sender As Object, e As MouseEventArgs) Handles ListView1.MouseDown

        On Error Resume Next

        If e.Button = MouseButtons.Left Then
            Timer2.Enabled = False
            Timer2.Enabled = True
        End If


    End Sub

    ''' <summary>
    ''' Closing is turned into hiding unless quitForm has set quitting, so the form and its watcher
    ''' keep running between uses.
    ''' </summary>
    Private Sub Form3_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        On Error Resume Next

        If quitting = 1 Then Exit Sub

        e.Cancel = True
        hideMe()

    End Sub

    ''' <summary>
    ''' Clicks on the form background and on the empty-list label also go through Timer2. With no
    ''' item selected, the tick simply hides the form.
    ''' </summary>
    Private Sub Form3_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown

        On Error Resume Next

        Timer2.Enabled = False
        Timer2.Enabled = True

    End Sub

    ''' <summary>
    ''' The side padding keeps the content width a whole multiple of 450 pixels, centred. For
    ''' example, a width of 1000 gives Fix(1000/450) = 2, so 900 / 2 = 450 and pad = 500 - 450 = 50
    ''' on each side. A width under 450 gives a pad of half the width.
    ''' </summary>
    Private Sub Form3_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        On Error Resume Next
        Dim pad As Double = Fix(Me.Width / 2) - (Fix(Fix(Me.Width / 450) * 450 / 2))
        Me.Padding = New Padding(pad, pad, pad, pad)

    End Sub

    Private Sub Label1_MouseDown(sender As Object, e As MouseEventArgs) Handles Label1.MouseDown
        On Error Resume Next
        Timer2.Enabled = False
        Timer2.Enabled = True
    End Sub

    ''' <summary>
    ''' Fades the form in over ten steps, opacity 0.0 to 0.9, then settles at 0.95. Each step waits
    ''' for one Timer4 tick while pumping messages with DoEvents so the window stays responsive.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick

        On Error Resume Next

        Timer3.Enabled = False
        Dim i As Integer
        For i = 0 To 9 Step +1
            Me.Opacity = i / 10
            Timer4.Enabled = True
            Do While Timer4.Enabled = True
                Application.DoEvents()
            Loop
        Next i

        Me.Opacity = 1 * 0.95

    End Sub

    ''' <summary>
    ''' Timer4 is used as a one-shot delay: its tick only switches it off, which ends the waiting
    ''' loops in Timer3_Tick and hideMe.
    ''' </summary>
    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        On Error Resume Next
        Timer4.Enabled = False
    End Sub

    ''' <summary>
    ''' Fades the form out, hides it and activates Form1. Enabling Timer5 acts as a guard: while it
    ''' is still on, further calls return at once, for example a second Escape during the fade's
    ''' DoEvents.
    ''' </summary>
    Public Sub hideMe()

        On Error Resume Next

        If Timer5.Enabled = True Then Exit Sub

        Timer5.Enabled = True

        If doNotPlaySound = 1 Then
            doNotPlaySound = 0
        ElseIf GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 1 Then
            Dim Sounda As New SoundPlayer(My.Application.Info.DirectoryPath & "\Sound_Swipe")
            Sounda.Load()
            Sounda.Play()
        End If

10:
        Dim i As Integer
        For i = 9 To 0 Step -1
            Me.Opacity = i / 10
            Timer4.Enabled = True
            Do While Timer4.Enabled = True
                Application.DoEvents()
            Loop
        Next i
        Me.Opacity = 0
        Me.Hide()
        Form1.Activate()

    End Sub


    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        On Error Resume Next
        Timer5.Enabled = False
    End Sub

    ''' <summary>
    ''' Newly created files are recorded exactly like changed ones.
    ''' </summary>
    Private Sub FileSystemWatcher1_Created(sender As Object, e As IO.FileSystemEventArgs) Handles FileSystemWatcher1.Created
        On Error Resume Next
        FileSystemWatcher1_Changed(Me, e)
    End Sub

    ''' <summary>
    ''' unsetViaKeys and setViaKeys set whether showDocs and showBookmarks preselect the first item
    ''' for keyboard use.
    ''' </summary>
    Public Sub unsetViaKeys()
        viaKeys = 0
    End Sub

    Public Sub setViaKeys()
        viaKeys = 1
    End Sub
End Class
