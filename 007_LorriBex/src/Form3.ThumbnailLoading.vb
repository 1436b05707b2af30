Imports System.Text
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Math
Imports Microsoft.Win32
Imports exiftool.ExifTool
Imports ExtendedControls
Imports System.Drawing.Imaging
Imports System.Timers
Imports WIA
Imports System.Windows
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Drawing.Drawing2D
Partial Public Class Form3
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills the picture boxes P0 to P199 with thumbnails of Form4.Dateien, starting at ImagesStart
    ''' and using the cache folder in Form4.Thumbnails. It then sets the scroll bar and the state
    ''' for the repeat guard. It works on the controls directly, so it must run on the UI thread.
    ''' </summary>
    Sub LoadImages()

        ' Every failing statement is skipped and execution goes on with the next one. A missing
        ' .info file, an undecodable image or an index past the end of Form4.Dateien therefore
        ' never stops the loop. The cache check depends on this. When the .info read fails, j
        ' stays empty and CDate fails on the comparison line. The failed line counts as not taken,
        ' so its GoTo is skipped and the cached files are deleted and rebuilt.
        On Error Resume Next

        ' A set flag swallows exactly one call and is cleared, so the next call loads normally.
        If noStartRepeat = 1 Then
            noStartRepeat = 0
            ' Leaving here happens before any slot is reset. The grid, its tooltips, the scroll
            ' bar, lastImgPos and lastImgTimer all keep their values from the previous load.
            ' ListView1's visibility is not changed either, whereas the repeat guard below does
            ' change it.
            Exit Sub
        End If

        ' A repeated call for the same start within 750 ms of the last finished load only shows
        ' the list and returns. The finish time is stamped at 1197. Resetting both markers to -99
        ' makes this guard fire once: the call after it loads normally. The times here and at 354,
        ' 1197 and 1200 are all milliseconds since the same fixed UTC point, so they compare
        ' directly.
        If Me.lastImgPos = Me.ImagesStart Then
            ' lastImgTimer holds the moment the previous load finished, in milliseconds. If that
            ' load ended at 1,000,000 and this call comes at 1,000,400, the left side is
            ' 1,000,750, which is larger, so the call returns without loading. A call at 1,000,800
            ' finds the left side smaller and loads the page again. If ImagesStart differs from
            ' lastImgPos, this time test never runs.
            If (lastImgTimer + 750) > ((Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds) Then
                Me.lastImgPos = (-99)
                lastImgTimer = (-99)
                ' The skipped call still makes ListView1 visible, just as a completed load does at
                ' its end. A caller that hides the list before calling therefore finds it shown
                ' again on both paths.
                Me.ListView1.Visible = True
                Exit Sub
            End If
        End If
        ' A previous call may have shrunk ImagesVisibleUntil at the end of the list (1176).
        ' Restoring it from the saved copy gives each load a full page again.
        ImagesVisibleUntil = ImagesVisibleUntilCopy
        ' tempField is the one scratch image that every pass below decodes, turns and scales into
        ' before the result goes to a slot. It is reset together with the slots so that the new
        ' page starts from the blank picture.
        Form4.tempField.Image = Form4.Clear.Image
        ' All 200 slots are blanked, not only the ones this page will fill. When the list ends
        ' partway through the page, the unused slots therefore show the Clear image instead of
        ' thumbnails left from the previous page. Each slot gets the same Clear image object,
        ' because Image is a reference type.
        P0.Image = Form4.Clear.Image
        P1.Image = Form4.Clear.Image
        P2.Image = Form4.Clear.Image
        P3.Image = Form4.Clear.Image
        P4.Image = Form4.Clear.Image
        P5.Image = Form4.Clear.Image
        P6.Image = Form4.Clear.Image
        P7.Image = Form4.Clear.Image
        P8.Image = Form4.Clear.Image
        P9.Image = Form4.Clear.Image
        P10.Image = Form4.Clear.Image
        P11.Image = Form4.Clear.Image
        P12.Image = Form4.Clear.Image
        P13.Image = Form4.Clear.Image
        P14.Image = Form4.Clear.Image
        P15.Image = Form4.Clear.Image
        P16.Image = Form4.Clear.Image
        P17.Image = Form4.Clear.Image
        P18.Image = Form4.Clear.Image
        P19.Image = Form4.Clear.Image
        P20.Image = Form4.Clear.Image
        P21.Image = Form4.Clear.Image
        P22.Image = Form4.Clear.Image
        P23.Image = Form4.Clear.Image
        P24.Image = Form4.Clear.Image
        P25.Image = Form4.Clear.Image
        P26.Image = Form4.Clear.Image
        P27.Image = Form4.Clear.Image
        P28.Image = Form4.Clear.Image
        P29.Image = Form4.Clear.Image
        P30.Image = Form4.Clear.Image
        P31.Image = Form4.Clear.Image
        P32.Image = Form4.Clear.Image
        P33.Image = Form4.Clear.Image
        P34.Image = Form4.Clear.Image
        P35.Image = Form4.Clear.Image
        P36.Image = Form4.Clear.Image
        P37.Image = Form4.Clear.Image
        P38.Image = Form4.Clear.Image
        P39.Image = Form4.Clear.Image
        P40.Image = Form4.Clear.Image
        P41.Image = Form4.Clear.Image
        P42.Image = Form4.Clear.Image
        P43.Image = Form4.Clear.Image
        P44.Image = Form4.Clear.Image
        P45.Image = Form4.Clear.Image
        P46.Image = Form4.Clear.Image
        P47.Image = Form4.Clear.Image
        P48.Image = Form4.Clear.Image
        P49.Image = Form4.Clear.Image
        P50.Image = Form4.Clear.Image
        P51.Image = Form4.Clear.Image
        P52.Image = Form4.Clear.Image
        P53.Image = Form4.Clear.Image
        P54.Image = Form4.Clear.Image
        P55.Image = Form4.Clear.Image
        P56.Image = Form4.Clear.Image
        P57.Image = Form4.Clear.Image
        P58.Image = Form4.Clear.Image
        P59.Image = Form4.Clear.Image
        P60.Image = Form4.Clear.Image
        P61.Image = Form4.Clear.Image
        P62.Image = Form4.Clear.Image
        P63.Image = Form4.Clear.Image
        P64.Image = Form4.Clear.Image
        P65.Image = Form4.Clear.Image
        P66.Image = Form4.Clear.Image
        P67.Image = Form4.Clear.Image
        P68.Image = Form4.Clear.Image
        P69.Image = Form4.Clear.Image
        P70.Image = Form4.Clear.Image
        P71.Image = Form4.Clear.Image
        P72.Image = Form4.Clear.Image
        P73.Image = Form4.Clear.Image
        P74.Image = Form4.Clear.Image
        P75.Image = Form4.Clear.Image
        P76.Image = Form4.Clear.Image
        P77.Image = Form4.Clear.Image
        P78.Image = Form4.Clear.Image
        P79.Image = Form4.Clear.Image
        P80.Image = Form4.Clear.Image
        P81.Image = Form4.Clear.Image
        P82.Image = Form4.Clear.Image
        P83.Image = Form4.Clear.Image
        P84.Image = Form4.Clear.Image
        P85.Image = Form4.Clear.Image
        P86.Image = Form4.Clear.Image
        P87.Image = Form4.Clear.Image
        P88.Image = Form4.Clear.Image
        P89.Image = Form4.Clear.Image
        P90.Image = Form4.Clear.Image
        P91.Image = Form4.Clear.Image
        P92.Image = Form4.Clear.Image
        P93.Image = Form4.Clear.Image
        P94.Image = Form4.Clear.Image
        P95.Image = Form4.Clear.Image
        P96.Image = Form4.Clear.Image
        P97.Image = Form4.Clear.Image
        P98.Image = Form4.Clear.Image
        P99.Image = Form4.Clear.Image
        P100.Image = Form4.Clear.Image
        P101.Image = Form4.Clear.Image
        P102.Image = Form4.Clear.Image
        P103.Image = Form4.Clear.Image
        P104.Image = Form4.Clear.Image
        P105.Image = Form4.Clear.Image
        P106.Image = Form4.Clear.Image
        P107.Image = Form4.Clear.Image
        P108.Image = Form4.Clear.Image
        P109.Image = Form4.Clear.Image
        P110.Image = Form4.Clear.Image
        P111.Image = Form4.Clear.Image
        P112.Image = Form4.Clear.Image
        P113.Image = Form4.Clear.Image
        P114.Image = Form4.Clear.Image
        P115.Image = Form4.Clear.Image
        P116.Image = Form4.Clear.Image
        P117.Image = Form4.Clear.Image
        P118.Image = Form4.Clear.Image
        P119.Image = Form4.Clear.Image
        P120.Image = Form4.Clear.Image
        P121.Image = Form4.Clear.Image
        P122.Image = Form4.Clear.Image
        P123.Image = Form4.Clear.Image
        P124.Image = Form4.Clear.Image
        P125.Image = Form4.Clear.Image
        P126.Image = Form4.Clear.Image
        P127.Image = Form4.Clear.Image
        P128.Image = Form4.Clear.Image
        P129.Image = Form4.Clear.Image
        P130.Image = Form4.Clear.Image
        P131.Image = Form4.Clear.Image
        P132.Image = Form4.Clear.Image
        P133.Image = Form4.Clear.Image
        P134.Image = Form4.Clear.Image
        P135.Image = Form4.Clear.Image
        P136.Image = Form4.Clear.Image
        P137.Image = Form4.Clear.Image
        P138.Image = Form4.Clear.Image
        P139.Image = Form4.Clear.Image
        P140.Image = Form4.Clear.Image
        P141.Image = Form4.Clear.Image
        P142.Image = Form4.Clear.Image
        P143.Image = Form4.Clear.Image
        P144.Image = Form4.Clear.Image
        P145.Image = Form4.Clear.Image
        P146.Image = Form4.Clear.Image
        P147.Image = Form4.Clear.Image
        P148.Image = Form4.Clear.Image
        P149.Image = Form4.Clear.Image
        P150.Image = Form4.Clear.Image
        P151.Image = Form4.Clear.Image
        P152.Image = Form4.Clear.Image
        P153.Image = Form4.Clear.Image
        P154.Image = Form4.Clear.Image
        P155.Image = Form4.Clear.Image
        P156.Image = Form4.Clear.Image
        P157.Image = Form4.Clear.Image
        P158.Image = Form4.Clear.Image
        P159.Image = Form4.Clear.Image
        P160.Image = Form4.Clear.Image
        P161.Image = Form4.Clear.Image
        P162.Image = Form4.Clear.Image
        P163.Image = Form4.Clear.Image
        P164.Image = Form4.Clear.Image
        P165.Image = Form4.Clear.Image
        P166.Image = Form4.Clear.Image
        P167.Image = Form4.Clear.Image
        P168.Image = Form4.Clear.Image
        P169.Image = Form4.Clear.Image
        P170.Image = Form4.Clear.Image
        P171.Image = Form4.Clear.Image
        P172.Image = Form4.Clear.Image
        P173.Image = Form4.Clear.Image
        P174.Image = Form4.Clear.Image
        P175.Image = Form4.Clear.Image
        P176.Image = Form4.Clear.Image
        P177.Image = Form4.Clear.Image
        P178.Image = Form4.Clear.Image
        P179.Image = Form4.Clear.Image
        P180.Image = Form4.Clear.Image
        P181.Image = Form4.Clear.Image
        P182.Image = Form4.Clear.Image
        P183.Image = Form4.Clear.Image
        P184.Image = Form4.Clear.Image
        P185.Image = Form4.Clear.Image
        P186.Image = Form4.Clear.Image
        P187.Image = Form4.Clear.Image
        P188.Image = Form4.Clear.Image
        P189.Image = Form4.Clear.Image
        P190.Image = Form4.Clear.Image
        P191.Image = Form4.Clear.Image
        P192.Image = Form4.Clear.Image
        P193.Image = Form4.Clear.Image
        P194.Image = Form4.Clear.Image
        P195.Image = Form4.Clear.Image
        P196.Image = Form4.Clear.Image
        P197.Image = Form4.Clear.Image
        P198.Image = Form4.Clear.Image
        ' This run of slots has to match the 200-way branch inside the loop and the loop's upper
        ' bound of ImagesStart + 199. Adding or removing a slot means changing all three places.
        P199.Image = Form4.Clear.Image
        ' This paints the cleared grid before the slow loop, so old thumbnails do not stay visible
        ' while new ones load.
        Me.Refresh()

        ' i holds the source's creation time as text. Assigning a Date to a String converts it
        ' with the current culture, so the tooltip shows the date in the user's regional format.
        Dim i As String
        ' j receives the first line of the .info file, which is the stored last-write time. It is
        ' used only by the cache test, which parses it with CDate.
        Dim j As String
        ' k is the "WxH" text for the tooltip. Depending on the path a pass takes, it comes either
        ' from the .info file or from the decoded image.
        Dim k As String
        ' l holds the stored byte count. As a Long it can hold sizes above 2 GB, and FileLen also
        ' returns a Long, so the cache test compares two values of the same type.
        Dim l As Long
        ' m is the slot counter. It advances once at the end of every pass, whether the pass used
        ' the cache, failed to decode, or built a new thumbnail, so in each pass slot m receives
        ' list entry ImagesStart + m.
        Dim m As Integer = 0
        ' At most 200 passes run, one per slot. The loop normally stops earlier through one of the
        ' two Exit For tests at its bottom: a full page ends at ImagesVisibleUntil, and a short
        ' list ends at its last entry. For example, ImagesStart 96 with ImagesVisibleUntil 47
        ' covers list entries 96 to 143.
        For x = ImagesStart To (ImagesStart + 199)
            ' Each list item's text is treated as a full file path. The same text is used for the
            ' cache name, the file reads, the size lookup and the tooltip below.
            Dim fTime As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(Form4.Dateien.Items(x).ToString)
            ' i is the creation time, shown in the tooltip in the current culture's format. The
            ' cache test uses the last-write time instead, so the two can differ.
            i = fTime.CreationTime
            ' xstring is turned into the flat cache name below. Every later access to the source
            ' file reads the path from the list again, not from this variable.
            Dim xstring As String = Form4.Dateien.Items(x).ToString
            ' Cache names are the full source path with "\" and ":" turned into "-". For example,
            ' C:\Photos\a.jpg becomes C--Photos-a.jpg. The .info file uses the same name plus
            ' ".info".
            xstring = Replace(xstring, "\", "-")
            ' Only these two characters are replaced, so the cache name keeps the source's
            ' extension and all other characters. A network path such as \\host\share\a.jpg
            ' becomes --host-share-a.jpg. The result is appended straight to Form4.Thumbnails.Text
            ' with no separator in between, so that text has to end with a backslash for the cache
            ' files to land inside the folder.
            xstring = Replace(xstring, ":", "-")
            ' j is reset for every file, so a failed read cannot carry the previous file's cache
            ' time into the check at 265.
            j = ""
            ' With No_TnCache set to 1, the cache is neither read nor deleted here, and 346 skips
            ' writing it. Every thumbnail is then built from the source. The default "0" leaves
            ' caching on.
            If GetSetting("Operation Center x64 Platform", "Settings", "No_TnCache", CStr(0)) = 1 Then GoTo neu
            ' File number 1 is fixed, so FileClose(1) must run before the next file opens it. When
            ' the open fails, all three reads fail too and j, k and l keep their reset values.
            FileOpen(1, Form4.Thumbnails.Text & xstring & ".info", OpenMode.Input)
            ' The three lines are read in the order the rebuild path writes them: the last-write
            ' time, then the "WxH" dimensions, then the byte length. If the .info file does not
            ' exist, FileOpen fails, this read fails too, and j stays empty.
            j = LineInput(1)
            ' k receives the stored "WxH" line. On the cached path it is what the tooltip shows,
            ' because the PNG itself is only thumbnail-sized.
            k = ""
            ' k is reset right before this read. A .info file with only one line therefore leaves
            ' k empty, and the tooltip then has no resolution or size block, even when the
            ' thumbnail itself comes from the cache.
            k = LineInput(1)
            ' -1 never equals a real file length, so a .info file with fewer than three lines
            ' fails the check at 265.
            l = -1
            ' LineInput returns text, which is converted to Long on assignment. A third line that
            ' is not a whole number fails that conversion, so l keeps -1 and the cache test cannot
            ' match.
            l = LineInput(1)
            ' FileClose runs whether or not the reads succeeded, so file number 1 is free before
            ' the next pass opens it. If FileOpen itself failed, this close fails as well and is
            ' skipped.
            FileClose(1)
            ' The cached thumbnail is reused only when two things match. The stored time must
            ' equal the file's last-write time to the minute, because only short date and short
            ' time are compared. The stored length must equal the current byte count. A file
            ' rewritten within the same minute at the same length keeps its old thumbnail. Both
            ' sides are formatted with the current culture, as was the stored line when 350 wrote
            ' it.
            If FormatDateTime(CDate(j), DateFormat.ShortDate) & " " & FormatDateTime(CDate(j), DateFormat.ShortTime) = FormatDateTime(FileDateTime(Form4.Dateien.Items(x).ToString), DateFormat.ShortDate) & " " & FormatDateTime(FileDateTime(Form4.Dateien.Items(x).ToString), DateFormat.ShortTime) And FileLen(Form4.Dateien.Items(x).ToString) = l Then GoTo load
            ' Both cache files are deleted together. After that, the existence test at 269 fails
            ' and the thumbnail is rebuilt from the source.
            If IO.File.Exists(Form4.Thumbnails.Text & xstring) Then My.Computer.FileSystem.DeleteFile(Form4.Thumbnails.Text & xstring)
            ' The .info file is removed after the PNG. On the rebuild path both files are written
            ' again together while caching is on, so after a rebuild the pair describes the same
            ' source state.
            If IO.File.Exists(Form4.Thumbnails.Text & xstring & ".info") Then My.Computer.FileSystem.DeleteFile(Form4.Thumbnails.Text & xstring & ".info")
load:
            ' This is reached both after a matching check and after the deletions. Only the PNG's
            ' existence decides between cached and rebuilt, so a matching .info whose PNG is gone
            ' also leads to a rebuild.
            If My.Computer.FileSystem.FileExists(Form4.Thumbnails.Text & xstring) Then
                ' fs10 is opened read-only on the cached PNG, whose name is the flattened source
                ' path with no extra extension.
                Dim fs10 As FileStream
                fs10 = New FileStream(Form4.Thumbnails.Text & xstring, FileMode.Open, FileAccess.Read)
                Using cached As Image = System.Drawing.Image.FromStream(fs10)
                    ' New Bitmap(cached) draws the decoded PNG into a bitmap of its own, so the
                    ' copy does not depend on fs10. This lets the Using block dispose the decoded
                    ' image and the stream close right after, while tempField keeps the
                    ' independent copy.
                    Form4.tempField.Image = New Bitmap(cached)
                End Using
                ' Closing the cache stream here releases the PNG file. A later load can then
                ' delete or overwrite it when the source has changed.
                fs10.Close()
                ' The cached PNG is already turned and scaled, so orientation handling and
                ' resizing are skipped.
                GoTo weiter
            End If
' This label is reached in two ways: by the jump taken when No_TnCache is 1, and by falling
' through when no cached PNG exists. Either way the thumbnail is built from the source file.
neu:
            ' Encoding.Default is the system's ANSI code page. It is used only to turn the
            ' orientation tag's first byte into a character that Asc can read back as a number.
            Dim enc As System.Text.Encoding = System.Text.Encoding.Default

            ' Clearing Err makes the test at 284 see only errors from opening and decoding this
            ' file, not ones left over from the cache read.
            Err.Clear()
            Dim fs As FileStream
            ' The source is opened read-only. This FileStream constructor shares the file for
            ' reading only, so other programs can still read the image while it is open, but
            ' cannot write to it.
            fs = New FileStream(Form4.Dateien.Items(x).ToString, FileMode.Open, FileAccess.Read)
            ' The second False skips full validation of the image data, so a damaged file may only
            ' fail once it is drawn. GDI+ may keep reading from fs while the decoded image is in
            ' use. That is why fs stays open until 362, after rotation and thumbnail drawing are
            ' done.
            Form4.tempField.Image = System.Drawing.Image.FromStream(fs, False, False)

            ' A file that cannot be opened or decoded gets the blank Clear image in its slot. Its
            ' tooltip still shows the name and creation time.
            If Err.Number > 0 Then
                ' The blank stands in for a decoded image. The jump skips scaling and the cache
                ' write, so no cache files are created for this source, and every later load tries
                ' to decode it again from the file.
                Form4.tempField.Image = Form4.Clear.Image
                GoTo weiter
            End If
            ' Only the EXIF Orientation tag (0x112) is acted on, and only its values 3, 6, 8 and
            ' 9. Any other value leaves the image as decoded. Each turn draws into a new bitmap
            ' through a three-point mapping. The three points are where the source's top-left,
            ' top-right and bottom-left corners land.
            For Each objItem In Form4.tempField.Image.PropertyItems
                ' ToString("X") writes the tag ID in upper-case hexadecimal with no prefix, so the
                ' orientation tag, ID 274, gives "112". Other tags, such as ID 306, give "132" and
                ' are passed over.
                If objItem.Id.ToString("X").Equals("112") Then
                    ' The tag holds a two-byte value, and Len - 1 bytes is just its first byte.
                    ' Asc returns that byte's number, because codes below 32 are the same in every
                    ' ANSI code page that Encoding.Default can be.
                    Dim pos As Byte = Asc(enc.GetString(objItem.Value, 0, objItem.Len - 1))
                    ' Value 3 gives a half turn. The top-left corner lands at (W, H), so the
                    ' output keeps the source size.
                    If pos = 3 Then
                        ' For a 4000x3000 source the three points are (4000, 3000), (0, 3000) and
                        ' (4000, 0). The top-right corner goes to the bottom-left and the
                        ' bottom-left goes to the top-right, which turns the picture by 180
                        ' degrees.
                        Dim ma = {New Point(Form4.tempField.Image.Width, Form4.tempField.Image.Height),
                New Point(0, Form4.tempField.Image.Height),
                New Point(Form4.tempField.Image.Width, 0)}
                        ' The new bitmap keeps the source's width and height, because a half turn
                        ' does not swap the sides.
                        Dim img As New Bitmap(Form4.tempField.Image.Width, Form4.tempField.Image.Height) 'custom bitmap (width,height) to your desire
                        ' The Using block disposes the Graphics as soon as the drawing is done, so
                        ' nothing still draws into the new bitmap when it replaces tempField's
                        ' image.
                        Using g As Graphics = Graphics.FromImage(img)
                            g.DrawImage(Form4.tempField.Image, ma)
                        End Using
                        ' The decoded image is disposed before the turned copy replaces it, so
                        ' each pass holds only one full-size picture at a time. The source stream
                        ' fs stays open, because it is closed only after scaling.
                        Form4.tempField.Image.Dispose()
                        Form4.tempField.Image = img
                    End If
                    ' Value 6 gives a quarter turn clockwise into an H x W bitmap. The top-left
                    ' corner lands at (H, 0), the new top-right corner, and the top-right corner
                    ' lands at (H, W). A 4000x3000 source becomes 3000x4000.
                    If pos = 6 Then
                        ' For a 4000x3000 source the points are (3000, 0), (3000, 4000) and (0,
                        ' 0). The bottom-left corner lands at the origin, so the former left edge
                        ' becomes the new top edge.
                        Dim ma = {New Point(Form4.tempField.Image.Height, 0),
                New Point(Form4.tempField.Image.Height, Form4.tempField.Image.Width),
                New Point(0, 0)}
                        ' Width and height are passed swapped, so the bitmap is H wide and W high.
                        ' A 4000x3000 source gives a 3000-wide, 4000-high bitmap.
                        Dim img As New Bitmap(Form4.tempField.Image.Height, Form4.tempField.Image.Width) 'custom bitmap (width,height) to your desire
                        Using g As Graphics = Graphics.FromImage(img)
                            g.DrawImage(Form4.tempField.Image, ma)
                        End Using
                        Form4.tempField.Image.Dispose()
                        Form4.tempField.Image = img
                    End If
                    ' Values 8 and 9 both give a quarter turn counter-clockwise into an H x W
                    ' bitmap. The top-left corner lands at (0, W), the new bottom-left corner, and
                    ' the top-right corner lands at (0, 0).
                    If pos = 8 Or pos = 9 Then
                        ' For a 4000x3000 source the points are (0, 4000), (0, 0) and (3000,
                        ' 4000). The bottom-left corner lands at (H, W), the new bottom-right
                        ' corner, so the former left edge becomes the bottom edge.
                        Dim ma = {New Point(0, Form4.tempField.Image.Width),
                New Point(0, 0),
                New Point(Form4.tempField.Image.Height, Form4.tempField.Image.Width)}
                        ' As with value 6, the sides are swapped, so a 4000x3000 source becomes a
                        ' 3000x4000 bitmap.
                        Dim img As New Bitmap(Form4.tempField.Image.Height, Form4.tempField.Image.Width) 'custom bitmap (width,height) to your desire
                        Using g As Graphics = Graphics.FromImage(img)
                            g.DrawImage(Form4.tempField.Image, ma)
                        End Using
                        Form4.tempField.Image.Dispose()
                        ' From here on tempField holds the upright picture. The width and height
                        ' read for scaling below, and for the "WxH" text, are those of the turned
                        ' image.
                        Form4.tempField.Image = img
                    End If
                End If
            Next objItem

            ' An image no larger than thumbnailSize in both directions keeps its own size.
            ' Otherwise the longer side becomes thumbnailSize and the other side is thumbnailSize
            ' divided by the longer/shorter ratio. A 4000x3000 image with thumbnailSize 200 gives 200 / 1.333 =
            ' 150. The Double result is rounded when it is stored in the Integer.
            Dim newWidth As Integer = Form4.tempField.Image.Width
            Dim newHeight As Integer = Form4.tempField.Image.Height
            ' The test uses Or, so a 180x300 image with thumbnailSize 200 is still scaled, because
            ' its height is over 200. An image whose longer side is exactly thumbnailSize keeps
            ' its own size.
            If (Form4.tempField.Image.Width > thumbnailSize Or Form4.tempField.Image.Height > thumbnailSize) Then
                ' A square image takes the Else branch and ends up thumbnailSize by thumbnailSize,
                ' because its ratio is 1.
                If Form4.tempField.Image.Width > Form4.tempField.Image.Height Then
                    newWidth = thumbnailSize
                    ' In VB, dividing two Integers with / gives a Double, so the ratio keeps its
                    ' fraction before it divides thumbnailSize. Only the final assignment to the
                    ' Integer rounds.
                    newHeight = thumbnailSize / (Form4.tempField.Image.Width / Form4.tempField.Image.Height)
                Else
                    ' For a 3000x4000 portrait with thumbnailSize 200, the height becomes 200 and
                    ' the width becomes 200 / (4000 / 3000) = 150.
                    newHeight = thumbnailSize
                    newWidth = thumbnailSize / (Form4.tempField.Image.Height / Form4.tempField.Image.Width)
                End If
            End If

            ' A new Bitmap starts fully transparent, so the margin left by the inset drawing stays
            ' clear in the saved PNG.
            Dim thumbnail As Bitmap = New Bitmap(newWidth, newHeight)
            ' The image is drawn about 4% in from every edge. For a 200x150 thumbnail the points
            ' are top-left (8, 6), top-right (192, 6) from 200 / 1.04 = 192.3, and bottom-left (8,
            ' 144) from 150 / 1.04 = 144.2. That fills a 184x138 area with the same 4:3 shape.
            Dim adjust As Point() =
        {(New Point((newWidth * 0.04), (newHeight * 0.04))),
        (New Point((newWidth / 1.04), (newHeight * 0.04))),
        (New Point((newWidth * 0.04), (newHeight / 1.04)))}

            ' The Graphics draws into the new thumbnail bitmap only. tempField still holds the
            ' full-size picture, and the cache write below takes its dimensions from it.
            Using TNgraphic As Graphics = Graphics.FromImage(thumbnail)
                ' DrawImage with three points scales the whole source into the shape those points
                ' describe, here an upright rectangle set in from the edges.
                TNgraphic.DrawImage(Form4.tempField.Image, adjust)
            End Using

            ' The setting is read again for every file, so a change made while a page is loading
            ' applies from the next file on. A value that is not a number makes the comparison
            ' fail. Under the error handling above, the jump is then skipped and the cache is
            ' written.
            If GetSetting("Operation Center x64 Platform", "Settings", "No_TnCache", CStr(0)) = 1 Then GoTo weiter1

            ' The cache file keeps the source's name and extension, for example C--Photos-a.jpg,
            ' but it holds PNG data. It is read back with Image.FromStream, which goes by the
            ' file's content, not its name.
            thumbnail.Save(Form4.Thumbnails.Text & xstring, System.Drawing.Imaging.ImageFormat.Png)
            ' File number 8 is used here, separate from the number 1 used for reading above.
            ' OpenMode.Output creates the file, or empties it if it already exists.
            FileOpen(8, Form4.Thumbnails.Text & xstring & ".info", OpenMode.Output)
            ' FileDateTime returns the last-write time. The cache test compares this stored value
            ' on the next load, not the creation time shown in the tooltip.
            PrintLine(8, FileDateTime(Form4.Dateien.Items(x).ToString))
            ' This is written before 359 swaps in the thumbnail, so this line and k hold the
            ' turned full-size dimensions, not the thumbnail size. A portrait photo stored as
            ' 4000x3000 with orientation 6 is recorded as 3000x4000.
            PrintLine(8, Form4.tempField.Image.Width.ToString & "x" & Form4.tempField.Image.Height.ToString)
            ' The third line is the source's byte count. It is read back into l and compared with
            ' FileLen on the next load.
            PrintLine(8, FileLen(Form4.Dateien.Items(x).ToString))
            ' Closing number 8 here frees it for the next pass, which reopens it for a different
            ' file.
            FileClose(8)
            ' This is stamped only when a thumbnail was newly written to the cache, not for cached
            ' or uncached loads.
            waitAfterRefreshTimer = ((Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds)

weiter1:
            ' This is also reached when No_TnCache skips the write, so the tooltip still gets the
            ' resolution.
            k = Form4.tempField.Image.Width.ToString & "x" & Form4.tempField.Image.Height.ToString

            ' From here on, tempField holds the thumbnail, which the slot receives below.
            Form4.tempField.Image.Dispose()
            ' The scaled bitmap now lives in tempField and is handed to the slot below. It is not
            ' disposed, because the picture box goes on showing it. The next pass puts a new image
            ' into tempField by assignment and does not dispose this one.
            Form4.tempField.Image = thumbnail

' Three paths meet here: a cached thumbnail, a source that failed to open or decode, and a freshly
' built thumbnail. On each of them, tempField holds the image the slot will show.
weiter:
            ' The source stream is closed only here, after all drawing from the decoded image is
            ' finished.
            fs.Close()
            ' The size in the tooltip comes from the source file itself, not from the cached PNG
            ' or the thumbnail bitmap.
            Dim smallImage As New FileInfo(Form4.Dateien.Items(x).ToString)
            ' resolution stays empty unless k holds dimensions. The tooltip then has just the file
            ' name and the creation time.
            Dim resolution As String = ""
            ' An empty k leaves out the resolution and size lines. A lang value of "1" gives
            ' English labels; any other value gives German.
            If k = "" Then
            ElseIf Form4.lang.Text = "1" Then
                ' The size is shown in whole KB, truncated. 2,560,000 bytes shows 2500 KB, and
                ' anything under 1024 bytes shows 0 KB.
                resolution = vbNewLine & k & " pixels" & vbNewLine & Fix((CDbl(smallImage.Length.ToString) / 1024)).ToString & " KB"
            Else
                ' Only the word after the dimensions differs between the two languages. The KB
                ' figure is worked out the same way in both branches.
                resolution = vbNewLine & k & " Pixel" & vbNewLine & Fix((CDbl(smallImage.Length.ToString) / 1024)).ToString & " KB"
            End If

            ' m is the slot index from 0 to 199 and selects P0 to P199. The tooltip holds the bare
            ' file name, the optional resolution block and the creation time. Each Refresh paints
            ' its slot at once, so thumbnails appear one by one while this loop keeps the UI
            ' thread busy.
            If m = 0 Then
                ' The picture box receives the image object held in tempField. tempField is later
                ' given a new image rather than having this one disposed, so the slot's picture
                ' stays usable after the loop moves on.
                P0.Image = Form4.tempField.Image
                ' Dir with a full path and FileAttribute.Normal returns just the file name, for
                ' example a.jpg for C:\Photos\a.jpg, so the tooltip does not repeat the folder.
                toolTip1.SetToolTip(Me.P0, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P0.Refresh()
            ElseIf m = 1 Then
                ' Every branch follows the same three steps as slot 0: image, tooltip, repaint.
                ' Slot n shows list entry ImagesStart + n, so with ImagesStart 96 this slot shows
                ' entry 97.
                P1.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P1, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P1.Refresh()
            ElseIf m = 2 Then
                P2.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P2, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P2.Refresh()
            ElseIf m = 3 Then
                P3.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P3, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P3.Refresh()
            ElseIf m = 4 Then
                P4.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P4, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P4.Refresh()
            ElseIf m = 5 Then
                P5.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P5, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P5.Refresh()
            ElseIf m = 6 Then
                P6.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P6, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P6.Refresh()
            ElseIf m = 7 Then
                P7.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P7, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P7.Refresh()
            ElseIf m = 8 Then
                P8.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P8, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P8.Refresh()
            ElseIf m = 9 Then
                P9.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P9, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P9.Refresh()
            ElseIf m = 10 Then
                P10.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P10, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P10.Refresh()
            ElseIf m = 11 Then
                P11.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P11, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P11.Refresh()
            ElseIf m = 12 Then
                P12.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P12, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P12.Refresh()
            ElseIf m = 13 Then
                P13.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P13, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P13.Refresh()
            ElseIf m = 14 Then
                P14.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P14, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P14.Refresh()
            ElseIf m = 15 Then
                P15.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P15, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P15.Refresh()
            ElseIf m = 16 Then
                P16.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P16, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P16.Refresh()
            ElseIf m = 17 Then
                P17.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P17, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P17.Refresh()
            ElseIf m = 18 Then
                P18.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P18, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P18.Refresh()
            ElseIf m = 19 Then
                P19.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P19, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P19.Refresh()
            ElseIf m = 20 Then
                P20.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P20, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P20.Refresh()
            ElseIf m = 21 Then
                P21.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P21, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P21.Refresh()
            ElseIf m = 22 Then
                P22.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P22, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P22.Refresh()
            ElseIf m = 23 Then
                P23.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P23, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P23.Refresh()
            ElseIf m = 24 Then
                P24.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P24, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P24.Refresh()
            ElseIf m = 25 Then
                P25.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P25, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P25.Refresh()
            ElseIf m = 26 Then
                P26.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P26, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P26.Refresh()
            ElseIf m = 27 Then
                P27.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P27, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P27.Refresh()
            ElseIf m = 28 Then
                P28.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P28, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P28.Refresh()
            ElseIf m = 29 Then
                P29.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P29, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P29.Refresh()
            ElseIf m = 30 Then
                P30.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P30, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P30.Refresh()
            ElseIf m = 31 Then
                P31.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P31, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P31.Refresh()
            ElseIf m = 32 Then
                P32.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P32, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P32.Refresh()
            ElseIf m = 33 Then
                P33.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P33, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P33.Refresh()
            ElseIf m = 34 Then
                P34.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P34, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P34.Refresh()
            ElseIf m = 35 Then
                P35.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P35, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P35.Refresh()
            ElseIf m = 36 Then
                P36.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P36, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P36.Refresh()
            ElseIf m = 37 Then
                P37.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P37, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P37.Refresh()
            ElseIf m = 38 Then
                P38.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P38, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P38.Refresh()
            ElseIf m = 39 Then
                P39.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P39, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P39.Refresh()
            ElseIf m = 40 Then
                P40.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P40, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P40.Refresh()
            ElseIf m = 41 Then
                P41.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P41, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P41.Refresh()
            ElseIf m = 42 Then
                P42.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P42, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P42.Refresh()
            ElseIf m = 43 Then
                P43.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P43, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P43.Refresh()
            ElseIf m = 44 Then
                P44.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P44, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P44.Refresh()
            ElseIf m = 45 Then
                P45.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P45, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P45.Refresh()
            ElseIf m = 46 Then
                P46.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P46, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P46.Refresh()
            ElseIf m = 47 Then
                ' With ImagesVisibleUntil at 47, this is the last slot filled on a full page. The
                ' increment after the branch makes m 48, which is greater than 47, so the loop
                ' stops and slots 48 to 199 keep the Clear image.
                P47.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P47, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P47.Refresh()
            ElseIf m = 48 Then
                P48.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P48, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P48.Refresh()
            ElseIf m = 49 Then
                P49.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P49, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P49.Refresh()
            ElseIf m = 50 Then
                P50.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P50, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P50.Refresh()
            ElseIf m = 51 Then
                P51.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P51, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P51.Refresh()
            ElseIf m = 52 Then
                P52.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P52, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P52.Refresh()
            ElseIf m = 53 Then
                P53.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P53, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P53.Refresh()
            ElseIf m = 54 Then
                P54.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P54, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P54.Refresh()
            ElseIf m = 55 Then
                P55.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P55, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P55.Refresh()
            ElseIf m = 56 Then
                P56.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P56, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P56.Refresh()
            ElseIf m = 57 Then
                P57.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P57, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P57.Refresh()
            ElseIf m = 58 Then
                P58.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P58, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P58.Refresh()
            ElseIf m = 59 Then
                P59.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P59, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P59.Refresh()
            ElseIf m = 60 Then
                P60.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P60, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P60.Refresh()
            ElseIf m = 61 Then
                P61.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P61, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P61.Refresh()
            ElseIf m = 62 Then
                P62.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P62, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P62.Refresh()
            ElseIf m = 63 Then
                P63.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P63, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P63.Refresh()
            ElseIf m = 64 Then
                P64.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P64, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P64.Refresh()
            ElseIf m = 65 Then
                P65.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P65, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P65.Refresh()
            ElseIf m = 66 Then
                P66.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P66, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P66.Refresh()
            ElseIf m = 67 Then
                P67.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P67, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P67.Refresh()
            ElseIf m = 68 Then
                P68.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P68, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P68.Refresh()
            ElseIf m = 69 Then
                P69.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P69, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P69.Refresh()
            ElseIf m = 70 Then
                P70.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P70, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P70.Refresh()
            ElseIf m = 71 Then
                P71.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P71, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P71.Refresh()
            ElseIf m = 72 Then
                P72.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P72, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P72.Refresh()
            ElseIf m = 73 Then
                P73.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P73, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P73.Refresh()
            ElseIf m = 74 Then
                P74.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P74, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P74.Refresh()
            ElseIf m = 75 Then
                P75.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P75, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P75.Refresh()
            ElseIf m = 76 Then
                P76.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P76, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P76.Refresh()
            ElseIf m = 77 Then
                P77.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P77, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P77.Refresh()
            ElseIf m = 78 Then
                P78.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P78, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P78.Refresh()
            ElseIf m = 79 Then
                P79.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P79, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P79.Refresh()
            ElseIf m = 80 Then
                P80.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P80, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P80.Refresh()
            ElseIf m = 81 Then
                P81.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P81, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P81.Refresh()
            ElseIf m = 82 Then
                P82.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P82, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P82.Refresh()
            ElseIf m = 83 Then
                P83.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P83, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P83.Refresh()
            ElseIf m = 84 Then
                P84.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P84, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P84.Refresh()
            ElseIf m = 85 Then
                P85.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P85, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P85.Refresh()
            ElseIf m = 86 Then
                P86.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P86, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P86.Refresh()
            ElseIf m = 87 Then
                P87.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P87, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P87.Refresh()
            ElseIf m = 88 Then
                P88.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P88, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P88.Refresh()
            ElseIf m = 89 Then
                P89.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P89, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P89.Refresh()
            ElseIf m = 90 Then
                P90.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P90, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P90.Refresh()
            ElseIf m = 91 Then
                P91.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P91, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P91.Refresh()
            ElseIf m = 92 Then
                P92.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P92, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P92.Refresh()
            ElseIf m = 93 Then
                P93.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P93, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P93.Refresh()
            ElseIf m = 94 Then
                P94.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P94, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P94.Refresh()
            ElseIf m = 95 Then
                P95.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P95, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P95.Refresh()
            ElseIf m = 96 Then
                P96.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P96, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P96.Refresh()
            ElseIf m = 97 Then
                P97.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P97, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P97.Refresh()
            ElseIf m = 98 Then
                P98.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P98, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P98.Refresh()
            ElseIf m = 99 Then
                P99.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P99, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P99.Refresh()
            ElseIf m = 100 Then
                ' Slot 100 is reached only when ImagesVisibleUntil is at least 100 and the list
                ' still has entries left. With ImagesStart 240 it shows entry 340.
                P100.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P100, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P100.Refresh()
            ElseIf m = 101 Then
                P101.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P101, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P101.Refresh()
            ElseIf m = 102 Then
                P102.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P102, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P102.Refresh()
            ElseIf m = 103 Then
                P103.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P103, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P103.Refresh()
            ElseIf m = 104 Then
                P104.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P104, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P104.Refresh()
            ElseIf m = 105 Then
                P105.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P105, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P105.Refresh()
            ElseIf m = 106 Then
                P106.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P106, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P106.Refresh()
            ElseIf m = 107 Then
                P107.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P107, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P107.Refresh()
            ElseIf m = 108 Then
                P108.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P108, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P108.Refresh()
            ElseIf m = 109 Then
                P109.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P109, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P109.Refresh()
            ElseIf m = 110 Then
                P110.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P110, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P110.Refresh()
            ElseIf m = 111 Then
                P111.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P111, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P111.Refresh()
            ElseIf m = 112 Then
                P112.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P112, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P112.Refresh()
            ElseIf m = 113 Then
                P113.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P113, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P113.Refresh()
            ElseIf m = 114 Then
                P114.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P114, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P114.Refresh()
            ElseIf m = 115 Then
                P115.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P115, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P115.Refresh()
            ElseIf m = 116 Then
                P116.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P116, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P116.Refresh()
            ElseIf m = 117 Then
                P117.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P117, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P117.Refresh()
            ElseIf m = 118 Then
                P118.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P118, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P118.Refresh()
            ElseIf m = 119 Then
                P119.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P119, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P119.Refresh()
            ElseIf m = 120 Then
                P120.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P120, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P120.Refresh()
            ElseIf m = 121 Then
                P121.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P121, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P121.Refresh()
            ElseIf m = 122 Then
                P122.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P122, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P122.Refresh()
            ElseIf m = 123 Then
                P123.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P123, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P123.Refresh()
            ElseIf m = 124 Then
                P124.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P124, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P124.Refresh()
            ElseIf m = 125 Then
                P125.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P125, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P125.Refresh()
            ElseIf m = 126 Then
                P126.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P126, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P126.Refresh()
            ElseIf m = 127 Then
                P127.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P127, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P127.Refresh()
            ElseIf m = 128 Then
                P128.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P128, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P128.Refresh()
            ElseIf m = 129 Then
                P129.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P129, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P129.Refresh()
            ElseIf m = 130 Then
                P130.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P130, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P130.Refresh()
            ElseIf m = 131 Then
                P131.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P131, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P131.Refresh()
            ElseIf m = 132 Then
                P132.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P132, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P132.Refresh()
            ElseIf m = 133 Then
                P133.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P133, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P133.Refresh()
            ElseIf m = 134 Then
                P134.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P134, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P134.Refresh()
            ElseIf m = 135 Then
                P135.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P135, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P135.Refresh()
            ElseIf m = 136 Then
                P136.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P136, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P136.Refresh()
            ElseIf m = 137 Then
                P137.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P137, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P137.Refresh()
            ElseIf m = 138 Then
                P138.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P138, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P138.Refresh()
            ElseIf m = 139 Then
                P139.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P139, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P139.Refresh()
            ElseIf m = 140 Then
                P140.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P140, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P140.Refresh()
            ElseIf m = 141 Then
                P141.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P141, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P141.Refresh()
            ElseIf m = 142 Then
                P142.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P142, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P142.Refresh()
            ElseIf m = 143 Then
                P143.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P143, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P143.Refresh()
            ElseIf m = 144 Then
                P144.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P144, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P144.Refresh()
            ElseIf m = 145 Then
                P145.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P145, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P145.Refresh()
            ElseIf m = 146 Then
                P146.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P146, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P146.Refresh()
            ElseIf m = 147 Then
                P147.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P147, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P147.Refresh()
            ElseIf m = 148 Then
                P148.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P148, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P148.Refresh()
            ElseIf m = 149 Then
                P149.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P149, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P149.Refresh()
            ElseIf m = 150 Then
                P150.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P150, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P150.Refresh()
            ElseIf m = 151 Then
                P151.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P151, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P151.Refresh()
            ElseIf m = 152 Then
                P152.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P152, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P152.Refresh()
            ElseIf m = 153 Then
                P153.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P153, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P153.Refresh()
            ElseIf m = 154 Then
                P154.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P154, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P154.Refresh()
            ElseIf m = 155 Then
                P155.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P155, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P155.Refresh()
            ElseIf m = 156 Then
                P156.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P156, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P156.Refresh()
            ElseIf m = 157 Then
                P157.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P157, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P157.Refresh()
            ElseIf m = 158 Then
                P158.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P158, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P158.Refresh()
            ElseIf m = 159 Then
                P159.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P159, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P159.Refresh()
            ElseIf m = 160 Then
                P160.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P160, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P160.Refresh()
            ElseIf m = 161 Then
                P161.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P161, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P161.Refresh()
            ElseIf m = 162 Then
                P162.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P162, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P162.Refresh()
            ElseIf m = 163 Then
                P163.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P163, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P163.Refresh()
            ElseIf m = 164 Then
                P164.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P164, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P164.Refresh()
            ElseIf m = 165 Then
                P165.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P165, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P165.Refresh()
            ElseIf m = 166 Then
                P166.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P166, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P166.Refresh()
            ElseIf m = 167 Then
                P167.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P167, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P167.Refresh()
            ElseIf m = 168 Then
                P168.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P168, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P168.Refresh()
            ElseIf m = 169 Then
                P169.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P169, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P169.Refresh()
            ElseIf m = 170 Then
                P170.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P170, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P170.Refresh()
            ElseIf m = 171 Then
                P171.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P171, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P171.Refresh()
            ElseIf m = 172 Then
                P172.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P172, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P172.Refresh()
            ElseIf m = 173 Then
                P173.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P173, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P173.Refresh()
            ElseIf m = 174 Then
                P174.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P174, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P174.Refresh()
            ElseIf m = 175 Then
                P175.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P175, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P175.Refresh()
            ElseIf m = 176 Then
                P176.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P176, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P176.Refresh()
            ElseIf m = 177 Then
                P177.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P177, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P177.Refresh()
            ElseIf m = 178 Then
                P178.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P178, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P178.Refresh()
            ElseIf m = 179 Then
                P179.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P179, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P179.Refresh()
            ElseIf m = 180 Then
                P180.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P180, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P180.Refresh()
            ElseIf m = 181 Then
                P181.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P181, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P181.Refresh()
            ElseIf m = 182 Then
                P182.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P182, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P182.Refresh()
            ElseIf m = 183 Then
                P183.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P183, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P183.Refresh()
            ElseIf m = 184 Then
                P184.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P184, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P184.Refresh()
            ElseIf m = 185 Then
                P185.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P185, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P185.Refresh()
            ElseIf m = 186 Then
                P186.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P186, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P186.Refresh()
            ElseIf m = 187 Then
                P187.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P187, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P187.Refresh()
            ElseIf m = 188 Then
                P188.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P188, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P188.Refresh()
            ElseIf m = 189 Then
                P189.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P189, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P189.Refresh()
            ElseIf m = 190 Then
                P190.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P190, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P190.Refresh()
            ElseIf m = 191 Then
                P191.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P191, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P191.Refresh()
            ElseIf m = 192 Then
                P192.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P192, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P192.Refresh()
            ElseIf m = 193 Then
                P193.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P193, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P193.Refresh()
            ElseIf m = 194 Then
                P194.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P194, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P194.Refresh()
            ElseIf m = 195 Then
                P195.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P195, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P195.Refresh()
            ElseIf m = 196 Then
                P196.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P196, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P196.Refresh()
            ElseIf m = 197 Then
                P197.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P197, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P197.Refresh()
            ElseIf m = 198 Then
                P198.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P198, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P198.Refresh()
            ElseIf m = 199 Then
                ' This is the last slot. It is filled only when ImagesVisibleUntil is 199 or more
                ' and the list holds at least ImagesStart + 200 entries. After it the loop ends,
                ' either through the page test or at its own upper bound.
                P199.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P199, Dir(Form4.Dateien.Items(x).ToString, FileAttribute.Normal) & resolution & vbNewLine & i)
                P199.Refresh()
            End If
            ' m is raised after the slot is filled, so when it is compared below it counts the
            ' slots filled so far in this call.
            m = m + 1
            ' ImagesVisibleUntil is the last slot index filled, so a full page holds
            ' ImagesVisibleUntil + 1 images. With 47, the loop stops after slot 47, which is the
            ' 48th image.
            If m > ImagesVisibleUntil Then Exit For
            ' This is checked after the slot is filled, so the last list entry is still shown.
            ' ImagesVisibleUntil then shrinks to the last slot index used. For example, 30 files
            ' from ImagesStart 0 stop at x = 29 and leave it at 29. An empty list leaves on the
            ' first pass with the value 0.
            If x > (Form4.Dateien.Items.Count - 2) Then
                ' For example, 500 files from ImagesStart 480 stop at x = 499, the last index,
                ' because 499 is greater than 498. ImagesVisibleUntil is then 19, so slots 0 to 19
                ' hold 20 images.
                ImagesVisibleUntil = x - ImagesStart
                Exit For
            End If
        Next
        ' The list is shown again once the page is loaded. The repeat guard near the top does the
        ' same when it returns early.
        ListView1.Visible = True
        ' When ImagesStart lies inside a non-empty list, the loop leaves ImagesVisibleUntil below
        ' Count. This branch is therefore taken for an empty list.
        If Form4.Dateien.Items.Count <= ImagesVisibleUntil Then
            ' With nothing to scroll, the range is cut down to 1 and the bar is hidden on the next
            ' line.
            VScrollBar1.Maximum = 1
            VScrollBar1.Visible = False
            ' Focus goes to getKeys when the bar is hidden, and to the bar itself when it is
            ' shown, so keyboard input has a target on both branches.
            getKeys.Focus()
        Else
            ' With ImagesStart 0 and the list ending on this page, ImagesVisibleUntil equals Count
            ' - 1 here, and the scroll bar settings are not touched.
            If ImagesVisibleUntil = Form4.Dateien.Items.Count - 1 Then GoTo ende
            If Form4.Dateien.Items.Count = 0 Then GoTo ende
            ' Maximum rounds Count down to whole pages of ImagesVisibleUntilCopy and adds one more
            ' page plus one. With ImagesVisibleUntilCopy 47 and 500 files that is 47 * 10 + 47 + 1
            ' = 518. A WinForms scroll bar reaches at most Maximum - LargeChange + 1, which here
            ' is 518 - 48 + 1 = 471.
            VScrollBar1.Maximum = Fix(ImagesVisibleUntilCopy * Fix(Form4.Dateien.Items.Count / ImagesVisibleUntilCopy)) + ImagesVisibleUntilCopy + 1
            ' One page is ImagesVisibleUntilCopy + 1 slots, so a page click moves by exactly one
            ' page.
            VScrollBar1.LargeChange = ImagesVisibleUntilCopy + 1
            ' One arrow step moves by one row of the grid.
            VScrollBar1.SmallChange = ImagesPerLine
            ' This keeps the bar in step with the page just loaded.
            VScrollBar1.Value = ImagesStart
            VScrollBar1.Visible = True
            ' Focusing the bar lets the arrow keys move it by SmallChange, one row, and the page
            ' keys by LargeChange, one page.
            VScrollBar1.Focus()
        End If
ende:
        ' These are recorded after the whole load, so the 750 ms window at 34 runs from the end of
        ' this call.
        lastImgPos = ImagesStart
        lastImgTimer = ((Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds)
        ' waitAfterRefreshNow is a one-shot flag set elsewhere. When it is 1 it is cleared here
        ' and the end of this load is stamped, so one request restamps the timer only once.
        If waitAfterRefreshNow = 1 Then
            waitAfterRefreshNow = 0
            ' This uses the same millisecond scale as lastImgTimer. That keeps it comparable with
            ' the load-end stamp and with the stamp set when a thumbnail is written to the cache.
            waitAfterRefreshTimer = ((Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds)
        End If
        ' -99 is the same reset value used at 35 and 36.
        markFrom = (-99)
        ' The whole form is repainted after the loop. Each slot was already painted as it was
        ' filled, so this repaint covers the scroll bar, ListView1 and the other controls changed
        ' at the end.
        Me.Refresh()
        ' ImagesVisible runs only after ImagesVisibleUntil holds its final value for this page,
        ' including the smaller value set when the list ended early.
        Call ImagesVisible()
        ' Switching the timer off and on restarts its interval from now.
        Timer15.Enabled = False
        Timer15.Enabled = True
    End Sub

End Class
