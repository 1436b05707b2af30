Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reentry flag for readRSSFeed. Like the other two Object fields, it starts as Nothing, which
    ''' the late-bound comparisons with 0 and 1 treat as 0, so the first call is let through.
    ''' </summary>
    Dim insideReadingFeed As Object
    ''' <summary>
    ''' Set to 1 by every finishing branch. While it is still 0, an error finish also sets
    ''' refreshCnt, so that happens at most once per form instance.
    ''' </summary>
    Dim receiveOk As Object
    Dim refreshCnt As Object

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Holds one entry per feed item, built as the title, then "#####", then the link. It is
    ''' cleared before each feed download.
    ''' </summary>
    Friend WithEvents Meldungen As System.Windows.Forms.ListBox
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Label7 As System.Windows.Forms.Label

    Sub readRSSFeed(ByVal url As String)

        ' Every failing statement is skipped and the next line runs. A missing temp file at
        ' DeleteFile, a failed download or an unreadable file therefore does not stop the method.
        ' A failed feed download just leaves no file, which leads into the empty-content path
        ' below.
        On Error Resume Next

        ' GetSetting returns a string, which late binding compares numerically with 9. A stored
        ' "9" therefore returns before any flag is set.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", CStr(0)) = 9 Then
            Exit Sub
        End If

        ' LCase makes the check case-insensitive, but the whole command line must equal the
        ' switch, so a command line with extra arguments lets the fetch run.
        If LCase$(Command()) = "/maintenance" Then
            Exit Sub
        End If

        ' A leftover RSS_failed value means the previous run never reached a point that clears it.
        ' The stored RSS_URL is deleted along with the flag, the user is told, and this call
        ' fetches nothing, so the next call starts clean.
        If GetSetting("Operation Center x64 Platform", "Temporary", "RSS_failed", CStr(0)) = 1 Then

            DeleteSetting("Operation Center x64 Platform", "Settings", "RSS_URL")
            DeleteSetting("Operation Center x64 Platform", "Temporary", "RSS_failed")

            ' A lang.Text of "1" selects the English text and any other value selects German, here
            ' and in every message below.
            If lang.Text = "1" Then
                MsgBox("Due to an error while loading the RSS feed Quick Access could not be loaded. The format of the feed may not be supported. The RSS feed has been disabled therefore.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Durch einen Fehler beim Zugriff auf den abonnierten RSS-Feed konnte der Schnellzugriff nicht geladen werden. Möglicherweise wird das verwendete Format nicht unterstützt. Der RSS-Feed wurde deshalb deaktiviert.", MsgBoxStyle.Information, Me.Text)
            End If

            Exit Sub
        End If

        ' This is checked after RSS_failed, so a pending failure is handled first. This exit
        ' leaves both flags untouched.
        If GetSetting("Operation Center x64 Platform", "Settings", "RSS_BLOCKED", CStr(0)) = 1 Then
            If lang.Text = "1" Then
                MsgBox("The RSS functionality is not available at the moment. Visit https://www.brisario.com to get further information.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Die RSS-Funktionalität steht zurzeit nicht zur Verfügung. Besuchen Sie https://www.brisario.com, um weitere Informationen zu erhalten.", MsgBoxStyle.Critical, Me.Text)
            End If
            Exit Sub
        End If

        Dim rssCatchUrl As String
        ' This stops a second run from starting while one is in progress. The flag is cleared on the
        ' normal finish and on the operator's refusal.
        If insideReadingFeed = 1 Then Exit Sub
        insideReadingFeed = 1
        ' This flag stays set while the feed is being fetched and parsed, and it is cleared on the
        ' normal finish and on the operator's refusal. If a run stops partway, the next call finds
        ' it set and disables the feed.
        SaveSetting("Operation Center x64 Platform", "Temporary", "RSS_failed", CStr(1))

        Dim slashCnt As Integer = 0
        Dim lngI As Integer
        For lngI = 1 To Len(url)
            If Strings.Right(Strings.Left(url, lngI), 1) = "/" Then slashCnt = slashCnt + 1
            If slashCnt = 3 Then
                rssCatchUrl = Strings.Left(url, lngI)
                Exit For
            End If
        Next

        ' The old temp file is removed first, so a failed download cannot leave an earlier
        ' robots.txt to be read. DownloadFile is called with no credentials, no progress UI, a
        ' 30000 ms timeout and overwrite turned on.
        My.Computer.FileSystem.DeleteFile(WorkDir & "~rssfeedr.tmp")
        My.Computer.Network.DownloadFile(rssCatchUrl & "robots.txt", WorkDir & "~rssfeedr.tmp", "", "", False, 30000, True)

        Dim rssCatchFileContent As String = ""
        Dim rssCatchFileLine As String = ""
        ' Lines are joined without separators because only a substring search follows. The file is
        ' deleted after reading.
        If File.Exists(WorkDir & "~rssfeedr.tmp") Then
            FileOpen(1, WorkDir & "~rssfeedr.tmp", OpenMode.Input)
            Do Until EOF(1)
                rssCatchFileLine = LineInput(1)
                rssCatchFileContent = rssCatchFileContent & rssCatchFileLine
            Loop
            FileClose(1)
            My.Computer.FileSystem.DeleteFile(WorkDir & "~rssfeedr.tmp")
        End If

        ' CompareMethod.Text makes the search case-insensitive. Either marker anywhere in
        ' robots.txt counts as a refusal, so the feed is not downloaded and the list keeps its
        ' previous entries.
        If InStr(rssCatchFileContent, "#disallow_oc_rss_agent", CompareMethod.Text) > 0 Or InStr(rssCatchFileContent, "#disallow_brisario_rss_agents", CompareMethod.Text) > 0 Then
            If lang.Text = "1" Then
                MsgBox("The selected RSS feed cannot be displayed from the operators side.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Der ausgewählte RSS-Feed kann seitens des Betreibers nicht in Operation Center angezeigt werden.", MsgBoxStyle.Critical, Me.Text)
            End If
            DeleteSetting("Operation Center x64 Platform", "Temporary", "RSS_failed")
            insideReadingFeed = 0
            Exit Sub
        End If

        ' Same delete-then-download pattern as for robots.txt, so an absent file after this line
        ' means this download failed.
        My.Computer.FileSystem.DeleteFile(WorkDir & "~rssfeed.tmp")
        My.Computer.Network.DownloadFile(url, WorkDir & "~rssfeed.tmp", "", "", False, 30000, True)

        Meldungen.Items.Clear()

        Dim lastpos1 As Integer = 1

        Dim FileContents As String = ""
        Dim FileContents2 As String = ""
        Dim FileContents3 As Integer = 0
        ' If the file is missing, FileLen raises an error that On Error Resume Next skips, so
        ' FileContents3 keeps its 0. The jump to label 2 is then taken, just as for an empty file.
        ' FileContents stays "" and the item loop ends at once.
        FileContents3 = FileLen(WorkDir & "~rssfeed.tmp")

        If FileContents3 = 0 Then GoTo 2

        FileOpen(1, WorkDir & "~rssfeed.tmp", OpenMode.Input)

        ' LineInput drops line endings, so tags that are split across lines are joined directly.
        Do Until EOF(1)
            FileContents2 = LineInput(1)
            FileContents = FileContents & FileContents2
        Loop

        FileClose(1)

