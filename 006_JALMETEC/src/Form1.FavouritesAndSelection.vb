' Drives the navigation and selection side of a two-pane file browser form, using Form3's text
' fields as shared state: Fenster picks the active pane ("1" for ListView1, "2" for ListView2),
' locationLocal holds the current local folder with a trailing backslash, and lang chooses English
' when it is "1". Each favourites or drive entry follows the same path: set Fenster to "1", write
' a target folder into locationLocal, call EinlesenLokal to reload the listing, then hide
' NavContainer. Cloud-folder entries build their path from pipe-separated values stored with
' GetSetting and show a notice once, then record that it was shown with SaveSetting. The selection
' handlers select every entry except "..", and objSelected writes the selection count, plus a
' total size for the left pane, into the status bar. Timer2 polls a shared setting so the form can
' be closed from elsewhere.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region "Fav-Symbolleiste Funktionen"
    ''' <summary>
    ''' The drive letter comes from the first two characters of the button text, so a caption such
    ''' as "D: Data" becomes "D:\"; the text must begin with the drive letter and colon.
    ''' </summary>
    Public Sub NavCDrv9cl()
        ' Any error is skipped and the next line runs, so NavContainer is hidden even if reading
        ' the folder fails.
        On Error Resume Next

        ' Marking pane 1 as active makes EinlesenLokal fill the left list rather than the right
        ' one.
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv9.Text, 2) & "\"
        EinlesenLokal()
        NavContainer.Visible = False

    End Sub
    ''' <summary>
    ''' NavCDrv10cl through NavCDrv29cl repeat the NavCDrv9cl pattern, and each reads the caption of
    ''' its own button.
    ''' </summary>
    Public Sub NavCDrv10cl()
        On Error Resume Next

        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv10.Text, 2) & "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Public Sub NavCDrv11cl()
        On Error Resume Next

        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv11.Text, 2) & "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Public Sub NavCDrv12cl()
        On Error Resume Next

        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv12.Text, 2) & "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Public Sub NavCDrv13cl()
        On Error Resume Next

        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv13.Text, 2) & "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Public Sub NavCDrv14cl()
        On Error Resume Next

        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv14.Text, 2) & "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Public Sub NavCDrv15cl()
        On Error Resume Next

        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv15.Text, 2) & "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Public Sub NavCDrv16cl()
        On Error Resume Next

        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv16.Text, 2) & "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Public Sub NavCDrv17cl()
        On Error Resume Next

        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv17.Text, 2) & "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Public Sub NavCDrv18cl()
        On Error Resume Next

        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv18.Text, 2) & "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Public Sub NavCDrv19cl()
        On Error Resume Next

        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv19.Text, 2) & "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Public Sub NavCDrv20cl()
        On Error Resume Next

        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv20.Text, 2) & "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Public Sub NavCDrv21cl()
        On Error Resume Next

        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv21.Text, 2) & "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Public Sub NavCDrv22cl()
        On Error Resume Next

        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv22.Text, 2) & "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Public Sub NavCDrv23cl()
        On Error Resume Next

        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv23.Text, 2) & "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Public Sub NavCDrv24cl()
        On Error Resume Next

        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv24.Text, 2) & "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Public Sub NavCDrv25cl()
        On Error Resume Next

        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv25.Text, 2) & "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Public Sub NavCDrv26cl()
        On Error Resume Next

        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv26.Text, 2) & "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Public Sub NavCDrv27cl()
        On Error Resume Next

        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv27.Text, 2) & "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Public Sub NavCDrv28cl()
        On Error Resume Next

        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv28.Text, 2) & "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Public Sub NavCDrv29cl()
        On Error Resume Next

        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv29.Text, 2) & "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    Public Sub NavCDrv30cl()
        On Error Resume Next

        ' The five extra pipes mean Split always yields at least six parts, so spl(0) to spl(2)
        ' exist even when the setting is missing. For example, "" becomes "|||||", which splits
        ' into six empty strings. Part 0 is the folder name, part 1 the name shown in the notice
        ' and part 2 the sync program named in the notice.
        Dim spl = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud1", "") & "|||||").Split("|")

        Form3.Fenster.Text = "1"

        Dim cDes As String = ""
        Dim anzahl As Integer = 0
        ' Walks the Documents path one character at a time and counts backslashes. At the third
        ' one it cuts the path there, which gives the user profile folder. For example,
        ' "C:\Users\Name\Documents" has its third backslash at position 14, so "C:\Users\Name\" is
        ' followed by spl(0) and "\".
        For i = 1 To Microsoft.VisualBasic.Len(My.Computer.FileSystem.SpecialDirectories.MyDocuments)
            If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(My.Computer.FileSystem.SpecialDirectories.MyDocuments, i), 1) = "\" Then
                anzahl = anzahl + 1
                If anzahl = 3 Then
                    cDes = Microsoft.VisualBasic.Left(My.Computer.FileSystem.SpecialDirectories.MyDocuments, i) & spl(0) & "\"
                    Exit For
                End If
            End If
        Next

        ' If the Documents path has fewer than three backslashes, cDes stays empty and an empty
        ' location is passed to EinlesenLokal.
        Form3.locationLocal.Text = cDes
        EinlesenLokal()
        NavContainer.Visible = False

        ' Repaints the form so the new listing shows before the modal MsgBox blocks the UI thread.
        Refresh()
        If GetSetting("Operation Center x64 Platform", "Settings", "cl1_Notice", 0) = 0 Then
            If Form3.lang.Text = "1" Then
                MsgBox("This is your " & spl(1) & " folder on this PC. Make sure that " & spl(2) & " is active so that your files are synchronised.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Note")
            Else
                ' The German text swaps " for " with " für " inside the program name so the stored
                ' English name fits the German sentence.
                MsgBox("Dies ist Ihr " & spl(1) & "-Ordner auf diesem PC. Stellen Sie sicher, dass " & spl(2).Replace(" for ", " für ") & " aktiv ist, damit Ihre Dateien synchronisiert werden.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Hinweis")
            End If
            SaveSetting("Operation Center x64 Platform", "Settings", "cl1_Notice", 1)
        End If

    End Sub
    ''' <summary>
    ''' Same flow as NavCDrv30cl, but it uses the "cloud0" value and a folder under My Pictures
    ''' instead of the profile root. For example, spl(0) "X" gives "...\Pictures\X\". It has its own
    ''' notice flag, cl0_Notice.
    ''' </summary>
    Public Sub NavCDrv31cl()
        On Error Resume Next

        Dim spl = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud0", "") & "|||||").Split("|")

        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = My.Computer.FileSystem.SpecialDirectories.MyPictures & "\" & spl(0) & "\"
        EinlesenLokal()
        NavContainer.Visible = False


        Refresh()
        If GetSetting("Operation Center x64 Platform", "Settings", "cl0_Notice", 0) = 0 Then
            If Form3.lang.Text = "1" Then
                MsgBox("This is your " & spl(1) & " folder on this PC. Make sure that " & spl(2) & " is active so that your files are synchronised.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Note")
            Else
                MsgBox("Dies ist Ihr " & spl(1) & "-Ordner auf diesem PC. Stellen Sie sicher, dass " & spl(2).Replace(" for ", " für ") & " aktiv ist, damit Ihre Dateien synchronisiert werden.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Hinweis")
            End If
            SaveSetting("Operation Center x64 Platform", "Settings", "cl0_Notice", 1)
        End If

    End Sub
    Public Sub NavCDrv32cl()
        On Error Resume Next

        Form3.Fenster.Text = "1"

        ' Removes the last nine characters of the Documents path, which is the length of
        ' "Documents". "C:\Users\Name\Documents" becomes "C:\Users\Name\", and "OneDrive\" is
        ' added to that.
        Dim cDes As String = Microsoft.VisualBasic.Left(My.Computer.FileSystem.SpecialDirectories.MyDocuments, Microsoft.VisualBasic.Len(My.Computer.FileSystem.SpecialDirectories.MyDocuments) - 9)

        Form3.locationLocal.Text = cDes & "OneDrive\"
        EinlesenLokal()
        NavContainer.Visible = False

        Refresh()
        ' The OneDrive notice uses its own flag, so it shows once regardless of the cloud0/1/2
        ' notices.
        If GetSetting("Operation Center x64 Platform", "Settings", "OneDrive_Notice", 0) = 0 Then
            If Form3.lang.Text = "1" Then
                MsgBox("This is your OneDrive folder on this PC. Make sure that OneDrive is active so that your files are synchronised.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Note")
            Else
                MsgBox("Dies ist Ihr OneDrive-Ordner auf diesem PC. Stellen Sie sicher, dass OneDrive aktiv ist, damit Ihre Dateien synchronisiert werden.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Hinweis")
            End If
            SaveSetting("Operation Center x64 Platform", "Settings", "OneDrive_Notice", 1)
        End If
    End Sub
    ''' <summary>
    ''' Same as NavCDrv30cl, but it reads the "cloud2" value and the cl2_Notice flag.
    ''' </summary>
    Public Sub NavCDrv33cl()
        On Error Resume Next

        Dim spl = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud2", "") & "|||||").Split("|")

        Form3.Fenster.Text = "1"
        Dim cDes As String = ""
        Dim anzahl As Integer = 0
        For i = 1 To Microsoft.VisualBasic.Len(My.Computer.FileSystem.SpecialDirectories.MyDocuments)
            If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(My.Computer.FileSystem.SpecialDirectories.MyDocuments, i), 1) = "\" Then
                anzahl = anzahl + 1
                If anzahl = 3 Then
                    cDes = Microsoft.VisualBasic.Left(My.Computer.FileSystem.SpecialDirectories.MyDocuments, i) & spl(0) & "\"
                    Exit For
                End If
            End If
        Next

        Form3.locationLocal.Text = cDes
        EinlesenLokal()
        NavContainer.Visible = False


        Refresh()
        If GetSetting("Operation Center x64 Platform", "Settings", "cl2_Notice", 0) = 0 Then
            If Form3.lang.Text = "1" Then
                MsgBox("This is your " & spl(1) & " folder on this PC. Make sure that " & spl(2) & " is active so that your files are synchronised.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Note")
            Else
                MsgBox("Dies ist Ihr " & spl(1) & "-Ordner auf diesem PC. Stellen Sie sicher, dass " & spl(2).Replace(" for ", " für ") & " aktiv ist, damit Ihre Dateien synchronisiert werden.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Hinweis")
            End If
            SaveSetting("Operation Center x64 Platform", "Settings", "cl2_Notice", 1)
        End If

    End Sub


