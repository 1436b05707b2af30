' Turns a DOCX or ODT file named in a registry setting into formatted rich text and saves it as an
' RTF preview file, all from the form's Load handler. Form1_Load unzips the package into a Preview
' cache folder and reads the main XML part as one string. It then places 13-character markers
' beside the tags that carry bold, italic, size, colour, font, alignment, image and paragraph
' information. Next it keeps only the text between tags, loads it into RichTextBox1, walks the
' markers to apply formatting and call insertPicture for images, strips every leftover marker,
' saves the RTF, cleans up and ends the process. IsInsideFolder checks image paths taken from ODT
' content, and insertPicture moves each image through the clipboard and Form2.insertImageField to
' get sized RTF picture markup.
Option Compare Binary

Imports System.IO
Imports System.Text
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports System.Media
Imports System.IO.Compression

Public Class Form1
    ''' <summary>
    ''' Image last loaded or built by insertPicture; each call replaces it, and its pixels are what
    ''' gets copied to the clipboard and pasted as RTF.
    ''' </summary>
    Dim bitmap0 As Image
    ''' <summary>
    ''' Untyped, so it holds whatever GetSetting returns (970 by default) and is converted to a
    ''' number when compared or divided; it caps the displayed picture width in insertPicture and
    ''' the size of wordPics.Image.
    ''' </summary>
    Dim imageLimiterWidth

    ''' <summary>
    ''' 1 when the source path ends in .odt in any letter case; it switches on href collection,
    ''' style-table parsing, [odt_space] handling and the ODT image folders.
    ''' </summary>
    Dim isODT = 0
    ''' <summary>
    ''' 1 means ODT pictures are located through the hrefs stored in odtStImg, 0 means they are
    ''' looked up by number under media; it is decided once, right after the hrefs are collected.
    ''' </summary>
    Dim odtPicMode = 0
    ''' <summary>
    ''' Parallel arrays indexed by the order of &lt;style:style&gt; elements in content.xml, so
    ''' entry k of each array describes the k-th style. odtStAlign holds ready-made alignment
    ''' markers, odtStInstr holds the letters B, I, U and S, the font arrays hold raw values, and
    ''' the colour arrays hold six hex digits with 000000 and FFFFFF filled in as defaults.
    ''' </summary>
    Dim odtStAlign(30000) As String
    Dim odtStName(30000) As String
    Dim odtStInstr(30000) As String
    Dim odtStFontName(30000) As String
    Dim odtStFontSize(30000) As String
    Dim odtStFontColor(30000) As String
    Dim odtStFontBgColor(30000) As String
    ''' <summary>
    ''' Relative picture paths from each &lt;draw:image xlink:href&gt; in document order, with
    ''' forward slashes turned into backslashes; odtStImgCnt counts how many were stored.
    ''' </summary>
    Dim odtStImg(10000) As String
    Dim odtStImgCnt = 0

    ''' <summary>
    ''' Does the whole conversion in one pass and then ends the process, so the form is not meant to
    ''' stay open. With On Error Resume Next a failing statement is skipped and the next one runs,
    ''' so odd input yields partial formatting rather than an exception. Mode 1
    ''' (xmldoc_preview_mode) adds limits: extraction stops at 40000 characters or 800 ms, and the
    ''' later formatting and cleanup passes cut the text after 1300 ms, adding a closing note.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next

        ' Only the /xmldoc_preview switch, compared in lower case, continues; /prepare and any
        ' other or missing argument close the application at once.
        If LCase(Command()) = "/prepare" Then
            Application.Exit()
            Exit Sub
        ElseIf LCase(Command()) = "/xmldoc_preview" Then
        Else
            Application.Exit()
            Exit Sub
        End If

        ' insertPicture overwrites the clipboard, so an image already there is kept in
        ' oldClipboard.Image and put back at the end; xclipboard remembers whether that is needed.
        Dim xclipboard = 0
        If Clipboard.ContainsImage = True Then
            xclipboard = 1
            oldClipboard.Image = Clipboard.GetImage()
        End If


        ' All working files live under the user's Documents folder: the unzipped package goes to
        ' Preview and the finished RTF to ~preview.tmp.
        Dim userCacheFolder As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\" & "User\"
        ' The caller passes the source path and the mode through these registry values; both are
        ' deleted at the end, so each run needs them written first.
        Dim xmldoc_preview As String = GetSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview", "")
        Dim xmldoc_preview_mode As String = GetSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview_mode", 0)
        ' Only the last four characters decide the format; any other extension is handled as DOCX.
        If LCase(Strings.Right(xmldoc_preview, 4)) = ".odt" Then
            isODT = 1
        End If

        ' Empties the Preview folder left by an earlier run. Dir with the Directory flag also
        ' returns subfolders, which are deleted with their contents; files get normal attributes
        ' first so read-only or hidden ones can be deleted too.
        Dim xfile As String = Dir(userCacheFolder & "Preview\", FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory)
        Do While xfile <> ""
            If My.Computer.FileSystem.DirectoryExists(userCacheFolder & "Preview\" & xfile) Then My.Computer.FileSystem.DeleteDirectory(userCacheFolder & "Preview\" & xfile, FileIO.DeleteDirectoryOption.DeleteAllContents)
            If My.Computer.FileSystem.FileExists(userCacheFolder & "Preview\" & xfile) Then
                SetAttr(userCacheFolder & "Preview\" & xfile, FileAttribute.Normal)
                My.Computer.FileSystem.DeleteFile(userCacheFolder & "Preview\" & xfile)
            End If
            xfile = Dir()
        Loop

        ' The previous RTF output is removed before anything new is written, so a run that stops
        ' early leaves no earlier preview behind.
        SetAttr(userCacheFolder & "~preview.tmp", vbNormal)
        My.Computer.FileSystem.DeleteFile(userCacheFolder & "~preview.tmp")

        ' ZipFile.ExtractToDirectory throws when a target file already exists, which is why the
        ' folder is emptied first.
        ZipFile.ExtractToDirectory(xmldoc_preview, userCacheFolder & "Preview")

        ' DOCX keeps its body in word\document.xml and ODT in content.xml; if neither exists the
        ' conversion is skipped and only the cleanup at sPreviewEnde_2 runs, so no ~preview.tmp is
        ' written.
        Dim xdocfile As String = "Preview\word\document.xml"
        If My.Computer.FileSystem.FileExists(userCacheFolder & xdocfile) = False Then
            xdocfile = "Preview\content.xml"
            If My.Computer.FileSystem.FileExists(userCacheFolder & xdocfile) = False Then GoTo sPreviewEnde_2
        End If
        ' The ten leading spaces act as a guard prefix: searches may start at position 2 without
        ' missing anything, and exactly ten characters are cut off the rich text near the end.
        ' LineInput drops the line breaks, so the XML becomes one continuous string.
        Dim readContents As String = Space(10)
        FileOpen(1, userCacheFolder & xdocfile, OpenMode.Input)
        Do While Not EOF(1)
            readContents = readContents & LineInput(1)
        Loop
        FileClose(1)

        Dim odtSt1

        ' Collects each picture href in order. The search text is 24 characters long, so position
        ' odtSt1 + 24 is the first character of the value; copying stops at the closing quote or
        ' after 257 characters. Example: <draw:image xlink:href="Pictures/a.png" yields
        ' Pictures\a.png.
        If isODT = 1 Then
            'try to split
            odtSt1 = 1
            Do
                ' Searching from odtSt1 + 1 after each hit moves past the match just found, so
                ' each image element is taken once.
                odtSt1 = InStr(odtSt1 + 1, readContents, "<draw:image xlink:href=""")
                If odtSt1 > 0 Then
                    odtStImg(odtStImgCnt) = ""
                    For odtSt2 = odtSt1 + 24 To odtSt1 + 280
                        If Strings.Right(Strings.Left(readContents, odtSt2), 1) = """" Then Exit For
                        odtStImg(odtStImgCnt) = odtStImg(odtStImgCnt) & Strings.Right(Strings.Left(readContents, odtSt2), 1)
                    Next
                    ' Backslashes let the href be appended to the Preview folder path as a
                    ' relative Windows path.
                    odtStImg(odtStImgCnt) = odtStImg(odtStImgCnt).Replace("/", "\")
                    odtStImgCnt = odtStImgCnt + 1
                Else
                    Exit Do
                End If
            Loop
            ' Without a media folder the hrefs are used as paths (mode 1), but an
            ' objectreplacements folder switches back to numbered lookup (mode 0).
            If Directory.Exists(userCacheFolder & "Preview\media\") = False Then
                odtPicMode = 1
            End If
            If Directory.Exists(userCacheFolder & "Preview\objectreplacements\") = True Then
                odtPicMode = 0
            End If
        End If

        ' Maximum picture width in pixels, read from the registry with 970 as the fallback.
        imageLimiterWidth = GetSetting("Operation Center x64 Platform", "Temporary", "docx_image_width_limiter", 970)

        ' Deletes every wp:posOffset element. Extraction later copies everything between tags, so
        ' the offset numbers inside these elements would otherwise appear as document text. Each
        ' pass takes the first element found and String.Replace removes every identical copy of
        ' it, so the loop ends once no opening tag is left.
        Do
            Dim xoldpixpos
            Dim xoffsetpos1

            xoldpixpos = 0
            xoldpixpos = InStr(readContents, "<wp:posOffset>", CompareMethod.Text)

            If xoldpixpos > 0 Then
                xoffsetpos1 = 0
                xoffsetpos1 = InStr(xoldpixpos, readContents, "</wp:posOffset>", CompareMethod.Text)
                ' With the opening tag at p and the closing tag at q, Left(…, q + 14) ends on the
                ' last character of the 15-character closing tag and the length q + 15 − p spans
                ' from p through it. Example: p = 100, q = 120 gives 35 characters, positions 100
                ' to 134.
                readContents = readContents.Replace(Strings.Right(Strings.Left(readContents, xoffsetpos1 + 14), xoffsetpos1 + 15 - xoldpixpos), "")
            Else
                Exit Do
            End If
        Loop

        ' Records the first three non-space characters that lie outside any tag, tracking in
        ' docxStyleOption whether the scan is inside < … >. The result, xelement2, is compared
        ' with the start of the final text to decide whether a stray first character must be
        ' removed.
        Dim docxStyleOption = 0

        Dim xelement2 = ""

        For i1 = 1 To Len(readContents)
            ' A '<' switches to inside-tag mode before the character is examined and a '>'
            ' switches back after it, so neither bracket is ever collected.
            If Strings.Right(Strings.Left(readContents, i1), 1) = "<" Then docxStyleOption = 1
            If docxStyleOption = 0 Then
                If Strings.Right(Strings.Left(readContents, i1), 1) = " " Then
                Else
                    xelement2 = xelement2 & Strings.Right(Strings.Left(readContents, i1), 1)
                    ' Stops after three characters; fewer remain when the document has less text
                    ' outside tags.
                    If Len(xelement2) = 3 Then Exit For
                End If
            End If
            If Strings.Right(Strings.Left(readContents, i1), 1) = ">" Then docxStyleOption = 0
        Next i1

        ' Formatting survives extraction as 13-character markers: ###???, one letter, ???, °°°.
        ' Each is placed outside the tag it stands for, so it stays when everything inside < > is
        ' dropped. P marks a picture, B, I, U and S the run styles, D the start and E the end of
        ' run text, L a paragraph end, C, A and F a colour, background and font whose values
        ' follow the marker, N and R centred and right alignment.
        readContents = readContents.Replace("<pic:cNvPr", "###???P???°°°<pic:cNvPr")
        readContents = readContents.Replace("<v:imagedata ", "###???P???°°°<v:imagedata ")
        readContents = readContents.Replace("<draw:image xlink:href=", "###???P???°°°<draw:image xlink:href=")
        readContents = readContents.Replace("<w:b />", "###???B???°°°<w:b />")
        readContents = readContents.Replace("<w:i />", "###???I???°°°<w:i />")
        readContents = readContents.Replace("<w:u />", "###???U???°°°<w:u />")
        readContents = readContents.Replace("<w:strike />", "###???S???°°°<w:strike />")
        readContents = readContents.Replace("<w:b/>", "###???B???°°°<w:b/>")
        readContents = readContents.Replace("<w:i/>", "###???I???°°°<w:i/>")
        readContents = readContents.Replace("<w:u/>", "###???U???°°°<w:u/>")
        readContents = readContents.Replace("<w:strike/>", "###???S???°°°<w:strike/>")
        readContents = readContents.Replace("<w:b ", "###???B???°°°<w:b ")
        readContents = readContents.Replace("<w:i ", "###???I???°°°<w:i ")
        readContents = readContents.Replace("<w:u ", "###???U???°°°<w:u ")
        readContents = readContents.Replace("<w:strike ", "###???S???°°°<w:strike ")
        ' D goes after <w:t> but before a <w:t tag with attributes; in both cases, once tags are
        ' dropped, D sits directly before the run text. E follows </w:t>, so each piece of run
        ' text lies between a D and an E.
        readContents = readContents.Replace("<w:t>", "<w:t>###???D???°°°")
        readContents = readContents.Replace("<w:t ", "###???D???°°°<w:t ")
        readContents = readContents.Replace("</w:t>", "</w:t>###???E???°°°")
        ' Breaks and paragraph starts become [docx_break], turned into line breaks after
        ' extraction. For a paragraph tag with attributes and for paragraph properties the '<' is
        ' written back after the placeholder, so the rest of that tag is still skipped as a tag.
        readContents = readContents.Replace("<w:br/>", "[docx_break]")
        readContents = readContents.Replace("<w:p>", "[docx_break]")
        readContents = readContents.Replace("<w:p ", "[docx_break]<")
        readContents = readContents.Replace("<w:pPr", "[docx_break]<")
        ' Paragraph style tags lose their '<' and become the plain text [headingnext] plus a level
        ' digit 1 to 4; lying outside any tag they survive extraction, and the D, C and A handlers
        ' look for them just before a marker to pick 18, 16 or 14 pt. The list maps localized
        ' style names to the same levels.
        readContents = readContents.Replace("<w:pStyle w:val=""Subtitle""/>", "[headingnext]2")
        readContents = readContents.Replace("<w:pStyle w:val=""Title""/>", "[headingnext]1")
        readContents = readContents.Replace("<w:pStyle w:val=""Titel""/>", "[headingnext]1")
        readContents = readContents.Replace("<w:pStyle w:val=""Tittel""/>", "[headingnext]1")
        readContents = readContents.Replace("<w:pStyle w:val=""Titre""/>", "[headingnext]1")
        readContents = readContents.Replace("<w:pStyle w:val=""Titolo""/>", "[headingnext]1")
        readContents = readContents.Replace("<w:pStyle w:val=""Titulo""/>", "[headingnext]1")
        readContents = readContents.Replace("<w:pStyle w:val=""Ttulo""/>", "[headingnext]1")
        readContents = readContents.Replace("<w:pStyle w:val=""para1""/>", "[headingnext]1")
        readContents = readContents.Replace("<w:pStyle w:val=""para2""/>", "[headingnext]2")
        readContents = readContents.Replace("<w:pStyle w:val=""para3""/>", "[headingnext]3")
        readContents = readContents.Replace("<w:pStyle w:val=""para4""/>", "[headingnext]4")
        readContents = readContents.Replace("<w:pStyle w:val=""Heading1""/>", "[headingnext]1")
        readContents = readContents.Replace("<w:pStyle w:val=""Heading2""/>", "[headingnext]2")
        readContents = readContents.Replace("<w:pStyle w:val=""Heading3""/>", "[headingnext]3")
        readContents = readContents.Replace("<w:pStyle w:val=""Heading4""/>", "[headingnext]4")
        readContents = readContents.Replace("<w:pStyle w:val=""berschrift1""/>", "[headingnext]1")
        readContents = readContents.Replace("<w:pStyle w:val=""berschrift2""/>", "[headingnext]2")
        readContents = readContents.Replace("<w:pStyle w:val=""berschrift3""/>", "[headingnext]3")
        readContents = readContents.Replace("<w:pStyle w:val=""berschrift4""/>", "[headingnext]4")
        readContents = readContents.Replace("<w:pStyle w:val=""Berschrift1""/>", "[headingnext]1")
        readContents = readContents.Replace("<w:pStyle w:val=""Berschrift2""/>", "[headingnext]2")
        readContents = readContents.Replace("<w:pStyle w:val=""Berschrift3""/>", "[headingnext]3")
        readContents = readContents.Replace("<w:pStyle w:val=""Berschrift4""/>", "[headingnext]4")
        readContents = readContents.Replace("<w:pStyle w:val=""Titulo1""/>", "[headingnext]1")
        readContents = readContents.Replace("<w:pStyle w:val=""Titulo2""/>", "[headingnext]2")
        readContents = readContents.Replace("<w:pStyle w:val=""Titulo3""/>", "[headingnext]3")
        readContents = readContents.Replace("<w:pStyle w:val=""Titulo4""/>", "[headingnext]4")
        readContents = readContents.Replace("<w:pStyle w:val=""Ttulo1""/>", "[headingnext]1")
        readContents = readContents.Replace("<w:pStyle w:val=""Ttulo2""/>", "[headingnext]2")
        readContents = readContents.Replace("<w:pStyle w:val=""Ttulo3""/>", "[headingnext]3")
        readContents = readContents.Replace("<w:pStyle w:val=""Ttulo4""/>", "[headingnext]4")
        readContents = readContents.Replace("<w:pStyle w:val=""Titre1""/>", "[headingnext]1")
        readContents = readContents.Replace("<w:pStyle w:val=""Titre2""/>", "[headingnext]2")
        readContents = readContents.Replace("<w:pStyle w:val=""Titre3""/>", "[headingnext]3")
        readContents = readContents.Replace("<w:pStyle w:val=""Titre4""/>", "[headingnext]4")
        readContents = readContents.Replace("<w:pStyle w:val=""Kop1""/>", "[headingnext]1")
        readContents = readContents.Replace("<w:pStyle w:val=""Kop2""/>", "[headingnext]2")
        readContents = readContents.Replace("<w:pStyle w:val=""Kop3""/>", "[headingnext]3")
        readContents = readContents.Replace("<w:pStyle w:val=""Kop4""/>", "[headingnext]4")
        readContents = readContents.Replace("<w:pStyle w:val=""Titolo1""/>", "[headingnext]1")
        readContents = readContents.Replace("<w:pStyle w:val=""Titolo2""/>", "[headingnext]2")
        readContents = readContents.Replace("<w:pStyle w:val=""Titolo3""/>", "[headingnext]3")
        readContents = readContents.Replace("<w:pStyle w:val=""Titolo4""/>", "[headingnext]4")
        readContents = readContents.Replace("<w:pStyle w:val=""Overskrift1""/>", "[headingnext]1")
        readContents = readContents.Replace("<w:pStyle w:val=""Overskrift2""/>", "[headingnext]2")
        readContents = readContents.Replace("<w:pStyle w:val=""Overskrift3""/>", "[headingnext]3")
        readContents = readContents.Replace("<w:pStyle w:val=""Overskrift4""/>", "[headingnext]4")
        ' A paragraph end becomes the L marker, which ends the range that N and R alignment covers
        ' and clears the heading size.
        readContents = readContents.Replace("</w:p>", "###???L???°°°")
        readContents = readContents.Replace("</w:p >", "###???L???°°°")


        ' ODT paragraphs and line breaks use the same [docx_break] placeholder. [odt_space]
        ' inserted between a closing '>' and a span survives extraction as text and is later
        ' dropped at a line start or turned into one space elsewhere.
        readContents = readContents.Replace("<text:p", "[docx_break]<")
        readContents = readContents.Replace("<text:line-break/>", "[docx_break]")
        readContents = readContents.Replace("><text:span", ">[odt_space]<text:span")



        ' Automatic colour carries no value and is dropped. For the remaining colour, highlight,
        ' shading and font tags the marker replaces the tag up to its opening quote, so the value
        ' follows the marker directly: <w:color w:val="FF0000"/> becomes the C marker plus
        ' FF0000"/>, and the handler later reads the value and deletes it through the closing '>'.
        readContents = readContents.Replace("<w:color w:val=""auto"" />", "")
        readContents = readContents.Replace("<w:color w:val=""auto""/>", "")
        readContents = readContents.Replace("<w:color w:val=""", "###???C???°°°")
        readContents = readContents.Replace("<w:highlight w:val=""", "###???A???°°°")
        readContents = readContents.Replace("<w:shd w:fill=""", "###???A???°°°")
        readContents = readContents.Replace("<w:shd w:val=""clear"" w:color=""auto"" w:fill=""", "###???A???°°°")
        readContents = readContents.Replace("<w:rFonts w:ascii=""", "###???F???°°°")
        ' Alignment tags are replaced whole by N or R; other alignment values leave no marker.
        readContents = readContents.Replace("<w:jc w:val=""center""/>", "###???N???°°°")
        readContents = readContents.Replace("<w:jc w:val=""right""/>", "###???R???°°°")
        readContents = readContents.Replace("<w:jc w:val=""center"" />", "###???N???°°°")
        readContents = readContents.Replace("<w:jc w:val=""right"" />", "###???R???°°°")
        ' An ODT space element becomes a single space.
        readContents = readContents.Replace("<text:s/>", " ")
        ' Two sequences are replaced by single characters before extraction; the broader character
        ' repair runs on the extracted text further down.
        readContents = readContents.Replace("â€ž", Chr(132))
        readContents = readContents.Replace("â€œ", Chr(147))
        ' Word stores font sizes in half-points, so each size tag gets a 13-character marker whose
        ' eighth character is ChrW(256 + size / 2). For example, w:val="24" becomes ChrW(268),
        ' and that decodes back to 12 pt. The original tag stays after the marker, so it
        ' is skipped later like any other tag.
        For szVal = 1 To 220
            ' The closing quote in the pattern keeps val="2" from matching the start of val="24",
            ' and Fix rounds odd half-point values down, so 23 becomes 11 pt.
            readContents = readContents.Replace("<w:sz w:val=""" & szVal.ToString & """", "###???X" & ChrW(256 + Fix(szVal / 2)) & "??°°°<w:sz w:val=""" & szVal.ToString & """")
        Next

        ' Times are milliseconds since a fixed epoch; only differences matter, compared against
        ' the 800 and 1300 ms limits of mode 1.
        Dim startTime As Double = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
        Dim docx_firstTag As Integer = 1
        Dim docx_matchStartRet As Integer = 0
        Dim i As Integer = 1
        ' docx_dumpsize = 1 records that a mode 1 limit cut the output short, which adds the
        ' closing note at the end.
        Dim docx_dumpsize As Integer = 0
        Dim fakeTotalLongstring As String = Space(10)
        Dim matchStart
        Dim dediePosL
        Dim odtStAlignA As String
        ' Parses every <style:style> element into the odtSt arrays. odtStAlignA holds the text
        ' from just after the '<' up to the closing </style:style>, so index k in it equals
        ' position odtSt1 + k in readContents; the name starts at index 25 because the search text
        ' is 24 characters long.
        odtSt1 = 0
        If isODT = 1 Then
            Dim odtSt3 = 0
            Do
                odtSt1 = InStr(odtSt1 + 1, readContents, "<style:style style:name=""")
                If odtSt1 > 0 Then
                    ' dediePosL is the first closing </style:style> after the opening, searched
                    ' from 20 characters on.
                    dediePosL = InStr(odtSt1 + 20, readContents, "</style:style>")
                    odtStAlignA = Strings.Right(Strings.Left(readContents, dediePosL), dediePosL - odtSt1)
                    odtStName(odtSt3) = ""
                    ' Copies at most 21 name characters, stopping at the closing quote.
                    For odtSt2 = 25 To 45
                        If Strings.Right(Strings.Left(odtStAlignA, odtSt2), 1) = """" Then Exit For
                        odtStName(odtSt3) = odtStName(odtSt3) & Strings.Right(Strings.Left(odtStAlignA, odtSt2), 1)
                    Next
                    odtStAlign(odtSt3) = ""
                    ' Each alignment value found adds its marker; end alignment is treated as
                    ' right.
                    If InStr(1, odtStAlignA, " fo:text-align=""left""") > 0 Then odtStAlign(odtSt3) = odtStAlign(odtSt3) & "###???L???°°°"
                    If InStr(1, odtStAlignA, " fo:text-align=""center""") > 0 Then odtStAlign(odtSt3) = odtStAlign(odtSt3) & "###???N???°°°"
                    If InStr(1, odtStAlignA, " fo:text-align=""right""") > 0 Then odtStAlign(odtSt3) = odtStAlign(odtSt3) & "###???R???°°°"
                    If InStr(1, odtStAlignA, " fo:text-align=""end""") > 0 Then odtStAlign(odtSt3) = odtStAlign(odtSt3) & "###???R???°°°"
                    odtStInstr(odtSt3) = ""
                    ' Letters are appended in the order B, I, U, S when the attribute value is
                    ' present, so bold plus italic gives "BI".
                    If InStr(1, odtStAlignA, " fo:font-weight=""bold""") > 0 Then odtStInstr(odtSt3) = odtStInstr(odtSt3) & "B"
                    If InStr(1, odtStAlignA, " fo:font-style=""italic""") > 0 Then odtStInstr(odtSt3) = odtStInstr(odtSt3) & "I"
                    If InStr(1, odtStAlignA, " style:text-underline-style=""solid""") > 0 Then odtStInstr(odtSt3) = odtStInstr(odtSt3) & "U"
                    If InStr(1, odtStAlignA, " style:text-line-through-style=""solid""") > 0 Then odtStInstr(odtSt3) = odtStInstr(odtSt3) & "S"
                    odtStFontColor(odtSt3) = ""
                    Dim odtFontColorRC
                    odtFontColorRC = 0
                    ' The search text ends with its quote at offset 10 from the space, the '#'
                    ' follows at offset 11, so the six hex digits sit at offsets 12 to 17; Left(…,
                    ' rc + 17) with Right(…, 6) takes exactly those. A missing colour becomes
                    ' 000000.
                    odtFontColorRC = InStr(1, odtStAlignA, " fo:color=""")
                    If odtFontColorRC > 0 Then
                        odtStFontColor(odtSt3) = Strings.Right(Strings.Left(odtStAlignA, odtFontColorRC + 17), 6)
                    End If
                    If odtStFontColor(odtSt3) = "" Then odtStFontColor(odtSt3) = "000000"
                    odtStFontBgColor(odtSt3) = ""
                    odtFontColorRC = 0
                    ' Same method for the background: the 22-character search text puts '#' at
                    ' offset 22 and the digits at 23 to 28. For the value transparent those six
                    ' characters read "ranspa", which is mapped to the FFFFFF default.
                    odtFontColorRC = InStr(1, odtStAlignA, " fo:background-color=""")
                    If odtFontColorRC > 0 Then
                        odtStFontBgColor(odtSt3) = Strings.Right(Strings.Left(odtStAlignA, odtFontColorRC + 28), 6)
                        If LCase(odtStFontBgColor(odtSt3)) = "ranspa" Then odtStFontBgColor(odtSt3) = ""
                    End If
                    If odtStFontBgColor(odtSt3) = "" Then odtStFontBgColor(odtSt3) = "FFFFFF"
                    odtStFontName(odtSt3) = ""
                    odtFontColorRC = 0
                    ' The family name runs from offset 17 up to the next quote, at most 84
                    ' characters; single quotes around multi-word names are then removed.
                    odtFontColorRC = InStr(1, odtStAlignA, " fo:font-family=""")
                    If odtFontColorRC > 0 Then
                        For odtSt2 = odtFontColorRC + 17 To odtFontColorRC + 100
                            If Strings.Right(Strings.Left(odtStAlignA, odtSt2), 1) = """" Then Exit For
                            odtStFontName(odtSt3) = odtStFontName(odtSt3) & Strings.Right(Strings.Left(odtStAlignA, odtSt2), 1)
                        Next
                    End If
                    odtStFontName(odtSt3) = odtStFontName(odtSt3).Replace("'", "")
                    odtStFontSize(odtSt3) = ""
                    odtFontColorRC = 0
                    ' Keeps only the integer part of the size: copying stops at a quote, '.' or
                    ' ',', and apostrophes and the unit pt are stripped, so 10.5pt gives 10 and
                    ' 12pt gives 12.
                    odtFontColorRC = InStr(1, odtStAlignA, " fo:font-size=""")
                    For odtSt2 = odtFontColorRC + 15 To odtFontColorRC + 25
                        If Strings.Right(Strings.Left(odtStAlignA, odtSt2), 1) = """" Then Exit For
                        If Strings.Right(Strings.Left(odtStAlignA, odtSt2), 1) = "." Then Exit For
                        If Strings.Right(Strings.Left(odtStAlignA, odtSt2), 1) = "," Then Exit For
                        odtStFontSize(odtSt3) = odtStFontSize(odtSt3) & Strings.Right(Strings.Left(odtStAlignA, odtSt2), 1)
                    Next
                    odtStFontSize(odtSt3) = odtStFontSize(odtSt3).Replace("'", "")
                    odtStFontSize(odtSt3) = odtStFontSize(odtSt3).Replace("pt", "")
                    odtSt3 = odtSt3 + 1
                    ' Moves past the current element's opening so the next search finds the
                    ' following style.
                    odtSt1 = odtSt1 + 25
                Else
                    Exit Do
                End If
            Loop
            'try new style
            Dim tstr As String
            ' Turns each parsed style into a marker string and substitutes it for every
            ' text:style-name="NAME" attribute. The replacement begins with '>' and ends with '<',
            ' closing the tag early and opening a dummy one, so the markers fall between tags and
            ' survive extraction. F and A values are followed by "/> so their handlers can delete
            ' them up to the slash just like DOCX values.
            For odtSt4 = 0 To odtSt3 - 1
                tstr = ""
                If InStr(1, "  " & odtStInstr(odtSt4), "B") > 0 Then tstr = tstr & "###???B???°°°"
                If InStr(1, "  " & odtStInstr(odtSt4), "I") > 0 Then tstr = tstr & "###???I???°°°"
                If InStr(1, "  " & odtStInstr(odtSt4), "U") > 0 Then tstr = tstr & "###???U???°°°"
                If InStr(1, "  " & odtStInstr(odtSt4), "S") > 0 Then tstr = tstr & "###???S???°°°"
                If Len(odtStFontName(odtSt4)) > 0 Then tstr = tstr & "###???F???°°°" & odtStFontName(odtSt4) & """/>"
                If Len(odtStFontColor(odtSt4)) > 0 Then tstr = tstr & "###???C???°°°" & odtStFontColor(odtSt4)
                If Len(odtStFontBgColor(odtSt4)) > 0 Then tstr = tstr & "###???A???°°°" & odtStFontBgColor(odtSt4) & """/>"
                ' The size is stored as ChrW(256 + points) in the same eighth-character slot as
                ' DOCX sizes, but here points are used directly, not halved.
                If Len(odtStFontSize(odtSt4)) > 0 Then tstr = tstr & "###???X" & ChrW(256 + CInt(odtStFontSize(odtSt4))) & "??°°°"
                readContents = readContents.Replace("text:style-name=""" & odtStName(odtSt4) & """", ">" & tstr & "###???D???°°°" & odtStAlign(odtSt4) & "<")

            Next
            ' ODT has no run-end tag like </w:t>, so an E marker is placed before every break and
            ' each closing span starts a new D section, giving the D … E ranges the formatting
            ' pass expects.
            readContents = readContents.Replace("[docx_break]", "###???E???°°°[docx_break]")
            readContents = readContents.Replace("</text:span>", "###???D???°°°")

        End If

        ' Keeps only the text between tags. docx_matchStartRet = 1 means i sits on a '<' and its
        ' '>' must be found next; otherwise the next '<' is searched and the characters strictly
        ' between the previous '>' and it are appended. Text before the first '<' and after the
        ' last '>' is dropped.
        Do
            If docx_matchStartRet = 1 Then
                ' Finding no '>' after a '<' ends extraction; in mode 1 an exceeded time limit
                ' also marks the preview as cut short.
                matchStart = InStr(i + 1, readContents, ">")
                If matchStart > 1 Then
                    i = matchStart
                    docx_matchStartRet = 0
                Else
                    ' Both branches leave the loop; only the docx_dumpsize flag differs.
                    If CDbl(xmldoc_preview_mode) = 1 And startTime + 800 < (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
                        docx_dumpsize = 1
                        Exit Do
                    End If
                    Exit Do
                End If
            End If

            If CDbl(xmldoc_preview_mode) = 1 Then
                If Len(fakeTotalLongstring) > 40000 Then
                    docx_dumpsize = 1
                    Exit Do
                End If

                If startTime + 800 < (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
                    docx_dumpsize = 1
                    Exit Do
                End If
            End If

            ' The first '<' only sets the starting point, so nothing before it in readContents is
            ' copied; fakeTotalLongstring already starts with its own ten guard spaces.
            matchStart = InStr(i + 1, readContents, "<")
            If docx_firstTag = 1 Then
                If matchStart > 1 Then
                    i = matchStart
                    docx_firstTag = 0
                    docx_matchStartRet = 1
                Else
                    Exit Do
                End If
            Else
                If matchStart > 1 Then
                    ' With '>' at i = 50 and the next '<' at 56, Left(…, 55) with a Right length
                    ' of 5 copies positions 51 to 55.
                    fakeTotalLongstring = fakeTotalLongstring & Strings.Right(Strings.Left(readContents, matchStart - 1), matchStart - 1 - i)
                    i = matchStart
                    docx_matchStartRet = 1
                Else
                    Exit Do
                End If
            End If
        Loop

        ' The first paragraph start would otherwise produce an empty first line; 22 is the ten
        ' guard spaces plus the 12-character placeholder.
        If Strings.Left(fakeTotalLongstring, 22) = Space(10) & "[docx_break]" Then
            fakeTotalLongstring = Space(10) & Strings.Right(fakeTotalLongstring, Len(fakeTotalLongstring) - 22)
        End If

        ' Repairs multi-character sequences in the extracted text by replacing each with the
        ' single character shown; the same list is applied to xelement2 below so that the later
        ' comparison with the start of the text sees matching characters.
        fakeTotalLongstring = fakeTotalLongstring.Replace("â€" & Chr(147), "–")
        fakeTotalLongstring = fakeTotalLongstring.Replace("â€" & ChrW(&H9D), Chr(148))
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ã„", "Ä")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ã–", "Ö")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ãœ", "Ü")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ã¤", "ä")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ã¶", "ö")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ã¼", "ü")
        fakeTotalLongstring = fakeTotalLongstring.Replace("ÃŸ", "ß")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ã£", "ã")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ã¢", "â")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ã¡", "á")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ãª", "ê")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ãª", "ê")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ã©", "é")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ã¨", "è")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ã«", "ë")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ã¯", "ï")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ã¬", "ì")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ã" & ChrW(&HAD), "í")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ã®", "î")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ãµ", "õ")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ã²", "ò")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ã³", "ó")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ã´", "ô")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ã»", "û")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ãº", "ú")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ã¹", "ù")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ãƒ", "Ã")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ã‚", "Â")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ã" & ChrW(&H81), "Á")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ã€", "À")
        fakeTotalLongstring = fakeTotalLongstring.Replace("ÃŠ", "Ê")
        fakeTotalLongstring = fakeTotalLongstring.Replace("ÃŠ", "Ê")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ã‰", "É")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ãˆ", "È")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ã‹", "Ë")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ã" & ChrW(&H8F), "Ï")
        fakeTotalLongstring = fakeTotalLongstring.Replace("ÃŒ", "Ì")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ã" & ChrW(&H8D), "Í")
        fakeTotalLongstring = fakeTotalLongstring.Replace("ÃŽ", "Î")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ã•", "Õ")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ã’", "Ò")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ã›", "Û")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ãš", "Ú")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ã™", "Ù")
        fakeTotalLongstring = fakeTotalLongstring.Replace("â€™s", "’s")
        fakeTotalLongstring = fakeTotalLongstring.Replace("â€™", "´")
        fakeTotalLongstring = fakeTotalLongstring.Replace("â€¦", "…")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Â´", "´")
        fakeTotalLongstring = fakeTotalLongstring.Replace("â€š", "‚")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Â·", "·")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Â§", "§")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Â²", "²")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Â³", "³")
        fakeTotalLongstring = fakeTotalLongstring.Replace("â‚¬", "€")
        fakeTotalLongstring = fakeTotalLongstring.Replace("â€¢", "•")
        fakeTotalLongstring = fakeTotalLongstring.Replace("âœ" & Chr(147), "✓")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Â«", "«")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Â»", "»")
        fakeTotalLongstring = fakeTotalLongstring.Replace("â€¹", "‹")
        fakeTotalLongstring = fakeTotalLongstring.Replace("â€º", "›")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Ã—", "×")
        ' XML escapes are decoded only after extraction, so a decoded '<' or '>' can no longer be
        ' mistaken for a tag boundary.
        fakeTotalLongstring = fakeTotalLongstring.Replace("&amp;", "&")
        fakeTotalLongstring = fakeTotalLongstring.Replace("&lt;", "<")
        fakeTotalLongstring = fakeTotalLongstring.Replace("&gt;", ">")
        fakeTotalLongstring = fakeTotalLongstring.Replace("&apos;", "'")
        fakeTotalLongstring = fakeTotalLongstring.Replace("ðŸ˜Š", "😊")
        fakeTotalLongstring = fakeTotalLongstring.Replace("ðŸ˜" & ChrW(&H90), "😐")
        fakeTotalLongstring = fakeTotalLongstring.Replace("â˜¹", "☹")
        fakeTotalLongstring = fakeTotalLongstring.Replace("â˜º", "☺")
        fakeTotalLongstring = fakeTotalLongstring.Replace("â˜»", "☻")
        fakeTotalLongstring = fakeTotalLongstring.Replace("â˜¼", "☼")
        fakeTotalLongstring = fakeTotalLongstring.Replace("â™€", "♀")
        fakeTotalLongstring = fakeTotalLongstring.Replace("â™‚", "♂")
        fakeTotalLongstring = fakeTotalLongstring.Replace("â™" & ChrW(&HA0), "♠")
        fakeTotalLongstring = fakeTotalLongstring.Replace("â™£", "♣")
        fakeTotalLongstring = fakeTotalLongstring.Replace("â™¥", "♥")
        fakeTotalLongstring = fakeTotalLongstring.Replace("â™¦", "♦")
        fakeTotalLongstring = fakeTotalLongstring.Replace("â™ª", "♪")
        fakeTotalLongstring = fakeTotalLongstring.Replace("â™«", "♫")
        fakeTotalLongstring = fakeTotalLongstring.Replace("â–²", "▲")
        fakeTotalLongstring = fakeTotalLongstring.Replace("â–º", "►")
        fakeTotalLongstring = fakeTotalLongstring.Replace("â–¼", "▼")
        fakeTotalLongstring = fakeTotalLongstring.Replace("â—„", "◄")
        fakeTotalLongstring = fakeTotalLongstring.Replace("â—Š", "◊")
        fakeTotalLongstring = fakeTotalLongstring.Replace("â—‹", "○")
        fakeTotalLongstring = fakeTotalLongstring.Replace("â€" & ChrW(&HA0), "†")
        fakeTotalLongstring = fakeTotalLongstring.Replace("â€°", "‰")
        fakeTotalLongstring = fakeTotalLongstring.Replace("â„¢", "™")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Â©", "©")
        fakeTotalLongstring = fakeTotalLongstring.Replace("Â®", "®")

        ' xelement2 was taken from readContents before extraction and needs the same conversion to
        ' be comparable with the first characters of the rich text.
        xelement2 = xelement2.Replace("â€" & Chr(147), "–")
        xelement2 = xelement2.Replace("â€" & ChrW(&H9D), Chr(148))
        xelement2 = xelement2.Replace("Ã„", "Ä")
        xelement2 = xelement2.Replace("Ã–", "Ö")
        xelement2 = xelement2.Replace("Ãœ", "Ü")
        xelement2 = xelement2.Replace("Ã¤", "ä")
        xelement2 = xelement2.Replace("Ã¶", "ö")
        xelement2 = xelement2.Replace("Ã¼", "ü")
        xelement2 = xelement2.Replace("ÃŸ", "ß")
        xelement2 = xelement2.Replace("Ã£", "ã")
        xelement2 = xelement2.Replace("Ã¢", "â")
        xelement2 = xelement2.Replace("Ã¡", "á")
        xelement2 = xelement2.Replace("Ãª", "ê")
        xelement2 = xelement2.Replace("Ãª", "ê")
        xelement2 = xelement2.Replace("Ã©", "é")
        xelement2 = xelement2.Replace("Ã¨", "è")
        xelement2 = xelement2.Replace("Ã«", "ë")
        xelement2 = xelement2.Replace("Ã¯", "ï")
        xelement2 = xelement2.Replace("Ã¬", "ì")
        xelement2 = xelement2.Replace("Ã" & ChrW(&HAD), "í")
        xelement2 = xelement2.Replace("Ã®", "î")
        xelement2 = xelement2.Replace("Ãµ", "õ")
        xelement2 = xelement2.Replace("Ã²", "ò")
        xelement2 = xelement2.Replace("Ã³", "ó")
        xelement2 = xelement2.Replace("Ã´", "ô")
        xelement2 = xelement2.Replace("Ã»", "û")
        xelement2 = xelement2.Replace("Ãº", "ú")
        xelement2 = xelement2.Replace("Ã¹", "ù")
        xelement2 = xelement2.Replace("Ãƒ", "Ã")
        xelement2 = xelement2.Replace("Ã‚", "Â")
        xelement2 = xelement2.Replace("Ã" & ChrW(&H81), "Á")
        xelement2 = xelement2.Replace("Ã€", "À")
        xelement2 = xelement2.Replace("ÃŠ", "Ê")
        xelement2 = xelement2.Replace("ÃŠ", "Ê")
        xelement2 = xelement2.Replace("Ã‰", "É")
        xelement2 = xelement2.Replace("Ãˆ", "È")
        xelement2 = xelement2.Replace("Ã‹", "Ë")
        xelement2 = xelement2.Replace("Ã" & ChrW(&H8F), "Ï")
        xelement2 = xelement2.Replace("ÃŒ", "Ì")
        xelement2 = xelement2.Replace("Ã" & ChrW(&H8D), "Í")
        xelement2 = xelement2.Replace("ÃŽ", "Î")
        xelement2 = xelement2.Replace("Ã•", "Õ")
        xelement2 = xelement2.Replace("Ã'", "Ò")
        xelement2 = xelement2.Replace("Ã›", "Û")
        xelement2 = xelement2.Replace("Ãš", "Ú")
        xelement2 = xelement2.Replace("Ã™", "Ù")
        xelement2 = xelement2.Replace("â€™s", "’s")
        xelement2 = xelement2.Replace("â€™", "´")
        xelement2 = xelement2.Replace("â€¦", "…")
        xelement2 = xelement2.Replace("Â´", "´")
        xelement2 = xelement2.Replace("â€š", "‚")
        xelement2 = xelement2.Replace("Â·", "·")
        xelement2 = xelement2.Replace("Â§", "§")
        xelement2 = xelement2.Replace("Â²", "²")
        xelement2 = xelement2.Replace("Â³", "³")
        xelement2 = xelement2.Replace("â‚¬", "€")
        xelement2 = xelement2.Replace("â€¢", "•")
        xelement2 = xelement2.Replace("âœ" & Chr(147), "✓")
        xelement2 = xelement2.Replace("Â«", "«")
        xelement2 = xelement2.Replace("Â»", "»")
        xelement2 = xelement2.Replace("â€¹", "‹")
        xelement2 = xelement2.Replace("â€º", "›")
        xelement2 = xelement2.Replace("Ã—", "×")
        xelement2 = xelement2.Replace("&amp;", "&")
        xelement2 = xelement2.Replace("&lt;", "<")
        xelement2 = xelement2.Replace("&gt;", ">")
        xelement2 = xelement2.Replace("&apos;", "'")
        xelement2 = xelement2.Replace("ðŸ˜Š", "😊")
        xelement2 = xelement2.Replace("ðŸ˜" & ChrW(&H90) & " ", "😐")
        xelement2 = xelement2.Replace("â˜¹", "☹")
        xelement2 = xelement2.Replace("â˜º", "☺")
        xelement2 = xelement2.Replace("â˜»", "☻")
        xelement2 = xelement2.Replace("â˜¼", "☼")
        xelement2 = xelement2.Replace("â™€", "♀")
        xelement2 = xelement2.Replace("â™‚", "♂")
        xelement2 = xelement2.Replace("â™" & ChrW(&HA0), "♠")
        xelement2 = xelement2.Replace("â™£", "♣")
        xelement2 = xelement2.Replace("â™¥", "♥")
        xelement2 = xelement2.Replace("â™¦", "♦")
        xelement2 = xelement2.Replace("â™ª", "♪")
        xelement2 = xelement2.Replace("â™«", "♫")
        xelement2 = xelement2.Replace("â–²", "▲")
        xelement2 = xelement2.Replace("â–º", "►")
        xelement2 = xelement2.Replace("â–¼", "▼")
        xelement2 = xelement2.Replace("â—„", "◄")
        xelement2 = xelement2.Replace("â—Š", "◊")
        xelement2 = xelement2.Replace("â—‹", "○")
        xelement2 = xelement2.Replace("â€" & ChrW(&HA0), "†")
        xelement2 = xelement2.Replace("â€°", "‰")
        xelement2 = xelement2.Replace("â„¢", "™")
        xelement2 = xelement2.Replace("Â©", "©")
        xelement2 = xelement2.Replace("Â®", "®")


        ' Placeholders become CRLF; the later checks for a leading vbLf and for [odt_space] after
        ' vbLf depend on the line ends the RichTextBox keeps.
        fakeTotalLongstring = fakeTotalLongstring.Replace("[docx_break]", vbCrLf)

        ' Field code text HYPERLINK "…" is shown as Link: "…".
        fakeTotalLongstring = Replace(fakeTotalLongstring, "HYPERLINK """, "Link: """)

        ' From here on positions come from InStr on RichTextBox1.Text, which is 1-based, so a
        ' match at m is selected with SelectionStart = m − 1.
        RichTextBox1.Text = fakeTotalLongstring

        ' Pending run formatting: B, I, U, S, X, C, A and F markers set these, the next D marker
        ' applies them to its text and clears them, and E clears them as well. headingSize is
        ' reset only by L, N and R, so a heading size carries across the runs of one paragraph.
        Dim fontBold = 0
        Dim fontItalic = 0
        Dim fontUnderline = 0
        Dim fontStrike = 0

        Dim fontName = ""
        Dim fontSize = 0
        Dim fontSizeMod = 0
        Dim fontColor = ""
        Dim fontBgColor = ""
        Dim headingSize

        ' foundOdtStImg is the number of the next picture to look for; ODT numbering starts at 1
        ' and indexes odtStImg as number − 1, DOCX starts at 0. foundOdtStyle becomes 1 once a
        ' picture file has been inserted.
        Dim foundOdtStyle = 0
        Dim foundOdtStImg = 0
        If isODT = 1 Then foundOdtStImg = 1
        i = 1


        startTime = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
        ' Visits markers left to right without deleting them; only C, A and F delete their values.
        ' With i on the current marker's first '#', searching from i + 5 starts inside that
        ' marker, so it is not found again while the next one is. When no marker remains the final
        ' Else ends the loop.
        Do
            matchStart = 1
            matchStart = InStr(i + 5, RichTextBox1.Text, "###???")
            If matchStart > Len(RichTextBox1.Text) Then
                i = 1
                startTime = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
                GoTo sPreviewEnde
            End If
            ' Mode 1 time limit: everything from the current marker to the end is cut off, and the
            ' leftover-marker pass at sPreviewEnde takes over, skipping the doubled-size cleanup.
            If CDbl(xmldoc_preview_mode) = 1 And startTime + 1300 < (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
                RichTextBox1.SelectionStart = matchStart - 1
                RichTextBox1.SelectionLength = Len(RichTextBox1.Text) - matchStart + 1
                RichTextBox1.SelectedText = ""
                docx_dumpsize = 1
                i = 1
                startTime = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
                GoTo sPreviewEnde
            End If

            matchStart = 1
            matchStart = InStr(i + 5, RichTextBox1.Text, "###???")
            RichTextBox1.SelectionLength = 0
            RichTextBox1.SelectionStart = matchStart - 1
            RichTextBox1.SelectionLength = 5
            'try to find new style
            If RichTextBox1.SelectedText = "##???" Then RichTextBox1.SelectionStart = matchStart - 2

            RichTextBox1.SelectionLength = 13

            ' E ends a run: all pending run formatting is dropped so it cannot reach text after
            ' the run end; headingSize is kept.
            If matchStart > 1 And RichTextBox1.SelectedText = "###???E???°°°" Then
                fontBold = 0
                fontItalic = 0
                fontUnderline = 0
                fontStrike = 0
                fontSizeMod = 0
                fontColor = ""
                fontBgColor = ""
                fontName = ""
                i = matchStart
            ElseIf matchStart > 1 And RichTextBox1.SelectedText = "###???D???°°°" Then
                i = matchStart
                matchStart = InStr(matchStart, RichTextBox1.Text, "###???E???°°°")
                RichTextBox1.SelectionStart = RichTextBox1.SelectionStart + 13
                RichTextBox1.SelectionLength = matchStart - RichTextBox1.SelectionStart - 1

                'search for paragraph settings
                If Strings.Right(Strings.Left(RichTextBox1.Text, i - 1), 14) = "[headingnext]1" Then headingSize = 18
                ' The 14 characters just before the marker are compared with each heading tag,
                ' also in a form ending in '#'; level 1 gives 18 pt, level 2 16 pt, levels 3 and 4
                ' 14 pt.
                If Strings.Right(Strings.Left(RichTextBox1.Text, i - 1), 14) = "headingnext]1#" Then headingSize = 18
                If Strings.Right(Strings.Left(RichTextBox1.Text, i - 1), 14) = "[headingnext]2" Then headingSize = 16
                If Strings.Right(Strings.Left(RichTextBox1.Text, i - 1), 14) = "headingnext]2#" Then headingSize = 16
                If Strings.Right(Strings.Left(RichTextBox1.Text, i - 1), 14) = "[headingnext]3" Then headingSize = 14
                If Strings.Right(Strings.Left(RichTextBox1.Text, i - 1), 14) = "headingnext]3#" Then headingSize = 14
                If Strings.Right(Strings.Left(RichTextBox1.Text, i - 1), 14) = "[headingnext]4" Then headingSize = 14
                If Strings.Right(Strings.Left(RichTextBox1.Text, i - 1), 14) = "headingnext]4#" Then headingSize = 14

                ' Precedence for the new font: the name comes from an F marker, else the current
                ' font; the size comes from an X marker, else the heading size, else the current
                ' size.
                If fontName = "" Then
                    fontName = RichTextBox1.SelectionFont.Name
                End If
                fontSize = RichTextBox1.SelectionFont.Size
                If fontSizeMod > 0 Then
                    fontSize = fontSizeMod
                ElseIf headingSize > 0 Then
                    fontSize = headingSize
                End If

                Dim fontY As New Font(fontName, fontSize)
                RichTextBox1.SelectionFont = fontY
                fontSizeMod = 0

                ' Colour is applied only when a C value is pending; a pending background of FFFFFF
                ' is skipped, which covers the ODT default as well. Values get a '#' prefix for
                ' ColorTranslator.FromHtml, so FF0000 becomes red.
                If fontColor = "" Then
                Else
                    RichTextBox1.SelectionColor = ColorTranslator.FromHtml("#" & fontColor)
                End If
                fontColor = ""

                If fontBgColor = "" Then
                Else
                    If fontBgColor = "FFFFFF" Then
                    Else
                        RichTextBox1.SelectionBackColor = ColorTranslator.FromHtml("#" & fontBgColor)
                    End If
                End If
                fontBgColor = ""

                'set new font styles
                RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Regular)
                ' Each of the sixteen combinations of the four flags is handled by exactly one
                ' line; all flags at zero keeps the Regular font set just above.
                If fontBold = 1 And fontItalic = 0 And fontUnderline = 0 And fontStrike = 0 Then RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Regular Or FontStyle.Bold)
                If fontBold = 1 And fontItalic = 1 And fontUnderline = 0 And fontStrike = 0 Then RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Regular Or FontStyle.Bold Or FontStyle.Italic)
                If fontBold = 1 And fontItalic = 1 And fontUnderline = 1 And fontStrike = 0 Then RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Regular Or FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline)
                If fontBold = 1 And fontItalic = 1 And fontUnderline = 1 And fontStrike = 1 Then RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Regular Or FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline Or FontStyle.Strikeout)

                If fontBold = 0 And fontItalic = 0 And fontUnderline = 0 And fontStrike = 1 Then RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Regular Or FontStyle.Strikeout)
                If fontBold = 0 And fontItalic = 0 And fontUnderline = 1 And fontStrike = 1 Then RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Regular Or FontStyle.Underline Or FontStyle.Strikeout)
                If fontBold = 0 And fontItalic = 1 And fontUnderline = 1 And fontStrike = 1 Then RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Regular Or FontStyle.Italic Or FontStyle.Underline Or FontStyle.Strikeout)

                If fontBold = 0 And fontItalic = 1 And fontUnderline = 0 And fontStrike = 0 Then RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Regular Or FontStyle.Italic)
                If fontBold = 0 And fontItalic = 1 And fontUnderline = 1 And fontStrike = 0 Then RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Regular Or FontStyle.Italic Or FontStyle.Underline)
                If fontBold = 0 And fontItalic = 1 And fontUnderline = 0 And fontStrike = 1 Then RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Regular Or FontStyle.Italic Or FontStyle.Strikeout)

                If fontBold = 1 And fontItalic = 1 And fontUnderline = 0 And fontStrike = 1 Then RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Regular Or FontStyle.Bold Or FontStyle.Italic Or FontStyle.Strikeout)

                If fontBold = 1 And fontItalic = 0 And fontUnderline = 1 And fontStrike = 0 Then RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Regular Or FontStyle.Bold Or FontStyle.Underline)
                If fontBold = 1 And fontItalic = 0 And fontUnderline = 1 And fontStrike = 1 Then RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Regular Or FontStyle.Bold Or FontStyle.Underline Or FontStyle.Strikeout)
                If fontBold = 1 And fontItalic = 0 And fontUnderline = 0 And fontStrike = 1 Then RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Regular Or FontStyle.Bold Or FontStyle.Strikeout)
                If fontBold = 0 And fontItalic = 0 And fontUnderline = 1 And fontStrike = 0 Then RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont, FontStyle.Regular Or FontStyle.Underline)

                ' Clearing after use means formatting never reaches the next run unless new
                ' markers set it again.
                fontBold = 0
                fontItalic = 0
                fontUnderline = 0
                fontStrike = 0
                fontSizeMod = 0
                fontColor = ""
                fontBgColor = ""
                fontName = ""
            ElseIf matchStart > 1 And RichTextBox1.SelectedText = "###???B???°°°" Then
                i = matchStart
                fontBold = 1
            ElseIf matchStart > 1 And RichTextBox1.SelectedText = "###???I???°°°" Then
                i = matchStart
                fontItalic = 1
            ElseIf matchStart > 1 And RichTextBox1.SelectedText = "###???S???°°°" Then
                i = matchStart
                fontStrike = 1
            ElseIf matchStart > 1 And RichTextBox1.SelectedText = "###???U???°°°" Then
                i = matchStart
                fontUnderline = 1
            ElseIf matchStart > 1 And Strings.Left(RichTextBox1.SelectedText, 7) = "###???X" Then
                ' The eighth character holds the size plus 256, so ChrW(268) gives 12 pt.
                fontSizeMod = AscW(Strings.Right(Strings.Left(RichTextBox1.SelectedText, 8), 1)) - 256
                i = matchStart
            ElseIf matchStart > 1 And RichTextBox1.SelectedText = "###???C???°°°" Then
                i = matchStart

                'search for paragraph settings
                If Strings.Right(Strings.Left(RichTextBox1.Text, i - 1), 14) = "[headingnext]1" Then headingSize = 18
                If Strings.Right(Strings.Left(RichTextBox1.Text, i - 1), 14) = "headingnext]1#" Then headingSize = 18
                If Strings.Right(Strings.Left(RichTextBox1.Text, i - 1), 14) = "[headingnext]2" Then headingSize = 16
                If Strings.Right(Strings.Left(RichTextBox1.Text, i - 1), 14) = "headingnext]2#" Then headingSize = 16
                If Strings.Right(Strings.Left(RichTextBox1.Text, i - 1), 14) = "[headingnext]3" Then headingSize = 14
                If Strings.Right(Strings.Left(RichTextBox1.Text, i - 1), 14) = "headingnext]3#" Then headingSize = 14
                If Strings.Right(Strings.Left(RichTextBox1.Text, i - 1), 14) = "[headingnext]4" Then headingSize = 14
                If Strings.Right(Strings.Left(RichTextBox1.Text, i - 1), 14) = "headingnext]4#" Then headingSize = 14

                RichTextBox1.SelectionStart = matchStart + 12
                RichTextBox1.SelectionLength = 6
                fontColor = RichTextBox1.SelectedText
                RichTextBox1.SelectionStart = matchStart + 18
                RichTextBox1.SelectionLength = 13
                If RichTextBox1.SelectedText = "###???A???°°°" Then
                    RichTextBox1.SelectionStart = matchStart + 31
                    RichTextBox1.SelectionLength = 6
                    fontBgColor = RichTextBox1.SelectedText
                End If
                RichTextBox1.SelectionStart = matchStart + 12
                ' The length '/' − start + 1 reaches one past the slash, so the closing '>' goes
                ' too. Example: value at offset 112 and '/' at 1-based 120 (offset 119) give
                ' length 9, offsets 112 to 120.
                matchStart = InStr(i + 2, RichTextBox1.Text, "/")
                RichTextBox1.SelectionLength = matchStart - RichTextBox1.SelectionStart + 1
                RichTextBox1.SelectedText = ""
            ElseIf matchStart > 1 And RichTextBox1.SelectedText = "###???A???°°°" Then
                i = matchStart

                'search for paragraph settings
                If Strings.Right(Strings.Left(RichTextBox1.Text, i - 1), 14) = "[headingnext]1" Then headingSize = 18
                If Strings.Right(Strings.Left(RichTextBox1.Text, i - 1), 14) = "headingnext]1#" Then headingSize = 18
                If Strings.Right(Strings.Left(RichTextBox1.Text, i - 1), 14) = "[headingnext]2" Then headingSize = 16
                If Strings.Right(Strings.Left(RichTextBox1.Text, i - 1), 14) = "headingnext]2#" Then headingSize = 16
                If Strings.Right(Strings.Left(RichTextBox1.Text, i - 1), 14) = "[headingnext]3" Then headingSize = 14
                If Strings.Right(Strings.Left(RichTextBox1.Text, i - 1), 14) = "headingnext]3#" Then headingSize = 14
                If Strings.Right(Strings.Left(RichTextBox1.Text, i - 1), 14) = "[headingnext]4" Then headingSize = 14
                If Strings.Right(Strings.Left(RichTextBox1.Text, i - 1), 14) = "headingnext]4#" Then headingSize = 14

                RichTextBox1.SelectionStart = matchStart + 12
                RichTextBox1.SelectionLength = 7
                Dim RichTextBox1_SelectedText = RichTextBox1.SelectedText
                RichTextBox1.SelectionLength = 6
                fontBgColor = RichTextBox1.SelectedText
                If LCase(Strings.Left(RichTextBox1_SelectedText, 6)) = "yellow" Then fontBgColor = "FFFF00"
                If LCase(Strings.Left(RichTextBox1_SelectedText, 5)) = "green" Then fontBgColor = "00FF00"
                If LCase(Strings.Left(RichTextBox1_SelectedText, 4)) = "cyan" Then fontBgColor = "00FFFF"
                If LCase(RichTextBox1_SelectedText) = "magenta" Then fontBgColor = "FF00FF"
                If LCase(Strings.Left(RichTextBox1_SelectedText, 4)) = "blue" Then fontBgColor = "0000FF"
                If LCase(Strings.Left(RichTextBox1_SelectedText, 3)) = "red" Then fontBgColor = "FF0000"
                If LCase(RichTextBox1_SelectedText) = "darkblu" Then fontBgColor = "00008B"
                If LCase(RichTextBox1_SelectedText) = "darkcya" Then fontBgColor = "008B8B"
                If LCase(RichTextBox1_SelectedText) = "darkgre" Then fontBgColor = "008000"
                If LCase(RichTextBox1_SelectedText) = "darkmag" Then fontBgColor = "800080"
                If LCase(RichTextBox1_SelectedText) = "darkred" Then fontBgColor = "800000"
                If LCase(RichTextBox1_SelectedText) = "darkyel" Then fontBgColor = "808000"
                If LCase(RichTextBox1_SelectedText) = "darkgra" Then fontBgColor = "808080"
                If LCase(RichTextBox1_SelectedText) = "lightgr" Then fontBgColor = "C0C0C0"
                If LCase(Strings.Left(RichTextBox1_SelectedText, 5)) = "black" Then fontBgColor = "000000"

                matchStart = InStr(i + 2, RichTextBox1.Text, "/")
                RichTextBox1.SelectionLength = matchStart - RichTextBox1.SelectionStart + 1
                RichTextBox1.SelectedText = ""
            ElseIf matchStart > 1 And RichTextBox1.SelectedText = "###???F???°°°" Then
                i = matchStart
                RichTextBox1.SelectionStart = matchStart + 12
                RichTextBox1.SelectionLength = 6
                fontColor = RichTextBox1.SelectedText

                matchStart = InStr(i + 2, RichTextBox1.Text, """")
                RichTextBox1.SelectionLength = matchStart - RichTextBox1.SelectionStart - 1
                fontName = RichTextBox1.SelectedText

                matchStart = InStr(i + 2, RichTextBox1.Text, "/")
                RichTextBox1.SelectionLength = matchStart - RichTextBox1.SelectionStart + 1
                RichTextBox1.SelectedText = ""
            ElseIf matchStart > 1 And RichTextBox1.SelectedText = "###???P???°°°" Then
                i = matchStart
                RichTextBox1.SelectionStart = matchStart - 1
                RichTextBox1.SelectionLength = 0
                'add image paste query
                Do
                    If isODT = 1 Then
                        If odtPicMode = 1 Then
                            ' Hrefs come from the document, so a path is used only when
                            ' IsInsideFolder reports that it resolves to a location under the
                            ' Preview folder.
                            If IsInsideFolder(userCacheFolder & "Preview", userCacheFolder & "Preview\" & odtStImg(foundOdtStImg - 1)) AndAlso File.Exists(userCacheFolder & "Preview\" & odtStImg(foundOdtStImg - 1)) Then
                                insertPicture(userCacheFolder & "Preview\" & odtStImg(foundOdtStImg - 1))
                                foundOdtStyle = 1
                            End If
                        Else
                            ' ODT numbered lookup: media\image followed by the number, with each
                            ' listed extension tried in turn.
                            If File.Exists(userCacheFolder & "Preview\media\image" & foundOdtStImg.ToString & ".bmp") Then
                                insertPicture(userCacheFolder & "Preview\media\image" & foundOdtStImg.ToString & ".bmp")
                                foundOdtStyle = 1
                            End If
                            If File.Exists(userCacheFolder & "Preview\media\image" & foundOdtStImg.ToString & ".dib") Then
                                insertPicture(userCacheFolder & "Preview\media\image" & foundOdtStImg.ToString & ".dib")
                                foundOdtStyle = 1
                            End If
                            If File.Exists(userCacheFolder & "Preview\media\image" & foundOdtStImg.ToString & ".jpg") Then
                                insertPicture(userCacheFolder & "Preview\media\image" & foundOdtStImg.ToString & ".jpg")
                                foundOdtStyle = 1
                            End If
                            If File.Exists(userCacheFolder & "Preview\media\image" & foundOdtStImg.ToString & ".jpe") Then
                                insertPicture(userCacheFolder & "Preview\media\image" & foundOdtStImg.ToString & ".jpe")
                                foundOdtStyle = 1
                            End If
                            If File.Exists(userCacheFolder & "Preview\media\image" & foundOdtStImg.ToString & ".jpeg") Then
                                insertPicture(userCacheFolder & "Preview\media\image" & foundOdtStImg.ToString & ".jpeg")
                                foundOdtStyle = 1
                            End If
                            If File.Exists(userCacheFolder & "Preview\media\image" & foundOdtStImg.ToString & ".png") Then
                                insertPicture(userCacheFolder & "Preview\media\image" & foundOdtStImg.ToString & ".png")
                                foundOdtStyle = 1
                            End If
                            If File.Exists(userCacheFolder & "Preview\media\image" & foundOdtStImg.ToString & ".tif") Then
                                insertPicture(userCacheFolder & "Preview\media\image" & foundOdtStImg.ToString & ".tif")
                                foundOdtStyle = 1
                            End If
                            If File.Exists(userCacheFolder & "Preview\media\image" & foundOdtStImg.ToString & ".tiff") Then
                                insertPicture(userCacheFolder & "Preview\media\image" & foundOdtStImg.ToString & ".tiff")
                                foundOdtStyle = 1
                            End If
                            If File.Exists(userCacheFolder & "Preview\media\image" & foundOdtStImg.ToString & ".wmf") Then
                                insertPicture(userCacheFolder & "Preview\media\image" & foundOdtStImg.ToString & ".wmf")
                                foundOdtStyle = 1
                            End If
                            ' An embedded object with a matching number under ObjectReplacements
                            ' gets a grey placeholder from insertPicture("empty").
                            If File.Exists(userCacheFolder & "Preview\ObjectReplacements\OleObj" & foundOdtStImg.ToString) Then
                                insertPicture("empty")
                                foundOdtStyle = 1
                            End If
                        End If
                    Else
                        ' DOCX lookup: word\media\image followed by the number, with each listed
                        ' extension tried in turn.
                        If File.Exists(userCacheFolder & "Preview\word\media\image" & foundOdtStImg.ToString & ".bmp") Then
                            insertPicture(userCacheFolder & "Preview\word\media\image" & foundOdtStImg.ToString & ".bmp")
                            foundOdtStyle = 1
                        End If
                        If File.Exists(userCacheFolder & "Preview\word\media\image" & foundOdtStImg.ToString & ".dib") Then
                            insertPicture(userCacheFolder & "Preview\word\media\image" & foundOdtStImg.ToString & ".dib")
                            foundOdtStyle = 1
                        End If
                        If File.Exists(userCacheFolder & "Preview\word\media\image" & foundOdtStImg.ToString & ".jpg") Then
                            insertPicture(userCacheFolder & "Preview\word\media\image" & foundOdtStImg.ToString & ".jpg")
                            foundOdtStyle = 1
                        End If
                        If File.Exists(userCacheFolder & "Preview\word\media\image" & foundOdtStImg.ToString & ".jpe") Then
                            insertPicture(userCacheFolder & "Preview\word\media\image" & foundOdtStImg.ToString & ".jpe")
                            foundOdtStyle = 1
                        End If
                        If File.Exists(userCacheFolder & "Preview\word\media\image" & foundOdtStImg.ToString & ".jpeg") Then
                            insertPicture(userCacheFolder & "Preview\word\media\image" & foundOdtStImg.ToString & ".jpeg")
                            foundOdtStyle = 1
                        End If
                        If File.Exists(userCacheFolder & "Preview\word\media\image" & foundOdtStImg.ToString & ".png") Then
                            insertPicture(userCacheFolder & "Preview\word\media\image" & foundOdtStImg.ToString & ".png")
                            foundOdtStyle = 1
                        End If
                        If File.Exists(userCacheFolder & "Preview\word\media\image" & foundOdtStImg.ToString & ".tif") Then
                            insertPicture(userCacheFolder & "Preview\word\media\image" & foundOdtStImg.ToString & ".tif")
                            foundOdtStyle = 1
                        End If
                        If File.Exists(userCacheFolder & "Preview\word\media\image" & foundOdtStImg.ToString & ".tiff") Then
                            insertPicture(userCacheFolder & "Preview\word\media\image" & foundOdtStImg.ToString & ".tiff")
                            foundOdtStyle = 1
                        End If
                        If File.Exists(userCacheFolder & "Preview\word\media\image" & foundOdtStImg.ToString & ".wmf") Then
                            insertPicture(userCacheFolder & "Preview\word\media\image" & foundOdtStImg.ToString & ".wmf")
                            foundOdtStyle = 1
                        End If
                    End If
                    ' A single retry: while the number is still 0 and nothing has been found, it
                    ' moves to 1 and the search repeats; any other state leaves the loop.
                    If foundOdtStImg = 0 And foundOdtStyle = 0 Then
                        foundOdtStImg = foundOdtStImg + 1
                    Else
                        Exit Do
                    End If
                Loop

                ' Scales wordPics.Image to the width limit with the aspect ratio kept: 1940 × 1000
                ' with the default 970 becomes 970 × 500.
                If wordPics.Image.Width > imageLimiterWidth Then
                    wordPics.Image = New Bitmap(wordPics.Image, imageLimiterWidth, imageLimiterWidth / (wordPics.Image.Width / wordPics.Image.Height))
                ElseIf foundOdtStyle = 2 Then
                    wordPics.Image = New Bitmap(wordPics.Image)
                End If

                ' Advances to the next picture number whether or not a file was found, keeping
                ' numbering in step with the P markers.
                foundOdtStImg = foundOdtStImg + 1

            ElseIf matchStart > 1 And RichTextBox1.SelectedText = "###???N???°°°" Then
                i = matchStart
                RichTextBox1.SelectionStart = matchStart - 1
                RichTextBox1.SelectionLength = 0
                RichTextBox1.SelectionAlignment = HorizontalAlignment.Center

                Dim noBreakEndsHere
                noBreakEndsHere = 0
                ' noBreakEndsHere is the next L marker, the paragraph end; without one only the
                ' paragraph at the marker is aligned.
                noBreakEndsHere = InStr(i, RichTextBox1.Text, "###???L???°°°")

                If noBreakEndsHere > 0 Then
                    headingSize = 0
                    For i2 = i + 1 To noBreakEndsHere - 2 Step 3
                        Dim noBreakEndsNext
                        noBreakEndsNext = 0
                        ' When an E marker lies before the paragraph end, the caret jumps to just
                        ' before it and the step of three continues from there.
                        noBreakEndsNext = InStr(i2 + 1, RichTextBox1.Text, "###???E???°°°")
                        If noBreakEndsNext > 0 And noBreakEndsNext < noBreakEndsHere - 1 Then
                            i2 = noBreakEndsNext - 2
                        Else
                        End If
                        RichTextBox1.SelectionStart = i2
                        RichTextBox1.SelectionAlignment = HorizontalAlignment.Center
                    Next
                End If
            ElseIf matchStart > 1 And RichTextBox1.SelectedText = "###???R???°°°" Then
                i = matchStart
                RichTextBox1.SelectionStart = matchStart - 1
                RichTextBox1.SelectionLength = 0
                RichTextBox1.SelectionAlignment = HorizontalAlignment.Right

                Dim noBreakEndsHere
                noBreakEndsHere = 0
                noBreakEndsHere = InStr(i, RichTextBox1.Text, "###???L???°°°")

                If noBreakEndsHere > 0 Then
                    headingSize = 0
                    For i2 = i + 1 To noBreakEndsHere - 2 Step 3
                        Dim noBreakEndsNext
                        noBreakEndsNext = 0
                        noBreakEndsNext = InStr(i2 + 1, RichTextBox1.Text, "###???E???°°°")
                        If noBreakEndsNext > 0 And noBreakEndsNext < noBreakEndsHere - 1 Then
                            i2 = noBreakEndsNext - 2
                        Else
                        End If
                        RichTextBox1.SelectionStart = i2
                        RichTextBox1.SelectionAlignment = HorizontalAlignment.Right
                    Next
                End If
            ElseIf matchStart > 1 And RichTextBox1.SelectedText = "###???L???°°°" Then
                headingSize = 0
                i = matchStart
            Else
                Exit Do
            End If
        Loop

        ' Deletes every occurrence of the 14-character sequence ###???X###???X. Setting i = match
        ' − 5 makes the next search start where the removed text began; in mode 1 the text past
        ' the last match is cut after 800 ms.
        i = 1

        startTime = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
        Do
            If CDbl(xmldoc_preview_mode) = 1 And startTime + 800 < (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
                RichTextBox1.SelectionStart = matchStart
                RichTextBox1.SelectionLength = Len(RichTextBox1.Text) - matchStart
                RichTextBox1.SelectedText = ""
                Exit Do
            End If
            matchStart = 1
            matchStart = InStr(i + 5, RichTextBox1.Text, "###???X###???X")
            If matchStart > Len(RichTextBox1.Text) Then Exit Do

            If matchStart > 1 Then
                i = matchStart - 5
                RichTextBox1.SelectionStart = matchStart - 1
                RichTextBox1.SelectionLength = 14
                RichTextBox1.SelectedText = ""
            Else
                Exit Do
            End If
        Loop
        i = 1
        startTime = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
' Removes every remaining 13-character marker. After a deletion the text shifts left, so i = m − 5
' makes the next search begin at m, the first character that followed the removed marker. The
' timer restarts after each deletion, so in mode 1 the 1300 ms limit applies to the gap between
' two deletions.
sPreviewEnde:
        Do
            matchStart = 1
            matchStart = InStr(i + 5, RichTextBox1.Text, "###???")
            If matchStart > Len(RichTextBox1.Text) Then Exit Do
            If CDbl(xmldoc_preview_mode) = 1 And startTime + 1300 < (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
                RichTextBox1.SelectionStart = matchStart
                RichTextBox1.SelectionLength = Len(RichTextBox1.Text) - matchStart
                RichTextBox1.SelectedText = ""
                Exit Do
            End If

            If matchStart > 1 Then
                i = matchStart - 5
                RichTextBox1.SelectionStart = matchStart - 1
                RichTextBox1.SelectionLength = 13
                RichTextBox1.SelectedText = ""
                startTime = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
            Else
                Exit Do
            End If
        Loop

        ' Removes the ten guard spaces added when the XML was read, then moves the caret to the
        ' end for the optional closing note.
        RichTextBox1.SelectionStart = 0
        RichTextBox1.SelectionLength = 10
        RichTextBox1.SelectedText = ""
        RichTextBox1.SelectionLength = 0
        RichTextBox1.SelectionStart = Len(RichTextBox1.Text)
        ' The note appears only in mode 1 and only when a limit was hit; it is English when the
        ' Boot Language setting is EN and German otherwise.
        If CDbl(xmldoc_preview_mode) = 1 And docx_dumpsize = 1 Then
            If GetSetting("Operation Center x64 Platform", "Boot", "Language") = "EN" Then
                RichTextBox1.SelectedText = vbCrLf & "[Preview ends here]"
            Else
                RichTextBox1.SelectedText = vbCrLf & "[Vorschau endet hier]"
            End If
        End If

        ' A leading line feed left by the first paragraph is dropped.
        If Strings.Left(RichTextBox1.Text, 1) = vbLf Then
            RichTextBox1.SelectionStart = 0
            RichTextBox1.SelectionLength = 1
            RichTextBox1.SelectedText = ""
        End If
        ' Deletes leftovers of the form ??X, a number, then ??°°° for numbers 1 to 220; the
        ' selection length is the digit count plus 8 (three characters before, five after). Each
        ' number is removed until absent, then the next is tried.
        Dim sizeIdx = 1
        Do
            matchStart = 0
            matchStart = InStr(RichTextBox1.Text, "??X" & sizeIdx.ToString & "??°°°")
            If matchStart > 0 Then
                RichTextBox1.SelectionStart = matchStart - 1
                RichTextBox1.SelectionLength = Len(sizeIdx.ToString) + 8
                RichTextBox1.SelectedText = ""
            Else
                sizeIdx = sizeIdx + 1
                If sizeIdx > 220 Then Exit Do
            End If
        Loop

        ' Fragments of markers and heading tags, removed one entry at a time: each entry is
        ' deleted until it no longer occurs, then the next is used. Full markers come first and
        ' shorter tails after them, ending with °°°, because removing a short tail first would
        ' break the longer fragments that contain it.
        Dim ITb(69) As String

        ITb(0) = "###???P???°°°"
        ITb(1) = "###???B???°°°"
        ITb(2) = "###???I???°°°"
        ITb(3) = "###???P???°°°"
        ITb(4) = "###???U???°°°"
        ITb(5) = "###???S???°°°"
        ITb(6) = "###???D???°°°"
        ITb(7) = "###???E???°°°"
        ITb(8) = "###???C???°°°"
        ITb(9) = "###???A???°°°"
        ITb(10) = "###???F???°°°"

        ITb(11) = "???P???°°°"
        ITb(12) = "???B???°°°"
        ITb(13) = "???I???°°°"
        ITb(14) = "???P???°°°"
        ITb(15) = "???U???°°°"
        ITb(16) = "???S???°°°"
        ITb(17) = "???D???°°°"
        ITb(18) = "???E???°°°"
        ITb(19) = "???C???°°°"
        ITb(20) = "???A???°°°"
        ITb(21) = "???F???°°°"

        ITb(22) = "??P???°°°"
        ITb(23) = "??B???°°°"
        ITb(24) = "??I???°°°"
        ITb(25) = "??P???°°°"
        ITb(26) = "??U???°°°"
        ITb(27) = "??S???°°°"
        ITb(28) = "??D???°°°"
        ITb(29) = "??E???°°°"
        ITb(30) = "??C???°°°"
        ITb(31) = "??A???°°°"
        ITb(32) = "??F???°°°"

        ITb(33) = "?P???°°°"
        ITb(34) = "?B???°°°"
        ITb(35) = "?I???°°°"
        ITb(36) = "?P???°°°"
        ITb(37) = "?U???°°°"
        ITb(38) = "?S???°°°"
        ITb(39) = "?D???°°°"
        ITb(40) = "?E???°°°"
        ITb(41) = "?C???°°°"
        ITb(42) = "?A???°°°"
        ITb(43) = "?F???°°°"

        ITb(44) = "P???°°°"
        ITb(45) = "B???°°°"
        ITb(46) = "I???°°°"
        ITb(47) = "P???°°°"
        ITb(48) = "U???°°°"
        ITb(49) = "S???°°°"
        ITb(50) = "D???°°°"
        ITb(51) = "E???°°°"
        ITb(52) = "C???°°°"
        ITb(53) = "A???°°°"
        ITb(54) = "F???°°°"

        ITb(55) = "L???°°°"
        ITb(56) = "R???°°°"
        ITb(57) = "N???°°°"
        ITb(58) = "???°°°"
        ITb(59) = "??°°°"
        ITb(60) = "?°°°"
        ITb(61) = "°°°"

        ITb(62) = "[headingnext]1"
        ITb(63) = "[headingnext]1#"
        ITb(64) = "[headingnext]2"
        ITb(65) = "[headingnext]2#"
        ITb(66) = "[headingnext]3"
        ITb(67) = "[headingnext]3#"
        ITb(68) = "[headingnext]4"
        ITb(69) = "[headingnext]4#"

        Dim tagIdx = 0
        Do
            matchStart = 0
            ' InStr without a compare argument follows Option Compare Binary, so fragments match
            ' only with exact case.
            matchStart = InStr(RichTextBox1.Text, ITb(tagIdx))
            If matchStart > 0 Then
                RichTextBox1.SelectionStart = matchStart - 1
                RichTextBox1.SelectionLength = Len(ITb(tagIdx))
                RichTextBox1.SelectedText = ""
            Else
                tagIdx = tagIdx + 1
                If tagIdx > 69 Then Exit Do
            End If
        Loop

        ' [odt_space] right after a line feed is deleted with the line feed kept, since the
        ' selection starts at m, the character after it; all others become one space.
        If isODT = 1 Then
            Do
                matchStart = 0
                matchStart = InStr(RichTextBox1.Text, vbLf & "[odt_space]")
                If matchStart > 0 Then
                    RichTextBox1.SelectionStart = matchStart
                    RichTextBox1.SelectionLength = 11
                    RichTextBox1.SelectedText = ""
                Else
                    Exit Do
                End If
            Loop

            Do
                matchStart = 0
                matchStart = InStr(RichTextBox1.Text, "[odt_space]")
                If matchStart > 0 Then
                    RichTextBox1.SelectionStart = matchStart - 1
                    RichTextBox1.SelectionLength = 11
                    RichTextBox1.SelectedText = " "
                Else
                    Exit Do
                End If
            Loop
        End If
        ' If the text does not begin with the first three characters found outside tags in the
        ' XML, one extra leading character is assumed and deleted; when there were no such
        ' characters, a leading C is deleted instead.
        If Len(xelement2) > 0 Then
            'remove center mark
            RichTextBox1.SelectionStart = 0
            RichTextBox1.SelectionLength = Len(xelement2)
            If RichTextBox1.SelectedText = xelement2 Then
            Else
                RichTextBox1.SelectionStart = 0
                RichTextBox1.SelectionLength = 1
                RichTextBox1.SelectedText = ""
            End If
        ElseIf Strings.Left(RichTextBox1.Text, 1) = "C" Then
            'remove center mark
            RichTextBox1.SelectionStart = 0
            RichTextBox1.SelectionLength = 1
            RichTextBox1.SelectedText = ""
        End If
        If Strings.Left(RichTextBox1.Text, 7) = "center#" Then
            'remove center mark
            RichTextBox1.SelectionStart = 0
            RichTextBox1.SelectionLength = 7
            RichTextBox1.SelectedText = ""
        End If
        If Strings.Left(RichTextBox1.Text, 6) = "right#" Then
            'remove right mark
            RichTextBox1.SelectionStart = 0
            RichTextBox1.SelectionLength = 6
            RichTextBox1.SelectedText = ""
        End If

        'Save for Word
        RichTextBox1.SaveFile(userCacheFolder & "~preview.tmp", RichTextBoxStreamType.RichText)
' Cleanup target for normal completion and for the early exit when no main XML part exists: the
' unzipped files and the Preview folder are deleted, the clipboard is reset, and the registry
' values that started the run are removed before End terminates the process.
sPreviewEnde_2:
        xfile = Dir(userCacheFolder & "Preview\", FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory)
        Do While xfile <> ""
            If My.Computer.FileSystem.DirectoryExists(userCacheFolder & "Preview\" & xfile) Then My.Computer.FileSystem.DeleteDirectory(userCacheFolder & "Preview\" & xfile, FileIO.DeleteDirectoryOption.DeleteAllContents)
            If My.Computer.FileSystem.FileExists(userCacheFolder & "Preview\" & xfile) Then
                SetAttr(userCacheFolder & "Preview\" & xfile, FileAttribute.Normal)
                My.Computer.FileSystem.DeleteFile(userCacheFolder & "Preview\" & xfile)
            End If
            xfile = Dir()
        Loop
        ' ThrowIfDirectoryNonEmpty removes the folder only when the loop above has emptied it.
        My.Computer.FileSystem.DeleteDirectory(userCacheFolder & "Preview\", FileIO.DeleteDirectoryOption.ThrowIfDirectoryNonEmpty)

        ' Only an image saved at start is restored; other clipboard content is cleared.
        Clipboard.Clear()
        If xclipboard = 1 Then Clipboard.SetImage(oldClipboard.Image)
        ' Removing these values means the next run needs freshly written ones.
        DeleteSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview")
        DeleteSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview_mode")
        End
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Returns True when candidate, after both paths are made absolute with '.' and '..' resolved,
    ''' lies under baseFolder. The base gets a trailing separator first so that a sibling such as
    ''' Preview2 does not count as inside Preview; case is ignored. Any path error, such as illegal
    ''' characters, yields False.
    ''' </summary>
    Private Function IsInsideFolder(ByVal baseFolder As String, ByVal candidate As String) As Boolean
        Try
            Dim basePath As String = Path.GetFullPath(baseFolder)
            If Not basePath.EndsWith(Path.DirectorySeparatorChar.ToString()) Then basePath = basePath & Path.DirectorySeparatorChar
            Dim fullPath As String = Path.GetFullPath(candidate)
            Return fullPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase)
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Inserts the picture file dn, or a grey placeholder when dn is "empty", at the current caret
    ''' of RichTextBox1. It learns the RTF size values of one pixel by pasting a 1 × 1 bitmap into
    ''' Form2.insertImageField, loads and orients the image, pastes it the same way, and rewrites
    ''' the picture header from those per-pixel values. The clipboard is overwritten on each call.
    ''' </summary>
    Sub insertPicture(ByVal dn As String)
        On Error Resume Next
        ' The 1 × 1 bitmap is pasted only to learn what RTF size values one pixel gets on this
        ' system.
        Dim xBmp As New Bitmap(1, 1)
        Clipboard.SetImage(xBmp)
        Form2.insertImageField.Clear()
        Form2.insertImageField.Paste()

        Dim xsize() As String

        Dim xcrtf As String
        Dim xpicw As Integer
        Dim xsecpicw As Integer
        Dim sizeFactor As Double
        Dim rect22 As Double

        ' The placeholder path skips header parsing and file loading and builds its bitmap at
        ' skipbmp.
        If dn = "empty" Then GoTo skipbmp

        xpicw = 0
        ' Parses the header from \picw to the next space. Example:
        ' \picw26\pich26\picwgoal15\pichgoal15 loses picw, pich, goal and spaces, becomes
        ' \26\26\15\15 plus a trailing backslash, and splits into "", 26, 26, 15, 15, "", so
        ' xsize(1) is the width of one pixel and xsize(3) its goal width.
        xpicw = InStr(Form2.insertImageField.Rtf, "\picw", vbBinaryCompare)
        If xpicw > 0 Then
            xsecpicw = 0
            xsecpicw = InStr(xpicw, Form2.insertImageField.Rtf, " ", vbBinaryCompare)
            If xsecpicw > 0 Then
                Dim xtestbig As String
                xtestbig = Strings.Right(Strings.Left(Form2.insertImageField.Rtf, xsecpicw), xsecpicw - xpicw + 1)
                xtestbig = Replace(xtestbig, "picw", "")
                xtestbig = Replace(xtestbig, "pich", "")
                xtestbig = Replace(xtestbig, "goal", "")
                xtestbig = Replace(xtestbig, " ", "")
                ' The trailing backslash gives Split a final empty element; the numbers sit at
                ' indexes 1 to 4.
                xtestbig = xtestbig & "\"
                xsize = xtestbig.Split("\")
            End If
        End If

        Dim bExif As Integer = 0
        ' GDI+ needs the source stream open while the image is used, so it is closed only at the
        ' end of the method.
        Dim fs As FileStream = New FileStream(dn, FileMode.Open, FileAccess.Read)
        bitmap0 = System.Drawing.Image.FromStream(fs, False, False)
        ' For JPEG, PNG and TIFF names the EXIF orientation tag 0x112 is read; its first byte,
        ' taken as a character and passed to Asc, gives the orientation code used below.
        If LCase(Strings.Right(dn, 4)) = ".jpe" Or LCase(Strings.Right(dn, 4)) = ".jpg" Or LCase(Strings.Right(dn, 5)) = ".jpeg" Or LCase(Strings.Right(dn, 4)) = ".png" Or LCase(Strings.Right(dn, 4)) = ".tif" Or LCase(Strings.Right(dn, 5)) = ".tiff" Then
            Dim ENC As System.Text.Encoding = System.Text.Encoding.[Default]
            For Each prop As PropertyItem In bitmap0.PropertyItems
                If prop.Id.ToString("X") = "112" Then bExif = Asc(ENC.GetString(prop.Value, 0, prop.Len - 1))
            Next
        End If
        ' Orientation 3: the three points are the targets of the upper-left, upper-right and
        ' lower-left corners, so (W,H), (0,H), (W,0) turn the image 180 degrees.
        If bExif = 3 Then
            Dim rotPoints() As Point = {New Point(bitmap0.Width, bitmap0.Height), New Point(0, bitmap0.Height), New Point(bitmap0.Width, 0)}
            Dim rotBmp As New Bitmap(bitmap0.Width, bitmap0.Height)
            Using g As Graphics = Graphics.FromImage(rotBmp)
                g.DrawImage(bitmap0, rotPoints)
            End Using
            bitmap0 = rotBmp
        End If
        ' Orientation 6: an H × W canvas with the corners sent to (H,0), (H,W), (0,0) turns the
        ' image 90 degrees clockwise.
        If bExif = 6 Then
            Dim rotPoints() As Point = {New Point(bitmap0.Height, 0), New Point(bitmap0.Height, bitmap0.Width), New Point(0, 0)}
            Dim rotBmp As New Bitmap(bitmap0.Height, bitmap0.Width)
            Using g As Graphics = Graphics.FromImage(rotBmp)
                g.DrawImage(bitmap0, rotPoints)
            End Using
            bitmap0 = rotBmp
        End If
        ' Codes 8 and 9: corners sent to (0,W), (0,0), (H,W) turn the image 90 degrees
        ' counterclockwise.
        If bExif = 8 Or bExif = 9 Then
            Dim rotPoints() As Point = {New Point(0, bitmap0.Width), New Point(0, 0), New Point(bitmap0.Height, bitmap0.Width)}
            Dim rotBmp As New Bitmap(bitmap0.Height, bitmap0.Width)
            Using g As Graphics = Graphics.FromImage(rotBmp)
                g.DrawImage(bitmap0, rotPoints)
            End Using
            bitmap0 = rotBmp
        End If
        'resize
        sizeFactor = bitmap0.Width / bitmap0.Height
        ' rect22 is the pixel width scaled by 100 over Form2.dpiMeasure.Width and capped at the
        ' limit scaled the same way; it later multiplies the per-pixel RTF sizes. Example: with a
        ' dpiMeasure width of 96, a 480-pixel image gives rect22 = 500, and with the 970 limit any
        ' image wider than about 1010 pixels gets about 1010.4.
        rect22 = bitmap0.Width / (Form2.dpiMeasure.Width / 100)
        If bitmap0.Width > imageLimiterWidth / (Form2.dpiMeasure.Width / 100) Then rect22 = imageLimiterWidth / (Form2.dpiMeasure.Width / 100)
        ' Bitmaps over 2400 pixels wide or high are scaled down with the aspect ratio kept, so
        ' 4800 × 3200 (ratio 1.5) becomes 2400 × 1600. rect22 is already set, so this reduces
        ' pixel data, not the displayed size.
        If bitmap0.Width > 2400 Then
            bitmap0 = New Bitmap(bitmap0, 2400, 2400 / sizeFactor)
        End If
        If bitmap0.Height > 2400 Then
            bitmap0 = New Bitmap(bitmap0, 2400 * sizeFactor, 2400)
        End If

skipbmp:

        ' The placeholder is a 240 × 120 light grey bitmap.
        If dn = "empty" Then
            bitmap0 = New Bitmap(240, 120)
            Using g = Graphics.FromImage(bitmap0)
                g.Clear(Color.FromArgb(224, 224, 224))
            End Using
        End If

        ' Pasting the final bitmap through the clipboard yields its RTF, whose header is then
        ' replaced.
        Clipboard.SetImage(bitmap0)
        Form2.insertImageField.Clear()
        Form2.insertImageField.Paste()
        xcrtf = Form2.insertImageField.Rtf
        Form2.insertImageField.Clear()
        xpicw = 0
        ' The same header search as before, now on the RTF of the real picture.
        xpicw = InStr(xcrtf, "\picw", vbBinaryCompare)
        If xpicw > 0 Then
            xsecpicw = 0
            xsecpicw = InStr(xpicw, xcrtf, " ", vbBinaryCompare)
            If xsecpicw > 0 Then
                ' Widths are rect22 times the per-pixel values and heights are widths divided by
                ' the aspect ratio. Example: rect22 = 500, per-pixel 26 and 15, ratio 1.5 give
                ' \picw13000\pich8666\picwgoal7500\pichgoal5000. The placeholder uses width 8000
                ' and ratio 3, so its height becomes 2666.
                Dim x11 = Fix(rect22 * CInt(xsize(1)))
                Dim x12 = Fix(rect22 * CInt(xsize(3)))
                If dn = "empty" Then
                    x11 = 8000
                    sizeFactor = 3
                End If
                Dim xtestbig As String
                xtestbig = Strings.Right(Strings.Left(xcrtf, xsecpicw), xsecpicw - xpicw + 1)
                Dim xtestsmall As String
                xtestsmall = "\picw" & x11.ToString & "\pich" & Fix(x11 / sizeFactor).ToString & "\picwgoal" _
                & x12.ToString & "\pichgoal" & Fix(x12 / sizeFactor).ToString & " "
                ' The header text up to and including its trailing space is swapped; the picture
                ' data after it is kept.
                xcrtf = Replace(xcrtf, xtestbig, xtestsmall)
            End If
        End If

        ' Setting SelectedRtf inserts the picture at the caret, which the P handler placed before
        ' its marker.
        RichTextBox1.SelectedRtf = xcrtf
        ' Closes the stream opened for the image; for the placeholder no stream was opened.
        If fs IsNot Nothing Then fs.Close()
    End Sub
End Class
