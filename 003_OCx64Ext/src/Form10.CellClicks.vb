Partial Public Class Form10
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every handler in this file follows one pattern. Cell AXXX stores the number XXX in ascSel
    ''' and then passes that same number to thisAsc. The three-digit name is zero-padded, so A001
    ''' maps to 1, A042 maps to 42 and A209 maps to 209. If the literal in a handler stops matching
    ''' the name, ascSel and the displayed entry will name different cells. Handles only binds when
    ''' A001 is a WithEvents field of this class. Renaming the control without updating this clause
    ''' breaks the build.
    ''' </summary>
    Private Sub A001_MouseDown(sender As Object, e As MouseEventArgs) Handles A001.MouseDown
        ' ascSel is assigned before thisAsc runs. Anything that reads ascSel during or after that
        ' call therefore already sees the new cell. Swapping these two lines would leave the
        ' previous selection, or Nothing on the first press, visible while the entry is shown.
        ascSel = 1
        ' The argument is the same literal as the one just stored, not a read of ascSel. This
        ' keeps the call typed as a number even though the field is Object.
        thisAsc(1)
    End Sub

    ''' <summary>
    ''' MouseDown is raised for every mouse button and before Click, and e is never read. A left,
    ''' right or middle press on this cell therefore selects it in the same way.
    ''' </summary>
    Private Sub A002_MouseDown(sender As Object, e As MouseEventArgs) Handles A002.MouseDown
        ' Pressing the cell that is already selected stores the same number again. Nothing here
        ' compares it with the previous value.
        ascSel = 2
        ' thisAsc is called on every press, including repeats, so any work it does runs again each
        ' time.
        thisAsc(2)
    End Sub

    ''' <summary>
    ''' A press is handled as soon as the button goes down, not when it comes up. Dragging the
    ''' pointer off A003 before releasing cancels nothing: ascSel is already 3 and thisAsc(3) has
    ''' already run by the time the button is released.
    ''' </summary>
    Private Sub A003_MouseDown(sender As Object, e As MouseEventArgs) Handles A003.MouseDown
        ' The number is a fixed literal, not computed from the cell's position, size or tab order.
        ' Moving A003 elsewhere on the form keeps it mapped to 3. Only editing this literal and
        ' the one below changes the mapping.
        ascSel = 3
        thisAsc(3)
    End Sub

    ''' <summary>
    ''' Keyboard input never raises MouseDown. Tabbing to A004, or pressing Space or Enter while it
    ''' has focus, leaves ascSel unchanged, so the selection made here follows the mouse alone.
    ''' </summary>
    Private Sub A004_MouseDown(sender As Object, e As MouseEventArgs) Handles A004.MouseDown
        ascSel = 4
        thisAsc(4)
    End Sub

    ''' <summary>
    ''' A control whose Enabled is False raises no mouse events, and neither does a hidden one.
    ''' While A005 is disabled or hidden this handler cannot run, and ascSel keeps whatever number
    ''' it held, for example 4 if A004 was the last cell pressed.
    ''' </summary>
    Private Sub A005_MouseDown(sender As Object, e As MouseEventArgs) Handles A005.MouseDown
        ascSel = 5
        thisAsc(5)
    End Sub

    ''' <summary>
    ''' A double-click on A006 raises MouseDown twice, the second time with e.Clicks equal to 2.
    ''' Because e is not read, both presses take this same path, and thisAsc(6) runs twice with the
    ''' same argument.
    ''' </summary>
    Private Sub A006_MouseDown(sender As Object, e As MouseEventArgs) Handles A006.MouseDown
        ascSel = 6
        thisAsc(6)
    End Sub

    ''' <summary>
    ''' sender holds the A007 control that raised the event, but it is not read. The number comes
    ''' only from the literal, so this method would store 7 even if another control were added to
    ''' its Handles clause.
    ''' </summary>
    Private Sub A007_MouseDown(sender As Object, e As MouseEventArgs) Handles A007.MouseDown
        ascSel = 7
        thisAsc(7)
    End Sub

    ''' <summary>
    ''' If thisAsc throws while handling 8, ascSel has already been set to 8 and stays so, because
    ''' nothing here catches the exception or restores the earlier value. The exception leaves this
    ''' handler and propagates into the event dispatch that raised MouseDown.
    ''' </summary>
    Private Sub A008_MouseDown(sender As Object, e As MouseEventArgs) Handles A008.MouseDown
        ascSel = 8
        thisAsc(8)
    End Sub

    ''' <summary>
    ''' A009 is the last name with two leading zeros, and its literal is the single digit 9. The
    ''' next handler begins the two-digit run.
    ''' </summary>
    Private Sub A009_MouseDown(sender As Object, e As MouseEventArgs) Handles A009.MouseDown
        ascSel = 9
        thisAsc(9)
    End Sub

    ''' <summary>
    ''' Only the leading zero is dropped, not every zero. A010 maps to 10, not 1, and A100 later
    ''' maps to 100. Reading the three digits as a number, rather than deleting zero characters,
    ''' gives the right value.
    ''' </summary>
    Private Sub A010_MouseDown(sender As Object, e As MouseEventArgs) Handles A010.MouseDown
        ascSel = 10
        thisAsc(10)
    End Sub

    ''' <summary>
    ''' Neither argument is read, so code inside Form10 could call A011_MouseDown(Nothing, Nothing)
    ''' and get the same effect as a real press: ascSel becomes 11 and thisAsc(11) runs.
    ''' </summary>
    Private Sub A011_MouseDown(sender As Object, e As MouseEventArgs) Handles A011.MouseDown
        ascSel = 11
        thisAsc(11)
    End Sub

    ''' <summary>
    ''' The handler is Private, so only Form10 can call it directly. Code outside the form reaches
    ''' it only by making A012 raise MouseDown.
    ''' </summary>
    Private Sub A012_MouseDown(sender As Object, e As MouseEventArgs) Handles A012.MouseDown
        ascSel = 12
        thisAsc(12)
    End Sub

    ''' <summary>
    ''' WinForms raises MouseDown on the thread that owns the control. The write to ascSel and the
    ''' call to thisAsc therefore both happen on the form's UI thread, never concurrently with
    ''' another of these handlers.
    ''' </summary>
    Private Sub A013_MouseDown(sender As Object, e As MouseEventArgs) Handles A013.MouseDown
        ascSel = 13
        thisAsc(13)
    End Sub

    ''' <summary>
    ''' The Handles clause binds this method, not its name. Renaming A014_MouseDown leaves the
    ''' binding intact, while changing A014 in the clause points it at another control or stops it
    ''' compiling.
    ''' </summary>
    Private Sub A014_MouseDown(sender As Object, e As MouseEventArgs) Handles A014.MouseDown
        ascSel = 14
        thisAsc(14)
    End Sub

    ''' <summary>
    ''' With Handles, VB wires the event when the A015 field is assigned. A press before that
    ''' assignment runs nothing here. If a different control is later assigned to the field, the
    ''' handler is detached from the old control and attached to the new one.
    ''' </summary>
    Private Sub A015_MouseDown(sender As Object, e As MouseEventArgs) Handles A015.MouseDown
        ascSel = 15
        thisAsc(15)
    End Sub

    ''' <summary>
    ''' Where on the cell the press lands makes no difference, because e.X and e.Y are not read. A
    ''' press at the corner of A016 stores 16 exactly as a press at its center does.
    ''' </summary>
    Private Sub A016_MouseDown(sender As Object, e As MouseEventArgs) Handles A016.MouseDown
        ascSel = 16
        thisAsc(16)
    End Sub

    ''' <summary>
    ''' Turning the mouse wheel over A017 raises no MouseDown, so scrolling selects nothing. Only a
    ''' button press reaches this handler.
    ''' </summary>
    Private Sub A017_MouseDown(sender As Object, e As MouseEventArgs) Handles A017.MouseDown
        ascSel = 17
        thisAsc(17)
    End Sub

    ''' <summary>
    ''' When a button goes down on a control, WinForms captures the mouse for it, so the matching
    ''' MouseUp is delivered to A018 even if the pointer has moved off. None of the handlers here
    ''' responds to MouseUp, so the release leaves ascSel as it is.
    ''' </summary>
    Private Sub A018_MouseDown(sender As Object, e As MouseEventArgs) Handles A018.MouseDown
        ascSel = 18
        thisAsc(18)
    End Sub

    ''' <summary>
    ''' The selection persists until another cell is pressed. Nothing here clears ascSel, so after
    ''' pressing A019 and then clicking an empty part of the form, it still holds 19.
    ''' </summary>
    Private Sub A019_MouseDown(sender As Object, e As MouseEventArgs) Handles A019.MouseDown
        ascSel = 19
        thisAsc(19)
    End Sub

    ''' <summary>
    ''' Trace of two presses, A019 then A020: ascSel goes from 19 to 20, and thisAsc receives 19 and
    ''' then 20, each time matching the value just stored.
    ''' </summary>
    Private Sub A020_MouseDown(sender As Object, e As MouseEventArgs) Handles A020.MouseDown
        ascSel = 20
        thisAsc(20)
    End Sub

    ''' <summary>
    ''' Every handler has the same two-statement shape. A change to the order, or to what is passed,
    ''' has to be made in all 209 handlers. Otherwise some cells behave differently from their
    ''' neighbours with no visible sign in the form.
    ''' </summary>
    Private Sub A021_MouseDown(sender As Object, e As MouseEventArgs) Handles A021.MouseDown
        ascSel = 21
        thisAsc(21)
    End Sub

    ''' <summary>
    ''' When thisAsc(22) is entered, its argument and ascSel both equal 22. Code inside thisAsc can
    ''' read either one and get the same number.
    ''' </summary>
    Private Sub A022_MouseDown(sender As Object, e As MouseEventArgs) Handles A022.MouseDown
        ascSel = 22
        thisAsc(22)
    End Sub

    Private Sub A023_MouseDown(sender As Object, e As MouseEventArgs) Handles A023.MouseDown
        ascSel = 23
        thisAsc(23)
    End Sub

    Private Sub A024_MouseDown(sender As Object, e As MouseEventArgs) Handles A024.MouseDown
        ascSel = 24
        thisAsc(24)
    End Sub

    Private Sub A025_MouseDown(sender As Object, e As MouseEventArgs) Handles A025.MouseDown
        ascSel = 25
        thisAsc(25)
    End Sub

    ''' <summary>
    ''' The literals from 1 to 209 are all different, so the value in ascSel identifies exactly one
    ''' cell. Two handlers sharing a literal would make their cells indistinguishable to any code
    ''' that reads ascSel.
    ''' </summary>
    Private Sub A026_MouseDown(sender As Object, e As MouseEventArgs) Handles A026.MouseDown
        ascSel = 26
        thisAsc(26)
    End Sub

    Private Sub A027_MouseDown(sender As Object, e As MouseEventArgs) Handles A027.MouseDown
        ascSel = 27
        thisAsc(27)
    End Sub

    Private Sub A028_MouseDown(sender As Object, e As MouseEventArgs) Handles A028.MouseDown
        ascSel = 28
        thisAsc(28)
    End Sub

    Private Sub A029_MouseDown(sender As Object, e As MouseEventArgs) Handles A029.MouseDown
        ascSel = 29
        thisAsc(29)
    End Sub

    Private Sub A030_MouseDown(sender As Object, e As MouseEventArgs) Handles A030.MouseDown
        ascSel = 30
        thisAsc(30)
    End Sub

    ''' <summary>
    ''' thisAsc is called as a statement, so any value it returns is discarded. The handler has no
    ''' result of its own and does not check whether thisAsc completed its work.
    ''' </summary>
    Private Sub A031_MouseDown(sender As Object, e As MouseEventArgs) Handles A031.MouseDown
        ascSel = 31
        thisAsc(31)
    End Sub

    Private Sub A032_MouseDown(sender As Object, e As MouseEventArgs) Handles A032.MouseDown
        ascSel = 32
        thisAsc(32)
    End Sub

    Private Sub A033_MouseDown(sender As Object, e As MouseEventArgs) Handles A033.MouseDown
        ascSel = 33
        thisAsc(33)
    End Sub

    Private Sub A034_MouseDown(sender As Object, e As MouseEventArgs) Handles A034.MouseDown
        ascSel = 34
        thisAsc(34)
    End Sub

    Private Sub A035_MouseDown(sender As Object, e As MouseEventArgs) Handles A035.MouseDown
        ascSel = 35
        thisAsc(35)
    End Sub

    ''' <summary>
    ''' If A036 overlaps another control, only the control on top in z-order receives the press.
    ''' When A036 is on top, only 36 is stored. When it lies underneath, this handler does not run
    ''' for presses in the overlapping area.
    ''' </summary>
    Private Sub A036_MouseDown(sender As Object, e As MouseEventArgs) Handles A036.MouseDown
        ascSel = 36
        thisAsc(36)
    End Sub

    Private Sub A037_MouseDown(sender As Object, e As MouseEventArgs) Handles A037.MouseDown
        ascSel = 37
        thisAsc(37)
    End Sub

    Private Sub A038_MouseDown(sender As Object, e As MouseEventArgs) Handles A038.MouseDown
        ascSel = 38
        thisAsc(38)
    End Sub

    Private Sub A039_MouseDown(sender As Object, e As MouseEventArgs) Handles A039.MouseDown
        ascSel = 39
        thisAsc(39)
    End Sub

    Private Sub A040_MouseDown(sender As Object, e As MouseEventArgs) Handles A040.MouseDown
        ascSel = 40
        thisAsc(40)
    End Sub

    ''' <summary>
    ''' No cell maps to 0, because the smallest literal is 1. A value of 0 in ascSel therefore never
    ''' comes from these handlers.
    ''' </summary>
    Private Sub A041_MouseDown(sender As Object, e As MouseEventArgs) Handles A041.MouseDown
        ascSel = 41
        thisAsc(41)
    End Sub

    Private Sub A042_MouseDown(sender As Object, e As MouseEventArgs) Handles A042.MouseDown
        ascSel = 42
        thisAsc(42)
    End Sub

    Private Sub A043_MouseDown(sender As Object, e As MouseEventArgs) Handles A043.MouseDown
        ascSel = 43
        thisAsc(43)
    End Sub

    Private Sub A044_MouseDown(sender As Object, e As MouseEventArgs) Handles A044.MouseDown
        ascSel = 44
        thisAsc(44)
    End Sub

    Private Sub A045_MouseDown(sender As Object, e As MouseEventArgs) Handles A045.MouseDown
        ascSel = 45
        thisAsc(45)
    End Sub

    ''' <summary>
    ''' If A046 contains a child control, a press on that child raises the child's MouseDown, not
    ''' A046's. This handler then does not run, and ascSel is not set to 46.
    ''' </summary>
    Private Sub A046_MouseDown(sender As Object, e As MouseEventArgs) Handles A046.MouseDown
        ascSel = 46
        thisAsc(46)
    End Sub

    Private Sub A047_MouseDown(sender As Object, e As MouseEventArgs) Handles A047.MouseDown
        ascSel = 47
        thisAsc(47)
    End Sub

    Private Sub A048_MouseDown(sender As Object, e As MouseEventArgs) Handles A048.MouseDown
        ascSel = 48
        thisAsc(48)
    End Sub

    Private Sub A049_MouseDown(sender As Object, e As MouseEventArgs) Handles A049.MouseDown
        ascSel = 49
        thisAsc(49)
    End Sub

    ''' <summary>
    ''' Pressing a second button while the first is still held raises MouseDown again. For example,
    ''' left then right on A050 runs this handler twice in a row, storing 50 both times.
    ''' </summary>
    Private Sub A050_MouseDown(sender As Object, e As MouseEventArgs) Handles A050.MouseDown
        ascSel = 50
        thisAsc(50)
    End Sub

    Private Sub A051_MouseDown(sender As Object, e As MouseEventArgs) Handles A051.MouseDown
        ascSel = 51
        thisAsc(51)
    End Sub

    Private Sub A052_MouseDown(sender As Object, e As MouseEventArgs) Handles A052.MouseDown
        ascSel = 52
        thisAsc(52)
    End Sub

    Private Sub A053_MouseDown(sender As Object, e As MouseEventArgs) Handles A053.MouseDown
        ascSel = 53
        thisAsc(53)
    End Sub

    Private Sub A054_MouseDown(sender As Object, e As MouseEventArgs) Handles A054.MouseDown
        ascSel = 54
        thisAsc(54)
    End Sub

    ''' <summary>
    ''' While a modal dialog opened with ShowDialog from this form is showing, the form gets no
    ''' mouse input. Pressing A055 then does nothing until the dialog closes.
    ''' </summary>
    Private Sub A055_MouseDown(sender As Object, e As MouseEventArgs) Handles A055.MouseDown
        ascSel = 55
        thisAsc(55)
    End Sub

    Private Sub A056_MouseDown(sender As Object, e As MouseEventArgs) Handles A056.MouseDown
        ascSel = 56
        thisAsc(56)
    End Sub

    Private Sub A057_MouseDown(sender As Object, e As MouseEventArgs) Handles A057.MouseDown
        ascSel = 57
        thisAsc(57)
    End Sub

    Private Sub A058_MouseDown(sender As Object, e As MouseEventArgs) Handles A058.MouseDown
        ascSel = 58
        thisAsc(58)
    End Sub

    Private Sub A059_MouseDown(sender As Object, e As MouseEventArgs) Handles A059.MouseDown
        ascSel = 59
        thisAsc(59)
    End Sub

    ''' <summary>
    ''' The literal 60 has no type suffix, so VB treats it as an Integer constant. Any conversion to
    ''' the type of ascSel or of thisAsc's parameter takes place at these two lines.
    ''' </summary>
    Private Sub A060_MouseDown(sender As Object, e As MouseEventArgs) Handles A060.MouseDown
        ascSel = 60
        thisAsc(60)
    End Sub

    Private Sub A061_MouseDown(sender As Object, e As MouseEventArgs) Handles A061.MouseDown
        ascSel = 61
        thisAsc(61)
    End Sub

    Private Sub A062_MouseDown(sender As Object, e As MouseEventArgs) Handles A062.MouseDown
        ascSel = 62
        thisAsc(62)
    End Sub

    Private Sub A063_MouseDown(sender As Object, e As MouseEventArgs) Handles A063.MouseDown
        ascSel = 63
        thisAsc(63)
    End Sub

    Private Sub A064_MouseDown(sender As Object, e As MouseEventArgs) Handles A064.MouseDown
        ascSel = 64
        thisAsc(64)
    End Sub

    ''' <summary>
    ''' The handler does not look at what the cell shows. A press on A065 stores 65 whether its text
    ''' or image is empty or not.
    ''' </summary>
    Private Sub A065_MouseDown(sender As Object, e As MouseEventArgs) Handles A065.MouseDown
        ascSel = 65
        thisAsc(65)
    End Sub

    Private Sub A066_MouseDown(sender As Object, e As MouseEventArgs) Handles A066.MouseDown
        ascSel = 66
        thisAsc(66)
    End Sub

    Private Sub A067_MouseDown(sender As Object, e As MouseEventArgs) Handles A067.MouseDown
        ascSel = 67
        thisAsc(67)
    End Sub

    Private Sub A068_MouseDown(sender As Object, e As MouseEventArgs) Handles A068.MouseDown
        ascSel = 68
        thisAsc(68)
    End Sub

    Private Sub A069_MouseDown(sender As Object, e As MouseEventArgs) Handles A069.MouseDown
        ascSel = 69
        thisAsc(69)
    End Sub

    Private Sub A070_MouseDown(sender As Object, e As MouseEventArgs) Handles A070.MouseDown
        ascSel = 70
        thisAsc(70)
    End Sub

    Private Sub A071_MouseDown(sender As Object, e As MouseEventArgs) Handles A071.MouseDown
        ascSel = 71
        thisAsc(71)
    End Sub

    Private Sub A072_MouseDown(sender As Object, e As MouseEventArgs) Handles A072.MouseDown
        ascSel = 72
        thisAsc(72)
    End Sub

    Private Sub A073_MouseDown(sender As Object, e As MouseEventArgs) Handles A073.MouseDown
        ascSel = 73
        thisAsc(73)
    End Sub

    Private Sub A074_MouseDown(sender As Object, e As MouseEventArgs) Handles A074.MouseDown
        ascSel = 74
        thisAsc(74)
    End Sub

    ''' <summary>
    ''' Only MouseDown is bound here. Click, MouseUp and DoubleClick raised by the same press are
    ''' separate events and do not reach this method.
    ''' </summary>
    Private Sub A075_MouseDown(sender As Object, e As MouseEventArgs) Handles A075.MouseDown
        ascSel = 75
        thisAsc(75)
    End Sub

    Private Sub A076_MouseDown(sender As Object, e As MouseEventArgs) Handles A076.MouseDown
        ascSel = 76
        thisAsc(76)
    End Sub

    Private Sub A077_MouseDown(sender As Object, e As MouseEventArgs) Handles A077.MouseDown
        ascSel = 77
        thisAsc(77)
    End Sub

    Private Sub A078_MouseDown(sender As Object, e As MouseEventArgs) Handles A078.MouseDown
        ascSel = 78
        thisAsc(78)
    End Sub

    Private Sub A079_MouseDown(sender As Object, e As MouseEventArgs) Handles A079.MouseDown
        ascSel = 79
        thisAsc(79)
    End Sub

    Private Sub A080_MouseDown(sender As Object, e As MouseEventArgs) Handles A080.MouseDown
        ascSel = 80
        thisAsc(80)
    End Sub

    Private Sub A081_MouseDown(sender As Object, e As MouseEventArgs) Handles A081.MouseDown
        ascSel = 81
        thisAsc(81)
    End Sub

    Private Sub A082_MouseDown(sender As Object, e As MouseEventArgs) Handles A082.MouseDown
        ascSel = 82
        thisAsc(82)
    End Sub

    Private Sub A083_MouseDown(sender As Object, e As MouseEventArgs) Handles A083.MouseDown
        ascSel = 83
        thisAsc(83)
    End Sub

    Private Sub A084_MouseDown(sender As Object, e As MouseEventArgs) Handles A084.MouseDown
        ascSel = 84
        thisAsc(84)
    End Sub

    ''' <summary>
    ''' No number between 1 and 209 is skipped, because every value in that range has its own
    ''' handler. Any value these handlers put in ascSel therefore names an existing cell.
    ''' </summary>
    Private Sub A085_MouseDown(sender As Object, e As MouseEventArgs) Handles A085.MouseDown
        ascSel = 85
        thisAsc(85)
    End Sub

    Private Sub A086_MouseDown(sender As Object, e As MouseEventArgs) Handles A086.MouseDown
        ascSel = 86
        thisAsc(86)
    End Sub

    Private Sub A087_MouseDown(sender As Object, e As MouseEventArgs) Handles A087.MouseDown
        ascSel = 87
        thisAsc(87)
    End Sub

    Private Sub A088_MouseDown(sender As Object, e As MouseEventArgs) Handles A088.MouseDown
        ascSel = 88
        thisAsc(88)
    End Sub

    Private Sub A089_MouseDown(sender As Object, e As MouseEventArgs) Handles A089.MouseDown
        ascSel = 89
        thisAsc(89)
    End Sub

    ''' <summary>
    ''' The handler finishes only after thisAsc(90) returns. Long work inside thisAsc holds up the
    ''' UI thread, and presses made meanwhile are handled afterwards, in the order they were made.
    ''' </summary>
    Private Sub A090_MouseDown(sender As Object, e As MouseEventArgs) Handles A090.MouseDown
        ascSel = 90
        thisAsc(90)
    End Sub

    Private Sub A091_MouseDown(sender As Object, e As MouseEventArgs) Handles A091.MouseDown
        ascSel = 91
        thisAsc(91)
    End Sub

    Private Sub A092_MouseDown(sender As Object, e As MouseEventArgs) Handles A092.MouseDown
        ascSel = 92
        thisAsc(92)
    End Sub

    Private Sub A093_MouseDown(sender As Object, e As MouseEventArgs) Handles A093.MouseDown
        ascSel = 93
        thisAsc(93)
    End Sub

    Private Sub A094_MouseDown(sender As Object, e As MouseEventArgs) Handles A094.MouseDown
        ascSel = 94
        thisAsc(94)
    End Sub

    Private Sub A095_MouseDown(sender As Object, e As MouseEventArgs) Handles A095.MouseDown
        ascSel = 95
        thisAsc(95)
    End Sub

    Private Sub A096_MouseDown(sender As Object, e As MouseEventArgs) Handles A096.MouseDown
        ascSel = 96
        thisAsc(96)
    End Sub

    Private Sub A097_MouseDown(sender As Object, e As MouseEventArgs) Handles A097.MouseDown
        ascSel = 97
        thisAsc(97)
    End Sub

    Private Sub A098_MouseDown(sender As Object, e As MouseEventArgs) Handles A098.MouseDown
        ascSel = 98
        thisAsc(98)
    End Sub

    ''' <summary>
    ''' A099 is the last two-digit mapping: its name carries one leading zero and its literal is 99.
    ''' </summary>
    Private Sub A099_MouseDown(sender As Object, e As MouseEventArgs) Handles A099.MouseDown
        ascSel = 99
        thisAsc(99)
    End Sub

    ''' <summary>
    ''' From A100 onward the name has no leading zero, and the literal is the three digits as
    ''' written. Here A100 maps to 100.
    ''' </summary>
    Private Sub A100_MouseDown(sender As Object, e As MouseEventArgs) Handles A100.MouseDown
        ' Nothing treats 100 differently from 99, so the run from 1 to 209 has no break where the
        ' names reach three significant digits.
        ascSel = 100
        thisAsc(100)
    End Sub

    Private Sub A101_MouseDown(sender As Object, e As MouseEventArgs) Handles A101.MouseDown
        ascSel = 101
        thisAsc(101)
    End Sub

    Private Sub A102_MouseDown(sender As Object, e As MouseEventArgs) Handles A102.MouseDown
        ascSel = 102
        thisAsc(102)
    End Sub

    Private Sub A103_MouseDown(sender As Object, e As MouseEventArgs) Handles A103.MouseDown
        ascSel = 103
        thisAsc(103)
    End Sub

    Private Sub A104_MouseDown(sender As Object, e As MouseEventArgs) Handles A104.MouseDown
        ascSel = 104
        thisAsc(104)
    End Sub

    Private Sub A105_MouseDown(sender As Object, e As MouseEventArgs) Handles A105.MouseDown
        ascSel = 105
        thisAsc(105)
    End Sub

    ''' <summary>
    ''' Because every name is padded to three digits, sorting the names as text also puts them in
    ''' numeric order: A099 before A100, and A106 before A110.
    ''' </summary>
    Private Sub A106_MouseDown(sender As Object, e As MouseEventArgs) Handles A106.MouseDown
        ascSel = 106
        thisAsc(106)
    End Sub

    Private Sub A107_MouseDown(sender As Object, e As MouseEventArgs) Handles A107.MouseDown
        ascSel = 107
        thisAsc(107)
    End Sub

    Private Sub A108_MouseDown(sender As Object, e As MouseEventArgs) Handles A108.MouseDown
        ascSel = 108
        thisAsc(108)
    End Sub

    Private Sub A109_MouseDown(sender As Object, e As MouseEventArgs) Handles A109.MouseDown
        ascSel = 109
        thisAsc(109)
    End Sub

    Private Sub A110_MouseDown(sender As Object, e As MouseEventArgs) Handles A110.MouseDown
        ' Trace: pressing A109, then A110, then A109 again leaves ascSel at 109. thisAsc is called
        ' three times, with 109, 110 and 109, once per press.
        ascSel = 110
        thisAsc(110)
    End Sub

    Private Sub A111_MouseDown(sender As Object, e As MouseEventArgs) Handles A111.MouseDown
        ascSel = 111
        thisAsc(111)
    End Sub

    Private Sub A112_MouseDown(sender As Object, e As MouseEventArgs) Handles A112.MouseDown
        ascSel = 112
        thisAsc(112)
    End Sub

    Private Sub A113_MouseDown(sender As Object, e As MouseEventArgs) Handles A113.MouseDown
        ascSel = 113
        thisAsc(113)
    End Sub

    Private Sub A114_MouseDown(sender As Object, e As MouseEventArgs) Handles A114.MouseDown
        ascSel = 114
        thisAsc(114)
    End Sub

    Private Sub A115_MouseDown(sender As Object, e As MouseEventArgs) Handles A115.MouseDown
        ascSel = 115
        thisAsc(115)
    End Sub

    Private Sub A116_MouseDown(sender As Object, e As MouseEventArgs) Handles A116.MouseDown
        ascSel = 116
        thisAsc(116)
    End Sub

    Private Sub A117_MouseDown(sender As Object, e As MouseEventArgs) Handles A117.MouseDown
        ascSel = 117
        thisAsc(117)
    End Sub

    Private Sub A118_MouseDown(sender As Object, e As MouseEventArgs) Handles A118.MouseDown
        ascSel = 118
        thisAsc(118)
    End Sub

    Private Sub A119_MouseDown(sender As Object, e As MouseEventArgs) Handles A119.MouseDown
        ascSel = 119
        thisAsc(119)
    End Sub

    Private Sub A120_MouseDown(sender As Object, e As MouseEventArgs) Handles A120.MouseDown
        ascSel = 120
        thisAsc(120)
    End Sub

    ''' <summary>
    ''' sender arrives typed as Object and is never cast or compared. A press on A121 is recognised
    ''' only by this Handles clause, not by inspecting which control raised the event.
    ''' </summary>
    Private Sub A121_MouseDown(sender As Object, e As MouseEventArgs) Handles A121.MouseDown
        ascSel = 121
        thisAsc(121)
    End Sub

    Private Sub A122_MouseDown(sender As Object, e As MouseEventArgs) Handles A122.MouseDown
        ascSel = 122
        thisAsc(122)
    End Sub

    Private Sub A123_MouseDown(sender As Object, e As MouseEventArgs) Handles A123.MouseDown
        ascSel = 123
        thisAsc(123)
    End Sub

    Private Sub A124_MouseDown(sender As Object, e As MouseEventArgs) Handles A124.MouseDown
        ascSel = 124
        thisAsc(124)
    End Sub

    Private Sub A125_MouseDown(sender As Object, e As MouseEventArgs) Handles A125.MouseDown
        ascSel = 125
        thisAsc(125)
    End Sub

    Private Sub A126_MouseDown(sender As Object, e As MouseEventArgs) Handles A126.MouseDown
        ascSel = 126
        thisAsc(126)
    End Sub

    Private Sub A127_MouseDown(sender As Object, e As MouseEventArgs) Handles A127.MouseDown
        ascSel = 127
        thisAsc(127)
    End Sub

    Private Sub A128_MouseDown(sender As Object, e As MouseEventArgs) Handles A128.MouseDown
        ascSel = 128
        thisAsc(128)
    End Sub

    Private Sub A129_MouseDown(sender As Object, e As MouseEventArgs) Handles A129.MouseDown
        ascSel = 129
        thisAsc(129)
    End Sub

    Private Sub A130_MouseDown(sender As Object, e As MouseEventArgs) Handles A130.MouseDown
        ascSel = 130
        thisAsc(130)
    End Sub

    Private Sub A131_MouseDown(sender As Object, e As MouseEventArgs) Handles A131.MouseDown
        ascSel = 131
        thisAsc(131)
    End Sub

    Private Sub A132_MouseDown(sender As Object, e As MouseEventArgs) Handles A132.MouseDown
        ascSel = 132
        thisAsc(132)
    End Sub

    Private Sub A133_MouseDown(sender As Object, e As MouseEventArgs) Handles A133.MouseDown
        ascSel = 133
        thisAsc(133)
    End Sub

    Private Sub A134_MouseDown(sender As Object, e As MouseEventArgs) Handles A134.MouseDown
        ascSel = 134
        thisAsc(134)
    End Sub

    Private Sub A135_MouseDown(sender As Object, e As MouseEventArgs) Handles A135.MouseDown
        ascSel = 135
        thisAsc(135)
    End Sub

    Private Sub A136_MouseDown(sender As Object, e As MouseEventArgs) Handles A136.MouseDown
        ascSel = 136
        thisAsc(136)
    End Sub

    Private Sub A137_MouseDown(sender As Object, e As MouseEventArgs) Handles A137.MouseDown
        ascSel = 137
        thisAsc(137)
    End Sub

    Private Sub A138_MouseDown(sender As Object, e As MouseEventArgs) Handles A138.MouseDown
        ascSel = 138
        thisAsc(138)
    End Sub

    Private Sub A139_MouseDown(sender As Object, e As MouseEventArgs) Handles A139.MouseDown
        ascSel = 139
        thisAsc(139)
    End Sub

    Private Sub A140_MouseDown(sender As Object, e As MouseEventArgs) Handles A140.MouseDown
        ascSel = 140
        thisAsc(140)
    End Sub

    Private Sub A141_MouseDown(sender As Object, e As MouseEventArgs) Handles A141.MouseDown
        ' When cells are pressed in quick succession, the handlers run in that order and the last
        ' number wins. Pressing A141 and then A025 leaves ascSel at 25.
        ascSel = 141
        thisAsc(141)
    End Sub

    Private Sub A142_MouseDown(sender As Object, e As MouseEventArgs) Handles A142.MouseDown
        ascSel = 142
        thisAsc(142)
    End Sub

    Private Sub A143_MouseDown(sender As Object, e As MouseEventArgs) Handles A143.MouseDown
        ascSel = 143
        thisAsc(143)
    End Sub

    Private Sub A144_MouseDown(sender As Object, e As MouseEventArgs) Handles A144.MouseDown
        ascSel = 144
        thisAsc(144)
    End Sub

    Private Sub A145_MouseDown(sender As Object, e As MouseEventArgs) Handles A145.MouseDown
        ascSel = 145
        thisAsc(145)
    End Sub

    Private Sub A146_MouseDown(sender As Object, e As MouseEventArgs) Handles A146.MouseDown
        ascSel = 146
        thisAsc(146)
    End Sub

    Private Sub A147_MouseDown(sender As Object, e As MouseEventArgs) Handles A147.MouseDown
        ascSel = 147
        thisAsc(147)
    End Sub

    Private Sub A148_MouseDown(sender As Object, e As MouseEventArgs) Handles A148.MouseDown
        ascSel = 148
        thisAsc(148)
    End Sub

    Private Sub A149_MouseDown(sender As Object, e As MouseEventArgs) Handles A149.MouseDown
        ascSel = 149
        thisAsc(149)
    End Sub

    Private Sub A150_MouseDown(sender As Object, e As MouseEventArgs) Handles A150.MouseDown
        ascSel = 150
        thisAsc(150)
    End Sub

    Private Sub A151_MouseDown(sender As Object, e As MouseEventArgs) Handles A151.MouseDown
        ascSel = 151
        thisAsc(151)
    End Sub

    Private Sub A152_MouseDown(sender As Object, e As MouseEventArgs) Handles A152.MouseDown
        ascSel = 152
        thisAsc(152)
    End Sub

    Private Sub A153_MouseDown(sender As Object, e As MouseEventArgs) Handles A153.MouseDown
        ascSel = 153
        thisAsc(153)
    End Sub

    Private Sub A154_MouseDown(sender As Object, e As MouseEventArgs) Handles A154.MouseDown
        ascSel = 154
        thisAsc(154)
    End Sub

    Private Sub A155_MouseDown(sender As Object, e As MouseEventArgs) Handles A155.MouseDown
        ascSel = 155
        thisAsc(155)
    End Sub

    Private Sub A156_MouseDown(sender As Object, e As MouseEventArgs) Handles A156.MouseDown
        ascSel = 156
        thisAsc(156)
    End Sub

    Private Sub A157_MouseDown(sender As Object, e As MouseEventArgs) Handles A157.MouseDown
        ascSel = 157
        thisAsc(157)
    End Sub

    Private Sub A158_MouseDown(sender As Object, e As MouseEventArgs) Handles A158.MouseDown
        ascSel = 158
        thisAsc(158)
    End Sub

    Private Sub A159_MouseDown(sender As Object, e As MouseEventArgs) Handles A159.MouseDown
        ascSel = 159
        thisAsc(159)
    End Sub

    Private Sub A160_MouseDown(sender As Object, e As MouseEventArgs) Handles A160.MouseDown
        ascSel = 160
        thisAsc(160)
    End Sub

    ''' <summary>
    ''' The handler changes no property of A161 itself, such as color or focus. Its only effects are
    ''' the write to ascSel and whatever thisAsc(161) does.
    ''' </summary>
    Private Sub A161_MouseDown(sender As Object, e As MouseEventArgs) Handles A161.MouseDown
        ascSel = 161
        thisAsc(161)
    End Sub

    Private Sub A162_MouseDown(sender As Object, e As MouseEventArgs) Handles A162.MouseDown
        ascSel = 162
        thisAsc(162)
    End Sub

    Private Sub A163_MouseDown(sender As Object, e As MouseEventArgs) Handles A163.MouseDown
        ascSel = 163
        thisAsc(163)
    End Sub

    Private Sub A164_MouseDown(sender As Object, e As MouseEventArgs) Handles A164.MouseDown
        ascSel = 164
        thisAsc(164)
    End Sub

    Private Sub A165_MouseDown(sender As Object, e As MouseEventArgs) Handles A165.MouseDown
        ascSel = 165
        thisAsc(165)
    End Sub

    Private Sub A166_MouseDown(sender As Object, e As MouseEventArgs) Handles A166.MouseDown
        ascSel = 166
        thisAsc(166)
    End Sub

    Private Sub A167_MouseDown(sender As Object, e As MouseEventArgs) Handles A167.MouseDown
        ascSel = 167
        thisAsc(167)
    End Sub

    Private Sub A168_MouseDown(sender As Object, e As MouseEventArgs) Handles A168.MouseDown
        ascSel = 168
        thisAsc(168)
    End Sub

    Private Sub A169_MouseDown(sender As Object, e As MouseEventArgs) Handles A169.MouseDown
        ascSel = 169
        thisAsc(169)
    End Sub

    Private Sub A170_MouseDown(sender As Object, e As MouseEventArgs) Handles A170.MouseDown
        ascSel = 170
        thisAsc(170)
    End Sub

    Private Sub A171_MouseDown(sender As Object, e As MouseEventArgs) Handles A171.MouseDown
        ascSel = 171
        thisAsc(171)
    End Sub

    Private Sub A172_MouseDown(sender As Object, e As MouseEventArgs) Handles A172.MouseDown
        ascSel = 172
        thisAsc(172)
    End Sub

    Private Sub A173_MouseDown(sender As Object, e As MouseEventArgs) Handles A173.MouseDown
        ascSel = 173
        thisAsc(173)
    End Sub

    Private Sub A174_MouseDown(sender As Object, e As MouseEventArgs) Handles A174.MouseDown
        ascSel = 174
        thisAsc(174)
    End Sub

    Private Sub A175_MouseDown(sender As Object, e As MouseEventArgs) Handles A175.MouseDown
        ascSel = 175
        thisAsc(175)
    End Sub

    Private Sub A176_MouseDown(sender As Object, e As MouseEventArgs) Handles A176.MouseDown
        ascSel = 176
        thisAsc(176)
    End Sub

    Private Sub A177_MouseDown(sender As Object, e As MouseEventArgs) Handles A177.MouseDown
        ascSel = 177
        thisAsc(177)
    End Sub

    Private Sub A178_MouseDown(sender As Object, e As MouseEventArgs) Handles A178.MouseDown
        ascSel = 178
        thisAsc(178)
    End Sub

    Private Sub A179_MouseDown(sender As Object, e As MouseEventArgs) Handles A179.MouseDown
        ascSel = 179
        thisAsc(179)
    End Sub

    Private Sub A180_MouseDown(sender As Object, e As MouseEventArgs) Handles A180.MouseDown
        ascSel = 180
        thisAsc(180)
    End Sub

    ''' <summary>
    ''' Deleting a single handler does not renumber the others: A181 would still map to 181. Presses
    ''' on the cell whose handler was removed would leave ascSel at the previously selected value.
    ''' </summary>
    Private Sub A181_MouseDown(sender As Object, e As MouseEventArgs) Handles A181.MouseDown
        ascSel = 181
        thisAsc(181)
    End Sub

    Private Sub A182_MouseDown(sender As Object, e As MouseEventArgs) Handles A182.MouseDown
        ascSel = 182
        thisAsc(182)
    End Sub

    Private Sub A183_MouseDown(sender As Object, e As MouseEventArgs) Handles A183.MouseDown
        ascSel = 183
        thisAsc(183)
    End Sub

    Private Sub A184_MouseDown(sender As Object, e As MouseEventArgs) Handles A184.MouseDown
        ascSel = 184
        thisAsc(184)
    End Sub

    Private Sub A185_MouseDown(sender As Object, e As MouseEventArgs) Handles A185.MouseDown
        ascSel = 185
        thisAsc(185)
    End Sub

    Private Sub A186_MouseDown(sender As Object, e As MouseEventArgs) Handles A186.MouseDown
        ascSel = 186
        thisAsc(186)
    End Sub

    Private Sub A187_MouseDown(sender As Object, e As MouseEventArgs) Handles A187.MouseDown
        ascSel = 187
        thisAsc(187)
    End Sub

    Private Sub A188_MouseDown(sender As Object, e As MouseEventArgs) Handles A188.MouseDown
        ascSel = 188
        thisAsc(188)
    End Sub

    Private Sub A189_MouseDown(sender As Object, e As MouseEventArgs) Handles A189.MouseDown
        ascSel = 189
        thisAsc(189)
    End Sub

    Private Sub A190_MouseDown(sender As Object, e As MouseEventArgs) Handles A190.MouseDown
        ascSel = 190
        thisAsc(190)
    End Sub

    ''' <summary>
    ''' Each cell's number appears twice in its handler, once in the assignment and once in the
    ''' call. Inserting a new cell in the middle of the sequence, say between 190 and 191, means
    ''' changing both literals and the Handles name in every later handler.
    ''' </summary>
    Private Sub A191_MouseDown(sender As Object, e As MouseEventArgs) Handles A191.MouseDown
        ascSel = 191
        thisAsc(191)
    End Sub

    Private Sub A192_MouseDown(sender As Object, e As MouseEventArgs) Handles A192.MouseDown
        ascSel = 192
        thisAsc(192)
    End Sub

    Private Sub A193_MouseDown(sender As Object, e As MouseEventArgs) Handles A193.MouseDown
        ascSel = 193
        thisAsc(193)
    End Sub

    Private Sub A194_MouseDown(sender As Object, e As MouseEventArgs) Handles A194.MouseDown
        ascSel = 194
        thisAsc(194)
    End Sub

    Private Sub A195_MouseDown(sender As Object, e As MouseEventArgs) Handles A195.MouseDown
        ascSel = 195
        thisAsc(195)
    End Sub

    Private Sub A196_MouseDown(sender As Object, e As MouseEventArgs) Handles A196.MouseDown
        ascSel = 196
        thisAsc(196)
    End Sub

    Private Sub A197_MouseDown(sender As Object, e As MouseEventArgs) Handles A197.MouseDown
        ascSel = 197
        thisAsc(197)
    End Sub

    Private Sub A198_MouseDown(sender As Object, e As MouseEventArgs) Handles A198.MouseDown
        ascSel = 198
        thisAsc(198)
    End Sub

    Private Sub A199_MouseDown(sender As Object, e As MouseEventArgs) Handles A199.MouseDown
        ascSel = 199
        thisAsc(199)
    End Sub

    ''' <summary>
    ''' A200 through A209 are the last ten cells, and their literals run from 200 to 209 in step
    ''' with the names.
    ''' </summary>
    Private Sub A200_MouseDown(sender As Object, e As MouseEventArgs) Handles A200.MouseDown
        ascSel = 200
        thisAsc(200)
    End Sub

    Private Sub A201_MouseDown(sender As Object, e As MouseEventArgs) Handles A201.MouseDown
        ascSel = 201
        thisAsc(201)
    End Sub

    Private Sub A202_MouseDown(sender As Object, e As MouseEventArgs) Handles A202.MouseDown
        ascSel = 202
        thisAsc(202)
    End Sub

    Private Sub A203_MouseDown(sender As Object, e As MouseEventArgs) Handles A203.MouseDown
        ascSel = 203
        thisAsc(203)
    End Sub

    ''' <summary>
    ''' The argument is a constant, so a change that thisAsc makes to ascSel during the call does
    ''' not alter the 204 it has already received.
    ''' </summary>
    Private Sub A204_MouseDown(sender As Object, e As MouseEventArgs) Handles A204.MouseDown
        ascSel = 204
        thisAsc(204)
    End Sub

    Private Sub A205_MouseDown(sender As Object, e As MouseEventArgs) Handles A205.MouseDown
        ascSel = 205
        thisAsc(205)
    End Sub

    Private Sub A206_MouseDown(sender As Object, e As MouseEventArgs) Handles A206.MouseDown
        ascSel = 206
        thisAsc(206)
    End Sub

    Private Sub A207_MouseDown(sender As Object, e As MouseEventArgs) Handles A207.MouseDown
        ascSel = 207
        thisAsc(207)
    End Sub

    Private Sub A208_MouseDown(sender As Object, e As MouseEventArgs) Handles A208.MouseDown
        ' Pressing A208 and then A209 moves ascSel from 208 to 209, the last step of the range.
        ascSel = 208
        thisAsc(208)
    End Sub

    ''' <summary>
    ''' A209 is the highest cell, so 209 is the largest value ascSel can hold. A new cell needs its
    ''' own handler with the next number in both places. No handler derives the number from sender,
    ''' so adding a control alone does not make it selectable.
    ''' </summary>
    Private Sub A209_MouseDown(sender As Object, e As MouseEventArgs) Handles A209.MouseDown
        ' As in every handler, the selection is stored first and the display call follows.
        ascSel = 209
        ' When thisAsc(209) returns, the handler ends, and ascSel keeps 209 until any cell is
        ' pressed again.
        thisAsc(209)
    End Sub

End Class
