' Routes mouse-button releases on the seventy controls P17 through P86 to three form methods, with
' one MouseUp handler per control attached through its Handles clause. A left release calls
' Auswaehlen and a right release calls OpenMenu, each with a number hard-coded in the handler that
' matches the digits in the control's name. A middle release calls onePageDown with no argument,
' so it has the same effect on whichever of these controls it happens. The handlers keep no state
' of their own and read nothing from the event but e.Button, and each one suppresses runtime
' errors with On Error Resume Next, so a failure in the chosen call does not propagate out of the
' event handler. Releasing any other button, such as the extra side buttons, makes none of the
' three calls.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once per button release over P17, because the Handles clause subscribes it to that
    ''' control's MouseUp event; the form must declare P17 WithEvents for the clause to compile, and
    ''' renaming the control means updating this clause as well.
    ''' </summary>
    Private Sub P17_MouseUp(sender As Object, e As MouseEventArgs) Handles P17.MouseUp

        ' Any runtime error raised by the calls below, including one thrown and not handled inside
        ' the called method, abandons that call and resumes at the next statement here, so the
        ' handler returns normally and nothing is reported.
        On Error Resume Next

        ' MouseUp reports the single button just released, so at most one of the three independent
        ' checks below matches; releasing the left button on P17 gives Left, fails the other two
        ' comparisons and makes exactly one call.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' The literal 17 is the only thing telling Auswaehlen which control was used, because
            ' sender is never read; this number must stay equal to the digits in P17.
            Auswaehlen(17)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' A right release on P17 passes the same 17 to OpenMenu, so both methods rely on one
            ' shared numbering of the controls.
            OpenMenu(17)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            ' Takes no argument, so a middle release here has the same effect as a middle release
            ' on any other control in this file.
            onePageDown()
        End If

    End Sub

    ''' <summary>
    ''' Same dispatch as the P17 handler, keyed to 18; copying a block like this for another control
    ''' needs the Sub name, the Handles target and both literals changed together, or releases land
    ''' on the wrong number.
    ''' </summary>
    Private Sub P18_MouseUp(sender As Object, e As MouseEventArgs) Handles P18.MouseUp

        On Error Resume Next

        ' Each comparison tests equality against one button value, so a release of the first or
        ' second extra side button matches none of the three checks and the handler does nothing.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(18)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(18)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P19_MouseUp(sender As Object, e As MouseEventArgs) Handles P19.MouseUp

        ' Because errors resume at the next statement, a failure inside Auswaehlen(19) jumps to
        ' the right-button check, which fails for a left release, as does the middle check, and
        ' the Sub exits quietly.
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(19)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(19)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P20_MouseUp(sender As Object, e As MouseEventArgs) Handles P20.MouseUp

        On Error Resume Next

        ' Worked case: a left release on P20 makes e.Button equal Left, so Auswaehlen(20) runs and
        ' the Right and Middle checks that follow both evaluate to False.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(20)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(20)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P21_MouseUp(sender As Object, e As MouseEventArgs) Handles P21.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(21)
        End If

        ' These are separate If blocks rather than ElseIf, so all three comparisons are evaluated
        ' on each release; their order has no effect because only one button is reported per
        ' event.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(21)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    ''' <summary>
    ''' Because the control that received the press captures the mouse, this handler can also run
    ''' when the button is released after the pointer has moved off P22.
    ''' </summary>
    Private Sub P22_MouseUp(sender As Object, e As MouseEventArgs) Handles P22.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(22)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(22)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P23_MouseUp(sender As Object, e As MouseEventArgs) Handles P23.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(23)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Right release on P23: the Left check fails, this check passes and hands 23 to
            ' OpenMenu, and the Middle check then fails, so OpenMenu is the only call made.
            OpenMenu(23)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P24_MouseUp(sender As Object, e As MouseEventArgs) Handles P24.MouseUp

        ' The resume-next mode applies to this Sub; an unhandled error inside Auswaehlen, OpenMenu
        ' or onePageDown stops the rest of that method and control comes back here at the
        ' statement after the call.
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(24)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(24)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    ''' <summary>
    ''' Handler for P25, with 25 as the index given to Auswaehlen on a left release and to OpenMenu
    ''' on a right release.
    ''' </summary>
    Private Sub P25_MouseUp(sender As Object, e As MouseEventArgs) Handles P25.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(25)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(25)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P26_MouseUp(sender As Object, e As MouseEventArgs) Handles P26.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(26)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(26)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            ' A middle release on P26 reaches this call only after the Left and Right checks fail;
            ' the number 26 plays no part on this path.
            onePageDown()
        End If

    End Sub

    ''' <summary>
    ''' The sender argument is not read, so attaching this Sub to a second control with an extra
    ''' Handles entry would make that control report 27 as well.
    ''' </summary>
    Private Sub P27_MouseUp(sender As Object, e As MouseEventArgs) Handles P27.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(27)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(27)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P28_MouseUp(sender As Object, e As MouseEventArgs) Handles P28.MouseUp

        On Error Resume Next

        ' A left release on P28 hands 28 to Auswaehlen; a middle release on the same control never
        ' reaches this call.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(28)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(28)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P29_MouseUp(sender As Object, e As MouseEventArgs) Handles P29.MouseUp

        ' A suppressed error leaves no trace, since Err is never inspected in this handler, so
        ' nothing records whether the dispatch for 29 succeeded.
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(29)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(29)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P30_MouseUp(sender As Object, e As MouseEventArgs) Handles P30.MouseUp

        On Error Resume Next

        ' Index 30 is passed to Auswaehlen exactly as written, with no offset, so the value the
        ' method receives equals the control's number rather than a zero-based position.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(30)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(30)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P31_MouseUp(sender As Object, e As MouseEventArgs) Handles P31.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(31)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' 31 reaches OpenMenu as a literal; this handler looks up no control object and passes
            ' no reference to P31 itself.
            OpenMenu(31)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P32_MouseUp(sender As Object, e As MouseEventArgs) Handles P32.MouseUp

        On Error Resume Next

        ' A left release on P32 makes this test True and calls Auswaehlen(32); the two checks
        ' after it still run but return False.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(32)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(32)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    ''' <summary>
    ''' Shaped like its neighbours, differing only in the control name P33 and the value 33, so
    ''' changing what a button does means editing every handler in this file the same way.
    ''' </summary>
    Private Sub P33_MouseUp(sender As Object, e As MouseEventArgs) Handles P33.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(33)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(33)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P34_MouseUp(sender As Object, e As MouseEventArgs) Handles P34.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(34)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' A right release on P34 gives OpenMenu(34); no pointer position from e is passed
            ' along, only the index.
            OpenMenu(34)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    ''' <summary>
    ''' The event arguments also carry the release position and click count, but only e.Button is
    ''' read, so where on P35 the release happened has no effect.
    ''' </summary>
    Private Sub P35_MouseUp(sender As Object, e As MouseEventArgs) Handles P35.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(35)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(35)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P36_MouseUp(sender As Object, e As MouseEventArgs) Handles P36.MouseUp

        ' Covers all three calls below; an error inside OpenMenu(36) after a right release ends
        ' the work for that event, since the middle check that follows fails.
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(36)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(36)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P37_MouseUp(sender As Object, e As MouseEventArgs) Handles P37.MouseUp

        On Error Resume Next

        ' The Left test comes first, but because one MouseUp reports one button, being first gives
        ' it no priority over the right and middle branches.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(37)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(37)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P38_MouseUp(sender As Object, e As MouseEventArgs) Handles P38.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(38)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(38)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            ' A middle release on P38 calls onePageDown exactly once; two separate wheel-button
            ' releases raise two MouseUp events and so make two calls.
            onePageDown()
        End If

    End Sub

    Private Sub P39_MouseUp(sender As Object, e As MouseEventArgs) Handles P39.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(39)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' 39 is handed to OpenMenu without any range check in this handler; any validation of
            ' the index would have to happen inside OpenMenu.
            OpenMenu(39)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    ''' <summary>
    ''' Handler for P40; the digits in the Sub name, the Handles target and the two literals all
    ''' read 40, which is what keeps the dispatch on the right slot.
    ''' </summary>
    Private Sub P40_MouseUp(sender As Object, e As MouseEventArgs) Handles P40.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(40)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(40)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P41_MouseUp(sender As Object, e As MouseEventArgs) Handles P41.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(41)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(41)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P42_MouseUp(sender As Object, e As MouseEventArgs) Handles P42.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(42)
        End If

        ' Worked case: a right release on P42 sets e.Button to Right, so this check passes and
        ' OpenMenu(42) runs while the left and middle branches are skipped.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(42)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P43_MouseUp(sender As Object, e As MouseEventArgs) Handles P43.MouseUp

        ' Errors are not logged or shown; if Auswaehlen(43) fails partway, this handler displays
        ' no message and simply returns.
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(43)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(43)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P44_MouseUp(sender As Object, e As MouseEventArgs) Handles P44.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(44)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(44)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            ' A middle release on P44 goes to onePageDown, which receives no index, so nothing in
            ' the call tells it which control was clicked.
            onePageDown()
        End If

    End Sub

    ''' <summary>
    ''' Handler for P45, passing 45 to Auswaehlen on a left release and to OpenMenu on a right
    ''' release.
    ''' </summary>
    Private Sub P45_MouseUp(sender As Object, e As MouseEventArgs) Handles P45.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(45)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(45)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P46_MouseUp(sender As Object, e As MouseEventArgs) Handles P46.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' A left release on P46 selects 46 here; a right release on the same control would
            ' send 46 to OpenMenu instead, never both in one event.
            Auswaehlen(46)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(46)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    ''' <summary>
    ''' Reads and writes no form fields directly; all of its effect comes from the single call that
    ''' the released button selects.
    ''' </summary>
    Private Sub P47_MouseUp(sender As Object, e As MouseEventArgs) Handles P47.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(47)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(47)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P48_MouseUp(sender As Object, e As MouseEventArgs) Handles P48.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(48)
        End If

        ' A right release on P48 reaches OpenMenu(48) whether or not Auswaehlen has been called
        ' for 48, as nothing in this handler links the two paths.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(48)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P49_MouseUp(sender As Object, e As MouseEventArgs) Handles P49.MouseUp

        ' If Auswaehlen(49) or OpenMenu(49) raises, execution resumes at the next If, whose test
        ' fails for that button, so the handler ends without a second call.
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(49)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(49)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    ''' <summary>
    ''' Handler for P50; 50 is the value both indexed calls receive from it.
    ''' </summary>
    Private Sub P50_MouseUp(sender As Object, e As MouseEventArgs) Handles P50.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(50)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(50)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P51_MouseUp(sender As Object, e As MouseEventArgs) Handles P51.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(51)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(51)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            ' A middle release on P51 skips both indexed calls and arrives here; no other work is
            ' done in that case.
            onePageDown()
        End If

    End Sub

    Private Sub P52_MouseUp(sender As Object, e As MouseEventArgs) Handles P52.MouseUp

        On Error Resume Next

        ' A left release on P52 passes this first check and runs Auswaehlen(52); the second and
        ' third checks are still evaluated and come out False.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(52)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(52)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    ''' <summary>
    ''' Declared Private, so outside Form3 this Sub is reached only through the MouseUp event of
    ''' P53.
    ''' </summary>
    Private Sub P53_MouseUp(sender As Object, e As MouseEventArgs) Handles P53.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(53)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(53)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P54_MouseUp(sender As Object, e As MouseEventArgs) Handles P54.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(54)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' A right release on P54 passes 54; OpenMenu gets the number alone, with no reference
            ' to the control that was clicked.
            OpenMenu(54)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P55_MouseUp(sender As Object, e As MouseEventArgs) Handles P55.MouseUp

        ' With errors suppressed, a fault during a left release on P55 leaves in place whatever
        ' Auswaehlen(55) had done before the fault, since nothing here undoes it.
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(55)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(55)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P56_MouseUp(sender As Object, e As MouseEventArgs) Handles P56.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(56)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' 56 is sent to OpenMenu on a right release; the same literal goes to Auswaehlen
            ' above, keeping both methods aligned on P56.
            OpenMenu(56)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P57_MouseUp(sender As Object, e As MouseEventArgs) Handles P57.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(57)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(57)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            ' A middle release on P57 fails the first two checks and passes this one, giving a
            ' single onePageDown call.
            onePageDown()
        End If

    End Sub

    ''' <summary>
    ''' Handler for P58; both of its literals read 58, matching the control name.
    ''' </summary>
    Private Sub P58_MouseUp(sender As Object, e As MouseEventArgs) Handles P58.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(58)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(58)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P59_MouseUp(sender As Object, e As MouseEventArgs) Handles P59.MouseUp

        On Error Resume Next

        ' Releases of the extra side buttons on P59 fail this check and the next two, so those
        ' buttons do nothing on this control.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(59)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(59)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P60_MouseUp(sender As Object, e As MouseEventArgs) Handles P60.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' A left release on P60 calls Auswaehlen(60) once and nothing else.
            Auswaehlen(60)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(60)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P61_MouseUp(sender As Object, e As MouseEventArgs) Handles P61.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(61)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' A right release on P61 calls OpenMenu(61) once; the middle check below then fails.
            OpenMenu(61)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P62_MouseUp(sender As Object, e As MouseEventArgs) Handles P62.MouseUp

        ' Any error in the three calls for P62 is dropped; nothing here reads Err afterwards, so
        ' the failure is not reported.
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(62)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(62)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    ''' <summary>
    ''' Handler for P63, whose literal index is 63.
    ''' </summary>
    Private Sub P63_MouseUp(sender As Object, e As MouseEventArgs) Handles P63.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(63)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(63)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P64_MouseUp(sender As Object, e As MouseEventArgs) Handles P64.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(64)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(64)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            ' A middle release on P64 makes the same single onePageDown call as a middle release
            ' on P17 or P86.
            onePageDown()
        End If

    End Sub

    Private Sub P65_MouseUp(sender As Object, e As MouseEventArgs) Handles P65.MouseUp

        On Error Resume Next

        ' A left release on P65 passes this check, and Auswaehlen(65) is the only call made.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(65)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(65)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P66_MouseUp(sender As Object, e As MouseEventArgs) Handles P66.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(66)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' A right release on P66 calls OpenMenu(66); a left release on the same control would
            ' instead call Auswaehlen(66).
            OpenMenu(66)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P67_MouseUp(sender As Object, e As MouseEventArgs) Handles P67.MouseUp

        ' Error suppression covers the P67 dispatch, so an exception from the chosen call does not
        ' escape to the event source.
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(67)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(67)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    ''' <summary>
    ''' Handler for P68; the 68 in both calls below must match the control.
    ''' </summary>
    Private Sub P68_MouseUp(sender As Object, e As MouseEventArgs) Handles P68.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(68)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(68)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P69_MouseUp(sender As Object, e As MouseEventArgs) Handles P69.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(69)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' A right release on P69 calls OpenMenu(69) once.
            OpenMenu(69)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    ''' <summary>
    ''' Handler for P70, sending 70 to both indexed calls.
    ''' </summary>
    Private Sub P70_MouseUp(sender As Object, e As MouseEventArgs) Handles P70.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(70)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(70)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P71_MouseUp(sender As Object, e As MouseEventArgs) Handles P71.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(71)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(71)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            ' A middle release on P71 reaches onePageDown; the index 71 is unused on this path.
            onePageDown()
        End If

    End Sub

    Private Sub P72_MouseUp(sender As Object, e As MouseEventArgs) Handles P72.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' A left release on P72 calls Auswaehlen(72); P72 is the 56th control in this file's
            ' sequence, since 72 minus 17 plus 1 is 56.
            Auswaehlen(72)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(72)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P73_MouseUp(sender As Object, e As MouseEventArgs) Handles P73.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(73)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' A right release on P73 calls OpenMenu(73).
            OpenMenu(73)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P74_MouseUp(sender As Object, e As MouseEventArgs) Handles P74.MouseUp

        ' Errors in the calls made for P74 are swallowed, as in the other handlers here.
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(74)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(74)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    ''' <summary>
    ''' Handler for P75, whose literals read 75.
    ''' </summary>
    Private Sub P75_MouseUp(sender As Object, e As MouseEventArgs) Handles P75.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(75)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(75)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P76_MouseUp(sender As Object, e As MouseEventArgs) Handles P76.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(76)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(76)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            ' A middle release on P76 calls onePageDown once.
            onePageDown()
        End If

    End Sub

    Private Sub P77_MouseUp(sender As Object, e As MouseEventArgs) Handles P77.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' A left release on P77 calls Auswaehlen(77).
            Auswaehlen(77)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(77)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P78_MouseUp(sender As Object, e As MouseEventArgs) Handles P78.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(78)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' A right release on P78 calls OpenMenu(78).
            OpenMenu(78)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P79_MouseUp(sender As Object, e As MouseEventArgs) Handles P79.MouseUp

        ' An error during the dispatch for P79 is skipped without any message.
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(79)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(79)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    ''' <summary>
    ''' Handler for P80, using index 80.
    ''' </summary>
    Private Sub P80_MouseUp(sender As Object, e As MouseEventArgs) Handles P80.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(80)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(80)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P81_MouseUp(sender As Object, e As MouseEventArgs) Handles P81.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(81)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(81)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            ' A middle release on P81 calls onePageDown with no index.
            onePageDown()
        End If

    End Sub

    Private Sub P82_MouseUp(sender As Object, e As MouseEventArgs) Handles P82.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' A left release on P82 calls Auswaehlen(82).
            Auswaehlen(82)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(82)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P83_MouseUp(sender As Object, e As MouseEventArgs) Handles P83.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(83)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' A right release on P83 calls OpenMenu(83).
            OpenMenu(83)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    Private Sub P84_MouseUp(sender As Object, e As MouseEventArgs) Handles P84.MouseUp

        ' Suppresses errors raised by the calls made for P84.
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(84)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(84)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    ''' <summary>
    ''' Handler for P85, index 85, the second-highest number handled in this file.
    ''' </summary>
    Private Sub P85_MouseUp(sender As Object, e As MouseEventArgs) Handles P85.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(85)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(85)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If

    End Sub

    ''' <summary>
    ''' Handler for P86, the highest index in this file; a control numbered above 86 has no handler
    ''' here.
    ''' </summary>
    Private Sub P86_MouseUp(sender As Object, e As MouseEventArgs) Handles P86.MouseUp

        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' A left release on P86 sends 86, the largest value Auswaehlen receives from this
            ' file; the smallest is 17, from P17.
            Auswaehlen(86)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(86)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Middle Then
            ' A middle release on P86 calls onePageDown exactly as a middle release on P17 does.
            onePageDown()
        End If

    End Sub

End Class
