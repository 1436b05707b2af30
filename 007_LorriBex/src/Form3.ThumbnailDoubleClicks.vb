Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each double-click handler passes the number in its control's name, so P4 passes 4. The index
    ''' is typed by hand rather than read from sender. A copied handler whose Handles clause and
    ''' argument disagree sends the event to the wrong thumbnail with no error.
    ''' </summary>
    Private Sub P4_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P4.DoubleClick
        ' On Error Resume Next means any exception raised inside DoubleClick just ends this
        ' handler quietly. A picture that fails to open produces no message and nothing reaches
        ' the caller of the event.
        On Error Resume Next
        ' This call goes to the form's own DoubleClick routine with an index, not to the P4 event
        ' of the same name. Nothing follows it, so resuming after a failure simply ends the event.
        ' Code added below this line would still run when the call fails.
        Call DoubleClick(4)
    End Sub
    ''' <summary>
    ''' P5 onward repeat the P4 pattern with the index raised by one. When a thumbnail control is
    ''' added or renamed, change the Handles target and the argument together. Handles requires the
    ''' control to be a WithEvents field of this class, so a rename that misses this clause stops
    ''' the build.
    ''' </summary>
    Private Sub P5_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P5.DoubleClick
        ' The resume handler set here covers only this Sub, and Visual Basic does not let a method
        ' that uses On Error also contain a Try block. Catching or reporting a failure from
        ' DoubleClick(5) with Try...Catch therefore means removing this line first, not wrapping a
        ' block around the call.
        On Error Resume Next
        ' If DoubleClick fails partway through, whatever it changed before the exception stays
        ' changed, because nothing here undoes it. A double-click on P5 that breaks off halfway
        ' and one that completes both leave this handler through End Sub in the same way.
        Call DoubleClick(5)
    End Sub
    ''' <summary>
    ''' Handles P6.DoubleClick attaches this method whenever the WithEvents field P6 is assigned,
    ''' and detaches it from the control the field held before. If code later points P6 at a
    ''' different control, the index 6 follows the field to that control rather than staying with
    ''' the original one.
    ''' </summary>
    Private Sub P6_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P6.DoubleClick
        On Error Resume Next
        Call DoubleClick(6)
    End Sub
    ''' <summary>
    ''' Handles may list several events, but doing that here would merge controls under one number.
    ''' Handles P7.DoubleClick, P8.DoubleClick, for example, would make a double-click on P8 call
    ''' DoubleClick(7), because the body passes 7 whatever raised the event.
    ''' </summary>
    Private Sub P7_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P7.DoubleClick
        On Error Resume Next
        Call DoubleClick(7)
    End Sub
    ''' <summary>
    ''' If a second method in this class also handled P8.DoubleClick, both would run on one
    ''' double-click and DoubleClick(8) would be reached twice. Each index therefore needs exactly
    ''' one double-click handler, and in this file no number between 4 and 199 appears in two of
    ''' them.
    ''' </summary>
    Private Sub P8_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P8.DoubleClick
        On Error Resume Next
        Call DoubleClick(8)
    End Sub
    ''' <summary>
    ''' P9 closes the single-digit group: P4 through P9 are six handlers passing 4 to 9 in order,
    ''' each one higher than the handler above it, with no number skipped.
    ''' </summary>
    Private Sub P9_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P9.DoubleClick
        On Error Resume Next
        Call DoubleClick(9)
    End Sub
    ''' <summary>
    ''' The two-digit group runs from P10 to P99, which is 90 handlers. With the six single-digit
    ''' ones that makes 96 below 100, and the 100 three-digit handlers from P100 to P199 bring the
    ''' total to 196.
    ''' </summary>
    Private Sub P10_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P10.DoubleClick
        On Error Resume Next
        Call DoubleClick(10)
    End Sub
    ''' <summary>
    ''' System.EventArgs carries no button, position or click count, so this handler cannot tell
    ''' which mouse button made the double-click or where on P11 it landed. The fixed index 11 is
    ''' the only information passed on.
    ''' </summary>
    Private Sub P11_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P11.DoubleClick
        On Error Resume Next
        Call DoubleClick(11)
    End Sub
    ''' <summary>
    ''' An exception thrown anywhere beneath DoubleClick, in routines it calls that do not handle it
    ''' themselves, unwinds back to this Sub and is absorbed here. One On Error line therefore
    ''' covers the whole call chain that a double-click on P12 starts.
    ''' </summary>
    Private Sub P12_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P12.DoubleClick
        On Error Resume Next
        Call DoubleClick(12)
    End Sub
    ''' <summary>
    ''' P4 through P16 also have MouseUp handlers below. For P13, a left double-click on a control
    ''' that raises both kinds of event gives the sequence Auswaehlen(13) on the first release, then
    ''' DoubleClick(13), then Auswaehlen(13) again on the second release.
    ''' </summary>
    Private Sub P13_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P13.DoubleClick
        On Error Resume Next
        Call DoubleClick(13)
    End Sub
    ''' <summary>
    ''' Each handler is Private. Handles can still bind a Private method, but other classes cannot
    ''' call it, so code outside the form has no route to DoubleClick(14) through this Sub.
    ''' </summary>
    Private Sub P14_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P14.DoubleClick
        On Error Resume Next
        Call DoubleClick(14)
    End Sub
    ''' <summary>
    ''' Call is optional before a Sub invocation in Visual Basic, so DoubleClick(15) on its own
    ''' would behave the same. The keyword changes neither how the argument is passed nor how an
    ''' exception reaches the On Error handler set on the line above.
    ''' </summary>
    Private Sub P15_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P15.DoubleClick
        On Error Resume Next
        Call DoubleClick(15)
    End Sub
    ''' <summary>
    ''' A left double-click on P16 can lead to three calls from this file: two selections and one
    ''' DoubleClick. The same gesture on P17 leads to one, since P17 has only this kind of handler
    ''' here.
    ''' </summary>
    Private Sub P16_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P16.DoubleClick
        On Error Resume Next
        Call DoubleClick(16)
    End Sub
    ''' <summary>
    ''' The parameter list matches the EventHandler delegate of the DoubleClick event, an Object and
    ''' a System.EventArgs. Visual Basic also lets a Handles method omit the parameters entirely, so
    ''' their presence here has no effect on which control reaches which index.
    ''' </summary>
    Private Sub P17_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P17.DoubleClick
        On Error Resume Next
        Call DoubleClick(17)
    End Sub
    Private Sub P18_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P18.DoubleClick
        On Error Resume Next
        Call DoubleClick(18)
    End Sub
    Private Sub P19_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P19.DoubleClick
        On Error Resume Next
        Call DoubleClick(19)
    End Sub
    ''' <summary>
    ''' The order of these Subs in the file has no effect on routing. Binding comes from each
    ''' Handles clause alone, so the handlers can be moved or sorted without changing which control
    ''' reaches which index.
    ''' </summary>
    Private Sub P20_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P20.DoubleClick
        On Error Resume Next
        Call DoubleClick(20)
    End Sub
    Private Sub P21_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P21.DoubleClick
        On Error Resume Next
        Call DoubleClick(21)
    End Sub
    Private Sub P22_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P22.DoubleClick
        On Error Resume Next
        Call DoubleClick(22)
    End Sub
    Private Sub P23_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P23.DoubleClick
        On Error Resume Next
        Call DoubleClick(23)
    End Sub
    ''' <summary>
    ''' The literal 24 occurs only in this handler's call, so a text search for DoubleClick(24)
    ''' finds the one place that routes P24. In the MouseUp block, by contrast, each index from 4 to
    ''' 16 occurs twice, once for Auswaehlen and once for OpenMenu.
    ''' </summary>
    Private Sub P24_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P24.DoubleClick
        On Error Resume Next
        Call DoubleClick(24)
    End Sub
    Private Sub P25_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P25.DoubleClick
        On Error Resume Next
        Call DoubleClick(25)
    End Sub
    Private Sub P26_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P26.DoubleClick
        On Error Resume Next
        Call DoubleClick(26)
    End Sub
    Private Sub P27_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P27.DoubleClick
        On Error Resume Next
        Call DoubleClick(27)
    End Sub
    Private Sub P28_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P28.DoubleClick
        On Error Resume Next
        Call DoubleClick(28)
    End Sub
    Private Sub P29_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P29.DoubleClick
        On Error Resume Next
        Call DoubleClick(29)
    End Sub
    ''' <summary>
    ''' Each of these Subs does nothing beyond one call, so the time a double-click on P30 holds the
    ''' form is the time DoubleClick(30) takes. The handler adds no work or delay of its own before
    ''' or after it.
    ''' </summary>
    Private Sub P30_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P30.DoubleClick
        On Error Resume Next
        Call DoubleClick(30)
    End Sub
    Private Sub P31_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P31.DoubleClick
        On Error Resume Next
        Call DoubleClick(31)
    End Sub
    Private Sub P32_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P32.DoubleClick
        On Error Resume Next
        Call DoubleClick(32)
    End Sub
    Private Sub P33_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P33.DoubleClick
        On Error Resume Next
        Call DoubleClick(33)
    End Sub
    Private Sub P34_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P34.DoubleClick
        On Error Resume Next
        Call DoubleClick(34)
    End Sub
    Private Sub P35_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P35.DoubleClick
        On Error Resume Next
        Call DoubleClick(35)
    End Sub
    ''' <summary>
    ''' No On Error GoTo 0 follows, so the resume behaviour stays in force until End Sub. A line
    ''' added after the call would keep it unless another On Error statement were placed before that
    ''' line.
    ''' </summary>
    Private Sub P36_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P36.DoubleClick
        On Error Resume Next
        Call DoubleClick(36)
    End Sub
    Private Sub P37_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P37.DoubleClick
        On Error Resume Next
        Call DoubleClick(37)
    End Sub
    Private Sub P38_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P38.DoubleClick
        On Error Resume Next
        Call DoubleClick(38)
    End Sub
    Private Sub P39_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P39.DoubleClick
        On Error Resume Next
        Call DoubleClick(39)
    End Sub
    Private Sub P40_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P40.DoubleClick
        On Error Resume Next
        Call DoubleClick(40)
    End Sub
    Private Sub P41_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P41.DoubleClick
        On Error Resume Next
        Call DoubleClick(41)
    End Sub
    ''' <summary>
    ''' System.EventArgs has no Handled property, so this handler cannot mark the event as consumed.
    ''' Any other handler attached to P42.DoubleClick, elsewhere in the form, would still run for
    ''' the same double-click.
    ''' </summary>
    Private Sub P42_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P42.DoubleClick
        On Error Resume Next
        Call DoubleClick(42)
    End Sub
    Private Sub P43_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P43.DoubleClick
        On Error Resume Next
        Call DoubleClick(43)
    End Sub
    Private Sub P44_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P44.DoubleClick
        On Error Resume Next
        Call DoubleClick(44)
    End Sub
    Private Sub P45_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P45.DoubleClick
        On Error Resume Next
        Call DoubleClick(45)
    End Sub
    Private Sub P46_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P46.DoubleClick
        On Error Resume Next
        Call DoubleClick(46)
    End Sub
    Private Sub P47_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P47.DoubleClick
        On Error Resume Next
        Call DoubleClick(47)
    End Sub
    Private Sub P48_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P48.DoubleClick
        On Error Resume Next
        ' Once DoubleClick(48) throws, Err.Number is nonzero after this line, and it stays zero
        ' when the call returns normally. No line in this handler reads it, so the two cases
        ' cannot be told apart from here.
        Call DoubleClick(48)
    End Sub
    Private Sub P49_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P49.DoubleClick
        On Error Resume Next
        Call DoubleClick(49)
    End Sub
    Private Sub P50_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P50.DoubleClick
        On Error Resume Next
        Call DoubleClick(50)
    End Sub
    Private Sub P51_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P51.DoubleClick
        On Error Resume Next
        Call DoubleClick(51)
    End Sub
    Private Sub P52_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P52.DoubleClick
        On Error Resume Next
        Call DoubleClick(52)
    End Sub
    Private Sub P53_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P53.DoubleClick
        On Error Resume Next
        Call DoubleClick(53)
    End Sub
    Private Sub P54_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P54.DoubleClick
        On Error Resume Next
        Call DoubleClick(54)
    End Sub
    ''' <summary>
    ''' The only differences between any two double-click Subs are the control in the Handles clause
    ''' and the literal in the call. P55 and P56, for example, differ in exactly those two places
    ''' and nowhere else.
    ''' </summary>
    Private Sub P55_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P55.DoubleClick
        On Error Resume Next
        Call DoubleClick(55)
    End Sub
    Private Sub P56_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P56.DoubleClick
        On Error Resume Next
        Call DoubleClick(56)
    End Sub
    Private Sub P57_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P57.DoubleClick
        On Error Resume Next
        Call DoubleClick(57)
    End Sub
    Private Sub P58_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P58.DoubleClick
        On Error Resume Next
        Call DoubleClick(58)
    End Sub
    Private Sub P59_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P59.DoubleClick
        On Error Resume Next
        Call DoubleClick(59)
    End Sub
    Private Sub P60_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P60.DoubleClick
        On Error Resume Next
        Call DoubleClick(60)
    End Sub
    ''' <summary>
    ''' The index is fixed at build time, so adding controls at run time does not extend this
    ''' routing. A control created in code gets a double-click route only by being assigned to one
    ''' of these WithEvents fields or by being wired with AddHandler.
    ''' </summary>
    Private Sub P61_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P61.DoubleClick
        On Error Resume Next
        Call DoubleClick(61)
    End Sub
    Private Sub P62_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P62.DoubleClick
        On Error Resume Next
        Call DoubleClick(62)
    End Sub
    Private Sub P63_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P63.DoubleClick
        On Error Resume Next
        Call DoubleClick(63)
    End Sub
    Private Sub P64_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P64.DoubleClick
        On Error Resume Next
        Call DoubleClick(64)
    End Sub
    Private Sub P65_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P65.DoubleClick
        On Error Resume Next
        Call DoubleClick(65)
    End Sub
    Private Sub P66_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P66.DoubleClick
        On Error Resume Next
        Call DoubleClick(66)
    End Sub
    Private Sub P67_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P67.DoubleClick
        On Error Resume Next
        Call DoubleClick(67)
    End Sub
    Private Sub P68_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P68.DoubleClick
        On Error Resume Next
        Call DoubleClick(68)
    End Sub
    Private Sub P69_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P69.DoubleClick
        On Error Resume Next
        Call DoubleClick(69)
    End Sub
    Private Sub P70_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P70.DoubleClick
        On Error Resume Next
        Call DoubleClick(70)
    End Sub
    Private Sub P71_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P71.DoubleClick
        On Error Resume Next
        Call DoubleClick(71)
    End Sub
    Private Sub P72_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P72.DoubleClick
        On Error Resume Next
        Call DoubleClick(72)
    End Sub
    Private Sub P73_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P73.DoubleClick
        On Error Resume Next
        Call DoubleClick(73)
    End Sub
    ''' <summary>
    ''' Handles can bind only to a field declared WithEvents, so the form keeps one such field for
    ''' each of P4 through P199, 196 in all. Removing any of them breaks the matching Handles clause
    ''' at build time.
    ''' </summary>
    Private Sub P74_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P74.DoubleClick
        On Error Resume Next
        Call DoubleClick(74)
    End Sub
    Private Sub P75_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P75.DoubleClick
        On Error Resume Next
        Call DoubleClick(75)
    End Sub
    Private Sub P76_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P76.DoubleClick
        On Error Resume Next
        Call DoubleClick(76)
    End Sub
    Private Sub P77_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P77.DoubleClick
        On Error Resume Next
        Call DoubleClick(77)
    End Sub
    Private Sub P78_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P78.DoubleClick
        On Error Resume Next
        Call DoubleClick(78)
    End Sub
    Private Sub P79_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P79.DoubleClick
        On Error Resume Next
        Call DoubleClick(79)
    End Sub
    Private Sub P80_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P80.DoubleClick
        On Error Resume Next
        Call DoubleClick(80)
    End Sub
    Private Sub P81_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P81.DoubleClick
        On Error Resume Next
        Call DoubleClick(81)
    End Sub
    Private Sub P82_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P82.DoubleClick
        On Error Resume Next
        Call DoubleClick(82)
    End Sub
    Private Sub P83_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P83.DoubleClick
        On Error Resume Next
        Call DoubleClick(83)
    End Sub
    Private Sub P84_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P84.DoubleClick
        On Error Resume Next
        Call DoubleClick(84)
    End Sub
    Private Sub P85_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P85.DoubleClick
        On Error Resume Next
        Call DoubleClick(85)
    End Sub
    ''' <summary>
    ''' Whether two clicks on P86 count as a double-click is decided by the system double-click time
    ''' and distance, not by anything in this file. Two clicks spaced further apart raise no
    ''' DoubleClick and never reach DoubleClick(86).
    ''' </summary>
    Private Sub P86_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P86.DoubleClick
        On Error Resume Next
        Call DoubleClick(86)
    End Sub
    Private Sub P87_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P87.DoubleClick
        On Error Resume Next
        Call DoubleClick(87)
    End Sub
    Private Sub P88_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P88.DoubleClick
        On Error Resume Next
        Call DoubleClick(88)
    End Sub
    Private Sub P89_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P89.DoubleClick
        On Error Resume Next
        Call DoubleClick(89)
    End Sub
    Private Sub P90_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P90.DoubleClick
        On Error Resume Next
        Call DoubleClick(90)
    End Sub
    Private Sub P91_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P91.DoubleClick
        On Error Resume Next
        Call DoubleClick(91)
    End Sub
    Private Sub P92_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P92.DoubleClick
        On Error Resume Next
        Call DoubleClick(92)
    End Sub
    Private Sub P93_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P93.DoubleClick
        On Error Resume Next
        Call DoubleClick(93)
    End Sub
    Private Sub P94_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P94.DoubleClick
        On Error Resume Next
        Call DoubleClick(94)
    End Sub
    Private Sub P95_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P95.DoubleClick
        On Error Resume Next
        Call DoubleClick(95)
    End Sub
    Private Sub P96_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P96.DoubleClick
        On Error Resume Next
        Call DoubleClick(96)
    End Sub
    Private Sub P97_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P97.DoubleClick
        On Error Resume Next
        Call DoubleClick(97)
    End Sub
    Private Sub P98_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P98.DoubleClick
        On Error Resume Next
        Call DoubleClick(98)
    End Sub
    ''' <summary>
    ''' P99 is the last two-digit handler. The change to three digits at P100 alters only the name
    ''' and the literal, not the shape of the code path.
    ''' </summary>
    Private Sub P99_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P99.DoubleClick
        On Error Resume Next
        Call DoubleClick(99)
    End Sub
    ''' <summary>
    ''' From P100 the indexes have three digits, but they are still plain integers passed straight
    ''' through. Any limit on the accepted range has to hold inside DoubleClick, since these
    ''' handlers check nothing.
    ''' </summary>
    Private Sub P100_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P100.DoubleClick
        On Error Resume Next
        ' The number is passed unchanged, so P100 sends exactly 100, never 99 or 101; no handler
        ' applies an offset between name and argument.
        Call DoubleClick(100)
    End Sub
    Private Sub P101_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P101.DoubleClick
        On Error Resume Next
        Call DoubleClick(101)
    End Sub
    Private Sub P102_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P102.DoubleClick
        On Error Resume Next
        Call DoubleClick(102)
    End Sub
    Private Sub P103_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P103.DoubleClick
        On Error Resume Next
        Call DoubleClick(103)
    End Sub
    Private Sub P104_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P104.DoubleClick
        On Error Resume Next
        Call DoubleClick(104)
    End Sub
    Private Sub P105_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P105.DoubleClick
        On Error Resume Next
        Call DoubleClick(105)
    End Sub
    Private Sub P106_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P106.DoubleClick
        On Error Resume Next
        Call DoubleClick(106)
    End Sub
    Private Sub P107_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P107.DoubleClick
        On Error Resume Next
        Call DoubleClick(107)
    End Sub
    Private Sub P108_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P108.DoubleClick
        On Error Resume Next
        Call DoubleClick(108)
    End Sub
    Private Sub P109_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P109.DoubleClick
        On Error Resume Next
        Call DoubleClick(109)
    End Sub
    ''' <summary>
    ''' Removing the control P110 from the form makes this Handles clause fail to build, so deleting
    ''' a thumbnail also means deleting this Sub. For P4 through P16 the matching MouseUp handler
    ''' must go as well.
    ''' </summary>
    Private Sub P110_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P110.DoubleClick
        On Error Resume Next
        Call DoubleClick(110)
    End Sub
    Private Sub P111_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P111.DoubleClick
        On Error Resume Next
        Call DoubleClick(111)
    End Sub
    Private Sub P112_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P112.DoubleClick
        On Error Resume Next
        Call DoubleClick(112)
    End Sub
    ''' <summary>
    ''' Layout plays no part in the routing. P113 sends 113 and P114 sends 114 wherever the two
    ''' controls sit on the form, so moving or reordering them on screen leaves every index as it
    ''' was.
    ''' </summary>
    Private Sub P113_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P113.DoubleClick
        On Error Resume Next
        Call DoubleClick(113)
    End Sub
    Private Sub P114_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P114.DoubleClick
        On Error Resume Next
        Call DoubleClick(114)
    End Sub
    Private Sub P115_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P115.DoubleClick
        On Error Resume Next
        Call DoubleClick(115)
    End Sub
    Private Sub P116_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P116.DoubleClick
        On Error Resume Next
        Call DoubleClick(116)
    End Sub
    Private Sub P117_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P117.DoubleClick
        On Error Resume Next
        Call DoubleClick(117)
    End Sub
    Private Sub P118_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P118.DoubleClick
        On Error Resume Next
        Call DoubleClick(118)
    End Sub
    Private Sub P119_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P119.DoubleClick
        On Error Resume Next
        Call DoubleClick(119)
    End Sub
    Private Sub P120_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P120.DoubleClick
        On Error Resume Next
        Call DoubleClick(120)
    End Sub
    Private Sub P121_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P121.DoubleClick
        On Error Resume Next
        Call DoubleClick(121)
    End Sub
    ''' <summary>
    ''' The same shape repeated 196 times means that a change to DoubleClick's parameters has to be
    ''' made in all 196 calls. Adding a required parameter makes the compiler reject each call that
    ''' still passes one Integer; an Optional one leaves them building as they are.
    ''' </summary>
    Private Sub P122_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P122.DoubleClick
        On Error Resume Next
        Call DoubleClick(122)
    End Sub
    Private Sub P123_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P123.DoubleClick
        On Error Resume Next
        Call DoubleClick(123)
    End Sub
    Private Sub P124_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P124.DoubleClick
        On Error Resume Next
        Call DoubleClick(124)
    End Sub
    Private Sub P125_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P125.DoubleClick
        On Error Resume Next
        Call DoubleClick(125)
    End Sub
    Private Sub P126_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P126.DoubleClick
        On Error Resume Next
        Call DoubleClick(126)
    End Sub
    Private Sub P127_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P127.DoubleClick
        On Error Resume Next
        Call DoubleClick(127)
    End Sub
    Private Sub P128_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P128.DoubleClick
        On Error Resume Next
        Call DoubleClick(128)
    End Sub
    Private Sub P129_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P129.DoubleClick
        On Error Resume Next
        Call DoubleClick(129)
    End Sub
    Private Sub P130_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P130.DoubleClick
        On Error Resume Next
        Call DoubleClick(130)
    End Sub
    Private Sub P131_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P131.DoubleClick
        On Error Resume Next
        Call DoubleClick(131)
    End Sub
    Private Sub P132_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P132.DoubleClick
        On Error Resume Next
        Call DoubleClick(132)
    End Sub
    Private Sub P133_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P133.DoubleClick
        On Error Resume Next
        Call DoubleClick(133)
    End Sub
    Private Sub P134_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P134.DoubleClick
        On Error Resume Next
        Call DoubleClick(134)
    End Sub
    ''' <summary>
    ''' Events are raised on the thread that owns the form, so DoubleClick(135) runs there and the
    ''' form processes no further input until it returns, unless the called code pumps messages
    ''' itself. Two of these handlers therefore never overlap except through such pumping.
    ''' </summary>
    Private Sub P135_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P135.DoubleClick
        On Error Resume Next
        Call DoubleClick(135)
    End Sub
    Private Sub P136_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P136.DoubleClick
        On Error Resume Next
        Call DoubleClick(136)
    End Sub
    Private Sub P137_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P137.DoubleClick
        On Error Resume Next
        Call DoubleClick(137)
    End Sub
    Private Sub P138_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P138.DoubleClick
        On Error Resume Next
        Call DoubleClick(138)
    End Sub
    Private Sub P139_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P139.DoubleClick
        On Error Resume Next
        Call DoubleClick(139)
    End Sub
    Private Sub P140_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P140.DoubleClick
        On Error Resume Next
        Call DoubleClick(140)
    End Sub
    Private Sub P141_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P141.DoubleClick
        On Error Resume Next
        Call DoubleClick(141)
    End Sub
    Private Sub P142_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P142.DoubleClick
        On Error Resume Next
        Call DoubleClick(142)
    End Sub
    Private Sub P143_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P143.DoubleClick
        On Error Resume Next
        Call DoubleClick(143)
    End Sub
    Private Sub P144_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P144.DoubleClick
        On Error Resume Next
        Call DoubleClick(144)
    End Sub
    Private Sub P145_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P145.DoubleClick
        On Error Resume Next
        Call DoubleClick(145)
    End Sub
    Private Sub P146_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P146.DoubleClick
        On Error Resume Next
        Call DoubleClick(146)
    End Sub
    ''' <summary>
    ''' This file declares no fields, so the handlers keep no memory of which control was used last.
    ''' Each event carries only its own index, and these Subs store nothing between one double-click
    ''' and the next.
    ''' </summary>
    Private Sub P147_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P147.DoubleClick
        On Error Resume Next
        Call DoubleClick(147)
    End Sub
    Private Sub P148_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P148.DoubleClick
        On Error Resume Next
        Call DoubleClick(148)
    End Sub
    Private Sub P149_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P149.DoubleClick
        On Error Resume Next
        Call DoubleClick(149)
    End Sub
    Private Sub P150_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P150.DoubleClick
        On Error Resume Next
        Call DoubleClick(150)
    End Sub
    Private Sub P151_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P151.DoubleClick
        On Error Resume Next
        Call DoubleClick(151)
    End Sub
    Private Sub P152_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P152.DoubleClick
        On Error Resume Next
        Call DoubleClick(152)
    End Sub
    Private Sub P153_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P153.DoubleClick
        On Error Resume Next
        Call DoubleClick(153)
    End Sub
    Private Sub P154_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P154.DoubleClick
        On Error Resume Next
        Call DoubleClick(154)
    End Sub
    Private Sub P155_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P155.DoubleClick
        On Error Resume Next
        Call DoubleClick(155)
    End Sub
    Private Sub P156_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P156.DoubleClick
        On Error Resume Next
        Call DoubleClick(156)
    End Sub
    Private Sub P157_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P157.DoubleClick
        On Error Resume Next
        Call DoubleClick(157)
    End Sub
    Private Sub P158_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P158.DoubleClick
        On Error Resume Next
        Call DoubleClick(158)
    End Sub
    Private Sub P159_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P159.DoubleClick
        On Error Resume Next
        Call DoubleClick(159)
    End Sub
    ''' <summary>
    ''' A control whose Enabled property is False receives no mouse input, so while P160 is disabled
    ''' a double-click on it never reaches DoubleClick(160).
    ''' </summary>
    Private Sub P160_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P160.DoubleClick
        On Error Resume Next
        Call DoubleClick(160)
    End Sub
    Private Sub P161_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P161.DoubleClick
        On Error Resume Next
        Call DoubleClick(161)
    End Sub
    Private Sub P162_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P162.DoubleClick
        On Error Resume Next
        Call DoubleClick(162)
    End Sub
    Private Sub P163_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P163.DoubleClick
        On Error Resume Next
        Call DoubleClick(163)
    End Sub
    Private Sub P164_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P164.DoubleClick
        On Error Resume Next
        Call DoubleClick(164)
    End Sub
    Private Sub P165_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P165.DoubleClick
        On Error Resume Next
        Call DoubleClick(165)
    End Sub
    Private Sub P166_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P166.DoubleClick
        On Error Resume Next
        Call DoubleClick(166)
    End Sub
    Private Sub P167_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P167.DoubleClick
        On Error Resume Next
        Call DoubleClick(167)
    End Sub
    Private Sub P168_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P168.DoubleClick
        On Error Resume Next
        Call DoubleClick(168)
    End Sub
    Private Sub P169_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P169.DoubleClick
        On Error Resume Next
        Call DoubleClick(169)
    End Sub
    Private Sub P170_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P170.DoubleClick
        On Error Resume Next
        Call DoubleClick(170)
    End Sub
    Private Sub P171_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P171.DoubleClick
        On Error Resume Next
        Call DoubleClick(171)
    End Sub
    Private Sub P172_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P172.DoubleClick
        ' The same holds for a hidden control: while P172 is not visible it cannot be clicked, so
        ' this call is reached only for controls the user can see.
        On Error Resume Next
        Call DoubleClick(172)
    End Sub
    Private Sub P173_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P173.DoubleClick
        On Error Resume Next
        Call DoubleClick(173)
    End Sub
    Private Sub P174_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P174.DoubleClick
        On Error Resume Next
        Call DoubleClick(174)
    End Sub
    Private Sub P175_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P175.DoubleClick
        On Error Resume Next
        Call DoubleClick(175)
    End Sub
    Private Sub P176_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P176.DoubleClick
        On Error Resume Next
        Call DoubleClick(176)
    End Sub
    Private Sub P177_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P177.DoubleClick
        On Error Resume Next
        Call DoubleClick(177)
    End Sub
    Private Sub P178_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P178.DoubleClick
        On Error Resume Next
        Call DoubleClick(178)
    End Sub
    Private Sub P179_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P179.DoubleClick
        On Error Resume Next
        Call DoubleClick(179)
    End Sub
    Private Sub P180_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P180.DoubleClick
        On Error Resume Next
        Call DoubleClick(180)
    End Sub
    Private Sub P181_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P181.DoubleClick
        On Error Resume Next
        Call DoubleClick(181)
    End Sub
    Private Sub P182_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P182.DoubleClick
        On Error Resume Next
        Call DoubleClick(182)
    End Sub
    Private Sub P183_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P183.DoubleClick
        On Error Resume Next
        Call DoubleClick(183)
    End Sub
    Private Sub P184_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P184.DoubleClick
        On Error Resume Next
        Call DoubleClick(184)
    End Sub
    ''' <summary>
    ''' Each of these Subs is an instance method, so it runs against the form instance whose
    ''' WithEvents field raised the event. Two open copies of the form each route double-clicks to
    ''' their own DoubleClick, not to each other's.
    ''' </summary>
    Private Sub P185_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P185.DoubleClick
        On Error Resume Next
        Call DoubleClick(185)
    End Sub
    Private Sub P186_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P186.DoubleClick
        On Error Resume Next
        Call DoubleClick(186)
    End Sub
    Private Sub P187_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P187.DoubleClick
        On Error Resume Next
        Call DoubleClick(187)
    End Sub
    Private Sub P188_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P188.DoubleClick
        On Error Resume Next
        Call DoubleClick(188)
    End Sub
    Private Sub P189_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P189.DoubleClick
        On Error Resume Next
        Call DoubleClick(189)
    End Sub
    Private Sub P190_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P190.DoubleClick
        On Error Resume Next
        Call DoubleClick(190)
    End Sub
    Private Sub P191_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P191.DoubleClick
        On Error Resume Next
        Call DoubleClick(191)
    End Sub
    Private Sub P192_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P192.DoubleClick
        On Error Resume Next
        Call DoubleClick(192)
    End Sub
    Private Sub P193_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P193.DoubleClick
        On Error Resume Next
        Call DoubleClick(193)
    End Sub
    Private Sub P194_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P194.DoubleClick
        On Error Resume Next
        Call DoubleClick(194)
    End Sub
    Private Sub P195_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P195.DoubleClick
        On Error Resume Next
        Call DoubleClick(195)
    End Sub
    Private Sub P196_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P196.DoubleClick
        On Error Resume Next
        Call DoubleClick(196)
    End Sub
    Private Sub P197_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P197.DoubleClick
        On Error Resume Next
        Call DoubleClick(197)
    End Sub
    Private Sub P198_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P198.DoubleClick
        On Error Resume Next
        ' P198 and P199 end the sequence. A control P200 would need its own Handles clause and a
        ' call passing 200, in the same pattern, before a double-click on it is routed from this
        ' file.
        Call DoubleClick(198)
    End Sub
    ''' <summary>
    ''' The double-click handlers cover indexes 4 through 199. That is 196 controls, and no handler
    ''' here passes a value below 4 or above 199.
    ''' </summary>
    Private Sub P199_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P199.DoubleClick
        ' The resume handler is set before the call so that it is already active when
        ' DoubleClick(199) runs. Placed after the call it would cover nothing, since End Sub
        ' follows directly.
        On Error Resume Next
        Call DoubleClick(199)
    End Sub
    ''' <summary>
    ''' The MouseUp handlers route by the button that was released. Acting on release rather than
    ''' press means a press that is dragged off and released elsewhere is not reported here. The
    ''' three tests are separate If statements, not ElseIf. Each one compares e.Button with =
    ''' against a single MouseButtons value, so at most one matches a given event. A combined flags
    ''' value would match none and the release would be ignored.
    ''' </summary>
    Private Sub P4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P4.MouseUp
        ' Unlike the double-click handlers, an exception here resumes at the next If. A failure in
        ' Auswaehlen therefore still lets the right and middle tests run. Those tests are false
        ' for a left release, so the outcome is the same as returning, but a test that could also
        ' be true would run after the failure.
        On Error Resume Next
        ' The left button passes the thumbnail's own index, the same number the double-click
        ' handler uses. With standard Windows Forms click handling, a double-click raises MouseUp
        ' for both presses. This selection therefore runs before and after the DoubleClick call,
        ' as well as on single clicks.
        If e.Button = Windows.Forms.MouseButtons.Left Then Call Auswaehlen(4)
        ' The right button passes the same index, so the menu call knows which thumbnail was under
        ' the pointer. This handler does not call Auswaehlen for the right button, so any change
        ' of selection on a right click is up to OpenMenu.
        If e.Button = Windows.Forms.MouseButtons.Right Then Call OpenMenu(4)
        ' The middle button passes no index. The call is the same whichever thumbnail receives the
        ' release, so this line is identical in every MouseUp handler. Moving it ahead of the
        ' other tests would change nothing, because only one test can match.
        If e.Button = Windows.Forms.MouseButtons.Middle Then Call onePageDown()
    End Sub
    ''' <summary>
    ''' The routing is the same as for P4, with index 5 used for both the left and right buttons.
    ''' Both numbers must follow the control name.
    ''' </summary>
    Private Sub P5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P5.MouseUp
        ' The On Error line comes first so that it already covers all three tests. A statement
        ' placed above it would run with its exceptions passing straight out of the handler.
        On Error Resume Next
        ' In the MouseButtons enumeration Left, Right and Middle are 1048576, 2097152 and 4194304.
        ' A release reported as Left and Right together would be 3145728, which equals none of
        ' them, so none of the three tests here would pass.
        If e.Button = Windows.Forms.MouseButtons.Left Then Call Auswaehlen(5)
        ' OpenMenu(5) receives only the index. The release position in e.X and e.Y is not passed,
        ' so nothing from this handler tells OpenMenu where on P5 the button came up.
        If e.Button = Windows.Forms.MouseButtons.Right Then Call OpenMenu(5)
        ' Releases of XButton1 (8388608) or XButton2 (16777216), and a value of None (0), match
        ' none of the three tests, so they pass through this handler with no call at all.
        If e.Button = Windows.Forms.MouseButtons.Middle Then Call onePageDown()
    End Sub
    ''' <summary>
    ''' Index 6 appears twice, once for selection and once for the menu. Editing only one of them
    ''' makes the left and right buttons refer to different thumbnails.
    ''' </summary>
    Private Sub P6_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P6.MouseUp
        On Error Resume Next
        ' This file has no Click handler, so for a single left click on P6 this line is the only
        ' route from the click to Auswaehlen(6).
        If e.Button = Windows.Forms.MouseButtons.Left Then Call Auswaehlen(6)
        If e.Button = Windows.Forms.MouseButtons.Right Then Call OpenMenu(6)
        If e.Button = Windows.Forms.MouseButtons.Middle Then Call onePageDown()
    End Sub
    Private Sub P7_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P7.MouseUp
        On Error Resume Next
        ' Because the test runs on release, a left press on P7 that is still held has selected
        ' nothing yet; Auswaehlen(7) runs only when the button comes up.
        If e.Button = Windows.Forms.MouseButtons.Left Then Call Auswaehlen(7)
        If e.Button = Windows.Forms.MouseButtons.Right Then Call OpenMenu(7)
        If e.Button = Windows.Forms.MouseButtons.Middle Then Call onePageDown()
    End Sub
    Private Sub P8_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P8.MouseUp
        On Error Resume Next
        ' In MouseUp, e.Button names the button released in this event, so a left release while
        ' the right button is still held down still reads as Left and runs Auswaehlen(8).
        If e.Button = Windows.Forms.MouseButtons.Left Then Call Auswaehlen(8)
        If e.Button = Windows.Forms.MouseButtons.Right Then Call OpenMenu(8)
        If e.Button = Windows.Forms.MouseButtons.Middle Then Call onePageDown()
    End Sub
    Private Sub P9_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P9.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then Call Auswaehlen(9)
        If e.Button = Windows.Forms.MouseButtons.Right Then Call OpenMenu(9)
        If e.Button = Windows.Forms.MouseButtons.Middle Then Call onePageDown()
    End Sub
    ''' <summary>
    ''' From P10 the index has two digits. The left and right calls must both be updated when the
    ''' control number changes.
    ''' </summary>
    Private Sub P10_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P10.MouseUp
        On Error Resume Next
        ' e.Clicks is not consulted, so the second release of a double-click runs Auswaehlen(10)
        ' exactly like the first.
        If e.Button = Windows.Forms.MouseButtons.Left Then Call Auswaehlen(10)
        If e.Button = Windows.Forms.MouseButtons.Right Then Call OpenMenu(10)
        If e.Button = Windows.Forms.MouseButtons.Middle Then Call onePageDown()
    End Sub
    Private Sub P11_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P11.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then Call Auswaehlen(11)
        If e.Button = Windows.Forms.MouseButtons.Right Then Call OpenMenu(11)
        If e.Button = Windows.Forms.MouseButtons.Middle Then Call onePageDown()
    End Sub
    Private Sub P12_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P12.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then Call Auswaehlen(12)
        If e.Button = Windows.Forms.MouseButtons.Right Then Call OpenMenu(12)
        ' onePageDown takes no argument and is reached from 13 handlers, P4 through P16. Three
        ' middle releases on any mix of those controls make three calls, one per release, and
        ' nothing here merges or limits them.
        If e.Button = Windows.Forms.MouseButtons.Middle Then Call onePageDown()
    End Sub
    Private Sub P13_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P13.MouseUp
        On Error Resume Next
        ' Each test is a single-line If, which ends with its line. A second statement for the left
        ' button has to go into a block If...End If; written on a line of its own, it would run
        ' for every button.
        If e.Button = Windows.Forms.MouseButtons.Left Then Call Auswaehlen(13)
        If e.Button = Windows.Forms.MouseButtons.Right Then Call OpenMenu(13)
        If e.Button = Windows.Forms.MouseButtons.Middle Then Call onePageDown()
    End Sub
    Private Sub P14_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P14.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then Call Auswaehlen(14)
        If e.Button = Windows.Forms.MouseButtons.Right Then Call OpenMenu(14)
        If e.Button = Windows.Forms.MouseButtons.Middle Then Call onePageDown()
    End Sub
    Private Sub P15_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P15.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then Call Auswaehlen(15)
        If e.Button = Windows.Forms.MouseButtons.Right Then Call OpenMenu(15)
        If e.Button = Windows.Forms.MouseButtons.Middle Then Call onePageDown()
    End Sub
    ''' <summary>
    ''' P16 is the last MouseUp handler in this file, so MouseUp routing here covers indexes 4
    ''' through 16. That is a narrower range than the double-click handlers. A thumbnail above 16
    ''' has no selection, menu or middle-button scroll routed through this file.
    ''' </summary>
    Private Sub P16_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P16.MouseUp
        ' After a failure here, Err holds the exception's details for the rest of the Sub, but no
        ' line in this handler reads Err and none of the three tests depends on it.
        On Error Resume Next
        ' As in every MouseUp handler, the left and right calls share the number from the control
        ' name, here 16.
        If e.Button = Windows.Forms.MouseButtons.Left Then Call Auswaehlen(16)
        ' Two right-button releases on P16 in quick succession reach OpenMenu(16) twice, one call
        ' per release; nothing in this handler collapses repeated calls for the same index.
        If e.Button = Windows.Forms.MouseButtons.Right Then Call OpenMenu(16)
        ' The middle-button line stays identical to the earlier handlers, because page scrolling
        ' does not depend on which thumbnail was clicked.
        If e.Button = Windows.Forms.MouseButtons.Middle Then Call onePageDown()
    End Sub

End Class