#End Region

    ''' <summary>
    ''' A click and a left mouse press both lead to NavCDrv1cl.
    ''' </summary>
    Private Sub NavCDrv1_Click(sender As Object, e As EventArgs) Handles NavCDrv1.Click


        On Error Resume Next
        NavCDrv1cl()

    End Sub

    ''' <summary>
    ''' If the navigation panel was opened with the mouse (navOpenedByKey = 0), only the left button
    ''' continues. If it was opened by key, any button opens the drive.
    ''' </summary>
    Private Sub NavCDrv1_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv1.MouseDown

        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        NavCDrv1cl()
    End Sub

    ''' <summary>
    ''' Matches drives by their first two characters without regard to case, so "d:\x" matches drive
    ''' "D:\". Form3.isOptical gets "1" for a CD-ROM drive and "0" for any other drive or for no
    ''' match.
    ''' </summary>
    Public Sub checkIfOptical(drv As String)

        On Error Resume Next

        Dim output = 0
        Dim allDrives As DriveInfo() = DriveInfo.GetDrives()
        For Each drive As DriveInfo In allDrives
            If LCase(Microsoft.VisualBasic.Left(drive.Name, 2)) = LCase(Microsoft.VisualBasic.Left(drv, 2)) Then
                If drive.DriveType = DriveType.CDRom Then
                    output = 1
                    Exit For
                End If
            End If
        Next

