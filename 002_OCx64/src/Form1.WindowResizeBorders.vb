' Holds two groups of Form1 handlers: one that gives the selected list entries a colour letter by
' rewriting a hidden Categorization.oc file in the active pane's folder, and the mouse handlers of
' the window's edge and corner grips and header buttons. setKateg is reached from the kategYellow,
' kategGreen and kategCyan clicks. It rebuilds the category list in Form2.Temp_List, writes it to
' a temporary file under Form2.WorkDir, and copies that file over Categorization.oc. The grips
' share oldX and oldY: each grip's MouseDown stores the press point and clears Panel27's
' background image, and its MouseMove turns the pointer's distance from that point into a change
' of Left, Top, Width or Height. The header buttons minimise or maximise the window unless Timer43
' is running.
Imports System.Linq.Expressions
Imports System.IO.Compression
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Math
Imports System.Drawing.SystemIcons
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each line of Categorization.oc is an entry name with one category letter appended, and c is
    ''' the letter given to every selected item of the active list view. Form2.Fenster.Text "2"
    ''' selects the second pane (ListView2, Location_b); any other value selects the first
    ''' (ListView1, Location). The location texts are joined directly to names, so they are expected
    ''' to end with a separator.
    ''' </summary>
    Public Sub setKateg(c As String)
        On Error Resume Next
        prepareFileOPs()

        ' useSec is 1 only when a category file already exists. Otherwise the list starts empty
        ' and holds only the new entries.
        Dim useSec As Integer = 0

        If Form2.Fenster.Text = "2" Then
            If My.Computer.FileSystem.FileExists(Form2.Location_b.Text & "Categorization.oc") Then
                useSec = 1
            End If
        Else
            If My.Computer.FileSystem.FileExists(Form2.Location.Text & "Categorization.oc") Then
                useSec = 1
            End If
        End If
        ' Temp_List is cleared before reading, so nothing from an earlier call carries over into
        ' the rewritten file.
        Form2.Temp_List.Items.Clear()
        Dim existDir As Integer

        If useSec = 1 Then
            Err.Clear()
            If Form2.Fenster.Text = "2" Then
                FileOpen(1, Form2.Location_b.Text & "Categorization.oc", OpenMode.Input)
            Else
                FileOpen(1, Form2.Location.Text & "Categorization.oc", OpenMode.Input)
            End If
            ' A list that cannot be read is left as it is, so no category is lost.
            If Err.Number <> 0 Then Exit Sub
            Do Until EOF(1)
                Dim lineX As String = LineInput(1)

                If Form2.Fenster.Text = "2" Then
                    ' The last character, the category letter, is cut off before the existence
                    ' test. For the line "Photosy", the path Location & "Photos" is checked, and
                    ' the line is kept only if that folder or file still exists. Lines for deleted
                    ' or renamed items are therefore dropped on each rewrite.
                    If My.Computer.FileSystem.DirectoryExists(Strings.Left(Form2.Location_b.Text & lineX, Len(Form2.Location_b.Text & lineX) - 1)) Then
                        Form2.Temp_List.Items.Add(lineX)
                    End If
                    If My.Computer.FileSystem.FileExists(Strings.Left(Form2.Location_b.Text & lineX, Len(Form2.Location_b.Text & lineX) - 1)) Then
                        Form2.Temp_List.Items.Add(lineX)
                    End If
                Else
                    If My.Computer.FileSystem.DirectoryExists(Strings.Left(Form2.Location.Text & lineX, Len(Form2.Location.Text & lineX) - 1)) Then
                        Form2.Temp_List.Items.Add(lineX)
                    End If
                    If My.Computer.FileSystem.FileExists(Strings.Left(Form2.Location.Text & lineX, Len(Form2.Location.Text & lineX) - 1)) Then
                        Form2.Temp_List.Items.Add(lineX)
                    End If
                End If

            Loop
            FileClose(1)

        End If

        ' Every item in DateiOps loses its old category before the new one is added. A trailing
        ' backslash is cut first, and Dir then gives only the name part, so C:\Data\Photos\ yields
        ' Photos. The lines Photosr, Photosy, Photosg and Photosc are then removed. Items.Remove
        ' drops only the first equal line and ignores a line that is absent.
        For g = 0 To Form2.DateiOps.Items.Count - 1
            If Strings.Right(Form2.DateiOps.Items(g).ToString, 1) = "\" Then
                Form2.Temp_List.Items.Remove(Dir(Strings.Left(Form2.DateiOps.Items(g).ToString, Len(Form2.DateiOps.Items(g).ToString) - 1), FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "r")
                Form2.Temp_List.Items.Remove(Dir(Strings.Left(Form2.DateiOps.Items(g).ToString, Len(Form2.DateiOps.Items(g).ToString) - 1), FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "y")
                Form2.Temp_List.Items.Remove(Dir(Strings.Left(Form2.DateiOps.Items(g).ToString, Len(Form2.DateiOps.Items(g).ToString) - 1), FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "g")
                Form2.Temp_List.Items.Remove(Dir(Strings.Left(Form2.DateiOps.Items(g).ToString, Len(Form2.DateiOps.Items(g).ToString) - 1), FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "c")
            Else
                Form2.Temp_List.Items.Remove(Dir(Form2.DateiOps.Items(g).ToString, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "r")
                Form2.Temp_List.Items.Remove(Dir(Form2.DateiOps.Items(g).ToString, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "y")
                Form2.Temp_List.Items.Remove(Dir(Form2.DateiOps.Items(g).ToString, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "g")
                Form2.Temp_List.Items.Remove(Dir(Form2.DateiOps.Items(g).ToString, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "c")
            End If


        Next

        ' New lines are built from the list view texts, so for c = "g" a selected item Photos
        ' becomes Photosg.
        If Form2.Fenster.Text = "2" Then
            For w = 0 To ListView2.SelectedItems.Count - 1
                Form2.Temp_List.Items.Add(ListView2.SelectedItems(w).Text & c)
            Next
        Else
            For w = 0 To ListView1.SelectedItems.Count - 1
                Form2.Temp_List.Items.Add(ListView1.SelectedItems(w).Text & c)
            Next
        End If

        ' The whole list is written to a temporary file first and then copied over the category
        ' file, so Categorization.oc is replaced as a whole.
        FileOpen(2, Form2.WorkDir.Text & "categorization.tmp", OpenMode.Output)

        For t = 0 To Form2.Temp_List.Items.Count - 1
            PrintLine(2, Form2.Temp_List.Items(t).ToString)
        Next

        FileClose(2)

        existDir = 0

        ' Errors are counted from here only, so a failure in the attribute or copy steps below is
        ' what marks the folder as not writable.
        Err.Clear()
        If Form2.Fenster.Text = "2" Then


            If IO.File.Exists(Form2.Location_b.Text & "Categorization.oc") Then
                ' An existing file's attributes are reset to none before the copy lands on it in
                ' place. The file is hidden again right after the copy.
                IO.File.SetAttributes(Form2.Location_b.Text & "Categorization.oc", CType(0, IO.FileAttributes))
            End If
            FileCopy(Form2.WorkDir.Text & "categorization.tmp", Form2.Location_b.Text & "Categorization.oc")
            IO.File.SetAttributes(Form2.Location_b.Text & "Categorization.oc", IO.FileAttributes.Hidden)
        Else

            If IO.File.Exists(Form2.Location.Text & "Categorization.oc") Then
                IO.File.SetAttributes(Form2.Location.Text & "Categorization.oc", CType(0, IO.FileAttributes))
            End If
            FileCopy(Form2.WorkDir.Text & "categorization.tmp", Form2.Location.Text & "Categorization.oc")
            IO.File.SetAttributes(Form2.Location.Text & "Categorization.oc", IO.FileAttributes.Hidden)
        End If

        ' Any error from the attribute and copy steps sets existDir. The message then reports a
        ' read-only folder, in English when lang is "1" and in German otherwise.
        If Err.Number > 0 Then
            existDir = 1
        End If


        ' The temporary file is removed whether or not the copy succeeded.
        My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "categorization.tmp")


        If existDir = 1 Then
            If Form2.lang.Text = "1" Then
                MsgBox("The categorisation could not be allocated because the folder is read-only.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            Else
                MsgBox("Die Kategorisierung konnte nicht zugewiesen werden, weil der Ordner schreibgeschützt ist.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
            End If
        End If


        kategSelector.Visible = False


        ' On failure only hideMenus runs. The list views are refocused and EinlesenLokal is called
        ' only after a successful write.
        If existDir = 1 Then
            hideMenus()
        Else

            ' Fenster.Text is saved and put back around hiding MainMenu, with leaveQuickview at 1
            ' only during the hide. This keeps the pane that gets focus and is read again the same
            ' one the category was set in.
            Dim oldActiv As String = Form2.Fenster.Text
            leaveQuickview = 1

            MainMenu.Visible = False
            leaveQuickview = 0
            Form2.Fenster.Text = oldActiv

            If oldActiv = "2" Then
                ListView2.Focus()
            Else
                ListView1.Focus()
            End If

            EinlesenLokal()

        End If
    End Sub

    ''' <summary>
    ''' Only the left button assigns a category. The letter passed decides which line setKateg
    ''' writes for each selected item.
    ''' </summary>
    Private Sub kategYellow_MouseDown(sender As Object, e As MouseEventArgs) Handles kategYellow.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            setKateg("y")
        End If
    End Sub

    Private Sub kategGreen_MouseDown(sender As Object, e As MouseEventArgs) Handles kategGreen.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            setKateg("g")
        End If
    End Sub

    Private Sub kategCyan_MouseDown(sender As Object, e As MouseEventArgs) Handles kategCyan.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            setKateg("c")
        End If
    End Sub

    ''' <summary>
    ''' oldY is the press point inside the grip. It is not updated while dragging, because the grip
    ''' moves with the form's top edge, so e.Y - oldY on each move is the pointer's fresh offset
    ''' from that point.
    ''' </summary>
    Private Sub Mover_T_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_T.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then

            oldY = e.Y

            Panel27.BackgroundImage = Nothing

        End If
    End Sub

    Private Sub Mover_T_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_T.MouseMove
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            ' Top and Height change by the same amount, so the bottom edge stays put. For example,
            ' pressing at y = 3 and moving to y = 10 moves the top down 7 pixels and makes the
            ' window 7 pixels shorter.
            Me.Top = Me.Top + (e.Y - oldY)
            Me.Height = Me.Height - (e.Y - oldY)
        End If
    End Sub

    Private Sub Mover_T_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_T.MouseUp
        On Error Resume Next
        ' Releasing the top grip calls showColorGradientAgain, after Panel27's image was cleared
        ' on press.
        showColorGradientAgain()
    End Sub

    Private Sub Mover_TL_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_TL.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then

            oldY = e.Y
            oldX = e.X

            Panel27.BackgroundImage = Nothing

        End If
    End Sub

    Private Sub Mover_TL_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_TL.MouseMove
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            ' Both axes follow the same rule as the top edge: the right and bottom edges stay
            ' fixed while the top-left corner follows the pointer.
            Me.Top = Me.Top + (e.Y - oldY)
            Me.Height = Me.Height - (e.Y - oldY)

            Me.Left = Me.Left + (e.X - oldX)
            Me.Width = Me.Width - (e.X - oldX)

        End If
    End Sub

    Private Sub Mover_TR_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_TR.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then

            oldY = e.Y
            oldX = e.X

            Panel27.BackgroundImage = Nothing

        End If
    End Sub

    Private Sub Mover_TR_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_TR.MouseMove
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            ' The top edge moves as for the top grip, while the width grows by the horizontal
            ' offset, so the left edge stays fixed and the right edge follows the pointer.
            Me.Top = Me.Top + (e.Y - oldY)
            Me.Height = Me.Height - (e.Y - oldY)

            Me.Width = Me.Width + (e.X - oldX)
        End If
    End Sub

    Private Sub Mover_TL2_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_TL2.MouseDown
        On Error Resume Next
        ' The second top-left grip reuses the first grip's handlers with its own event args. The
        ' sender is not used, and only offsets within one grip matter, so the result is the same.
        Call Mover_TL_MouseDown(Me, e)
    End Sub

    Private Sub Mover_TL2_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_TL2.MouseMove
        On Error Resume Next
        Call Mover_TL_MouseMove(Me, e)
    End Sub

    Private Sub Mover_TR2_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_TR2.MouseDown
        On Error Resume Next
        Call Mover_TR_MouseDown(Me, e)
    End Sub

    Private Sub Mover_TR2_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_TR2.MouseMove
        On Error Resume Next
        Call Mover_TR_MouseMove(Me, e)
    End Sub

    Private Sub Mover_B_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_B.MouseDown
        On Error Resume Next
        ' spacerBottom_MouseDown runs first with the same event args, then the press point is
        ' stored as for the other grips.
        Call spacerBottom_MouseDown(Me, e)

        If e.Button = MouseButtons.Left Then

            oldY = e.Y

            Panel27.BackgroundImage = Nothing

        End If
    End Sub

    Private Sub Mover_B_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_B.MouseMove
        On Error Resume Next
        ' No resizing happens while myWindowState is minimized. The bottom, left and right grips
        ' check this; the top grips do not.
        If myWindowState = FormWindowState.Minimized Then Exit Sub
        If e.Button = MouseButtons.Left Then
            ' Dragging down grows the height. The grip moves with the bottom edge, so oldY stays a
            ' valid reference throughout the drag.
            Me.Height = Me.Height + (e.Y - oldY)
        End If

        ' Timer47 is enabled on every move over this grip, with or without a pressed button.
        Timer47.Enabled = True

    End Sub

    Private Sub Mover_BL_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_BL.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then

            oldY = e.Y
            oldX = e.X

            Panel27.BackgroundImage = Nothing

        End If
    End Sub

    Private Sub Mover_BL_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_BL.MouseMove
        On Error Resume Next
        If myWindowState = FormWindowState.Minimized Then Exit Sub
        If e.Button = MouseButtons.Left Then

            ' The left edge follows the pointer while the right edge stays fixed. Moving 5 pixels
            ' left gives e.X - oldX = -5, so Left drops by 5 and Width grows by 5.
            Me.Height = Me.Height + (e.Y - oldY)

            Me.Left = Me.Left + (e.X - oldX)
            Me.Width = Me.Width - (e.X - oldX)


        End If
    End Sub

    Private Sub Mover_BR_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_BR.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then

            oldY = e.Y
            oldX = e.X

            Panel27.BackgroundImage = Nothing

        End If
    End Sub

    Private Sub Mover_BR_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_BR.MouseMove
        On Error Resume Next
        If myWindowState = FormWindowState.Minimized Then Exit Sub
        If e.Button = MouseButtons.Left Then
            ' Height and width both grow with the pointer's offset, so the top-left corner stays
            ' fixed.
            Me.Height = Me.Height + (e.Y - oldY)

            Me.Width = Me.Width + (e.X - oldX)
        End If
    End Sub

    Private Sub Mover_BL2_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_BL2.MouseDown
        On Error Resume Next
        ' The second bottom-left and bottom-right grips forward to the first grips' handlers, so
        ' dragging either grip of a corner gives the same result.
        Call Mover_BL_MouseDown(Me, e)
    End Sub

    Private Sub Mover_BL2_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_BL2.MouseMove
        On Error Resume Next
        Call Mover_BL_MouseMove(Me, e)
    End Sub

    Private Sub Mover_BR2_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_BR2.MouseDown
        On Error Resume Next
        Call Mover_BR_MouseDown(Me, e)
    End Sub

    Private Sub Mover_BR2_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_BR2.MouseMove
        On Error Resume Next
        Call Mover_BR_MouseMove(Me, e)
    End Sub

    Private Sub Mover_L_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_L.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then

            oldX = e.X

            Panel27.BackgroundImage = Nothing

        End If
    End Sub

    Private Sub Mover_L_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_L.MouseMove
        On Error Resume Next
        If myWindowState = FormWindowState.Minimized Then Exit Sub
        If e.Button = MouseButtons.Left Then

            ' Left and Width change in opposite directions by the same offset, keeping the right
            ' edge in place.
            Me.Left = Me.Left + (e.X - oldX)
            Me.Width = Me.Width - (e.X - oldX)
        End If
    End Sub

    Private Sub Mover_R_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_R.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then

            oldX = e.X

            Panel27.BackgroundImage = Nothing

        End If
    End Sub

    Private Sub Mover_R_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_R.MouseMove
        On Error Resume Next
        If myWindowState = FormWindowState.Minimized Then Exit Sub
        If e.Button = MouseButtons.Left Then
            ' The width follows the pointer, so only the right edge moves.
            Me.Width = Me.Width + (e.X - oldX)
        End If
    End Sub

    ''' <summary>
    ''' Clicks are ignored while Timer43 runs. The bounds are saved under "Operation Center x64
    ''' Platform" \ "Settings" only when the window is normal, isMaximized is 0 and full screen is
    ''' unchecked, so a maximised or full-screen size is not stored from this path.
    ''' </summary>
    Private Sub PictureBox5_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox5.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            If Timer43.Enabled = True Then Exit Sub
            If WindowState = FormWindowState.Normal And isMaximized = 0 And GanzerBildschirmToolStripMenuItem.Checked = False Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_left", Me.Left)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_top", Me.Top)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_width", Me.Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_height", Me.Height)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_maximized", 0)
            End If
            If BatteriestandToolStripMenuItem.Checked = True Then Form33.Hide()

            ' treeOpen records Form16's state before Form16 is minimised along with this window: 1
            ' for normal, 2 for maximised and 3 for minimised. It is changed only when it is
            ' already above 0.
            If treeOpen > 0 Then

                If Form16.WindowState = FormWindowState.Normal Then treeOpen = 1
                If Form16.WindowState = FormWindowState.Maximized Then treeOpen = 2
                If Form16.WindowState = FormWindowState.Minimized Then treeOpen = 3

                Form16.WindowState = FormWindowState.Minimized

            End If

            Me.WindowState = FormWindowState.Minimized
        End If
    End Sub

    Private Sub PictureBox3_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox3.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then


            If Timer43.Enabled = True Then Exit Sub

            ' maximizeWindow is called regardless of isMaximized here.
            Call maximizeWindow()

        End If

    End Sub

    Sub maximizeWindow0()
        On Error Resume Next
        ' Unlike the PictureBox3 click, maximizeWindow is called here only when isMaximized is not
        ' 1.
        If isMaximized = 1 Then Exit Sub
        Call maximizeWindow()
    End Sub


    ' PictureBox6/7/4 are minimise, maximise and close of the full-screen header (windowPanel),
    ' as PictureBox5/3/2 are of windowPanel0.
    Private Sub PictureBox6_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox6.MouseDown
        On Error Resume Next
        ' The same sender and args are passed on, so the Timer43 guard and the settings saving
        ' apply to this button as well.
        PictureBox5_MouseDown(sender, e)
    End Sub

    Private Sub PictureBox7_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox7.MouseDown
        On Error Resume Next
        PictureBox3_MouseDown(sender, e)
    End Sub

    Private Sub PictureBox4_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox4.MouseDown
        On Error Resume Next
        PictureBox2_MouseDown(sender, e)
    End Sub
End Class
