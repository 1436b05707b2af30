' Event handlers of the main form that point one of its two file panes at a chosen folder and then
' reload that pane. Each navigation action writes a target path into Form3.locationLocal, or
' Form3.locationServer for pane 2, sets Form3.Fenster to the pane number, calls EinlesenLokal or
' EinlesenServer and hides the NavContainer popup. Form3.Fenster is the shared state that says
' which pane is active, and it is set before the reload call in every navigation routine. The
' mouse handlers look at navOpenedByKey: when it is 0, only the left button acts and mouse
' movement over Panel3 closes the popup. Two toolbar buttons switch a pane between list and
' details view and store that choice with SaveSetting.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports System.Security
Imports System.Runtime.InteropServices.Marshal
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the active pane to its root folder. For pane 2 it cuts the server path down to its
    ''' first two characters plus a backslash. For pane 1 the root depends on the prefix of
    ''' HeaderTitle1.Text: a OneDrive folder, one of three configured cloud folders, or the drive
    ''' root. Every path in pane 1 ends in EinlesenLokal, and so does the server branch, because the
    ''' call at the end runs after either branch.
    ''' </summary>
    Public Sub Stammordner()
        'On Error Resume Next
        If Form3.Fenster.Text = "2" Then
            ' Keeps only the first two characters, so "X:/some/dir" becomes "X:\".
            Form3.locationServer.Text = Strings.Left(Form3.locationServer.Text, 2) & "\"
        Else
            'Check OneDrive 
            If Strings.Left(HeaderTitle1.Text, 9) = "OneDrive\" Then
                Dim oneDrv As String = Strings.Left(My.Computer.FileSystem.SpecialDirectories.MyDocuments, Len(My.Computer.FileSystem.SpecialDirectories.MyDocuments) - 9)
                Form3.locationLocal.Text = oneDrv & "OneDrive\"
                EinlesenLokal()
                Return
            End If

            ' Each cloud entry is a "|"-separated registry string. Appending five extra "|"
            ' guarantees at least six fields, so indices 0 to 5 exist even when the setting is
            ' missing. An empty setting splits into six empty strings. The code uses field 0 as
            ' the folder name, field 1 as the header prefix to match, and field 5, which must be
            ' "show", to enable the entry.
            Dim cld0 As String() = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud0", "") & "|||||").Split("|"c)
            Dim cld1 As String() = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud1", "") & "|||||").Split("|"c)
            Dim cld2 As String() = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud2", "") & "|||||").Split("|"c)
            ' Matches the prefix plus a backslash, so "Box" does not match a title starting
            ' "Boxes\". The entries are tested in the order cloud1, cloud0, cloud2, and the first
            ' match returns.
            If Strings.Left(HeaderTitle1.Text, Len(cld1(1)) + 1) = cld1(1) & "\" And cld1(5) = "show" Then
                Dim GFP As String = ""
                Dim sty As Integer = 0
                For ss1 = 1 To Len(My.Computer.FileSystem.SpecialDirectories.MyDocuments)
                    If Strings.Right(Strings.Left(My.Computer.FileSystem.SpecialDirectories.MyDocuments, ss1), 1) = "\" Then
                        sty = sty + 1
                        If sty = 3 Then
                            GFP = Strings.Left(My.Computer.FileSystem.SpecialDirectories.MyDocuments, ss1) & cld1(0) & "\"
                            Exit For
                        End If
                    End If
                Next
                ' Because of the Return that follows, EinlesenLokal runs once per match and the
                ' later cloud checks are skipped.
                Form3.locationLocal.Text = GFP
                EinlesenLokal()
                Return
            End If
            If Strings.Left(HeaderTitle1.Text, Len(cld0(1)) + 1) = cld0(1) & "\" And cld0(5) = "show" Then
                ' Unlike cloud1 and cloud2, this entry is resolved below the Pictures folder
                ' rather than below the user folder.
                Form3.locationLocal.Text = My.Computer.FileSystem.SpecialDirectories.MyPictures & "\" & cld0(0) & "\"
                EinlesenLokal()
                Return
            End If
            ' Same third-backslash resolution as cloud1, using cloud2's folder name.
            If Strings.Left(HeaderTitle1.Text, Len(cld2(1)) + 1) = cld2(1) & "\" And cld2(5) = "show" Then
                Dim GFP As String = ""
                Dim sty As Integer = 0
                For ss1 = 1 To Len(My.Computer.FileSystem.SpecialDirectories.MyDocuments)
                    If Strings.Right(Strings.Left(My.Computer.FileSystem.SpecialDirectories.MyDocuments, ss1), 1) = "\" Then
                        sty = sty + 1
                        If sty = 3 Then
                            GFP = Strings.Left(My.Computer.FileSystem.SpecialDirectories.MyDocuments, ss1) & cld2(0) & "\"
                            Exit For
                        End If
                    End If
                Next
                Form3.locationLocal.Text = GFP
                EinlesenLokal()
                Return
            End If

            ' This is the fallback when no prefix matched. It reduces the current local path to
            ' its drive root, for example "D:\Data\x\" becomes "D:\".
            Form3.locationLocal.Text = Strings.Left(Form3.locationLocal.Text, 2) & "\"
            ' A path starting with "/" is treated as a slash-rooted location, and its root is just
            ' "/".
            If Strings.Left(Form3.locationLocal.Text, 1) = "/" Then Form3.locationLocal.Text = "/"
        End If
        EinlesenLokal()
    End Sub

    ''' <summary>
    ''' Left click switches the pane named by navContainerFenster to list view and saves 0 under
    ''' that pane's Window*_List_FTP setting. The focus and Form3.Fenster are updated first, so the
    ''' branch below acts on the same pane.
    ''' </summary>
    Private Sub ToolStripButton18_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton18.MouseDown
        'On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If navContainerFenster = 1 Then
                ListView1.Focus()
                Form3.Fenster.Text = "1"
            Else
                ListView2.Focus()
                Form3.Fenster.Text = "2"
            End If

            If Form3.Fenster.Text = "2" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Window2_List_FTP", 0)
                ListView2.View = View.List
            Else
                SaveSetting("Operation Center x64 Platform", "Settings", "Window1_List_FTP", 0)
                ListView1.View = View.List
            End If
        End If
    End Sub

    ''' <summary>
    ''' Counterpart of ToolStripButton18: left click switches the pane to details view with
    ''' clickable column headers and saves 1 as that pane's setting.
    ''' </summary>
    Private Sub ToolStripButton19_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton19.MouseDown
        'On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If navContainerFenster = 1 Then
                ListView1.Focus()
                Form3.Fenster.Text = "1"
            Else
                ListView2.Focus()
                Form3.Fenster.Text = "2"
            End If

            If Form3.Fenster.Text = "2" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Window2_List_FTP", 1)
                ListView2.HeaderStyle = ColumnHeaderStyle.Clickable
                ListView2.View = View.Details
            Else
                SaveSetting("Operation Center x64 Platform", "Settings", "Window1_List_FTP", 1)
                ListView1.HeaderStyle = ColumnHeaderStyle.Clickable
                ListView1.View = View.Details
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hiding NavContainer is the only thing that closes the navigation popup here. Every
    ''' navigation routine below also sets it invisible directly.
    ''' </summary>
    Public Sub hideMenus()
        NavContainer.Visible = False
    End Sub

    Private Sub Panel3_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel3.MouseDown
        'On Error Resume Next
        hideMenus()
    End Sub

    ''' <summary>
    ''' The popup closes on mouse movement only when navOpenedByKey is 0, so a popup opened that way
    ''' with a nonzero value stays open while the mouse moves over Panel3.
    ''' </summary>
    Private Sub Panel3_MouseMove(sender As Object, e As MouseEventArgs) Handles Panel3.MouseMove
        'On Error Resume Next
        If navOpenedByKey = 0 Then hideMenus()
    End Sub

    Private Sub Panel3_Paint(sender As Object, e As PaintEventArgs) Handles Panel3.Paint

    End Sub

    ''' <summary>
    ''' Reloads whichever pane Form3.Fenster marks as active, without changing its location.
    ''' </summary>
    Private Sub NeuEinlesenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NeuEinlesenToolStripMenuItem.Click
        'On Error Resume Next
        If Form3.Fenster.Text = "2" Then
            EinlesenServer()
        Else
            EinlesenLokal()
        End If
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        ' Errors are ignored, so a missing helper executable leaves the form unchanged instead of
        ' raising an exception.
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' Shell starts the process and returns without waiting, so the wait cursor is shown only
        ' briefly.
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help10", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

#Region "FTP-Navigation"
    ''' <summary>
    ''' Click and MouseDown are both wired to the same routine, so a single left click can reach
    ''' NavCDrv2cl through both events.
    ''' </summary>
    Private Sub NavCDrv2_Click(sender As Object, e As EventArgs) Handles NavCDrv2.Click
        'On Error Resume Next
        NavCDrv2cl()
    End Sub

    ''' <summary>
    ''' Unlike the other drive entries, this handler does not check navOpenedByKey; it acts on the
    ''' left button only.
    ''' </summary>
    Private Sub NavCDrv2_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv2.MouseDown
        'On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            NavCDrv2cl()
        End If
    End Sub

    Private Sub NavCDrv3_Click(sender As Object, e As EventArgs) Handles NavCDrv3.Click
        'On Error Resume Next
        NavCDrv3cl()
    End Sub

    Private Sub NavCDrv3_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv3.MouseDown
        'On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If

        End If
        NavCDrv3cl()
    End Sub

    Private Sub NavCDrv4_Click(sender As Object, e As EventArgs) Handles NavCDrv4.Click
        'On Error Resume Next
        NavCDrv4cl()
    End Sub

    ''' <summary>
    ''' Repeats the body of NavCDrv4cl inline instead of calling it, so changes to that routine must
    ''' be copied here as well.
    ''' </summary>
    Private Sub NavCDrv4_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv4.MouseDown
        'On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If

        End If
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(NavCDrv4.Text, 2) & "\"
        ' Only entry 4 maps a "/" prefix to the root "/". Entries 5 to 9 always build "X:\" from
        ' the first two characters of their text.
        If Strings.Left(Form3.locationLocal.Text, 1) = "/" Then Form3.locationLocal.Text = "/"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    Private Sub NavCDrv5_Click(sender As Object, e As EventArgs) Handles NavCDrv5.Click
        'On Error Resume Next
        NavCDrv5cl()
    End Sub

    ''' <summary>
    ''' Handlers 5 to 9 inline the same three steps as their cl routines, using each button's own
    ''' text.
    ''' </summary>
    Private Sub NavCDrv5_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv5.MouseDown
        'On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(NavCDrv5.Text, 2) & "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    Private Sub NavCDrv6_Click(sender As Object, e As EventArgs) Handles NavCDrv6.Click
        'On Error Resume Next
        NavCDrv6cl()
    End Sub

    Private Sub NavCDrv6_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv6.MouseDown
        'On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(NavCDrv6.Text, 2) & "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    Private Sub NavCDrv7_Click(sender As Object, e As EventArgs) Handles NavCDrv7.Click
        'On Error Resume Next
        NavCDrv7cl()
    End Sub

    Private Sub NavCDrv7_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv7.MouseDown
        'On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(NavCDrv7.Text, 2) & "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    Private Sub NavCDrv8_Click(sender As Object, e As EventArgs) Handles NavCDrv8.Click
        'On Error Resume Next
        NavCDrv8cl()
    End Sub

    Private Sub NavCDrv8_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv8.MouseDown
        'On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(NavCDrv8.Text, 2) & "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    Private Sub NavCDrv9_Click(sender As Object, e As EventArgs) Handles NavCDrv9.Click
        'On Error Resume Next
        NavCDrv9cl()
    End Sub

    Private Sub NavCDrv9_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv9.MouseDown
        'On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(NavCDrv9.Text, 2) & "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    Private Sub NavCDrv10_Click(sender As Object, e As EventArgs) Handles NavCDrv10.Click
        'On Error Resume Next
        NavCDrv10cl()
    End Sub

    ''' <summary>
    ''' From entry 10 onward, the MouseDown handlers only apply the button filter and delegate to
    ''' the matching cl routine.
    ''' </summary>
    Private Sub NavCDrv10_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv10.MouseDown
        'On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv10cl()
    End Sub

    Private Sub NavCDrv11_Click(sender As Object, e As EventArgs) Handles NavCDrv11.Click
        'On Error Resume Next
        NavCDrv11cl()
    End Sub

    Private Sub NavCDrv11_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv11.MouseDown
        'On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv11cl()
    End Sub

    Private Sub NavCDrv12_Click(sender As Object, e As EventArgs) Handles NavCDrv12.Click
        'On Error Resume Next
        NavCDrv12cl()
    End Sub

    Private Sub NavCDrv12_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv12.MouseDown
        'On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        NavCDrv12cl()
    End Sub

    Private Sub NavCDrv13_Click(sender As Object, e As EventArgs) Handles NavCDrv13.Click
        'On Error Resume Next
        NavCDrv13cl()
    End Sub

    Private Sub NavCDrv13_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv13.MouseDown
        'On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        NavCDrv13cl()
    End Sub

    Private Sub NavCDrv14_Click(sender As Object, e As EventArgs) Handles NavCDrv14.Click
        'On Error Resume Next
        NavCDrv14cl()
    End Sub

    Private Sub NavCDrv14_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv14.MouseDown
        'On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        NavCDrv14cl()
    End Sub

    Private Sub NavCDrv15_Click(sender As Object, e As EventArgs) Handles NavCDrv15.Click
        'On Error Resume Next
        NavCDrv15cl()
    End Sub

    Private Sub NavCDrv15_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv15.MouseDown
        'On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv15cl()
    End Sub

    Private Sub NavCDrv16_Click(sender As Object, e As EventArgs) Handles NavCDrv16.Click
        'On Error Resume Next
        NavCDrv16cl()
    End Sub

    Private Sub NavCDrv16_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv16.MouseDown
        'On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv16cl()
    End Sub

    Private Sub NavCDrv17_Click(sender As Object, e As EventArgs) Handles NavCDrv17.Click
        'On Error Resume Next
        NavCDrv17cl()
    End Sub

    Private Sub NavCDrv17_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv17.MouseDown
        'On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv17cl()
    End Sub

    Private Sub NavCDrv18_Click(sender As Object, e As EventArgs) Handles NavCDrv18.Click
        'On Error Resume Next
        NavCDrv18cl()
    End Sub

    Private Sub NavCDrv18_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv18.MouseDown
        'On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv18cl()
    End Sub

    Private Sub NavCDrv19_Click(sender As Object, e As EventArgs) Handles NavCDrv19.Click
        'On Error Resume Next
        NavCDrv19cl()
    End Sub

    Private Sub NavCDrv19_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv19.MouseDown
        'On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv19cl()
    End Sub

    Private Sub NavCDrv20_Click(sender As Object, e As EventArgs) Handles NavCDrv20.Click
        'On Error Resume Next
        NavCDrv20cl()
    End Sub

    Private Sub NavCDrv20_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv20.MouseDown
        'On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv20cl()
    End Sub

    Private Sub NavCDrv21_Click(sender As Object, e As EventArgs) Handles NavCDrv21.Click
        'On Error Resume Next
        NavCDrv21cl()
    End Sub

    Private Sub NavCDrv21_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv21.MouseDown
        'On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv21cl()
    End Sub

    Private Sub NavCDrv22_Click(sender As Object, e As EventArgs) Handles NavCDrv22.Click
        'On Error Resume Next
        NavCDrv22cl()
    End Sub

    Private Sub NavCDrv22_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv22.MouseDown
        'On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv22cl()
    End Sub

    Private Sub NavCDrv23_Click(sender As Object, e As EventArgs) Handles NavCDrv23.Click
        'On Error Resume Next
        NavCDrv23cl()
    End Sub

    Private Sub NavCDrv23_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv23.MouseDown
        'On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv23cl()
    End Sub

    Private Sub NavCDrv24_Click(sender As Object, e As EventArgs) Handles NavCDrv24.Click
        'On Error Resume Next
        NavCDrv24cl()
    End Sub

    Private Sub NavCDrv24_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv24.MouseDown
        'On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv24cl()

    End Sub

    Private Sub NavCDrv25_Click(sender As Object, e As EventArgs) Handles NavCDrv25.Click
        'On Error Resume Next
        NavCDrv25cl()
    End Sub

    Private Sub NavCDrv25_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv25.MouseDown
        'On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv25cl()

    End Sub

    Private Sub NavCDrv26_Click(sender As Object, e As EventArgs) Handles NavCDrv26.Click
        'On Error Resume Next
        NavCDrv26cl()
    End Sub

    Private Sub NavCDrv26_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv26.MouseDown
        'On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv26cl()
    End Sub

    Private Sub NavCDrv27_Click(sender As Object, e As EventArgs) Handles NavCDrv27.Click
        'On Error Resume Next
        NavCDrv27cl()
    End Sub

    Private Sub NavCDrv27_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv27.MouseDown
        'On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv27cl()

    End Sub

    ''' <summary>
    ''' Entry 0 opens the Desktop.
    ''' </summary>
    Private Sub NavCDrv0_Click(sender As Object, e As EventArgs) Handles NavCDrv0.Click
        'On Error Resume Next
        NavCDrv0cl()
    End Sub

    Private Sub NavCDrv0_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv0.MouseDown
        'On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        NavCDrv0cl()
    End Sub

    ''' <summary>
    ''' The Desktop, Documents and Pictures routines add a trailing backslash only when the special
    ''' folder path lacks one. This keeps locationLocal in the same backslash-terminated form that
    ''' the drive-root entries produce.
    ''' </summary>
    Public Sub NavCDrv0cl()
        'On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = My.Computer.FileSystem.SpecialDirectories.Desktop
        If Strings.Right(Form3.locationLocal.Text, 1) = "\" Then
        Else
            Form3.locationLocal.Text = Form3.locationLocal.Text & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Same pattern as NavCDrv0cl, using the Documents folder.
    ''' </summary>
    Public Sub NavCDrv1cl()
        'On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        If Strings.Right(Form3.locationLocal.Text, 1) = "\" Then
        Else
            Form3.locationLocal.Text = Form3.locationLocal.Text & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    Public Sub NavCDrv2cl()
        'On Error Resume Next
        Dim dwnlds As String = ""
        Dim xty As Integer = 0
        ' If the Documents path has fewer than three backslashes, dwnlds stays "" and the pane is
        ' loaded with an empty location.
        For ss1 = 1 To Len(My.Computer.FileSystem.SpecialDirectories.MyDocuments)
            If Strings.Right(Strings.Left(My.Computer.FileSystem.SpecialDirectories.MyDocuments, ss1), 1) = "\" Then
                xty = xty + 1
                If xty = 3 Then
                    dwnlds = Strings.Left(My.Computer.FileSystem.SpecialDirectories.MyDocuments, ss1) & "Downloads\"
                    Exit For
                End If

            End If
        Next

        ' Form3.Fenster is set to "1" before the reload, so the drive and folder entries always
        ' target the local pane, whichever pane was active.
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = dwnlds
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Same pattern as NavCDrv0cl, using the Pictures folder.
    ''' </summary>
    Public Sub NavCDrv3cl()
        'On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = My.Computer.FileSystem.SpecialDirectories.MyPictures
        If Strings.Right(Form3.locationLocal.Text, 1) = "\" Then
        Else
            Form3.locationLocal.Text = Form3.locationLocal.Text & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    Public Sub NavCDrv4cl()
        'On Error Resume Next
        Form3.Fenster.Text = "1"
        ' The first two characters of the button text are taken as the drive, so a text such as
        ' "E: Data" gives "E:\".
        Form3.locationLocal.Text = Strings.Left(NavCDrv4.Text, 2) & "\"
        If Strings.Left(Form3.locationLocal.Text, 1) = "/" Then Form3.locationLocal.Text = "/"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Entries 5 to 8 take their drive from the first two characters of their own button text, with
    ''' no "/" handling.
    ''' </summary>
    Public Sub NavCDrv5cl()
        'On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(NavCDrv5.Text, 2) & "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    Public Sub NavCDrv6cl()
        'On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(NavCDrv6.Text, 2) & "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    Public Sub NavCDrv7cl()
        'On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(NavCDrv7.Text, 2) & "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Last of the text-based drive entries. Like the others, it hides the popup after the reload
    ''' has been started.
    ''' </summary>
    Public Sub NavCDrv8cl()
        'On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Strings.Left(NavCDrv8.Text, 2) & "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
#End Region

End Class