10:
        ' The result goes into a Form3 text field instead of a return value, so callers read
        ' Form3.isOptical after this call.
        Form3.isOptical.Text = output.ToString

    End Sub

    ''' <summary>
    ''' Polls the "Quit_all" value in the Temporary section, so any code that writes 1 there closes
    ''' this form on the next tick.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick

        On Error Resume Next

        If GetSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 0) = 1 Then
            ' The timer is switched off before Close so that later ticks cannot call Close again
            ' while the form is shutting down.
            Timer2.Enabled = False
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Selects every entry in the active pane, chosen by Form3.Fenster, except the ".." parent
    ''' entry. The wait cursor covers long lists.
    ''' </summary>
    Private Sub AllesMarkierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AllesMarkierenToolStripMenuItem.Click

        On Error Resume Next
        Cursor = Cursors.WaitCursor
        If Form3.Fenster.Text = "2" Then
            For i = 0 To ListView2.Items.Count - 1
                If ListView2.Items(i).Text = ".." Then
                    ' This jump works as a "continue", skipping the ".." row so it is never part
                    ' of the selection.
                    GoTo next12
                End If
                ListView2.Items.Item(i).Selected = True
next12:
            Next
        Else
            For i = 0 To ListView1.Items.Count - 1
                If ListView1.Items(i).Text = ".." Then
                    GoTo next4
                End If
                ListView1.Items.Item(i).Selected = True
next4:
            Next
        End If
        Cursor = Cursors.Arrow
    End Sub

    Private Sub HeaderTitle1_DoubleClick(sender As Object, e As EventArgs) Handles HeaderTitle1.DoubleClick

        On Error Resume Next


        ' The active pane is set before the select-all call, because that handler picks its list
        ' from Form3.Fenster.
        Form3.Fenster.Text = "1"
        AllesMarkierenToolStripMenuItem_Click(Me, e)
        ListView1.Focus()


    End Sub

    Private Sub HeaderTitle2_DoubleClick(sender As Object, e As EventArgs) Handles HeaderTitle2.DoubleClick

        On Error Resume Next

        ' Same as the left header: pane 2 is made active first, so ListView2 is selected and
        ' focused.
        Form3.Fenster.Text = "2"
        AllesMarkierenToolStripMenuItem_Click(Me, e)
        ListView2.Focus()

    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick

        On Error Resume Next

        ' Disables itself on its first tick, so Timer3 runs for one interval only.
        Timer3.Enabled = False
    End Sub

    ''' <summary>
    ''' Updates the status bar for the active pane's selection. First, unless scrolling by keys, it
    ''' checks that ListView1's first selected entry still exists on disk. If the entry is gone, the
    ''' listing is reloaded and the status text is left unchanged.
    ''' </summary>
    Public Sub objSelected()

        On Error Resume Next

        Dim objExists = 0

        If scrollViaKeys = 1 Then
        Else
            ' The path is built by plain concatenation, which relies on locationLocal ending with
            ' a backslash.
            If My.Computer.FileSystem.DirectoryExists(Form3.locationLocal.Text & ListView1.SelectedItems(0).Text) Then
                objExists = 1
            End If

            If My.Computer.FileSystem.FileExists(Form3.locationLocal.Text & ListView1.SelectedItems(0).Text) Then
                objExists = 1
            End If

            ' ".." is never a real entry under locationLocal, so it is accepted here to avoid a
            ' needless reload.
            If ListView1.SelectedItems(0).Text = ".." Then
                objExists = 1
            End If

            If objExists = 0 Then
                EinlesenLokal()
                Exit Sub
            End If
            'Das heisst, Datei und Verzeichnis existieren
        End If


