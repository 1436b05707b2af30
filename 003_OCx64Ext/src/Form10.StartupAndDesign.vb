' Prepares a 255-cell character table window when it loads. The Load handler compares a time stamp
' in the per-user Visual Basic settings store with the current hour and minute, and on a match
' sets lastTS0 and ends the application. Otherwise it fills A001 to A255 with the characters whose
' codes equal their numbers, and switches captions to English when Form1.lang holds "1". It copies
' Form60's background colour onto the form and each cell when Form60.isOn holds "1". Finally it
' calls setFavs, centres the window, starts Timer2 with one immediate tick and makes the form
' fully opaque.
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports System.Media
Partial Public Class Form10
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once as the form is first loaded, before it is shown. Everything it takes from other
    ''' forms is read at this moment, so Form1 and Form60 must already hold their language and
    ''' colour values then, or this form keeps its designer values.
    ''' </summary>
    Private Sub Form10_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Under On Error Resume Next, any statement that raises an error is skipped and execution
        ' goes on with the next one. A failing lookup or control assignment therefore never stops
        ' the load, but the error passes silently and later steps run on whatever state the failed
        ' step left behind.
        On Error Resume Next
        ' GetSetting reads key "ascii" in section "Timestamp" of the per-user Visual Basic
        ' settings for this application name, and returns the fourth argument when the key is
        ' absent. TimeString gives the current time as "HH:mm:ss" on a 24-hour clock, so Left(...,
        ' 5) keeps hour and minute only. With a stored "14:05" and a clock at 14:05:37 both sides
        ' are "14:05" and the branch is taken; at 14:06:00 it is not, so a match holds for the
        ' whole stored minute.
        If GetSetting("Operation Center x64 Platform", "Timestamp", "ascii", "") = Microsoft.VisualBasic.Left(TimeString, 5) Then
            ' lastTS0 takes the value 1 before the exit request, so anything that reads it while
            ' the application shuts down already sees 1.
            lastTS0 = 1
            ' Application.Exit asks all message loops to end and closes the open forms, but it
            ' does not leave this handler by itself. None of the setup below runs on this path
            ' only because all of it sits in the Else branch.
            Application.Exit()
        Else
            ' Referring to Form1 by its class name uses the project's default instance of that
            ' form, whose icon is reused for this window.
            Me.Icon = Form1.Icon
            ' Top is set to 0 here but is recomputed near the end of the handler, so only the
            ' height assigned on the next line survives from this pair.
            Me.Top = 0
            ' The working area is the screen minus the taskbar and docked bars, so the window is
            ' made as tall as the usable screen height.
            Me.Height = My.Computer.Screen.WorkingArea.Height
            


            ' Each cell Axxx gets the single character Chr(xxx), so a cell's name gives its code:
            ' for example, A065 shows Chr(65), the letter "A". There is no cell for code 0. Codes
            ' 1 to 31 are control characters without a printed glyph, so depending on the font and
            ' control these early cells may look blank or show a placeholder box.
            A001.Text = Chr(1)
            A002.Text = Chr(2)
            A003.Text = Chr(3)
            A004.Text = Chr(4)
            A005.Text = Chr(5)
            A006.Text = Chr(6)
            ' Chr(7) and Chr(8) are the bell and backspace control characters; assigning them as
            ' Text only stores the character and produces no sound or cursor movement.
            A007.Text = Chr(7)
            A008.Text = Chr(8)
            ' Chr(9), Chr(10) and Chr(13) are tab, line feed and carriage return, so these cells
            ' hold whitespace or a line break rather than a visible sign.
            A009.Text = Chr(9)
            A010.Text = Chr(10)
            A011.Text = Chr(11)
            A012.Text = Chr(12)
            A013.Text = Chr(13)
            A014.Text = Chr(14)
            A015.Text = Chr(15)
            A016.Text = Chr(16)
            A017.Text = Chr(17)
            A018.Text = Chr(18)
            A019.Text = Chr(19)
            A020.Text = Chr(20)
            A021.Text = Chr(21)
            A022.Text = Chr(22)
            A023.Text = Chr(23)
            A024.Text = Chr(24)
            A025.Text = Chr(25)
            A026.Text = Chr(26)
            A027.Text = Chr(27)
            A028.Text = Chr(28)
            A029.Text = Chr(29)
            A030.Text = Chr(30)
            A031.Text = Chr(31)
            ' Chr(32) is the space, the first printable ASCII code. From here to Chr(126) the
            ' cells show the standard printable set, such as digits at 48 to 57, upper-case
            ' letters at 65 to 90 and lower-case letters at 97 to 122.
            A032.Text = Chr(32)
            A033.Text = Chr(33)
            A034.Text = Chr(34)
            A035.Text = Chr(35)
            A036.Text = Chr(36)
            A037.Text = Chr(37)
            A038.Text = Chr(38)
            A039.Text = Chr(39)
            A040.Text = Chr(40)
            A041.Text = Chr(41)
            A042.Text = Chr(42)
            A043.Text = Chr(43)
            A044.Text = Chr(44)
            A045.Text = Chr(45)
            A046.Text = Chr(46)
            A047.Text = Chr(47)
            A048.Text = Chr(48)
            A049.Text = Chr(49)
            A050.Text = Chr(50)
            A051.Text = Chr(51)
            A052.Text = Chr(52)
            A053.Text = Chr(53)
            A054.Text = Chr(54)
            A055.Text = Chr(55)
            A056.Text = Chr(56)
            A057.Text = Chr(57)
            A058.Text = Chr(58)
            A059.Text = Chr(59)
            A060.Text = Chr(60)
            A061.Text = Chr(61)
            A062.Text = Chr(62)
            A063.Text = Chr(63)
            A064.Text = Chr(64)
            A065.Text = Chr(65)
            A066.Text = Chr(66)
            A067.Text = Chr(67)
            A068.Text = Chr(68)
            A069.Text = Chr(69)
            A070.Text = Chr(70)
            A071.Text = Chr(71)
            A072.Text = Chr(72)
            A073.Text = Chr(73)
            A074.Text = Chr(74)
            A075.Text = Chr(75)
            A076.Text = Chr(76)
            A077.Text = Chr(77)
            A078.Text = Chr(78)
            A079.Text = Chr(79)
            A080.Text = Chr(80)
            A081.Text = Chr(81)
            A082.Text = Chr(82)
            A083.Text = Chr(83)
            A084.Text = Chr(84)
            A085.Text = Chr(85)
            A086.Text = Chr(86)
            A087.Text = Chr(87)
            A088.Text = Chr(88)
            A089.Text = Chr(89)
            A090.Text = Chr(90)
            A091.Text = Chr(91)
            A092.Text = Chr(92)
            A093.Text = Chr(93)
            A094.Text = Chr(94)
            A095.Text = Chr(95)
            A096.Text = Chr(96)
            A097.Text = Chr(97)
            A098.Text = Chr(98)
            A099.Text = Chr(99)
            A100.Text = Chr(100)
            A101.Text = Chr(101)
            A102.Text = Chr(102)
            A103.Text = Chr(103)
            A104.Text = Chr(104)
            A105.Text = Chr(105)
            A106.Text = Chr(106)
            A107.Text = Chr(107)
            A108.Text = Chr(108)
            A109.Text = Chr(109)
            A110.Text = Chr(110)
            A111.Text = Chr(111)
            A112.Text = Chr(112)
            A113.Text = Chr(113)
            A114.Text = Chr(114)
            A115.Text = Chr(115)
            A116.Text = Chr(116)
            A117.Text = Chr(117)
            A118.Text = Chr(118)
            A119.Text = Chr(119)
            A120.Text = Chr(120)
            A121.Text = Chr(121)
            A122.Text = Chr(122)
            A123.Text = Chr(123)
            A124.Text = Chr(124)
            A125.Text = Chr(125)
            A126.Text = Chr(126)
            ' Chr(127) is the delete control character and, like codes 1 to 31, has no printable
            ' glyph.
            A127.Text = Chr(127)
            ' For codes 128 to 255, Chr returns the character at that position in the ANSI code
            ' page of the current culture. The glyphs in A128 to A255 can therefore differ between
            ' machines with different regional settings, while A001 to A127 are the same
            ' everywhere.
            A128.Text = Chr(128)
            A129.Text = Chr(129)
            A130.Text = Chr(130)
            A131.Text = Chr(131)
            A132.Text = Chr(132)
            A133.Text = Chr(133)
            A134.Text = Chr(134)
            A135.Text = Chr(135)
            A136.Text = Chr(136)
            A137.Text = Chr(137)
            A138.Text = Chr(138)
            A139.Text = Chr(139)
            A140.Text = Chr(140)
            A141.Text = Chr(141)
            A142.Text = Chr(142)
            A143.Text = Chr(143)
            A144.Text = Chr(144)
            A145.Text = Chr(145)
            A146.Text = Chr(146)
            A147.Text = Chr(147)
            A148.Text = Chr(148)
            A149.Text = Chr(149)
            A150.Text = Chr(150)
            A151.Text = Chr(151)
            A152.Text = Chr(152)
            A153.Text = Chr(153)
            A154.Text = Chr(154)
            A155.Text = Chr(155)
            A156.Text = Chr(156)
            A157.Text = Chr(157)
            A158.Text = Chr(158)
            A159.Text = Chr(159)
            A160.Text = Chr(160)
            A161.Text = Chr(161)
            A162.Text = Chr(162)
            A163.Text = Chr(163)
            A164.Text = Chr(164)
            A165.Text = Chr(165)
            A166.Text = Chr(166)
            A167.Text = Chr(167)
            A168.Text = Chr(168)
            A169.Text = Chr(169)
            A170.Text = Chr(170)
            A171.Text = Chr(171)
            A172.Text = Chr(172)
            A173.Text = Chr(173)
            A174.Text = Chr(174)
            A175.Text = Chr(175)
            A176.Text = Chr(176)
            A177.Text = Chr(177)
            A178.Text = Chr(178)
            A179.Text = Chr(179)
            A180.Text = Chr(180)
            A181.Text = Chr(181)
            A182.Text = Chr(182)
            A183.Text = Chr(183)
            A184.Text = Chr(184)
            A185.Text = Chr(185)
            A186.Text = Chr(186)
            A187.Text = Chr(187)
            A188.Text = Chr(188)
            A189.Text = Chr(189)
            A190.Text = Chr(190)
            A191.Text = Chr(191)
            A192.Text = Chr(192)
            A193.Text = Chr(193)
            A194.Text = Chr(194)
            A195.Text = Chr(195)
            A196.Text = Chr(196)
            A197.Text = Chr(197)
            A198.Text = Chr(198)
            A199.Text = Chr(199)
            A200.Text = Chr(200)
            A201.Text = Chr(201)
            A202.Text = Chr(202)
            A203.Text = Chr(203)
            A204.Text = Chr(204)
            A205.Text = Chr(205)
            A206.Text = Chr(206)
            A207.Text = Chr(207)
            A208.Text = Chr(208)
            A209.Text = Chr(209)
            A210.Text = Chr(210)
            A211.Text = Chr(211)
            A212.Text = Chr(212)
            A213.Text = Chr(213)
            A214.Text = Chr(214)
            A215.Text = Chr(215)
            A216.Text = Chr(216)
            A217.Text = Chr(217)
            A218.Text = Chr(218)
            A219.Text = Chr(219)
            A220.Text = Chr(220)
            A221.Text = Chr(221)
            A222.Text = Chr(222)
            A223.Text = Chr(223)
            A224.Text = Chr(224)
            A225.Text = Chr(225)
            A226.Text = Chr(226)
            A227.Text = Chr(227)
            A228.Text = Chr(228)
            A229.Text = Chr(229)
            A230.Text = Chr(230)
            A231.Text = Chr(231)
            A232.Text = Chr(232)
            A233.Text = Chr(233)
            A234.Text = Chr(234)
            A235.Text = Chr(235)
            A236.Text = Chr(236)
            A237.Text = Chr(237)
            A238.Text = Chr(238)
            A239.Text = Chr(239)
            A240.Text = Chr(240)
            A241.Text = Chr(241)
            A242.Text = Chr(242)
            A243.Text = Chr(243)
            A244.Text = Chr(244)
            A245.Text = Chr(245)
            A246.Text = Chr(246)
            A247.Text = Chr(247)
            A248.Text = Chr(248)
            A249.Text = Chr(249)
            A250.Text = Chr(250)
            A251.Text = Chr(251)
            A252.Text = Chr(252)
            A253.Text = Chr(253)
            A254.Text = Chr(254)
            A255.Text = Chr(255)

            ' The caption switch depends only on Form1.lang holding exactly the text "1"; any
            ' other value leaves the captions as set in the designer.
            If Form1.lang.Text = "1" Then
                ' Me.Text is the window's title bar caption.
                Me.Text = "ASCII Code Table"
                Me.Label1.Text = "ASCII code:"
                ' Only captions change with the language; the cells and the characters they hold
                ' are identical in both cases.
                Me.Label2.Text = "Doubleclick on a character to copy it – Press a key to determine its ASCII code"
                ' The ampersand in "&Copy" and "As &Favorite" marks the following letter as the
                ' menu item's access key. That letter is drawn underlined and can select the item
                ' from the keyboard, and the ampersand itself is not displayed.
                Me.KopierenToolStripMenuItem.Text = "&Copy"
                Me.AlsFavoritToolStripMenuItem.Text = "As &Favorite"
            End If


            ' The colour step runs only when Form60.isOn holds exactly "1"; otherwise the form and
            ' every cell keep their designer colours. A control whose BackColor is set on its own
            ' does not follow its parent's colour, so recolouring the form alone would not reach
            ' such cells; each cell is therefore assigned directly.
            If Form60.isOn.Text = "1" Then
                ' Form60's default instance supplies the colour, and because the same property is
                ' read for the form and each cell, all 256 assignments receive one and the same
                ' value.
                Me.BackColor = Form60.BackColor
                A001.BackColor = Form60.BackColor
                A002.BackColor = Form60.BackColor
                A003.BackColor = Form60.BackColor
                A004.BackColor = Form60.BackColor
                A005.BackColor = Form60.BackColor
                A006.BackColor = Form60.BackColor
                A007.BackColor = Form60.BackColor
                A008.BackColor = Form60.BackColor
                A009.BackColor = Form60.BackColor
                A010.BackColor = Form60.BackColor
                A011.BackColor = Form60.BackColor
                A012.BackColor = Form60.BackColor
                A013.BackColor = Form60.BackColor
                A014.BackColor = Form60.BackColor
                A015.BackColor = Form60.BackColor
                A016.BackColor = Form60.BackColor
                A017.BackColor = Form60.BackColor
                A018.BackColor = Form60.BackColor
                A019.BackColor = Form60.BackColor
                A020.BackColor = Form60.BackColor
                A021.BackColor = Form60.BackColor
                A022.BackColor = Form60.BackColor
                A023.BackColor = Form60.BackColor
                A024.BackColor = Form60.BackColor
                A025.BackColor = Form60.BackColor
                A026.BackColor = Form60.BackColor
                A027.BackColor = Form60.BackColor
                A028.BackColor = Form60.BackColor
                A029.BackColor = Form60.BackColor
                A030.BackColor = Form60.BackColor
                A031.BackColor = Form60.BackColor
                A032.BackColor = Form60.BackColor
                A033.BackColor = Form60.BackColor
                A034.BackColor = Form60.BackColor
                A035.BackColor = Form60.BackColor
                A036.BackColor = Form60.BackColor
                A037.BackColor = Form60.BackColor
                A038.BackColor = Form60.BackColor
                A039.BackColor = Form60.BackColor
                A040.BackColor = Form60.BackColor
                A041.BackColor = Form60.BackColor
                A042.BackColor = Form60.BackColor
                A043.BackColor = Form60.BackColor
                A044.BackColor = Form60.BackColor
                A045.BackColor = Form60.BackColor
                A046.BackColor = Form60.BackColor
                A047.BackColor = Form60.BackColor
                A048.BackColor = Form60.BackColor
                A049.BackColor = Form60.BackColor
                A050.BackColor = Form60.BackColor
                A051.BackColor = Form60.BackColor
                A052.BackColor = Form60.BackColor
                A053.BackColor = Form60.BackColor
                A054.BackColor = Form60.BackColor
                A055.BackColor = Form60.BackColor
                A056.BackColor = Form60.BackColor
                A057.BackColor = Form60.BackColor
                A058.BackColor = Form60.BackColor
                A059.BackColor = Form60.BackColor
                A060.BackColor = Form60.BackColor
                A061.BackColor = Form60.BackColor
                A062.BackColor = Form60.BackColor
                A063.BackColor = Form60.BackColor
                A064.BackColor = Form60.BackColor
                A065.BackColor = Form60.BackColor
                A066.BackColor = Form60.BackColor
                A067.BackColor = Form60.BackColor
                A068.BackColor = Form60.BackColor
                A069.BackColor = Form60.BackColor
                A070.BackColor = Form60.BackColor
                A071.BackColor = Form60.BackColor
                A072.BackColor = Form60.BackColor
                A073.BackColor = Form60.BackColor
                A074.BackColor = Form60.BackColor
                A075.BackColor = Form60.BackColor
                A076.BackColor = Form60.BackColor
                A077.BackColor = Form60.BackColor
                A078.BackColor = Form60.BackColor
                A079.BackColor = Form60.BackColor
                A080.BackColor = Form60.BackColor
                A081.BackColor = Form60.BackColor
                A082.BackColor = Form60.BackColor
                A083.BackColor = Form60.BackColor
                A084.BackColor = Form60.BackColor
                A085.BackColor = Form60.BackColor
                A086.BackColor = Form60.BackColor
                A087.BackColor = Form60.BackColor
                A088.BackColor = Form60.BackColor
                A089.BackColor = Form60.BackColor
                A090.BackColor = Form60.BackColor
                A091.BackColor = Form60.BackColor
                A092.BackColor = Form60.BackColor
                A093.BackColor = Form60.BackColor
                A094.BackColor = Form60.BackColor
                A095.BackColor = Form60.BackColor
                A096.BackColor = Form60.BackColor
                A097.BackColor = Form60.BackColor
                A098.BackColor = Form60.BackColor
                A099.BackColor = Form60.BackColor
                A100.BackColor = Form60.BackColor
                A101.BackColor = Form60.BackColor
                A102.BackColor = Form60.BackColor
                A103.BackColor = Form60.BackColor
                A104.BackColor = Form60.BackColor
                A105.BackColor = Form60.BackColor
                A106.BackColor = Form60.BackColor
                A107.BackColor = Form60.BackColor
                A108.BackColor = Form60.BackColor
                A109.BackColor = Form60.BackColor
                A110.BackColor = Form60.BackColor
                A111.BackColor = Form60.BackColor
                A112.BackColor = Form60.BackColor
                A113.BackColor = Form60.BackColor
                A114.BackColor = Form60.BackColor
                A115.BackColor = Form60.BackColor
                A116.BackColor = Form60.BackColor
                A117.BackColor = Form60.BackColor
                A118.BackColor = Form60.BackColor
                A119.BackColor = Form60.BackColor
                A120.BackColor = Form60.BackColor
                A121.BackColor = Form60.BackColor
                A122.BackColor = Form60.BackColor
                A123.BackColor = Form60.BackColor
                A124.BackColor = Form60.BackColor
                A125.BackColor = Form60.BackColor
                A126.BackColor = Form60.BackColor
                A127.BackColor = Form60.BackColor
                A128.BackColor = Form60.BackColor
                A129.BackColor = Form60.BackColor
                A130.BackColor = Form60.BackColor
                A131.BackColor = Form60.BackColor
                A132.BackColor = Form60.BackColor
                A133.BackColor = Form60.BackColor
                A134.BackColor = Form60.BackColor
                A135.BackColor = Form60.BackColor
                A136.BackColor = Form60.BackColor
                A137.BackColor = Form60.BackColor
                A138.BackColor = Form60.BackColor
                A139.BackColor = Form60.BackColor
                A140.BackColor = Form60.BackColor
                A141.BackColor = Form60.BackColor
                A142.BackColor = Form60.BackColor
                A143.BackColor = Form60.BackColor
                A144.BackColor = Form60.BackColor
                A145.BackColor = Form60.BackColor
                A146.BackColor = Form60.BackColor
                A147.BackColor = Form60.BackColor
                A148.BackColor = Form60.BackColor
                A149.BackColor = Form60.BackColor
                A150.BackColor = Form60.BackColor
                A151.BackColor = Form60.BackColor
                A152.BackColor = Form60.BackColor
                A153.BackColor = Form60.BackColor
                A154.BackColor = Form60.BackColor
                A155.BackColor = Form60.BackColor
                A156.BackColor = Form60.BackColor
                A157.BackColor = Form60.BackColor
                A158.BackColor = Form60.BackColor
                A159.BackColor = Form60.BackColor
                A160.BackColor = Form60.BackColor
                A161.BackColor = Form60.BackColor
                A162.BackColor = Form60.BackColor
                A163.BackColor = Form60.BackColor
                A164.BackColor = Form60.BackColor
                A165.BackColor = Form60.BackColor
                A166.BackColor = Form60.BackColor
                A167.BackColor = Form60.BackColor
                A168.BackColor = Form60.BackColor
                A169.BackColor = Form60.BackColor
                A170.BackColor = Form60.BackColor
                A171.BackColor = Form60.BackColor
                A172.BackColor = Form60.BackColor
                A173.BackColor = Form60.BackColor
                A174.BackColor = Form60.BackColor
                A175.BackColor = Form60.BackColor
                A176.BackColor = Form60.BackColor
                A177.BackColor = Form60.BackColor
                A178.BackColor = Form60.BackColor
                A179.BackColor = Form60.BackColor
                A180.BackColor = Form60.BackColor
                A181.BackColor = Form60.BackColor
                A182.BackColor = Form60.BackColor
                A183.BackColor = Form60.BackColor
                A184.BackColor = Form60.BackColor
                A185.BackColor = Form60.BackColor
                A186.BackColor = Form60.BackColor
                A187.BackColor = Form60.BackColor
                A188.BackColor = Form60.BackColor
                A189.BackColor = Form60.BackColor
                A190.BackColor = Form60.BackColor
                A191.BackColor = Form60.BackColor
                A192.BackColor = Form60.BackColor
                A193.BackColor = Form60.BackColor
                A194.BackColor = Form60.BackColor
                A195.BackColor = Form60.BackColor
                A196.BackColor = Form60.BackColor
                A197.BackColor = Form60.BackColor
                A198.BackColor = Form60.BackColor
                A199.BackColor = Form60.BackColor
                A200.BackColor = Form60.BackColor
                A201.BackColor = Form60.BackColor
                A202.BackColor = Form60.BackColor
                A203.BackColor = Form60.BackColor
                A204.BackColor = Form60.BackColor
                A205.BackColor = Form60.BackColor
                A206.BackColor = Form60.BackColor
                A207.BackColor = Form60.BackColor
                A208.BackColor = Form60.BackColor
                A209.BackColor = Form60.BackColor
                A210.BackColor = Form60.BackColor
                A211.BackColor = Form60.BackColor
                A212.BackColor = Form60.BackColor
                A213.BackColor = Form60.BackColor
                A214.BackColor = Form60.BackColor
                A215.BackColor = Form60.BackColor
                A216.BackColor = Form60.BackColor
                A217.BackColor = Form60.BackColor
                A218.BackColor = Form60.BackColor
                A219.BackColor = Form60.BackColor
                A220.BackColor = Form60.BackColor
                A221.BackColor = Form60.BackColor
                A222.BackColor = Form60.BackColor
                A223.BackColor = Form60.BackColor
                A224.BackColor = Form60.BackColor
                A225.BackColor = Form60.BackColor
                A226.BackColor = Form60.BackColor
                A227.BackColor = Form60.BackColor
                A228.BackColor = Form60.BackColor
                A229.BackColor = Form60.BackColor
                A230.BackColor = Form60.BackColor
                A231.BackColor = Form60.BackColor
                A232.BackColor = Form60.BackColor
                A233.BackColor = Form60.BackColor
                A234.BackColor = Form60.BackColor
                A235.BackColor = Form60.BackColor
                A236.BackColor = Form60.BackColor
                A237.BackColor = Form60.BackColor
                A238.BackColor = Form60.BackColor
                A239.BackColor = Form60.BackColor
                A240.BackColor = Form60.BackColor
                A241.BackColor = Form60.BackColor
                A242.BackColor = Form60.BackColor
                A243.BackColor = Form60.BackColor
                A244.BackColor = Form60.BackColor
                A245.BackColor = Form60.BackColor
                A246.BackColor = Form60.BackColor
                A247.BackColor = Form60.BackColor
                A248.BackColor = Form60.BackColor
                A249.BackColor = Form60.BackColor
                A250.BackColor = Form60.BackColor
                A251.BackColor = Form60.BackColor
                A252.BackColor = Form60.BackColor
                A253.BackColor = Form60.BackColor
                A254.BackColor = Form60.BackColor
                ' The list covers every cell from A001 to A255. A cell left out here would keep
                ' its designer colour and stand out against the recoloured form.
                A255.BackColor = Form60.BackColor
            End If
            ' setFavs runs after the texts, captions and colours above are in place and before the
            ' window is positioned.
            setFavs()
            ' Centring uses the full screen bounds, not the working area used for the height. The
            ' "/" operator yields a Double, which is converted to the Integer Left with banker's
            ' rounding. On a 1920-pixel-wide screen with a 501-pixel-wide form, 960 - 250.5 =
            ' 709.5, which rounds to the even value 710.
            Me.Left = My.Computer.Screen.Bounds.Width / 2 - Me.Width / 2
            ' This replaces the Top of 0 set earlier. Because Height was set to the working-area
            ' height, the offset is half the gap between the two heights: with a screen height of
            ' 1080 and a working area of 1040, Top = 540 - 520 = 20.
            Me.Top = My.Computer.Screen.Bounds.Height / 2 - Me.Height / 2
            ' HiMeasure is narrowed to a width of 1 pixel before Timer2 is started and its first
            ' tick is run.
            Me.HiMeasure.Width = 1
            ' Enabling a Windows Forms timer only schedules its first Tick after one full interval
            ' has elapsed.
            Me.Timer2.Enabled = True
            ' Calling the Tick handler directly runs its work at once instead of after the first
            ' interval. The Load event's EventArgs can be passed because Tick handlers take the
            ' same sender and EventArgs signature.
            Timer2_Tick(Me, e)
            ' Opacity is raised to 1 only after every step above, including the first timer tick.
            ' If the form starts with a lower opacity, it stays that way until this setup has
            ' finished.
            Me.Opacity = 1
        End If
    End Sub

End Class
