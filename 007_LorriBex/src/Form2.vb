''' <summary>
''' Imports photos from a web page: the user enters an address, the form normalizes it, offers to
''' follow a redirect, and reads the site's robots.txt rules into Form41.listBlocked. It refuses any
''' page those rules cover, and otherwise downloads the page and collects same-site image addresses
''' into a checked list. Button3_Click drives the reading by calling checkForRobotsDisallow and
''' readURL, and all three share the thisDomain and RobotsDisallow fields, so Button3_Click must set
''' thisDomain before readURL runs. Form41's text box and two lists act as scratch buffers for page
''' text, found addresses and blocked paths. Button1_Click then checks the destination folder, saves
''' the choices as settings and hands over to Form12, shown modally.
''' </summary>
Public Class Form2

    ' *********************************************
    ' Das Formular zum Importieren von Bildern von einer Webseite
    ' *********************************************
    Private WorkDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"

    ''' <summary>
    ''' Object-typed fields; anzahlDateien is set back to 0 before each page is read.
    ''' </summary>
    Private abbruch, anzahlDateien As Object

    ''' <summary>
    ''' Result flag of checkForRobotsDisallow: 1 means some blocked path matches the address. That
    ''' method only ever sets it to 1, so every caller resets it to 0 first.
    ''' </summary>
    Private RobotsDisallow As Object

    Private thisDomain As String

    ''' <summary>
    ''' Prepares the form for a new import: it localizes captions, restores the last folder and
    ''' label prefix, sizes the list font, applies the alternate colour scheme and clears any
    ''' previous results.
    ''' </summary>
    Public Sub initForm()

        On Error Resume Next

        ' Only the English texts are set here; for any other language value the captions already
        ' on the controls stay in place.
        If Form4.lang.Text = "1" Then
            Me.Text = "Import Photos from Web Page"
            Me.Button2.Text = "Cancel"
            Me.Button3.Text = "Read in"
            Me.Label1.Text = "Import from:"
            Me.Label2.Text = "Import to:"
            Me.Label3.Text = "The following photos were found:"
            Me.Label4.Text = "Labelling:"
            Me.LinkLabel1.Text = "select"
            ' The English caption has a different width, so the link is moved to keep its right
            ' edge aligned with the right edge of the folder box.
            Me.LinkLabel1.Left = Me.TextBox2.Left + Me.TextBox2.Width - Me.LinkLabel1.Width
            Me.LinkLabel2.Text = "Select all"
            Me.LinkLabel3.Text = "Select nothing"
        End If

        ' The last used import folder is restored. If it no longer exists, the default location
        ' from Form4 is used instead.
        Me.TextBox2.Text = GetSetting("Operation Center x64 Platform", "Settings", "Importieren_Pfad", Form4.Location.Text)
        If Not System.IO.Directory.Exists(Me.TextBox2.Text) Then Me.TextBox2.Text = Form4.Location.Text

        ' The label prefix default depends on the language, but a prefix saved earlier always
        ' wins.
        If Form4.lang.Text = "1" Then
            Me.TextBox3.Text = GetSetting("Operation Center x64 Platform", "Settings", "Importieren_Bezeichnung", "Imported_")
        Else
            Me.TextBox3.Text = GetSetting("Operation Center x64 Platform", "Settings", "Importieren_Bezeichnung", "Importiert_")
        End If

        ' A stored font size of 9 or more gives a 9-point list; anything smaller, including the
        ' default 8, gives an 8-point list.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            Me.CheckedListBox1.Font = New Font(Me.CheckedListBox1.Font.Name, 9)
        Else
            Me.CheckedListBox1.Font = New Font(Me.CheckedListBox1.Font.Name, 8)
        End If

        ' Results, the address and the read button are reset, so a reopened form starts empty.
        ' Enter triggers reading until results exist.
        Me.CheckedListBox1.Items.Clear()

        Me.TextBox1.Text = ""
        Me.AcceptButton = Me.Button3
        Me.Button3.Enabled = False

        ' When Form17 reports its scheme as on, the form takes Form17's background, and all three
        ' links get a light colour in every state so they stay readable.
        If Form17.isOn.Text = "1" Then
            Me.BackColor = Form17.BackColor
            Me.LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            Me.LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            Me.LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
            Me.LinkLabel2.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            Me.LinkLabel2.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            Me.LinkLabel2.LinkColor = Color.FromArgb(224, 224, 255)
            Me.LinkLabel3.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            Me.LinkLabel3.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            Me.LinkLabel3.LinkColor = Color.FromArgb(224, 224, 255)
        End If

        ' The timer fires once and moves focus to the address box after the form has been shown.
        Me.Timer1.Enabled = True


    End Sub

    ''' <summary>
    ''' Reads the entered page. It rejects FTP, adds a scheme and a root slash when they are
    ''' missing, asks before following a redirect, and loads robots.txt rules for the user agent "*"
    ''' or the program's own agent name. It stops if the whole site or this path is disallowed, and
    ''' otherwise lists the page's images.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        On Error Resume Next

        ' Form41's buffers are cleared first, so blocked paths and found addresses from an earlier
        ' site cannot affect this one.
        Form41.RichTextBox1.Text = ""
        Form41.listAll.Items.Clear()
        Form41.listBlocked.Items.Clear()

        If LCase(Strings.Left(Me.TextBox1.Text, 6)) = "ftp://" Then
            If Form4.lang.Text = "1" Then
                MsgBox("FTP transmission is not allowed here.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("FTP-Übertragung hier nicht erlaubt.", MsgBoxStyle.Critical, Me.Text)
            End If
            Exit Sub
        End If

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        If LCase(Strings.Left(Me.TextBox1.Text, 7)) = "http://" Or LCase(Strings.Left(Me.TextBox1.Text, 8)) = "https://" Then


        Else
            Me.TextBox1.Text = "http://" & Me.TextBox1.Text
        End If

        Dim slashes As Integer = 0
        Dim i As Integer

        For i = 1 To Len(Me.TextBox1.Text)
            If Strings.Right(Strings.Left(Me.TextBox1.Text, i), 1) = "/" Then slashes = slashes + 1
        Next

        If slashes = 2 Then
            Me.TextBox1.Text = Me.TextBox1.Text & "/"
        End If

        ' Redirects are not followed automatically, so the code can see a 3xx answer and ask the
        ' user before switching to the new address.
        Dim request As System.Net.HttpWebRequest = DirectCast(System.Net.WebRequest.Create(Me.TextBox1.Text), System.Net.HttpWebRequest)
        request.AllowAutoRedirect = False

        Dim response As System.Net.HttpWebResponse = DirectCast(request.GetResponse(), System.Net.HttpWebResponse)

        ' The status code enum converts to its number, so any code from 300 to 309, such as 301 or
        ' 302, counts as a redirect here.
        If Strings.Left(CStr(response.StatusCode), 2) = "30" Then

            Dim r As Integer

            Dim newAddress As String = ""

            ' This scans all headers for Location. Only an absolute http or https target is
            ' accepted; a relative target leaves newAddress empty, and the original address is
            ' then kept without asking.
            For r = 0 To response.Headers.Keys.Count - 1

                If LCase(response.Headers.Keys(r).ToString) = "location" Then

                    newAddress = response.Headers.Item(r).ToString

                    If LCase(Strings.Left(newAddress, 7)) = "http://" Or LCase(Strings.Left(newAddress, 8)) = "https://" Then


                    Else
                        newAddress = ""
                    End If

                End If

            Next

            If Len(newAddress) > 0 Then

                Me.Cursor = System.Windows.Forms.Cursors.Arrow

                Dim msgAnswer

                If Form4.lang.Text = "1" Then
                    msgAnswer = MsgBox("The specified URL " & Chr(34) & Me.TextBox1.Text & Chr(34) & " is redirected to " & Chr(34) & newAddress & Chr(34) & "." & vbNewLine & vbNewLine & "Do you want to continue?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Me.Text)
                Else
                    msgAnswer = MsgBox("Die eingegebene URL " & Chr(34) & Me.TextBox1.Text & Chr(34) & " wird weitergeleitet auf " & Chr(34) & newAddress & Chr(34) & "." & vbNewLine & vbNewLine & "Möchten Sie fortfahren?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Me.Text)
                End If

                ' Declining closes the response and ends the read. Accepting replaces the address,
                ' so every later step works on the redirect target.
                If msgAnswer = MsgBoxResult.No Then
                    response.Close()
                    Exit Sub
                Else
                    Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                    Me.TextBox1.Text = newAddress
                End If

            End If

        End If

        response.Close()

        slashes = 0

        Dim thisFolder As String

        For i = 1 To Len(Me.TextBox1.Text)
            If Strings.Right(Strings.Left(Me.TextBox1.Text, i), 1) = "/" Then slashes = slashes + 1
            If slashes = 3 Then
                thisFolder = Strings.Left(Me.TextBox1.Text, i) & "robots.txt"
                thisDomain = Strings.Left(Me.TextBox1.Text, i)
                Exit For
            End If
        Next

        ' A leftover copy is removed first, so a failed download cannot make stale rules look
        ' current. All errors in this method are skipped by On Error Resume Next.
        SetAttr(WorkDir & "~website_r.tmp", FileAttribute.Normal)
        System.IO.File.Delete(WorkDir & "~website_r.tmp")

        ' The rules download waits 5 seconds by default. The stored timeout setting raises this to
        ' 10 seconds for 1 and 20 seconds for 2.
        Dim timeOut As Integer = 5000

        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 1 Then timeOut = 10000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 2 Then timeOut = 20000

        ' The download runs without a progress window and overwrites the target. If robots.txt is
        ' missing or unreachable, no file exists and no rules are loaded.
        My.Computer.Network.DownloadFile(thisFolder, WorkDir & "~website_r.tmp", "", "", False, timeOut, True, FileIO.UICancelOption.DoNothing)

        Dim folderIsAllowed As Integer = 0
        Dim dirCrawlingExists As Integer = 0
        Dim thisDir As String

        ' The file is read line by line as a simple state machine. dirCrawlingExists is 1 while
        ' the current user-agent group applies to this program, and only Disallow lines inside
        ' such a group are collected.
        If My.Computer.FileSystem.FileExists(WorkDir & "~website_r.tmp") Then

            FileOpen(1, WorkDir & "~website_r.tmp", OpenMode.Input)

            Do While EOF(1) = False

                Dim line As String

                line = LineInput(1)

                line = Trim(line)

                ' A group for every robot is recognized as "user-agent:" followed by zero to ten
                ' spaces and "*", compared after trimming and lower-casing.
                If LCase(line) = "user-agent:*" Then
                    dirCrawlingExists = 1
                    GoTo 10
                End If
                If LCase(line) = "user-agent: *" Then
                    dirCrawlingExists = 1
                    GoTo 10
                End If
                If LCase(line) = "user-agent:  *" Then
                    dirCrawlingExists = 1
                    GoTo 10
                End If
                If LCase(line) = "user-agent:   *" Then
                    dirCrawlingExists = 1
                    GoTo 10
                End If
                If LCase(line) = "user-agent:    *" Then
                    dirCrawlingExists = 1
                    GoTo 10
                End If
                If LCase(line) = "user-agent:     *" Then
                    dirCrawlingExists = 1
                    GoTo 10
                End If
                If LCase(line) = "user-agent:      *" Then
                    dirCrawlingExists = 1
                    GoTo 10
                End If
                If LCase(line) = "user-agent:       *" Then
                    dirCrawlingExists = 1
                    GoTo 10
                End If
                If LCase(line) = "user-agent:        *" Then
                    dirCrawlingExists = 1
                    GoTo 10
                End If
                If LCase(line) = "user-agent:         *" Then
                    dirCrawlingExists = 1
                    GoTo 10
                End If
                If LCase(line) = "user-agent:          *" Then
                    dirCrawlingExists = 1
                    GoTo 10
                End If

                ' A group naming this program's own agent is accepted with the same zero to ten
                ' spaces after the colon.
                If LCase(line) = "user-agent:operation center platform" Then
                    dirCrawlingExists = 1
                    GoTo 10
                End If
                If LCase(line) = "user-agent: operation center platform" Then
                    dirCrawlingExists = 1
                    GoTo 10
                End If
                If LCase(line) = "user-agent:  operation center platform" Then
                    dirCrawlingExists = 1
                    GoTo 10
                End If
                If LCase(line) = "user-agent:   operation center platform" Then
                    dirCrawlingExists = 1
                    GoTo 10
                End If
                If LCase(line) = "user-agent:    operation center platform" Then
                    dirCrawlingExists = 1
                    GoTo 10
                End If
                If LCase(line) = "user-agent:     operation center platform" Then
                    dirCrawlingExists = 1
                    GoTo 10
                End If
                If LCase(line) = "user-agent:      operation center platform" Then
                    dirCrawlingExists = 1
                    GoTo 10
                End If
                If LCase(line) = "user-agent:       operation center platform" Then
                    dirCrawlingExists = 1
                    GoTo 10
                End If
                If LCase(line) = "user-agent:        operation center platform" Then
                    dirCrawlingExists = 1
                    GoTo 10
                End If
                If LCase(line) = "user-agent:         operation center platform" Then
                    dirCrawlingExists = 1
                    GoTo 10
                End If
                If LCase(line) = "user-agent:          operation center platform" Then
                    dirCrawlingExists = 1
                    GoTo 10
                End If
                ' Any other user-agent line starts a group for a different robot, so the Disallow
                ' lines that follow are ignored until a matching group starts again.
                If Strings.Left(LCase(line), 11) = "user-agent:" Then
                    dirCrawlingExists = 0
                    GoTo 10
                End If

10:

                ' Jumping to label 10 skips the remaining agent checks. A user-agent line then
                ' simply fails the Disallow test below.
                If dirCrawlingExists = 1 Then
                    If LCase(Strings.Left(line, 9)) = "disallow:" Then
                        Dim x As Integer = 0
                        Dim y As Integer = 0
                        Dim j As Integer
                        ' The path value starts after the 9 characters of "disallow:". x is the
                        ' first non-space character from position 10 on, and y is the last
                        ' non-space character of the line.
                        For j = 10 To Len(line)
                            If Strings.Right(Strings.Left(line, j), 1) <> " " Then
                                x = j
                                Exit For
                            End If
                        Next
                        For j = Len(line) To 1 Step -1
                            If Strings.Right(Strings.Left(line, j), 1) <> " " Then
                                y = j
                                Exit For
                            End If
                        Next

                        thisDir = ""
                        thisDir = Strings.Right(Strings.Left(line, y), y - x + 1)

                        If Strings.Right(thisDir, 2) = "/*" Then
                            thisDir = Strings.Left(thisDir, Len(thisDir) - 1)
                        End If

                        If Strings.Right(thisDir, 1) = "$" Then
                            thisDir = Strings.Left(thisDir, Len(thisDir) - 1)
                        End If

                        ' Every collected path goes to Form41.listBlocked, where
                        ' checkForRobotsDisallow reads it.
                        Form41.listBlocked.Items.Add(thisDir)

                        ' A bare "/" disallows the whole site, and the flag set here makes the
                        ' read stop as soon as the file has been processed.
                        If thisDir = "/" Then
                            folderIsAllowed = 1
                        End If

                    End If
                End If

            Loop

            FileClose(1)

            ' The rules file is closed before it is deleted, because the file number still holds
            ' it open until FileClose.
            System.IO.File.Delete(WorkDir & "~website_r.tmp")

            If folderIsAllowed = 1 Then
                Me.Cursor = System.Windows.Forms.Cursors.Arrow
                If Form4.lang.Text = "1" Then
                    MsgBox("The policies of this web site do not allow automated access.", MsgBoxStyle.Critical, Me.Text)
                Else
                    MsgBox("Die Richtlinien dieser Website erlauben keinen automatisierten Zugriff.", MsgBoxStyle.Critical, Me.Text)
                End If
                Exit Sub
            End If

        End If


        ' The entered address is checked against each collected path. The flag must be reset
        ' first, because the check can only set it.
        RobotsDisallow = 0
        Call checkForRobotsDisallow(Me.TextBox1.Text)

        If RobotsDisallow = 1 Then

            Me.Cursor = System.Windows.Forms.Cursors.Arrow

            If Form4.lang.Text = "1" Then
                MsgBox("The policies of this web site do not allow automated access.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Die Richtlinien dieser Website erlauben keinen automatisierten Zugriff.", MsgBoxStyle.Critical, Me.Text)
            End If

        Else


            ' The page is read only when the address passed the rules check; readURL checks the
            ' rules again itself.
            anzahlDateien = 0

            Call readURL(Me.TextBox1.Text)

            Me.Cursor = System.Windows.Forms.Cursors.Arrow

            ' An empty list leaves the import controls disabled. Finding images enables them and
            ' lets Enter start the import.
            If Me.CheckedListBox1.Items.Count = 0 Then

                If Form4.lang.Text = "1" Then
                    MsgBox("No photos were found on the specified page.", MsgBoxStyle.Information, Me.Text)
                Else
                    MsgBox("Auf der angegebenen Seite wurden keine Bilder gefunden.", MsgBoxStyle.Information, Me.Text)
                End If

            Else

                Me.CheckedListBox1.Enabled = True
                Me.Label2.Enabled = True
                Me.Label3.Enabled = True
                Me.Label4.Enabled = True
                Me.TextBox2.Enabled = True
                Me.TextBox3.Enabled = True
                Me.Button1.Enabled = True
                Me.LinkLabel1.Enabled = True
                Me.LinkLabel2.Enabled = True
                Me.LinkLabel3.Enabled = True

                Me.AcceptButton = Me.Button1

            End If

        End If

    End Sub

    ''' <summary>
    ''' Sets RobotsDisallow to 1 when the address path matches any entry of Form41.listBlocked. Both
    ''' the address path and each rule are cut into slash-ended segments, and the rule's segments
    ''' are compared with the address segments at the same positions. adr is either a full address
    ''' or a path starting with "/".
    ''' </summary>
    Public Sub checkForRobotsDisallow(ByVal adr As String)

        On Error Resume Next

        ' A path that already starts with "/" needs no domain stripped, so the search for the
        ' third slash is skipped.
        If Strings.Left(adr, 1) = "/" Then GoTo 2

        ' This local variable hides the field of the same name; it is filled only for full
        ' addresses.
        Dim thisDomain As String = ""

        Dim slashes As Integer = 0
        Dim a As Object

        For a = 1 To Len(adr)
            If Strings.Right(Strings.Left(adr, a), 1) = "/" Then slashes = slashes + 1
            If slashes = 3 Then
                thisDomain = Strings.Left(adr, a)
                Exit For
            End If
        Next

2:
        ' Each rule segment is split at "*" into literal pieces kept in this array. Piece 0 comes
        ' before the first asterisk, and so on.
        Dim disAllowedDir(99999) As String

        Dim endt As Object
        Dim tmp, dis, chkOK As Object

        Dim k As Integer

        For k = 0 To Form41.listBlocked.Items.Count - 1

            tmp = 1

            ' Both arrays hold up to 101 segments each and are declared fresh for every rule.
            Dim adrParts(100), disParts(100) As String

            Dim ende As Object = 0

            Dim adr_d As String
            Dim dis_d As String

            If Strings.Left(adr, 1) = "/" Then
                adr_d = adr
            Else
                adr_d = Strings.Right(adr, Len(adr) - Len(thisDomain) + 1)
            End If

            dis_d = Form41.listBlocked.Items(k).ToString

            ' Both sides are forced to start with "/", because the segment split below assumes it.
            If Strings.Left(adr_d, 1) = "/" Then

            Else
                adr_d = "/" & adr_d
            End If

            If Strings.Left(dis_d, 1) = "/" Then

            Else
                dis_d = "/" & dis_d
            End If

            Dim n As Object = 0
            Dim l As Object = 1
            Dim i As Object

            ' Each slash closes a segment that keeps a leading and trailing slash, and a final
            ' segment without a trailing slash is closed at the end of the text. "/gallery/a.html"
            ' becomes "/gallery/" and "/a.html".
            For i = 2 To Len(adr_d)
                If Strings.Right(Strings.Left(adr_d, i), 1) = "/" Then
                    adrParts(n) = "/" & Strings.Right(Strings.Left(adr_d, i), i - l)
                    l = i
                    n = n + 1
                End If
                If i = Len(adr_d) Then
                    If Strings.Right(Strings.Left(adr_d, i), 1) <> "/" Then
                        adrParts(n) = "/" & Strings.Right(Strings.Left(adr_d, i), i - l)
                        n = n + 1
                    End If

                End If
            Next

            ende = 0
            Dim m As Object = 1

            ' The rule path is split the same way. ende ends up as the number of rule segments, so
            ' "/private/" gives one segment, "/private/".
            For i = 2 To Len(dis_d)
                If Strings.Right(Strings.Left(dis_d, i), 1) = "/" Then
                    disParts(ende) = "/" & Strings.Right(Strings.Left(dis_d, i), i - m)
                    m = i
                    ende = ende + 1
                End If
                If i = Len(dis_d) Then
                    If Strings.Right(Strings.Left(dis_d, i), 1) <> "/" Then
                        disParts(ende) = "/" & Strings.Right(Strings.Left(dis_d, i), i - m)
                        ende = ende + 1
                    End If
                End If
            Next

            ' dis records whether the rule ends with a slash, i.e. whether its last segment is a
            ' complete directory name.
            dis = 0
            If Strings.Right(dis_d, 1) = "/" Then
                dis = 1
            End If

            ' tmp starts at 1 for each rule and becomes 0 as soon as one piece is missing from the
            ' address segment at the same position. Only a rule with all pieces present counts as
            ' a match.
            For i = 0 To ende - 1
                endt = 0
                Array.Clear(disAllowedDir, 0, disAllowedDir.Length)
                ' For "/a*b/" the pieces are "/a" and "b/", with endt = 1. Consecutive or edge
                ' asterisks produce empty pieces.
                For c As Integer = 1 To Len(disParts(i))
                    If Strings.Right(Strings.Left(disParts(i), c), 1) = "*" Then
                        endt = endt + 1
                    Else
                        disAllowedDir(endt) = disAllowedDir(endt) & Strings.Right(Strings.Left(disParts(i), c), 1)
                    End If
                Next

                ' A rule ending in "/" checks every piece of every segment. Otherwise the last
                ' piece is left out here and checked only for the final segment below.
                If dis = 1 Then
                    For m = 0 To endt
                        chkOK = 0
                        ' The leading space keeps the searched text from being empty, so an empty
                        ' piece still counts as found even where the address has fewer segments
                        ' than the rule. The comparison ignores case.
                        chkOK = InStr(1, " " & adrParts(i), disAllowedDir(m), vbTextCompare)
                        If chkOK = 0 Then
                            tmp = 0
                        End If
                    Next
                Else
                    For m = 0 To endt - 1
                        chkOK = 0
                        chkOK = InStr(1, " " & adrParts(i), disAllowedDir(m), vbTextCompare)
                        If chkOK = 0 Then
                            tmp = 0
                        End If
                    Next
                End If

            Next

            ' For a rule without a trailing slash, the final segment is checked once more with all
            ' pieces, using endt from the last loop pass. The rule "/a" thus matches the address
            ' "/abc/", because " /abc/" contains "/a".
            If dis = 1 Then


            Else

                i = ende - 1
                For m = 0 To endt
                    chkOK = 0
                    chkOK = InStr(1, " " & adrParts(i), disAllowedDir(m), vbTextCompare)
                    If chkOK = 0 Then
                        tmp = 0
                    End If
                Next

            End If


            ' A single matching rule is enough; the flag is never cleared here, so any earlier
            ' match stays.
            If tmp = 1 Then
                RobotsDisallow = 1
            End If

        Next

    End Sub

    ''' <summary>
    ''' Downloads the page at adr, stops if a robots rule or a robots meta tag forbids indexing,
    ''' then walks every "&lt;img" tag. The first quoted value after " src" is resolved to an
    ''' absolute address, and same-site addresses without duplicates go to Form41.listAll and
    ''' finally into the checked list. It relies on thisDomain set by Button3_Click.
    ''' </summary>
    Public Sub readURL(ByVal adr As String)

        On Error Resume Next

        RobotsDisallow = 0
        Call checkForRobotsDisallow(adr)

        If RobotsDisallow = 1 Then Exit Sub

        Me.CheckedListBox1.Items.Clear()

        ' The old temporary page file is removed first, so a failed download cannot reuse an
        ' earlier page.
        SetAttr(WorkDir & "~website.tmp", FileAttribute.Normal)
        System.IO.File.Delete(WorkDir & "~website.tmp")

        ' The page timeout is 7 seconds by default. The stored timeout setting raises it to 12
        ' seconds for 1 and 20 seconds for 2.
        Dim timeOut As Integer = 7000

        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 1 Then timeOut = 12000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 2 Then timeOut = 20000

        My.Computer.Network.DownloadFile(adr, WorkDir & "~website.tmp", "", "", False, timeOut, True)

        ' The page is loaded as plain text so the markup can be searched as a string. The file is
        ' deleted right after loading.
        Form41.RichTextBox1.LoadFile(WorkDir & "~website.tmp", RichTextBoxStreamType.PlainText)

        System.IO.File.Delete(WorkDir & "~website.tmp")

        Dim iA As Object
        Dim j, i As Object
        Dim iMarker As Integer
        Dim sourc As String
        Dim readIt, rootF As String
        Dim tmp As Object

        sourc = Form41.RichTextBox1.Text

        ' iMarker is where the next "<img" search starts. It moves one past each tag found, and
        ' the loop ends when no further tag exists.
        iMarker = 1

        Do While 1 = 1

20:
            iA = 0

            iA = InStr(iMarker, sourc, "<img", vbTextCompare)

            Dim chkNofollow As Integer = 0

            ' The meta test works on a copy without spaces and with double quotes turned into
            ' single quotes, so differently spaced or quoted robots tags reduce to the same
            ' lower-case text. The test is case-sensitive.
            Dim sText As String = sourc.Replace(" ", "")
            sText = sText.Replace(Chr(34), "'")

            ' Any of these noindex forms sets iA to 0, which ends the loop before any image is
            ' taken and shows the refusal message.
            If InStr(1, sText, "<metaname='robots'content='noindex", CompareMethod.Binary) > 0 Then
                iA = 0
                chkNofollow = 1
            End If

            If InStr(1, sText, "<metaname='robots'content='nofollow,noindex", CompareMethod.Binary) > 0 Then
                iA = 0
                chkNofollow = 1
            End If

            If InStr(1, sText, "<metacontent='noindex'name='robots'", CompareMethod.Binary) > 0 Then
                iA = 0
                chkNofollow = 1
            End If

            If InStr(1, sText, "<metacontent='noindex,nofollow'name='robots'", CompareMethod.Binary) > 0 Then
                iA = 0
                chkNofollow = 1
            End If

            If InStr(1, sText, "<metacontent='nofollow,noindex'name='robots'", CompareMethod.Binary) > 0 Then
                iA = 0
                chkNofollow = 1
            End If

            If chkNofollow = 1 Then
                If Form4.lang.Text = "1" Then
                    MsgBox("The policies of this web site do not allow automated access.", MsgBoxStyle.Critical, Me.Text)
                Else
                    MsgBox("Die Richtlinien dieser Website erlauben keinen automatisierten Zugriff.", MsgBoxStyle.Critical, Me.Text)
                End If
            End If

            If iA > 0 Then


                ' j is the next ">" after the tag start. Taking characters iA+1 through j drops
                ' the "<", and two spaces are put in front of the tag text.
                j = InStr(iA + 1, sourc, ">", vbTextCompare)
                readIt = "  " & Strings.Right(Strings.Left(sourc, j), j - iA)
                ' Moving the marker past the current tag keeps the next search from finding the
                ' same tag again.
                iMarker = iA + 1

                i = 0

                ' Only the first " src" in the tag is used. Without one, the tag is skipped and
                ' the search continues.
                i = InStr(1, readIt, " src", vbTextCompare)

                If i > 0 Then

                    tmp = 0

                    Dim s2 As String = ""
                    Dim m As Object

                    ' The loop walks the characters from " src" on. The first quote of either kind
                    ' opens the value and the next one closes it; characters in between are
                    ' collected. After the first closed value, the code jumps back to label 20 for
                    ' the next tag.
                    For m = i To Len(readIt)

                        If tmp = 1 Then

                            If Strings.Right(Strings.Left(readIt, m), 1) = Chr(34) Or Strings.Right(Strings.Left(readIt, m), 1) = "'" Then

                            Else
                                s2 = s2 & Strings.Right(Strings.Left(readIt, m), 1)
                            End If

                        End If

                        If Strings.Right(Strings.Left(readIt, m), 1) = Chr(34) Or Strings.Right(Strings.Left(readIt, m), 1) = "'" Then
                            If tmp = 0 Then
                                tmp = 1
                            Else
                                tmp = 0

                                ' Empty values and values starting with "#" or "&" are skipped.
                                If s2 = "" Or Strings.Left(s2, 1) = "#" Or Strings.Left(s2, 1) = "&" Then GoTo 20

                                Dim pos As Object = 0
                                ' A query string and a fragment are cut off, so "a.jpg?v=2#x"
                                ' becomes "a.jpg". This also makes the duplicate check ignore such
                                ' suffixes.
                                pos = InStr(1, s2, "?", vbTextCompare)
                                If pos > 0 Then
                                    s2 = Strings.Left(s2, pos - 1)
                                End If
                                pos = 0
                                pos = InStr(1, s2, "#", vbTextCompare)
                                If pos > 0 Then
                                    s2 = Strings.Left(s2, pos - 1)
                                End If

                                If Strings.Left(s2, 9) = "../../../" Then
                                    Dim slashes As Object = 0
                                    s2 = Strings.Right(s2, Len(s2) - 9)
                                    rootF = ""
                                    For k As Integer = Len(adr) To 1 Step -1
                                        If Strings.Right(Strings.Left(adr, k), 1) = "/" Then
                                            slashes = slashes + 1

                                            If slashes = 4 Then
                                                rootF = Strings.Left(adr, k)
                                                s2 = rootF & s2
                                                Exit For

                                            End If

                                        End If
                                    Next

                                End If
                                If Strings.Left(s2, 6) = "../../" Then
                                    Dim slashes As Object = 0
                                    s2 = Strings.Right(s2, Len(s2) - 6)
                                    rootF = ""
                                    For k As Integer = Len(adr) To 1 Step -1
                                        If Strings.Right(Strings.Left(adr, k), 1) = "/" Then
                                            slashes = slashes + 1

                                            If slashes = 3 Then
                                                rootF = Strings.Left(adr, k)
                                                s2 = rootF & s2
                                                Exit For

                                            End If

                                        End If
                                    Next

                                End If
                                If Strings.Left(s2, 3) = "../" Then
                                    Dim slashes As Object = 0
                                    s2 = Strings.Right(s2, Len(s2) - 3)
                                    rootF = ""
                                    For k As Integer = Len(adr) To 1 Step -1
                                        If Strings.Right(Strings.Left(adr, k), 1) = "/" Then
                                            slashes = slashes + 1

                                            If slashes = 2 Then
                                                rootF = Strings.Left(adr, k)
                                                s2 = rootF & s2
                                                Exit For

                                            End If

                                        End If
                                    Next

                                End If

                                If Strings.Left(s2, 2) = "./" Then
                                    s2 = Strings.Right(s2, Len(s2) - 2)
                                End If

                                ' A protocol-relative "//host/path" takes the scheme of the page
                                ' address.
                                If Strings.Left(s2, 2) = "//" Then

                                    If LCase(Strings.Left(adr, 7)) = "http://" Then
                                        s2 = "http:" & s2
                                    End If

                                    If LCase(Strings.Left(adr, 8)) = "https://" Then
                                        s2 = "https:" & s2
                                    End If

                                End If


                                If Strings.Left(s2, 1) = "/" Then
                                    s2 = Strings.Left(thisDomain, Len(thisDomain) - 1) & s2
                                End If

                                If LCase(Strings.Left(s2, 7)) = "http://" Or LCase(Strings.Left(s2, 8)) = "https://" Or LCase(Strings.Left(s2, 6)) = "ftp://" Then


                                Else
                                    rootF = ""
                                    If Strings.Right(s2, 1) = "/" Then
                                        rootF = Strings.Left(adr, Len(adr) - 1)
                                    Else
                                        For k As Integer = Len(adr) To 1 Step -1
                                            If Strings.Right(Strings.Left(adr, k), 1) = "/" Then
                                                rootF = Strings.Left(adr, k)
                                                Exit For
                                            End If
                                        Next
                                    End If
                                    ' Any trailing slash of the folder is removed before "/" is
                                    ' added, so the joined address never has a doubled slash.
                                    If Len(rootF) > 0 Then
                                        If Strings.Right(rootF, 1) = "/" Then
                                            rootF = Strings.Left(rootF, Len(rootF) - 1)
                                        End If
                                        s2 = rootF & "/" & s2
                                    End If
                                End If

                                ' Only addresses on the entered domain are kept, compared
                                ' case-insensitively. Images from other hosts and FTP addresses
                                ' are dropped.
                                If LCase(Strings.Left(s2, Len(thisDomain))) <> LCase(thisDomain) Then GoTo 20

                                ' An address already in the list is not added again, so an image
                                ' used several times appears once.
                                If Form41.listAll.Items.Contains(s2) Then GoTo 20

                                Form41.listAll.Items.Add(s2)

                                ' Every path ends by jumping back to label 20, which resets iA and
                                ' searches again from the advanced marker.
                                GoTo 20

                            End If

                        End If

                    Next

                End If

            Else

                Exit Do

            End If

        Loop


        ' All found addresses go into the visible list already checked, so by default everything
        ' is imported.
        For n As Integer = 0 To Form41.listAll.Items.Count - 1

            Me.CheckedListBox1.Items.Add(Form41.listAll.Items(n).ToString, True)

        Next

        ' The page text is cleared so the next read starts with an empty buffer.
        Form41.RichTextBox1.Clear()
        sourc = ""


    End Sub


    ''' <summary>
    ''' Opens help by starting the helper program in the application folder with a help switch. The
    ''' wait cursor shows while it launches.
    ''' </summary>
    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click

        On Error Resume Next

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help06", vbNormalFocus)

        Me.Cursor = System.Windows.Forms.Cursors.Arrow

    End Sub

    ''' <summary>
    ''' The timer fires only once: it turns itself off and puts the cursor in the address box.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        On Error Resume Next

        Me.Timer1.Enabled = False
        Me.TextBox1.Focus()

    End Sub

    ''' <summary>
    ''' Selecting all text lets a new address replace the old one. While the address box has focus,
    ''' Enter reads the page.
    ''' </summary>
    Private Sub TextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus

        On Error Resume Next

        Me.TextBox1.SelectAll()
        Me.AcceptButton = Me.Button3

    End Sub

    ''' <summary>
    ''' Starts the import. The list must have checked items, and the destination must be set, exist
    ''' and be writable. After asking when the folder already holds files, it saves the folder and
    ''' label prefix and hands over to Form12 shown modally.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        On Error Resume Next

        ' With an empty list nothing was read yet, so the import does nothing and shows no
        ' message.
        If Me.CheckedListBox1.Items.Count = 0 Then Exit Sub

        If Me.CheckedListBox1.CheckedItems.Count = 0 Then
            If Form4.lang.Text = "1" Then
                MsgBox("You must select at least one file to be imported.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Sie müssen mindestens eine Datei zum Importieren auswählen.", MsgBoxStyle.Information, Me.Text)
            End If
            Exit Sub
        End If

        If Me.TextBox2.Text = "" Then
            If Form4.lang.Text = "1" Then
                MsgBox("You must select a destination folder before you can begin.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Sie müssen einen Ziel-Ordner auswählen, bevor Sie beginnen können.", MsgBoxStyle.Information, Me.Text)
            End If
            Exit Sub
        End If

        If Not System.IO.Directory.Exists(Me.TextBox2.Text) Then
            If Form4.lang.Text = "1" Then
                MsgBox("The selected destination folder does not exist anymore. Please select an other one.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Der ausgewählte Ziel-Ordner existiert nicht mehr. Bitte wählen Sie einen anderen aus.", MsgBoxStyle.Critical, Me.Text)
            End If
            Exit Sub
        End If

        ' The first two characters, such as "C:", name the drive. Form3 reports its result through
        ' Form4.isOptical.
        Form3.checkIfOptical(Strings.Left(Me.TextBox2.Text, 2))

        If Form4.isOptical.Text = "1" Then
            If Form4.lang.Text = "1" Then
                MsgBox("The selected drive is read-only.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Das ausgewählte Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Critical, Me.Text)
            End If
            Exit Sub
        End If

        ' Dir finds any file, including hidden, system and read-only ones. The pattern is appended
        ' directly, so the folder text is expected to end with "\", as the folder picker ensures.
        Dim filesExists As String = Dir(Me.TextBox2.Text & "*.*", vbReadOnly Or vbHidden Or vbSystem)
        Dim msgAnswer

        If Len(filesExists) > 0 Then
            If Form4.lang.Text = "1" Then
                msgAnswer = MsgBox("The selected destination folder already contains files. Do you want to continue?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Me.Text)
            Else
                msgAnswer = MsgBox("Der ausgewählte Ziel-Ordner enthält bereits Dateien. Möchten Sie fortfahren?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Me.Text)
            End If
            If msgAnswer = MsgBoxResult.No Then Exit Sub
        End If


        ' The folder and prefix are saved so that initForm offers them next time.
        SaveSetting("Operation Center x64 Platform", "Settings", "Importieren_Pfad", Me.TextBox2.Text)

        SaveSetting("Operation Center x64 Platform", "Settings", "Importieren_Bezeichnung", Me.TextBox3.Text)

        ' The form is hidden, not closed, while Form12 runs. Closing follows once the modal dialog
        ' returns.
        Me.Hide()

        Form3.Activate()

        Form12.initForm()

        If Form4.lang.Text = "1" Then
            Form12.Text = "Import Photos "
            Form12.Label1.Text = "Importing is being prepared..."
            Form12.Button1.Text = "Cancel"
        Else
            Form12.Text = "Fotos importieren "
            Form12.Label1.Text = "Importieren wird vorbereitet..."
        End If

        ' Form12's timer is enabled before the modal call, because ShowDialog blocks until Form12
        ' closes.
        Form12.Timer1.Enabled = True
        Form12.ShowDialog()

        Me.Close()

    End Sub

    ''' <summary>
    ''' Lets the user pick the destination folder with Form3's folder dialog. It starts at the
    ''' current folder if that exists and at the desktop otherwise, and asks again until a writable
    ''' drive is chosen or the dialog is cancelled.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        On Error Resume Next

        If e.Button = Windows.Forms.MouseButtons.Left Then

            Dim dirName As String

            If Me.TextBox2.Text = "" Then
                Form3.FolderBrowserDialog1.SelectedPath = FileIO.SpecialDirectories.Desktop
            Else
                If My.Computer.FileSystem.DirectoryExists(Me.TextBox2.Text) Then
                    Form3.FolderBrowserDialog1.SelectedPath = Me.TextBox2.Text
                Else
                    Form3.FolderBrowserDialog1.SelectedPath = FileIO.SpecialDirectories.Desktop
                End If

            End If
            If Form4.lang.Text = "1" Then
                Form3.FolderBrowserDialog1.Description = "Select a destination folder:"
            Else
                Form3.FolderBrowserDialog1.Description = "Wählen Sie einen Ziel-Ordner aus:"
            End If
3:          If Form3.FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                dirName = Form3.FolderBrowserDialog1.SelectedPath

                ' A trailing backslash is added so the folder text can be joined directly with
                ' file patterns such as "*.*".
                If Strings.Right(dirName, 1) <> "\" Then dirName = dirName & "\"

                Form3.checkIfOptical(Strings.Left(dirName, 2))

                If Form4.isOptical.Text = "1" Then
                    If Form4.lang.Text = "1" Then
                        MsgBox("The selected drive is read-only.", MsgBoxStyle.Critical, Me.Text)
                    Else
                        MsgBox("Das ausgewählte Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Critical, Me.Text)
                    End If
                    ' For a read-only drive the dialog is shown again; only Cancel leaves without
                    ' changing the folder.
                    GoTo 3
                End If

            Else
                Exit Sub
            End If

            Me.TextBox2.Text = dirName

        End If

    End Sub

    ''' <summary>
    ''' Checks every found image, so all will be imported.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked

        On Error Resume Next

        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim i As Integer
            For i = 0 To Me.CheckedListBox1.Items.Count - 1
                CheckedListBox1.SetItemChecked(i, True)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Unchecks every found image; the import then refuses to start until at least one is checked
    ''' again.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked

        On Error Resume Next

        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim i As Integer
            For i = 0 To Me.CheckedListBox1.Items.Count - 1
                CheckedListBox1.SetItemChecked(i, False)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Esc in the address box closes the form. Any key there makes Enter read the page again.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown

        On Error Resume Next

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

        Me.AcceptButton = Me.Button3

    End Sub

    ''' <summary>
    ''' Leaving the address box makes Enter start the import, but only once images have been found.
    ''' </summary>
    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus

        On Error Resume Next

        If Me.CheckedListBox1.Items.Count > 0 Then
            Me.AcceptButton = Me.Button1
        End If

    End Sub

    Private Sub TextBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox1.MouseDown

        On Error Resume Next

        Me.AcceptButton = Me.Button3

    End Sub

    ''' <summary>
    ''' The read button is enabled only while an address is entered.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

        On Error Resume Next

        If Me.TextBox1.Text = "" Then
            Me.Button3.Enabled = False
        Else
            Me.Button3.Enabled = True
        End If

    End Sub

    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