5:
        Dim pathsize As Long = 0
        Dim pathsize2 As String = ""
        Dim objSTR As String
        Dim sel_items As Integer


        ' For the right pane only the count is shown. No sizes are added up.
        If Form3.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count = 0 Then
                ' status2_copy holds the default status text, which is restored when nothing is
                ' selected or only ".." is selected.
                Status2.Text = status2_copy
            Else
                If ListView2.SelectedItems.Count = 1 Then
                    If ListView2.SelectedItems(0).Text = ".." Then
                        Status2.Text = status2_copy
                        GoTo next1
                    End If
                End If

                If ListView2.SelectedItems.Count = 1 Then
                    If Form3.lang.Text = "1" Then
                        sel_items = ListView2.SelectedItems.Count
                        objSTR = sel_items.ToString & " object selected"
                    Else
                        sel_items = ListView2.SelectedItems.Count
                        objSTR = sel_items.ToString & " Objekt ausgewählt"
                    End If
                Else
                    If Form3.lang.Text = "1" Then
                        sel_items = ListView2.SelectedItems.Count
                        objSTR = sel_items.ToString & " objects selected"
                    Else
                        sel_items = ListView2.SelectedItems.Count
                        objSTR = sel_items.ToString & " Objekte ausgewählt"
                    End If
                End If

                Status2.Text = objSTR
            End If
        Else
            If ListView1.SelectedItems.Count = 0 Then
                Status1.Text = status1_copy
            Else


                If ListView1.SelectedItems.Count = 1 Then
                    If ListView1.SelectedItems(0).Text = ".." Then
                        Status1.Text = status1_copy
                        GoTo next1
                    End If
                End If

                ' File sizes are added up only while the left status bar is visible, so hidden
                ' status text costs no disk access.
                If Status1.Visible = True Then
                    Cursor = Cursors.AppStarting

                    ' Milliseconds since a fixed reference time act as a stopwatch start for the
                    ' 5000 ms limit checked in the loop.
                    Dim notimeout = ((DateTime.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds)

                    For i = 0 To ListView1.SelectedItems.Count - 1
                        ' Only files add to the total. Selected folders count toward the number of
                        ' objects but add no size.
                        If System.IO.File.Exists(Form3.locationLocal.Text & ListView1.SelectedItems.Item(i).Text) Then
                            pathsize = pathsize + FileLen(Form3.locationLocal.Text & ListView1.SelectedItems.Item(i).Text)
                        End If
                        ' Once more than five seconds have passed, the total is reset to 0 and the
                        ' loop ends. The status then shows only the count and no partial size.
                        If notimeout + 5000 < ((DateTime.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds) Then
                            pathsize = 0
                            GoTo nextz12345
                        End If

                    Next
nextz12345:
                    Cursor = Cursors.Arrow
                End If

                If ListView1.SelectedItems.Count = 1 Then
                    If Form3.lang.Text = "1" Then
                        objSTR = ListView1.SelectedItems.Count.ToString & " object selected"
                    Else
                        objSTR = ListView1.SelectedItems.Count.ToString & " Objekt ausgewählt"
                    End If
                Else
                    If Form3.lang.Text = "1" Then
                        objSTR = ListView1.SelectedItems.Count.ToString & " objects selected"
                    Else
                        objSTR = ListView1.SelectedItems.Count.ToString & " Objekte ausgewählt"
                    End If
                End If

                ' Each larger unit overwrites the smaller one, so the largest that fits is used.
                ' For example, 5000 bytes gives Fix(4.88) = "4 KB.", and 3145728 bytes gives "3.0
                ' MB.".
                If pathsize > 0 Then
                    pathsize2 = Microsoft.VisualBasic.Fix(pathsize / 1024).ToString & " KB."
                    If pathsize >= 1048576 Then
                        pathsize2 = Microsoft.VisualBasic.Format(pathsize / 1048576, "#.0").ToString & " MB."
                    End If
                    If pathsize >= 1073741824 Then
                        pathsize2 = Microsoft.VisualBasic.Format(pathsize / 1073741824, "#.0").ToString & " GB."
                    End If
                    objSTR = objSTR & ", " & pathsize2
                End If

                Status1.Text = objSTR

            End If
        End If
next1:

10:

    End Sub

    ''' <summary>
    ''' Only a left press navigates. The first two characters of the caption become the folder, for
    ''' example "E: USB" gives "E:\".
    ''' </summary>
    Private Sub nav1D_MouseDown(sender As Object, e As MouseEventArgs) Handles nav1D.MouseDown

        On Error Resume Next

        If e.Button = Windows.Forms.MouseButtons.Left Then
            Form3.Fenster.Text = "1"
            Form3.locationLocal.Text = Microsoft.VisualBasic.Left(nav1D.Text, 2) & "\"
            ' A caption starting with "/" turns the location into the single root "/" instead of
            ' "/x\".
            If Microsoft.VisualBasic.Left(Form3.locationLocal.Text, 1) = "/" Then Form3.locationLocal.Text = "/"
            EinlesenLokal()
        End If
    End Sub

    ''' <summary>
    ''' Left empty, because nav1E navigates on MouseDown.
    ''' </summary>
    Private Sub nav1E_Click(sender As Object, e As EventArgs) Handles nav1E.Click

        'no onclick

    End Sub

    Private Sub nav1E_MouseDown(sender As Object, e As MouseEventArgs) Handles nav1E.MouseDown
        On Error Resume Next

        If e.Button = Windows.Forms.MouseButtons.Left Then
            Form3.Fenster.Text = "1"
            Form3.locationLocal.Text = Microsoft.VisualBasic.Left(nav1E.Text, 2) & "\"
            If Microsoft.VisualBasic.Left(Form3.locationLocal.Text, 1) = "/" Then Form3.locationLocal.Text = "/"
            EinlesenLokal()
        End If
    End Sub

    Private Sub nav1F_MouseDown(sender As Object, e As MouseEventArgs) Handles nav1F.MouseDown
        On Error Resume Next

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' A left press is passed to the MouseMove handler, so pressing does the same as
            ' hovering.
            Call nav1F_MouseMove(Me, e)
        End If
    End Sub

    Private Sub nav2F_MouseDown(sender As Object, e As MouseEventArgs) Handles nav2F.MouseDown

        On Error Resume Next

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' A left press opens the right-hand navigation panel through the MouseMove handler.
            Call nav2F_MouseMove(Me, e)
        End If

    End Sub

    Private Sub nav2F_MouseMove(sender As Object, e As MouseEventArgs) Handles nav2F.MouseMove
        On Error Resume Next

        ' If the panel is already open for pane 2, this returns at once, so mouse moves do not
        ' rebuild it again and again.
        If NavContainer.Visible = True And navContainerFenster = 2 Then Exit Sub
        ' Marks the panel as opened by mouse, which makes NavCDrv1_MouseDown accept only the left
        ' button.
        navOpenedByKey = 0
        showNavRight()
    End Sub
End Class
