' Backs a window that lists files and applications and acts on the selected list item: delete,
' rename, copy, open, open-with and copy to the Desktop. It also switches between the search-field
' view and the application list, reapplies the font, and picks a sort column. Most handlers build
' a file path by joining the item's second column (a folder ending in a backslash) with the item's
' text (the file name). In list view, the second column alone holds the full path. Every routine
' runs under On Error Resume Next, so failures never raise, and delete and copy check the result
' afterwards by testing whether the target file exists. State shared between the routines:
' LastColumn/LastColumnSO hold the current sort, lastFontSize lets Timer1 skip unchanged fonts,
' and the command-line switch selects the startup search and changes how search2 behaves.
' Form1.lang.Text equal to "1" selects English texts; any other value selects German.
Imports Microsoft.VisualBasic.FileIO
Imports System.IO
Imports System.Management
Imports System.ComponentModel
Imports Microsoft.Win32
Imports System.Drawing.Drawing2D
Imports System.Net.Sockets
Imports System.Security.Cryptography
Imports System.IO.Compression


Partial Public Class Form36
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closes one layer per press, checked in order: first the info panel, then the cancel state
    ''' while Label11 shows, then the back action while Label12 shows. Only when none of these
    ''' applies does the application exit.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        On Error Resume Next

        If infoPanel.Visible = True Then
            infoPanel.Visible = False
            Exit Sub
        End If

        ' In a single-line If, both statements joined by the colon belong to Then, so Exit Sub
        ' runs only when the label is visible.
        If Label11.Visible = True Then gotoCancel() : Exit Sub
        If Label12.Visible = True Then backButton() : Exit Sub

        Application.Exit()
    End Sub

    ''' <summary>
    ''' Reads path &amp; "Descriptions.oc" as pairs of lines, a name line followed by a description
    ''' line. It returns the description of the first pair whose name equals dn, ignoring case, and
    ''' returns "" otherwise. Because the file name is appended directly, path must already end with
    ''' a separator. There is no As clause, so the result is typed Object but always holds a String.
    ''' </summary>
    Public Function getDescrFromFile(ByVal path As String, ByVal dn As String)
        On Error Resume Next

        Dim msg As String = ""
        Dim filename As String

        ' When the file is missing, the jump skips both FileOpen and FileClose, and the function
        ' returns the initial empty message.
        If My.Computer.FileSystem.FileExists(path & "Descriptions.oc") = False Then GoTo 20

        ' Uses fixed file number 1, so no other file may be open under that number when this runs.
        FileOpen(1, path & "Descriptions.oc", OpenMode.Input)
        Do While Not EOF(1)
            ' An empty file leaves the loop at once, and the reset below makes the result "".
            If LOF(1) = 0 Then Exit Do
            filename = LineInput(1)
            ' A trailing name line with no description after it ends the search without a match.
            If EOF(1) Then Exit Do
            msg = LineInput(1)
            ' Example: the lines "App.exe", "Runs tools", "Tool.exe", "Edits" with dn = "tool.EXE"
            ' match the second pair, and the function returns "Edits".
            If LCase(filename) = LCase(dn) Then GoTo quitSearch
        Loop
        ' Reached only when no name matched; without this reset, msg would still hold the last
        ' description read.
        msg = ""
quitSearch:

10:
        FileClose(1)
