' Lays out a grid of 255 numbered controls and lets the user pick one character code from it and
' copy it. A mouse press on any of the controls A210 through A255 stores that control's number in
' ascSel and passes the same number to thisAsc, which writes it into Label1 in one of two wordings
' chosen by Form1.lang. The copy menu handler later reads ascSel and puts the matching character
' on the clipboard, so ascSel is the state linking a click to a copy, and a press must come first
' for the copy to reflect a choice. Whenever the form is resized, A001 through A255 are stacked
' top to bottom in columns that wrap at the height of HiMeasure, and the form width is then set to
' fit those columns. Every handler here starts with On Error Resume Next, so a failing statement
' is skipped and the rest of that handler still runs.
Imports Microsoft.VisualBasic.FileIO
Imports System.Management
Imports System.Text
Imports System.IO.Compression
Imports System.Security.Cryptography

Partial Public Class Form10
    Inherits System.Windows.Forms.Form

#Region "Mouse Clicks"
    ''' <summary>
    ''' Each handler in this region follows one pattern: the number in the control name is written
    ''' to ascSel, which the copy menu reads, and is passed to thisAsc for display. Adding a control
    ''' to this range means adding a matching handler that uses the same number in both lines. A
    ''' number that differs from the name would show one code and copy another.
    ''' </summary>
    Private Sub A210_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A210.MouseDown
        ' MouseDown fires for every mouse button, so any press on the control changes the stored
        ' selection, not only a left click.
        ascSel = 210
        ' thisAsc only updates Label1 and does not read ascSel, so swapping these two lines would
        ' not change the result.
        thisAsc(210)
    End Sub
    Private Sub A211_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A211.MouseDown
        ascSel = 211
        thisAsc(211)
    End Sub
    Private Sub A212_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A212.MouseDown
        ascSel = 212
        thisAsc(212)
    End Sub
    Private Sub A213_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A213.MouseDown
        ascSel = 213
        thisAsc(213)
    End Sub
    Private Sub A214_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A214.MouseDown
        ascSel = 214
        thisAsc(214)
    End Sub
    Private Sub A215_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A215.MouseDown
        ascSel = 215
        thisAsc(215)
    End Sub
    Private Sub A216_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A216.MouseDown
        ascSel = 216
        thisAsc(216)
    End Sub
    Private Sub A217_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A217.MouseDown
        ascSel = 217
        thisAsc(217)
    End Sub
    Private Sub A218_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A218.MouseDown
        ascSel = 218
        thisAsc(218)
    End Sub
    Private Sub A219_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A219.MouseDown
        ascSel = 219
        thisAsc(219)
    End Sub
    Private Sub A220_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A220.MouseDown
        ascSel = 220
        thisAsc(220)
    End Sub
    Private Sub A221_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A221.MouseDown
        ascSel = 221
        thisAsc(221)
    End Sub
    Private Sub A222_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A222.MouseDown
        ascSel = 222
        thisAsc(222)
    End Sub
    Private Sub A223_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A223.MouseDown
        ascSel = 223
        thisAsc(223)
    End Sub
    Private Sub A224_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A224.MouseDown
        ascSel = 224
        thisAsc(224)
    End Sub
    Private Sub A225_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A225.MouseDown
        ascSel = 225
        thisAsc(225)
    End Sub
    Private Sub A226_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A226.MouseDown
        ascSel = 226
        thisAsc(226)
    End Sub
    Private Sub A227_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A227.MouseDown
        ascSel = 227
        thisAsc(227)
    End Sub
    Private Sub A228_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A228.MouseDown
        ascSel = 228
        thisAsc(228)
    End Sub
    Private Sub A229_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A229.MouseDown
        ascSel = 229
        thisAsc(229)
    End Sub
    Private Sub A230_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A230.MouseDown
        ascSel = 230
        thisAsc(230)
    End Sub
    Private Sub A231_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A231.MouseDown
        ascSel = 231
        thisAsc(231)
    End Sub
    Private Sub A232_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A232.MouseDown
        ascSel = 232
        thisAsc(232)
    End Sub
    Private Sub A233_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A233.MouseDown
        ascSel = 233
        thisAsc(233)
    End Sub
    Private Sub A234_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A234.MouseDown
        ascSel = 234
        thisAsc(234)
    End Sub
    Private Sub A235_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A235.MouseDown
        ascSel = 235
        thisAsc(235)
    End Sub
    Private Sub A236_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A236.MouseDown
        ascSel = 236
        thisAsc(236)
    End Sub
    Private Sub A237_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A237.MouseDown
        ascSel = 237
        thisAsc(237)
    End Sub
    Private Sub A238_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A238.MouseDown
        ascSel = 238
        thisAsc(238)
    End Sub
    Private Sub A239_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A239.MouseDown
        ascSel = 239
        thisAsc(239)
    End Sub
    Private Sub A240_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A240.MouseDown
        ascSel = 240
        thisAsc(240)
    End Sub
    Private Sub A241_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A241.MouseDown
        ascSel = 241
        thisAsc(241)
    End Sub
    Private Sub A242_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A242.MouseDown
        ascSel = 242
        thisAsc(242)
    End Sub
    Private Sub A243_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A243.MouseDown
        ascSel = 243
        thisAsc(243)
    End Sub
    Private Sub A244_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A244.MouseDown
        ascSel = 244
        thisAsc(244)
    End Sub
    Private Sub A245_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A245.MouseDown
        ascSel = 245
        thisAsc(245)
    End Sub
    Private Sub A246_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A246.MouseDown
        ascSel = 246
        thisAsc(246)
    End Sub
    Private Sub A247_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A247.MouseDown
        ascSel = 247
        thisAsc(247)
    End Sub
    Private Sub A248_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A248.MouseDown
        ascSel = 248
        thisAsc(248)
    End Sub
    Private Sub A249_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A249.MouseDown
        ascSel = 249
        thisAsc(249)
    End Sub
    Private Sub A250_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A250.MouseDown
        ascSel = 250
        thisAsc(250)
    End Sub
    Private Sub A251_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A251.MouseDown
        ascSel = 251
        thisAsc(251)
    End Sub
    Private Sub A252_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A252.MouseDown
        ascSel = 252
        thisAsc(252)
    End Sub
    Private Sub A253_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A253.MouseDown
        ascSel = 253
        thisAsc(253)
    End Sub
    Private Sub A254_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A254.MouseDown
        ascSel = 254
        thisAsc(254)
    End Sub
    ''' <summary>
    ''' A255 is the last handler in the range. When copied, codes from 128 upward go through Chr and
    ''' the system ANSI code page, so the character that reaches the clipboard for these controls
    ''' depends on that setting.
    ''' </summary>
    Private Sub A255_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles A255.MouseDown
        ascSel = 255
        thisAsc(255)
    End Sub
#End Region
    ''' <summary>
    ''' Copies the character for the current ascSel as text. Chr maps codes 0 to 127 the same way
    ''' everywhere, but it converts 128 to 255 through the current ANSI code page, so the same
    ''' number can give different Unicode characters on machines with different settings. If no
    ''' control has been pressed yet, whatever value ascSel already holds is what gets copied.
    ''' </summary>
    Private Sub KopierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopierenToolStripMenuItem.Click
        ' Because errors resume at the next statement, a failure in Chr for an out-of-range value,
        ' or in Clipboard.SetText while another program holds the clipboard, ends the handler
        ' silently and shows the user no message.
        On Error Resume Next
        Clipboard.SetText(Chr(ascSel))
    End Sub
    ''' <summary>
    ''' Places all 255 controls in column-major order. Each column runs down from top 16 until the
    ''' next control would pass 16 pixels above the bottom of HiMeasure, and then a new column
    ''' starts to the right. Spacing comes from A001's size alone, so every control is treated as
    ''' having A001's width and height. Worked example: with A001 at 30 by 20 and HiMeasure 400
    ''' high, the limit is 384, each step adds 22, and a column holds 16 controls at tops 16 through
    ''' 346.
    ''' </summary>
    Private Sub Form10_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        ' An error while moving one control skips only that statement, and the loop continues with
        ' the next number, so one failing control does not leave the rest unplaced.
        On Error Resume Next
        ' Sizes read while the form is minimized may not describe the layout the user sees, so the
        ' handler leaves early and keeps the positions and width from the last normal resize.
        ' Restoring the window changes its size again and runs this handler once more.
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' leftC and topC form the cursor for the next control's top-left corner. The value 16
        ' serves as the left margin and as the top that every new column returns to.
        Dim leftC As Integer = 16
        Dim topC As Integer = 16
        Dim i As Integer
        ' The counter picks which single control the If chain moves, and it also drives the cursor
        ' step after the chain. That step runs once per number even though only one If matches on
        ' each pass.
        For i = 1 To 255 Step 1
            ' Exactly one line of this chain matches on each pass, so control number i always gets
            ' the i-th slot: A001 at the top left, A002 just below it, and so on down and then
            ' across. Reordering these lines changes nothing, but changing the number tested in a
            ' line moves that control to another slot.
            If i = 1 Then A001.Left = leftC : A001.Top = topC
            If i = 2 Then A002.Left = leftC : A002.Top = topC
            If i = 3 Then A003.Left = leftC : A003.Top = topC
            If i = 4 Then A004.Left = leftC : A004.Top = topC
            If i = 5 Then A005.Left = leftC : A005.Top = topC
            If i = 6 Then A006.Left = leftC : A006.Top = topC
            If i = 7 Then A007.Left = leftC : A007.Top = topC
            If i = 8 Then A008.Left = leftC : A008.Top = topC
            If i = 9 Then A009.Left = leftC : A009.Top = topC
            If i = 10 Then A010.Left = leftC : A010.Top = topC
            If i = 11 Then A011.Left = leftC : A011.Top = topC
            If i = 12 Then A012.Left = leftC : A012.Top = topC
            If i = 13 Then A013.Left = leftC : A013.Top = topC
            If i = 14 Then A014.Left = leftC : A014.Top = topC
            If i = 15 Then A015.Left = leftC : A015.Top = topC
            If i = 16 Then A016.Left = leftC : A016.Top = topC
            If i = 17 Then A017.Left = leftC : A017.Top = topC
            If i = 18 Then A018.Left = leftC : A018.Top = topC
            If i = 19 Then A019.Left = leftC : A019.Top = topC
            If i = 20 Then A020.Left = leftC : A020.Top = topC
            If i = 21 Then A021.Left = leftC : A021.Top = topC
            If i = 22 Then A022.Left = leftC : A022.Top = topC
            If i = 23 Then A023.Left = leftC : A023.Top = topC
            If i = 24 Then A024.Left = leftC : A024.Top = topC
            If i = 25 Then A025.Left = leftC : A025.Top = topC
            If i = 26 Then A026.Left = leftC : A026.Top = topC
            If i = 27 Then A027.Left = leftC : A027.Top = topC
            If i = 28 Then A028.Left = leftC : A028.Top = topC
            If i = 29 Then A029.Left = leftC : A029.Top = topC
            If i = 30 Then A030.Left = leftC : A030.Top = topC
            If i = 31 Then A031.Left = leftC : A031.Top = topC
            If i = 32 Then A032.Left = leftC : A032.Top = topC
            If i = 33 Then A033.Left = leftC : A033.Top = topC
            If i = 34 Then A034.Left = leftC : A034.Top = topC
            If i = 35 Then A035.Left = leftC : A035.Top = topC
            If i = 36 Then A036.Left = leftC : A036.Top = topC
            If i = 37 Then A037.Left = leftC : A037.Top = topC
            If i = 38 Then A038.Left = leftC : A038.Top = topC
            If i = 39 Then A039.Left = leftC : A039.Top = topC
            If i = 40 Then A040.Left = leftC : A040.Top = topC
            If i = 41 Then A041.Left = leftC : A041.Top = topC
            If i = 42 Then A042.Left = leftC : A042.Top = topC
            If i = 43 Then A043.Left = leftC : A043.Top = topC
            If i = 44 Then A044.Left = leftC : A044.Top = topC
            If i = 45 Then A045.Left = leftC : A045.Top = topC
            If i = 46 Then A046.Left = leftC : A046.Top = topC
            If i = 47 Then A047.Left = leftC : A047.Top = topC
            If i = 48 Then A048.Left = leftC : A048.Top = topC
            If i = 49 Then A049.Left = leftC : A049.Top = topC
            If i = 50 Then A050.Left = leftC : A050.Top = topC
            If i = 51 Then A051.Left = leftC : A051.Top = topC
            If i = 52 Then A052.Left = leftC : A052.Top = topC
            If i = 53 Then A053.Left = leftC : A053.Top = topC
            If i = 54 Then A054.Left = leftC : A054.Top = topC
            If i = 55 Then A055.Left = leftC : A055.Top = topC
            If i = 56 Then A056.Left = leftC : A056.Top = topC
            If i = 57 Then A057.Left = leftC : A057.Top = topC
            If i = 58 Then A058.Left = leftC : A058.Top = topC
            If i = 59 Then A059.Left = leftC : A059.Top = topC
            If i = 60 Then A060.Left = leftC : A060.Top = topC
            If i = 61 Then A061.Left = leftC : A061.Top = topC
            If i = 62 Then A062.Left = leftC : A062.Top = topC
            If i = 63 Then A063.Left = leftC : A063.Top = topC
            If i = 64 Then A064.Left = leftC : A064.Top = topC
            If i = 65 Then A065.Left = leftC : A065.Top = topC
            If i = 66 Then A066.Left = leftC : A066.Top = topC
            If i = 67 Then A067.Left = leftC : A067.Top = topC
            If i = 68 Then A068.Left = leftC : A068.Top = topC
            If i = 69 Then A069.Left = leftC : A069.Top = topC
            If i = 70 Then A070.Left = leftC : A070.Top = topC
            If i = 71 Then A071.Left = leftC : A071.Top = topC
            If i = 72 Then A072.Left = leftC : A072.Top = topC
            If i = 73 Then A073.Left = leftC : A073.Top = topC
            If i = 74 Then A074.Left = leftC : A074.Top = topC
            If i = 75 Then A075.Left = leftC : A075.Top = topC
            If i = 76 Then A076.Left = leftC : A076.Top = topC
            If i = 77 Then A077.Left = leftC : A077.Top = topC
            If i = 78 Then A078.Left = leftC : A078.Top = topC
            If i = 79 Then A079.Left = leftC : A079.Top = topC
            If i = 80 Then A080.Left = leftC : A080.Top = topC
            If i = 81 Then A081.Left = leftC : A081.Top = topC
            If i = 82 Then A082.Left = leftC : A082.Top = topC
            If i = 83 Then A083.Left = leftC : A083.Top = topC
            If i = 84 Then A084.Left = leftC : A084.Top = topC
            If i = 85 Then A085.Left = leftC : A085.Top = topC
            If i = 86 Then A086.Left = leftC : A086.Top = topC
            If i = 87 Then A087.Left = leftC : A087.Top = topC
            If i = 88 Then A088.Left = leftC : A088.Top = topC
            If i = 89 Then A089.Left = leftC : A089.Top = topC
            If i = 90 Then A090.Left = leftC : A090.Top = topC
            If i = 91 Then A091.Left = leftC : A091.Top = topC
            If i = 92 Then A092.Left = leftC : A092.Top = topC
            If i = 93 Then A093.Left = leftC : A093.Top = topC
            If i = 94 Then A094.Left = leftC : A094.Top = topC
            If i = 95 Then A095.Left = leftC : A095.Top = topC
            If i = 96 Then A096.Left = leftC : A096.Top = topC
            If i = 97 Then A097.Left = leftC : A097.Top = topC
            If i = 98 Then A098.Left = leftC : A098.Top = topC
            If i = 99 Then A099.Left = leftC : A099.Top = topC
            If i = 100 Then A100.Left = leftC : A100.Top = topC
            If i = 101 Then A101.Left = leftC : A101.Top = topC
            If i = 102 Then A102.Left = leftC : A102.Top = topC
            If i = 103 Then A103.Left = leftC : A103.Top = topC
            If i = 104 Then A104.Left = leftC : A104.Top = topC
            If i = 105 Then A105.Left = leftC : A105.Top = topC
            If i = 106 Then A106.Left = leftC : A106.Top = topC
            If i = 107 Then A107.Left = leftC : A107.Top = topC
            If i = 108 Then A108.Left = leftC : A108.Top = topC
            If i = 109 Then A109.Left = leftC : A109.Top = topC
            If i = 110 Then A110.Left = leftC : A110.Top = topC
            If i = 111 Then A111.Left = leftC : A111.Top = topC
            If i = 112 Then A112.Left = leftC : A112.Top = topC
            If i = 113 Then A113.Left = leftC : A113.Top = topC
            If i = 114 Then A114.Left = leftC : A114.Top = topC
            If i = 115 Then A115.Left = leftC : A115.Top = topC
            If i = 116 Then A116.Left = leftC : A116.Top = topC
            If i = 117 Then A117.Left = leftC : A117.Top = topC
            If i = 118 Then A118.Left = leftC : A118.Top = topC
            If i = 119 Then A119.Left = leftC : A119.Top = topC
            If i = 120 Then A120.Left = leftC : A120.Top = topC
            If i = 121 Then A121.Left = leftC : A121.Top = topC
            If i = 122 Then A122.Left = leftC : A122.Top = topC
            If i = 123 Then A123.Left = leftC : A123.Top = topC
            If i = 124 Then A124.Left = leftC : A124.Top = topC
            If i = 125 Then A125.Left = leftC : A125.Top = topC
            If i = 126 Then A126.Left = leftC : A126.Top = topC
            If i = 127 Then A127.Left = leftC : A127.Top = topC
            If i = 128 Then A128.Left = leftC : A128.Top = topC
            If i = 129 Then A129.Left = leftC : A129.Top = topC
            If i = 130 Then A130.Left = leftC : A130.Top = topC
            If i = 131 Then A131.Left = leftC : A131.Top = topC
            If i = 132 Then A132.Left = leftC : A132.Top = topC
            If i = 133 Then A133.Left = leftC : A133.Top = topC
            If i = 134 Then A134.Left = leftC : A134.Top = topC
            If i = 135 Then A135.Left = leftC : A135.Top = topC
            If i = 136 Then A136.Left = leftC : A136.Top = topC
            If i = 137 Then A137.Left = leftC : A137.Top = topC
            If i = 138 Then A138.Left = leftC : A138.Top = topC
            If i = 139 Then A139.Left = leftC : A139.Top = topC
            If i = 140 Then A140.Left = leftC : A140.Top = topC
            If i = 141 Then A141.Left = leftC : A141.Top = topC
            If i = 142 Then A142.Left = leftC : A142.Top = topC
            If i = 143 Then A143.Left = leftC : A143.Top = topC
            If i = 144 Then A144.Left = leftC : A144.Top = topC
            If i = 145 Then A145.Left = leftC : A145.Top = topC
            If i = 146 Then A146.Left = leftC : A146.Top = topC
            If i = 147 Then A147.Left = leftC : A147.Top = topC
            If i = 148 Then A148.Left = leftC : A148.Top = topC
            If i = 149 Then A149.Left = leftC : A149.Top = topC
            If i = 150 Then A150.Left = leftC : A150.Top = topC
            If i = 151 Then A151.Left = leftC : A151.Top = topC
            If i = 152 Then A152.Left = leftC : A152.Top = topC
            If i = 153 Then A153.Left = leftC : A153.Top = topC
            If i = 154 Then A154.Left = leftC : A154.Top = topC
            If i = 155 Then A155.Left = leftC : A155.Top = topC
            If i = 156 Then A156.Left = leftC : A156.Top = topC
            If i = 157 Then A157.Left = leftC : A157.Top = topC
            If i = 158 Then A158.Left = leftC : A158.Top = topC
            If i = 159 Then A159.Left = leftC : A159.Top = topC
            If i = 160 Then A160.Left = leftC : A160.Top = topC
            If i = 161 Then A161.Left = leftC : A161.Top = topC
            If i = 162 Then A162.Left = leftC : A162.Top = topC
            If i = 163 Then A163.Left = leftC : A163.Top = topC
            If i = 164 Then A164.Left = leftC : A164.Top = topC
            If i = 165 Then A165.Left = leftC : A165.Top = topC
            If i = 166 Then A166.Left = leftC : A166.Top = topC
            If i = 167 Then A167.Left = leftC : A167.Top = topC
            If i = 168 Then A168.Left = leftC : A168.Top = topC
            If i = 169 Then A169.Left = leftC : A169.Top = topC
            If i = 170 Then A170.Left = leftC : A170.Top = topC
            If i = 171 Then A171.Left = leftC : A171.Top = topC
            If i = 172 Then A172.Left = leftC : A172.Top = topC
            If i = 173 Then A173.Left = leftC : A173.Top = topC
            If i = 174 Then A174.Left = leftC : A174.Top = topC
            If i = 175 Then A175.Left = leftC : A175.Top = topC
            If i = 176 Then A176.Left = leftC : A176.Top = topC
            If i = 177 Then A177.Left = leftC : A177.Top = topC
            If i = 178 Then A178.Left = leftC : A178.Top = topC
            If i = 179 Then A179.Left = leftC : A179.Top = topC
            If i = 180 Then A180.Left = leftC : A180.Top = topC
            If i = 181 Then A181.Left = leftC : A181.Top = topC
            If i = 182 Then A182.Left = leftC : A182.Top = topC
            If i = 183 Then A183.Left = leftC : A183.Top = topC
            If i = 184 Then A184.Left = leftC : A184.Top = topC
            If i = 185 Then A185.Left = leftC : A185.Top = topC
            If i = 186 Then A186.Left = leftC : A186.Top = topC
            If i = 187 Then A187.Left = leftC : A187.Top = topC
            If i = 188 Then A188.Left = leftC : A188.Top = topC
            If i = 189 Then A189.Left = leftC : A189.Top = topC
            If i = 190 Then A190.Left = leftC : A190.Top = topC
            If i = 191 Then A191.Left = leftC : A191.Top = topC
            If i = 192 Then A192.Left = leftC : A192.Top = topC
            If i = 193 Then A193.Left = leftC : A193.Top = topC
            If i = 194 Then A194.Left = leftC : A194.Top = topC
            If i = 195 Then A195.Left = leftC : A195.Top = topC
            If i = 196 Then A196.Left = leftC : A196.Top = topC
            If i = 197 Then A197.Left = leftC : A197.Top = topC
            If i = 198 Then A198.Left = leftC : A198.Top = topC
            If i = 199 Then A199.Left = leftC : A199.Top = topC
            If i = 200 Then A200.Left = leftC : A200.Top = topC
            If i = 201 Then A201.Left = leftC : A201.Top = topC
            If i = 202 Then A202.Left = leftC : A202.Top = topC
            If i = 203 Then A203.Left = leftC : A203.Top = topC
            If i = 204 Then A204.Left = leftC : A204.Top = topC
            If i = 205 Then A205.Left = leftC : A205.Top = topC
            If i = 206 Then A206.Left = leftC : A206.Top = topC
            If i = 207 Then A207.Left = leftC : A207.Top = topC
            If i = 208 Then A208.Left = leftC : A208.Top = topC
            If i = 209 Then A209.Left = leftC : A209.Top = topC
            ' A210 onward are the controls with MouseDown handlers in this form, and they are
            ' positioned by the same arithmetic as the rest, so where they appear depends on how
            ' many slots fit in each column.
            If i = 210 Then A210.Left = leftC : A210.Top = topC
            If i = 211 Then A211.Left = leftC : A211.Top = topC
            If i = 212 Then A212.Left = leftC : A212.Top = topC
            If i = 213 Then A213.Left = leftC : A213.Top = topC
            If i = 214 Then A214.Left = leftC : A214.Top = topC
            If i = 215 Then A215.Left = leftC : A215.Top = topC
            If i = 216 Then A216.Left = leftC : A216.Top = topC
            If i = 217 Then A217.Left = leftC : A217.Top = topC
            If i = 218 Then A218.Left = leftC : A218.Top = topC
            If i = 219 Then A219.Left = leftC : A219.Top = topC
            If i = 220 Then A220.Left = leftC : A220.Top = topC
            If i = 221 Then A221.Left = leftC : A221.Top = topC
            If i = 222 Then A222.Left = leftC : A222.Top = topC
            If i = 223 Then A223.Left = leftC : A223.Top = topC
            If i = 224 Then A224.Left = leftC : A224.Top = topC
            If i = 225 Then A225.Left = leftC : A225.Top = topC
            If i = 226 Then A226.Left = leftC : A226.Top = topC
            If i = 227 Then A227.Left = leftC : A227.Top = topC
            If i = 228 Then A228.Left = leftC : A228.Top = topC
            If i = 229 Then A229.Left = leftC : A229.Top = topC
            If i = 230 Then A230.Left = leftC : A230.Top = topC
            If i = 231 Then A231.Left = leftC : A231.Top = topC
            If i = 232 Then A232.Left = leftC : A232.Top = topC
            If i = 233 Then A233.Left = leftC : A233.Top = topC
            If i = 234 Then A234.Left = leftC : A234.Top = topC
            If i = 235 Then A235.Left = leftC : A235.Top = topC
            If i = 236 Then A236.Left = leftC : A236.Top = topC
            If i = 237 Then A237.Left = leftC : A237.Top = topC
            If i = 238 Then A238.Left = leftC : A238.Top = topC
            If i = 239 Then A239.Left = leftC : A239.Top = topC
            If i = 240 Then A240.Left = leftC : A240.Top = topC
            If i = 241 Then A241.Left = leftC : A241.Top = topC
            If i = 242 Then A242.Left = leftC : A242.Top = topC
            If i = 243 Then A243.Left = leftC : A243.Top = topC
            If i = 244 Then A244.Left = leftC : A244.Top = topC
            If i = 245 Then A245.Left = leftC : A245.Top = topC
            If i = 246 Then A246.Left = leftC : A246.Top = topC
            If i = 247 Then A247.Left = leftC : A247.Top = topC
            If i = 248 Then A248.Left = leftC : A248.Top = topC
            If i = 249 Then A249.Left = leftC : A249.Top = topC
            If i = 250 Then A250.Left = leftC : A250.Top = topC
            If i = 251 Then A251.Left = leftC : A251.Top = topC
            If i = 252 Then A252.Left = leftC : A252.Top = topC
            If i = 253 Then A253.Left = leftC : A253.Top = topC
            If i = 254 Then A254.Left = leftC : A254.Top = topC
            ' After A255 the cursor step below still runs once more, so leftC and topC end one
            ' slot past the last control.
            If i = 255 Then A255.Left = leftC : A255.Top = topC
            ' Moves down one row by the control height plus a 2-pixel gap. Because every row uses
            ' A001.Height, a taller control would overlap the one below it.
            topC += A001.Height + 2
            ' The test adds one more height to the new topC, so it checks the bottom edge of the
            ' next control and wraps before that control would cross the limit. In the example,
            ' after the 16th control topC is 368, and 368 + 20 = 388 exceeds 384, so topC returns
            ' to 16 and leftC moves right by 32. If HiMeasure is under 74 pixels high with
            ' 20-pixel controls, the check already fires after the first control, and each control
            ' gets its own column.
            If topC + A001.Height > (HiMeasure.Height - 16) Then topC = 16 : leftC += A001.Width + 2
        Next
        ' leftC is the left edge of the last filled column, and two control widths are added on
        ' top of it. In the example, 255 controls fill 15 columns of 16 and put 15 in the last,
        ' which makes 15 wraps: leftC = 16 + 15 × 32 = 496 and Me.Width = 496 + 60 = 556. If the
        ' last column were filled exactly, a final wrap would add one more column's width. Setting
        ' Me.Width can raise Resize again, and the second pass gives the same width unless
        ' HiMeasure's height changes with the form width.
        Me.Width = leftC + (A001.Width * 2)
    End Sub
    ''' <summary>
    ''' Shows a code in Label1 and does nothing else, neither reading nor changing ascSel. c is an
    ''' Object formatted by Str, which puts a leading space before a non-negative number. For
    ''' example, 210 becomes "ASCII code: 210", where the space after the colon comes from Str.
    ''' Callers are not limited to 210 through 255.
    ''' </summary>
    Public Sub thisAsc(c As Object)
        ' If Form1.lang or Label1 cannot be read or set, the label keeps its previous text and no
        ' error reaches the clicking handler.
        On Error Resume Next
        ' Only the exact text "1" in Form1.lang selects the first wording, and any other value,
        ' including an empty one, selects the second. The check runs on every call, so a change to
        ' Form1.lang shows up at the next click, read through Form1's default instance.
        If Form1.lang.Text = "1" Then Label1.Text = "ASCII code:" & Str(c) Else Label1.Text = "ASCII-Code:" & Str(c)
    End Sub
    ''' <summary>
    ''' The tick only switches the timer off, so each time Timer1 is enabled it raises a single tick
    ''' and then stays idle until something enables it again.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' No other statement follows, so the error skip only covers the Enabled assignment below.
        On Error Resume Next
        Timer1.Enabled = False
    End Sub
End Class
