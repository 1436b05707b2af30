' Handlers for the quick-navigation menu's entries, each of which points one of two path boxes on
' Form2 at a folder, reloads the listing and hides the menu. Each entry has a Click handler, a
' MouseDown handler, or both, and these funnel into one shared routine per entry. That routine
' uses navContainerFenster to choose between Location_b and Location and records the choice in
' Form2.Fenster as "2" or "1". It then writes the path, calls EinlesenLokal and hides
' NavContainer. The drive entries take the first two characters of the entry's caption as the
' root, while entries 2 and 3 build the path from the user's special folders. The last handlers
' let LinkLabel7 and LinkLabel8 answer Enter and Esc while the search box is open, and close that
' box.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'QuickBar4
    Private Sub NavCDrv4_Click(sender As Object, e As EventArgs) Handles NavCDrv4.Click
        ' On Error Resume Next turns any runtime error into a skip to the next statement, so a
        ' failure in one step does not stop the rest of the handler.
        On Error Resume Next
        ' Click only acts when navOpenedByKey is 1, so the keyboard-opened menu is served here and
        ' the mouse route goes through MouseDown.
        If navOpenedByKey = 1 Then
            NavCDrv4cl()
        End If
    End Sub
    Private Sub NavCDrv4_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv4.MouseDown
        On Error Resume Next
        ' When navOpenedByKey is 0, only the left button continues. Any other value of
        ' navOpenedByKey lets every mouse button through to the shared routine.
        If navOpenedByKey = 0 Then
            If e.Button = MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv4cl()
    End Sub
    Public Sub NavCDrv4cl()
        On Error Resume Next
        ' Only navContainerFenster = 2 targets the second box. Every other value, including 0 or
        ' an unset field, falls back to marker "1" and the Location box.
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        ' The marker was just written from navContainerFenster, so this test always makes the same
        ' choice as the one above. It reads the marker back instead of the field.
        If Form2.Fenster.Text = "2" Then
            ' The root comes from the caption's first two characters. For example, a caption "C:
            ' System" gives "C:" & "\" = "C:\".
            Form2.Location_b.Text = Strings.Left(NavCDrv4.Text, 2) & "\"
        Else
            Form2.Location.Text = Strings.Left(NavCDrv4.Text, 2) & "\"
        End If
        ' The marker and path box are set before EinlesenLokal runs, so any read of those Form2
        ' boxes during that call sees the new values.
        EinlesenLokal()
        ' The menu is hidden last. Because errors resume, it closes even when setting the path or
        ' reloading failed.
        NavContainer.Visible = False
    End Sub
    'QuickBar2
    Private Sub NavCDrv2_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv2.MouseDown
        ' Entry 2 is wired to MouseDown only, so with navOpenedByKey = 1 any mouse button opens it
        ' and no Click route exists for it.
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv2cl()
    End Sub
    Public Sub NavCDrv2cl()
        On Error Resume Next
        ' The variable stays empty if the documents path has fewer than three backslashes, and
        ' that empty string is then written to the path box as is.
        Dim downloads As String = ""
        Dim backslashCount As Integer = 0
        ' Each pass takes the prefix of length i and tests its last character, which finds the
        ' position of every backslash from left to right.
        For i = 1 To Len(FileIO.SpecialDirectories.MyDocuments)
            If Strings.Right(Strings.Left(FileIO.SpecialDirectories.MyDocuments, i), 1) = "\" Then
                backslashCount = backslashCount + 1
                ' The third backslash ends the user-profile part of the path. For example,
                ' "C:\Users\Sam\Documents" has backslashes at 3, 9 and 13, so the prefix is
                ' "C:\Users\Sam\" and the result is "C:\Users\Sam\Downloads\".
                If backslashCount = 3 Then
                    downloads = Strings.Left(FileIO.SpecialDirectories.MyDocuments, i) & "Downloads" & "\"
                    Exit For
                End If
            End If
        Next
        ' Here the marker and the path box are set together in one branch, rather than with a
        ' second test on Fenster.
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
            Form2.Location_b.Text = downloads
        Else
            Form2.Fenster.Text = "1"
            Form2.Location.Text = downloads
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Private Sub NavCDrv3_Click(sender As Object, e As EventArgs) Handles NavCDrv3.Click
        ' Entry 3 uses the same split as the drive entries: Click only for the key-opened menu,
        ' MouseDown for the mouse.
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv3cl()
        End If
    End Sub
    Private Sub NavCDrv3_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv3.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv3cl()
    End Sub
    Public Sub NavCDrv3cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
            ' The path comes from the user's Pictures special folder rather than from the entry's
            ' caption.
            Form2.Location_b.Text = FileIO.SpecialDirectories.MyPictures
            ' A trailing backslash is added when missing, so this path ends in "\" just like the
            ' drive roots the other entries write.
            If Strings.Right(Form2.Location_b.Text, 1) <> "\" Then
                Form2.Location_b.Text = Form2.Location_b.Text & "\"
            End If
        Else
            Form2.Fenster.Text = "1"
            Form2.Location.Text = FileIO.SpecialDirectories.MyPictures
            ' This is the same trailing-backslash rule for the first box. For example,
            ' "C:\Users\Sam\Pictures" becomes "C:\Users\Sam\Pictures\".
            If Strings.Right(Form2.Location.Text, 1) <> "\" Then
                Form2.Location.Text = Form2.Location.Text & "\"
            End If
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    'QuickBar5
    Private Sub NavCDrv5_Click(sender As Object, e As EventArgs) Handles NavCDrv5.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv5cl()
        End If
    End Sub
    Private Sub NavCDrv5_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv5.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv5cl()
    End Sub
    Public Sub NavCDrv5cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            ' For example, a caption "E: Backup" becomes "E:\". Only the first two characters
            ' count, so the caption has to start with the drive letter and colon.
            Form2.Location_b.Text = Strings.Left(NavCDrv5.Text, 2) & "\"
        Else
            Form2.Location.Text = Strings.Left(NavCDrv5.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    'QuickBar6
    Private Sub NavCDrv6_Click(sender As Object, e As EventArgs) Handles NavCDrv6.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv6cl()
        End If
    End Sub
    Private Sub NavCDrv6_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv6.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv6cl()
    End Sub
    Public Sub NavCDrv6cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            ' A caption shorter than two characters is taken whole, so an empty caption produces
            ' just "\".
            Form2.Location_b.Text = Strings.Left(NavCDrv6.Text, 2) & "\"
        Else
            Form2.Location.Text = Strings.Left(NavCDrv6.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    'QuickBar7
    Private Sub NavCDrv7_Click(sender As Object, e As EventArgs) Handles NavCDrv7.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv7cl()
        End If
    End Sub
    Private Sub NavCDrv7_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv7.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv7cl()
    End Sub
    Public Sub NavCDrv7cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            ' Nothing checks whether the drive exists before EinlesenLokal is called, and any
            ' error there is skipped by resume-next.
            Form2.Location_b.Text = Strings.Left(NavCDrv7.Text, 2) & "\"
        Else
            Form2.Location.Text = Strings.Left(NavCDrv7.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    'QuickBar8
    Private Sub NavCDrv8_Click(sender As Object, e As EventArgs) Handles NavCDrv8.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv8cl()
        End If
    End Sub
    Private Sub NavCDrv8_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv8.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv8cl()
    End Sub
    Public Sub NavCDrv8cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            ' For example, with navContainerFenster = 2 and caption "H:", Fenster becomes "2" and
            ' Location_b becomes "H:\".
            Form2.Location_b.Text = Strings.Left(NavCDrv8.Text, 2) & "\"
        Else
            Form2.Location.Text = Strings.Left(NavCDrv8.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    'QuickBar9
    Private Sub NavCDrv9_Click(sender As Object, e As EventArgs) Handles NavCDrv9.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv9cl()
        End If
    End Sub
    Private Sub NavCDrv9_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv9.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv9cl()
    End Sub
    Public Sub NavCDrv9cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            ' With navContainerFenster = 1 and caption "K: Media", Fenster becomes "1" and
            ' Location becomes "K:\".
            Form2.Location_b.Text = Strings.Left(NavCDrv9.Text, 2) & "\"
        Else
            Form2.Location.Text = Strings.Left(NavCDrv9.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    'QuickBar10
    Private Sub NavCDrv10_Click(sender As Object, e As EventArgs) Handles NavCDrv10.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv10cl()
        End If
    End Sub
    Private Sub NavCDrv10_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv10.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv10cl()
    End Sub
    Public Sub NavCDrv10cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            ' Entries 4 to 16 share this same caption-to-root pattern and differ only in which
            ' control's Text they read.
            Form2.Location_b.Text = Strings.Left(NavCDrv10.Text, 2) & "\"
        Else
            Form2.Location.Text = Strings.Left(NavCDrv10.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    'QuickBar11
    Private Sub NavCDrv11_Click(sender As Object, e As EventArgs) Handles NavCDrv11.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv11cl()
        End If
    End Sub
    Private Sub NavCDrv11_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv11.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv11cl()
    End Sub
    Public Sub NavCDrv11cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            ' Location_b and Location are written independently, so the box not chosen keeps its
            ' earlier path.
            Form2.Location_b.Text = Strings.Left(NavCDrv11.Text, 2) & "\"
        Else
            Form2.Location.Text = Strings.Left(NavCDrv11.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    'QuickBar12
    Private Sub NavCDrv12_Click(sender As Object, e As EventArgs) Handles NavCDrv12.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv12cl()
        End If
    End Sub
    Private Sub NavCDrv12_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv12.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv12cl()
    End Sub
    Public Sub NavCDrv12cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            ' The caption is read at the moment of the call, so relabelling the entry at runtime
            ' changes the folder it opens.
            Form2.Location_b.Text = Strings.Left(NavCDrv12.Text, 2) & "\"
        Else
            Form2.Location.Text = Strings.Left(NavCDrv12.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    'QuickBar13
    Private Sub NavCDrv13_Click(sender As Object, e As EventArgs) Handles NavCDrv13.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv13cl()
        End If
    End Sub
    Private Sub NavCDrv13_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv13.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv13cl()
    End Sub
    Public Sub NavCDrv13cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            ' For example, a caption "Q:\" already contains the root, but only "Q:" is kept before
            ' "\" is added, so the result is still "Q:\".
            Form2.Location_b.Text = Strings.Left(NavCDrv13.Text, 2) & "\"
        Else
            Form2.Location.Text = Strings.Left(NavCDrv13.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    'QuickBar14
    Private Sub NavCDrv14_Click(sender As Object, e As EventArgs) Handles NavCDrv14.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv14cl()
        End If
    End Sub
    Private Sub NavCDrv14_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv14.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv14cl()
    End Sub
    Public Sub NavCDrv14cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Strings.Left(NavCDrv14.Text, 2) & "\"
        Else
            Form2.Location.Text = Strings.Left(NavCDrv14.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    'QuickBar15
    Private Sub NavCDrv15_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv15.MouseDown
        ' Entry 15 reacts only through MouseDown, so the key-opened menu reaches it with any mouse
        ' button and never through Click.
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv15cl()
    End Sub
    Public Sub NavCDrv15cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            ' As with the other drive entries, the first two caption characters plus "\" form the
            ' root written to the chosen box.
            Form2.Location_b.Text = Strings.Left(NavCDrv15.Text, 2) & "\"
        Else
            Form2.Location.Text = Strings.Left(NavCDrv15.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    'QuickBar16
    Private Sub NavCDrv16_Click(sender As Object, e As EventArgs) Handles NavCDrv16.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv16cl()
        End If
    End Sub
    Private Sub NavCDrv16_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv16.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv16cl()
    End Sub
    Public Sub NavCDrv16cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            ' Entry 16 is the last drive entry and follows the same path, reload and hide order as
            ' the others.
            Form2.Location_b.Text = Strings.Left(NavCDrv16.Text, 2) & "\"
        Else
            Form2.Location.Text = Strings.Left(NavCDrv16.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    'SuchBox
    Private Sub LinkLabel8_GotFocus(sender As Object, e As EventArgs) Handles LinkLabel8.GotFocus
        On Error Resume Next
        ' While the search box's cancel link has focus, Enter on the form is routed to LinkLabel7
        ' and Esc to LinkLabel8.
        AcceptButton = LinkLabel7
        CancelButton = LinkLabel8
    End Sub
    Private Sub LinkLabel8_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel8.LinkClicked
        On Error Resume Next
        ' Only a left-button activation closes the search box. Any other button leaves it open
        ' with Enter and Esc still bound.
        If e.Button = MouseButtons.Left Then
            suchContainer.Visible = False
            ' Both form bindings are cleared when the box closes, so Enter and Esc stop reaching
            ' the hidden links.
            AcceptButton = Nothing
            CancelButton = Nothing
        End If
    End Sub
End Class
