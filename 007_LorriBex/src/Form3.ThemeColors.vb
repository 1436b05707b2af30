' Reads saved theme values through GetSetting and paints Form3's panels, toolstrips, lines and
' labels with them. loadDesign reads the design name and four RGB groups: the plain group for the
' form background, the "3" group for the navigation and status bars, the "0" group for Line1-4,
' and the "6" group for the bottom decor panel. The design name picks black text, inverted Form4
' icons and a sepIntense value. Form17's isOn flag can then override the light backgrounds. The
' grid lines are coloured last from Panel9, so that colour must already be set.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the resized icon bitmaps made by loadDesign, so a later call can dispose them before
    ''' making new ones. Form4's source images are never added here, so they are never disposed.
    ''' </summary>
    Private scaledIcons As New List(Of Image)

    Public Sub loadDesign()
        ' Any failing statement, such as a non-numeric setting or a channel outside 0-255 in
        ' Color.FromArgb, is skipped and the rest still runs. That control then keeps its earlier
        ' colour.
        On Error Resume Next
        ' A missing Design value falls back to "Dunkelgrau", which is not in the light list below,
        ' so the default look keeps the non-black text.
        Dim myDesign As String = GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau")
        ' The channels come back as strings and are converted to integers when passed to
        ' Color.FromArgb. The defaults give 38, 38, 42 for every group unless the user saved other
        ' values.
        Dim gui_colorR As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR", 38)
        Dim gui_colorG As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG", 38)
        Dim gui_colorB As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB", 42)

        Dim gui_colorR3 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR3", 38)
        Dim gui_colorG3 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG3", 38)
        Dim gui_colorB3 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB3", 42)

        Dim gui_colorR0 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR0", 38)
        Dim gui_colorG0 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG0", 38)
        Dim gui_colorB0 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB0", 42)

        Dim gui_colorR6 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR6", 38)
        Dim gui_colorG6 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG6", 38)
        Dim gui_colorB6 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB6", 42)

        Me.BackColor = Color.FromArgb(gui_colorR, gui_colorG, gui_colorB)
        leftSpace.BackColor = Color.FromArgb(gui_colorR, gui_colorG, gui_colorB)


        ' These light surfaces get a fixed 249 grey here. Form17's colour may replace them further
        ' down when its isOn flag is "1".
        NavMenu.BackColor = Color.FromArgb(249, 249, 249)
        Panel2.BackColor = Color.FromArgb(249, 249, 249)
        Panel9.BackColor = Color.FromArgb(gui_colorR, gui_colorG, gui_colorB)


        Panel13.BackColor = Color.FromArgb(249, 249, 249)
        Panel15.BackColor = Color.FromArgb(249, 249, 249)
        Panel17.BackColor = Color.FromArgb(249, 249, 249)
        ListView1.BackColor = Color.FromArgb(249, 249, 249)
        ToolStrip1.BackColor = Color.FromArgb(249, 249, 249)
        ToolStrip2.BackColor = Color.FromArgb(249, 249, 249)
        ToolStrip5.BackColor = Color.FromArgb(249, 249, 249)

        Nav.BackColor = Color.FromArgb(gui_colorR3, gui_colorG3, gui_colorB3)

        Statusbar.BackColor = Color.FromArgb(gui_colorR3, gui_colorG3, gui_colorB3)
        bottomDist.BackColor = Color.FromArgb(gui_colorR3, gui_colorG3, gui_colorB3)
        ToolStrip4.BackColor = Color.FromArgb(gui_colorR3, gui_colorG3, gui_colorB3)

        ' The light designs keep the group-3 colour on ToolStrip4. The others adopt Form17's
        ' colour only when it is exactly 255, 250, 239.
        If (myDesign = "Sandstein" Or myDesign = "Hellgrau" Or myDesign = "Weiß") Then

        Else
            If (Form17.BackColor.R = 255 And Form17.BackColor.G = 250 And Form17.BackColor.B = 239) Then
                ToolStrip4.BackColor = Form17.BackColor
            End If
        End If
        Line3container.BackColor = Color.FromArgb(gui_colorR3, gui_colorG3, gui_colorB3)
        Line4container.BackColor = Color.FromArgb(gui_colorR3, gui_colorG3, gui_colorB3)

        Line1.BackColor = Color.FromArgb(gui_colorR0, gui_colorG0, gui_colorB0)
        Line2.BackColor = Color.FromArgb(gui_colorR0, gui_colorG0, gui_colorB0)
        Line3.BackColor = Color.FromArgb(gui_colorR0, gui_colorG0, gui_colorB0)
        Line4.BackColor = Color.FromArgb(gui_colorR0, gui_colorG0, gui_colorB0)

        ' For light designs, the text turns black and three buttons switch to Form4's "_inv"
        ' icons, which are then resized below.
        If myDesign = "Pastellfarben" Or myDesign = "Sandstein" Or myDesign = "Hellgrau" Or myDesign = "Weiß" Then
            lastClickedStatus.ForeColor = Color.Black
            Label1.ForeColor = Color.Black
            ToolStripButton6.ForeColor = Color.Black
            ToolStripButton7.ForeColor = Color.Black
            ToolStripButton8.ForeColor = Color.Black
            ToolStripButton19.ForeColor = Color.Black
            ToolStripButton20.ForeColor = Color.Black
            ToolStripButton34.ForeColor = Color.Black
            ToolStripButton25.ForeColor = Color.Black
            ToolStripButton36.ForeColor = Color.Black

            'Options icon
            ToolStripButton19.Image = Form4.Layout_inv.Image
            ToolStripButton32.Image = Form4.icon2_inv.Image
            ToolStripButton43.Image = Form4.icon8_inv.Image
            ' The buttons already point at Form4's images again, so disposing the old resized
            ' copies cannot free a bitmap that is still shown. This also keeps repeated calls from
            ' piling up bitmaps.
            For Each oldIcon As Image In scaledIcons
                oldIcon.Dispose()
            Next
            scaledIcons.Clear()


            ' Each icon is scaled to 53% of ToolStrip4's height, and its width keeps the aspect
            ' ratio. For example, a height of 40 and a 32x16 icon (ratio 2) give Fix(21.2)=21 high
            ' and Fix(42.4)=42 wide.
            Dim size As Integer = ToolStrip4.Height
            Dim img As Image = ToolStripButton19.Image
            Dim ratio As Double = img.Width / img.Height
            Dim img2 As Image = New Bitmap(img, CInt(Fix(size * 0.53 * ratio)), CInt(Fix(size * 0.53)))
            ToolStripButton19.Image = img2
            scaledIcons.Add(img2)

            img = ToolStripButton32.Image
            ratio = img.Width / img.Height
            img2 = New Bitmap(img, CInt(Fix(size * 0.53 * ratio)), CInt(Fix(size * 0.53)))
            ToolStripButton32.Image = img2
            scaledIcons.Add(img2)

            img = ToolStripButton43.Image
            ratio = img.Width / img.Height
            img2 = New Bitmap(img, CInt(Fix(size * 0.53 * ratio)), CInt(Fix(size * 0.53)))
            ToolStripButton43.Image = img2
            scaledIcons.Add(img2)
        End If
        ' Only the five designs below set sepIntense. Any other design leaves the value from
        ' before untouched.
        If myDesign = "Blau" Then
            sepIntense = 64
        End If
        If myDesign = "Dunkelblau" Then
            sepIntense = 254
        End If
        If myDesign = "Schwarz" Then
            sepIntense = 98
        End If
        If myDesign = "Hellgrau" Then
            sepIntense = 208
        End If
        If myDesign = "Weiß" Then
            sepIntense = 146
        End If
        ' For "Schwarz", No_Blue_Borders replaces the 98 set above: 0 gives 160, 3 gives 214, and
        ' any other value keeps 98.
        If myDesign = "Schwarz" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then
                sepIntense = 160
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 3 Then
                sepIntense = 214
            End If
        End If
        ' When Form17's isOn text is "1", Form17's background replaces the 249 grey set earlier
        ' and the listed buttons get white text. Otherwise PictureBox8 and the two option buttons
        ' take Form4's inverted icons.
        If Form17.isOn.Text = "1" Then
            NavMenu.BackColor = Form17.BackColor
            Panel2.BackColor = Form17.BackColor
            Panel13.BackColor = Form17.BackColor
            Panel15.BackColor = Form17.BackColor
            Panel17.BackColor = Form17.BackColor
            ListView1.BackColor = Form17.BackColor
            ToolStrip1.BackColor = Form17.BackColor
            ToolStrip2.BackColor = Form17.BackColor
            ToolStrip5.BackColor = Form17.BackColor
            ToolStripButton1.ForeColor = Color.White
            ToolStripButton2.ForeColor = Color.White
            ToolStripButton3.ForeColor = Color.White
            ToolStripButton4.ForeColor = Color.White
            ToolStripButton5.ForeColor = Color.White
            ToolStripButton9.ForeColor = Color.White
            ToolStripButton10.ForeColor = Color.White
            ToolStripButton11.ForeColor = Color.White
            ToolStripButton12.ForeColor = Color.White
            ToolStripButton13.ForeColor = Color.White
            ToolStripButton14.ForeColor = Color.White
            ToolStripButton15.ForeColor = Color.White
            ToolStripButton16.ForeColor = Color.White
            ToolStripButton17.ForeColor = Color.White
            ToolStripButton18.ForeColor = Color.White
            ToolStripButton20.ForeColor = Color.White
            ToolStripButton21.ForeColor = Color.White
            ToolStripButton22.ForeColor = Color.White

            ToolStripButton25.ForeColor = Color.White
            ToolStripButton30.ForeColor = Color.White
            ToolStripButton31.ForeColor = Color.White
            ToolStripButton34.ForeColor = Color.White
            ToolStripLabel1.ForeColor = Color.White
            ListView1.ForeColor = Color.White
        Else
            PictureBox8.Image = Form4.icon0_inv.Image

            optionFilter.Image = Form4.icon1_inv.Image
            optionRefresh.Image = Form4.icon3_inv.Image
        End If
        ' The group-6 colour is read only for this one panel.
        dekorPanelBottom.BackColor = Color.FromArgb(gui_colorR6, gui_colorG6, gui_colorB6)
        Dim clr As Color

        ' The divisor 1.45 darkens Panel9, which holds the base colour from above, and CInt rounds
        ' each channel. The defaults 38, 38, 42 give 26.2, 26.2, 28.97, which become 26, 26, 29.
        clr = Color.FromArgb(CInt(Panel9.BackColor.R / 1.45), CInt(Panel9.BackColor.G / 1.45), CInt(Panel9.BackColor.B / 1.45))
        If myDesign = "Schwarz" Then
            ' Doubling Panel4's channels brightens it instead of darkening it. A channel above 127
            ' goes past 255 and makes FromArgb throw; the error handler then skips this line, so
            ' clr keeps the darkened Panel9 value.
            clr = Color.FromArgb(Panel4.BackColor.R * 2, Panel4.BackColor.G * 2, Panel4.BackColor.B * 2)
        End If

        ' All 36 hline and 26 vline controls share the same colour, so a new grid line must be
        ' added to these lists to match the theme.
        hline0.BackColor = clr
        hline1.BackColor = clr
        hline2.BackColor = clr
        hline3.BackColor = clr
        hline4.BackColor = clr
        hline5.BackColor = clr
        hline6.BackColor = clr
        hline7.BackColor = clr
        hline8.BackColor = clr
        hline9.BackColor = clr
        hline10.BackColor = clr
        hline11.BackColor = clr
        hline12.BackColor = clr
        hline13.BackColor = clr
        hline14.BackColor = clr
        hline15.BackColor = clr
        hline16.BackColor = clr
        hline17.BackColor = clr
        hline18.BackColor = clr
        hline19.BackColor = clr
        hline20.BackColor = clr
        hline21.BackColor = clr
        hline22.BackColor = clr
        hline23.BackColor = clr
        hline24.BackColor = clr
        hline25.BackColor = clr
        hline26.BackColor = clr
        hline27.BackColor = clr
        hline28.BackColor = clr
        hline29.BackColor = clr
        hline30.BackColor = clr
        hline31.BackColor = clr
        hline32.BackColor = clr
        hline33.BackColor = clr
        hline34.BackColor = clr
        hline35.BackColor = clr

        vline0.BackColor = clr
        vline1.BackColor = clr
        vline2.BackColor = clr
        vline3.BackColor = clr
        vline4.BackColor = clr
        vline5.BackColor = clr
        vline6.BackColor = clr
        vline7.BackColor = clr
        vline8.BackColor = clr
        vline9.BackColor = clr
        vline10.BackColor = clr
        vline11.BackColor = clr
        vline12.BackColor = clr
        vline13.BackColor = clr
        vline14.BackColor = clr
        vline15.BackColor = clr
        vline16.BackColor = clr
        vline17.BackColor = clr
        vline18.BackColor = clr
        vline19.BackColor = clr
        vline20.BackColor = clr
        vline21.BackColor = clr
        vline22.BackColor = clr
        vline23.BackColor = clr
        vline24.BackColor = clr
        vline25.BackColor = clr


    End Sub

#Disable Warning IDE1006 ' Namensstile
    Public Sub SetCrawlingDone()
#Enable Warning IDE1006 ' Namensstile
        LoadImages()
    End Sub
End Class
