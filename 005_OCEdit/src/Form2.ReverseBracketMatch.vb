' Finds the opening bracket that pairs with a closing round, curly or square bracket at or just
' before the caret in RichTextBox1, then selects it and scrolls to it. The routine scans backward
' through the text before the bracket. It keeps a separate nesting count for each bracket kind,
' and skips runs of characters that are not brackets. If nothing matches, the user's original
' selection is put back.
Option Explicit On

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Public Sub theseBracketsReverse()

        On Error Resume Next

        Dim positionStart As Object
        ' The caret and selection length are saved here so the selection can be restored when no
        ' bracket is found, or when no match is found.
        positionStart = RichTextBox1.SelectionStart

        Dim textLength As Object
        textLength = RichTextBox1.SelectionLength
        Dim bracket As String
        bracket = ""
        Dim metBracket As Integer
        metBracket = 0

10:     RichTextBox1.SelectionLength = 1
        If RichTextBox1.SelectedText = ")" Then bracket = ")"
        If RichTextBox1.SelectedText = "}" Then bracket = "}"
        If RichTextBox1.SelectedText = "]" Then bracket = "]"

        ' The character at the caret is tested first. If it is not a closing bracket, the caret
        ' moves back one place and the test runs once more, so a caret just after ")" also works.
        ' The metBracket flag limits this to one retry.
        If bracket = "" And metBracket = 0 Then RichTextBox1.SelectionStart = RichTextBox1.SelectionStart - 1 : metBracket = 1 : GoTo 10


        If bracket = "" Then RichTextBox1.SelectionStart = positionStart : RichTextBox1.SelectionLength = textLength : Exit Sub

        Me.Cursor = Cursors.WaitCursor


        Dim textToCheck As String

        ' Only the last 200000 characters up to and including the bracket are scanned. For
        ' example, with SelectionStart 250000, the first 50001 characters are dropped.
        ' finishOffset holds that count so that scan positions map back to positions in the box.
        textToCheck = Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(RichTextBox1.Text, RichTextBox1.SelectionStart + 1), 200000)

        Dim finishOffset As Integer
        finishOffset = 0

        If RichTextBox1.SelectionStart + 1 > 200000 Then finishOffset = RichTextBox1.SelectionStart + 1 - 200000

        Dim thisBracket As String
        thisBracket = ""

        Dim theRound As Integer
        Dim theCurve As Integer
        Dim theSquare As Integer
        theRound = 0
        theCurve = 0
        theSquare = 0

        ' w is a 1-based index into textToCheck, and w = 0 yields an empty string. The starting
        ' bracket is read first, which raises its own counter to 1. A same-kind opening bracket
        ' that brings the counter back to 0 is the match.
        For w = Len(textToCheck) To 0 Step -1

            thisBracket = Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(textToCheck, w), 1)
            If thisBracket = ")" Then
                theRound = theRound + 1

            ElseIf thisBracket = "}" Then
                theCurve = theCurve + 1

            ElseIf thisBracket = "]" Then
                theSquare = theSquare + 1
            ElseIf thisBracket = "(" Then
                theRound = theRound - 1

            ElseIf thisBracket = "{" Then
                theCurve = theCurve - 1
            ElseIf thisBracket = "[" Then
                theSquare = theSquare - 1
            Else
                Dim newPosition As Integer
                newPosition = -1
                Dim rr As Object
                rr = 0

                ' The text is padded with a leading space, so position w + 1 in the padded text is
                ' character w. rr - 1 then gives the 1-based position of the nearest bracket of
                ' each kind at or before w, and the largest of these is kept.
                rr = InStrRev(" " & textToCheck, "(", w + 1)
                If rr > 0 Then
                    If newPosition < rr - 1 Then
                        newPosition = rr - 1
                    End If
                End If
                rr = 0

                rr = InStrRev(" " & textToCheck, "{", w + 1)
                If rr > 0 Then
                    If newPosition < rr - 1 Then
                        newPosition = rr - 1
                    End If
                End If
                rr = 0

                rr = InStrRev(" " & textToCheck, "[", w + 1)
                If rr > 0 Then
                    If newPosition < rr - 1 Then
                        newPosition = rr - 1
                    End If
                End If


                rr = 0
                rr = InStrRev(" " & textToCheck, ")", w + 1)
                If rr > 0 Then
                    If newPosition < rr - 1 Then
                        newPosition = rr - 1
                    End If
                End If
                rr = 0
                rr = InStrRev(" " & textToCheck, "}", w + 1)
                If rr > 0 Then
                    If newPosition < rr - 1 Then
                        newPosition = rr - 1
                    End If
                End If
                rr = 0

                rr = InStrRev(" " & textToCheck, "]", w + 1)
                If rr > 0 Then
                    If newPosition < rr - 1 Then
                        newPosition = rr - 1
                    End If
                End If
                ' This jumps over characters that are not brackets. Setting w to newPosition + 1
                ' and then going to Next makes the loop step to newPosition. For example, in
                ' "a(bc)", from w = 4 the loop lands on the "(" at w = 2.
                If newPosition > -1 And newPosition < w Then
                    w = newPosition + 1
                    GoTo 18 'continue
                End If

            End If

15:

            If thisBracket = "(" And bracket = ")" Then

                If theRound = 0 Then
                    ' The 1-based w plus the dropped prefix, minus one, gives the 0-based
                    ' SelectionStart of the matching bracket.
                    RichTextBox1.SelectionStart = w + finishOffset - 1
                    RichTextBox1.SelectionLength = 1

                    RichTextBox1.ScrollToCaret()

                    Me.Cursor = Cursors.Arrow
                    Exit Sub
                End If
            End If
            If thisBracket = "{" And bracket = "}" Then
                If theCurve = 0 Then
                    RichTextBox1.SelectionStart = w + finishOffset - 1
                    RichTextBox1.SelectionLength = 1

                    RichTextBox1.ScrollToCaret()

                    Me.Cursor = Cursors.Arrow
                    Exit Sub
                End If
            End If
            If thisBracket = "[" And bracket = "]" Then
                If theSquare = 0 Then
                    RichTextBox1.SelectionStart = w + finishOffset - 1
                    RichTextBox1.SelectionLength = 1

                    RichTextBox1.ScrollToCaret()

                    Me.Cursor = Cursors.Arrow
                    Exit Sub
                End If
            End If
18:
        Next
        ' The loop ran out without a match, so the original selection is restored.
        RichTextBox1.SelectionStart = positionStart

        RichTextBox1.SelectionLength = textLength
        Me.Cursor = Cursors.Arrow

    End Sub


End Class
