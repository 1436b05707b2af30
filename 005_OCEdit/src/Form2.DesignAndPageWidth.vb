' Applies the stored color design to the editor window and keeps a few editor options and dialog
' tabs in step with it. loadDesign reads a design name and five RGB triples from the application's
' registry settings and lets the eye-friendly palette and Form15 override them. It stores the
' results on Form3's swatch controls, paints this form's bars from them, and finally redraws the
' rounded corner images beside MenuStrip1. Its design-specific icon, text-color and separator
' block runs only until loadDesignDone is set to 1 at the end of the first complete run; later
' calls repaint colors and corners only. resizeSyms rescales toolbar icons after icon swaps, and
' the click handlers flip registry values and then reapply layout or colors.
Partial Public Class Form2
    Inherits Form

    Public Sub loadDesign()
        ' Any failing statement is skipped and the method carries on. A stored color component
        ' that is not a number from 0 to 255 makes Color.FromArgb throw, so that control keeps its
        ' earlier color.
        On Error Resume Next
        ' GetSetting returns strings. The defaults give the same 38,38,42 gray for all five
        ' triples when nothing is stored. The strings are converted implicitly where FromArgb and
        ' the comparisons use them.
        Dim Ocp_Design As String = GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau")
        Dim Ocp_backCol1R As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR", 38)
        Dim Ocp_backCol1G As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG", 38)
        Dim Ocp_backCol1B As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB", 42)
        Dim Ocp_backCol2R As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR2", 38)
        Dim Ocp_backCol2G As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG2", 38)
        Dim Ocp_backCol2B As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB2", 42)
        Dim Ocp_backCol3R As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR3", 38)
        Dim Ocp_backCol3G As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG3", 38)
        Dim Ocp_backCol3B As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB3", 42)
        Dim Ocp_backColR As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR4", 38)
        Dim Ocp_backColG As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG4", 38)
        Dim Ocp_backColB As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB4", 42)
        Dim Ocp_lineColR As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR0", 38)
        Dim Ocp_lineColG As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG0", 38)
        Dim Ocp_lineColB As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB0", 42)

        ' The eye-friendly palette replaces all five stored triples with one green-gray tone. With
        ' Form15 active, it then darkens only the third triple, which later colors MenuStrip0, Nav
        ' and ToolStrip1.
        If AugenschonendeFarbpaletteToolStripMenuItem.Checked Then
            Ocp_backCol1R = 211
            Ocp_backCol1G = 216
            Ocp_backCol1B = 197
            Ocp_backCol2R = 211
            Ocp_backCol2G = 216
            Ocp_backCol2B = 197
            Ocp_backCol3R = 211
            Ocp_backCol3G = 216
            Ocp_backCol3B = 197
            Ocp_backColR = 211
            Ocp_backColG = 216
            Ocp_backColB = 197
            Ocp_lineColR = 211
            Ocp_lineColG = 216
            Ocp_lineColB = 197
            If Form15.isOn.Text = "1" Then
                Ocp_backCol3R = 51
                Ocp_backCol3G = 46
                Ocp_backCol3B = 41
            End If

            ' Editor surfaces get a lighter tint of the same tone. These lines run on every call,
            ' unlike the design block further down that only the first call reaches.
            Panel1.BackColor = Color.FromArgb(243, 248, 227)
            RichTextBox1.BackColor = Color.FromArgb(243, 248, 227)
            DataGridView1.BackgroundColor = Color.FromArgb(243, 248, 227)
            professionalBar.BackColor = Color.FromArgb(243, 248, 227)
            ToolStrip2.BackColor = Color.FromArgb(243, 248, 227)

            SeitenbreiteBegrenzenToolStripMenuItem.ForeColor = Color.Black
            StatusanzeigeToolStripButton.ForeColor = Color.Black
            SyntaxHervorhebungToolStripButton.ForeColor = Color.Black
            ToolStripButton11.ForeColor = Color.Black
            ToolStripButton15.ForeColor = Color.Black
            ' Inverted icons replace the normal ones on the light background, and resizeSyms then
            ' scales the new images to the toolbar height.
            ToolStripButton15.Image = Form3.Layout_inv.Image
            ToolStripButton2.Image = Form3.icon0_inv.Image
            ToolStripButton20.Image = Form3.icon2_inv.Image
            ToolStripButton3.Image = Form3.deleteDark.Image
            resizeSyms()
        Else
            ' Without the palette the editor starts white; dark designs replace this further down,
            ' but only on the first call.
            Panel1.BackColor = Color.White
            RichTextBox1.BackColor = Color.White
            DataGridView1.BackgroundColor = Color.White
        End If
        ' The resolved colors are stored on Form3's swatch controls, and the bars below take
        ' theirs from those swatches rather than from the local strings.
        Form3.backCol1.BackColor = Color.FromArgb(Ocp_backCol1R, Ocp_backCol1G, Ocp_backCol1B)
        Form3.backCol2.BackColor = Color.FromArgb(Ocp_backCol2R, Ocp_backCol2G, Ocp_backCol2B)
        Form3.backCol3.BackColor = Color.FromArgb(Ocp_backCol3R, Ocp_backCol3G, Ocp_backCol3B)
        MenuStrip1.BackColor = Color.FromArgb(Ocp_backColR, Ocp_backColG, Ocp_backColB)
        Form3.lineCol.BackColor = Color.FromArgb(Ocp_lineColR, Ocp_lineColG, Ocp_lineColB)
        Line1.BackColor = Form3.lineCol.BackColor

        MenuStrip0.BackColor = Form3.backCol3.BackColor
        Nav.BackColor = Form3.backCol3.BackColor
        ViewMenu.BackColor = Color.FromArgb(249, 249, 249)
        ToolStrip1.BackColor = Form3.backCol3.BackColor
        ToolStrip6.BackColor = Color.FromArgb(249, 249, 249)
        Abstand_unten.BackColor = RichTextBox1.BackColor

        If AugenschonendeFarbpaletteToolStripMenuItem.Checked = False Then
            professionalBar.BackColor = MenuStrip1.BackColor
            ToolStrip2.BackColor = Color.FromArgb(249, 249, 249)
            ' Only designs other than Sandstein, Hellgrau and Weiß look at Form15. When its
            ' background is exactly 255,250,239, ToolStrip1 takes that color instead of the third
            ' background color.
            If Ocp_Design = "Sandstein" Or Ocp_Design = "Hellgrau" Or Ocp_Design = "Weiß" Then
            Else
                If Form15.BackColor.R = 255 And Form15.BackColor.G = 250 And Form15.BackColor.B = 239 Then
                    ToolStrip1.BackColor = Form15.BackColor
                End If
            End If
        End If

        ' Line1's thickness is taken from a control on Form3, and Line3 is kept one pixel wide.
        Line1.Height = Form3.lineMeasure.Height
        Line3.Width = 1
        ' After the first complete run loadDesignDone is 1, so later calls skip the icon,
        ' dark-design and separator setup and jump straight to label 20.
        If loadDesignDone = 1 Then GoTo 20

        ' Light designs get black text and inverted icons. Dark designs turn ToolStripButton15
        ' white and take the form's own icons back, which the palette may have swapped.
        If Ocp_Design = "Pastellfarben" Or Ocp_Design = "Sandstein" Or Ocp_Design = "Hellgrau" Or Ocp_Design = "Weiß" Then
            SeitenbreiteBegrenzenToolStripMenuItem.ForeColor = Color.Black
            StatusanzeigeToolStripButton.ForeColor = Color.Black
            SyntaxHervorhebungToolStripButton.ForeColor = Color.Black
            ToolStripButton11.ForeColor = Color.Black
            ToolStripButton15.ForeColor = Color.Black
            ToolStripButton15.Image = Form3.Layout_inv.Image
            ToolStripButton2.Image = Form3.icon0_inv.Image
            ToolStripButton20.Image = Form3.icon2_inv.Image
        Else
            ToolStripButton15.ForeColor = Color.White
            ' Images are looked up by their designer resource names, so renaming these buttons in
            ' the designer changes the keys read here.
            Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(Form2))
            ToolStripButton15.Image = resources.GetObject("ToolStripButton15.Image")
            ToolStripButton2.Image = resources.GetObject("ToolStripButton2.Image")
            ToolStripButton20.Image = resources.GetObject("ToolStripButton20.Image")
        End If

        If AugenschonendeFarbpaletteToolStripMenuItem.Checked = False Then
            ' With the palette off, the three dark designs fill the editor area with 224 gray and
            ' draw the separator and both limiters in 194 gray.
            If Ocp_Design = "Dunkelgrau" Or Ocp_Design = "Dunkelblau" Or Ocp_Design = "Schwarz" Then
                Abstand_unten.BackColor = Color.FromArgb(224, 224, 224)
                Panel1.BackColor = Color.FromArgb(224, 224, 224)
                RichTextBox1.BackColor = Color.FromArgb(224, 224, 224)
                DataGridView1.BackgroundColor = Color.FromArgb(224, 224, 224)
                professionalBar.BackColor = Color.FromArgb(224, 224, 224)
                ToolStrip2.BackColor = Color.FromArgb(224, 224, 224)
                Line3.BackColor = Color.FromArgb(194, 194, 194)
                limiterLeft.BackColor = Color.FromArgb(194, 194, 194)
                limiterRight.BackColor = Color.FromArgb(194, 194, 194)
            End If
        End If

        ToolStripLabel2.BackColor = ToolStrip2.BackColor
        ToolStripLabel3.BackColor = ToolStrip2.BackColor
        PictureBox9.BackColor = ToolStrip2.BackColor

        ' Designs not listed here leave sepIntense at whatever value it already held.
        If Ocp_Design = "Blau" Then sepIntense = 64
        If Ocp_Design = "Dunkelblau" Then sepIntense = 254
        If Ocp_Design = "Schwarz" Then sepIntense = 98
        If Ocp_Design = "Hellgrau" Then sepIntense = 208
        If Ocp_Design = "Weiß" Then sepIntense = 146

        If Ocp_Design = "Schwarz" Then
            ' For Schwarz the No_Blue_Borders setting refines the value: 0 gives 160, 3 gives 214,
            ' and any other stored value keeps 98. The string from GetSetting is compared as a
            ' number.
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then sepIntense = 160
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 3 Then sepIntense = 214
        End If

        ' The palette decides the delete icon first, then the Blau design; every other case gets
        ' the normal icon.
        If AugenschonendeFarbpaletteToolStripMenuItem.Checked Then
            ToolStripButton3.Image = Form3.deleteDark.Image
        ElseIf Ocp_Design = "Blau" Then
            ToolStripButton3.Image = Form3.deleteHeller.Image
        Else
            ToolStripButton3.Image = Form3.deleteNorm.Image
        End If
        ' Rescales the icons swapped in this block, including the delete icon just set.
        resizeSyms()


