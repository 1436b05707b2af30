' Lays out and resizes the main window's panels and moves the two file panes through folders.
' Form2.Fenster.Text picks the active pane ("2" is the second pane, anything else is the first),
' and the pane paths are kept in Form2.Location and Form2.Location_b. Navigation methods rewrite
' those paths and then call EinlesenLokal to reload. The splitter handlers follow a fixed order:
' MouseDown stores the press position in oldX or oldY, MouseMove resizes against that stored
' value, and MouseUp saves the new proportion with SaveSetting. Most methods run under On Error
' Resume Next, so a failing statement is skipped and the rest of the method still runs.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Aligns the tab buttons to the right edge of Panel14 and Panel15. When a tab reads "Tab +",
    ''' only that button is shown flush right. Otherwise its "b" partner sits at the far right and
    ''' the main tab sits directly to its left.
    ''' </summary>
    Public Sub resizingTabs()
        On Error Resume Next

        If Tab1.Text = "Tab +" Then
            Tab1.Left = Panel14.Width - Tab1.Width
        Else
            Tab1.Left = Panel14.Width - Tab1.Width - Tab1b.Width
            Tab1b.Left = Panel14.Width - Tab1b.Width
        End If

        If Tab2.Text = "Tab +" Then
            Tab2.Left = Panel15.Width - Tab2.Width
        Else
            Tab2.Left = Panel15.Width - Tab2.Width - Tab2b.Width
            Tab2b.Left = Panel15.Width - Tab2b.Width
        End If

        Panel14.Refresh()
        Panel15.Refresh()
    End Sub
    Public Sub resizingQuickview()
        On Error Resume Next

        ' Portrait stacking needs three things together: the stacked-panes menu item is checked,
        ' Layout is 2 (also the default when unset), and the screen is taller than it is wide.
        Dim isPortraitStacked As Integer = 0
        If DateifensterÜbereinanderToolStripMenuItem.Checked = True And GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 2 Then
            If My.Computer.Screen.Bounds.Height > My.Computer.Screen.Bounds.Width Then
                isPortraitStacked = 1
            End If
        End If

        ' The preview height aims for width / 0.72, or 1.5 times that when portrait-stacked. It is
        ' capped by the space left above Panel11 and never goes below Form2.previewMinHeight. For
        ' example, a width of 360 gives 500, but with 450 free it becomes 450; in portrait it
        ' would aim for 750.
        If isPortraitStacked = 1 Then
            If (rightContainer.Width / 0.72 * 1.5) > (rightContainer.Height - Panel11.Height) Then
                If rightContainer.Height - Panel11.Height < Form2.previewMinHeight.Height Then
                    Vorschau.Height = Form2.previewMinHeight.Height
                Else
                    Vorschau.Height = (rightContainer.Height - Panel11.Height)
                End If
            Else
                If (rightContainer.Width / 0.72 * 1.5) < Form2.previewMinHeight.Height Then
                    Vorschau.Height = Form2.previewMinHeight.Height
                Else
                    Vorschau.Height = (rightContainer.Width / 0.72 * 1.5)
                End If
            End If
        Else
            If (rightContainer.Width / 0.72) > (rightContainer.Height - Panel11.Height) Then
                If rightContainer.Height - Panel11.Height < Form2.previewMinHeight.Height Then
                    Vorschau.Height = Form2.previewMinHeight.Height
                Else
                    Vorschau.Height = (rightContainer.Height - Panel11.Height)
                End If
            Else
                If (rightContainer.Width / 0.72) < Form2.previewMinHeight.Height Then
                    Vorschau.Height = Form2.previewMinHeight.Height
                Else
                    Vorschau.Height = (rightContainer.Width / 0.72)
                End If
            End If
        End If


        ' The divider lines and Panel11 are repositioned from the new preview size, so they must
        ' follow the height assignment above.
        Line14.Left = Vorschau.Width - 1
        Line12.Top = Vorschau.Height - 1
        Panel11.Top = Vorschau.Top + Vorschau.Height + 1

        Line5.Left = rightContainer.Width - 1

        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
            centerTaskSel()
        End If
        rightContainer.Refresh()
    End Sub
    ''' <summary>
    ''' Sets the bookmarks column width only while its menu item is checked. The width is the saved
    ''' fraction of screen width (default 0.12) but never more than 40% of the form width. On a
    ''' 1920-pixel screen that gives about 230, and with a 1000-pixel form the cap is 400.
    ''' </summary>
    Public Sub setBookMarksWidth()
        On Error Resume Next
        If LesezeichenAnwendungenToolStripMenuItem.Checked = False Then Exit Sub
        Dim bookmarksWidth As String = GetSetting("Operation Center x64 Platform", "Settings", "Bookmarks_Width", 0.12)
        If My.Computer.Screen.Bounds.Width * bookmarksWidth > Fix(Me.Width * 0.4) Then
            leftContainer.Width = Fix(Me.Width * 0.4)
        Else
            leftContainer.Width = My.Computer.Screen.Bounds.Width * CDbl(bookmarksWidth)
        End If

        ' Pins the close button to Panel6's right padding and places PictureBox13 1.3 of its own
        ' widths to the left of it.
        Schließen.Left = (Panel6.Width - Schließen.Width) - Panel6.Padding.Right
        PictureBox13.Left = Schließen.Left - Fix((PictureBox13.Width * 1.3))

        Schließen.Visible = True
    End Sub
    ''' <summary>
    ''' Moves the active pane up one folder by cutting its path back to the previous separator and
    ''' reloading.
    ''' </summary>
    Public Sub Übergeordnet()
        On Error Resume Next

        If Form2.Fenster.Text = "2" Then


            ' The scan starts at Len - 1 so that the current folder's own trailing backslash is
            ' skipped. For "C:\a\b\" it stops at j = 5 and keeps "C:\a\". At "C:\" no earlier
            ' backslash exists, so the path stays and nothing is reloaded. The path must end in
            ' "\" (or "/") for this to step up one level.
            For j As Integer = Len(Form2.Location_b.Text) - 1 To 1 Step -1
                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.Location_b.Text, j), 1) = "\" Or Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.Location_b.Text, j), 1) = "/" Then
                    Form2.Location_b.Text = Microsoft.VisualBasic.Left(Form2.Location_b.Text, j)
                    EinlesenLokal()
                    Exit For
                End If
            Next

        Else

            ' Same upward step as above, applied to the first pane's path in Form2.Location.
            For j As Integer = Len(Form2.Location.Text) - 1 To 1 Step -1
                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.Location.Text, j), 1) = "\" Or Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.Location.Text, j), 1) = "/" Then
                    Form2.Location.Text = Microsoft.VisualBasic.Left(Form2.Location.Text, j)
                    EinlesenLokal()
                    Exit For
                End If
            Next

        End If

    End Sub
    ''' <summary>
    ''' Sends the active pane to its root: the base of the OneDrive or cloud folder named in the
    ''' header title, or else the drive root.
    ''' </summary>
    Public Sub Stammordner()
        On Error Resume Next

        ' Each cloud entry is a "|"-separated setting. Appending five separators ensures that
        ' indexes 0 to 5 exist even for an empty or short setting. Index 1 is matched against the
        ' header title, index 0 is appended to the built path, and index 5 must read "show".
        Dim cloud0Items() As String = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud0", "") & "|||||").Split("|")
        Dim cloud1Items() As String = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud1", "") & "|||||").Split("|")
        Dim cloud2Items() As String = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud2", "") & "|||||").Split("|")



        If Form2.Fenster.Text = "2" Then

            ' A header that is exactly the OneDrive, cloud0 or cloud1 root means the pane is
            ' already at its root, so nothing changes.
            If HeaderTitle2.Text = "OneDrive\" Or HeaderTitle2.Text = cloud0Items(1) & "\" Or HeaderTitle2.Text = cloud1Items(1) & "\" Then Exit Sub

            If Microsoft.VisualBasic.Left(HeaderTitle2.Text, 9) = "OneDrive\" Then
                ' Dropping the last nine characters turns the Documents folder into the profile
                ' folder, so "C:\Users\name\Documents" becomes "C:\Users\name\OneDrive\".
                Dim localVar As String = FileIO.SpecialDirectories.MyDocuments
                localVar = Microsoft.VisualBasic.Left(localVar, Len(localVar) - 9)
                Form2.Location_b.Text = localVar & "OneDrive\"
                EinlesenLokal()
                Exit Sub
            Else

                If Microsoft.VisualBasic.Left(HeaderTitle2.Text, Len(cloud1Items(1)) + 1) = cloud1Items(1) & "\" And cloud1Items(5) = "show" Then
                    Dim newCloudPath As String = ""
                    Dim i_X As Integer = 0
                    ' Finds the third backslash in the Documents path and keeps everything up to
                    ' it, then appends the cloud folder name. For "C:\Users\name\Documents" the
                    ' backslashes sit at 3, 9 and 14, so the result is "C:\Users\name\" plus index
                    ' 0.
                    For i As Integer = 1 To Len(FileIO.SpecialDirectories.MyDocuments)
                        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(FileIO.SpecialDirectories.MyDocuments, i), 1) = "\" Then
                            i_X += 1
                            If i_X = 3 Then
                                newCloudPath = Microsoft.VisualBasic.Left(FileIO.SpecialDirectories.MyDocuments, i) & cloud1Items(0) & "\"
                                Exit For
                            End If
                        End If
                    Next
                    Form2.Location_b.Text = newCloudPath
                    EinlesenLokal()
                    Exit Sub
                End If

                If Microsoft.VisualBasic.Left(HeaderTitle2.Text, Len(cloud0Items(1)) + 1) = cloud0Items(1) & "\" And cloud0Items(5) = "show" Then
                    ' A cloud0 root is built under the Pictures folder rather than the profile
                    ' folder.
                    Form2.Location_b.Text = FileIO.SpecialDirectories.MyPictures & "\" & cloud0Items(0) & "\"
                    EinlesenLokal()
                    Exit Sub
                End If

                If Microsoft.VisualBasic.Left(HeaderTitle2.Text, Len(cloud2Items(1)) + 1) = cloud2Items(1) & "\" And cloud2Items(5) = "show" Then
                    Dim newCloudPath As String = ""
                    Dim i_X As Integer = 0
                    For i As Integer = 1 To Len(FileIO.SpecialDirectories.MyDocuments)
                        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(FileIO.SpecialDirectories.MyDocuments, i), 1) = "\" Then
                            i_X += 1
                            If i_X = 3 Then
                                newCloudPath = Microsoft.VisualBasic.Left(FileIO.SpecialDirectories.MyDocuments, i) & cloud2Items(0) & "\"
                                Exit For
                            End If
                        End If
                    Next
                    Form2.Location_b.Text = newCloudPath
                    EinlesenLokal()
                    Exit Sub
                End If

                ' Otherwise the pane goes to the drive root: the first two characters plus "\",
                ' e.g. "D:\work\" becomes "D:\", or "/" for a folder in Linux form. The shared
                ' reload at the end of the method runs only for this case, because every cloud
                ' branch reloads and exits itself.
                If Microsoft.VisualBasic.Left(Form2.Location_b.Text, 1) = "/" Then Form2.Location_b.Text = "/" Else Form2.Location_b.Text = Microsoft.VisualBasic.Left(Form2.Location_b.Text, 2) & "\"
            End If

        Else
            ' Same root resolution as for the second pane, but it reads HeaderTitle1 and writes
            ' Form2.Location.
            If HeaderTitle1.Text = "OneDrive\" Or HeaderTitle1.Text = cloud0Items(1) & "\" Or HeaderTitle1.Text = cloud1Items(1) & "\" Then Exit Sub

            If Microsoft.VisualBasic.Left(HeaderTitle1.Text, 9) = "OneDrive\" Then
                Dim localVar As String = FileIO.SpecialDirectories.MyDocuments
                localVar = Microsoft.VisualBasic.Left(localVar, Len(localVar) - 9)
                Form2.Location.Text = localVar & "OneDrive\"
                EinlesenLokal()
                Exit Sub
            Else

                If Microsoft.VisualBasic.Left(HeaderTitle1.Text, Len(cloud1Items(1)) + 1) = cloud1Items(1) & "\" And cloud1Items(5) = "show" Then
                    Dim newCloudPath As String = ""
                    Dim i_X As Integer = 0
                    For i As Integer = 1 To Len(FileIO.SpecialDirectories.MyDocuments)
                        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(FileIO.SpecialDirectories.MyDocuments, i), 1) = "\" Then
                            i_X += 1
                            If i_X = 3 Then
                                newCloudPath = Microsoft.VisualBasic.Left(FileIO.SpecialDirectories.MyDocuments, i) & cloud1Items(0) & "\"
                                Exit For
                            End If
                        End If
                    Next
                    Form2.Location.Text = newCloudPath
                    EinlesenLokal()
                    Exit Sub
                End If

                If Microsoft.VisualBasic.Left(HeaderTitle1.Text, Len(cloud0Items(1)) + 1) = cloud0Items(1) & "\" And cloud0Items(5) = "show" Then
                    Form2.Location.Text = FileIO.SpecialDirectories.MyPictures & "\" & cloud0Items(0) & "\"
                    EinlesenLokal()
                    Exit Sub
                End If

                If Microsoft.VisualBasic.Left(HeaderTitle1.Text, Len(cloud2Items(1)) + 1) = cloud2Items(1) & "\" And cloud2Items(5) = "show" Then
                    Dim newCloudPath As String = ""
                    Dim i_X As Integer = 0
                    For i As Integer = 1 To Len(FileIO.SpecialDirectories.MyDocuments)
                        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(FileIO.SpecialDirectories.MyDocuments, i), 1) = "\" Then
                            i_X += 1
                            If i_X = 3 Then
                                newCloudPath = Microsoft.VisualBasic.Left(FileIO.SpecialDirectories.MyDocuments, i) & cloud2Items(0) & "\"
                                Exit For
                            End If
                        End If
                    Next
                    Form2.Location.Text = newCloudPath
                    EinlesenLokal()
                    Exit Sub
                End If


                If Microsoft.VisualBasic.Left(Form2.Location.Text, 1) = "/" Then Form2.Location.Text = "/" Else Form2.Location.Text = Microsoft.VisualBasic.Left(Form2.Location.Text, 2) & "\"
            End If

        End If

        EinlesenLokal()
    End Sub

    ''' <summary>
    ''' One-shot timer: it disables itself on the first tick. If execStr is set, it starts that
    ''' command with focus and sets Timer40 to 2 seconds. In both cases it resets the cursor to the
    ''' arrow.
    ''' </summary>
    Private Sub Timer3_Tick_1(sender As System.Object, e As System.EventArgs) Handles Timer3.Tick
        On Error Resume Next

        Timer3.Enabled = False
        If execStr = "" Then
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
        Else
            Timer40.Interval = 2000
            Shell(execStr, AppWinStyle.NormalFocus)
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
        End If

    End Sub
    ''' <summary>
    ''' Writes "1" to Form2.isOptical when a CD-ROM drive has the same two-character prefix as drv,
    ''' compared without case, and "0" otherwise. Callers read the result from that text box, not
    ''' from a return value.
    ''' </summary>
    Public Sub checkIfOptical(ByVal drv As String)
        Dim var As Integer = 0
        For Each drive As IO.DriveInfo In IO.DriveInfo.GetDrives
            If LCase(Microsoft.VisualBasic.Left(drive.Name, 2)) = LCase(Microsoft.VisualBasic.Left(drv, 2)) AndAlso drive.DriveType = DriveType.CDRom Then
                var = 1
                Exit For
            End If
        Next
        Form2.isOptical.Text = var.ToString
    End Sub
    Private Sub Panel2_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel2.MouseDown
        On Error Resume Next


        ' Only the left button starts a drag. oldX becomes the reference point that later moves
        ' are measured from.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            oldX = e.X
            Dim fenst As String = Form2.Fenster.Text
            hideMenus()
            If fenst = "2" Then
                ListView2.Focus()
            Else
                ListView1.Focus()
            End If
            Panel27.BackgroundImage = Nothing
        End If

    End Sub

    Private Sub Panel2_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel2.MouseMove
        On Error Resume Next
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            oldX0 = e.X
            ' Movements within 2 pixels of the press point are ignored to avoid jitter. Dragging
            ' left makes oldX - e.X positive and widens the right container.
            If oldX - e.X < -2 Or oldX - e.X > 2 Then
                ' The width is kept between four ToolStripButton1 widths and half the form width.
                ' The preview layout is recalculated when the width is set to the minimum or
                ' changed freely.
                If rightContainer.Width + (oldX - e.X) < Fix(ToolStripButton1.Width * 4) Then
                    If rightContainer.Width <> Fix(ToolStripButton1.Width * 4) Then
                        rightContainer.Width = Fix(ToolStripButton1.Width * 4)
                        resizingQuickview()
                    End If
                Else
                    If rightContainer.Width + (oldX - e.X) > Fix(Me.Width / 2) Then
                        rightContainer.Width = Fix(Me.Width / 2)
                    Else
                        rightContainer.Width = rightContainer.Width + (oldX - e.X)
                        resizingQuickview()
                    End If
                End If
            End If

            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
                Label8.MinimumSize = New Size(Vorschau.Width, 0)
                Label8.MaximumSize = New Size(Vorschau.Width, 0)
            End If

            PictureBox11.Left = rightContainer.Width - (Fix(PictureBox11.Width * 1.65))
            ' Turning Timer2 off and on restarts its interval, so it fires only once the dragging
            ' pauses.
            Timer2.Enabled = False
            Timer2.Enabled = True
        End If

    End Sub
    Private Sub Panel2_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel2.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then

            '---Breite in KB speichern - Anfang
            Dim percentP As Double = rightContainer.Width / My.Computer.Screen.Bounds.Width
            SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Width", percentP)
            '---Breite in KB speichern - Ende
            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
                DateifensterAusrichtenToolStripMenuItem_Click(Me, e)
            End If
            ' resizing gets 1 when the preview takes more than 1/2.1 (about 47.6%) of the form
            ' width, and 0 otherwise.
            If rightContainer.Width > Fix(Me.Width / 2.1) Then
                resizing(1)
            Else
                resizing(0)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then

                Mover_L.SendToBack()
                Mover_R.SendToBack()
                resizingTabs()

            End If
            showColorGradientAgain()

        End If
    End Sub
    Private Sub PictureBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.DoubleClick
        On Error Resume Next

        Betrachten("")
    End Sub

    ''' <summary>
    ''' Renames the selection in the active pane: one item is edited in place, and several items go
    ''' to the Form42 dialog. Optical drives are refused first.
    ''' </summary>
    Public Sub Umbenennen()
        On Error Resume Next

        checkHideMenu()

        Dim varTMP As String
        If Form2.Fenster.Text = "2" Then
            varTMP = Form2.Location_b.Text
        Else
            varTMP = Form2.Location.Text
        End If

        ' checkIfOptical needs only the drive prefix, such as "D:", and reports back through
        ' Form2.isOptical.
        checkIfOptical(Microsoft.VisualBasic.Left(varTMP, 2))

        If Form2.isOptical.Text = "1" Then
            ' lang "1" selects the English message; any other value shows the German one.
            If Form2.lang.Text = "1" Then
                MsgBox("This drive is read-only.", MsgBoxStyle.Critical, "Rename")
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Critical, "Umbenennen")
            End If
            Exit Sub
        End If

        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count = 0 Then Exit Sub
            If ListView2.SelectedItems.Count > 1 Then
                secPathCheck()
                prepareFileOPs()
                Form42.Opacity = 1
                Form42.initForm()
                Form42.ShowDialog()
            Else
                ' Timer11 is stopped before the label edit begins.
                Timer11.Enabled = False
                ListView2.SelectedItems(0).BeginEdit()
            End If
        Else
            If ListView1.SelectedItems.Count = 0 Then Exit Sub
            If ListView1.SelectedItems.Count > 1 Then
                secPathCheck()
                prepareFileOPs()
                Form42.Opacity = 1
                Form42.initForm()
                Form42.ShowDialog()
            Else
                Timer11.Enabled = False
                ListView1.SelectedItems(0).BeginEdit()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Compares secPath0 and secPath1 with the two current pane paths. If either differs, the
    ''' process is ended on the spot with End.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining Or System.Runtime.CompilerServices.MethodImplOptions.NoOptimization)> Public Sub secPathCheck()
        On Error Resume Next

        Dim pCITmp As Integer = 0
        If secPath0 = Form2.Location.Text Then
        Else
            pCITmp = 1
        End If
        If secPath1 = Form2.Location_b.Text Then
        Else
            pCITmp = 1
        End If
        If pCITmp Then
            End
            Application.Exit()
        End If
    End Sub

    Private Sub Panel3_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel3.MouseDown

        On Error Resume Next
        Dim fenst As String = Form2.Fenster.Text
        hideMenus()
        If fenst = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If


        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            oldX = e.X
        End If
    End Sub

    Private Sub Panel3_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel3.MouseMove
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' Dateifenster2 changes width by the drag offset, but only when Dateifenster1's width
            ' minus that offset stays at 0 or above.
            If Dateifenster1.Width - (oldX - e.X) < 0 Then
            Else
                Dateifenster2.Width = Dateifenster2.Width + (oldX - e.X)
            End If
            Timer2.Enabled = False
            Timer2.Enabled = True
        End If

    End Sub
    Private Sub Panel3_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel3.MouseUp
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then

            '---Breite in KB speichern - Anfang
            Dim sumP As Integer = Dateifenster1.Width + Dateifenster2.Width
            ' Stores the second pane's share of the combined width; for example, 300 / (500 + 300)
            ' gives 0.375.
            Dim percentP As Double = Dateifenster2.Width / sumP
            SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_Breite", percentP)

            '---Breite in KB speichern - Ende
        End If

    End Sub

    Private Sub NavCDrv0_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv0.MouseDown
        On Error Resume Next

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            NavCDrv0cl()
        End If
    End Sub
    ''' <summary>
    ''' Opens the Desktop folder in the pane chosen by navContainerFenster, makes that pane active,
    ''' and adds a trailing backslash so upward navigation works. It then reloads and hides the
    ''' navigation container.
    ''' </summary>
    Public Sub NavCDrv0cl()
        On Error Resume Next

        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
            Form2.Location_b.Text = FileIO.SpecialDirectories.Desktop
            If Microsoft.VisualBasic.Right(Form2.Location_b.Text, 1) <> "\" Then
                Form2.Location_b.Text = Form2.Location_b.Text & "\"
            End If
        Else
            Form2.Fenster.Text = "1"
            Form2.Location.Text = FileIO.SpecialDirectories.Desktop
            If Microsoft.VisualBasic.Right(Form2.Location.Text, 1) <> "\" Then
                Form2.Location.Text = Form2.Location.Text & "\"
            End If
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Private Sub NavCDrv1_Click(sender As Object, e As System.EventArgs) Handles NavCDrv1.Click
        On Error Resume Next

        ' A click runs the action only when the navigation container was opened from the keyboard.
        If navOpenedByKey = 1 Then
            NavCDrv1cl()
        End If
    End Sub

    Private Sub NavCDrv1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv1.MouseDown
        On Error Resume Next
        ' When the container was opened by mouse, only a left-button press runs the action; when
        ' it was opened by key, any button does.
        If navOpenedByKey = 0 Then
            If e.Button <> System.Windows.Forms.MouseButtons.Left Then Exit Sub
        End If

        NavCDrv1cl()

    End Sub

    Private Sub Panel5_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel5.MouseDown
        On Error Resume Next
        Dim fenst As String = Form2.Fenster.Text
        hideMenus()
        If fenst = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            oldY = e.Y
        End If
    End Sub

    Private Sub Panel5_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel5.MouseMove
        On Error Resume Next
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' Vertical counterpart of the Panel3 drag: Dateifenster2's height changes by the
            ' vertical offset from oldY, unless Dateifenster1's height minus that offset would
            ' drop below 0.
            If Dateifenster1.Height - (oldY - e.Y) < 0 Then
            Else
                Dateifenster2.Height = Dateifenster2.Height + (oldY - e.Y)
            End If
            Timer2.Enabled = False
            Timer2.Enabled = True
        End If
    End Sub

    Private Sub Panel5_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel5.MouseUp
        On Error Resume Next
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' The height share is saved under the same "Dateifenster_Breite" key as the width
            ' share in Panel3_MouseUp, so whichever splitter is released last sets that value.
            Dim percentP As Double = Dateifenster2.Height / (Dateifenster1.Height + Dateifenster2.Height)
            SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_Breite", percentP)
        End If
    End Sub
End Class
