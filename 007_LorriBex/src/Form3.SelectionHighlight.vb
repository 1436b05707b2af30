Imports MetadataExtractor.Formats.Exif
Imports MetadataExtractor
Imports System.Data.SqlClient
Imports System.Data.Common
Imports System.Data.OleDb
Imports System.Math
Imports System.Security.Cryptography
Imports SharpCompress
Imports SharpCompress.Common
Imports SharpCompress.Writers
Imports System.IO
Imports System.Drawing.Imaging
Imports Microsoft.VisualBasic.CallType
Imports WIA
Imports System.Security.AccessControl
Imports System.Management
Imports ElZaurs.Barcode
Imports ZXing
Imports ZXing.Aztec
Imports ZXing.Datamatrix
Imports ZXing.Datamatrix.Encoder
Imports ZXing.Common
Imports ZXing.QrCode
Imports ZXing.OneD
Imports ZXing.PDF417
Imports ZXing.Rendering
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports MetadataExtractor.Formats.FileSystem
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Form3
    Inherits Form

    ''' <summary>
    ''' Repaints the highlight state of the thumbnail panels P0 to P199 for the current page. On the
    ''' first pass it also rewrites the status line in Label1. A panel gets the theme colour when
    ''' its file is in Form4.Sammelkorb or when its grid position equals ausgewaehlt, and every
    ''' other visited panel is set to Transparent. Panels the loop does not reach keep the colour
    ''' they had before the call.
    ''' </summary>
    Public Sub SelectImages()
        ' Any statement that throws is skipped and execution carries on at the next statement, so
        ' nothing here reports a failure to the caller. For example, a file whose FileInfo.Length
        ' cannot be read adds nothing to the size total but is still counted in the number of
        ' photos.
        On Error Resume Next
        ' Fallback colour for a stored design name that matches none of the five names checked
        ' below. When no setting exists, GetSetting returns "Dunkelgrau", so the default path ends
        ' at (90, 90, 98) and never uses this colour.
        Dim psel As Color = Color.FromArgb(204, 204, 204)


        ' GetSetting reads the value under the per-user VB and VBA Program Settings registry key
        ' and returns its last argument when the key is missing. The three light themes share one
        ' colour. Because Or does not short-circuit, all three reads run every time. Names are
        ' matched as whole strings, so a stored value that differs in spelling or spacing falls
        ' through to the fallback colour.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Hellgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Pastellfarben" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Sandstein" Then
            ' Chosen when the stored design is Hellgrau, Pastellfarben or Sandstein, with 196 on
            ' each channel, a neutral grey a little darker than the 204 fallback. For a stored
            ' "Pastellfarben" the second read matches and psel becomes (196, 196, 196). The
            ' Dunkelgrau and Schwarz checks below then both fail, so this value reaches the
            ' panels.
            psel = Color.FromArgb(196, 196, 196)
        End If

        ' Also reached when no design has ever been stored, since "Dunkelgrau" is the default
        ' passed to GetSetting.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Then
            ' A grey with the blue channel raised to 98 against 90 for red and green, so the
            ' default highlight has a slight blue cast.
            psel = Color.FromArgb(90, 90, 98)
        End If

        ' The five names are distinct, so at most one of these assignments takes effect, and their
        ' order does not matter.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            ' Darkest of the four highlight values, 64 on each channel. The Design value is read
            ' afresh by each of the five GetSetting calls used for the colour choice. psel is not
            ' touched again after this point, so all 200 positions of the loop share the colour
            ' chosen here.
            psel = Color.FromArgb(64, 64, 64)
        End If

        ' One pass per thumbnail panel, and 199 is the highest panel number, P199. A larger grid
        ' needs this bound and every panel chain below extended together.
        For i_selectimages = 0 To 199
            ' ImagesVisibleUntil is an inclusive upper position, so a value of 11 visits positions
            ' 0 to 11. A negative value ends the loop before position 0, and then Label1 is not
            ' touched either.
            If i_selectimages > ImagesVisibleUntil Then Exit For
            ' ImagesStart + i_selectimages is the index into Form4.Dateien, so position 7 with
            ' ImagesStart 400 shows item 407. This check ends the pass once that index reaches
            ' Dateien.Items.Count.
            If i_selectimages >= Form4.Dateien.Items.Count - ImagesStart Then Exit For

            ' Holds 0 or 1 and becomes 1 when the file at this position is found in the basket. It
            ' is declared inside the loop with an initializer, so it restarts at 0 for each
            ' position.
            Dim select1 As Object = 0

            ' Linear scan of the basket for every visible position, so a full page costs up to 200
            ' times the basket size in string comparisons. The first match ends the scan, so
            ' duplicate basket entries change nothing here.
            For ii = 0 To Form4.Sammelkorb.Items.Count - 1

                ' Entries are matched by their ToString text. The basket and the file list must
                ' therefore hold paths written in the same form for a match to be seen.
                If Form4.Sammelkorb.Items.Item(ii).ToString = Form4.Dateien.Items.Item(ImagesStart + i_selectimages).ToString Then
                    ' Marks this position for the psel chain below. Without a match select1 stays
                    ' 0 and the position goes to the Transparent chain instead. Example: with a
                    ' basket holding only Dateien item 42 and ImagesStart 40, the match happens on
                    ' the pass for position 2.
                    select1 = 1
                    ' Stops at the first match, so for a basket of 50 entries whose match sits at
                    ' index 3, only four comparisons run for this position instead of 50.
                    Exit For
                End If
            Next


            ' imagekb becomes the number of photos reported in the status line. That is the basket
            ' count, plus the current photo when it is not already in the basket.
            Dim imagekb As Integer = 0
            ' Flag for the current photo ImageSelected, not for the position being painted. Its
            ' initializer resets it to 0 on each pass, so a match found on one pass is never
            ' carried into the next.
            Dim imagealreadyselected As Integer = 0

            ' Starts from the basket count, and the current photo is added below only if this scan
            ' does not find it.
            imagekb = Form4.Sammelkorb.Items.Count

            ' ImageSelected indexes Form4.Dateien directly, unlike ausgewaehlt, which is compared
            ' with grid positions further down. This block is evaluated on every pass, but only
            ' the first pass reads its results.
            For i = 0 To Form4.Sammelkorb.Items.Count - 1
                ' The current photo is looked up in the basket by the same ToString text
                ' comparison as the page scan above. The outcome does not depend on
                ' i_selectimages, so on a full page of 200 positions this same scan runs 200 times
                ' with the same answer.
                If Form4.Sammelkorb.Items.Item(i).ToString = Form4.Dateien.Items.Item(ImageSelected).ToString Then
                    ' Setting the flag keeps imagekb at the basket count and, further down, leaves
                    ' the current photo's size out of mb, since that size is already added with
                    ' the basket entries.
                    imagealreadyselected = 1
                    ' One match is enough for the flag. A second copy of the same path in the
                    ' basket would not change it, but both copies still count in
                    ' Sammelkorb.Items.Count and both add their size in the loop further down.
                    Exit For

                End If
            Next


            ' Example: three photos in the basket, with the current one not among them, gives
            ' imagekb = 4. If the current one is in the basket, imagekb stays 3.
            If imagealreadyselected = 0 Then imagekb += 1
            ' The status line is written once per call, at the first position. If the loop exits
            ' before position 0, Label1 keeps its previous text.
            If i_selectimages = 0 Then
                ' A single photo produces no count line, and the text falls back to
                ' originalStatusString. That happens when the basket is empty, or when its one
                ' entry is the current photo.
                If imagekb > 1 Then
                    ' Holds the finished status text. Exactly one of the two language branches
                    ' below fills it, and it is then written to Label1 in a single assignment.
                    Dim mbsel As String
                    ' Byte total across all counted files. Long is needed because FileInfo.Length
                    ' is a Long, and a few large photos together can pass the Integer limit of
                    ' 2,147,483,647.
                    Dim mb As Long = 0


                    ' The current photo's size is added only when it is not in the basket, so it
                    ' is never counted twice.
                    If imagealreadyselected = 0 Then
                        ' FileInfo is built from the list text, so each entry must be a path the
                        ' file system can resolve. A relative path resolves against the process's
                        ' current directory.
                        Dim f As New System.IO.FileInfo(Form4.Dateien.Items.Item(ImageSelected).ToString)
                        ' mb is still 0 at this point, so after this line it equals the current
                        ' photo's size. A file of 524,288 bytes gives 0.5 MiB before any basket
                        ' entry is added.
                        mb = mb + f.Length
                    End If

                    ' Every basket entry adds its size, including entries that are not on the
                    ' current page.
                    For i = 0 To Form4.Sammelkorb.Items.Count - 1
                        ' A new FileInfo is created for each basket entry, so every size comes
                        ' from the file system at the time of this call rather than from a stored
                        ' value. A basket of 30 entries means 30 file lookups each time the count
                        ' line is built.
                        Dim f As New System.IO.FileInfo(Form4.Sammelkorb.Items.Item(i).ToString)
                        ' Worked example: basket entries of 1,048,576 and 524,288 bytes, plus a
                        ' current photo of 524,288 bytes that is not in the basket, give mb =
                        ' 2,097,152 and imagekb = 3. The English text is then "3 photos selected,
                        ' 2 MB approx.".
                        mb = mb + f.Length
                    Next

                    ' A lang.Text of "1" selects English. Any other value, including an empty one,
                    ' gives the German text.
                    If Form4.lang.Text = "1" Then
                        ' The / operator yields a Double, so the size is in mebibytes with
                        ' fractions: 3,670,016 bytes / 1,048,576 = 3.5, shown as "3.5". The
                        ' pattern "0.##" keeps at least one integer digit and at most two
                        ' decimals, dropping trailing zeros. So 3 MB shows as "3" and 0.004 MB as
                        ' "0". The decimal separator follows the current culture.
                        mbsel = imagekb.ToString & " photos selected, " & Microsoft.VisualBasic.Strings.Format(mb / (1024 * 1024), "0.##") & " MB approx."
                    Else
                        ' Same figures as the English line, and only the wording differs. Any
                        ' change to the count or the size must be made in both branches.
                        mbsel = imagekb.ToString & " Fotos ausgewählt, " & Microsoft.VisualBasic.Strings.Format(mb / (1024 * 1024), "0.##") & " MB insgesamt."
                    End If

                    ' Reached only when imagekb is 2 or more. The text replaces whatever Label1
                    ' showed before, including an originalStatusString written by an earlier call.
                    Label1.Text = mbsel
                Else
                    ' originalStatusString must already hold the text to restore, because this
                    ' method never sets it.
                    Label1.Text = originalStatusString

                End If
            End If

            ' select1 is an Object holding an Integer, so this comparison is late-bound and
            ' compiles only with Option Strict Off.
            If select1 = 1 Then
                ' Only the line whose number equals i_selectimages takes effect, and the other 199
                ' comparisons are false on each pass. Panel Pn must exist for every n from 0 to
                ' 199. A panel that is added or renamed has to be changed in all three chains.
                If i_selectimages = 0 Then P0.BackColor = psel
                ' Position 1 is the second panel on the page. With ImagesStart 60 it stands for
                ' Dateien item 61, and it is painted here only when that item's path text is found
                ' in the basket.
                If i_selectimages = 1 Then P1.BackColor = psel
                If i_selectimages = 2 Then P2.BackColor = psel
                If i_selectimages = 3 Then P3.BackColor = psel
                If i_selectimages = 4 Then P4.BackColor = psel
                If i_selectimages = 5 Then P5.BackColor = psel
                If i_selectimages = 6 Then P6.BackColor = psel
                If i_selectimages = 7 Then P7.BackColor = psel
                If i_selectimages = 8 Then P8.BackColor = psel
                If i_selectimages = 9 Then P9.BackColor = psel
                ' P10 is reached only when ImagesVisibleUntil is at least 10 and Dateien holds
                ' more than ImagesStart + 10 items. Example: 15 items with ImagesStart 5 stop the
                ' loop after position 9, so P10 keeps whatever colour it had.
                If i_selectimages = 10 Then P10.BackColor = psel
                If i_selectimages = 11 Then P11.BackColor = psel
                If i_selectimages = 12 Then P12.BackColor = psel
                If i_selectimages = 13 Then P13.BackColor = psel
                If i_selectimages = 14 Then P14.BackColor = psel
                If i_selectimages = 15 Then P15.BackColor = psel
                If i_selectimages = 16 Then P16.BackColor = psel
                If i_selectimages = 17 Then P17.BackColor = psel
                If i_selectimages = 18 Then P18.BackColor = psel
                If i_selectimages = 19 Then P19.BackColor = psel
                ' Each line of this chain makes its comparison on every pass that takes this
                ' branch. Painting one basket panel therefore costs 200 integer comparisons, and a
                ' page whose 200 positions are all in the basket runs 40,000.
                If i_selectimages = 20 Then P20.BackColor = psel
                If i_selectimages = 21 Then P21.BackColor = psel
                If i_selectimages = 22 Then P22.BackColor = psel
                If i_selectimages = 23 Then P23.BackColor = psel
                If i_selectimages = 24 Then P24.BackColor = psel
                If i_selectimages = 25 Then P25.BackColor = psel
                If i_selectimages = 26 Then P26.BackColor = psel
                If i_selectimages = 27 Then P27.BackColor = psel
                If i_selectimages = 28 Then P28.BackColor = psel
                If i_selectimages = 29 Then P29.BackColor = psel
                ' With ImagesStart 0 the panel number equals the Dateien index, so P30 marks item
                ' 30. After paging to ImagesStart 100, the same panel marks item 130.
                If i_selectimages = 30 Then P30.BackColor = psel
                If i_selectimages = 31 Then P31.BackColor = psel
                If i_selectimages = 32 Then P32.BackColor = psel
                If i_selectimages = 33 Then P33.BackColor = psel
                If i_selectimages = 34 Then P34.BackColor = psel
                If i_selectimages = 35 Then P35.BackColor = psel
                If i_selectimages = 36 Then P36.BackColor = psel
                If i_selectimages = 37 Then P37.BackColor = psel
                If i_selectimages = 38 Then P38.BackColor = psel
                If i_selectimages = 39 Then P39.BackColor = psel
                If i_selectimages = 40 Then P40.BackColor = psel
                If i_selectimages = 41 Then P41.BackColor = psel
                If i_selectimages = 42 Then P42.BackColor = psel
                If i_selectimages = 43 Then P43.BackColor = psel
                If i_selectimages = 44 Then P44.BackColor = psel
                If i_selectimages = 45 Then P45.BackColor = psel
                If i_selectimages = 46 Then P46.BackColor = psel
                If i_selectimages = 47 Then P47.BackColor = psel
                If i_selectimages = 48 Then P48.BackColor = psel
                If i_selectimages = 49 Then P49.BackColor = psel
                ' The panel's current colour is not checked first. Every visited basket position
                ' is assigned psel on each call, whether or not it was already highlighted.
                If i_selectimages = 50 Then P50.BackColor = psel
                If i_selectimages = 51 Then P51.BackColor = psel
                If i_selectimages = 52 Then P52.BackColor = psel
                If i_selectimages = 53 Then P53.BackColor = psel
                If i_selectimages = 54 Then P54.BackColor = psel
                If i_selectimages = 55 Then P55.BackColor = psel
                If i_selectimages = 56 Then P56.BackColor = psel
                If i_selectimages = 57 Then P57.BackColor = psel
                If i_selectimages = 58 Then P58.BackColor = psel
                If i_selectimages = 59 Then P59.BackColor = psel
                If i_selectimages = 60 Then P60.BackColor = psel
                If i_selectimages = 61 Then P61.BackColor = psel
                If i_selectimages = 62 Then P62.BackColor = psel
                If i_selectimages = 63 Then P63.BackColor = psel
                If i_selectimages = 64 Then P64.BackColor = psel
                If i_selectimages = 65 Then P65.BackColor = psel
                If i_selectimages = 66 Then P66.BackColor = psel
                If i_selectimages = 67 Then P67.BackColor = psel
                If i_selectimages = 68 Then P68.BackColor = psel
                If i_selectimages = 69 Then P69.BackColor = psel
                If i_selectimages = 70 Then P70.BackColor = psel
                If i_selectimages = 71 Then P71.BackColor = psel
                If i_selectimages = 72 Then P72.BackColor = psel
                If i_selectimages = 73 Then P73.BackColor = psel
                ' If ImagesVisibleUntil is 74, position 74 is the last one visited. P74 is then
                ' the highest panel this chain can colour in the call.
                If i_selectimages = 74 Then P74.BackColor = psel
                If i_selectimages = 75 Then P75.BackColor = psel
                If i_selectimages = 76 Then P76.BackColor = psel
                If i_selectimages = 77 Then P77.BackColor = psel
                If i_selectimages = 78 Then P78.BackColor = psel
                If i_selectimages = 79 Then P79.BackColor = psel
                If i_selectimages = 80 Then P80.BackColor = psel
                If i_selectimages = 81 Then P81.BackColor = psel
                If i_selectimages = 82 Then P82.BackColor = psel
                If i_selectimages = 83 Then P83.BackColor = psel
                If i_selectimages = 84 Then P84.BackColor = psel
                If i_selectimages = 85 Then P85.BackColor = psel
                If i_selectimages = 86 Then P86.BackColor = psel
                If i_selectimages = 87 Then P87.BackColor = psel
                If i_selectimages = 88 Then P88.BackColor = psel
                If i_selectimages = 89 Then P89.BackColor = psel
                ' The same i_selectimages chooses both this panel and the Dateien index. A panel's
                ' colour therefore always reflects the file examined on the same pass, never a
                ' neighbour's.
                If i_selectimages = 90 Then P90.BackColor = psel
                If i_selectimages = 91 Then P91.BackColor = psel
                If i_selectimages = 92 Then P92.BackColor = psel
                If i_selectimages = 93 Then P93.BackColor = psel
                If i_selectimages = 94 Then P94.BackColor = psel
                If i_selectimages = 95 Then P95.BackColor = psel
                If i_selectimages = 96 Then P96.BackColor = psel
                If i_selectimages = 97 Then P97.BackColor = psel
                If i_selectimages = 98 Then P98.BackColor = psel
                If i_selectimages = 99 Then P99.BackColor = psel
                ' Panel numbers from 100 upward follow the same rule as the lower ones: position
                ' 100 with ImagesStart 300 marks Dateien item 400.
                If i_selectimages = 100 Then P100.BackColor = psel
                If i_selectimages = 101 Then P101.BackColor = psel
                If i_selectimages = 102 Then P102.BackColor = psel
                If i_selectimages = 103 Then P103.BackColor = psel
                If i_selectimages = 104 Then P104.BackColor = psel
                If i_selectimages = 105 Then P105.BackColor = psel
                If i_selectimages = 106 Then P106.BackColor = psel
                If i_selectimages = 107 Then P107.BackColor = psel
                If i_selectimages = 108 Then P108.BackColor = psel
                If i_selectimages = 109 Then P109.BackColor = psel
                If i_selectimages = 110 Then P110.BackColor = psel
                If i_selectimages = 111 Then P111.BackColor = psel
                If i_selectimages = 112 Then P112.BackColor = psel
                If i_selectimages = 113 Then P113.BackColor = psel
                If i_selectimages = 114 Then P114.BackColor = psel
                If i_selectimages = 115 Then P115.BackColor = psel
                If i_selectimages = 116 Then P116.BackColor = psel
                If i_selectimages = 117 Then P117.BackColor = psel
                If i_selectimages = 118 Then P118.BackColor = psel
                If i_selectimages = 119 Then P119.BackColor = psel
                If i_selectimages = 120 Then P120.BackColor = psel
                If i_selectimages = 121 Then P121.BackColor = psel
                If i_selectimages = 122 Then P122.BackColor = psel
                If i_selectimages = 123 Then P123.BackColor = psel
                ' When the basket is empty, the scan above runs no iteration and select1 stays 0,
                ' so no line of this chain is reached. Only the ausgewaehlt step can then give a
                ' panel the highlight colour.
                If i_selectimages = 124 Then P124.BackColor = psel
                If i_selectimages = 125 Then P125.BackColor = psel
                If i_selectimages = 126 Then P126.BackColor = psel
                If i_selectimages = 127 Then P127.BackColor = psel
                If i_selectimages = 128 Then P128.BackColor = psel
                If i_selectimages = 129 Then P129.BackColor = psel
                If i_selectimages = 130 Then P130.BackColor = psel
                If i_selectimages = 131 Then P131.BackColor = psel
                If i_selectimages = 132 Then P132.BackColor = psel
                If i_selectimages = 133 Then P133.BackColor = psel
                If i_selectimages = 134 Then P134.BackColor = psel
                If i_selectimages = 135 Then P135.BackColor = psel
                If i_selectimages = 136 Then P136.BackColor = psel
                If i_selectimages = 137 Then P137.BackColor = psel
                If i_selectimages = 138 Then P138.BackColor = psel
                If i_selectimages = 139 Then P139.BackColor = psel
                If i_selectimages = 140 Then P140.BackColor = psel
                If i_selectimages = 141 Then P141.BackColor = psel
                If i_selectimages = 142 Then P142.BackColor = psel
                If i_selectimages = 143 Then P143.BackColor = psel
                If i_selectimages = 144 Then P144.BackColor = psel
                If i_selectimages = 145 Then P145.BackColor = psel
                If i_selectimages = 146 Then P146.BackColor = psel
                If i_selectimages = 147 Then P147.BackColor = psel
                If i_selectimages = 148 Then P148.BackColor = psel
                ' With 150 items in Dateien, ImagesStart 0 and ImagesVisibleUntil 199, the loop
                ' stops at position 150. P149 is then the last panel visited in the call.
                If i_selectimages = 149 Then P149.BackColor = psel
                If i_selectimages = 150 Then P150.BackColor = psel
                If i_selectimages = 151 Then P151.BackColor = psel
                If i_selectimages = 152 Then P152.BackColor = psel
                If i_selectimages = 153 Then P153.BackColor = psel
                If i_selectimages = 154 Then P154.BackColor = psel
                If i_selectimages = 155 Then P155.BackColor = psel
                If i_selectimages = 156 Then P156.BackColor = psel
                If i_selectimages = 157 Then P157.BackColor = psel
                If i_selectimages = 158 Then P158.BackColor = psel
                If i_selectimages = 159 Then P159.BackColor = psel
                If i_selectimages = 160 Then P160.BackColor = psel
                If i_selectimages = 161 Then P161.BackColor = psel
                If i_selectimages = 162 Then P162.BackColor = psel
                If i_selectimages = 163 Then P163.BackColor = psel
                ' Example: with ImagesStart 0 and a basket holding items 3, 164 and 500, one call
                ' paints P3 and P164 here. Item 500 lies outside a 200-position page and adds only
                ' to the count and size in Label1.
                If i_selectimages = 164 Then P164.BackColor = psel
                If i_selectimages = 165 Then P165.BackColor = psel
                If i_selectimages = 166 Then P166.BackColor = psel
                If i_selectimages = 167 Then P167.BackColor = psel
                If i_selectimages = 168 Then P168.BackColor = psel
                If i_selectimages = 169 Then P169.BackColor = psel
                If i_selectimages = 170 Then P170.BackColor = psel
                If i_selectimages = 171 Then P171.BackColor = psel
                If i_selectimages = 172 Then P172.BackColor = psel
                If i_selectimages = 173 Then P173.BackColor = psel
                ' Position 174 exists only on a page of at least 175 positions. With
                ' ImagesVisibleUntil 99, this line and every line above position 99 are never
                ' true.
                If i_selectimages = 174 Then P174.BackColor = psel
                If i_selectimages = 175 Then P175.BackColor = psel
                If i_selectimages = 176 Then P176.BackColor = psel
                If i_selectimages = 177 Then P177.BackColor = psel
                If i_selectimages = 178 Then P178.BackColor = psel
                If i_selectimages = 179 Then P179.BackColor = psel
                If i_selectimages = 180 Then P180.BackColor = psel
                If i_selectimages = 181 Then P181.BackColor = psel
                If i_selectimages = 182 Then P182.BackColor = psel
                If i_selectimages = 183 Then P183.BackColor = psel
                If i_selectimages = 184 Then P184.BackColor = psel
                If i_selectimages = 185 Then P185.BackColor = psel
                If i_selectimages = 186 Then P186.BackColor = psel
                If i_selectimages = 187 Then P187.BackColor = psel
                If i_selectimages = 188 Then P188.BackColor = psel
                If i_selectimages = 189 Then P189.BackColor = psel
                If i_selectimages = 190 Then P190.BackColor = psel
                If i_selectimages = 191 Then P191.BackColor = psel
                If i_selectimages = 192 Then P192.BackColor = psel
                If i_selectimages = 193 Then P193.BackColor = psel
                If i_selectimages = 194 Then P194.BackColor = psel
                If i_selectimages = 195 Then P195.BackColor = psel
                If i_selectimages = 196 Then P196.BackColor = psel
                If i_selectimages = 197 Then P197.BackColor = psel
                If i_selectimages = 198 Then P198.BackColor = psel
                ' P199 is the last panel in the chain. The For bound of 199 means no pass can ask
                ' for a panel numbered 200 or more.
                If i_selectimages = 199 Then P199.BackColor = psel
            Else
                ' Setting Transparent here removes a highlight left over from an earlier call, for
                ' example when a photo leaves the basket or the page scrolls.
                If i_selectimages = 0 Then P0.BackColor = Color.Transparent
                ' Position 1 loses any earlier highlight here when its file is not in the basket.
                ' If position 1 also equals ausgewaehlt, the step after this chain paints it psel
                ' again in the same pass.
                If i_selectimages = 1 Then P1.BackColor = Color.Transparent
                If i_selectimages = 2 Then P2.BackColor = Color.Transparent
                If i_selectimages = 3 Then P3.BackColor = Color.Transparent
                If i_selectimages = 4 Then P4.BackColor = Color.Transparent
                If i_selectimages = 5 Then P5.BackColor = Color.Transparent
                If i_selectimages = 6 Then P6.BackColor = Color.Transparent
                If i_selectimages = 7 Then P7.BackColor = Color.Transparent
                If i_selectimages = 8 Then P8.BackColor = Color.Transparent
                If i_selectimages = 9 Then P9.BackColor = Color.Transparent
                ' Example: after a page turn from ImagesStart 0 to 20, P10 may still carry psel
                ' from item 10. If item 30 is not in the basket, this line clears it.
                If i_selectimages = 10 Then P10.BackColor = Color.Transparent
                If i_selectimages = 11 Then P11.BackColor = Color.Transparent
                If i_selectimages = 12 Then P12.BackColor = Color.Transparent
                If i_selectimages = 13 Then P13.BackColor = Color.Transparent
                If i_selectimages = 14 Then P14.BackColor = Color.Transparent
                If i_selectimages = 15 Then P15.BackColor = Color.Transparent
                If i_selectimages = 16 Then P16.BackColor = Color.Transparent
                If i_selectimages = 17 Then P17.BackColor = Color.Transparent
                If i_selectimages = 18 Then P18.BackColor = Color.Transparent
                If i_selectimages = 19 Then P19.BackColor = Color.Transparent
                If i_selectimages = 20 Then P20.BackColor = Color.Transparent
                If i_selectimages = 21 Then P21.BackColor = Color.Transparent
                If i_selectimages = 22 Then P22.BackColor = Color.Transparent
                If i_selectimages = 23 Then P23.BackColor = Color.Transparent
                If i_selectimages = 24 Then P24.BackColor = Color.Transparent
                If i_selectimages = 25 Then P25.BackColor = Color.Transparent
                If i_selectimages = 26 Then P26.BackColor = Color.Transparent
                If i_selectimages = 27 Then P27.BackColor = Color.Transparent
                If i_selectimages = 28 Then P28.BackColor = Color.Transparent
                If i_selectimages = 29 Then P29.BackColor = Color.Transparent
                ' Color.Transparent makes the panel draw its parent's background, so unlike the
                ' highlight colour it needs no per-design value.
                If i_selectimages = 30 Then P30.BackColor = Color.Transparent
                If i_selectimages = 31 Then P31.BackColor = Color.Transparent
                If i_selectimages = 32 Then P32.BackColor = Color.Transparent
                If i_selectimages = 33 Then P33.BackColor = Color.Transparent
                If i_selectimages = 34 Then P34.BackColor = Color.Transparent
                If i_selectimages = 35 Then P35.BackColor = Color.Transparent
                If i_selectimages = 36 Then P36.BackColor = Color.Transparent
                If i_selectimages = 37 Then P37.BackColor = Color.Transparent
                If i_selectimages = 38 Then P38.BackColor = Color.Transparent
                If i_selectimages = 39 Then P39.BackColor = Color.Transparent
                If i_selectimages = 40 Then P40.BackColor = Color.Transparent
                If i_selectimages = 41 Then P41.BackColor = Color.Transparent
                If i_selectimages = 42 Then P42.BackColor = Color.Transparent
                If i_selectimages = 43 Then P43.BackColor = Color.Transparent
                If i_selectimages = 44 Then P44.BackColor = Color.Transparent
                If i_selectimages = 45 Then P45.BackColor = Color.Transparent
                If i_selectimages = 46 Then P46.BackColor = Color.Transparent
                If i_selectimages = 47 Then P47.BackColor = Color.Transparent
                If i_selectimages = 48 Then P48.BackColor = Color.Transparent
                If i_selectimages = 49 Then P49.BackColor = Color.Transparent
                ' This chain and the psel chain above are the two arms of one If on select1. On
                ' any pass exactly one of them runs, so each visited panel gets one assignment
                ' before the ausgewaehlt step.
                If i_selectimages = 50 Then P50.BackColor = Color.Transparent
                If i_selectimages = 51 Then P51.BackColor = Color.Transparent
                If i_selectimages = 52 Then P52.BackColor = Color.Transparent
                If i_selectimages = 53 Then P53.BackColor = Color.Transparent
                If i_selectimages = 54 Then P54.BackColor = Color.Transparent
                If i_selectimages = 55 Then P55.BackColor = Color.Transparent
                If i_selectimages = 56 Then P56.BackColor = Color.Transparent
                If i_selectimages = 57 Then P57.BackColor = Color.Transparent
                If i_selectimages = 58 Then P58.BackColor = Color.Transparent
                If i_selectimages = 59 Then P59.BackColor = Color.Transparent
                If i_selectimages = 60 Then P60.BackColor = Color.Transparent
                If i_selectimages = 61 Then P61.BackColor = Color.Transparent
                If i_selectimages = 62 Then P62.BackColor = Color.Transparent
                If i_selectimages = 63 Then P63.BackColor = Color.Transparent
                If i_selectimages = 64 Then P64.BackColor = Color.Transparent
                If i_selectimages = 65 Then P65.BackColor = Color.Transparent
                If i_selectimages = 66 Then P66.BackColor = Color.Transparent
                If i_selectimages = 67 Then P67.BackColor = Color.Transparent
                If i_selectimages = 68 Then P68.BackColor = Color.Transparent
                If i_selectimages = 69 Then P69.BackColor = Color.Transparent
                If i_selectimages = 70 Then P70.BackColor = Color.Transparent
                ' Clearing also happens for a position that was never highlighted, since the old
                ' BackColor is not tested. On a page with an empty basket, every visited panel is
                ' assigned Transparent on each call.
                If i_selectimages = 71 Then P71.BackColor = Color.Transparent
                If i_selectimages = 72 Then P72.BackColor = Color.Transparent
                If i_selectimages = 73 Then P73.BackColor = Color.Transparent
                If i_selectimages = 74 Then P74.BackColor = Color.Transparent
                If i_selectimages = 75 Then P75.BackColor = Color.Transparent
                If i_selectimages = 76 Then P76.BackColor = Color.Transparent
                If i_selectimages = 77 Then P77.BackColor = Color.Transparent
                If i_selectimages = 78 Then P78.BackColor = Color.Transparent
                If i_selectimages = 79 Then P79.BackColor = Color.Transparent
                If i_selectimages = 80 Then P80.BackColor = Color.Transparent
                If i_selectimages = 81 Then P81.BackColor = Color.Transparent
                If i_selectimages = 82 Then P82.BackColor = Color.Transparent
                If i_selectimages = 83 Then P83.BackColor = Color.Transparent
                If i_selectimages = 84 Then P84.BackColor = Color.Transparent
                If i_selectimages = 85 Then P85.BackColor = Color.Transparent
                If i_selectimages = 86 Then P86.BackColor = Color.Transparent
                If i_selectimages = 87 Then P87.BackColor = Color.Transparent
                If i_selectimages = 88 Then P88.BackColor = Color.Transparent
                If i_selectimages = 89 Then P89.BackColor = Color.Transparent
                ' A panel made Transparent here may still turn psel within the same pass, but
                ' never the other way round. The ausgewaehlt step only sets psel and has no
                ' Transparent arm.
                If i_selectimages = 90 Then P90.BackColor = Color.Transparent
                If i_selectimages = 91 Then P91.BackColor = Color.Transparent
                If i_selectimages = 92 Then P92.BackColor = Color.Transparent
                If i_selectimages = 93 Then P93.BackColor = Color.Transparent
                If i_selectimages = 94 Then P94.BackColor = Color.Transparent
                If i_selectimages = 95 Then P95.BackColor = Color.Transparent
                If i_selectimages = 96 Then P96.BackColor = Color.Transparent
                If i_selectimages = 97 Then P97.BackColor = Color.Transparent
                If i_selectimages = 98 Then P98.BackColor = Color.Transparent
                If i_selectimages = 99 Then P99.BackColor = Color.Transparent
                ' On a page of 120 positions with no basket matches, this chain runs on all 120
                ' passes and evaluates all 200 comparisons each time. That is 24,000 comparisons
                ' in total to make 120 assignments.
                If i_selectimages = 100 Then P100.BackColor = Color.Transparent
                If i_selectimages = 101 Then P101.BackColor = Color.Transparent
                If i_selectimages = 102 Then P102.BackColor = Color.Transparent
                If i_selectimages = 103 Then P103.BackColor = Color.Transparent
                If i_selectimages = 104 Then P104.BackColor = Color.Transparent
                If i_selectimages = 105 Then P105.BackColor = Color.Transparent
                If i_selectimages = 106 Then P106.BackColor = Color.Transparent
                If i_selectimages = 107 Then P107.BackColor = Color.Transparent
                If i_selectimages = 108 Then P108.BackColor = Color.Transparent
                If i_selectimages = 109 Then P109.BackColor = Color.Transparent
                If i_selectimages = 110 Then P110.BackColor = Color.Transparent
                If i_selectimages = 111 Then P111.BackColor = Color.Transparent
                If i_selectimages = 112 Then P112.BackColor = Color.Transparent
                If i_selectimages = 113 Then P113.BackColor = Color.Transparent
                If i_selectimages = 114 Then P114.BackColor = Color.Transparent
                If i_selectimages = 115 Then P115.BackColor = Color.Transparent
                If i_selectimages = 116 Then P116.BackColor = Color.Transparent
                If i_selectimages = 117 Then P117.BackColor = Color.Transparent
                If i_selectimages = 118 Then P118.BackColor = Color.Transparent
                If i_selectimages = 119 Then P119.BackColor = Color.Transparent
                If i_selectimages = 120 Then P120.BackColor = Color.Transparent
                If i_selectimages = 121 Then P121.BackColor = Color.Transparent
                If i_selectimages = 122 Then P122.BackColor = Color.Transparent
                If i_selectimages = 123 Then P123.BackColor = Color.Transparent
                If i_selectimages = 124 Then P124.BackColor = Color.Transparent
                If i_selectimages = 125 Then P125.BackColor = Color.Transparent
                If i_selectimages = 126 Then P126.BackColor = Color.Transparent
                If i_selectimages = 127 Then P127.BackColor = Color.Transparent
                If i_selectimages = 128 Then P128.BackColor = Color.Transparent
                If i_selectimages = 129 Then P129.BackColor = Color.Transparent
                If i_selectimages = 130 Then P130.BackColor = Color.Transparent
                If i_selectimages = 131 Then P131.BackColor = Color.Transparent
                If i_selectimages = 132 Then P132.BackColor = Color.Transparent
                If i_selectimages = 133 Then P133.BackColor = Color.Transparent
                If i_selectimages = 134 Then P134.BackColor = Color.Transparent
                If i_selectimages = 135 Then P135.BackColor = Color.Transparent
                If i_selectimages = 136 Then P136.BackColor = Color.Transparent
                If i_selectimages = 137 Then P137.BackColor = Color.Transparent
                If i_selectimages = 138 Then P138.BackColor = Color.Transparent
                If i_selectimages = 139 Then P139.BackColor = Color.Transparent
                If i_selectimages = 140 Then P140.BackColor = Color.Transparent
                If i_selectimages = 141 Then P141.BackColor = Color.Transparent
                If i_selectimages = 142 Then P142.BackColor = Color.Transparent
                If i_selectimages = 143 Then P143.BackColor = Color.Transparent
                If i_selectimages = 144 Then P144.BackColor = Color.Transparent
                If i_selectimages = 145 Then P145.BackColor = Color.Transparent
                If i_selectimages = 146 Then P146.BackColor = Color.Transparent
                If i_selectimages = 147 Then P147.BackColor = Color.Transparent
                If i_selectimages = 148 Then P148.BackColor = Color.Transparent
                ' If ausgewaehlt is 149 and its file is not in the basket, P149 is set Transparent
                ' here on its pass. The step below then at once sets it to psel, so the panel ends
                ' the call highlighted.
                If i_selectimages = 149 Then P149.BackColor = Color.Transparent
                If i_selectimages = 150 Then P150.BackColor = Color.Transparent
                If i_selectimages = 151 Then P151.BackColor = Color.Transparent
                If i_selectimages = 152 Then P152.BackColor = Color.Transparent
                If i_selectimages = 153 Then P153.BackColor = Color.Transparent
                If i_selectimages = 154 Then P154.BackColor = Color.Transparent
                If i_selectimages = 155 Then P155.BackColor = Color.Transparent
                If i_selectimages = 156 Then P156.BackColor = Color.Transparent
                If i_selectimages = 157 Then P157.BackColor = Color.Transparent
                If i_selectimages = 158 Then P158.BackColor = Color.Transparent
                If i_selectimages = 159 Then P159.BackColor = Color.Transparent
                If i_selectimages = 160 Then P160.BackColor = Color.Transparent
                If i_selectimages = 161 Then P161.BackColor = Color.Transparent
                If i_selectimages = 162 Then P162.BackColor = Color.Transparent
                If i_selectimages = 163 Then P163.BackColor = Color.Transparent
                If i_selectimages = 164 Then P164.BackColor = Color.Transparent
                If i_selectimages = 165 Then P165.BackColor = Color.Transparent
                If i_selectimages = 166 Then P166.BackColor = Color.Transparent
                If i_selectimages = 167 Then P167.BackColor = Color.Transparent
                If i_selectimages = 168 Then P168.BackColor = Color.Transparent
                If i_selectimages = 169 Then P169.BackColor = Color.Transparent
                If i_selectimages = 170 Then P170.BackColor = Color.Transparent
                If i_selectimages = 171 Then P171.BackColor = Color.Transparent
                If i_selectimages = 172 Then P172.BackColor = Color.Transparent
                If i_selectimages = 173 Then P173.BackColor = Color.Transparent
                ' Position 174 maps to Dateien item ImagesStart + 174, so ImagesStart 1000 gives
                ' item 1174. Whether that item's path text is in the basket decides if this chain
                ' or the psel chain handles P174.
                If i_selectimages = 174 Then P174.BackColor = Color.Transparent
                If i_selectimages = 175 Then P175.BackColor = Color.Transparent
                If i_selectimages = 176 Then P176.BackColor = Color.Transparent
                If i_selectimages = 177 Then P177.BackColor = Color.Transparent
                If i_selectimages = 178 Then P178.BackColor = Color.Transparent
                If i_selectimages = 179 Then P179.BackColor = Color.Transparent
                If i_selectimages = 180 Then P180.BackColor = Color.Transparent
                If i_selectimages = 181 Then P181.BackColor = Color.Transparent
                If i_selectimages = 182 Then P182.BackColor = Color.Transparent
                If i_selectimages = 183 Then P183.BackColor = Color.Transparent
                If i_selectimages = 184 Then P184.BackColor = Color.Transparent
                If i_selectimages = 185 Then P185.BackColor = Color.Transparent
                If i_selectimages = 186 Then P186.BackColor = Color.Transparent
                If i_selectimages = 187 Then P187.BackColor = Color.Transparent
                If i_selectimages = 188 Then P188.BackColor = Color.Transparent
                If i_selectimages = 189 Then P189.BackColor = Color.Transparent
                If i_selectimages = 190 Then P190.BackColor = Color.Transparent
                If i_selectimages = 191 Then P191.BackColor = Color.Transparent
                If i_selectimages = 192 Then P192.BackColor = Color.Transparent
                If i_selectimages = 193 Then P193.BackColor = Color.Transparent
                If i_selectimages = 194 Then P194.BackColor = Color.Transparent
                If i_selectimages = 195 Then P195.BackColor = Color.Transparent
                If i_selectimages = 196 Then P196.BackColor = Color.Transparent
                If i_selectimages = 197 Then P197.BackColor = Color.Transparent
                If i_selectimages = 198 Then P198.BackColor = Color.Transparent
                ' P199 closes the chain, so these lines cover every position the loop can visit.
                If i_selectimages = 199 Then P199.BackColor = Color.Transparent
            End If

            ' Runs after the basket colouring so the current position stays highlighted even when
            ' the step above has just made it Transparent. Swapping the two blocks would clear it.
            ' ausgewaehlt is a grid position from 0 to 199, not an index into Dateien. A value
            ' outside the positions visited in this call highlights nothing. The current panel and
            ' the basket panels get the same colour, so they look alike.
            If i_selectimages = ausgewaehlt Then
                ' Inside this block ausgewaehlt equals i_selectimages, so this chain picks the
                ' same panel the loop index would.
                If ausgewaehlt = 0 Then P0.BackColor = psel
                ' With ausgewaehlt 1, this line fires on the pass for position 1. By then that
                ' pass's basket step has made P1 either psel or Transparent, and P1 ends as psel
                ' in both cases.
                If ausgewaehlt = 1 Then P1.BackColor = psel
                If ausgewaehlt = 2 Then P2.BackColor = psel
                If ausgewaehlt = 3 Then P3.BackColor = psel
                If ausgewaehlt = 4 Then P4.BackColor = psel
                If ausgewaehlt = 5 Then P5.BackColor = psel
                If ausgewaehlt = 6 Then P6.BackColor = psel
                If ausgewaehlt = 7 Then P7.BackColor = psel
                If ausgewaehlt = 8 Then P8.BackColor = psel
                If ausgewaehlt = 9 Then P9.BackColor = psel
                ' If ausgewaehlt is 10 but the loop stops after position 9, as with 15 items and
                ' ImagesStart 5, this block is never entered. No panel then shows the current
                ' position.
                If ausgewaehlt = 10 Then P10.BackColor = psel
                If ausgewaehlt = 11 Then P11.BackColor = psel
                If ausgewaehlt = 12 Then P12.BackColor = psel
                If ausgewaehlt = 13 Then P13.BackColor = psel
                If ausgewaehlt = 14 Then P14.BackColor = psel
                If ausgewaehlt = 15 Then P15.BackColor = psel
                If ausgewaehlt = 16 Then P16.BackColor = psel
                If ausgewaehlt = 17 Then P17.BackColor = psel
                If ausgewaehlt = 18 Then P18.BackColor = psel
                If ausgewaehlt = 19 Then P19.BackColor = psel
                If ausgewaehlt = 20 Then P20.BackColor = psel
                If ausgewaehlt = 21 Then P21.BackColor = psel
                If ausgewaehlt = 22 Then P22.BackColor = psel
                If ausgewaehlt = 23 Then P23.BackColor = psel
                If ausgewaehlt = 24 Then P24.BackColor = psel
                If ausgewaehlt = 25 Then P25.BackColor = psel
                If ausgewaehlt = 26 Then P26.BackColor = psel
                If ausgewaehlt = 27 Then P27.BackColor = psel
                If ausgewaehlt = 28 Then P28.BackColor = psel
                If ausgewaehlt = 29 Then P29.BackColor = psel
                ' Entering this block needs equality with i_selectimages. A negative ausgewaehlt,
                ' or one of 200 or more, therefore never reaches any line of this chain.
                If ausgewaehlt = 30 Then P30.BackColor = psel
                If ausgewaehlt = 31 Then P31.BackColor = psel
                If ausgewaehlt = 32 Then P32.BackColor = psel
                If ausgewaehlt = 33 Then P33.BackColor = psel
                If ausgewaehlt = 34 Then P34.BackColor = psel
                If ausgewaehlt = 35 Then P35.BackColor = psel
                If ausgewaehlt = 36 Then P36.BackColor = psel
                If ausgewaehlt = 37 Then P37.BackColor = psel
                If ausgewaehlt = 38 Then P38.BackColor = psel
                If ausgewaehlt = 39 Then P39.BackColor = psel
                If ausgewaehlt = 40 Then P40.BackColor = psel
                If ausgewaehlt = 41 Then P41.BackColor = psel
                If ausgewaehlt = 42 Then P42.BackColor = psel
                If ausgewaehlt = 43 Then P43.BackColor = psel
                If ausgewaehlt = 44 Then P44.BackColor = psel
                If ausgewaehlt = 45 Then P45.BackColor = psel
                If ausgewaehlt = 46 Then P46.BackColor = psel
                If ausgewaehlt = 47 Then P47.BackColor = psel
                If ausgewaehlt = 48 Then P48.BackColor = psel
                If ausgewaehlt = 49 Then P49.BackColor = psel
                If ausgewaehlt = 50 Then P50.BackColor = psel
                If ausgewaehlt = 51 Then P51.BackColor = psel
                If ausgewaehlt = 52 Then P52.BackColor = psel
                If ausgewaehlt = 53 Then P53.BackColor = psel
                If ausgewaehlt = 54 Then P54.BackColor = psel
                If ausgewaehlt = 55 Then P55.BackColor = psel
                If ausgewaehlt = 56 Then P56.BackColor = psel
                If ausgewaehlt = 57 Then P57.BackColor = psel
                If ausgewaehlt = 58 Then P58.BackColor = psel
                If ausgewaehlt = 59 Then P59.BackColor = psel
                ' Unlike the basket step, this step does not look at the file at this position.
                ' P60 is highlighted for ausgewaehlt 60 whatever Dateien item ImagesStart + 60
                ' holds.
                If ausgewaehlt = 60 Then P60.BackColor = psel
                If ausgewaehlt = 61 Then P61.BackColor = psel
                If ausgewaehlt = 62 Then P62.BackColor = psel
                If ausgewaehlt = 63 Then P63.BackColor = psel
                If ausgewaehlt = 64 Then P64.BackColor = psel
                If ausgewaehlt = 65 Then P65.BackColor = psel
                If ausgewaehlt = 66 Then P66.BackColor = psel
                If ausgewaehlt = 67 Then P67.BackColor = psel
                If ausgewaehlt = 68 Then P68.BackColor = psel
                If ausgewaehlt = 69 Then P69.BackColor = psel
                ' This block comes last in the pass, so for its position it decides the final
                ' colour in this call.
                If ausgewaehlt = 70 Then P70.BackColor = psel
                If ausgewaehlt = 71 Then P71.BackColor = psel
                If ausgewaehlt = 72 Then P72.BackColor = psel
                If ausgewaehlt = 73 Then P73.BackColor = psel
                If ausgewaehlt = 74 Then P74.BackColor = psel
                If ausgewaehlt = 75 Then P75.BackColor = psel
                If ausgewaehlt = 76 Then P76.BackColor = psel
                If ausgewaehlt = 77 Then P77.BackColor = psel
                If ausgewaehlt = 78 Then P78.BackColor = psel
                If ausgewaehlt = 79 Then P79.BackColor = psel
                If ausgewaehlt = 80 Then P80.BackColor = psel
                If ausgewaehlt = 81 Then P81.BackColor = psel
                If ausgewaehlt = 82 Then P82.BackColor = psel
                If ausgewaehlt = 83 Then P83.BackColor = psel
                If ausgewaehlt = 84 Then P84.BackColor = psel
                If ausgewaehlt = 85 Then P85.BackColor = psel
                If ausgewaehlt = 86 Then P86.BackColor = psel
                If ausgewaehlt = 87 Then P87.BackColor = psel
                If ausgewaehlt = 88 Then P88.BackColor = psel
                If ausgewaehlt = 89 Then P89.BackColor = psel
                ' Only one pass per call can enter this block, because the loop index takes each
                ' value once. At most one line of this chain assigns a colour, and the block adds
                ' at most 200 comparisons to the call.
                If ausgewaehlt = 90 Then P90.BackColor = psel
                If ausgewaehlt = 91 Then P91.BackColor = psel
                If ausgewaehlt = 92 Then P92.BackColor = psel
                If ausgewaehlt = 93 Then P93.BackColor = psel
                If ausgewaehlt = 94 Then P94.BackColor = psel
                If ausgewaehlt = 95 Then P95.BackColor = psel
                If ausgewaehlt = 96 Then P96.BackColor = psel
                If ausgewaehlt = 97 Then P97.BackColor = psel
                If ausgewaehlt = 98 Then P98.BackColor = psel
                If ausgewaehlt = 99 Then P99.BackColor = psel
                If ausgewaehlt = 100 Then P100.BackColor = psel
                If ausgewaehlt = 101 Then P101.BackColor = psel
                If ausgewaehlt = 102 Then P102.BackColor = psel
                If ausgewaehlt = 103 Then P103.BackColor = psel
                If ausgewaehlt = 104 Then P104.BackColor = psel
                If ausgewaehlt = 105 Then P105.BackColor = psel
                If ausgewaehlt = 106 Then P106.BackColor = psel
                If ausgewaehlt = 107 Then P107.BackColor = psel
                If ausgewaehlt = 108 Then P108.BackColor = psel
                If ausgewaehlt = 109 Then P109.BackColor = psel
                If ausgewaehlt = 110 Then P110.BackColor = psel
                If ausgewaehlt = 111 Then P111.BackColor = psel
                If ausgewaehlt = 112 Then P112.BackColor = psel
                If ausgewaehlt = 113 Then P113.BackColor = psel
                If ausgewaehlt = 114 Then P114.BackColor = psel
                If ausgewaehlt = 115 Then P115.BackColor = psel
                If ausgewaehlt = 116 Then P116.BackColor = psel
                If ausgewaehlt = 117 Then P117.BackColor = psel
                If ausgewaehlt = 118 Then P118.BackColor = psel
                If ausgewaehlt = 119 Then P119.BackColor = psel
                ' The step runs inside the loop, so a loop that ends early through Exit For also
                ' ends the chance of highlighting. With ImagesVisibleUntil 100 and ausgewaehlt
                ' 120, P120 is not painted.
                If ausgewaehlt = 120 Then P120.BackColor = psel
                If ausgewaehlt = 121 Then P121.BackColor = psel
                If ausgewaehlt = 122 Then P122.BackColor = psel
                If ausgewaehlt = 123 Then P123.BackColor = psel
                If ausgewaehlt = 124 Then P124.BackColor = psel
                If ausgewaehlt = 125 Then P125.BackColor = psel
                If ausgewaehlt = 126 Then P126.BackColor = psel
                If ausgewaehlt = 127 Then P127.BackColor = psel
                If ausgewaehlt = 128 Then P128.BackColor = psel
                If ausgewaehlt = 129 Then P129.BackColor = psel
                If ausgewaehlt = 130 Then P130.BackColor = psel
                If ausgewaehlt = 131 Then P131.BackColor = psel
                If ausgewaehlt = 132 Then P132.BackColor = psel
                If ausgewaehlt = 133 Then P133.BackColor = psel
                If ausgewaehlt = 134 Then P134.BackColor = psel
                If ausgewaehlt = 135 Then P135.BackColor = psel
                If ausgewaehlt = 136 Then P136.BackColor = psel
                If ausgewaehlt = 137 Then P137.BackColor = psel
                If ausgewaehlt = 138 Then P138.BackColor = psel
                If ausgewaehlt = 139 Then P139.BackColor = psel
                If ausgewaehlt = 140 Then P140.BackColor = psel
                If ausgewaehlt = 141 Then P141.BackColor = psel
                If ausgewaehlt = 142 Then P142.BackColor = psel
                If ausgewaehlt = 143 Then P143.BackColor = psel
                If ausgewaehlt = 144 Then P144.BackColor = psel
                If ausgewaehlt = 145 Then P145.BackColor = psel
                If ausgewaehlt = 146 Then P146.BackColor = psel
                If ausgewaehlt = 147 Then P147.BackColor = psel
                If ausgewaehlt = 148 Then P148.BackColor = psel
                If ausgewaehlt = 149 Then P149.BackColor = psel
                ' Nothing clears a former ausgewaehlt panel on its own. A panel that was the
                ' current position in the last call loses psel only through the Transparent chain,
                ' when its pass comes round and its file is not in the basket.
                If ausgewaehlt = 150 Then P150.BackColor = psel
                If ausgewaehlt = 151 Then P151.BackColor = psel
                If ausgewaehlt = 152 Then P152.BackColor = psel
                If ausgewaehlt = 153 Then P153.BackColor = psel
                If ausgewaehlt = 154 Then P154.BackColor = psel
                If ausgewaehlt = 155 Then P155.BackColor = psel
                If ausgewaehlt = 156 Then P156.BackColor = psel
                If ausgewaehlt = 157 Then P157.BackColor = psel
                If ausgewaehlt = 158 Then P158.BackColor = psel
                If ausgewaehlt = 159 Then P159.BackColor = psel
                If ausgewaehlt = 160 Then P160.BackColor = psel
                If ausgewaehlt = 161 Then P161.BackColor = psel
                If ausgewaehlt = 162 Then P162.BackColor = psel
                If ausgewaehlt = 163 Then P163.BackColor = psel
                If ausgewaehlt = 164 Then P164.BackColor = psel
                If ausgewaehlt = 165 Then P165.BackColor = psel
                If ausgewaehlt = 166 Then P166.BackColor = psel
                If ausgewaehlt = 167 Then P167.BackColor = psel
                If ausgewaehlt = 168 Then P168.BackColor = psel
                If ausgewaehlt = 169 Then P169.BackColor = psel
                If ausgewaehlt = 170 Then P170.BackColor = psel
                If ausgewaehlt = 171 Then P171.BackColor = psel
                If ausgewaehlt = 172 Then P172.BackColor = psel
                If ausgewaehlt = 173 Then P173.BackColor = psel
                If ausgewaehlt = 174 Then P174.BackColor = psel
                If ausgewaehlt = 175 Then P175.BackColor = psel
                If ausgewaehlt = 176 Then P176.BackColor = psel
                If ausgewaehlt = 177 Then P177.BackColor = psel
                If ausgewaehlt = 178 Then P178.BackColor = psel
                If ausgewaehlt = 179 Then P179.BackColor = psel
                ' Example: ausgewaehlt 180 with ImagesStart 200 highlights P180, the panel for
                ' Dateien item 380. This needs Dateien to hold more than 380 items and
                ' ImagesVisibleUntil to be at least 180.
                If ausgewaehlt = 180 Then P180.BackColor = psel
                If ausgewaehlt = 181 Then P181.BackColor = psel
                If ausgewaehlt = 182 Then P182.BackColor = psel
                If ausgewaehlt = 183 Then P183.BackColor = psel
                If ausgewaehlt = 184 Then P184.BackColor = psel
                If ausgewaehlt = 185 Then P185.BackColor = psel
                If ausgewaehlt = 186 Then P186.BackColor = psel
                If ausgewaehlt = 187 Then P187.BackColor = psel
                If ausgewaehlt = 188 Then P188.BackColor = psel
                If ausgewaehlt = 189 Then P189.BackColor = psel
                If ausgewaehlt = 190 Then P190.BackColor = psel
                If ausgewaehlt = 191 Then P191.BackColor = psel
                If ausgewaehlt = 192 Then P192.BackColor = psel
                If ausgewaehlt = 193 Then P193.BackColor = psel
                If ausgewaehlt = 194 Then P194.BackColor = psel
                If ausgewaehlt = 195 Then P195.BackColor = psel
                If ausgewaehlt = 196 Then P196.BackColor = psel
                If ausgewaehlt = 197 Then P197.BackColor = psel
                If ausgewaehlt = 198 Then P198.BackColor = psel
                ' Last line of the chain. After it the pass ends, and on the next position
                ' select1, imagekb and imagealreadyselected are set up again from their
                ' initializers.
                If ausgewaehlt = 199 Then P199.BackColor = psel

            End If

        Next


    End Sub

End Class
