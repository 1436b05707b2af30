' Handles keyboard input for the form, using the shiftPressed and strgPressed flags that are set
' in KeyDown and cleared in KeyUp. While strgPressed is 1, numpad plus and minus change the stored
' ImageSizePlus in steps of 0.25 and redraw. Otherwise Backspace moves the path in Form4.Location
' up one folder and reloads the list, and navigation keys can reveal the scrollbar. Letter keys
' call toolbar click handlers, chosen by which menu is visible and by Form4.lang.Text.
' AlleAuswählen copies every entry of Form4.Dateien into Form4.Sammelkorb and selects them.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    Sub Form3_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' With On Error Resume Next, any statement that fails is skipped and the handler carries
        ' on with the next one.
        On Error Resume Next

        ' While strgPressed is 1, only numpad plus and minus are acted on, and every other key is
        ' ignored until KeyUp resets the flag.
        If strgPressed = 1 Then

            If e.KeyCode = Keys.Add Then

                ' At 5.75 or above, nothing changes, so from 1 the steps run 1, 1.25 and so on up
                ' to 5.75.
                If ImageSizePlus >= 5.75 Then Exit Sub
                ImageSizePlus = ImageSizePlus + 0.25

                ' The new size is written to the per-user settings store under Settings/Sym_Size
                ' before the layout is redrawn.
                SaveSetting("Operation Center x64 Platform", "Settings", "Sym_Size", CStr(ImageSizePlus))
                createAbbrechen = 1
                SetImageSize()
                Timer1_Tick(Me, e)

            End If
            If e.KeyCode = Keys.Subtract Then

                ' The lower bound is an exact match: from 1.25 one press gives 1, and the next
                ' press exits here.
                If ImageSizePlus = 1 Then Exit Sub
                ImageSizePlus = ImageSizePlus - 0.25

                SaveSetting("Operation Center x64 Platform", "Settings", "Sym_Size", CStr(ImageSizePlus))
                createAbbrechen = 1
                SetImageSize()
                Timer1_Tick(Me, e)

            End If

        Else

            If e.KeyCode = Keys.Back Then

                If LCase(Form4.Location.Text) = LCase(Microsoft.VisualBasic.Left(FileIO.SpecialDirectories.MyDocuments, Len(FileIO.SpecialDirectories.MyDocuments) - 9)) & "onedrive" & "\" Then Exit Sub

                ' The five appended "|" make Split return at least six fields, so indexes 0 to 5
                ' exist even for an empty setting: "" gives "|||||", which splits into six empty
                ' strings.
                Dim getCloudSync() As String = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud0", "") & "|||||").Split("|"c)

                ' Backspace also stops at MyPictures\field0\, but only when field 0 is non-empty,
                ' field 4 is "on" and field 5 is "show".
                If LCase(Form4.Location.Text) = LCase(FileIO.SpecialDirectories.MyPictures & "\" & getCloudSync(0) & "\") And Len(getCloudSync(0)) > 0 And getCloudSync(4) = "on" And getCloudSync(5) = "show" Then Exit Sub

                ' Paths of three characters or fewer, such as "C:\", are treated as the top and
                ' left unchanged.
                If Len(Form4.Location.Text) > 3 Then

                    ' The scan starts one character before the end so the trailing backslash is
                    ' skipped. For "C:\A\B\", 6 gives "C:\A\B", and then 5 gives "C:\A\", which
                    ' becomes the new path.
                    For backDirectory As Integer = Len(Form4.Location.Text) - 1 To 1 Step -1

                        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form4.Location.Text, backDirectory), 1) = "\" Then

                            Form4.Location.Text = Microsoft.VisualBasic.Left(Form4.Location.Text, backDirectory)
                            EinlesenLokal()

                            createAbbrechen = 0

                            ' DoEvents lets pending window messages run after the reload and
                            ' before thumbnail creation starts.
                            Application.DoEvents()
                            createThumbnailsInBackground()

                            Exit For

                        End If

                    Next

                End If

            ElseIf e.KeyCode = Keys.ShiftKey Then
                shiftPressed = 1
            ElseIf e.KeyCode = Keys.ControlKey Then
                strgPressed = 1
            Else
                ' While the scrollbar is hidden, a navigation key only shows it and restarts
                ' Timer15 and Timer11, and the key itself goes no further.
                If VScrollBar1.Visible = False Then
                    If e.KeyCode = Keys.PageUp Or e.KeyCode = Keys.PageDown Or e.KeyCode = Keys.End Or e.KeyCode = Keys.Home Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then

                        ' Nothing happens if ImagesVisibleUntil already equals the last index of
                        ' Form4.Dateien or the list is empty.
                        If ImagesVisibleUntil = Form4.Dateien.Items.Count - 1 Then Exit Sub
                        If Form4.Dateien.Items.Count = 0 Then Exit Sub

                        ' Turning the timer off and on again restarts its interval from zero.
                        Timer15.Enabled = False
                        Timer15.Enabled = True

                        VScrollBar1.Visible = True

                        Timer11.Enabled = False
                        Timer11.Enabled = True

                        Exit Sub

                    End If
                End If
                If LayoutMenu.Visible Then
                    ' Form4.lang.Text "1" selects one set of letters, and any other value selects
                    ' the other. For example, ToolStripButton34 answers to F in one set and D in
                    ' the other.
                    If Form4.lang.Text = "1" Then
                        If e.KeyCode = Keys.F Then ToolStripButton34_Click(Me, e)
                        If e.KeyCode = Keys.G Then ToolStripButton20_Click(Me, e)
                        If e.KeyCode = Keys.S Then ToolStripButton25_Click(Me, e)
                        If e.KeyCode = Keys.U Then ToolStripButton36_Click(Me, e)
                    Else
                        If e.KeyCode = Keys.D Then ToolStripButton34_Click(Me, e)
                        If e.KeyCode = Keys.G Then ToolStripButton20_Click(Me, e)
                        If e.KeyCode = Keys.S Then ToolStripButton25_Click(Me, e)
                        If e.KeyCode = Keys.T Then ToolStripButton36_Click(Me, e)
                    End If
                End If

                ' Both menu checks run on the same key press, so if both menus are visible, one
                ' letter can trigger a handler from each.
                If MainMenu.Visible Then
                    If Form4.lang.Text = "1" Then
                        If e.KeyCode = Keys.S Then ToolStripButton10_Click(Me, e)
                        If e.KeyCode = Keys.H Then ToolStripButton5_Click(Me, e)
                        If e.KeyCode = Keys.I Then ToolStripButton11_Click(Me, e)
                        If e.KeyCode = Keys.A Then ToolStripButton22_Click(Me, e)
                        If e.KeyCode = Keys.B Then ToolStripButton12_Click(Me, e)
                        If e.KeyCode = Keys.Z Then ToolStripButton15_Click(Me, e)
                        If e.KeyCode = Keys.P Then ToolStripButton16_Click(Me, e)
                        If e.KeyCode = Keys.E Then ToolStripButton4_Click(Me, e)
                        If e.KeyCode = Keys.D Then ToolStripButton3_Click(Me, e)
                        If e.KeyCode = Keys.C Then ToolStripButton1_Click(Me, e)
                        If e.KeyCode = Keys.M Then ToolStripButton2_Click(Me, e)
                        If e.KeyCode = Keys.N Then ToolStripButton13_Click(Me, e)
                        If e.KeyCode = Keys.R Then ToolStripButton9_Click(Me, e)
                        If e.KeyCode = Keys.X Then ToolStripButton14_Click(Me, e)
                        If e.KeyCode = Keys.U Then ToolStripButton36_Click(Me, e)
                        If e.KeyCode = Keys.K Then ToolStripButton17_Click(Me, e)
                        If e.KeyCode = Keys.T Then ToolStripButton18_Click(Me, e)
                    Else
                        If e.KeyCode = Keys.D Then ToolStripButton10_Click(Me, e)
                        If e.KeyCode = Keys.S Then ToolStripButton5_Click(Me, e)
                        If e.KeyCode = Keys.I Then ToolStripButton11_Click(Me, e)
                        If e.KeyCode = Keys.A Then ToolStripButton22_Click(Me, e)
                        If e.KeyCode = Keys.P Then ToolStripButton12_Click(Me, e)
                        If e.KeyCode = Keys.Z Then ToolStripButton15_Click(Me, e)
                        If e.KeyCode = Keys.R Then ToolStripButton16_Click(Me, e)
                        If e.KeyCode = Keys.B Then ToolStripButton4_Click(Me, e)
                        If e.KeyCode = Keys.L Then ToolStripButton3_Click(Me, e)
                        If e.KeyCode = Keys.K Then ToolStripButton1_Click(Me, e)
                        If e.KeyCode = Keys.V Then ToolStripButton2_Click(Me, e)
                        If e.KeyCode = Keys.U Then ToolStripButton13_Click(Me, e)
                        If e.KeyCode = Keys.N Then ToolStripButton9_Click(Me, e)
                        If e.KeyCode = Keys.X Then ToolStripButton14_Click(Me, e)
                        If e.KeyCode = Keys.T Then ToolStripButton36_Click(Me, e)
                        If e.KeyCode = Keys.H Then ToolStripButton17_Click(Me, e)
                        If e.KeyCode = Keys.E Then ToolStripButton18_Click(Me, e)
                        If e.KeyCode = Keys.M Then ToolStripButton21_Click(Me, e)
                    End If
                End If

                If e.KeyCode = Keys.Enter Then DoubleClick(ImageSelected)

                ' Focus goes back to getKeys after every key that reaches this branch.
                getKeys.Focus()

            End If

        End If

    End Sub

    Sub AlleAuswählen()

        On Error Resume Next

        ' Nothing is done while Timer2 is enabled. Otherwise Sammelkorb is cleared and refilled
        ' with the string of every Dateien entry before SelectImages runs.
        If Timer2.Enabled Then Exit Sub
        Cursor = Cursors.WaitCursor

        Form4.Sammelkorb.Items.Clear()
        For i = 0 To Form4.Dateien.Items.Count - 1
            Form4.Sammelkorb.Items.Add(Form4.Dateien.Items(i).ToString)
        Next

        SelectImages()

        ' markFrom is set to -99 after the selection.
        markFrom = -99

        Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Releasing Shift or Control sets its flag back to 0, which ends the size-key mode in KeyDown.
    ''' </summary>
    Sub Form3_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        On Error Resume Next

        If e.KeyCode = Keys.ShiftKey Then
            shiftPressed = 0
        ElseIf e.KeyCode = Keys.ControlKey Then
            strgPressed = 0
        End If
    End Sub

End Class
