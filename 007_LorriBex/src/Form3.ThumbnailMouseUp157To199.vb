Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Acts on MouseUp, so the action fires when the button is released, not when it is pressed.
    ''' The Handles clause binds by field name, so P157 must be a WithEvents field of this form;
    ''' renaming or removing that control breaks this line at compile time.
    ''' </summary>
    Private Sub P157_MouseUp(sender As Object, e As MouseEventArgs) Handles P157.MouseUp
        ' Any exception raised inside Auswaehlen, OpenMenu or onePageDown is swallowed here, and
        ' execution continues at the next statement. The error never reaches the Windows Forms
        ' message loop, so no unhandled-exception dialog appears, but the failure also leaves no
        ' trace. The three conditions exclude each other, so resuming after a failed call only
        ' evaluates the remaining checks, which are false.
        On Error Resume Next
        ' The comparison uses =, not a flag test, so a Button value with more than one flag set
        ' matches none of the branches. XButton1, XButton2 and None also fall through every check,
        ' so releasing those buttons does nothing.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The slot number is hard-coded rather than read from sender, so this literal must
            ' match the control name in the Handles clause. A handler copied for another slot
            ' needs both the name and this number changed, or a click selects the wrong picture.
            Call Auswaehlen(157)
        End If
        ' These are separate If blocks rather than ElseIf, which gives the same result because
        ' e.Button can equal only one of the three values.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' OpenMenu receives the same slot number as the left-button branch, so selecting a
            ' slot and opening its menu refer to the same picture index.
            Call OpenMenu(157)
        End If
        ' This is the only branch that does not depend on the slot. onePageDown takes no argument,
        ' so a middle release on any slot in this file scrolls the view identically.
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            ' Because errors are resumed, a failure inside onePageDown leaves the view where it
            ' was, with nothing reported.
            Call onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' Same dispatch as P157, with 158 as the slot number. Every handler down to P199 repeats this
    ''' pattern with the number matching its control name, so a change to the behaviour has to be
    ''' made in all 43 copies, one per slot from 157 to 199.
    ''' </summary>
    Private Sub P158_MouseUp(sender As Object, e As MouseEventArgs) Handles P158.MouseUp
        ' The error handler set here is local to P158_MouseUp and ends at End Sub. It does not
        ' cover the code that raised the event or the other slot handlers, and each of those sets
        ' its own with an identical statement.
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' If Auswaehlen raises an error it does not handle itself, control comes back to this
            ' procedure and resumes after this Call. Any steps inside Auswaehlen after the failing
            ' statement are skipped, and whatever it had already changed stays changed.
            Call Auswaehlen(158)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Only a real right-button release over the control reaches this line. The keyboard
            ' context-menu key and Shift+F10 raise no MouseUp, so they never open the menu for
            ' slot 158 through this handler.
            Call OpenMenu(158)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' sender is never read. Because the slot comes from the literal, wiring this method to another
    ''' control with AddHandler would still select slot 159 and open its menu, whichever control was
    ''' clicked.
    ''' </summary>
    Private Sub P159_MouseUp(sender As Object, e As MouseEventArgs) Handles P159.MouseUp
        ' While this statement is in the method, Visual Basic rejects any Try block in the same
        ' procedure. Structured exception handling can only be added here after the On Error line
        ' is removed.
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' A double-click raises two MouseUp events, one per press, so Auswaehlen(159) runs
            ' twice in a row for the same slot. Nothing here reads e.Clicks to tell the two
            ' releases apart.
            Call Auswaehlen(159)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(159)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' Windows Forms captures the mouse on MouseDown, so MouseUp goes to the control where the
    ''' button was pressed. Pressing over P160 and releasing over a neighbouring picture still acts
    ''' on slot 160.
    ''' </summary>
    Private Sub P160_MouseUp(sender As Object, e As MouseEventArgs) Handles P160.MouseUp
        On Error Resume Next
        ' e.X and e.Y are ignored, so a release anywhere on the control gives the same result.
        ' Control.ModifierKeys is not consulted either, so Ctrl or Shift held with the left button
        ' still only selects.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(160)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(160)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' Windows Forms raises Click and MouseClick for a control before MouseUp. Any handlers
    ''' attached to those events on P161 therefore run before Auswaehlen, OpenMenu or onePageDown is
    ''' reached here.
    ''' </summary>
    Private Sub P161_MouseUp(sender As Object, e As MouseEventArgs) Handles P161.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(161)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(161)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    Private Sub P162_MouseUp(sender As Object, e As MouseEventArgs) Handles P162.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(162)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(162)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' The handler runs on the UI thread, and each call finishes before the sub returns. Until
    ''' Auswaehlen, OpenMenu or onePageDown returns, the form processes no further input.
    ''' </summary>
    Private Sub P163_MouseUp(sender As Object, e As MouseEventArgs) Handles P163.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(163)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(163)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    Private Sub P164_MouseUp(sender As Object, e As MouseEventArgs) Handles P164.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(164)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(164)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    Private Sub P165_MouseUp(sender As Object, e As MouseEventArgs) Handles P165.MouseUp
        On Error Resume Next
        ' MouseButtons.Left is the primary button as Windows reports it. With the buttons swapped
        ' in the system settings, the physical right button arrives here as Left and selects the
        ' slot.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(165)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(165)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    Private Sub P166_MouseUp(sender As Object, e As MouseEventArgs) Handles P166.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(166)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(166)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' Each handler's place in the file follows from its number. P167 is the eleventh handler,
    ''' because 167 − 157 + 1 = 11, and the same subtraction locates any slot in the run.
    ''' </summary>
    Private Sub P167_MouseUp(sender As Object, e As MouseEventArgs) Handles P167.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(167)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(167)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    Private Sub P168_MouseUp(sender As Object, e As MouseEventArgs) Handles P168.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(168)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(168)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' MouseEventArgs.Button is read-only, so the three tests in this handler all compare the same
    ''' value. That is why at most one of the calls runs per event.
    ''' </summary>
    Private Sub P169_MouseUp(sender As Object, e As MouseEventArgs) Handles P169.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(169)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(169)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    Private Sub P170_MouseUp(sender As Object, e As MouseEventArgs) Handles P170.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(170)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(170)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' Handles binds through the WithEvents field, not through a particular object. Assigning
    ''' another control to P171 moves this handler to the new control, and setting the field to
    ''' Nothing detaches it.
    ''' </summary>
    Private Sub P171_MouseUp(sender As Object, e As MouseEventArgs) Handles P171.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(171)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(171)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    Private Sub P172_MouseUp(sender As Object, e As MouseEventArgs) Handles P172.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(172)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(172)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' A disabled or hidden control receives no mouse input, so none of these calls can happen for
    ''' P173 in that state. Setting Enabled to False stops the slot from reacting without editing
    ''' this handler.
    ''' </summary>
    Private Sub P173_MouseUp(sender As Object, e As MouseEventArgs) Handles P173.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(173)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(173)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    Private Sub P174_MouseUp(sender As Object, e As MouseEventArgs) Handles P174.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(174)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(174)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' Private limits direct calls to code in Form3, which includes the class's other partial
    ''' files. The Handles wiring does not depend on the access level.
    ''' </summary>
    Private Sub P175_MouseUp(sender As Object, e As MouseEventArgs) Handles P175.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(175)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(175)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    Private Sub P176_MouseUp(sender As Object, e As MouseEventArgs) Handles P176.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(176)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(176)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' MouseEventArgs has no Handled property. Nothing in this method can stop other MouseUp
    ''' subscribers on P177 from running as well.
    ''' </summary>
    Private Sub P177_MouseUp(sender As Object, e As MouseEventArgs) Handles P177.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(177)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(177)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    Private Sub P178_MouseUp(sender As Object, e As MouseEventArgs) Handles P178.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(178)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(178)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' After a swallowed failure, Err.Number and Err.Description are the only record of what went
    ''' wrong. None of these handlers reads them, so the failure is lost once the handler ends.
    ''' </summary>
    Private Sub P179_MouseUp(sender As Object, e As MouseEventArgs) Handles P179.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(179)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(179)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    Private Sub P180_MouseUp(sender As Object, e As MouseEventArgs) Handles P180.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(180)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(180)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' The three tests can be reordered without any change. For a Right release over P181, the Left
    ''' test fails, OpenMenu(181) runs, and the Middle test fails whichever order the blocks are in.
    ''' </summary>
    Private Sub P181_MouseUp(sender As Object, e As MouseEventArgs) Handles P181.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(181)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(181)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    Private Sub P182_MouseUp(sender As Object, e As MouseEventArgs) Handles P182.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(182)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(182)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' The capture works in the other direction too. Pressing over another control and releasing
    ''' over P183 sends MouseUp to the control where the press started, so this handler does not
    ''' run.
    ''' </summary>
    Private Sub P183_MouseUp(sender As Object, e As MouseEventArgs) Handles P183.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(183)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(183)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    Private Sub P184_MouseUp(sender As Object, e As MouseEventArgs) Handles P184.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(184)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(184)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' The slot number appears three times in each handler: in the control name, in Auswaehlen and
    ''' in OpenMenu. Searching for 185 shows all three, which is a quick check that a copied handler
    ''' was fully renumbered.
    ''' </summary>
    Private Sub P185_MouseUp(sender As Object, e As MouseEventArgs) Handles P185.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(185)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(185)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    Private Sub P186_MouseUp(sender As Object, e As MouseEventArgs) Handles P186.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(186)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(186)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' The handler runs against the Form3 instance that owns the control raising the event. With
    ''' two Form3 windows open, each window's P187 triggers its own instance's handler.
    ''' </summary>
    Private Sub P187_MouseUp(sender As Object, e As MouseEventArgs) Handles P187.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(187)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(187)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    Private Sub P188_MouseUp(sender As Object, e As MouseEventArgs) Handles P188.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(188)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(188)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' Calling this sub directly requires a MouseEventArgs. If its Button is MouseButtons.None, all
    ''' three tests fail and the call does nothing.
    ''' </summary>
    Private Sub P189_MouseUp(sender As Object, e As MouseEventArgs) Handles P189.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(189)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(189)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    Private Sub P190_MouseUp(sender As Object, e As MouseEventArgs) Handles P190.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(190)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(190)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    Private Sub P191_MouseUp(sender As Object, e As MouseEventArgs) Handles P191.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(191)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(191)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            ' The Call keyword is optional in Visual Basic, and onePageDown() on its own is the
            ' same statement.
            Call onePageDown()
        End If
    End Sub

    Private Sub P192_MouseUp(sender As Object, e As MouseEventArgs) Handles P192.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(192)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(192)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' A middle release over P193 fails the Left and Right tests and matches the third, so
    ''' onePageDown() is called. The number 193 plays no part in that path.
    ''' </summary>
    Private Sub P193_MouseUp(sender As Object, e As MouseEventArgs) Handles P193.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(193)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(193)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    Private Sub P194_MouseUp(sender As Object, e As MouseEventArgs) Handles P194.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(194)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(194)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    Private Sub P195_MouseUp(sender As Object, e As MouseEventArgs) Handles P195.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(195)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(195)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    Private Sub P196_MouseUp(sender As Object, e As MouseEventArgs) Handles P196.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(196)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(196)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' A right release calls OpenMenu(197) with no Auswaehlen call before it. The menu therefore
    ''' receives slot 197 even if Auswaehlen last received a different slot.
    ''' </summary>
    Private Sub P197_MouseUp(sender As Object, e As MouseEventArgs) Handles P197.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(197)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(197)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    Private Sub P198_MouseUp(sender As Object, e As MouseEventArgs) Handles P198.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(198)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(198)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' Last handler in this file. The slot numbers here run contiguously from 157 to 199, one
    ''' handler per control; a gap or duplicate number would leave a slot unselectable or make two
    ''' slots select the same picture.
    ''' </summary>
    Private Sub P199_MouseUp(sender As Object, e As MouseEventArgs) Handles P199.MouseUp
        ' On Error Resume Next does not extend into Auswaehlen, OpenMenu or onePageDown. An error
        ' they handle themselves never reaches this statement; only errors they let escape are
        ' swallowed here.
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Call Auswaehlen(199)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call OpenMenu(199)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            Call onePageDown()
        End If
    End Sub

End Class