20:
        getDescrFromFile = msg
    End Function

    ''' <summary>
    ''' Deletes the selected file permanently after a Yes/No prompt. It does nothing while the
    ''' progress bar shows, in list view, or for folder rows. Because errors are suppressed, it
    ''' decides success by checking afterwards whether the file still exists, and it removes the row
    ''' only when the file is gone.
    ''' </summary>
    Private Sub LöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem.Click
        On Error Resume Next

        If ProgressBar1.Visible = True Then Exit Sub

        Dim msg As Microsoft.VisualBasic.MsgBoxResult
        Dim bef As String
        Dim title As String

        If ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text = "" Then Exit Sub
        If ListView1.View = View.List Then Exit Sub
        If ListView1.View = View.Details Then
            ' The type column (index 3) marks folders with either the German or the English label,
            ' so both are tested.
            If ListView1.SelectedItems(0).SubItems(3).Text = "Ordner" Or ListView1.SelectedItems(0).SubItems(3).Text = "Folder" Then Exit Sub
        End If


        If Form1.lang.Text = "1" Then
            title = "Delete"
            bef = "Do you want to delete this file?" & vbNewLine & "Recovering from the Recycle Bin is not possible." & vbNewLine & vbNewLine & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text
        Else
            title = "Löschen"
            bef = "Möchten Sie diese Datei löschen?" & vbNewLine & "Eine Wiederherstellung über den Papierkorb ist nicht möglich." & vbNewLine & vbNewLine & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text
        End If

        msg = MsgBox(bef, vbYesNo + vbQuestion, title)
        If msg = MsgBoxResult.Yes Then
            me.Cursor = Cursors.WaitCursor

                ' Clears read-only and other attributes first, so the delete below is not refused
                ' for a read-only file.
                File.SetAttributes(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, FileAttribute.Normal)
                ' With only a path argument, FileSystem.DeleteFile deletes outright instead of
                ' moving the file to the Recycle Bin, which matches the prompt text.
                My.Computer.FileSystem.DeleteFile(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text)

            me.Cursor = Cursors.Arrow
            If My.Computer.FileSystem.FileExists(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text) Then
                If Form1.lang.Text = "1" Then
                    MsgBox("The file could not be deleted.", vbCritical, "Delete")
                Else
                    MsgBox("Die Datei konnte nicht gelöscht werden.", vbCritical, "Löschen")
                End If
            Else
                ListView1.SelectedItems(0).Remove()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Puts the current file name into both text boxes of Form12, initializes it and shows it
    ''' modally; any renaming is left to Form12. Folder rows are skipped in details view.
    ''' </summary>
    Private Sub UmbenennenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UmbenennenToolStripMenuItem.Click
        On Error Resume Next

        If ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text = "" Then Exit Sub
        If ListView1.View = View.Details Then
            If ListView1.SelectedItems(0).SubItems(3).Text = "Ordner" Or ListView1.SelectedItems(0).SubItems(3).Text = "Folder" Then Exit Sub
        End If

        Form12.TextBox1.Text = ListView1.SelectedItems(0).Text
        Form12.TextBox2.Text = ListView1.SelectedItems(0).Text

        Form12.initForm()
        Form12.ShowDialog()
    End Sub

    ''' <summary>
    ''' In list view, the second column already holds a full path, so it is passed alone; in other
    ''' views, folder and name are joined. The path is quoted so explorer receives it as one
    ''' argument even when it contains spaces.
    ''' </summary>
    Private Sub ÖffnenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÖffnenToolStripMenuItem.Click
        On Error Resume Next

        If ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text = "" Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        If ListView1.View = View.List Then
            Shell("explorer """ & ListView1.SelectedItems(0).SubItems(1).Text & """", vbNormalFocus)
        Else
            Shell("explorer """ & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text & """", vbNormalFocus)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Copies the selected file into a folder the user picks. Copying into the file's own folder is
    ''' rejected. An existing target needs confirmation and then gets its attributes cleared so it
    ''' can be overwritten. After copying, the source's attributes are carried over to the copy, and
    ''' failure is judged by the copy's error number and by whether the target exists.
    ''' </summary>
    Private Sub KopierenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KopierenToolStripMenuItem.Click
        On Error Resume Next


        If ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text = "" Then Exit Sub
        If ListView1.View = View.Details Then
            If ListView1.SelectedItems(0).SubItems(3).Text = "Ordner" Or ListView1.SelectedItems(0).SubItems(3).Text = "Folder" Then Exit Sub
        End If

        Dim nFile As String
        Dim repl As String
        Dim answer As Object

        If Form1.lang.Text = "1" Then
            FolderBrowserDialog1.Description = "Where do you want to copy this file?"
        Else
            FolderBrowserDialog1.Description = "Wohin möchten Sie diese Datei kopieren?"
        End If

        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            nFile = FolderBrowserDialog1.SelectedPath
            ' Appends the backslash so the folder matches the form of the list's folder column,
            ' e.g. "C:\Data" becomes "C:\Data\", while "D:\" stays as it is.
            If Microsoft.VisualBasic.Right(nFile, 1) <> "\" Then
                nFile = nFile & "\"
            Else
            End If

            If ListView1.SelectedItems(0).SubItems(1).Text = nFile Then
                If Form1.lang.Text = "1" Then
                    MsgBox("Source and destination path must not be identical. Select an other destination folder.", vbCritical, "Copy")
                Else
                    MsgBox("Quell- und Zielordner dürfen nicht identisch sein. Wählen Sie einen anderen Ziel-Ordner aus.", vbCritical, "Kopieren")
                End If

                Exit Sub
            End If

            If My.Computer.FileSystem.FileExists(nFile & ListView1.SelectedItems(0).Text) Then
                If Form1.lang.Text = "1" Then
                    answer = MsgBox("A file with the name """ & nFile & ListView1.SelectedItems(0).Text & """ already exists. Do you want to overwrite it?", vbQuestion + vbYesNo, "File already exists")
                Else
                    answer = MsgBox("Es existiert bereits eine Datei mit dem Namen """ & nFile & ListView1.SelectedItems(0).Text & """. Soll sie überschrieben werden?", vbQuestion + vbYesNo, "Datei existiert bereits")
                End If
                If answer = vbYes Then
                    ' Clears read-only on the existing target so the overwriting copy below can
                    ' replace it.
                    File.SetAttributes(nFile & ListView1.SelectedItems(0).Text, FileAttribute.Normal)
                Else
                    Exit Sub
                End If
            End If

            Me.Cursor = Cursors.WaitCursor
                ' Resets Err so the error number read next reflects only this copy.
                Err.Clear()
                My.Computer.FileSystem.CopyFile(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, nFile & ListView1.SelectedItems(0).Text, True)
                ' Read right after the copy, before SetAttributes can set Err again.
                Dim copyFailed As Boolean = (Err.Number <> 0)

                ' Gives the copy the same attributes as the source, such as hidden or read-only,
                ' which is why the target had to be writable for the copy first.
                File.SetAttributes(nFile & ListView1.SelectedItems(0).Text, File.GetAttributes(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text))

            Me.Cursor = Cursors.Arrow
            ' Errors are suppressed, so the check is the copy's error number and whether the target exists.
            If copyFailed Or My.Computer.FileSystem.FileExists(nFile & ListView1.SelectedItems(0).Text) = False Then
                If Form1.lang.Text = "1" Then
                    MsgBox("The file could not be copied.", vbCritical, "Copy")
                Else
                    MsgBox("Die Datei konnte nicht kopiert werden.", vbCritical, "Kopieren")
                End If
            End If
        End If
    End Sub

    Private Sub ÖffnenmitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÖffnenmitToolStripMenuItem.Click
        On Error Resume Next

        If ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text = "" Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        ' Starts the Windows "Open with" dialog through rundll32 and passes it the file path built
        ' from folder and name.
        Shell("RUNDLL32.EXE shell32.dll,OpenAs_RunDLL " & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, vbNormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Adds the progress and list-view guards, which the main rename handler lacks, and then hands
    ''' over to it.
    ''' </summary>
    Private Sub UmbenennenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UmbenennenToolStripMenuItem1.Click
        On Error Resume Next

        If ProgressBar1.Visible = True Then Exit Sub
        If ListView1.View = View.List Then Exit Sub

        Call UmbenennenToolStripMenuItem_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Same guards for copy; the main copy handler itself checks neither the progress bar nor list
    ''' view.
    ''' </summary>
    Private Sub KopierenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KopierenToolStripMenuItem1.Click
        On Error Resume Next

        If ProgressBar1.Visible = True Then Exit Sub
        If ListView1.View = View.List Then Exit Sub

        Call KopierenToolStripMenuItem_Click(Me, e)
    End Sub

    ''' <summary>
    ''' The main delete handler repeats both checks, so here they only return earlier.
    ''' </summary>
    Private Sub LöschenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem1.Click
        On Error Resume Next

        If ProgressBar1.Visible = True Then Exit Sub
        If ListView1.View = View.List Then Exit Sub

        Call LöschenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub Label12_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label12.MouseDown
        On Error Resume Next

        ' Only a left click on Label12 acts as the back control.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            backButton()
        End If
    End Sub


    ''' <summary>
    ''' Undoes the application-list layout that search2 sets up. It shows the search fields again,
    ''' restores Panel1 to its full height (search2 reduces it), then lets gotoBack swap the list
    ''' for the search background.
    ''' </summary>
    Sub backButton()
        On Error Resume Next

        If ListView1.Visible = True Then ListView1.Focus()

        Button1.Visible = True
        Button2.Visible = True
        CheckBox1.Visible = True
        CheckBox2.Visible = True
        ComboBox1.Visible = True
        ComboBox2.Visible = True
        Label3.Visible = True
        Label4.Visible = True
        Label5.Visible = True
        Label6.Visible = True
        Label7.Visible = True
        Label8.Visible = True
        Label9.Visible = True
        LinkLabel1.Visible = True
        LinkLabel2.Visible = True
        TextBox1.Visible = True
        TextBox2.Visible = True
        TextBox3.Visible = True
        TextBox4.Visible = True

        indexPanel.Visible = False

        Panel1.Height = heightFull.Height
        makeFieldsVisible()

        gotoBack()
    End Sub


    ''' <summary>
    ''' Hides the list and the back label and shows the search background and the four navigation
    ''' labels. With Label12 hidden, the next Button3 press no longer goes back; it exits unless
    ''' another layer is open.
    ''' </summary>
    Sub gotoBack()
        On Error Resume Next

        indexPanel.Visible = False
        ListView1.Visible = False
        searchBackground.Visible = True
        Label12.Visible = False
        Label1.Visible = True
        Label2.Visible = True
        Label13.Visible = True
        Label15.Visible = True
    End Sub

    Private Sub Label13_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label13.MouseDown
        On Error Resume Next

        ' Only a left click starts the application list, and not while the progress bar shows;
        ' abbruchIndex is set to 1 before search2 runs.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            If ProgressBar1.Visible = True Then Exit Sub

            abbruchIndex = 1
            search2()
        End If
    End Sub

    ''' <summary>
    ''' Switches the window to the application list. It shows a hint (the bookmark hint under
    ''' "/search4", otherwise a one-time first-letter hint), hides the search fields, and shows
    ''' Form28 modally. It then swaps the file actions in the context menu for shortcut and bookmark
    ''' actions, and sizes column 0 to the widest item text.
    ''' </summary>
    Sub search2()
        On Error Resume Next

        If LCase(Microsoft.VisualBasic.Command()) = "/search4" Then
            If Form1.lang.Text = "1" Then
                Label14.Text = "Double-click the application you want to add to the bookmarks."
            Else
                Label14.Text = "Doppelklicken Sie auf die Anwendung, die Sie zu den Lesezeichen hinzufügen möchten."
            End If
            infoPanel.Visible = True
            ' Timer3 hides the info panel again on its first tick.
            Timer3.Enabled = True
        ElseIf GetSetting("Operation Center x64 Platform", "Settings", "App_Notice_Done", 0) = 0 Then
            If Form1.lang.Text = "1" Then
                Label14.Text = "Type the first letter of an applications name to find it faster."
            End If
            infoPanel.Visible = True
            Timer3.Enabled = True
            SaveSetting("Operation Center x64 Platform", "Settings", "App_Notice_Done", 1)
        End If

        indexPanel.Visible = False

        ' Marks Label13 as the active tab with activeColor and resets the other three labels to
        ' the panel colour.
        Label1.BackColor = Panel1.BackColor
        Label2.BackColor = Panel1.BackColor
        Label13.BackColor = activeColor
        Label15.BackColor = Panel1.BackColor

        ' Keeps the column width from before column 0 is resized for the list below.
        oldCol0Width = ListView1.Columns(0).Width

        ListView1.Items.Clear()
        ListView1.View = View.List

        Button1.Visible = False
        Button2.Visible = False
        CheckBox1.Visible = False
        CheckBox2.Visible = False
        ComboBox1.Visible = False
        ComboBox2.Visible = False
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False
        LinkLabel1.Visible = False
        LinkLabel2.Visible = False
        LinkLabel4.Visible = False
        LinkLabel5.Visible = False
        TextBox1.Visible = False
        TextBox2.Visible = False
        TextBox3.Visible = False
        TextBox4.Visible = False

        ' Under "/search4", Panel1 keeps its full height; every other start reduces it.
        If LCase(Microsoft.VisualBasic.Command()) = "/search4" Then
        Else
            Panel1.Height = heightReduced.Height
        End If


        If Form1.lang.Text = "1" Then
            Form28.Text = "Updating Applications List"
            Form28.Label1.Text = "The list of applications is being updated..."
        End If

        ' ShowDialog blocks until Form28 closes, so the measuring below sees whatever items the
        ' list holds at that point.
        Form28.Timer1.Enabled = True
        Form28.ShowDialog()

        ÖffnenmitToolStripMenuItem.Visible = False
        ' File actions do not apply to application entries, so they are hidden and the Desktop and
        ' bookmark items are shown.
        KopierenToolStripMenuItem.Visible = False
        LöschenToolStripMenuItem.Visible = False
        UmbenennenToolStripMenuItem.Visible = False
        VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Visible = True
        AnwendungAlsLesezeichenSpeichernToolStripMenuItem.Visible = True

        searchBackground.Visible = False
        ListView1.Visible = True

        ' The GotFocus handlers below make Button2 the accept button; clearing it keeps Enter in
        ' the list from pressing Button2.
        Me.AcceptButton = Nothing

        Dim Breite As Integer = 0

        ' Each item text is put into appMeasure and its resulting width is read, keeping the
        ' maximum.
        For i As Integer = 0 To ListView1.Items.Count - 1
            appMeasure.Text = ListView1.Items(i).Text
            If appMeasure.Width > Breite Then Breite = appMeasure.Width
        Next
        ' Adds 30% of the DPI measure as padding. Example: widest text 180 and dpiMeasure width 40
        ' give 180 + Fix(12) = 192.
        ListView1.Columns(0).Width = CInt(Breite + Fix(Form1.dpiMeasure.Width * 0.3))

        ListView1.Focus()
    End Sub

    ''' <summary>
    ''' Applies the saved font name when one is stored, keeping the current size, and then sets the
    ''' size to f + 2 points; for example, f = 8 gives 10. The same font goes to both measuring
    ''' controls so that width measurements match the list.
    ''' </summary>
    Sub setFontArt(ByVal f)
        On Error Resume Next

        Dim fA As String
        Dim fS As Object

        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Name", "") = "" Then
        Else
            fA = GetSetting("Operation Center x64 Platform", "Settings", "Font_Name", "")
            ListView1.Font = New System.Drawing.Font(fA, ListView1.Font.Size)
        End If

        ' Recorded first so that Timer1 sees this size and stops reapplying it.
        lastFontSize = f
        fS = f

        ListView1.Font = New System.Drawing.Font(ListView1.Font.Name, CSng(fS + 2))
        Form1.iconSizeMeasure.Font = ListView1.Font
        appMeasure.Font = ListView1.Font
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next

        ' Polls the saved font size (default 8) and reapplies the font only when it differs from
        ' the last size applied.
        If lastFontSize = GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) Then Exit Sub

        setFontArt(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8))
    End Sub

    ''' <summary>
    ''' Runs once at start: it disables itself and then dispatches on the command-line switch.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next

        Timer2.Enabled = False
        ' Only the first 8 characters are compared for "/search1", so "/Search1 x" also matches,
        ' while the other switches must match exactly, ignoring case.
        If LCase(Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Command(), 8)) = "/search1" Then search1()
        If LCase(Microsoft.VisualBasic.Command()) = "/search2" Then search2()
        If LCase(Microsoft.VisualBasic.Command()) = "/search3" Then search3()
        If LCase(Microsoft.VisualBasic.Command()) = "/search4" Then search4()
    End Sub

    ''' <summary>
    ''' While a search field has focus, Enter presses Button2, and the field's text is selected so
    ''' typing replaces it.
    ''' </summary>
    Private Sub TextBox1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next

        TextBox1.SelectAll()
        AcceptButton = Button2
    End Sub

    Private Sub TextBox2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.GotFocus
        On Error Resume Next

        TextBox2.SelectAll()
        AcceptButton = Button2
    End Sub

    Private Sub TextBox3_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.GotFocus
        On Error Resume Next

        TextBox3.SelectAll()
        AcceptButton = Button2
    End Sub

    Private Sub TextBox4_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.GotFocus
        On Error Resume Next

        TextBox4.SelectAll()
        AcceptButton = Button2
    End Sub

    ''' <summary>
    ''' The check boxes and ComboBox2 set the same accept button but have no text to select.
    ''' </summary>
    Private Sub CheckBox1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.GotFocus
        On Error Resume Next

        AcceptButton = Button2
    End Sub

    Private Sub CheckBox2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.GotFocus
        On Error Resume Next

        AcceptButton = Button2
    End Sub

    Private Sub ComboBox2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.GotFocus
        On Error Resume Next

        AcceptButton = Button2
    End Sub

    ''' <summary>
    ''' In list view, the second column holds the application's full path. Dir returns just its file
    ''' name, also for hidden, system or read-only files, and the copy is placed under that name on
    ''' the Desktop.
    ''' </summary>
    Private Sub VerknüpfungAufDemDesktopErstellenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Click
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor
            My.Computer.FileSystem.CopyFile(ListView1.SelectedItems(0).SubItems(1).Text, Microsoft.VisualBasic.FileIO.SpecialDirectories.Desktop & "\" & Dir(ListView1.SelectedItems(0).SubItems(1).Text, FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.ReadOnly))
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The sort handlers each do nothing while the progress bar shows or when the list is already
    ''' sorted this way, meaning LastColumn matches and LastColumnSO is 0. Assigning a new comparer
    ''' sorts the list right away, and EnsureVisible(0) scrolls back to the top.
    ''' </summary>
    Private Sub DateinameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateinameToolStripMenuItem.Click
        On Error Resume Next

        If ProgressBar1.Visible = True Then Exit Sub

        If LastColumn = 0 And LastColumnSO = 0 Then Exit Sub

        LastColumn = 0
        ListView1.ListViewItemSorter = New ListViewItemComparer(0)
        ListView1.EnsureVisible(0)
        LastColumnSO = 0
    End Sub

    Private Sub GrößeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrößeToolStripMenuItem.Click
        On Error Resume Next

        If ProgressBar1.Visible = True Then Exit Sub

        If LastColumn = 2 And LastColumnSO = 0 Then Exit Sub

        LastColumn = 2
        ' LastColumn records 2 for size, but the comparer is built with index 6; the modified-date
        ' handler likewise pairs 4 with 7.
        ListView1.ListViewItemSorter = New ListViewItemComparer(6)
        ListView1.EnsureVisible(0)
        LastColumnSO = 0
    End Sub

    Private Sub TypToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TypToolStripMenuItem.Click
        On Error Resume Next

        If ProgressBar1.Visible = True Then Exit Sub

        If LastColumn = 3 And LastColumnSO = 0 Then Exit Sub

        LastColumn = 3
        ListView1.ListViewItemSorter = New ListViewItemComparer(3)
        ListView1.EnsureVisible(0)
        LastColumnSO = 0
    End Sub

    Private Sub ZuletztGeändertToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZuletztGeändertToolStripMenuItem.Click
        On Error Resume Next

        If ProgressBar1.Visible = True Then Exit Sub

        If LastColumn = 4 And LastColumnSO = 0 Then Exit Sub

        LastColumn = 4
        ListView1.ListViewItemSorter = New ListViewItemComparer(7)
        ListView1.EnsureVisible(0)
        LastColumnSO = 0
    End Sub

    Private Sub BeschreibungToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeschreibungToolStripMenuItem.Click
        On Error Resume Next

        If ProgressBar1.Visible = True Then Exit Sub

        ' The description column is sortable only while it is wider than 1 pixel, that is, while
        ' it is shown.
        If ListView1.Columns(5).Width > 1 Then
            If LastColumn = 5 And LastColumnSO = 0 Then Exit Sub

            LastColumn = 5
            ListView1.ListViewItemSorter = New ListViewItemComparer(5)
            ListView1.EnsureVisible(0)
            LastColumnSO = 0
        End If
    End Sub

    ''' <summary>
    ''' One-shot timer: the first tick turns it off and hides the info panel that search2 showed.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        On Error Resume Next

        Timer3.Enabled = False
        infoPanel.Visible = False
    End Sub

End Class
