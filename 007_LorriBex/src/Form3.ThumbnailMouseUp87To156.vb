' Maps mouse-button releases on the picture controls P87 through P156 to three Form3 actions, with
' one handler per control. Each handler passes its control's number as a hard-coded literal. A
' left release calls Auswaehlen with that number, a right release calls OpenMenu with it, and a
' middle release calls onePageDown with no argument, so paging does not depend on which picture
' was hit. The three tests are separate If statements that compare e.Button by equality, so any
' other button value, such as XButton1 or None, does nothing. Every handler starts with On Error
' Resume Next, so a runtime error that reaches the handler is dropped and the handler finishes.
Imports System.Drawing.Imaging

Imports System
Imports System.Drawing
Imports Microsoft.Win32
Imports System.Net.Sockets
Imports System.Threading.Thread

Partial Public Class Form3
    Inherits System.Windows.Forms.Form
#Region "DECLARATIONS Form3"


#End Region

    ''' <summary>
    ''' Bound by Handles to the MouseUp event of P87, so the action fires when the button is
    ''' released; every literal in this body is 87, matching the control's suffix.
    ''' </summary>
    Private Sub P87_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P87.MouseUp
        ' If Auswaehlen or OpenMenu raises an error that reaches here, Resume Next drops it and
        ' runs the next If, which fails for the same button, so the Sub ends quietly.
        On Error Resume Next

        ' This compares e.Button by equality rather than testing a flag, so only a plain left
        ' release matches.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(87)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(87)
        End If
        ' A middle release pages down no matter which picture was hit; no index is passed.
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' A release on P88 selects index 88, opens the menu for it, or pages down, depending on the
    ''' button.
    ''' </summary>
    Private Sub P88_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P88.MouseUp
        On Error Resume Next

        ' A left release calls Auswaehlen(88); right and middle releases fall through to their own
        ' tests below.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(88)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(88)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' MouseUp handler for P89; the sender argument is never read, and the index 89 comes from the
    ''' literals instead.
    ''' </summary>
    Private Sub P89_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P89.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(89)
        End If

        ' This test is separate from the left test above, not an ElseIf; a right release here
        ' opens the menu for index 89.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(89)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Release handler for P90; copying this Sub for another control means changing the Handles
    ''' target and both literals together.
    ''' </summary>
    Private Sub P90_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P90.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(90)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(90)
        End If
        ' onePageDown takes no argument, so the middle button acts the same on P90 as on any other
        ' picture.
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P91; the literal 91 goes to Auswaehlen on a left release and to OpenMenu on a
    ''' right release.
    ''' </summary>
    Private Sub P91_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P91.MouseUp
        ' Errors raised inside the called methods stop at this handler and are not passed back to
        ' the WinForms event dispatch.
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(91)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(91)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P92; it uses the same three-way split as the others, keyed to index 92.
    ''' </summary>
    Private Sub P92_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P92.MouseUp
        On Error Resume Next

        ' When e.Button is Left, Auswaehlen(92) runs; Right and Middle compare unequal, so they
        ' skip this block.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(92)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(92)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P93; a left release over this control results in the call Auswaehlen(93).
    ''' </summary>
    Private Sub P93_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P93.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(93)
        End If

        ' OpenMenu receives 93, the same number Auswaehlen would get, so selection and menu always
        ' refer to one index here.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(93)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P94; buttons other than Left, Right or Middle, such as XButton1, match none of
    ''' the tests and do nothing.
    ''' </summary>
    Private Sub P94_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P94.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(94)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(94)
        End If
        ' The middle test sits on one line but behaves the same way as the two block Ifs above.
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P95; if the literal 95 drifted from the control's suffix, clicks on this picture
    ''' would act on another index.
    ''' </summary>
    Private Sub P95_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P95.MouseUp
        ' Unstructured error handling like this cannot be combined with a Try block in the same
        ' Sub.
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(95)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(95)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P96; the left button selects 96, the right button opens its menu, and the middle
    ''' button pages down.
    ''' </summary>
    Private Sub P96_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P96.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' Example: a left click released on P96 leads to the single call Auswaehlen(96) and
            ' nothing else.
            Auswaehlen(96)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(96)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P97; only MouseUp is handled here, so pressing a button without releasing it
    ''' triggers nothing.
    ''' </summary>
    Private Sub P97_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P97.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(97)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' A right release on P97 calls OpenMenu(97); a left release never reaches this line.
            OpenMenu(97)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P98; exactly one of the three calls runs for a given release, because e.Button
    ''' holds a single value that is compared by equality.
    ''' </summary>
    Private Sub P98_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P98.MouseUp
        ' If this line were removed, an error raised by the called methods would propagate out of
        ' the event handler.
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(98)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(98)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P99; the index is fixed at 99 and does not depend on scroll position or on
    ''' sender.
    ''' </summary>
    Private Sub P99_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P99.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(99)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(99)
        End If
        ' The page-down action is shared by every thumbnail, so the middle button here needs no
        ' reference to 99.
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P100; it follows the same pattern, with the literal 100 in both the select call
    ''' and the menu call.
    ''' </summary>
    Private Sub P100_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P100.MouseUp
        On Error Resume Next

        ' Left matches only when e.Button equals MouseButtons.Left exactly; a release that reports
        ' combined flags matches nothing.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(100)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(100)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P101; sender is ignored, so binding this Sub to a second control would still act
    ''' on index 101.
    ''' </summary>
    Private Sub P101_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P101.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(101)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' OpenMenu(101) runs only for a right release; its result, if any, is not used here.
            OpenMenu(101)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P102; the left, right and middle buttons map to Auswaehlen(102), OpenMenu(102)
    ''' and onePageDown().
    ''' </summary>
    Private Sub P102_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P102.MouseUp
        ' Any error in the calls below is dropped, so a failing selection gives no visible signal
        ' from this handler.
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(102)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(102)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P103; the number 103 appears twice in the body and must stay equal to the
    ''' Handles suffix.
    ''' </summary>
    Private Sub P103_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P103.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(103)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(103)
        End If
        ' A middle release ignores index 103 and calls only onePageDown.
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P104; each release runs at most one of the three tests to a call.
    ''' </summary>
    Private Sub P104_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P104.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' Trace: Left, then Auswaehlen(104); the Right and Middle tests that follow are
            ' evaluated and fail.
            Auswaehlen(104)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(104)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P105; the literal is 105 throughout, while sender and the mouse coordinates in e
    ''' go unread.
    ''' </summary>
    Private Sub P105_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P105.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(105)
        End If

        ' This runs only for Right; Left and Middle releases skip it and the later tests still
        ' execute.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(105)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P106; it mirrors the neighbouring handlers except for the control name and the
    ''' literal 106.
    ''' </summary>
    Private Sub P106_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P106.MouseUp
        ' Resume Next stays active for the whole Sub, covering all three calls below.
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(106)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(106)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P107; a left release selects 107 and a right release opens its menu.
    ''' </summary>
    Private Sub P107_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P107.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(107)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(107)
        End If
        ' With no index argument, this middle-button action cannot tell P107 apart from the other
        ' pictures.
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P108; it maps each release to the index 108 or to a page step.
    ''' </summary>
    Private Sub P108_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P108.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(108)
        End If

        ' A right release gives OpenMenu(108); left and middle releases never enter this block.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(108)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P109; the Handles clause alone wires it up, so no AddHandler is needed for this
    ''' control.
    ''' </summary>
    Private Sub P109_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P109.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' The selection call receives 109, taken from the literal rather than from any
            ' property of the control.
            Auswaehlen(109)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(109)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P110; if Auswaehlen(110) fails, the error is dropped and the remaining tests are
    ''' still checked.
    ''' </summary>
    Private Sub P110_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P110.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(110)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(110)
        End If
        ' A middle release pages down; this is the only branch that takes no index.
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P111; the same layout as the others, with index 111.
    ''' </summary>
    Private Sub P111_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P111.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(111)
        End If

        ' Right button test; it is separate from the left test, so reordering these blocks would
        ' not change the result.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(111)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P112; the literal 112 must match both the control named in Handles and the
    ''' intended index.
    ''' </summary>
    Private Sub P112_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P112.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' Example: a left release on P112 gives Auswaehlen(112).
            Auswaehlen(112)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(112)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P113; the three buttons map to select 113, menu 113 and page down.
    ''' </summary>
    Private Sub P113_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P113.MouseUp
        ' Resume Next also hides a failing OpenMenu(113), so a menu that does not appear raises no
        ' exception here.
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(113)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(113)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P114; a release of any unmatched button, such as XButton2, leaves the form
    ''' unchanged.
    ''' </summary>
    Private Sub P114_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P114.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(114)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' OpenMenu gets 114, the same value that the left branch passes to Auswaehlen.
            OpenMenu(114)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P115; this index is hard-coded and is not computed from a base number plus an
    ''' offset.
    ''' </summary>
    Private Sub P115_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P115.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(115)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(115)
        End If
        ' Middle release: onePageDown runs, and index 115 plays no part.
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P116; it selects, opens the menu for, or pages past index 116, depending on the
    ''' button.
    ''' </summary>
    Private Sub P116_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P116.MouseUp
        On Error Resume Next

        ' Trace for Left: 116 is passed to Auswaehlen, and the other two tests fail.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(116)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(116)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P117; both index literals read 117.
    ''' </summary>
    Private Sub P117_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P117.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(117)
        End If

        ' A right release on P117 leads to OpenMenu(117) and no other call.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(117)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P118; sender is unused, and the event data is read only for its Button value.
    ''' </summary>
    Private Sub P118_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P118.MouseUp
        ' From here on, a failed call moves execution to the next statement instead of raising an
        ' error.
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(118)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(118)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P119; it follows the same pattern, keyed to 119.
    ''' </summary>
    Private Sub P119_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P119.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(119)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(119)
        End If
        ' As in every handler here, the middle button is not tied to the thumbnail that was
        ' clicked.
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P120; a left release leads to Auswaehlen(120) and a right release to
    ''' OpenMenu(120).
    ''' </summary>
    Private Sub P120_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P120.MouseUp
        On Error Resume Next

        ' Equality check: Left alone matches, while a value holding several button flags would
        ' not.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(120)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(120)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P121; the literal 121 links this control to its selection index and menu index.
    ''' </summary>
    Private Sub P121_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P121.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(121)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Runs only on a right release; the index 121 is the same one used by the left branch.
            OpenMenu(121)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P122; each button value leads to at most one call.
    ''' </summary>
    Private Sub P122_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P122.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(122)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(122)
        End If
        ' The one-line If is equivalent to a block If; the middle release calls onePageDown.
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P123; editing the index means changing both occurrences of 123.
    ''' </summary>
    Private Sub P123_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P123.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' Example: a left release on P123 leads to Auswaehlen(123).
            Auswaehlen(123)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(123)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P124; the body is the same as its neighbours apart from the number 124.
    ''' </summary>
    Private Sub P124_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P124.MouseUp
        ' A runtime error in any call below is dropped, and execution goes on with the next If.
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(124)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(124)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P125; the left, right and middle buttons select, open the menu and page,
    ''' respectively.
    ''' </summary>
    Private Sub P125_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P125.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(125)
        End If

        ' The right-button block passes 125 to OpenMenu.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(125)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P126; the index comes from the literal, not from the sender or the control's
    ''' position.
    ''' </summary>
    Private Sub P126_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P126.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(126)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(126)
        End If
        ' A middle release calls onePageDown only; nothing here uses 126.
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P127; 127 is passed to both index-taking calls.
    ''' </summary>
    Private Sub P127_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P127.MouseUp
        On Error Resume Next

        ' A left release enters this block, while Right and Middle go on to their own tests.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(127)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(127)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P128; a copy of this Sub must update the Handles target and both literals, or
    ''' clicks on one picture act on another.
    ''' </summary>
    Private Sub P128_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P128.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(128)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' OpenMenu(128) runs for a right release.
            OpenMenu(128)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P129; each release is checked against all three buttons in turn.
    ''' </summary>
    Private Sub P129_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P129.MouseUp
        ' Errors from the calls below do not reach the caller of this event handler.
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(129)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(129)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P130; it keys selection and menu calls to index 130.
    ''' </summary>
    Private Sub P130_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P130.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(130)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(130)
        End If
        ' The middle button pages down without any index.
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P131; both calls that take an index receive 131.
    ''' </summary>
    Private Sub P131_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P131.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' Example: a left release gives Auswaehlen(131).
            Auswaehlen(131)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(131)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P132; it follows the same layout, with literal 132.
    ''' </summary>
    Private Sub P132_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P132.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(132)
        End If

        ' Right test: OpenMenu(132) runs only when e.Button equals Right.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(132)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P133; sender and the pointer location are not used.
    ''' </summary>
    Private Sub P133_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P133.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(133)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(133)
        End If
        ' A middle release pages down, independent of index 133.
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P134; the literal 134 must match the Handles suffix.
    ''' </summary>
    Private Sub P134_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P134.MouseUp
        ' Resume Next keeps a failing call from ending the handler with an error.
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(134)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(134)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P135; a left release selects 135 and a right release opens its menu.
    ''' </summary>
    Private Sub P135_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P135.MouseUp
        On Error Resume Next

        ' Equality against Left only; combined button flags do not match.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(135)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(135)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P136; the index 136 is fixed in the code.
    ''' </summary>
    Private Sub P136_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P136.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(136)
        End If

        ' A right release leads to OpenMenu(136); the other buttons skip this block.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(136)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P137; both index literals read 137.
    ''' </summary>
    Private Sub P137_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P137.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(137)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(137)
        End If
        ' onePageDown takes no index, so this behaves the same as on every other picture.
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P138; the left, right and middle buttons each lead to one call.
    ''' </summary>
    Private Sub P138_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P138.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' Trace: a left release on P138 gives the call Auswaehlen(138).
            Auswaehlen(138)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(138)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P139; it follows the same pattern, with index 139.
    ''' </summary>
    Private Sub P139_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P139.MouseUp
        ' An error raised by the called methods is dropped here rather than raised again.
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(139)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(139)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P140; sender is ignored and 140 is hard-coded.
    ''' </summary>
    Private Sub P140_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P140.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(140)
        End If

        ' A right release on P140 opens the menu for index 140.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(140)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P141; selection and menu both use 141.
    ''' </summary>
    Private Sub P141_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P141.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(141)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(141)
        End If
        ' A middle release pages down, and index 141 is unused on this path.
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P142; both occurrences of 142 must change together with the Handles target.
    ''' </summary>
    Private Sub P142_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P142.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' The left branch passes 142 to Auswaehlen.
            Auswaehlen(142)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(142)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P143; unmatched buttons such as XButton1 do nothing.
    ''' </summary>
    Private Sub P143_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P143.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(143)
        End If

        ' The right-button test runs whether or not the left test above matched.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(143)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P144; it follows the same layout, with index 144.
    ''' </summary>
    Private Sub P144_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P144.MouseUp
        ' Resume Next covers every statement that follows in this Sub.
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(144)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(144)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P145; 145 goes to Auswaehlen on Left and to OpenMenu on Right.
    ''' </summary>
    Private Sub P145_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P145.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(145)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(145)
        End If
        ' A middle release calls onePageDown, which does not use 145.
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P146; the index is a literal, not derived from sender.
    ''' </summary>
    Private Sub P146_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P146.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' Example: a left release on P146 gives Auswaehlen(146).
            Auswaehlen(146)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(146)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P147; it follows the same three-button split, keyed to 147.
    ''' </summary>
    Private Sub P147_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P147.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(147)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' OpenMenu receives 147 on a right release.
            OpenMenu(147)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P148; the literal 148 must match the control's suffix.
    ''' </summary>
    Private Sub P148_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P148.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(148)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(148)
        End If
        ' The middle button pages down regardless of index 148.
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P149; a left release selects 149 and a right release opens its menu.
    ''' </summary>
    Private Sub P149_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P149.MouseUp
        ' Any error from the calls below is dropped.
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(149)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(149)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P150; both index literals are 150.
    ''' </summary>
    Private Sub P150_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P150.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' Left branch: Auswaehlen(150).
            Auswaehlen(150)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(150)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P151; sender is not read, and 151 is fixed.
    ''' </summary>
    Private Sub P151_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P151.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(151)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(151)
        End If
        ' A middle release calls onePageDown without an index.
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P152; it follows the same pattern, with index 152.
    ''' </summary>
    Private Sub P152_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P152.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(152)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' A right release leads to OpenMenu(152).
            OpenMenu(152)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P153; unmatched buttons leave the form unchanged.
    ''' </summary>
    Private Sub P153_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P153.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(153)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(153)
        End If
        ' The middle button pages down, independent of 153.
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P154; selection and menu calls both use 154.
    ''' </summary>
    Private Sub P154_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P154.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' Example: a left release on P154 gives Auswaehlen(154).
            Auswaehlen(154)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(154)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P155; the literal 155 must stay in step with the Handles target.
    ''' </summary>
    Private Sub P155_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P155.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(155)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' OpenMenu(155) runs only for a right release.
            OpenMenu(155)
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

    ''' <summary>
    ''' Handler for P156, the highest index in this range; it follows the same three-button mapping,
    ''' with literal 156.
    ''' </summary>
    Private Sub P156_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P156.MouseUp
        ' Errors raised by the calls below are dropped, as in every handler above.
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Auswaehlen(156)
        End If

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            OpenMenu(156)
        End If
        ' A middle release on P156 pages down like on every other picture; no index is passed.
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()

    End Sub

End Class
