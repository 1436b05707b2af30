' Inserts picture files into the RichTextBox1 editor and handles the alignment, font, bullet,
' paragraph, protection, help and close menu items. insertPicture uses Form3.insertImageField as a
' scratch RichTextBox. It pastes images there through the clipboard to get their RTF, rewrites the
' picture size header and inserts that RTF at the caret of RichTextBox1, which replaces whatever
' the clipboard held. The format handlers change the current selection and set the form-wide
' changed and isRichtext flags, and some then call updateStatus. The paragraph handler fills Form7
' with the selection's indents, converted to cm or inch, before showing it modally.
Imports System.Drawing.Imaging

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the image file dn, turns it upright by its orientation value and caps its pixel size.
    ''' It then pastes it with a display width fitted to the screen scale. The one-pixel placeholder
    ''' paste must run first, because its RTF header supplies the per-pixel multipliers used at the
    ''' end.
    ''' </summary>
    Public Sub insertPicture(ByVal dn As String)

        ' Under On Error Resume Next a failing statement is skipped and the next one runs, so an
        ' unreadable file or RTF without a \picw header never raises to the caller.
        On Error Resume Next
        ' The width cap shrinks only when dpiMeasure.Width is above 105; for example, a cap of 600
        ' at a width of 150 becomes 600 / 1.5 = 400.
        Dim maxImageWidth = Form3.maxImageWidth.Width
        If (Form3.dpiMeasure.Width > 105) Then
            maxImageWidth = Form3.maxImageWidth.Width / (Form3.dpiMeasure.Width / 100)
        End If
        ' Pasting a 1x1 bitmap gives the RTF picture header of a single pixel, so its width values
        ' act as size units per pixel.
        Dim placeholderImage = New Bitmap(1, 1)
        Clipboard.SetImage(placeholderImage)
        Form3.insertImageField.Clear()
        Form3.insertImageField.Paste()
        placeholderImage.Dispose()

        Dim picScale As String
        Dim picScaleValues As String()

        'Check for important image information            
        Dim position As Integer = 0
        'Check for image scaling information
        position = InStr(Form3.insertImageField.Rtf(), "\picw")
        If position > 0 Then
            Dim next_position As Integer = 0
            next_position = InStr(position, Form3.insertImageField.Rtf(), " ")

            If next_position > 0 Then
                ' Cuts the header from "\picw" up to and including the next space. For example,
                ' "\picw26\pich26\picwgoal15\pichgoal15 " becomes "\26\26\15\15\" after the
                ' replacements and the appended backslash.
                picScale = Strings.Right(Strings.Left(Form3.insertImageField.Rtf(), next_position), next_position - position + 1)
                picScale = Replace(picScale, "picw", "")
                picScale = Replace(picScale, "pich", "")
                picScale = Replace(picScale, "goal", "")
                picScale = Replace(picScale, " ", "")
                picScale = picScale & "\"
                ' Splitting that example on "\" gives {"", "26", "26", "15", "15", ""}, so index 1
                ' holds the pixel's picw and index 3 its picwgoal.
                picScaleValues = picScale.Split("\")

            End If
        End If

        Dim prevRotation As Integer = 0
        Dim fs As IO.FileStream
        fs = New IO.FileStream(dn, IO.FileMode.Open, IO.FileAccess.Read)
        bitmap0 = Image.FromStream(fs, False, False)
        ' The extension test is case-insensitive through LCase, and only these formats have their
        ' property items searched for a rotation.
        If LCase(Strings.Right(dn, 4)) = ".jpe" Or LCase(Strings.Right(dn, 4)) = ".jpg" Or LCase(Strings.Right(dn, 5)) = ".jpeg" Or LCase(Strings.Right(dn, 5)) = ".jfif" Or LCase(Strings.Right(dn, 4)) = ".png" Or LCase(Strings.Right(dn, 4)) = ".tif" Or LCase(Strings.Right(dn, 5)) = ".tiff" Then
            Dim myEncoder As System.Text.Encoding = System.Text.Encoding.Default
            Dim pi As PropertyItem
            For Each pi In bitmap0.PropertyItems
                ' Give the raw value 
                If pi.Id.ToString("X") = "112" Then
                    ' For the property with Id hex 112, the character code of the first byte of
                    ' its value becomes prevRotation.
                    prevRotation = Asc(myEncoder.GetString(pi.Value, 0, pi.Len - 1))
                End If
            Next
        End If
        Dim loadedImage = bitmap0
        ' Copying into a new Bitmap detaches the pixels from the stream, so the loaded image can
        ' be disposed and the file closed after the copy, not before.
        bitmap0 = New Bitmap(loadedImage)
        loadedImage.Dispose()
        fs.Close()

        If prevRotation = 3 Then
            ' The three destination points map the source corners so the image turns 180 degrees
            ' at the same size.
            Dim destinationArray() As Point = {New Point(bitmap0.Width, bitmap0.Height), New Point(0, bitmap0.Height), New Point(bitmap0.Width, 0)}
            Dim destinationImage As Bitmap = New Bitmap(bitmap0.Width, bitmap0.Height)
            Using g As Graphics = Graphics.FromImage(destinationImage)
                g.DrawImage(bitmap0, destinationArray)
            End Using
            bitmap0.Dispose()
            bitmap0 = destinationImage
        End If
        If prevRotation = 6 Then
            ' Width and height swap, and the source top edge lands on the right side, which turns
            ' the image 90 degrees clockwise.
            Dim destinationArray() As Point = {New Point(bitmap0.Height, 0), New Point(bitmap0.Height, bitmap0.Width), New Point(0, 0)}
            Dim destinationImage As Bitmap = New Bitmap(bitmap0.Height, bitmap0.Width)
            Using g As Graphics = Graphics.FromImage(destinationImage)
                g.DrawImage(bitmap0, destinationArray)
            End Using
            bitmap0.Dispose()
            bitmap0 = destinationImage
        End If
        If prevRotation = 8 Or prevRotation = 9 Then
            ' Width and height swap, and the source top edge lands on the left side, which turns
            ' the image 90 degrees counterclockwise.
            Dim destinationArray() As Point = {New Point(0, bitmap0.Width), New Point(0, 0), New Point(bitmap0.Height, bitmap0.Width)}
            Dim destinationImage As Bitmap = New Bitmap(bitmap0.Height, bitmap0.Width)
            Using g As Graphics = Graphics.FromImage(destinationImage)
                g.DrawImage(bitmap0, destinationArray)
            End Using
            bitmap0.Dispose()
            bitmap0 = destinationImage
        End If

        Dim proportion = bitmap0.Width() / bitmap0.Height()
        ' The display width is taken from the upright image before the 2400 cap, so the cap lowers
        ' the pixel count but not the displayed size. Example: 1000 px at a scale of 1 with a cap
        ' of 600 gives 600.
        Dim newWidth = bitmap0.Width() / (Form3.dpiMeasure.Width / 100)
        If newWidth > maxImageWidth / (Form3.dpiMeasure.Width / 100) Then
            newWidth = maxImageWidth / (Form3.dpiMeasure.Width / 100)
        End If
        ' A 4800x3600 image (proportion 1.333) becomes 2400x1800.
        If bitmap0.Width > 2400 Then
            Dim resizedWidthImage = New Bitmap(bitmap0, 2400, 2400 / proportion)
            bitmap0.Dispose()
            bitmap0 = resizedWidthImage
        End If
        ' This catches tall images; a 3000x6000 image (proportion 0.5) becomes 1200x2400.
        If bitmap0.Height > 2400 Then
            Dim resizedHeightImage = New Bitmap(bitmap0, 2400 * proportion, 2400)
            bitmap0.Dispose()
            bitmap0 = resizedHeightImage
        End If

        ' A second paste of the real bitmap produces the RTF that is actually inserted.
        Clipboard.SetImage(bitmap0)

        Form3.insertImageField.Clear()
        Form3.insertImageField.Paste()
        Dim insertText = Form3.insertImageField.Rtf
        Form3.insertImageField.Clear()

        position = 0
        position = InStr(insertText, "\picw")
        If position > 0 Then
            Dim next_position As Integer = 0
            next_position = InStr(position, insertText, " ")

            If next_position > 0 Then
                ' Multiplies the display width by the one-pixel units, and the heights follow from
                ' the proportion. Example: a width of 400 times a picw of 26 gives 10400, with a
                ' height of 7800 at a proportion of 1.333.
                Dim scale = Fix(newWidth * CInt(picScaleValues(1)))
                Dim goal = Fix(newWidth * CInt(picScaleValues(3)))
                Dim text11 As String = Strings.Right(Strings.Left(insertText, next_position), next_position - position + 1)
                Dim text2 As String = "\picw" & scale.ToString & "\pich" & (Fix(scale / proportion)).ToString() & "\picwgoal" & goal.ToString & "\pichgoal" & (Fix(goal / proportion)).ToString & " "
                ' Replace swaps the pasted header for the rewritten one, so the image keeps its
                ' pixels but shows at newWidth.
                insertText = Replace(insertText, text11, text2)
            End If
        End If

        RichTextBox1.SelectedRtf = insertText
        ' Moves the caret past the inserted image so that typing or a caption follows it.
        RichTextBox1.SelectionStart = RichTextBox1.SelectionStart + 1
        RichTextBox1.SelectionLength = 0

        'Check, if image caption should be inserted
        If GetSetting("Operation Center x64 Platform", "Settings", "Editor_Image_Caption", 0) = 1 Then
            ' DoEvents lets pending window messages run before editField is reused.
            Application.DoEvents()
            Form3.editField.Clear()
            If Form3.lang.Text = "1" Then
                ' Language "1" uses the English caption and anything else uses the German one,
                ' each followed by a line break.
                Form3.editField.Text = "New Caption" & Chr(13) & Chr(10)
            Else
                Form3.editField.Text = "Neue Beschriftung" & Chr(13) & Chr(10)
            End If
            Form3.editField.SelectAll()
            Dim pFont As Font = New Font("Calibri", 10, FontStyle.Italic)
            Form3.editField.SelectionFont = pFont
            ' Inserts the caption as italic 10-point Calibri RTF after the image.
            RichTextBox1.SelectedRtf = Form3.editField.SelectedRtf
            If Form3.lang.Text = "1" Then
                RichTextBox1.SelectionStart = RichTextBox1.SelectionStart
                ' Deletes the single character right after the caret that is left following the
                ' caption insertion.
                RichTextBox1.SelectionLength = 1
                RichTextBox1.SelectedText = ""
                ' Steps back 12 characters, which are the 11 of "New Caption" plus one line-break
                ' character, and selects the 11 so that typing replaces the caption.
                RichTextBox1.SelectionStart = RichTextBox1.SelectionStart - 12
                RichTextBox1.SelectionLength = 11
            Else
                RichTextBox1.SelectionStart = RichTextBox1.SelectionStart
                RichTextBox1.SelectionLength = 1
                RichTextBox1.SelectedText = ""
                ' Same selection for the German caption, which has 17 characters plus one line
                ' break.
                RichTextBox1.SelectionStart = RichTextBox1.SelectionStart - 18
                RichTextBox1.SelectionLength = 17
            End If

            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    Private Sub LinksbündigToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LinksbündigToolStripMenuItem.Click
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        RichTextBox1.SelectionAlignment = HorizontalAlignment.Left
        ' Marks the document as modified and as rich text, so its formatting is tracked;
        ' updateStatus then refreshes the status display.
        changed = 1
        isRichtext = 1
        updateStatus()

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub RechtsbündigToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RechtsbündigToolStripMenuItem.Click
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        RichTextBox1.SelectionAlignment = HorizontalAlignment.Right
        changed = 1
        isRichtext = 1
        updateStatus()

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ErweiterteZwischenablageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ErweiterteZwischenablageToolStripMenuItem.Click
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        ' Starts the helper program in the application folder with the /eclp switch and returns
        ' without waiting for it.
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /eclp", AppWinStyle.NormalFocus)

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub OperationCenterHilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OperationCenterHilfeToolStripMenuItem.Click
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        ' Starts the same helper with the /help44 switch.
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help44", AppWinStyle.NormalFocus)

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub SchließenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SchließenToolStripMenuItem.Click
        On Error Resume Next

        checkHideMenu()
        Me.Close()
    End Sub

    Private Sub SchriftartToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SchriftartToolStripMenuItem.Click
        On Error Resume Next

        checkHideMenu()
        ' Opens the dialog preset to the selection's current font and color.
        FontDialog1.Font = RichTextBox1.SelectionFont
        FontDialog1.Color = RichTextBox1.SelectionColor

        If (FontDialog1.ShowDialog() = DialogResult.OK) Then
            ' Font and color apply only on OK. Unlike the alignment items, only isRichtext is set
            ' here, not changed.
            RichTextBox1.SelectionFont() = FontDialog1.Font
            RichTextBox1.SelectionColor = FontDialog1.Color
            isRichtext = 1
        End If
    End Sub

    Private Sub AufzählungszeichenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AufzählungszeichenToolStripMenuItem.Click
        On Error Resume Next

        isRichtext = 1
        checkHideMenu()
        ' Toggles bullets for the selected paragraphs.
        If RichTextBox1.SelectionBullet() = True Then
            RichTextBox1.SelectionBullet() = False
        Else
            RichTextBox1.SelectionBullet() = True
        End If
        updateStatus()
    End Sub

    Private Sub AbsatzToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AbsatzToolStripMenuItem.Click
        On Error Resume Next

        checkHideMenu()
        ' Closes Form7 first so a dialog left open is reset before its fields are refilled.
        Form7.Close()

        Dim vMeasure As Object
        ' The measure setting defaults to "1" (cm); 0 means inch, and any other value leaves the
        ' units and indent fields untouched.
        vMeasure = GetSetting("Operation Center x64 Platform", "Settings", "measure", CStr(1))
        If vMeasure = 1 Then
            Form7.Label5.Text = "cm"
            Form7.Label6.Text = "cm"
            Form7.Label8.Text = "cm"
        End If
        If vMeasure = 0 Then
            Form7.Label5.Text = "inch"
            Form7.Label6.Text = "inch"
            Form7.Label8.Text = "inch"
        End If

        ' scale2 stays 1 unless dpiMeasure.Width is above 105, matching the scaling used for
        ' pictures.
        Dim scale2 As Double = 1
        If (Form3.dpiMeasure.Width > 105) Then
            scale2 = Form3.dpiMeasure.Width / 100
        End If

        If vMeasure = 1 Then
            ' The indent values are converted with the cm divisor; for example, 378 at scale2 1
            ' gives "10".
            Form7.DomainUpDown1.Text = CStr(RichTextBox1.SelectionIndent / 37.8 / scale2)
            Form7.DomainUpDown4.Text = CStr(RichTextBox1.SelectionHangingIndent / 37.8 / scale2)
            Form7.DomainUpDown2.Text = CStr(RichTextBox1.SelectionRightIndent / 37.8 / scale2)
        End If

        If vMeasure = 0 Then
            ' Uses the inch divisor in place of the cm one.
            Form7.DomainUpDown1.Text = CStr(RichTextBox1.SelectionIndent / 95.93908629441624 / scale2)
            Form7.DomainUpDown4.Text = CStr(RichTextBox1.SelectionHangingIndent / 95.93908629441624 / scale2)
            Form7.DomainUpDown2.Text = CStr(RichTextBox1.SelectionRightIndent / 95.93908629441624 / scale2)
        End If

        Dim i As Object
        Form7.TextBox1.Text = Form7.DomainUpDown1.Text
        ' Finds the first comma or period and removes everything after the two digits that follow
        ' it, so "2.645502645" becomes "2.64". Strings without a separator are left unchanged.
        For i = 0 To Len(Form7.TextBox1.Text)
            Form7.TextBox1.SelectionStart = i
            Form7.TextBox1.SelectionLength = 1
            If (Form7.TextBox1.SelectedText = ",") Or (Form7.TextBox1.SelectedText = ".") Then
                Form7.TextBox1.SelectionStart = i + 3
                Form7.TextBox1.SelectionLength = Len(Form7.TextBox1.Text) - i - 3
                Form7.TextBox1.SelectedText = ""
                Exit For
            End If
        Next i
        Form7.DomainUpDown1.Text = Form7.TextBox1.Text
        ' Drops one trailing zero unless it directly follows the separator, so "2.50" becomes
        ' "2.5" and "3.00" becomes "3.0".
        If ((Len(Form7.DomainUpDown1.Text) > 3)) Then
            If Strings.Right(Form7.DomainUpDown1.Text, 1) = "0" Then
                If Strings.Left(Strings.Right(Form7.DomainUpDown1.Text, 2), 1) = "." Or Strings.Left(Strings.Right(Form7.DomainUpDown1.Text, 2), 1) = "," Then
                Else
                    Form7.DomainUpDown1.Text = Strings.Left(Form7.DomainUpDown1.Text, Len(Form7.DomainUpDown1.Text) - 1)
                End If
            End If
        End If
        ' Removes a remaining ",0" or ".0", so "3.0" becomes "3".
        If (Strings.Right(Form7.DomainUpDown1.Text, 2) = ",0") Or (Strings.Right(Form7.DomainUpDown1.Text, 2) = ".0") Then
            Form7.DomainUpDown1.Text = Strings.Left(Form7.DomainUpDown1.Text, Len(Form7.DomainUpDown1.Text) - 2)
        End If

        ' Applies the same truncation and trimming to the right indent.
        Form7.TextBox1.Text = Form7.DomainUpDown2.Text
        For i = 0 To Len(Form7.TextBox1.Text)
            Form7.TextBox1.SelectionStart = i
            Form7.TextBox1.SelectionLength = 1
            If (Form7.TextBox1.SelectedText = ",") Or (Form7.TextBox1.SelectedText = ".") Then
                Form7.TextBox1.SelectionStart = i + 3
                Form7.TextBox1.SelectionLength = Len(Form7.TextBox1.Text) - i - 3
                Form7.TextBox1.SelectedText = ""
                Exit For
            End If
        Next i
        Form7.DomainUpDown2.Text = Form7.TextBox1.Text
        If ((Len(Form7.DomainUpDown2.Text) > 3)) Then
            If Strings.Right(Form7.DomainUpDown2.Text, 1) = "0" Then
                If Strings.Left(Strings.Right(Form7.DomainUpDown2.Text, 2), 1) = "." Or Strings.Left(Strings.Right(Form7.DomainUpDown2.Text, 2), 1) = "," Then
                Else
                    Form7.DomainUpDown2.Text = Strings.Left(Form7.DomainUpDown2.Text, Len(Form7.DomainUpDown2.Text) - 1)
                End If
            End If
        End If
        If (Strings.Right(Form7.DomainUpDown2.Text, 2) = ",0") Or (Strings.Right(Form7.DomainUpDown2.Text, 2) = ".0") Then
            Form7.DomainUpDown2.Text = Strings.Left(Form7.DomainUpDown2.Text, Len(Form7.DomainUpDown2.Text) - 2)
        End If

        ' Applies the same truncation and trimming to the hanging indent.
        Form7.TextBox1.Text = Form7.DomainUpDown4.Text
        For i = 0 To Len(Form7.TextBox1.Text)
            Form7.TextBox1.SelectionStart = i
            Form7.TextBox1.SelectionLength = 1
            If (Form7.TextBox1.SelectedText = ",") Or (Form7.TextBox1.SelectedText = ".") Then
                Form7.TextBox1.SelectionStart = i + 3
                Form7.TextBox1.SelectionLength = Len(Form7.TextBox1.Text) - i - 3
                Form7.TextBox1.SelectedText = ""
                Exit For
            End If
        Next i
        Form7.DomainUpDown4.Text = Form7.TextBox1.Text
        If ((Len(Form7.DomainUpDown4.Text) > 3)) Then
            If Strings.Right(Form7.DomainUpDown4.Text, 1) = "0" Then
                If Strings.Left(Strings.Right(Form7.DomainUpDown4.Text, 2), 1) = "." Or Strings.Left(Strings.Right(Form7.DomainUpDown4.Text, 2), 1) = "," Then
                Else
                    Form7.DomainUpDown4.Text = Strings.Left(Form7.DomainUpDown4.Text, Len(Form7.DomainUpDown4.Text) - 1)
                End If
            End If
        End If
        If (Strings.Right(Form7.DomainUpDown4.Text, 2) = ",0") Or (Strings.Right(Form7.DomainUpDown4.Text, 2) = ".0") Then
            Form7.DomainUpDown4.Text = Strings.Left(Form7.DomainUpDown4.Text, Len(Form7.DomainUpDown4.Text) - 2)
        End If

        ' The character offset is passed without unit conversion.
        Form7.DomainUpDown3.Text = CStr(RichTextBox1.SelectionCharOffset)

        ' initForm must run after the fields are filled and before the modal ShowDialog, which
        ' blocks until Form7 closes.
        Form7.initForm()
        Form7.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sets both document flags without calling updateStatus, for callers outside these menu
    ''' handlers.
    ''' </summary>
    Public Sub setRTFandChanged()
        On Error Resume Next

        changed = 1
        isRichtext = 1
    End Sub

    Private Sub AuswahlvorÄnderungenSchützenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AuswahlvorÄnderungenSchützenToolStripMenuItem.Click
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        ' Toggles protection of the selected text against editing; only isRichtext is set, not
        ' changed.
        If RichTextBox1.SelectionProtected() = True Then
            RichTextBox1.SelectionProtected() = False
        Else
            RichTextBox1.SelectionProtected() = True
        End If
        isRichtext = 1

        Me.Cursor = Cursors.Arrow
    End Sub

End Class