20:
        ' Every call reaches this point. The label backgrounds follow ToolStrip2 again because the
        ' dark-design block may have changed it.
        ToolStripLabel2.BackColor = ToolStrip2.BackColor
        ToolStripLabel3.BackColor = ToolStrip2.BackColor
        PictureBox9.BackColor = ToolStrip2.BackColor

        ' When Form15's isOn text is "1", its background color overrides the editor, bars and
        ' labels, and text and link colors turn light to match. Otherwise PictureBox9 gets its
        ' normal symbol.
        If Form15.isOn.Text = "1" Then
            Me.BackColor = Form15.BackColor
            Panel1.BackColor = Form15.BackColor
            MenuStrip1.BackColor = Form15.BackColor
            RichTextBox1.BackColor = Form15.BackColor
            ViewMenu.BackColor = Form15.BackColor
            Abstand_unten.BackColor = Form15.BackColor
            ToolStrip6.BackColor = Form15.BackColor
            ToolStrip2.BackColor = Form15.BackColor
            ToolStripLabel2.BackColor = Form15.BackColor
            ToolStripLabel3.BackColor = Form15.BackColor
            PictureBox9.BackColor = Form15.BackColor
            StatusanzeigeToolStripButton.ForeColor = Color.White
            StatusanzeigeToolStripMenuItem.ForeColor = Color.White
            SyntaxHervorhebungToolStripButton.ForeColor = Color.White
            ProfessionelleBearbeitungToolStripMenuItem.ForeColor = Color.White
            ToolStripLabel2.ForeColor = Color.White
            ToolStripLabel3.ForeColor = Color.White
            LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.LinkColor = Color.FromArgb(224, 224, 255)
        Else
            PictureBox9.Image = Form3.wpanelSym2.Image
        End If

        ' MenuStrip0 is stretched so its height reaches the bottom edge of MenuStrip1.
        MenuStrip0.Height = MenuStrip1.Height + MenuStrip1.Top
        ' The corner bitmaps start filled with MenuStrip0's color. menuRound's image is scaled to
        ' the corner size and serves only as an alpha mask.
        Dim leftScreenBuffer As New Bitmap(menuLeft.Width, menuLeft.Height)
        Dim rightScreenBuffer As New Bitmap(menuLeft.Width, menuLeft.Height)
        Dim tmp1 As New Bitmap(Form3.menuRound.Image, menuLeft.Width, menuLeft.Height)

        Using g As Graphics = Graphics.FromImage(leftScreenBuffer)
            g.Clear(MenuStrip0.BackColor)
        End Using
        Using g As Graphics = Graphics.FromImage(rightScreenBuffer)
            g.Clear(MenuStrip0.BackColor)
        End Using

        ' drawHeight covers a little more than half the height. For a 24-pixel corner it is
        ' (24+2)/2 = 13, so rows 0 to 13 are read and mirrored onto rows 23 down to 10. The
        ' overlap in the middle leaves no row out, and an odd height such as 25 gives Fix(13.5) =
        ' 13 with the same effect.
        Dim BMPhWr = leftScreenBuffer.Height + 2
        Dim drawHeight = BMPhWr / 2
        Dim tmpColor As Color

        For l = 0 To Fix(drawHeight)
            For k = 0 To leftScreenBuffer.Width - 1
                tmpColor = tmp1.GetPixel(k, l)
                ' Each mask pixel with any alpha becomes MenuStrip1's color carrying that alpha.
                ' It is written in four places: the pixel and its vertical mirror on the left, and
                ' their horizontal mirrors on the right. SetPixel stores the alpha as is rather
                ' than blending it over the cleared color, while fully transparent mask pixels
                ' keep the MenuStrip0 fill.
                If tmpColor.A > 0 Then
                    leftScreenBuffer.SetPixel(k, l, Color.FromArgb(tmpColor.A, MenuStrip1.BackColor.R, MenuStrip1.BackColor.G, MenuStrip1.BackColor.B))
                    leftScreenBuffer.SetPixel(k, leftScreenBuffer.Height - 1 - l, Color.FromArgb(tmpColor.A, MenuStrip1.BackColor.R, MenuStrip1.BackColor.G, MenuStrip1.BackColor.B))
                    rightScreenBuffer.SetPixel(rightScreenBuffer.Width - 1 - k, l, Color.FromArgb(tmpColor.A, MenuStrip1.BackColor.R, MenuStrip1.BackColor.G, MenuStrip1.BackColor.B))
                    rightScreenBuffer.SetPixel(rightScreenBuffer.Width - 1 - k, leftScreenBuffer.Height - 1 - l, Color.FromArgb(tmpColor.A, MenuStrip1.BackColor.R, MenuStrip1.BackColor.G, MenuStrip1.BackColor.B))
                End If
            Next
        Next
        ' The new background images are fresh copies, so the work bitmaps can be disposed
        ' afterwards. An old background image is disposed only when it is not the one now
        ' assigned.
        Dim oldLeft As Image = menuLeft.BackgroundImage
        Dim oldRight As Image = menuRight.BackgroundImage
        ' Both images take menuLeft's size; menuRight's own width is not used.
        menuLeft.BackgroundImage = New Bitmap(leftScreenBuffer, menuLeft.Width, menuLeft.Height)
        menuRight.BackgroundImage = New Bitmap(rightScreenBuffer, menuLeft.Width, menuLeft.Height)
        If oldLeft IsNot Nothing AndAlso oldLeft IsNot menuLeft.BackgroundImage Then oldLeft.Dispose()
        If oldRight IsNot Nothing AndAlso oldRight IsNot menuRight.BackgroundImage Then oldRight.Dispose()
        leftScreenBuffer.Dispose()
        rightScreenBuffer.Dispose()
        tmp1.Dispose()

        ' The corners are aligned to MenuStrip1 only after drawing, so the bitmaps were sized from
        ' menuLeft's height before this step.
        menuLeft.Left = MenuStrip1.Left
        menuLeft.Top = MenuStrip1.Top
        menuRight.Top = MenuStrip1.Top
        menuLeft.Height = MenuStrip1.Height
        menuRight.Height = MenuStrip1.Height

        ' Marks the first complete run, which the check before the design block reads on later
        ' calls.
        loadDesignDone = 1
    End Sub

    ''' <summary>
    ''' Scales six toolbar icons to 53% of ToolStrip1's height, keeping each image's width-to-height
    ''' ratio. For a 40-pixel toolbar and a 16 by 16 icon the ratio is 1, the width is Fix(21.2) =
    ''' 21, and the height 21.2 converts to 21. Each call resamples the image it finds, so the size
    ''' follows the toolbar height rather than the number of calls. A button without an image is
    ''' left as it is.
    ''' </summary>
    Sub resizeSyms()
        On Error Resume Next
        Dim i As Integer = ToolStrip1.Height
        Dim multiplyWith = ToolStripButton1.Image.Width / ToolStripButton1.Image.Height
        ToolStripButton1.Image = New Bitmap(ToolStripButton1.Image, Fix(i * 0.53 * multiplyWith), i * 0.53)
        multiplyWith = ToolStripButton2.Image.Width / ToolStripButton2.Image.Height
        ToolStripButton2.Image = New Bitmap(ToolStripButton2.Image, Fix(i * 0.53 * multiplyWith), i * 0.53)
        multiplyWith = ToolStripButton3.Image.Width / ToolStripButton3.Image.Height
        ToolStripButton3.Image = New Bitmap(ToolStripButton3.Image, Fix(i * 0.53 * multiplyWith), i * 0.53)
        multiplyWith = ToolStripButton4.Image.Width / ToolStripButton4.Image.Height
        ToolStripButton4.Image = New Bitmap(ToolStripButton4.Image, Fix(i * 0.53 * multiplyWith), i * 0.53)
        multiplyWith = ToolStripButton15.Image.Width / ToolStripButton15.Image.Height
        ToolStripButton15.Image = New Bitmap(ToolStripButton15.Image, Fix(i * 0.53 * multiplyWith), i * 0.53)
        multiplyWith = ToolStripButton20.Image.Width / ToolStripButton20.Image.Height
        ToolStripButton20.Image = New Bitmap(ToolStripButton20.Image, Fix(i * 0.53 * multiplyWith), i * 0.53)
    End Sub

    ''' <summary>
    ''' Each tab sets which buttons Enter and Escape trigger and which box gets focus. In view-only
    ''' or CSV mode, tab 1 takes the buttons and TextBox4 that tab 2 uses otherwise.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        On Error Resume Next
        If TabControl1.SelectedIndex = 0 Then
            Me.CancelButton = Button2
            Me.AcceptButton = Button1
            TextBox1.Focus()
        End If
        If isViewOnly = 1 Or isCSV = 1 Then
            If TabControl1.SelectedIndex = 1 Then
                Me.CancelButton = Button5
                Me.AcceptButton = Button6
                TextBox4.Focus()
            End If
        Else
            If TabControl1.SelectedIndex = 1 Then
                Me.CancelButton = Button8
                Me.AcceptButton = Button9
                ' The confirm control is hidden each time this tab is entered.
                confirm.Visible = False
                TextBox2.Focus()
            End If
            If TabControl1.SelectedIndex = 2 Then
                Me.CancelButton = Button5
                Me.AcceptButton = Button6
                TextBox4.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Toggles the stored page-width flag, whose default is 1, and sets the menu check to match.
    ''' Any stored value other than 1 counts as off, so the click turns it on. The setting is saved
    ''' before resizing() runs.
    ''' </summary>
    Private Sub SeitenbreiteBegrenzenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SeitenbreiteBegrenzenToolStripMenuItem.Click
        On Error Resume Next
        ViewMenu.Visible = False
        If GetSetting("Operation Center x64 Platform", "Settings", "Editor_Seitenbreite_begrenzen", 1) = 1 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Editor_Seitenbreite_begrenzen", 0)
            SeitenbreiteBegrenzenToolStripMenuItem.Checked = False
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Editor_Seitenbreite_begrenzen", 1)
            SeitenbreiteBegrenzenToolStripMenuItem.Checked = True
        End If
        resizing()
        RichTextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Clearing AcceptButton means Enter no longer triggers a dialog button once Panel2 is hidden,
    ''' and Escape is handed to Button10.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        On Error Resume Next
        Me.AcceptButton = Nothing
        Panel2.Visible = False
        resizing()
        RichTextBox1.Focus()
        Me.CancelButton = Button10
    End Sub

    Private Sub SyntaxHervorhebungToolStripButton_Click(sender As Object, e As EventArgs) Handles SyntaxHervorhebungToolStripButton.Click
        On Error Resume Next
        ViewMenu.Visible = False
        ' When the button shows off while the setting says on, the setting is reset to 0 first.
        ' This click then falls into the Else branch and switches highlighting on, so the button
        ' state wins over the stored value.
        If SyntaxHervorhebungToolStripButton.Checked = False And GetSetting("Operation Center x64 Platform", "Settings", "Editor_Syntaxhervorhebung", 0) = 1 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Editor_Syntaxhervorhebung", 0)
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Editor_Syntaxhervorhebung", 0) = 1 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Editor_Syntaxhervorhebung", 0)
            SyntaxHervorhebungToolStripButton.Checked = False
            ' Switching off recolors the whole text black in Form3.editField and copies it back as
            ' RTF, which keeps the other formatting. The selection is saved because clearing and
            ' reloading RichTextBox1 resets it, and changed is restored so the reload leaves the
            ' modified flag as it was.
            Dim oldChanged = changed
            Dim selStart = RichTextBox1.SelectionStart
            Dim selLength = RichTextBox1.SelectionLength
            Form3.editField.Clear()
            Form3.editField.Rtf = RichTextBox1.Rtf
            Form3.editField.SelectAll()
            Form3.editField.SelectionColor = Color.Black
            RichTextBox1.Clear()
            RichTextBox1.Rtf = Form3.editField.Rtf
            RichTextBox1.SelectionStart = selStart
            RichTextBox1.SelectionLength = selLength
            changed = oldChanged
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Editor_Syntaxhervorhebung", 1)
            ' The AppStarting cursor shows while syntaxHervorhebung() colors the text, and the
            ' arrow returns afterwards.
            Me.Cursor = Cursors.AppStarting
            SyntaxHervorhebungToolStripButton.Checked = True
            syntaxHervorhebung()
            Me.Cursor = Cursors.Arrow
        End If
        RichTextBox1.Focus()
    End Sub

End Class
