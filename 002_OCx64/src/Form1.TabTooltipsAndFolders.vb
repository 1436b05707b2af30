' Handles a group of Form1 events. It saves the selected ListView4 entry as a .Bookmark file in
' Form2's work directory, shows and hides path tooltips over the four tab headers, and opens
' clicked links. It also points the active file pane at the Pictures, Music, Downloads or Videos
' folder, and toggles status bars and the year display. Most handlers read Form2.Fenster.Text: "2"
' targets the second pane (ListView2, Form2.Location_b), and anything else targets the first
' (ListView1, Form2.Location). Form2.lang.Text = "1" picks English over German messages. Folder
' jumps write the new path into Form2 before calling EinlesenLokal. The handlers run under On
' Error Resume Next, so a failing statement is skipped and the next one still runs.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes a two-line file named after the selected ListView4 item. The first line is the item's
    ''' second-column text and the second is a checksum. If a file with that name exists, the user
    ''' is asked whether to replace it. New names are refused once 35 bookmark files exist.
    ''' </summary>
    Private Sub AnwendungAlsLesezeichenSpeichernToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnwendungAlsLesezeichenSpeichernToolStripMenuItem.Click
        On Error Resume Next

        Dim fs As Integer = 0
        ' FileLen raises an error for a missing file, and On Error Resume Next then skips the
        ' assignment. fs stays 0, which is how "no bookmark yet" is detected.
        fs = FileLen(Form2.WorkDir.Text & ListView4.SelectedItems(0).Text & ".Bookmark")
        If fs > 0 Then
            If Form2.lang.Text = "1" Then
                If MsgBox("A bookmark using this name already exists. Do you want to replace the existing bookmark?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Add Bookmark") = MsgBoxResult.No Then Exit Sub
            Else
                If MsgBox("Es existiert bereits ein Lesezeichen mit diesem Namen. Soll das vorhandene durch das neue ersetzt werden?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Lesezeichen hinzufügen") = MsgBoxResult.No Then Exit Sub
            End If
            ' Replacing a file does not raise the file count, so the jump to 10 bypasses the
            ' 35-file limit check.
            GoTo 10
        End If

        Dim c As Integer = 0
        ' Dir with a pattern starts an enumeration. Each later Dir() returns the next match, or ""
        ' when none are left, so c ends as the number of .Bookmark files.
        Dim filename As String = Dir(Form2.WorkDir.Text & "*.Bookmark", FileAttribute.Normal)
        Do Until filename = ""
            c = c + 1
            filename = Dir()
        Loop

        ' With exactly 35 files present, c = 35 and the handler exits before any file is opened.
        If c >= 35 Then
            If Form2.lang.Text = "1" Then
                MsgBox("The maximum number of bookmarks has been reached. Delete another bookmark to add a new one.", vbInformation, "Add Bookmark")
            Else
                MsgBox("Die maximale Anzahl an Lesezeichen ist erreicht. Löschen Sie ein bestehendes Lesezeichen, um ein neues hinzufügen zu können.", vbInformation, "Lesezeichen hinzufügen")
            End If
            Exit Sub
        End If

10:

        Me.Cursor = Cursors.WaitCursor

        Dim exstr_id As String
        Dim l, x As Integer

        exstr_id = ""
        ' Output mode creates or truncates the file, so a replaced bookmark is rewritten
        ' completely.
        FileOpen(1, Form2.WorkDir.Text & ListView4.SelectedItems(0).Text & ".Bookmark", OpenMode.Output)
        PrintLine(1, ListView4.SelectedItems(0).SubItems(1).Text)
        ' The checksum input joins fixed text, the item's second-column text, that text's first 11
        ' characters, and the item name.
        exstr_id = "000080300000005760000932j" & ListView4.SelectedItems(0).SubItems(1).Text & Strings.Left(ListView4.SelectedItems(0).SubItems(1).Text, 11) & "604339000" & ListView4.SelectedItems(0).Text & "0400021700800"
        l = 12
        ' Right(Left(s, x), 1) is the x-th character, so the loop adds every character code onto a
        ' start value of 12. For "ab", l = 12 + 97 + 98 = 207.
        For x = 1 To Len(exstr_id)
            l = l + Asc(Strings.Right(Strings.Left(exstr_id, x), 1))
        Next
        ' Print, unlike PrintLine, adds no newline, so the checksum is the file's final line with
        ' no line break after it.
        Print(1, l.ToString)
        FileClose(1)

        ' EinlesenFavoriten is called only after FileClose, so the bookmark file is complete on
        ' disk by then.
        EinlesenFavoriten()

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' A mouse press in ListView3 or ListView4 calls hideMenus first.
    ''' </summary>
    Private Sub ListView3_MouseDown(sender As Object, e As MouseEventArgs) Handles ListView3.MouseDown
        On Error Resume Next

        hideMenus()

    End Sub

    Private Sub ListView4_MouseDown(sender As Object, e As MouseEventArgs) Handles ListView4.MouseDown
        On Error Resume Next

        hideMenus()

    End Sub

    Private Sub PictureBox11_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox11.MouseDown
        On Error Resume Next

        ' Fenster is read into f before hideMenus runs. The matching list is focused before
        ' AufgabenVorschauToolStripMenuItem_Click is called.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim f As String = Form2.Fenster.Text
            hideMenus()
            If f = "2" Then
                ListView2.Focus()
            Else
                ListView1.Focus()
            End If
            AufgabenVorschauToolStripMenuItem_Click(Me, e)
        End If
    End Sub

    Private Sub Schließen_MouseDown(sender As Object, e As MouseEventArgs) Handles Schließen.MouseDown
        On Error Resume Next

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Disabling and then re-enabling Timer19 restarts its interval from zero, rather than
            ' letting an interval already under way run on.
            Timer19.Enabled = False
            Timer19.Enabled = True
            LesezeichenAnwendungenToolStripMenuItem_Click(Me, e)
        End If
    End Sub

    Private Sub kategYellow_Click(sender As Object, e As EventArgs) Handles kategYellow.Click

    End Sub

    Private Sub ContextMenuStrip2_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip2.Opening
        On Error Resume Next

        ' The paste item starts disabled and is enabled only when Clipboard.GetText returns text.
        ' Clipboard content with no text gives length 0 and leaves it disabled.
        PfadAusZwischenablageeinfügenToolStripMenuItem.Enabled = False
        If Len(Clipboard.GetText) > 0 Then
            PfadAusZwischenablageeinfügenToolStripMenuItem.Enabled = True
        End If

    End Sub
    Private Sub ContextMenuStrip3_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip3.Opening
        On Error Resume Next

        ' Same clipboard check as ContextMenuStrip2, applied to this menu's own paste item.
        PfadAusZwischenablageeinfügenToolStripMenuItem1.Enabled = False
        If Len(Clipboard.GetText) > 0 Then
            PfadAusZwischenablageeinfügenToolStripMenuItem1.Enabled = True
        End If

    End Sub

    Private Sub RichTextBox1_LinkClicked(sender As Object, e As LinkClickedEventArgs) Handles RichTextBox1.LinkClicked
        On Error Resume Next

        Dim res As Object
        If Form2.lang.Text = "1" Then
            ' The answer is stored as Object and compared with MsgBoxResult.Yes, so "No" or
            ' closing the box does nothing.
            res = MsgBox("Do you want to visit " & Chr(34) & e.LinkText & Chr(34) & " now?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Open Link")
        Else
            res = MsgBox("Möchten Sie " & Chr(34) & e.LinkText & Chr(34) & " jetzt besuchen?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Link öffnen")
        End If
        If res = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            Dim strURL As String = e.LinkText
            If Strings.Left(strURL, 6) = "ftp://" Then
            ElseIf Strings.Left(strURL, 7) = "http://" Then
            ElseIf Strings.Left(strURL, 8) = "https://" Then
            Else
                strURL = "http://" & strURL
            End If
            ' Double quotes are removed from the URL before it is wrapped in quotes. The link text
            ' therefore cannot close the quoted argument passed to explorer.
            Shell("explorer " & Chr(34) & Replace(strURL, Chr(34), "") & Chr(34), vbNormalFocus)
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    Private Sub Tab2_MouseEnter(sender As Object, e As EventArgs) Handles Tab2.MouseEnter
        On Error Resume Next

        ' lastTabinfoTimer holds milliseconds since a fixed reference instant, and a MouseEnter
        ' within 100 ms of the last one is ignored. For example, with last = 5000 and now = 5080,
        ' 5100 > 5080, so the handler exits.
        If lastTabinfoTimer + 100 > (Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then Exit Sub

        ' A tab labelled "Tab +" gets no tooltip. Jumping to 10 still records the time, so the 100
        ' ms throttle applies to it too.
        If Tab2.Text = "Tab +" Then GoTo 10
        ' When tab2_tab is 1, the pane's current location is shown. Otherwise tab2_location0 is
        ' shown.
        If tab2_tab = 1 Then
            tabInfo2.Text = Form2.Location_b.Text
        Else
            tabInfo2.Text = tab2_location0
        End If
        ' Aligns the tooltip's right edge with the tab's right edge, then shifts it right by
        ' Dateifenster2's left padding.
        tabInfo2.Left = Tab2.Left + Tab2.Width - tabInfo2.Width + Dateifenster2.Padding.Left
        tabInfo2.Visible = True
10:
        lastTabinfoTimer = (Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds

    End Sub

    Private Sub Tab2b_MouseEnter(sender As Object, e As EventArgs) Handles Tab2b.MouseEnter
        On Error Resume Next

        If lastTabinfoTimer + 100 > (Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then Exit Sub

        ' Mirrors Tab2 for the second tab of pane 2: the current location is shown when tab2_tab
        ' is 2, otherwise tab2_location. There is no "Tab +" check.
        If tab2_tab = 2 Then
            tabInfo2.Text = Form2.Location_b.Text
        Else
            tabInfo2.Text = tab2_location
        End If
        tabInfo2.Left = Tab2b.Left + Tab2b.Width - tabInfo2.Width + Dateifenster2.Padding.Left
        tabInfo2.Visible = True

        lastTabinfoTimer = (Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
    End Sub

    Private Sub Tab1b_MouseEnter(sender As Object, e As EventArgs) Handles Tab1b.MouseEnter
        On Error Resume Next

        If lastTabinfoTimer + 100 > (Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then Exit Sub

        ' Mirrors Tab2b for pane 1, using tab1_tab, Form2.Location, tab1_location and tabInfo1.
        If tab1_tab = 2 Then
            tabInfo1.Text = Form2.Location.Text
        Else
            tabInfo1.Text = tab1_location
        End If
        tabInfo1.Left = Tab1b.Left + Tab1b.Width - tabInfo1.Width + Dateifenster2.Padding.Left
        tabInfo1.Visible = True

        lastTabinfoTimer = (Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds

    End Sub
    Private Sub Tab1_MouseEnter(sender As Object, e As EventArgs) Handles Tab1.MouseEnter
        On Error Resume Next

        If lastTabinfoTimer + 100 > (Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then Exit Sub

        ' Mirrors Tab2 for pane 1, including the "Tab +" skip and the tab1_location0 fallback.
        If Tab1.Text = "Tab +" Then GoTo 10
        If tab1_tab = 1 Then
            tabInfo1.Text = Form2.Location.Text
        Else
            tabInfo1.Text = tab1_location0
        End If
        tabInfo1.Left = Tab1.Left + Tab1.Width - tabInfo1.Width + Dateifenster2.Padding.Left
        tabInfo1.Visible = True
10:
        lastTabinfoTimer = (Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds

    End Sub

    Private Sub Tab1_MouseLeave(sender As Object, e As EventArgs) Handles Tab1.MouseLeave
        On Error Resume Next

        ' Hiding is not throttled, so leaving any tab hides that pane's tooltip at once.
        tabInfo1.Visible = False
    End Sub
    Private Sub Tab1b_MouseLeave(sender As Object, e As EventArgs) Handles Tab1b.MouseLeave
        On Error Resume Next

        tabInfo1.Visible = False
    End Sub
    Private Sub Tab2_MouseLeave(sender As Object, e As EventArgs) Handles Tab2.MouseLeave
        On Error Resume Next

        tabInfo2.Visible = False
    End Sub
    Private Sub Tab2b_MouseLeave(sender As Object, e As EventArgs) Handles Tab2b.MouseLeave
        On Error Resume Next

        tabInfo2.Visible = False
    End Sub

    Private Sub AusblendenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AusblendenToolStripMenuItem.Click
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor

        ' Saves 0 for both Show_Year and Show_Batt_Status, hides the year label and refills it
        ' with the current year, then calls resizing(3).
        SaveSetting(appname:="Operation Center x64 Platform", section:="Settings", key:="Show_Year", setting:=0)
        SaveSetting(appname:="Operation Center x64 Platform", section:="Settings", key:="Show_Batt_Status", setting:=0)
        Jahreszahl.Visible = False
        Jahreszahl.Text = Now.Year.ToString

        resizing(3)

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Writes a temporary file in the all-users application data folder, then starts
    ''' OC-all-CPUs-A.exe through explorer.exe. Line one is the active pane's location joined with
    ''' the selected item's name. Line two is whole seconds since a fixed reference instant.
    ''' </summary>
    Private Sub AlsAdministratorAusführenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlsAdministratorAusführenToolStripMenuItem.Click
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor
        Dim td As String = FileIO.SpecialDirectories.AllUsersApplicationData & "\"
        If Form2.Fenster.Text = "2" Then
            FileOpen(1, td & "~exec_as_admin.tmp", OpenMode.Output)
            PrintLine(1, Form2.Location_b.Text & ListView2.SelectedItems(0).Text)
            ' Fix drops the fraction, so 12345.8 seconds is written as 12345.
            PrintLine(1, Fix((Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalSeconds).ToString)
            FileClose(1)
            ' FileLen is read after FileClose, so EAA stores the size of the complete file.
            ' Admin_Run_Hidden is deleted before the helper starts.
            SaveSetting(appname:="Operation Center x64 Platform", section:="Temporary", key:="EAA", setting:=FileLen(td & "~exec_as_admin.tmp"))
            DeleteSetting(appname:="Operation Center x64 Platform", section:="Temporary", key:="Admin_Run_Hidden")
            Shell("explorer.exe " & Chr(34) & My.Application.Info.DirectoryPath & "\OC-all-CPUs-A.exe" & Chr(34), AppWinStyle.NormalFocus)
        Else
            FileOpen(1, td & "~exec_as_admin.tmp", OpenMode.Output)
            PrintLine(1, Form2.Location.Text & ListView1.SelectedItems(0).Text)
            PrintLine(1, Fix((Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalSeconds).ToString)
            FileClose(1)
            SaveSetting(appname:="Operation Center x64 Platform", section:="Temporary", key:="EAA", setting:=FileLen(td & "~exec_as_admin.tmp"))
            DeleteSetting(appname:="Operation Center x64 Platform", section:="Temporary", key:="Admin_Run_Hidden")
            Shell("explorer.exe " & Chr(34) & My.Application.Info.DirectoryPath & "\OC-all-CPUs-A.exe" & Chr(34), AppWinStyle.NormalFocus)
        End If

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub Timer32_Tick(sender As Object, e As EventArgs) Handles Timer32.Tick
        On Error Resume Next
        ' The timer disables itself first, so each enabling shows Form56 only once.
        Timer32.Enabled = False
        ' The sound plays when the Sound setting is 1 or missing, since the default is 1.
        If GetSetting(appname:="Operation Center x64 Platform", section:="Settings", key:="Sound", _
            default:=1) = 1 Then My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\Sound_Notice")
        Form56.initForm()
        Form56.Show()
    End Sub

    Private Sub SHA256ZeigenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SHA256ZeigenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        prepareFileOPsMini()

        ' Form19 opens only when the active pane's list has at least one selected item. Otherwise
        ' a message is shown and the handler exits.
        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count = 0 Then
                If Form2.lang.Text = "1" Then
                    MsgBox("First select a file or several files.", MsgBoxStyle.Information, "Show SHA256")
                Else
                    MsgBox("Wählen Sie zuerst eine Datei oder mehrere Dateien aus.", MsgBoxStyle.Information, "SHA256 zeigen")
                End If
                Exit Sub
            End If
        Else
            If ListView1.SelectedItems.Count = 0 Then
                If Form2.lang.Text = "1" Then
                    MsgBox("First select a file or several files.", MsgBoxStyle.Information, "Show SHA256")
                Else
                    MsgBox("Wählen Sie zuerst eine Datei oder mehrere Dateien aus.", MsgBoxStyle.Information, "SHA256 zeigen")
                End If
                Exit Sub
            End If
        End If

        ' initForm runs before the caption is set, and the dialog is then shown modally.
        Form19.initForm()
        If Form2.lang.Text = "1" Then
            Form19.Text = "Show SHA256"
        Else
            Form19.Text = "SHA256 zeigen"
        End If
        Form19.ShowDialog()

    End Sub

    Private Sub ToolStripMenuItem27_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem27.Click
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor

        checkHideMenu()

        ' Only stores the command line in execStr and enables Timer3, so the launch happens
        ' outside this handler. The wait cursor stays set when it returns.
        execStr = My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /calendar"
        Timer3.Enabled = True

    End Sub

    Private Sub SymboleUndEmojisToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SymboleUndEmojisToolStripMenuItem.Click
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor

        checkHideMenu()

        ' Same pattern as the calendar item, with the /symbole switch.
        execStr = My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /symbole"
        Timer3.Enabled = True

    End Sub

    Private Sub BilderToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BilderToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ' The trailing backslash matters because other code builds paths by appending a file name
        ' straight onto Location, as the admin handler does.
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = FileIO.SpecialDirectories.MyPictures
            If Strings.Right(Form2.Location_b.Text, 1) = "\" Then
            Else
                Form2.Location_b.Text = Form2.Location_b.Text & "\"
            End If
        Else
            Form2.Location.Text = FileIO.SpecialDirectories.MyPictures
            If Strings.Right(Form2.Location.Text, 1) = "\" Then
            Else
                Form2.Location.Text = Form2.Location.Text & "\"
            End If
        End If

        EinlesenLokal()
    End Sub

    Private Sub DownloadsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DownloadsToolStripMenuItem.Click
        On Error Resume Next

        checkHideMenu()
        Dim tc As String = ""
        Dim c As Integer = 0

        ' Builds the Downloads path by cutting the Documents path after its third backslash.
        ' "C:\Users\X\Documents" has that backslash at position 11, which gives
        ' "C:\Users\X\Downloads\".
        For i = 1 To Len(FileIO.SpecialDirectories.MyDocuments)
            If Strings.Right(Strings.Left(FileIO.SpecialDirectories.MyDocuments, i), 1) = "\" Then
                c = c + 1
                If c = 3 Then
                    tc = Strings.Left(FileIO.SpecialDirectories.MyDocuments, i) & "Downloads\"
                    Exit For
                End If
            End If
        Next

        ' If Documents has fewer than three backslashes, tc stays "" and the pane's location
        ' becomes just "\".
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = tc
            If Strings.Right(Form2.Location_b.Text, 1) = "\" Then
            Else
                Form2.Location_b.Text = Form2.Location_b.Text & "\"
            End If
        Else
            Form2.Location.Text = tc
            If Strings.Right(Form2.Location.Text, 1) = "\" Then
            Else
                Form2.Location.Text = Form2.Location.Text & "\"
            End If
        End If

        EinlesenLokal()
    End Sub

    Private Sub MusikToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MusikToolStripMenuItem.Click
        On Error Resume Next

        checkHideMenu()
        ' Same as Pictures, with the Music folder from SpecialDirectories.
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = FileIO.SpecialDirectories.MyMusic
            If Strings.Right(Form2.Location_b.Text, 1) = "\" Then
            Else
                Form2.Location_b.Text = Form2.Location_b.Text & "\"
            End If
        Else
            Form2.Location.Text = FileIO.SpecialDirectories.MyMusic
            If Strings.Right(Form2.Location.Text, 1) = "\" Then
            Else
                Form2.Location.Text = Form2.Location.Text & "\"
            End If
        End If

        EinlesenLokal()
    End Sub

    Private Sub VideosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VideosToolStripMenuItem.Click
        On Error Resume Next

        checkHideMenu()
        Dim tc As String = ""
        Dim c As Integer = 0

        ' Same third-backslash cut as Downloads, with "Videos\" appended.
        For i = 1 To Len(FileIO.SpecialDirectories.MyDocuments)
            If Strings.Right(Strings.Left(FileIO.SpecialDirectories.MyDocuments, i), 1) = "\" Then
                c = c + 1
                If c = 3 Then
                    tc = Strings.Left(FileIO.SpecialDirectories.MyDocuments, i) & "Videos\"
                    Exit For
                End If
            End If
        Next

        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = tc
            If Strings.Right(Form2.Location_b.Text, 1) = "\" Then
            Else
                Form2.Location_b.Text = Form2.Location_b.Text & "\"
            End If
        Else
            Form2.Location.Text = tc
            If Strings.Right(Form2.Location.Text, 1) = "\" Then
            Else
                Form2.Location.Text = Form2.Location.Text & "\"
            End If
        End If

        EinlesenLokal()
    End Sub

    Private Sub ToolStripButton40_Click(sender As Object, e As EventArgs) Handles ToolStripButton40.Click
        On Error Resume Next

        Dim f As String = Form2.Fenster.Text
        ' leaveQuickview is 1 only while this toggle runs and is set back to 0 at the end.
        leaveQuickview = 1

        hideMenus()

        ' A stored 1, or no key at all, means the status bars are visible: 0 is saved and both
        ' bars are hidden. Otherwise the key is deleted so the default of 1 applies again, and
        ' both bars are shown.
        If GetSetting(appname:="Operation Center x64 Platform", section:="Settings", key:="Show_Status", default:=1) = 1 Then
            SaveSetting(appname:="Operation Center x64 Platform", section:="Settings", key:="Show_Status", setting:=0)
            ToolStripButton40.Checked = False
            Status1.Visible = False
            Status2.Visible = False
        Else
            DeleteSetting(appname:="Operation Center x64 Platform", section:="Settings", key:="Show_Status")
            ToolStripButton40.Checked = True
            Status1.Visible = True
            Status2.Visible = True
        End If
        ' resizing(0) runs after the visibility change, so the layout reflects the new state of
        ' the status bars.
        resizing(0)

        If f = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If

        leaveQuickview = 0

    End Sub

End Class
