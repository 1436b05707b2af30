' Builds and drives the bookmark drop-down: each bookmark is a file named name.Bookmark in
' Form2.WorkDir, and the menu shows up to 35 of them in the fixed slots Fav0 to Fav34. showFavMenu
' toggles the menu, calling EinlesenFavoriten to refill the slots and lists from the directory,
' then sizing and placing the menu against the toolbar. A slot click passes its text to openFav,
' which checks the file's checksum and opens the target in the FTP client, the active pane or the
' shell. The add and manage buttons hide the menu first; deleteFav removes a file and refills the
' slots. Form2.Fenster.Text ("2" for ListView2, otherwise ListView1) picks the pane that gets
' focus and is saved and restored around hideMenus.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub showFavMenu()
        On Error Resume Next
        ' leaveQuickview is set to 1 for the whole toggle and reset to 0 at the end of both
        ' branches.
        leaveQuickview = 1
        ' The routine is a toggle: a visible menu is just hidden and focus returns to the active
        ' list.
        If FavMenu.Visible = True Then
            Dim a As String = Form2.Fenster.Text
            FavMenu.Visible = False
            If a = "2" Then
                ListView2.Focus()
            Else
                ListView1.Focus()
            End If
            leaveQuickview = 0
        Else

            ' hideMenus can overwrite Form2.Fenster.Text, so the active-pane marker is saved here
            ' and written back right after.
            Dim a As String = Form2.Fenster.Text
            hideMenus()
            Form2.Fenster.Text = a
            EinlesenFavoriten()

            Dim verzeichnis As String
            Dim i2 As Integer = 0
            Dim maxW As Integer = 0

            ' The width is measured by putting each name into the measuring label with the
            ' buttons' font and reading its Width; the widest one sets maxW.
            Form2.verlaufWidthMeasure.Font = LesezeichenHinzufügenToolStripButton.Font
            verzeichnis = Dir(Form2.WorkDir.Text & "*.Bookmark")
            Do Until verzeichnis = ""
                ' Cutting 9 characters removes ".Bookmark", so "Docs.Bookmark" is measured as
                ' "Docs".
                Form2.verlaufWidthMeasure.Text = Microsoft.VisualBasic.Left(verzeichnis, Len(verzeichnis) - 9)
                If Form2.verlaufWidthMeasure.Width > maxW Then
                    maxW = Form2.verlaufWidthMeasure.Width
                End If
                i2 = i2 + 1
                ' Only the first 35 files are measured, matching the 35 slots Fav0 to Fav34 that
                ' EinlesenFavoriten can fill.
                If i2 >= 35 Then Exit Do
                verzeichnis = Dir()
            Loop

            ' The text of one action button is measured as well, so the menu never comes out
            ' narrower than that entry, even with no bookmarks.
            If Form2.lang.Text = "1" Then
                Form2.verlaufWidthMeasure.Text = LesezeichenVerwaltenToolStripButton.Text
            Else
                Form2.verlaufWidthMeasure.Text = LesezeichenHinzufügenToolStripButton.Text
            End If

            If Form2.verlaufWidthMeasure.Width > maxW Then
                maxW = Form2.verlaufWidthMeasure.Width
            End If

            ' Ten pixels of padding are added to the widest measured text.
            FavMenu.Width = maxW + 10


            ' Left is the sum of the toolbar items' widths and margins minus the menu width, so
            ' the menu's right edge lines up with the end of those items; outside full screen and
            ' maximized state Mover_L.Width is added as well.
            If GanzerBildschirmToolStripMenuItem.Checked = True Or isMaximized = 1 Then
                FavMenu.Left = posOrg.Left + ToolStripButton14.Width + ToolStripButton2.Width + ToolStripButton15.Width + ToolStripButton1.Margin.Left + ToolStripButton1.Width + ToolStripButton20.Width + ToolStripButton3.Width + ToolStripButton32.Margin.Left + ToolStripButton43.Margin.Left + ToolStripButton44.Margin.Left + ToolStripButton43.Width + ToolStripButton44.Width + ToolStripButton32.Width + ToolStripButton33.Width + ToolStripLabel1.Width + ToolStripTextBox1.Margin.Left + ToolStripTextBox1.Width + ToolStripTextBox1.Margin.Right + ToolStripButton38.Margin.Left + ToolStripButton38.Width + ToolStripButton38.Margin.Right + ToolStripButton21.Margin.Left + ToolStripButton21.Width + ToolStripButton21.Margin.Right - FavMenu.Width + ToolStripButton15.Margin.Right + ToolStripButton33.Margin.Right + ToolStripButton44.Margin.Right + ToolStripSeparator1.Width + ToolStripSeparator2.Width + ToolStripSeparator3.Width
            Else
                FavMenu.Left = posOrg.Left + ToolStripButton14.Width + ToolStripButton2.Width + ToolStripButton15.Width + ToolStripButton1.Margin.Left + ToolStripButton1.Width + ToolStripButton20.Width + ToolStripButton3.Width + ToolStripButton32.Margin.Left + ToolStripButton43.Margin.Left + ToolStripButton44.Margin.Left + ToolStripButton43.Width + ToolStripButton44.Width + ToolStripButton32.Width + ToolStripButton33.Width + ToolStripLabel1.Width + ToolStripTextBox1.Margin.Left + ToolStripTextBox1.Width + ToolStripTextBox1.Margin.Right + ToolStripButton38.Margin.Left + ToolStripButton38.Width + ToolStripButton38.Margin.Right + ToolStripButton21.Margin.Left + ToolStripButton21.Width + ToolStripButton21.Margin.Right + Mover_L.Width - FavMenu.Width + ToolStripButton15.Margin.Right + ToolStripButton33.Margin.Right + ToolStripButton44.Margin.Right + ToolStripSeparator1.Width + ToolStripSeparator2.Width + ToolStripSeparator3.Width
            End If


            ' GetSetting falls back to 0, so a missing Show_Menu_always setting counts as off.
            ' With the menu bar always shown, the menu drops below MenuStrip1 too.
            If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0)) = 1 And GanzerBildschirmToolStripMenuItem.Checked = False Then
                FavMenu.Top = Header.Height + MenuStrip1.Height + Nav.Height
            Else
                ' A small DPI-based lift: a dpiMeasure height of 150 gives Fix(1.5) = 1 pixel.
                FavMenu.Top = Header.Height + Nav.Height - Fix(Form2.dpiMeasure.Height / 100)
            End If

            ' Full screen overrides both cases above, placing the menu right below Nav.
            If GanzerBildschirmToolStripMenuItem.Checked = True Then
                FavMenu.Top = Nav.Height
            End If

            If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0)) = 0 Then
                ' With the menu bar hidden, the menu moves right by half of toolstripLeft's width.
                FavMenu.Left = FavMenu.Left + Fix(Form2.toolstripLeft.Width * 0.5)
            End If

            ' This runs after the full-screen assignment, so in full screen the top ends up at
            ' Nav.Height - Mover_T.Height.
            If isMaximized = 1 Or GanzerBildschirmToolStripMenuItem.Checked = True Then
                FavMenu.Top = FavMenu.Top - Mover_T.Height
            End If

            ' This second pass counts every file, with no cap at 35, only to choose between the
            ' two heights below.
            Dim faviLesezeichen As Integer = 0
            verzeichnis = Dir(Form2.WorkDir.Text & "*.Bookmark")
            Do Until verzeichnis = ""
                faviLesezeichen += 1
                verzeichnis = Dir()
            Loop

            If faviLesezeichen > 0 Then
                ' With bookmarks, the menu takes the whole ToolStrip12 height minus the spacer and
                ' its margins, the same value EinlesenFavoriten sets.
                FavMenu.Height = ToolStrip12.Height - favSpacer.Height - favSpacer.Margin.Top - favSpacer.Margin.Bottom
            Else
                ' With no bookmarks, the height covers only the two action buttons and their
                ' margins, the bottom margin counted three times.
                FavMenu.Height = LesezeichenHinzufügenToolStripButton.Height + LesezeichenVerwaltenToolStripButton.Height + LesezeichenHinzufügenToolStripButton.Margin.Top + (LesezeichenHinzufügenToolStripButton.Margin.Bottom * 3) + LesezeichenVerwaltenToolStripButton.Margin.Top
            End If

            If a = "2" Then
                ListView2.Focus()
            Else
                ListView1.Focus()
            End If
            ' Focus goes to the active list first and then to ToolStrip12, so keyboard input ends
            ' up in the menu. The menu is shown after the list's focus, whose GotFocus hides it.
            FavMenu.Visible = True
            ToolStrip12.Focus()
            leaveQuickview = 0

        End If


    End Sub

    Private Sub LesezeichenHinzufügenToolStripButton_Click(sender As Object, e As EventArgs) Handles LesezeichenHinzufügenToolStripButton.Click

        On Error Resume Next

        ' The menu is hidden and the Fenster text rewritten before the count, so the dialog opens
        ' with focus on the active list.
        Dim a As String = Form2.Fenster.Text
        FavMenu.Visible = False
        Form2.Fenster.Text = a
        If a = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If

        Dim i2 As Integer = 0
        Dim verzeichnis As String

        'anzahl
        verzeichnis = Dir(Form2.WorkDir.Text & "*.Bookmark")
        Do Until verzeichnis = ""
            i2 = i2 + 1
            verzeichnis = Dir()
        Loop

        ' At 35 or more files no bookmark may be added, since the menu has only 35 slots to show
        ' them in.
        If i2 >= 35 Then
            If Form2.lang.Text = "1" Then
                MsgBox("The maximum number of bookmarks has been reached. Delete another bookmark to add a New one.", vbInformation, "Add Bookmark")
            Else
                MsgBox("Die maximale Anzahl an Lesezeichen ist erreicht. Löschen Sie ein bestehendes Lesezeichen, um ein neues hinzufügen zu können.", vbInformation, "Lesezeichen hinzufügen")
            End If
            Exit Sub

        End If

        If Form2.Fenster.Text = "2" Then
            If ListView2.Items.Count > 0 Then
                ' The suggested name is cut to 39 characters plus "...", so a 50-character item
                ' becomes a 42-character suggestion.
                If Len(ListView2.SelectedItems(0).Text) > 39 Then
                    Form26.TextBox2.Text = Microsoft.VisualBasic.Left(ListView2.SelectedItems(0).Text, 39) & "..."
                Else
                    Form26.TextBox2.Text = ListView2.SelectedItems(0).Text
                End If
            End If
            ' With no selection, the name of the current folder in Form2.Location_b is suggested
            ' instead.
            If ListView2.SelectedItems.Count = 0 Then
                Dim workName As String
                Dim i5 As Integer
                ' The scan runs backward from the second-to-last character to find the separator
                ' before the final one. For "C:\Users\Docs\" (14 characters) it stops at i5 = 9,
                ' Right gives "Docs\", and dropping the last character leaves "Docs".
                For i5 = Len(Form2.Location_b.Text) - 1 To 1 Step -1
                    If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.Location_b.Text, i5), 1) = "\" Then
                        workName = Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Right(Form2.Location_b.Text, Len(Form2.Location_b.Text) - i5), Len(Microsoft.VisualBasic.Right(Form2.Location_b.Text, Len(Form2.Location_b.Text) - i5)) - 1)
                        Form26.TextBox2.Text = workName
                        Exit For
                    End If
                Next i5
                ' The folder name gets the same 39-character cut as a list item.
                If Len(workName) > 39 Then
                    Form26.TextBox2.Text = Microsoft.VisualBasic.Left(workName, 39) & "..."
                Else
                    Form26.TextBox2.Text = workName
                End If
            End If

        Else
            ' The pane-1 branch repeats the same logic with ListView1 and Form2.Location.
            If ListView1.Items.Count > 0 Then
                If Len(ListView1.SelectedItems(0).Text) > 39 Then
                    Form26.TextBox2.Text = Microsoft.VisualBasic.Left(ListView1.SelectedItems(0).Text, 39) & "..."
                Else
                    Form26.TextBox2.Text = ListView1.SelectedItems(0).Text
                End If
            End If
            If ListView1.SelectedItems.Count = 0 Then
                Dim workName As String
                Dim i5 As Integer
                For i5 = Len(Form2.Location.Text) - 1 To 1 Step -1
                    If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.Location.Text, i5), 1) = "\" Then
                        workName = Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Right(Form2.Location.Text, Len(Form2.Location.Text) - i5), Len(Microsoft.VisualBasic.Right(Form2.Location.Text, Len(Form2.Location.Text) - i5)) - 1)
                        Form26.TextBox2.Text = workName
                        Exit For
                    End If
                Next i5
                If Len(workName) > 39 Then
                    Form26.TextBox2.Text = Microsoft.VisualBasic.Left(workName, 39) & "..."
                Else
                    Form26.TextBox2.Text = workName
                End If
            End If

        End If

        ' initForm prepares Form26 before it is shown modally; Form26 writes the new .Bookmark
        ' file.
        Form26.initForm()
        Form26.ShowDialog()

    End Sub

    ''' <summary>
    ''' Rebuilds everything that lists bookmarks from the directory: ListView3 and Form2.Lesezeichen
    ''' get one entry per file in Dir order, and slot FavN shows the Nth of them.
    ''' </summary>
    Public Sub EinlesenFavoriten()

        On Error Resume Next

        'clean up first
        Fav0.Visible = False
        Fav1.Visible = False
        Fav2.Visible = False
        Fav3.Visible = False
        Fav4.Visible = False
        Fav5.Visible = False
        Fav6.Visible = False
        Fav7.Visible = False
        Fav8.Visible = False
        Fav9.Visible = False
        Fav10.Visible = False
        Fav11.Visible = False
        Fav12.Visible = False
        Fav13.Visible = False
        Fav14.Visible = False
        Fav15.Visible = False
        Fav16.Visible = False
        Fav17.Visible = False
        Fav18.Visible = False
        Fav19.Visible = False

        Fav20.Visible = False
        Fav21.Visible = False
        Fav22.Visible = False
        Fav23.Visible = False
        Fav24.Visible = False
        Fav25.Visible = False
        Fav26.Visible = False
        Fav27.Visible = False
        Fav28.Visible = False
        Fav29.Visible = False
        Fav30.Visible = False
        Fav31.Visible = False
        Fav32.Visible = False
        Fav33.Visible = False
        Fav34.Visible = False

        ListView3.Items.Clear()
        Form2.Lesezeichen.Items.Clear()

        Dim verzeichnis As String
        verzeichnis = Dir(Form2.WorkDir.Text & "*.Bookmark")
        Do Until verzeichnis = ""
            ' Names are stored without ".Bookmark", and openFav adds the extension back to reach
            ' the file.
            ListView3.Items.Add(Microsoft.VisualBasic.Left(verzeichnis, Len(verzeichnis) - 9))
            Form2.Lesezeichen.Items.Add(Microsoft.VisualBasic.Left(verzeichnis, Len(verzeichnis) - 9))
            verzeichnis = Dir()
        Loop

        ' Item i5 goes into slot Fav<i5>. Items past index 34 stay in both lists but have no slot,
        ' and with an empty directory the loop does not run and every slot stays hidden.
        For i5 As Integer = 0 To 0 + (Form2.Lesezeichen.Items.Count - 1) Step 1
            If i5 = 0 Then
                Fav0.Text = Form2.Lesezeichen.Items(i5).ToString
                Fav0.Visible = True
            End If
            If i5 = 1 Then
                Fav1.Text = Form2.Lesezeichen.Items(i5).ToString
                Fav1.Visible = True
            End If
            If i5 = 2 Then
                Fav2.Text = Form2.Lesezeichen.Items(i5).ToString
                Fav2.Visible = True
            End If
            If i5 = 3 Then
                Fav3.Text = Form2.Lesezeichen.Items(i5).ToString
                Fav3.Visible = True
            End If
            If i5 = 4 Then
                Fav4.Text = Form2.Lesezeichen.Items(i5).ToString
                Fav4.Visible = True
            End If
            If i5 = 5 Then
                Fav5.Text = Form2.Lesezeichen.Items(i5).ToString
                Fav5.Visible = True
            End If
            If i5 = 6 Then
                Fav6.Text = Form2.Lesezeichen.Items(i5).ToString
                Fav6.Visible = True
            End If
            If i5 = 7 Then
                Fav7.Text = Form2.Lesezeichen.Items(i5).ToString
                Fav7.Visible = True
            End If
            If i5 = 8 Then
                Fav8.Text = Form2.Lesezeichen.Items(i5).ToString
                Fav8.Visible = True
            End If
            If i5 = 9 Then
                Fav9.Text = Form2.Lesezeichen.Items(i5).ToString
                Fav9.Visible = True
            End If
            If i5 = 10 Then
                Fav10.Text = Form2.Lesezeichen.Items(i5).ToString
                Fav10.Visible = True
            End If
            If i5 = 11 Then
                Fav11.Text = Form2.Lesezeichen.Items(i5).ToString
                Fav11.Visible = True
            End If
            If i5 = 12 Then
                Fav12.Text = Form2.Lesezeichen.Items(i5).ToString
                Fav12.Visible = True
            End If
            If i5 = 13 Then
                Fav13.Text = Form2.Lesezeichen.Items(i5).ToString
                Fav13.Visible = True
            End If
            If i5 = 14 Then
                Fav14.Text = Form2.Lesezeichen.Items(i5).ToString
                Fav14.Visible = True
            End If
            If i5 = 15 Then
                Fav15.Text = Form2.Lesezeichen.Items(i5).ToString
                Fav15.Visible = True
            End If
            If i5 = 16 Then
                Fav16.Text = Form2.Lesezeichen.Items(i5).ToString
                Fav16.Visible = True
            End If
            If i5 = 17 Then
                Fav17.Text = Form2.Lesezeichen.Items(i5).ToString
                Fav17.Visible = True
            End If
            If i5 = 18 Then
                Fav18.Text = Form2.Lesezeichen.Items(i5).ToString
                Fav18.Visible = True
            End If
            If i5 = 19 Then
                Fav19.Text = Form2.Lesezeichen.Items(i5).ToString
                Fav19.Visible = True
            End If

            If i5 = 20 Then
                Fav20.Text = Form2.Lesezeichen.Items(i5).ToString
                Fav20.Visible = True
            End If
            If i5 = 21 Then
                Fav21.Text = Form2.Lesezeichen.Items(i5).ToString
                Fav21.Visible = True
            End If
            If i5 = 22 Then
                Fav22.Text = Form2.Lesezeichen.Items(i5).ToString
                Fav22.Visible = True
            End If
            If i5 = 23 Then
                Fav23.Text = Form2.Lesezeichen.Items(i5).ToString
                Fav23.Visible = True
            End If
            If i5 = 24 Then
                Fav24.Text = Form2.Lesezeichen.Items(i5).ToString
                Fav24.Visible = True
            End If
            If i5 = 25 Then
                Fav25.Text = Form2.Lesezeichen.Items(i5).ToString
                Fav25.Visible = True
            End If
            If i5 = 26 Then
                Fav26.Text = Form2.Lesezeichen.Items(i5).ToString
                Fav26.Visible = True
            End If
            If i5 = 27 Then
                Fav27.Text = Form2.Lesezeichen.Items(i5).ToString
                Fav27.Visible = True
            End If
            If i5 = 28 Then
                Fav28.Text = Form2.Lesezeichen.Items(i5).ToString
                Fav28.Visible = True
            End If
            If i5 = 29 Then
                Fav29.Text = Form2.Lesezeichen.Items(i5).ToString
                Fav29.Visible = True
            End If
            If i5 = 30 Then
                Fav30.Text = Form2.Lesezeichen.Items(i5).ToString
                Fav30.Visible = True
            End If
            If i5 = 31 Then
                Fav31.Text = Form2.Lesezeichen.Items(i5).ToString
                Fav31.Visible = True
            End If
            If i5 = 32 Then
                Fav32.Text = Form2.Lesezeichen.Items(i5).ToString
                Fav32.Visible = True
            End If
            If i5 = 33 Then
                Fav33.Text = Form2.Lesezeichen.Items(i5).ToString
                Fav33.Visible = True
            End If
            If i5 = 34 Then
                Fav34.Text = Form2.Lesezeichen.Items(i5).ToString
                Fav34.Visible = True
            End If
        Next


        ' The height is reset to the full ToolStrip12 height minus the spacer; showFavMenu may
        ' then shrink it when no bookmarks exist.
        FavMenu.Height = ToolStrip12.Height - favSpacer.Height - favSpacer.Margin.Top - favSpacer.Margin.Bottom

    End Sub

    Private Sub FolderBrowserDialog1_HelpRequest(sender As Object, e As EventArgs) Handles FolderBrowserDialog1.HelpRequest

    End Sub

    Private Sub Fav0_Click(sender As Object, e As EventArgs) Handles Fav0.Click
        On Error Resume Next
        ' The slot's text is the bookmark name without extension, which openFav turns back into
        ' the file path.
        openFav(Fav0.Text)
    End Sub

    ''' <summary>
    ''' Opens the bookmark WorkDir\name.Bookmark: line 1 is the target, line 2 the checksum that
    ''' Form26 wrote. ftp:// goes to the FTP client, a folder to the active pane, a file or web
    ''' address to the shell.
    ''' </summary>
    Public Sub openFav(name As String)
        ' As in showFavMenu, the pane marker is kept across hideMenus so a folder bookmark opens
        ' in the pane that was active.
        On Error Resume Next
        Dim a As String = Form2.Fenster.Text
        hideMenus()
        Form2.Fenster.Text = a
        Dim linkDescription As String = ""
        Dim linkTarget As String = ""
        ' Input read from file 1: LineInput gives the first line as the target and the second as
        ' the stored checksum.
        FileOpen(1, Form2.WorkDir.Text & name & ".Bookmark", OpenMode.Input)
        linkDescription = LineInput(1)
        linkTarget = LineInput(1)
        FileClose(1)
        ' The checksum starts at 12 and adds the character code of each character of a string
        ' built from fixed text, the target, its first 11 characters, the bookmark name and more
        ' fixed text. Because the name is included, renaming a .Bookmark file also makes it fail
        ' the check.
        Dim dat As String = "000080300000005760000932j" & linkDescription & Strings.Left(linkDescription, 11) & "604339000" & name & "0400021700800"
        Dim dat2 As Integer = 12
        For i = 1 To Len(dat)
            dat2 = dat2 + Asc(Strings.Right(Strings.Left(dat, i), 1))
        Next
        If linkDescription = "" Or dat2.ToString <> linkTarget Then
            If Form2.lang.Text = "1" Then
                MsgBox("This Bookmark is damaged or it was tried to be manipulated. Please delete it and create it again.", vbCritical, "Bookmarks")
            Else
                MsgBox("Dieses Lesezeichen ist beschädigt oder es wurde zu manipulieren versucht. Bitte löschen Sie es und erstellen Sie es neu.", vbCritical, "Lesezeichen")
            End If
            Exit Sub
        End If
        If LCase(Strings.Left(linkDescription, 6)) = "ftp://" Then
            If My.Computer.FileSystem.FileExists(GetSetting("Operation Center x64 Platform", "Settings", "Individual_FTP", "")) Then
                Shell(GetSetting("Operation Center x64 Platform", "Settings", "Individual_FTP", ""), AppWinStyle.NormalFocus, False)
            Else
                Shell(My.Application.Info.DirectoryPath & "\JALMETEC.exe " & linkDescription, AppWinStyle.NormalFocus, False)
            End If
        ElseIf My.Computer.FileSystem.DirectoryExists(linkDescription) Then
            ' A trailing backslash is added unless the path already ends in "\" or "/", so
            ' openVerlauf always receives a folder path that ends in a separator.
            If Strings.Right(linkDescription, 1) <> "\" And Strings.Right(linkDescription, 1) <> "/" Then linkDescription = linkDescription & "\"
            openVerlauf(linkDescription)
        ElseIf My.Computer.FileSystem.FileExists(linkDescription) Or LCase(Strings.Left(linkDescription, 4)) = "http" Then
            Shell("explorer """ & linkDescription & """", AppWinStyle.NormalFocus, False)
        Else
            ' A target that is neither FTP, folder, file nor http is treated as gone, and the user
            ' may delete the bookmark.
            Dim ask
            If Form2.lang.Text = "1" Then
                ask = MsgBox("The object this bookmark refers to does not exist anymore. Do you want to remove the bookmark?", vbQuestion + vbYesNo, "Bookmarks")
            Else
                ask = MsgBox("Das Objekt, auf welches das Lesezeichen verweist, existiert nicht mehr. Möchten Sie das Lesezeichen entfernen?", vbQuestion + vbYesNo, "Lesezeichen")
            End If
            If ask = vbYes Then deleteFav(name)
        End If
    End Sub

    Sub deleteFav(name As String)
        On Error Resume Next
        ' Attributes are set to Normal first, so a read-only bookmark file can still be deleted.
        IO.File.SetAttributes(Form2.WorkDir.Text & name & ".Bookmark", FileAttribute.Normal)
        My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & name & ".Bookmark")
        ' The slots and lists are rebuilt, so the deleted bookmark vanishes from the menu and from
        ' ListView3.
        EinlesenFavoriten()
    End Sub

    ''' <summary>
    ''' Manage bookmarks: shows the bookmarks bar with its list, where Del removes the selected one.
    ''' </summary>
    Private Sub LesezeichenVerwaltenToolStripButton_Click(sender As Object, e As EventArgs) Handles LesezeichenVerwaltenToolStripButton.Click
        On Error Resume Next
        FavMenu.Visible = False
        ' The bookmarks bar's menu handler is called only when the item is unchecked; otherwise
        ' the bar is left as it is.
        If LesezeichenAnwendungenToolStripMenuItem.Checked = False Then LesezeichenAnwendungenToolStripMenuItem_Click(Me, e)
        EinlesenFavoriten()
        ' The list is refilled and focused, so Del acts on its selection at once.
        ListView3.Focus()
    End Sub
End Class