2:
        ' Paired decoding table: each removeTag(i) is replaced by replaceTag(i) for i from 1 to
        ' 120, and index 0 is unused. It covers HTML entities in named, numeric and double-escaped
        ' forms, CDATA markers, <br> variants and a set of multi-character sequences, each mapped
        ' to a single replacement.
        Dim removeTag(120) As String
        Dim replaceTag(120) As String
        removeTag(1) = "&auml;"
        replaceTag(1) = "ä"
        removeTag(2) = "&ouml;"
        replaceTag(2) = "ö"
        removeTag(3) = "&uuml;"
        replaceTag(3) = "ü"
        removeTag(4) = "&Auml;"
        replaceTag(4) = "Ä"
        removeTag(5) = "&Ouml;"
        replaceTag(5) = "Ö"
        removeTag(6) = "&Uuml;"
        replaceTag(6) = "Ü"
        removeTag(7) = "&szlig;"
        replaceTag(7) = "ß"
        removeTag(8) = "&nbsp;"
        replaceTag(8) = " "
        removeTag(9) = "&quot;"
        replaceTag(9) = """"
        removeTag(10) = "<![CDATA["
        replaceTag(10) = ""
        removeTag(11) = "]]>"
        replaceTag(11) = ""
        removeTag(12) = "![CDATA["
        replaceTag(12) = ""
        removeTag(13) = "]]"
        replaceTag(13) = ""
        removeTag(14) = "&amp;auml;"
        replaceTag(14) = "ä"
        removeTag(15) = "&amp;ouml;"
        replaceTag(15) = "ö"
        removeTag(16) = "&amp;uuml;"
        replaceTag(16) = "ü"
        removeTag(17) = "&amp;Auml;"
        replaceTag(17) = "Ä"
        removeTag(18) = "&amp;Ouml;"
        replaceTag(18) = "Ö"
        removeTag(19) = "&amp;Uuml;"
        replaceTag(19) = "Ü"
        removeTag(20) = "&amp;szlig;"
        replaceTag(20) = "ß"
        removeTag(21) = "&amp;quot;"
        replaceTag(21) = """"
        removeTag(22) = "&amp;"
        replaceTag(22) = "&"
        removeTag(23) = "&sect;"
        replaceTag(23) = "§"
        removeTag(24) = "&reg;"
        replaceTag(24) = "®"
        removeTag(25) = "&copy;"
        replaceTag(25) = "©"
        removeTag(26) = "&deg;"
        replaceTag(26) = "°"
        removeTag(27) = "&#228;"
        replaceTag(27) = "ä"
        removeTag(28) = "&#246;"
        replaceTag(28) = "ö"
        removeTag(29) = "&#252;"
        replaceTag(29) = "ü"
        ' Decoded before any tag search, so escaped markup inside a title becomes real tags here
        ' and is dropped later by the tag-stripping loops.
        removeTag(30) = "&lt;"
        replaceTag(30) = "<"
        removeTag(31) = "&gt;"
        replaceTag(31) = ">"
        removeTag(32) = "<br>"
        replaceTag(32) = vbCrLf
        removeTag(33) = "&#196;"
        replaceTag(33) = "Ä"
        removeTag(34) = "&#214;"
        replaceTag(34) = "Ö"
        removeTag(35) = "&#220;"
        replaceTag(35) = "Ü"
        removeTag(36) = "&#223;"
        replaceTag(36) = "ß"
        removeTag(37) = "&#34;"
        replaceTag(37) = """"
        removeTag(38) = "&#160;"
        replaceTag(38) = " "
        removeTag(39) = "&#38;"
        replaceTag(39) = "&"
        removeTag(40) = "&#167;"
        replaceTag(40) = "§"
        removeTag(41) = "&#174;"
        replaceTag(41) = "®"
        removeTag(42) = "&#169;"
        replaceTag(42) = "©"
        removeTag(43) = "&#176;"
        replaceTag(43) = "°"
        removeTag(44) = "&lt;"
        replaceTag(44) = "<"
        removeTag(45) = "&gt;"
        replaceTag(45) = ">"
        removeTag(46) = vbLf
        replaceTag(46) = ""
        removeTag(47) = "&#132;"
        replaceTag(47) = Chr(132)
        removeTag(48) = "&#147;"
        replaceTag(48) = Chr(147)
        removeTag(49) = "&#8222;"
        replaceTag(49) = Chr(132)
        removeTag(50) = "&#8221;"
        replaceTag(50) = Chr(147)
        removeTag(51) = "Ã¤"
        replaceTag(51) = "ä"
        removeTag(52) = "Ã¶"
        replaceTag(52) = "ö"
        removeTag(53) = "Ã¼"
        replaceTag(53) = "ü"
        removeTag(54) = "Ãx" & Chr(1)
        replaceTag(54) = "ß"
        removeTag(55) = "Ã" & Chr(30) & " "
        replaceTag(55) = "Ä"
        removeTag(56) = "Ã" & Chr(19) & " "
        replaceTag(56) = "Ö"
        removeTag(57) = "Ã" & "S" & Chr(1)
        replaceTag(57) = "Ü"
        removeTag(58) = "~" & Chr(1)
        replaceTag(58) = """"
        removeTag(59) = "â¬"
        replaceTag(59) = """"
        removeTag(60) = " S" & Chr(1) & " "
        replaceTag(60) = " "
        removeTag(61) = " S" & Chr(1) & ":"
        replaceTag(61) = ":"
        removeTag(62) = " S" & Chr(1) & ";"
        replaceTag(62) = ";"
        removeTag(63) = " S" & Chr(1) & "-"
        replaceTag(63) = "-"
        removeTag(64) = " S" & Chr(1) & "!"
        replaceTag(64) = "!"
        removeTag(65) = " S" & Chr(1) & "?"
        replaceTag(65) = "?"
        removeTag(66) = "<br/>"
        replaceTag(66) = vbCrLf
        removeTag(67) = "<br />"
        replaceTag(67) = vbCrLf
        removeTag(68) = "â€ž"
        replaceTag(68) = Chr(132)
        removeTag(69) = "â€œ"
        replaceTag(69) = Chr(147)
        removeTag(70) = "ÃŸ"
        replaceTag(70) = "ß"
        removeTag(71) = "Ã¨"
        replaceTag(71) = "è"
        removeTag(72) = "â€" & Chr(147)
        replaceTag(72) = "–"
        removeTag(73) = "Ãœ"
        replaceTag(73) = "Ü"
        removeTag(74) = "Ã" & Chr(132)
        replaceTag(74) = "Ä"
        removeTag(75) = "Ã–"
        replaceTag(75) = "Ö"
        removeTag(76) = "â€™"
        replaceTag(76) = "´"
        removeTag(77) = "Ã—"
        replaceTag(77) = "×"
        removeTag(78) = "â€š"
        replaceTag(78) = "‚"
        removeTag(79) = "Ã¡"
        replaceTag(79) = "á"
        removeTag(80) = "Ã¢"
        replaceTag(80) = "â"
        removeTag(81) = "Ã©"
        replaceTag(81) = "é"
        removeTag(82) = "Ãª"
        replaceTag(82) = "ê"
        removeTag(83) = "Ã¨"
        replaceTag(83) = "è"
        removeTag(84) = "Ã" & ChrW(173)
        replaceTag(84) = "í"
        removeTag(85) = "Ã®"
        replaceTag(85) = "î"
        removeTag(86) = "Ã¬"
        replaceTag(86) = "ì"
        removeTag(87) = "Ã³"
        replaceTag(87) = "ó"
        removeTag(88) = "Ã´"
        replaceTag(88) = "ô"
        removeTag(89) = "Ã²"
        replaceTag(89) = "ò"
        removeTag(90) = "Ãº"
        replaceTag(90) = "ú"
        removeTag(91) = "Ã»"
        replaceTag(91) = "û"
        removeTag(92) = "Ã¹"
        replaceTag(92) = "ù"
        removeTag(93) = "Ã‚"
        replaceTag(93) = "Â"
        removeTag(94) = "Ã€"
        replaceTag(94) = "À"
        removeTag(95) = "Ã‰"
        replaceTag(95) = "É"
        removeTag(96) = "ÃŠ"
        replaceTag(96) = "Ê"
        removeTag(97) = "Ãˆ"
        replaceTag(97) = "È"
        removeTag(98) = "Ã" & ChrW(141)
        replaceTag(98) = "Í"
        removeTag(99) = "ÃŽ"
        replaceTag(99) = "Î"
        removeTag(100) = "ÃŒ"
        replaceTag(100) = "Ì"
        removeTag(101) = "Ã" & Chr(147)
        replaceTag(101) = "Ó"
        removeTag(102) = "Ã" & Chr(148)
        replaceTag(102) = "Ô"
        removeTag(103) = "Ã" & Chr(146)
        replaceTag(103) = "Ò"
        removeTag(104) = "Ãš"
        replaceTag(104) = "Ú"
        removeTag(105) = "Ã›"
        replaceTag(105) = "Û"
        removeTag(106) = "Ã™"
        replaceTag(106) = "Ù"
        removeTag(107) = "Ã§"
        replaceTag(107) = "ç"
        removeTag(108) = "Ã‡"
        replaceTag(108) = "Ç"
        removeTag(109) = "ÄŸ"
        replaceTag(109) = "ğ"
        removeTag(110) = "Äž"
        replaceTag(110) = "Ğ"
        removeTag(111) = "ÅŸ"
        replaceTag(111) = "ş"
        removeTag(112) = "Åž"
        replaceTag(112) = "Ş"
        removeTag(113) = "Ä°"
        replaceTag(113) = "İ"
        removeTag(114) = "Ã" & ChrW(129)
        replaceTag(114) = "Á"
        removeTag(115) = "Ã"
        replaceTag(115) = "à"
        removeTag(116) = "&ndash;"
        replaceTag(116) = "–"
        removeTag(117) = "â€¢"
        replaceTag(117) = "•"
        removeTag(118) = "âœ" & Chr(147)
        replaceTag(118) = "✓"
        removeTag(119) = "Â·"
        replaceTag(119) = "·"
        removeTag(120) = "â‚¬"
        replaceTag(120) = "€"

        ' Order matters in this table. The "&amp;" entry (22) must follow the "&amp;auml;"-style
        ' entries (14–21), or those would become "&auml;" after entry 1 has already run and stay
        ' unconverted. The single "Ã" entry (115) must follow every longer "Ã…" sequence, or it
        ' would break them up first.
        For lngI = 1 To 120
            FileContents = Replace(FileContents, removeTag(lngI), replaceTag(lngI))
        Next

        Dim newpos1 As Integer = 1
        Dim newpos2 As Integer = 1
        Dim newpos3 As Integer = 1
        Dim newpos5 As Integer = 1
        Dim newpos15 As Integer = 1
        Dim newpos16 As Integer = 1
        Dim newpos17 As Integer = 1

        Dim tmp1 As String
        Dim tmp5 As String
        Dim tmp15 As String
        Dim tmp18 As String

        newpos3 = InStr(1, FileContents, "<copyright>", CompareMethod.Text)
        newpos5 = InStr(1, FileContents, "</copyright>", CompareMethod.Text)

        tmp18 = Strings.Right(Strings.Left(FileContents, newpos5), newpos5 - newpos3)

        tmp18 = tmp18.Replace("<![CDATA[", "")
        tmp18 = tmp18.Replace("<![CData[", "")
        tmp18 = tmp18.Replace("<![Cdata[", "")
        tmp18 = tmp18.Replace("<![cdata[", "")
        tmp18 = tmp18.Replace("<![cData[", "")
        tmp18 = tmp18.Replace("<![cDATA[", "")
        tmp18 = tmp18.Replace("]]>", "")

REM Diese Schleife entfernt sämtliche url-Elemente aus dem copyright-Tag.

        Dim lngN As Integer
        tmp5 = ""
        Dim lngM As Object = 0
        For lngN = 1 To Len(tmp18)
            If Strings.Right(Strings.Left(tmp18, lngN), 1) = "<" Then lngM = 0
            If lngM = 1 Then tmp5 = tmp5 & Strings.Right(Strings.Left(tmp18, lngN), 1)
            If Strings.Right(Strings.Left(tmp18, lngN), 1) = ">" Then lngM = 1
        Next

        tmp18 = " © " & tmp5
        tmp18 = tmp18.Replace("Copyright ©", "©")
        tmp18 = tmp18.Replace("copyright ©", "©")
        tmp18 = tmp18.Replace("© Copyright", "©")
        tmp18 = tmp18.Replace("© copyright", "©")
        If tmp18 = " © " Then tmp18 = ""

        If Len(tmp18) > 0 Then
            If lang.Text = "1" Then
                Label7.Text = "RSS feed " & tmp18
            Else
                Label7.Text = "RSS-Feed " & tmp18
            End If
        Else
            Label7.Text = ""
        End If

        ' Right-aligns Label7 within Panel1 by its current width, so this must come after the text
        ' change.
        Label7.Left = Panel1.Width - Label7.Width

10:     lastpos1 = newpos1
        ' newpos1 starts at 1 and later sits four past the previous item's start. "<item>" is
        ' searched first, and "<entry>" is searched from the same point only when no "<item>"
        ' remains.
        newpos1 = InStr(lastpos1, FileContents, "<item>", CompareMethod.Text)
        If newpos1 = 0 Then
            newpos1 = lastpos1
            newpos1 = InStr(newpos1, FileContents, "<entry>", CompareMethod.Text)
        End If

        ' No further item, so the run ends here in every case. With no entries, an empty url gives
        ' the "not subscribed" text with a hand cursor, and a non-empty url gives the error text
        ' with an arrow cursor. With entries, the hand cursor is set and the sound may play.
        If newpos1 = 0 Then

            Meldungen.SelectedIndex = 0
            If Meldungen.Items.Count = 0 Then
                If url = "" Then
                    If lang.Text = "1" Then
                        Label1.Text = "No RSS feed subscribed yet"
                    Else
                        Label1.Text = "Noch kein RSS-Feed abonniert"
                    End If
                    Label1.Cursor = Cursors.Hand
                    receiveOk = 1
                Else
                    If lang.Text = "1" Then
                        Label1.Text = "Error retrieving the RSS feed"
                    Else
                        Label1.Text = "Fehler beim Abruf des RSS-Feeds"
                    End If
                    Label1.Cursor = Cursors.Arrow
                    If receiveOk = 0 Then
                        ' Maps the refresh setting to a count three below it: "10" gives 7, "15"
                        ' gives 12, "20" gives 17 and "30" gives 27. Any other stored value leaves
                        ' refreshCnt unchanged.
                        If GetSetting("Operation Center x64 Platform", "Settings", "RSS_refresh", "10") = "10" Then refreshCnt = 7
                        If GetSetting("Operation Center x64 Platform", "Settings", "RSS_refresh", "10") = "15" Then refreshCnt = 12
                        If GetSetting("Operation Center x64 Platform", "Settings", "RSS_refresh", "10") = "20" Then refreshCnt = 17
                        If GetSetting("Operation Center x64 Platform", "Settings", "RSS_refresh", "10") = "30" Then refreshCnt = 27
                        receiveOk = 1
                    End If
                    Timer2.Enabled = True
                End If
            Else
                receiveOk = 1
                Label1.Cursor = Cursors.Hand
                Timer2.Enabled = True

REM Signalton ausgeben.

                If GetSetting("Operation Center x64 Platform", "Settings", "Sound", CStr(1)) = 1 Then
                    Dim player As New System.Media.SoundPlayer(My.Application.Info.DirectoryPath & "\Sound_News")
                    player.Load()
                    player.Play()
                End If
            End If

            ' This and the operator's refusal above are the places that clear both the failure flag
            ' and the reentry flag.
            DeleteSetting("Operation Center x64 Platform", "Temporary", "RSS_failed")
            insideReadingFeed = 0
            Exit Sub

        End If

        ' Title and link are found by searching forward from this item's start, so each takes the
        ' first matching tag at or after newpos1.
        newpos2 = InStr(newpos1, FileContents, "</item>", CompareMethod.Text)
        If newpos2 = 0 Then newpos2 = InStr(newpos1, FileContents, "</entry>", CompareMethod.Text)
        newpos3 = InStr(newpos1, FileContents, "<title>", CompareMethod.Text)
        newpos5 = InStr(newpos1, FileContents, "</title>", CompareMethod.Text)

        tmp1 = Strings.Right(Strings.Left(FileContents, newpos5), newpos5 - newpos3)

        ' Two link forms are handled. RSS "<link>URL</link>" gives the slice "link>URL<". A "<link
        ' " tag is cut at its first ">", for example "link href="U"/>", and the href value is
        ' pulled out below.
        newpos15 = InStr(newpos1, FileContents, "<link>", CompareMethod.Text)
        If newpos15 = 0 Then
            newpos15 = InStr(newpos1, FileContents, "<link ", CompareMethod.Text)
            If newpos15 > 0 Then newpos16 = InStr(newpos15, FileContents, ">", CompareMethod.Text)
        Else
            newpos16 = InStr(newpos1, FileContents, "</link>", CompareMethod.Text)
        End If

        tmp15 = Strings.Right(Strings.Left(FileContents, newpos16), newpos16 - newpos15)

        ' Dropping newpos17 + 5 characters removes everything through " href" plus one more
        ' character. For "link href="U"/>", newpos17 is 5, so 10 characters go and ""U"/>"
        ' remains. Optional spaces, the "=" and the opening quote are then trimmed, and the loop
        ' cuts at the next space or quote, leaving U.
        newpos17 = InStr(1, tmp15, " href", CompareMethod.Text)

        If newpos17 > 0 Then
            tmp15 = Strings.Right(tmp15, Len(tmp15) - newpos17 - 5)
            If Strings.Left(tmp15, 1) = " " Then tmp15 = Strings.Right(tmp15, Len(tmp15) - 1)
            If Strings.Left(tmp15, 1) = " " Then tmp15 = Strings.Right(tmp15, Len(tmp15) - 1)
            If Strings.Left(tmp15, 1) = " " Then tmp15 = Strings.Right(tmp15, Len(tmp15) - 1)
            If Strings.Left(tmp15, 1) = "=" Then tmp15 = Strings.Right(tmp15, Len(tmp15) - 1)
            If Strings.Left(tmp15, 1) = " " Then tmp15 = Strings.Right(tmp15, Len(tmp15) - 1)
            If Strings.Left(tmp15, 1) = " " Then tmp15 = Strings.Right(tmp15, Len(tmp15) - 1)
            If Strings.Left(tmp15, 1) = " " Then tmp15 = Strings.Right(tmp15, Len(tmp15) - 1)
            If Strings.Left(tmp15, 1) = """" Then tmp15 = Strings.Right(tmp15, Len(tmp15) - 1)
            For lngI = 1 To Len(tmp15)
                If Strings.Right(Strings.Left(tmp15, lngI), 1) = " " Or Strings.Right(Strings.Left(tmp15, lngI), 1) = """" Then
                    tmp15 = Strings.Left(tmp15, lngI - 1)
                    Exit For
                End If
            Next
6:
            ' The tag-stripping loop keeps only characters that follow a ">", so the bare URL is
            ' given one as a prefix, and ">U" then yields U.
            tmp15 = ">" & tmp15
        End If

        tmp5 = ""
        Dim Flag1 As Object = 0
        For lngI = 1 To Len(tmp1)
            If Strings.Right(Strings.Left(tmp1, lngI), 1) = "<" Then Flag1 = 0
            If Flag1 = 1 Then tmp5 = tmp5 & Strings.Right(Strings.Left(tmp1, lngI), 1)
            If Strings.Right(Strings.Left(tmp1, lngI), 1) = ">" Then Flag1 = 1
        Next
        tmp1 = tmp5

        tmp5 = ""
        Flag1 = 0
        For lngI = 1 To Len(tmp15)
            If Strings.Right(Strings.Left(tmp15, lngI), 1) = "<" Then Flag1 = 0
            If Flag1 = 1 Then tmp5 = tmp5 & Strings.Right(Strings.Left(tmp15, lngI), 1)
            If Strings.Right(Strings.Left(tmp15, lngI), 1) = ">" Then Flag1 = 1
        Next
        tmp15 = tmp5

        ' Title and link are stored in one list entry, joined by "#####".
        Meldungen.Items.Add(tmp1 & "#####" & tmp15)

        ' Moving four past the current "<item>" or "<entry>" start makes the next search skip this
        ' tag and find the following item.
        newpos1 = newpos1 + 4

        GoTo 10
    End Sub
End Class
