' Applies the stored theme to the main window. The theme name and the No_Blue_Borders mode are
' read from Visual Basic's registry-backed settings store, and the theme's palette is written into
' swatch controls on Form2 (backCol1–3, backCol7, lineCol, menuCol, foreCol1). Every other color
' on Form1 is then read back from those swatches, often scaled per RGB channel. The window frame
' is painted by drawing solid bands of backCol7 into large bitmaps that become background images
' of the Mover_* controls, and rounded menu end caps are built from an alpha mask held by Form2.
' The derived colors are saved under gui_color keys. The method runs under On Error Resume Next,
' so a statement that throws (for example a scaled channel above 255) is skipped and its target
' keeps its earlier color. Many controls are assigned more than once, so the last assignment wins,
' and the Form64 overrides at the very end win over everything. replaceBackImage swaps a
' background image and disposes the one it replaced.
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' The swatch blocks must run before any of the derived steps, because every later color reads
    ''' Form2's swatches back as shared color variables.
    ''' </summary>
    Sub loadDesign()
        ' Any statement that throws is skipped and execution continues with the next one.
        ' Color.FromArgb throws ArgumentException when a channel ends up above 255, and its target
        ' then simply keeps the previous color, so check the products when changing multipliers.
        On Error Resume Next
        Call updateContrastSetting()
        ' Dunkelgrau is the fallback when the key is missing. Each block below matches the exact
        ' string, so a name outside the seven handled ones leaves Form2's swatches as they were,
        ' and everything derived then comes from the previous palette.
        Dim theme As String = GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau")

        ' Two retired names are mapped to Dunkelgrau. Deleting the key means later reads also fall
        ' back to the default Dunkelgrau, so the mapping persists beyond this call.
        If theme = "Hellblau" Or theme = "Pastellfarben" Then
            DeleteSetting("Operation Center x64 Platform", "Settings", "Design")
            theme = "Dunkelgrau"
        End If

        If theme = "Blau" Then
            Form2.backCol1.BackColor = Color.FromArgb(253, 253, 253)    'Window backColor
            Form2.backCol2.BackColor = Color.FromArgb(253, 253, 253)
            Form2.backCol3.BackColor = Color.FromArgb(51, 63, 127)
            Form2.lineCol.BackColor = Color.FromArgb(212, 212, 212)
            Form2.menuCol.BackColor = Color.FromArgb(166, 176, 234)
            Form2.backCol7.BackColor = Color.FromArgb(111, 89, 255)
            ' Only Blau changes ToolStripButton3's image in this method; other themes leave
            ' whatever image it already had.
            ToolStripButton3.Image = Form2.deleteHeller.Image
        End If

        ' Dunkelblau uses a single navy for all three background swatches, so colors derived from
        ' backCol1, backCol2 or backCol3 coincide under this theme.
        If theme = "Dunkelblau" Then
            Form2.backCol1.BackColor = Color.FromArgb(18, 28, 73)
            Form2.backCol2.BackColor = Color.FromArgb(18, 28, 73)
            Form2.backCol3.BackColor = Color.FromArgb(18, 28, 73)
            Form2.lineCol.BackColor = Color.FromArgb(48, 60, 108)
            Form2.menuCol.BackColor = Color.FromArgb(121, 139, 198)
            Form2.backCol7.BackColor = Color.FromArgb(76, 76, 255)
        End If

        ' Under Dunkelgrau, No_Blue_Borders only switches the accent swatch backCol7 between a
        ' blue and a grey. The stored string is compared numerically, so "1" equals 1.
        If theme = "Dunkelgrau" Then
            Form2.backCol1.BackColor = Color.FromArgb(41, 47, 52)
            Form2.backCol2.BackColor = Color.FromArgb(38, 42, 47)
            Form2.backCol3.BackColor = Color.FromArgb(38, 42, 47)
            Form2.lineCol.BackColor = Color.FromArgb(72, 76, 80)
            Form2.menuCol.BackColor = Color.FromArgb(126, 139, 151)

            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
                Form2.backCol7.BackColor = Color.FromArgb(134, 134, 148)
            Else
                Form2.backCol7.BackColor = Color.FromArgb(61, 58, 255)
            End If
        End If

        ' Under Schwarz, No_Blue_Borders selects one of four complete palettes: 3 white lines on
        ' near-black, 2 green, 1 amber, 0 blue/violet. A value outside 0–3 runs none of them,
        ' which leaves the swatches unchanged.
        If theme = "Schwarz" Then

            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 3 Then
                Form2.backCol1.BackColor = Color.FromArgb(0, 8, 16) 'Window backColor
                Form2.backCol2.BackColor = Color.FromArgb(0, 8, 16)

                Form2.backCol3.BackColor = Color.FromArgb(0, 8, 16)
                Form2.lineCol.BackColor = Color.FromArgb(255, 255, 255)
                Form2.menuCol.BackColor = Color.FromArgb(255, 255, 255)
                Form2.backCol7.BackColor = Color.FromArgb(255, 255, 255)
            End If

            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then
                Form2.backCol1.BackColor = Color.FromArgb(0, 25, 0)
                Form2.backCol2.BackColor = Color.FromArgb(0, 25, 0)
                Form2.backCol3.BackColor = Color.FromArgb(0, 25, 0)

                Form2.lineCol.BackColor = Color.FromArgb(11, 188, 40)
                Form2.menuCol.BackColor = Color.FromArgb(110, 229, 128)
                Form2.backCol7.BackColor = Color.FromArgb(0, 183, 0)
            End If

            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
                Form2.backCol1.BackColor = Color.FromArgb(24, 3, 0)
                Form2.backCol2.BackColor = Color.FromArgb(24, 3, 0)
                Form2.backCol3.BackColor = Color.FromArgb(24, 3, 0)

                Form2.lineCol.BackColor = Color.FromArgb(216, 130, 0)
                Form2.menuCol.BackColor = Color.FromArgb(224, 123, 0)
                Form2.backCol7.BackColor = Color.FromArgb(183, 107, 0)
            End If

            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then
                Form2.backCol1.BackColor = Color.FromArgb(0, 5, 32)
                Form2.backCol2.BackColor = Color.FromArgb(0, 5, 32)
                Form2.backCol3.BackColor = Color.FromArgb(0, 5, 32)

                Form2.lineCol.BackColor = Color.FromArgb(46, 84, 209)
                Form2.menuCol.BackColor = Color.FromArgb(160, 88, 255)
                Form2.backCol7.BackColor = Color.FromArgb(117, 58, 255)
            End If
        End If

        ' The three light themes are the only ones in this method that assign foreCol1 (black).
        ' Under any other theme foreCol1 keeps whatever value it already had, and several text
        ' colors below read it.
        If theme = "Hellgrau" Then
            Form2.backCol1.BackColor = Color.FromArgb(251, 251, 251)    'Window backColor
            Form2.backCol2.BackColor = Color.FromArgb(230, 230, 230)
            Form2.backCol3.BackColor = Color.FromArgb(224, 224, 224)
            Form2.foreCol1.BackColor = Color.FromArgb(0, 0, 0)
            Form2.lineCol.BackColor = Color.FromArgb(190, 190, 190)
            Form2.menuCol.BackColor = Color.FromArgb(220, 220, 220)
            Form2.backCol7.BackColor = Color.FromArgb(135, 135, 135)
        End If
        If theme = "Sandstein" Then
            Form2.backCol1.BackColor = Color.FromArgb(252, 251, 250)  'Window backColor
            Form2.backCol2.BackColor = Color.FromArgb(242, 230, 218)
            Form2.backCol3.BackColor = Color.FromArgb(238, 224, 210)
            Form2.foreCol1.BackColor = Color.FromArgb(0, 0, 0)
            Form2.lineCol.BackColor = Color.FromArgb(211, 190, 170)
            Form2.menuCol.BackColor = Color.FromArgb(232, 220, 209)
            Form2.backCol7.BackColor = Color.FromArgb(164, 135, 108)
        End If
        If theme = "Weiß" Then
            Form2.backCol1.BackColor = Color.FromArgb(251, 253, 255) 'Window backColor
            Form2.backCol2.BackColor = Color.FromArgb(251, 253, 255)
            Form2.backCol3.BackColor = Color.FromArgb(248, 249, 250)
            Form2.foreCol1.BackColor = Color.FromArgb(0, 0, 0)
            Form2.lineCol.BackColor = Color.FromArgb(196, 196, 196)
            Form2.menuCol.BackColor = Color.FromArgb(235, 237, 239)
            Form2.backCol7.BackColor = Color.FromArgb(138, 138, 138)
        End If

        ' Fallback content color: backCol3 darkened to 93%. VB converts each Double product to the
        ' Integer argument by rounding to nearest, with ties going to even. This value only
        ' survives for Schwarz with a mode outside 0–3 or for an unhandled theme name; every other
        ' case is overridden below.
        Dim theColor As Color = Color.FromArgb(Form2.backCol3.BackColor.R * 0.93, Form2.backCol3.BackColor.G * 0.93, Form2.backCol3.BackColor.B * 0.93)

        ' Dark themes brighten backCol3. Dunkelgrau: (38,42,47)×1.15 = (43.7,48.3,54.05), giving
        ' (44,48,54). Schwarz depends on the mode. Mode 0: (0,5,32)×1.5 gives (0,8,48), because
        ' 7.5 rounds to the even 8. Mode 1: (24,3,0)×1.35 gives (32,4,0). Mode 2: (0,25,0)×1.3
        ' gives (0,32,0), because 32.5 rounds to 32. Mode 3 uses a fixed grey.
        If theme = "Dunkelgrau" Or theme = "Schwarz" Or theme = "Dunkelblau" Then
            If theme = "Dunkelgrau" Or theme = "Dunkelblau" Then
                theColor = Color.FromArgb(Form2.backCol3.BackColor.R * 1.15, Form2.backCol3.BackColor.G * 1.15, Form2.backCol3.BackColor.B * 1.15)
            Else
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then
                    theColor = Color.FromArgb(Form2.backCol3.BackColor.R * 1.5, Form2.backCol3.BackColor.G * 1.5, Form2.backCol3.BackColor.B * 1.5)
                End If
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
                    theColor = Color.FromArgb(Form2.backCol3.BackColor.R * 1.35, Form2.backCol3.BackColor.G * 1.35, Form2.backCol3.BackColor.B * 1.35)
                End If
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then
                    theColor = Color.FromArgb(Form2.backCol3.BackColor.R * 1.3, Form2.backCol3.BackColor.G * 1.3, Form2.backCol3.BackColor.B * 1.3)
                End If
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 3 Then
                    theColor = Color.FromArgb(34, 40, 46)
                End If
            End If
            ' Label1, Label8 and sizeNotice switch text color with this dark/light grouping. Blau
            ' falls into the light group here.
            Label1.ForeColor = Color.White
            Label8.ForeColor = Color.White
            sizeNotice.ForeColor = Color.White
        Else
            ' Light themes darken slightly. Weiß (248,249,250)×0.95 gives (236,237,238). Sandstein
            ' (238,224,210)×0.95 gives (226,213,200). Hellgrau (224,224,224)×0.98 gives
            ' (220,220,220).
            If theme = "Weiß" Or theme = "Sandstein" Then
                theColor = Color.FromArgb(Form2.backCol3.BackColor.R * 0.95, Form2.backCol3.BackColor.G * 0.95, Form2.backCol3.BackColor.B * 0.95)
            End If

            If theme = "Hellgrau" Then
                theColor = Color.FromArgb(Form2.backCol3.BackColor.R * 0.98, Form2.backCol3.BackColor.G * 0.98, Form2.backCol3.BackColor.B * 0.98)
            End If

            ' Panel27 receives theColor a few lines below, so this grey does not stay.
            Panel27.BackColor = Color.FromArgb(198, 198, 198)
            Label1.ForeColor = Color.Black
            Label8.ForeColor = Color.Black
            sizeNotice.ForeColor = Color.Black
        End If

        ' Blau went through the light branch above, but its content color is replaced here by a
        ' fixed value. This works only because the assignment comes after that branch.
        If theme = "Blau" Then
            theColor = Color.FromArgb(232, 232, 240)
        End If
        ' Whichever branch produced theColor, the same value goes to the preview, these panels,
        ' the text box and both list views.
        Vorschau.BackColor = theColor
        Panel9.BackColor = theColor
        Panel27.BackColor = theColor
        Panel10.BackColor = theColor

        TextBox2.BackColor = theColor
        ListView3.BackColor = theColor
        ListView4.BackColor = theColor

        ' Dunkelgrau, Schwarz and Dunkelblau only change the two divider backgrounds. Blau and the
        ' light themes swap in images from Form2. These are the same Image objects Form2 holds,
        ' assigned without copying, so these controls must not go through replaceBackImage, which
        ' would dispose Form2's images.
        If theme = "Dunkelgrau" Or theme = "Blau" Or theme = "Schwarz" Or theme = "Dunkelblau" Then
            If theme = "Blau" Then
                Schließen.Image = Form2.wpanelSym2.Image
                PictureBox11.Image = Form2.wpanelSym2.Image
                PictureBox13.Image = Form2.arrLeft_inv.Image
                leftBarOpener0.Image = Form2.arrRight_inv_lc.Image
            Else
                Panel3.BackgroundImage = Form2.divider_H.Image
                Panel5.BackgroundImage = Form2.divider_V.Image
            End If
        Else
            ToolStripButton15.Image = Form2.Layout_inv.Image
            PictureBox5.Image = Form2.wpanelSym0.Image
            PictureBox3.Image = Form2.wpanelSym1.Image
            PictureBox2.Image = Form2.wpanelSym2.Image
            Schließen.Image = Form2.wpanelSym2.Image
            PictureBox11.Image = Form2.wpanelSym2.Image
            PictureBox13.Image = Form2.arrLeft_inv.Image
            leftBarOpener0.Image = Form2.arrRight_inv_lc.Image

            PictureBox6.Image = Form2.wpanelSym0.Image
            PictureBox7.Image = Form2.wpanelSym1.Image
            PictureBox4.Image = Form2.wpanelSym2.Image
        End If

        'navbar
        ToolStripButton18.Image = Form2.icon0_inv.Image
        ToolStripButton19.Image = Form2.icon1_inv.Image
        ToolStripButton42.Image = Form2.icon7_inv.Image

        ' rightContainer receives backCol2 further down in the same call, which replaces this
        ' pick.
        If theme = "Dunkelgrau" Or theme = "Schwarz" Then
            rightContainer.BackColor = Color.FromArgb(50, 50, 55)
        Else
            rightContainer.BackColor = Color.FromArgb(240, 240, 240)
        End If

        ' ToolStrip5, ToolStrip8 and ToolStrip9 are set again in the toolbar section below, to
        ' light grey or to Form64's color. ToolStrip9 reads MainMenu.BackColor here, before
        ' MainMenu is recolored later in this method.
        ToolStrip5.BackColor = Color.FromArgb(249, 249, 249)
        ToolStrip8.BackColor = Form2.menuCol.BackColor
        ToolStrip9.BackColor = MainMenu.BackColor

        ' Header for Dunkelgrau is (38,42,47)×0.775, giving (29,33,36); for Dunkelblau it is
        ' (18,28,73)×0.775, giving (14,22,57). Schwarz uses a fixed color per mode, and a mode
        ' outside 0–3 keeps Header's earlier color. Header then feeds dekorPanelTop, Mover_L and
        ' Mover_R, FullScreenHeader, and MenuStrip1 under Weiß and Hellgrau.
        If theme = "Schwarz" Or theme = "Dunkelgrau" Or theme = "Dunkelblau" Then
            If theme = "Dunkelgrau" Or theme = "Dunkelblau" Then
                Header.BackColor = Color.FromArgb(Form2.backCol3.BackColor.R * 0.775, Form2.backCol3.BackColor.G * 0.775, Form2.backCol3.BackColor.B * 0.775)
            Else
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then
                    Header.BackColor = Color.FromArgb(0, 10, 61)
                End If
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
                    Header.BackColor = Color.FromArgb(51, 5, 0)
                End If
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then
                    Header.BackColor = Color.FromArgb(0, 43, 0)
                End If
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 3 Then
                    Header.BackColor = Color.FromArgb(19, 25, 30)
                End If
            End If
        Else
            ' Light themes darken backCol3 to 90%. Weiß (248,249,250) gives (223,224,225).
            Header.BackColor = Color.FromArgb(Form2.backCol3.BackColor.R * 0.9, Form2.backCol3.BackColor.G * 0.9, Form2.backCol3.BackColor.B * 0.9)
        End If

        'Oberes Layout
        leftSpacer.BackColor = Form2.backCol3.BackColor

        ' dptc is the top frame color (Mover_T, TL, TR). Dunkelgrau: ×1.35 gives (51,57,63). Blau:
        ' (51,63,127)×1.15 gives (59,72,146). dptc, dptc2 and dpbc are not locals, so their values
        ' remain after this method returns.
        If theme = "Dunkelgrau" Or theme = "Blau" Or theme = "Dunkelblau" Then
            If theme = "Blau" Then
                dptc = Color.FromArgb(Form2.backCol3.BackColor.R * 1.15, Form2.backCol3.BackColor.G * 1.15, Form2.backCol3.BackColor.B * 1.15)
            Else
                dptc = Color.FromArgb(Form2.backCol3.BackColor.R * 1.35, Form2.backCol3.BackColor.G * 1.35, Form2.backCol3.BackColor.B * 1.35)
            End If
            dpbc = Color.FromArgb(Form2.backCol3.BackColor.R * 1.5, Form2.backCol3.BackColor.G * 1.5, Form2.backCol3.BackColor.B * 1.5)
        Else
            ' Schwarz derives the frame from lineCol instead of backCol3. Mode 0: (46,84,209)×0.35
            ' gives (16,29,73). Modes 1 and 3 use a quarter of lineCol; mode 3's white
            ' (255,255,255) gives (64,64,64).
            If theme = "Schwarz" Then
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Or GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then
                    dptc = Color.FromArgb(Form2.lineCol.BackColor.R * 0.35, Form2.lineCol.BackColor.G * 0.35, Form2.lineCol.BackColor.B * 0.35)
                    dpbc = Color.FromArgb(Form2.lineCol.BackColor.R * 0.5, Form2.lineCol.BackColor.G * 0.5, Form2.lineCol.BackColor.B * 0.5)
                Else
                    dptc = Color.FromArgb(Form2.lineCol.BackColor.R * 0.25, Form2.lineCol.BackColor.G * 0.25, Form2.lineCol.BackColor.B * 0.25)
                    dpbc = Color.FromArgb(Form2.lineCol.BackColor.R * 0.5, Form2.lineCol.BackColor.G * 0.5, Form2.lineCol.BackColor.B * 0.5)
                End If
            Else
                dptc = Color.FromArgb(Form2.backCol3.BackColor.R * 0.9, Form2.backCol3.BackColor.G * 0.9, Form2.backCol3.BackColor.B * 0.9)
                dpbc = Color.FromArgb(Form2.backCol3.BackColor.R * 0.9, Form2.backCol3.BackColor.G * 0.9, Form2.backCol3.BackColor.B * 0.9)
            End If
        End If

        ' dptc2 is a further shade of dptc: darker for the light themes and brighter for the rest.
        ' Schwarz mode 0: (16,29,73)×1.28 gives (20,37,93).
        If theme = "Weiß" Or theme = "Hellgrau" Or theme = "Sandstein" Then
            dptc2 = Color.FromArgb(dptc.R * 0.88, dptc.G * 0.88, dptc.B * 0.88)
        Else
            If theme = "Schwarz" Then
                dptc2 = Color.FromArgb(dptc.R * 1.28, dptc.G * 1.28, dptc.B * 1.28)
            Else
                dptc2 = Color.FromArgb(dptc.R * 1.15, dptc.G * 1.15, dptc.B * 1.15)
            End If
        End If

        ' dekorPanelTop copies Header only after Header's final color has been chosen above.
        dekorPanelTop.BackColor = Header.BackColor

        ' dpbc is recomputed here from dptc and replaces whatever the branch above stored. This
        ' value is what Mover_B, BL and BR and the gui_color*7 settings receive. Blau:
        ' (59,72,146)×1.1 gives (65,79,161).
        If theme = "Dunkelgrau" Or theme = "Dunkelblau" Or theme = "Blau" Or theme = "Schwarz" Then
            dpbc = Color.FromArgb(dptc.R * 1.1, dptc.G * 1.1, dptc.B * 1.1)
        Else
            dpbc = Color.FromArgb(dptc.R * 0.9, dptc.G * 0.9, dptc.B * 0.9)
        End If

        ' Border2 starts as the accent swatch and is adjusted per theme. It colors dekorBottom and
        ' is saved as gui_color*6. The band bitmaps below paint with backCol7 itself, not with
        ' Border2.
        Dim Border2 As Color = Form2.backCol7.BackColor

        If theme = "Schwarz" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then
                Border2 = Color.FromArgb(120, 42, 228)
            Else
                Border2 = Color.FromArgb(Border2.R * 0.65, Border2.G * 0.65, Border2.B * 0.65)
            End If

        End If

        ' Dunkelgrau blue (61,58,255)×0.82 gives (50,48,209); Dunkelgrau grey (134,134,148)×0.82
        ' gives (110,110,121). Blau, Dunkelblau and Sandstein keep backCol7 unchanged.
        If theme = "Dunkelgrau" Then
            Border2 = Color.FromArgb(Border2.R * 0.82, Border2.G * 0.82, Border2.B * 0.82)
        End If
        If theme = "Weiß" Then
            Border2 = Color.FromArgb(214, 255, 255)
        End If
        If theme = "Hellgrau" Then
            Border2 = Color.FromArgb(206, 248, 248)
        End If

        ' The top strips use dptc, the sides use Header and the bottom uses dpbc. The thin accent
        ' lines are drawn afterwards into the background images of the *b controls.
        Mover_T.BackColor = dptc
        Mover_TL.BackColor = dptc
        Mover_TR.BackColor = dptc
        Mover_L.BackColor = Header.BackColor
        Mover_R.BackColor = Header.BackColor
        Mover_B.BackColor = dpbc
        Mover_BL.BackColor = dpbc
        Mover_BR.BackColor = dpbc
        dekorBottom.BackColor = Border2

        'Fensterumrandung
        Dim bmp As Bitmap = New Bitmap(20000, Mover_Tb.Height)

        ' Each edge bitmap is 20000 px long, so one image covers the strip for any window length
        ' up to that size. Only a band Form2.lineMeasure.Height px thick is painted in backCol7;
        ' the rest of a new 32-bit bitmap stays transparent.
        Using g As Graphics = Graphics.FromImage(bmp), br As New SolidBrush(Form2.backCol7.BackColor)

            'oberen border zeichnen(T)
            g.FillRectangle(br, 0, 0, 20000, Form2.lineMeasure.Height)

        End Using
        ' replaceBackImage hands the bitmap to the control and disposes that control's previous
        ' background, so repeated theme loads do not pile up bitmaps. bmp is then pointed at a
        ' fresh bitmap rather than reused.
        replaceBackImage(Mover_Tb, bmp)


        bmp = New Bitmap(20000, Mover_Bb.Height)

        ' The bottom band starts lineMeasure.Height rows above the bottom edge and is one row
        ' taller, so the fill always reaches the last row. Example: a 10 px strip with a 2 px line
        ' is filled from y = 8 and clipped after row 9.
        Using g As Graphics = Graphics.FromImage(bmp), br As New SolidBrush(Form2.backCol7.BackColor)

            'unteren border zeichnen(B)
            g.FillRectangle(br, 0, bmp.Height - Form2.lineMeasure.Height, 20000, Form2.lineMeasure.Height + 1)

        End Using
        replaceBackImage(Mover_Bb, bmp)


        'linken border zeichnen(L)
        bmp = New Bitmap(Mover_Lb.Width, 20000)

        Using g As Graphics = Graphics.FromImage(bmp), br As New SolidBrush(Form2.backCol7.BackColor)

            ' The left band fills the leftmost lineMeasure.Height columns over the full height.
            g.FillRectangle(br, 0, 0, Form2.lineMeasure.Height, 20000)

        End Using
        replaceBackImage(Mover_Lb, bmp)


        'rechten border zeichnen(R)
        bmp = New Bitmap(Mover_Rb.Width, 20000)

        Using g As Graphics = Graphics.FromImage(bmp), br As New SolidBrush(Form2.backCol7.BackColor)
            ' The right band mirrors the left: it starts lineMeasure.Height columns from the right
            ' edge and is one column wider, so it reaches the last column.
            g.FillRectangle(br, bmp.Width - Form2.lineMeasure.Height, 0, Form2.lineMeasure.Height + 1, 20000)
        End Using
        replaceBackImage(Mover_Rb, bmp)


        'obere linke Ecke (oberer aspekt)
        bmp = New Bitmap(Mover_TL2b.Width, 500)

        ' The corner piece is an L of two bands, along the left edge and along the top edge of a
        ' 500-px image.
        Using g As Graphics = Graphics.FromImage(bmp), br As New SolidBrush(Form2.backCol7.BackColor)
            g.FillRectangle(br, 0, 0, Form2.lineMeasure.Height, 500)
            g.FillRectangle(br, 0, 0, 500, Form2.lineMeasure.Height)
        End Using
        replaceBackImage(Mover_TL2b, bmp)


        'untere linke Ecke (linker Aspekt)
        bmp = New Bitmap(Mover_BLb.Width, 500)

        ' Mover_BLb gets a new image again further down. replaceBackImage then disposes this one,
        ' and the later image is the one that stays.
        Using g As Graphics = Graphics.FromImage(bmp), br As New SolidBrush(Form2.backCol7.BackColor)

            g.FillRectangle(br, 0, bmp.Height - Form2.lineMeasure.Height, 500, Form2.lineMeasure.Height + 1)
        End Using
        replaceBackImage(Mover_BLb, bmp)


        'obere rechte Ecke
        bmp = New Bitmap(Mover_TR2b.Width, 500)

        ' This corner is drawn with pen strokes of width lineMeasure.Height instead of rectangles.
        ' A pen stroke is centred on its coordinates, so each stroke spreads half its width to
        ' either side of the given line. The second stroke is the horizontal top edge.
        Using g As Graphics = Graphics.FromImage(bmp), pn As New Pen(Form2.backCol7.BackColor, Form2.lineMeasure.Height)

            g.DrawLine(pn, bmp.Width - Form2.lineMeasure.Height, 0, bmp.Width - Form2.lineMeasure.Height + 1, 500)

            'oberer Aspekt
            g.DrawLine(pn, 0, Form2.lineMeasure.Height - 1, 500, Form2.lineMeasure.Height - 1)

        End Using
        replaceBackImage(Mover_TR2b, bmp)


        'untere rechte Ecke
        bmp = New Bitmap(Mover_BRb.Width, 500)

        ' Mover_BRb is also given a second image below, which replaces and disposes this one.
        Using g As Graphics = Graphics.FromImage(bmp), br As New SolidBrush(Form2.backCol7.BackColor)

            g.FillRectangle(br, 0, bmp.Height - Form2.lineMeasure.Height, 500, Form2.lineMeasure.Height + 1)

        End Using
        replaceBackImage(Mover_BRb, bmp)


        'obere linke Ecke
        bmp = New Bitmap(500, Mover_TLb.Height)

        ' The top corner strips are 500 px wide, with the band along their top edge.
        Using g As Graphics = Graphics.FromImage(bmp), br As New SolidBrush(Form2.backCol7.BackColor)

            g.FillRectangle(br, 0, 0, 500, Form2.lineMeasure.Height)

        End Using
        replaceBackImage(Mover_TLb, bmp)


        'obere rechte Ecke
        bmp = New Bitmap(500, Mover_TRb.Height)

        Using g As Graphics = Graphics.FromImage(bmp), br As New SolidBrush(Form2.backCol7.BackColor)

            g.FillRectangle(br, 0, 0, 500, Form2.lineMeasure.Height)

        End Using
        replaceBackImage(Mover_TRb, bmp)


        'untere linke Ecke
        bmp = New Bitmap(500, Mover_BLb.Height)

        ' This second image for Mover_BLb causes replaceBackImage to dispose the earlier one. The
        ' fill starts at x = −6, so only the part from x = 0 onward lands in the bitmap.
        Using g As Graphics = Graphics.FromImage(bmp), br As New SolidBrush(Form2.backCol7.BackColor)

            g.FillRectangle(br, 0 - 6, bmp.Height - Form2.lineMeasure.Height, 500, Form2.lineMeasure.Height + 1)

        End Using
        replaceBackImage(Mover_BLb, bmp)


        'untere rechte Ecke
        bmp = New Bitmap(500, Mover_BRb.Height)

        ' This replaces and disposes the earlier Mover_BRb image in the same way.
        Using g As Graphics = Graphics.FromImage(bmp), br As New SolidBrush(Form2.backCol7.BackColor)

            g.FillRectangle(br, 0, bmp.Height - Form2.lineMeasure.Height, 500, Form2.lineMeasure.Height + 1)

        End Using
        replaceBackImage(Mover_BRb, bmp)


        'untere linke Ecke (unterer Aspekt)
        bmp = New Bitmap(Mover_BL2b.Width, 500)

        ' The bottom band's y is taken from Mover_BL2.Height, not from this bitmap's 500-px
        ' height, so it sits at the bottom of Mover_BL2's visible area. The band is 5 px wider
        ' than the bitmap and is clipped at the right.
        Using g As Graphics = Graphics.FromImage(bmp), br As New SolidBrush(Form2.backCol7.BackColor)

            'linker Aspekt
            g.FillRectangle(br, 0, 0, Form2.lineMeasure.Height, 500)

            'Unterer Aspekt
            g.FillRectangle(br, 0, Mover_BL2.Height - Form2.lineMeasure.Height, bmp.Width + 5, Form2.lineMeasure.Height + 1)

        End Using
        replaceBackImage(Mover_BL2b, bmp)


        'untere rechte Ecke (rechter Aspekt)
        bmp = New Bitmap(Mover_BR2b.Width, 500)

        ' The right-hand counterpart is keyed to Mover_BR2.Height. Its bottom band is one pixel
        ' narrower than the bitmap.
        Using g As Graphics = Graphics.FromImage(bmp), br As New SolidBrush(Form2.backCol7.BackColor)

            'rechter Aspekt
            g.FillRectangle(br, bmp.Width - Form2.lineMeasure.Height, 0, Form2.lineMeasure.Height + 1, 500)

            'Unterer Aspekt
            g.FillRectangle(br, 0, Mover_BR2.Height - Form2.lineMeasure.Height, bmp.Width - 1, Form2.lineMeasure.Height + 1)
        End Using
        replaceBackImage(Mover_BR2b, bmp)

        ' The band controls are aligned so their right or bottom edges coincide with those of
        ' Mover_R and Mover_B. The bands are drawn at the right or bottom of their images, so they
        ' end up on that shared edge.
        Mover_Rb.Left = Mover_R.Width - Mover_Rb.Width
        Mover_Bb.Top = Mover_B.Height - Mover_Bb.Height
        Mover_TR2b.Left = Mover_R.Width - Mover_TR2b.Width
        Mover_BR2b.Left = Mover_R.Width - Mover_BR2b.Width


        ' Mover_BLb and Mover_BRb are positioned against Mover_T's height, so their bottom edges
        ' sit at Mover_T.Height.
        Mover_BLb.Top = Mover_T.Height - Mover_BLb.Height
        Mover_BRb.Top = Mover_T.Height - Mover_BRb.Height

        ' The default Jahreszahl text color brightens backCol3, with each channel truncated toward
        ' zero rather than rounded. For Weiß, 248×1.1 exceeds 255, and Sandstein's 238×1.1 does
        ' too, so FromArgb throws and the line is skipped. This default only survives for Schwarz
        ' outside modes 0–3 or for an unhandled theme.
        Jahreszahl.ForeColor = Color.FromArgb(CInt(Fix(Form2.backCol3.BackColor.R * 1.1)), CInt(Fix(Form2.backCol3.BackColor.G * 1.1)), CInt(Fix(Form2.backCol3.BackColor.B * 1.12)))
        If theme = "Schwarz" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 3 Then Jahreszahl.ForeColor = Color.FromArgb(112, 120, 128)
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then Jahreszahl.ForeColor = Color.FromArgb(1, 56, 12)
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then Jahreszahl.ForeColor = Color.FromArgb(50, 37, 0)
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then Jahreszahl.ForeColor = Color.FromArgb(33, 40, 99)
        End If
        If theme = "Hellgrau" Then
            Jahreszahl.ForeColor = Color.FromArgb(CInt(Fix(Form2.backCol3.BackColor.R * 1.06)), CInt(Fix(Form2.backCol3.BackColor.G * 1.06)), CInt(Fix(Form2.backCol3.BackColor.B * 1.06)))
        End If
        ' Dunkelgrau (38,42,47)×1.4, truncated, gives (53,58,65). Blau (51,63,127)×1.4 gives
        ' (71,88,177).
        If theme = "Dunkelgrau" Or theme = "Blau" Then
            Jahreszahl.ForeColor = Color.FromArgb(CInt(Fix(Form2.backCol3.BackColor.R * 1.4)), CInt(Fix(Form2.backCol3.BackColor.G * 1.4)), CInt(Fix(Form2.backCol3.BackColor.B * 1.4)))
        End If
        ' Dunkelblau scales each channel differently: (18,28,73) becomes (34,47,109).
        If theme = "Dunkelblau" Then
            Jahreszahl.ForeColor = Color.FromArgb(CInt(Fix(Form2.backCol3.BackColor.R * 1.9)), CInt(Fix(Form2.backCol3.BackColor.G * 1.7)), CInt(Fix(Form2.backCol3.BackColor.B * 1.5)))
        End If
        If theme = "Weiß" Then
            Jahreszahl.ForeColor = Color.FromArgb(CInt(Fix(Form2.backCol3.BackColor.R * 0.9)), CInt(Fix(Form2.backCol3.BackColor.G * 0.9)), CInt(Fix(Form2.backCol3.BackColor.B * 0.9)))
        End If
        If theme = "Sandstein" Then
            Jahreszahl.ForeColor = Color.FromArgb(CInt(Fix(Form2.backCol3.BackColor.R * 0.88)), CInt(Fix(Form2.backCol3.BackColor.G * 0.88)), CInt(Fix(Form2.backCol3.BackColor.B * 0.88)))
        End If
        ' Under Weiß and Hellgrau, MenuStrip1 is slightly lighter than Header: Weiß
        ' (223,224,225)×1.04 gives (232,233,234). MenuStrip1's color also tints the rounded menu
        ' caps built below.
        If theme = "Weiß" Or theme = "Hellgrau" Then
            MenuStrip1.BackColor = Color.FromArgb(Header.BackColor.R * 1.04, Header.BackColor.G * 1.04, Header.BackColor.B * 1.04)
        Else
            MenuStrip1.BackColor = Form2.menuCol.BackColor
        End If
        ' Dunkelblau and Schwarz get Header×1.2. For Dunkelblau, (14,22,57) gives (17,26,68).
        If theme = "Dunkelgrau" Or theme = "Blau" Or theme = "Weiß" Or theme = "Hellgrau" Or theme = "Sandstein" Then
            FullScreenHeader.BackColor = Header.BackColor
        Else
            FullScreenHeader.BackColor = Color.FromArgb(Header.BackColor.R * 1.2, Header.BackColor.G * 1.2, Header.BackColor.B * 1.2)
        End If

        ' Saved palette by key suffix: none is backCol1, 2 backCol2, 3 backCol3, 4 MenuStrip1, 5
        ' backCol7, 6 Border2, 7 dpbc. Suffix 0 (lineCol, read from Line1) is written near the
        ' end. MenuStrip1 is saved before the Form64 override, so gui_color*4 holds the theme
        ' color even when that override applies.
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorR", Form2.backCol1.BackColor.R)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorG", Form2.backCol1.BackColor.G)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorB", Form2.backCol1.BackColor.B)

        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorR2", Form2.backCol2.BackColor.R)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorG2", Form2.backCol2.BackColor.G)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorB2", Form2.backCol2.BackColor.B)

        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorR3", Form2.backCol3.BackColor.R)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorG3", Form2.backCol3.BackColor.G)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorB3", Form2.backCol3.BackColor.B)

        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorR4", MenuStrip1.BackColor.R)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorG4", MenuStrip1.BackColor.G)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorB4", MenuStrip1.BackColor.B)

        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorR5", Form2.backCol7.BackColor.R)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorG5", Form2.backCol7.BackColor.G)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorB5", Form2.backCol7.BackColor.B)

        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorR6", Border2.R)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorG6", Border2.G)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorB6", Border2.B)

        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorR7", dpbc.R)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorG7", dpbc.G)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorB7", dpbc.B)


        ' From here many controls take swatch colors directly. Later assignments override some of
        ' them: ToolStrip1 in the toolbar section and the Windows 11 check, ToolStrip8 among the
        ' toolbars.
        MenuStrip0.BackColor = Form2.backCol3.BackColor
        Nav.BackColor = Form2.backCol3.BackColor
        spacerBottom.BackColor = Form2.backCol3.BackColor
        ToolStrip1.BackColor = Form2.backCol3.BackColor
        windowPanel.BackColor = Form2.backCol3.BackColor
        monitorOffField.BackColor = Form2.backCol3.BackColor
        Jahreszahl.BackColor = Form2.backCol3.BackColor
        ' This fixed light grey is replaced by ToolStrip2's color when the Form64 override at the
        ' end applies.
        networkNoticePanel.BackColor = Color.FromArgb(249, 249, 249)
        showMenuBar.BackColor = Form2.backCol3.BackColor
        ToolStrip8.BackColor = Form2.menuCol.BackColor
        leftContainer.BackColor = Form2.backCol2.BackColor
        ' This is rightContainer's final color, replacing the earlier dark/light pick.
        rightContainer.BackColor = Form2.backCol2.BackColor
        Dateifenster1.BackColor = Form2.backCol1.BackColor
        Dateifenster2.BackColor = Form2.backCol1.BackColor
        leftBarOpener.BackColor = Form2.backCol3.BackColor

        leftBarOpener0b.BackColor = Form2.backCol3.BackColor

        ' Panel3's default survives only for Schwarz with a mode outside 0–3 or for an unhandled
        ' theme. Panel5 copies whatever Panel3 ends with.
        Panel3.BackColor = Color.FromArgb(20, 22, 24)
        If theme = "Dunkelblau" Then
            Panel3.BackColor = Color.FromArgb(0, 19, 29)
        End If
        If theme = "Dunkelgrau" Then Panel3.BackColor = Color.FromArgb(23, 26, 30)
        If theme = "Schwarz" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 3 Then
                Panel3.BackColor = Color.FromArgb(58, 68, 78)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then
                Panel3.BackColor = Color.FromArgb(0, 61, 11)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
                Panel3.BackColor = Color.FromArgb(76, 45, 0)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then
                Panel3.BackColor = Color.FromArgb(18, 26, 76)
            End If
        End If
        If theme = "Blau" Then Panel3.BackColor = Color.FromArgb(205, 205, 205)
        If theme = "Hellgrau" Then Panel3.BackColor = Color.FromArgb(220, 220, 220)
        If theme = "Weiß" Or theme = "Sandstein" Then
            If theme = "Sandstein" Then
                Panel3.BackColor = Color.FromArgb(237, 224, 213)
            Else
                Panel3.BackColor = Color.FromArgb(234, 234, 234)
            End If
        End If

        Panel5.BackColor = Panel3.BackColor

        ListView1.BackColor = Form2.backCol1.BackColor
        ListView2.BackColor = Form2.backCol1.BackColor

        ' List text under Schwarz follows the mode's palette. Dunkelgrau and Dunkelblau use
        ' foreCol1 only when No_Blue_Borders is 1, and near-white otherwise. Under these themes
        ' foreCol1 still holds whatever value it had before this call.
        If theme = "Dunkelgrau" Or theme = "Schwarz" Or theme = "Dunkelblau" Then
            If theme = "Schwarz" Then
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 3 Then
                    ListView1.ForeColor = Color.FromArgb(255, 255, 255)
                    ListView2.ForeColor = Color.FromArgb(255, 255, 255)
                End If
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then
                    ListView1.ForeColor = Color.FromArgb(26, 244, 74)
                    ListView2.ForeColor = Color.FromArgb(26, 244, 74)
                End If
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
                    ListView1.ForeColor = Color.FromArgb(255, 167, 45)
                    ListView2.ForeColor = Color.FromArgb(255, 167, 45)
                End If
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then
                    ListView1.ForeColor = Color.FromArgb(55, 141, 255)
                    ListView2.ForeColor = Color.FromArgb(55, 141, 255)
                End If
            Else
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
                    ListView1.ForeColor = Form2.foreCol1.BackColor
                    ListView2.ForeColor = Form2.foreCol1.BackColor
                Else
                    ListView1.ForeColor = Color.FromArgb(248, 248, 255)
                    ListView2.ForeColor = Color.FromArgb(248, 248, 255)
                End If
            End If

            ' Both values are replaced after the branch, when ListView3 and ListView4 copy
            ' ListView1's text color.
            ListView3.ForeColor = Form2.foreCol1.BackColor
            ListView4.ForeColor = Form2.foreCol1.BackColor

            TextBox2.ForeColor = Form2.foreCol1.BackColor
            ' Label9 and Label11 are assigned again in the task-selector section below, which sets
            ' their final color.
            Label9.ForeColor = Color.FromArgb(224, 224, 255)
            Label11.ForeColor = Color.FromArgb(224, 224, 255)
            qTaskSel0.ForeColor = Color.FromArgb(224, 224, 255)
            qTaskSel1.ForeColor = Color.FromArgb(224, 224, 255)

            editDescrLabel.ForeColor = Color.FromArgb(224, 224, 255)
        Else
            ListView1.ForeColor = Color.Black
            ListView2.ForeColor = Color.Black
            ListView3.ForeColor = Color.Black
            ListView4.ForeColor = Color.Black

            TextBox2.ForeColor = Color.Black
            Label9.ForeColor = Color.FromArgb(0, 12, 196)
            Label11.ForeColor = Color.FromArgb(0, 12, 196)
            qTaskSel0.ForeColor = Color.FromArgb(0, 12, 196)
            qTaskSel1.ForeColor = Color.FromArgb(0, 12, 196)

            editDescrLabel.ForeColor = Color.FromArgb(0, 12, 196)
        End If

        ' ListView3 and ListView4 always end with ListView1's text color, for example green
        ' (26,244,74) under Schwarz mode 2.
        ListView3.ForeColor = ListView1.ForeColor
        ListView4.ForeColor = ListView1.ForeColor

        Tastenbelegung.BackColor = Form2.backCol3.BackColor

        ' These four take foreCol1 under every theme, so under dark themes their text color
        ' carries over from the previous palette.
        Label3.ForeColor = Form2.foreCol1.BackColor
        Label4.ForeColor = Form2.foreCol1.BackColor
        ToolStripButton1.ForeColor = Form2.foreCol1.BackColor
        ToolStripButton3.ForeColor = Form2.foreCol1.BackColor

        ' MainMenu receives menuCol only now, after ToolStrip9 has already read MainMenu's old
        ' color.
        MainMenu.BackColor = Form2.menuCol.BackColor
        VerlaufMenu.BackColor = Form2.menuCol.BackColor

        ViewMenu.BackColor = Form2.menuCol.BackColor
        SearchMenu.BackColor = Form2.menuCol.BackColor
        FavMenu.BackColor = Form2.menuCol.BackColor

        'Toolbars
        ToolStrip1.BackColor = Form2.backCol3.BackColor
        ' These toolbars get a fixed near-white under every theme, and this is their final color
        ' unless the Form64 override applies. ToolStrip8's menuCol color from earlier is replaced
        ' here.
        ToolStrip2.BackColor = Color.FromArgb(249, 249, 249)
        ToolStrip4.BackColor = Color.FromArgb(249, 249, 249)
        ToolStrip5.BackColor = Color.FromArgb(249, 249, 249)
        ToolStrip6.BackColor = Color.FromArgb(249, 249, 249)
        ToolStrip8.BackColor = Color.FromArgb(249, 249, 249)
        ToolStrip9.BackColor = Color.FromArgb(249, 249, 249)
        ToolStrip12.BackColor = Color.FromArgb(249, 249, 249)
        Abdeckung.BackColor = Color.FromArgb(249, 249, 249)

        ' Blau and the light themes use mostly black text. Blau switches to white for the tabs,
        ' Label2, ToolStripLabel1 and a few buttons. Dark themes use white in the Else branch.
        If theme = "Blau" Or theme = "Sandstein" Or theme = "Hellgrau" Or theme = "Weiß" Then
            Label2.ForeColor = Color.Black
            Label5.ForeColor = Color.Black
            Label6.ForeColor = Color.Black
            Label7.ForeColor = Color.Black
            Status1.ForeColor = Color.Black
            Status2.ForeColor = Color.Black

            If theme = "Blau" Then
                Tab1.ForeColor = Color.White
                Tab1b.ForeColor = Color.White

                Tab2.ForeColor = Color.White
                Tab2b.ForeColor = Color.White

            Else
                Tab1.ForeColor = Color.Black
                Tab1b.ForeColor = Color.Black

                Tab2.ForeColor = Color.Black
                Tab2b.ForeColor = Color.Black
            End If

            ToolStripButton4.ForeColor = Color.Black
            ToolStripButton9.ForeColor = Color.Black
            If theme = "Blau" Then
                Label2.ForeColor = Color.White
                ToolStripButton2.ForeColor = Color.White
                ToolStripButton14.ForeColor = Color.White
                ToolStripButton15.ForeColor = Color.White
                ' The category swatches get identical colors in both sub-branches. The dark themes
                ' do not set them in this method.
                kategRed.BackColor = Color.FromArgb(212, 48, 48)
                kategYellow.BackColor = Color.FromArgb(172, 172, 32)
                kategGreen.BackColor = Color.FromArgb(32, 172, 32)
                kategCyan.BackColor = Color.FromArgb(32, 172, 172)

            Else

                Label2.ForeColor = Color.Black
                ToolStripButton4.ForeColor = Color.Black
                ToolStripButton9.ForeColor = Color.Black
                ToolStripButton16.ForeColor = Color.Black
                ToolStripButton23.ForeColor = Color.Black
                ToolStripButton24.ForeColor = Color.Black
                ToolStripButton25.ForeColor = Color.Black
                ToolStripButton26.ForeColor = Color.Black
                ToolStripButton27.ForeColor = Color.Black
                ToolStripButton28.ForeColor = Color.Black
                ToolStripButton30.ForeColor = Color.Black
                ToolStripButton31.ForeColor = Color.Black
                ToolStripButton36.ForeColor = Color.Black
                ToolStripButton37.ForeColor = Color.Black
                Layout0ToolStripButton.ForeColor = Color.Black
                Layout1ToolStripButton.ForeColor = Color.Black
                Layout2ToolStripButton.ForeColor = Color.Black
                Layout3ToolStripButton.ForeColor = Color.Black
                Layout4ToolStripButton.ForeColor = Color.Black
                Layout5ToolStripButton.ForeColor = Color.Black

                ToolStripButton2.ForeColor = Color.Black
                ToolStripButton14.ForeColor = Color.Black
                ToolStripButton15.ForeColor = Color.Black
                ToolStripButton34.ForeColor = Color.Black
                ToolStripButton35.ForeColor = Color.Black
                ToolStripButton40.ForeColor = Color.Black
                ToolStripButton41.ForeColor = Color.Black

                NavCDrv0.ForeColor = Color.Black
                NavCDrv1.ForeColor = Color.Black
                NavCDrv2.ForeColor = Color.Black
                NavCDrv3.ForeColor = Color.Black
                NavCDrv4.ForeColor = Color.Black
                NavCDrv5.ForeColor = Color.Black
                NavCDrv6.ForeColor = Color.Black
                NavCDrv7.ForeColor = Color.Black
                NavCDrv8.ForeColor = Color.Black
                NavCDrv9.ForeColor = Color.Black
                NavCDrv10.ForeColor = Color.Black
                NavCDrv11.ForeColor = Color.Black
                NavCDrv12.ForeColor = Color.Black
                NavCDrv13.ForeColor = Color.Black
                NavCDrv14.ForeColor = Color.Black
                NavCDrv15.ForeColor = Color.Black
                NavCDrv16.ForeColor = Color.Black
                NavCDrv17.ForeColor = Color.Black
                NavCDrv18.ForeColor = Color.Black
                NavCDrv19.ForeColor = Color.Black

                NavCDrv20.ForeColor = Color.Black
                NavCDrv21.ForeColor = Color.Black
                NavCDrv22.ForeColor = Color.Black
                NavCDrv23.ForeColor = Color.Black
                NavCDrv24.ForeColor = Color.Black
                NavCDrv25.ForeColor = Color.Black
                NavCDrv26.ForeColor = Color.Black
                NavCDrv27.ForeColor = Color.Black
                NavCDrv28.ForeColor = Color.Black
                NavCDrv29.ForeColor = Color.Black
                NavCDrv31.ForeColor = Color.Black

                Fav0.ForeColor = Color.Black
                Fav1.ForeColor = Color.Black
                Fav2.ForeColor = Color.Black
                Fav3.ForeColor = Color.Black
                Fav4.ForeColor = Color.Black
                Fav5.ForeColor = Color.Black
                Fav6.ForeColor = Color.Black
                Fav7.ForeColor = Color.Black
                Fav8.ForeColor = Color.Black
                Fav9.ForeColor = Color.Black
                Fav10.ForeColor = Color.Black
                Fav11.ForeColor = Color.Black
                Fav12.ForeColor = Color.Black
                Fav13.ForeColor = Color.Black
                Fav14.ForeColor = Color.Black
                Fav15.ForeColor = Color.Black
                Fav16.ForeColor = Color.Black
                Fav17.ForeColor = Color.Black
                Fav18.ForeColor = Color.Black
                Fav19.ForeColor = Color.Black
                Fav20.ForeColor = Color.Black
                Fav21.ForeColor = Color.Black
                Fav22.ForeColor = Color.Black
                Fav23.ForeColor = Color.Black
                Fav24.ForeColor = Color.Black
                Fav25.ForeColor = Color.Black
                Fav26.ForeColor = Color.Black
                Fav27.ForeColor = Color.Black
                Fav28.ForeColor = Color.Black
                Fav29.ForeColor = Color.Black
                Fav30.ForeColor = Color.Black
                Fav31.ForeColor = Color.Black
                Fav32.ForeColor = Color.Black
                Fav33.ForeColor = Color.Black
                Fav34.ForeColor = Color.Black

                ' Only the light themes, not Blau, switch these toolbar icons to Form2's images.
                ' These are again shared objects that must not be disposed through
                ' replaceBackImage.
                ToolStripButton2.Image = Form2.icon2_inv.Image
                ToolStripButton33.Image = Form2.icon3_inv.Image
                ToolStripButton32.Image = Form2.icon4_inv.Image
                ToolStripButton13.Image = Form2.icon5_inv.Image
                ToolStripButton38.Image = Form2.icon6_inv.Image
                ToolStripButton43.Image = Form2.icon8_inv.Image
                kategRed.BackColor = Color.FromArgb(212, 48, 48)
                kategYellow.BackColor = Color.FromArgb(172, 172, 32)
                kategGreen.BackColor = Color.FromArgb(32, 172, 32)
                kategCyan.BackColor = Color.FromArgb(32, 172, 172)
            End If
            If theme = "Blau" Then
                ToolStripLabel1.ForeColor = Color.White
            Else
                ToolStripLabel1.ForeColor = Color.Black
                Label5.ForeColor = Color.Black
                Label6.ForeColor = Color.Black
                Label7.ForeColor = Color.Black
            End If
        Else

            Label2.ForeColor = Color.White
            Status1.ForeColor = Color.White
            Status2.ForeColor = Color.White

            Tab1.ForeColor = Color.White
            Tab1b.ForeColor = Color.White

            Tab2.ForeColor = Color.White
            Tab2b.ForeColor = Color.White

            ToolStripButton2.ForeColor = Color.White
            ToolStripButton14.ForeColor = Color.White
            ToolStripButton15.ForeColor = Color.White
            ToolStripLabel1.ForeColor = Color.White
            Label5.ForeColor = Color.White
            Label6.ForeColor = Color.White
            Label7.ForeColor = Color.White


        End If

        ' The empty Then branch leaves the light themes untouched, so the Windows 11 check runs
        ' only for Blau and the dark themes.
        If theme = "Sandstein" Or theme = "Hellgrau" Or theme = "Weiß" Then
        Else

            ' InStr returns 0 when "Windows 11" is absent from the OS name. ToolStrip1 takes
            ' Form64's color only when Form64.isOn reads "0" and that color is exactly
            ' (255,250,239); otherwise ToolStrip1 keeps backCol3.
            If InStr(" " & My.Computer.Info.OSFullName, "Windows 11") > 0 And Form64.isOn.Text = "0" Then

                If Form64.BackColor.R = 255 And Form64.BackColor.G = 250 And Form64.BackColor.B = 239 Then
                    ToolStrip1.BackColor = Form64.BackColor
                End If

            End If

        End If

        ' MenuStrip0 is stretched so its bottom edge matches MenuStrip1's bottom edge, which the
        ' rounded caps below rely on as background.
        MenuStrip0.Height = MenuStrip1.Height + MenuStrip1.Top


        Dim Img As Bitmap
        Dim imgC As Bitmap
        Dim imgLeft As Bitmap
        Dim theBG2 As Bitmap
        Dim theCol As Color


        ' Img (left cap) and imgC (right cap) start filled with MenuStrip0's color. theBG2 is
        ' Form2.menuRound scaled to menuLeft's size, and only its alpha channel is used.
        Img = New Bitmap(menuLeft.Width, menuLeft.Height)
        imgC = New Bitmap(menuLeft.Width, menuLeft.Height)
        theBG2 = New Bitmap(Form2.menuRound.Image, menuLeft.Width, menuLeft.Height)

        Using g As Graphics = Graphics.FromImage(Img)
            g.Clear(MenuStrip0.BackColor)
        End Using

        Using g As Graphics = Graphics.FromImage(imgC)
            g.Clear(MenuStrip0.BackColor)
        End Using

        Dim hI As Double

        ' The row bound is the integer part of (H+2)/2. For H = 24, rows 0–13 are read and
        ' mirrored to rows 23–10, so the halves overlap. For H = 23, rows 0–12 mirror to 22–10,
        ' which still covers the middle row 11.
        hI = Img.Height + 2


        For hc = 0 To Fix((hI) / 2) Step 1

            For wc = 0 To Img.Width - 1 Step 1
                imgLeft = theBG2

                ' imgLeft is only another reference to theBG2. The mask's alpha is read from the
                ' top half only, at (wc, hc).
                theCol = imgLeft.GetPixel(wc, hc)


                ' Where the mask is at least partly opaque, the pixel is overwritten (not blended)
                ' with MenuStrip1's RGB at the mask's alpha. This happens at the same spot and its
                ' vertical mirror in Img, and at horizontally mirrored spots in imgC, so the right
                ' cap is the left cap flipped. Fully transparent mask pixels keep MenuStrip0's
                ' color.
                If theCol.A > 0 Then
                    Img.SetPixel(wc, hc, Color.FromArgb(theCol.A, MenuStrip1.BackColor.R, MenuStrip1.BackColor.G, MenuStrip1.BackColor.B))
                    Img.SetPixel(wc, Img.Height - 1 - hc, Color.FromArgb(theCol.A, MenuStrip1.BackColor.R, MenuStrip1.BackColor.G, MenuStrip1.BackColor.B))


                    imgC.SetPixel(imgC.Width - 1 - wc, hc, Color.FromArgb(theCol.A, MenuStrip1.BackColor.R, MenuStrip1.BackColor.G, MenuStrip1.BackColor.B))
                    imgC.SetPixel(imgC.Width - 1 - wc, Img.Height - 1 - hc, Color.FromArgb(theCol.A, MenuStrip1.BackColor.R, MenuStrip1.BackColor.G, MenuStrip1.BackColor.B))
                End If

            Next

        Next


        ' The controls receive copies of Img and imgC, so the working bitmaps and the scaled mask
        ' can be disposed right after. The right cap's copy is also sized to menuLeft.
        replaceBackImage(menuLeft, New Bitmap(Img, menuLeft.Width, menuLeft.Height))
        replaceBackImage(menuRight, New Bitmap(imgC, menuLeft.Width, menuLeft.Height))
        Img.Dispose()
        imgC.Dispose()
        theBG2.Dispose()

        ' Only Left and Top of menuLeft and Top of menuRight are set here; menuRight's horizontal
        ' position is left as it is. Both caps take MenuStrip1's height.
        menuLeft.Left = MenuStrip1.Left
        menuLeft.Top = MenuStrip1.Top

        menuRight.Top = MenuStrip1.Top

        menuLeft.Height = MenuStrip1.Height
        menuRight.Height = MenuStrip1.Height


        ' Col1 and Col2 are the two tab shades. Schwarz uses fixed greys whatever its mode, and
        ' Blau, Sandstein and Weiß replace only Col1.
        Dim Col1 As Color = Form2.backCol2.BackColor
        Dim Col2 As Color = Form2.backCol3.BackColor

        If theme = "Schwarz" Then
            Col1 = Color.FromArgb(24, 24, 24)
            Col2 = Color.FromArgb(36, 36, 36)
        End If

        If theme = "Blau" Then
            Col1 = Color.FromArgb(110, 125, 173)
        End If
        If theme = "Sandstein" Then Col1 = Color.FromArgb(237, 231, 225)
        If theme = "Weiß" Then Col1 = Color.FromArgb(244, 244, 244)

        ' When tab1_tab is 2, the "b" tab gets Col1 and Tab1 gets Col2; any other value swaps
        ' them. The second tab pair below follows the same rule.
        If tab1_tab = 2 Then
            Tab1b.BackColor = Col1
            Tab1.BackColor = Col2
        Else
            Tab1.BackColor = Col1
            Tab1b.BackColor = Col2
        End If

        If tab2_tab = 2 Then
            Tab2b.BackColor = Col1
            Tab2.BackColor = Col2
        Else
            Tab2.BackColor = Col1
            Tab2b.BackColor = Col2
        End If

        ' Fenster's text is compared with the string "2" to choose which header title gets Col1.
        With Form2
            If .Fenster.Text = "2" Then
                HeaderTitle2.BackColor = Col1
                HeaderTitle1.BackColor = Col2
            Else
                HeaderTitle1.BackColor = Col1
                HeaderTitle2.BackColor = Col2
            End If
        End With

        ' This section sets the final colors of Label9, Label11 and taskSel0–5. Blau goes back to
        ' blue text. Dunkelgrau, Schwarz and Dunkelblau use light lavender and also turn the nav
        ' labels white. Light themes use blue and also recolor USBLink and networkLink, which the
        ' Form64 override may change again.
        If theme = "Dunkelgrau" Or theme = "Blau" Or theme = "Schwarz" Or theme = "Dunkelblau" Then
            If theme = "Blau" Then
                Label9.ForeColor = Color.FromArgb(0, 12, 196)
                Label11.ForeColor = Color.FromArgb(0, 12, 196)
                taskSel0.ForeColor = Color.FromArgb(0, 12, 196)
                taskSel1.ForeColor = Color.FromArgb(0, 12, 196)
                taskSel2.ForeColor = Color.FromArgb(0, 12, 196)
                taskSel3.ForeColor = Color.FromArgb(0, 12, 196)
                taskSel4.ForeColor = Color.FromArgb(0, 12, 196)
                taskSel5.ForeColor = Color.FromArgb(0, 12, 196)
            Else
                Label9.ForeColor = Color.FromArgb(224, 224, 255)
                Label11.ForeColor = Color.FromArgb(224, 224, 255)
                taskSel0.ForeColor = Color.FromArgb(224, 224, 255)
                taskSel1.ForeColor = Color.FromArgb(224, 224, 255)
                taskSel2.ForeColor = Color.FromArgb(224, 224, 255)
                taskSel3.ForeColor = Color.FromArgb(224, 224, 255)
                taskSel4.ForeColor = Color.FromArgb(224, 224, 255)
                taskSel5.ForeColor = Color.FromArgb(224, 224, 255)
                nav1A.ForeColor = Color.White
                nav1B.ForeColor = Color.White
                nav1C.ForeColor = Color.White
                nav1D.ForeColor = Color.White
                nav1E.ForeColor = Color.White
                nav1F.ForeColor = Color.White

                nav2A.ForeColor = Color.White
                nav2B.ForeColor = Color.White
                nav2C.ForeColor = Color.White
                nav2D.ForeColor = Color.White
                nav2E.ForeColor = Color.White
                nav2F.ForeColor = Color.White
            End If
        Else
            USBLink.ForeColor = Color.FromArgb(0, 12, 196)
            networkLink.ForeColor = Color.FromArgb(0, 12, 196)
            Label9.ForeColor = Color.FromArgb(0, 12, 196)
            Label11.ForeColor = Color.FromArgb(0, 12, 196)
            taskSel0.ForeColor = Color.FromArgb(0, 12, 196)
            taskSel1.ForeColor = Color.FromArgb(0, 12, 196)
            taskSel2.ForeColor = Color.FromArgb(0, 12, 196)
            taskSel3.ForeColor = Color.FromArgb(0, 12, 196)
            taskSel4.ForeColor = Color.FromArgb(0, 12, 196)
            taskSel5.ForeColor = Color.FromArgb(0, 12, 196)
        End If

        ToolStripSeparator1.BackColor = Form2.lineCol.BackColor
        ToolStripSeparator2.BackColor = Form2.lineCol.BackColor
        ToolStripSeparator3.BackColor = Form2.lineCol.BackColor

        ' sepIntense is assigned only for these themes; Dunkelgrau and Sandstein keep its previous
        ' value. Schwarz starts at 98 and switches to 160 in mode 0 or 214 in mode 3, so modes 1
        ' and 2 keep 98.
        If theme = "Blau" Then sepIntense = 64
        If theme = "Dunkelblau" Then sepIntense = 254
        If theme = "Schwarz" Then sepIntense = 98
        If theme = "Hellgrau" Then sepIntense = 208
        If theme = "Weiß" Then sepIntense = 146
        If theme = "Schwarz" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then
                sepIntense = 160
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 3 Then
                sepIntense = 214
            End If
        End If

        ' All separator lines share lineCol. Line1 then serves as the source for the gui_color*0
        ' setting.
        Line1.BackColor = Form2.lineCol.BackColor
        Line2.BackColor = Form2.lineCol.BackColor
        Line3.BackColor = Form2.lineCol.BackColor
        Line4.BackColor = Form2.lineCol.BackColor
        Line5.BackColor = Form2.lineCol.BackColor
        Line6.BackColor = Form2.lineCol.BackColor
        Line7.BackColor = Form2.lineCol.BackColor
        Line8.BackColor = Form2.lineCol.BackColor
        Line9.BackColor = Form2.lineCol.BackColor
        Line10.BackColor = Form2.lineCol.BackColor
        Line11.BackColor = Form2.lineCol.BackColor
        Line12.BackColor = Form2.lineCol.BackColor
        Line13.BackColor = Form2.lineCol.BackColor
        Line14.BackColor = Form2.lineCol.BackColor
        Line15.BackColor = Form2.lineCol.BackColor
        Line16.BackColor = Form2.lineCol.BackColor
        Line17.BackColor = Form2.lineCol.BackColor

        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorR0", Line1.BackColor.R)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorG0", Line1.BackColor.G)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorB0", Line1.BackColor.B)

        ' This last step runs when Form64.isOn reads "1". The menu and toolbars take Form64's
        ' background and white text, replacing the near-white set above. Because it runs last, it
        ' beats every earlier theme choice for these controls. The saved gui_color*4, however,
        ' still holds the theme's MenuStrip1 color.
        If Form64.isOn.Text = "1" Then
            MenuStrip1.BackColor = Form64.BackColor
            ToolStrip2.BackColor = Form64.BackColor
            ToolStrip4.BackColor = Form64.BackColor
            ToolStrip5.BackColor = Form64.BackColor
            ToolStrip6.BackColor = Form64.BackColor
            ToolStrip8.BackColor = Form64.BackColor
            ToolStrip9.BackColor = Form64.BackColor
            ToolStrip12.BackColor = Form64.BackColor
            Abdeckung.BackColor = Form64.BackColor
            ToolStripButton4.ForeColor = Color.White
            ToolStripButton9.ForeColor = Color.White
            ToolStripButton12.ForeColor = Color.White
            ToolStripButton16.ForeColor = Color.White
            ToolStripButton17.ForeColor = Color.White
            ToolStripButton22.ForeColor = Color.White
            ToolStripButton23.ForeColor = Color.White
            ToolStripButton24.ForeColor = Color.White
            ToolStripButton25.ForeColor = Color.White
            ToolStripButton26.ForeColor = Color.White
            ToolStripButton27.ForeColor = Color.White
            ToolStripButton29.ForeColor = Color.White
            ToolStripButton28.ForeColor = Color.White
            ToolStripButton30.ForeColor = Color.White
            ToolStripButton31.ForeColor = Color.White
            ToolStripButton34.ForeColor = Color.White
            ToolStripButton35.ForeColor = Color.White
            ToolStripButton36.ForeColor = Color.White
            ToolStripButton37.ForeColor = Color.White
            ToolStripButton40.ForeColor = Color.White
            ToolStripButton41.ForeColor = Color.White
            Layout0ToolStripButton.ForeColor = Color.White
            Layout1ToolStripButton.ForeColor = Color.White
            Layout2ToolStripButton.ForeColor = Color.White
            Layout3ToolStripButton.ForeColor = Color.White
            Layout4ToolStripButton.ForeColor = Color.White
            Layout5ToolStripButton.ForeColor = Color.White
            Verlauf0.ForeColor = Color.White
            Verlauf1.ForeColor = Color.White
            Verlauf2.ForeColor = Color.White
            Verlauf3.ForeColor = Color.White
            Verlauf4.ForeColor = Color.White
            Verlauf5.ForeColor = Color.White
            Verlauf6.ForeColor = Color.White
            Verlauf7.ForeColor = Color.White
            Verlauf8.ForeColor = Color.White
            Verlauf9.ForeColor = Color.White
            Verlauf10.ForeColor = Color.White
            Verlauf11.ForeColor = Color.White
            Verlauf12.ForeColor = Color.White
            Verlauf13.ForeColor = Color.White

            Verlauf14.ForeColor = Color.White
            Verlauf15.ForeColor = Color.White
            Verlauf16.ForeColor = Color.White
            Verlauf17.ForeColor = Color.White
            Verlauf18.ForeColor = Color.White
            Verlauf19.ForeColor = Color.White
            ' networkNoticePanel follows ToolStrip2, which by now holds Form64's color.
            networkNoticePanel.BackColor = ToolStrip2.BackColor
            USBLink.ForeColor = Color.FromArgb(224, 224, 255)
            networkLink.ForeColor = Color.FromArgb(224, 224, 255)
        End If




    End Sub

    ''' <summary>
    ''' The new image is assigned first and the old one disposed afterwards, so the control never
    ''' refers to a disposed image. Passing the image the control already holds, or a control with
    ''' no background, disposes nothing. The caller gives up ownership of newImg, and the old image
    ''' is disposed even if something else still refers to it.
    ''' </summary>
    Private Sub replaceBackImage(ByVal ctl As Control, ByVal newImg As Image)
        Dim oldImg As Image = ctl.BackgroundImage
        ctl.BackgroundImage = newImg
        If oldImg IsNot Nothing AndAlso oldImg IsNot newImg Then oldImg.Dispose()
    End Sub

End Class
