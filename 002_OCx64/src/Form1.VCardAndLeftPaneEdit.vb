' Reads a vCard file into a formatted, localized quick-view text and supplies handlers for the
' file list in the left pane. readVCF folds each card line into a name, organisation, title,
' address, phone, link or e-mail value, then builds headings in English when Form2.lang.Text is
' "1" and in German otherwise. The task labels are relabelled and optionally centred inside
' Panel11. Renaming in ListView1 is split across two events: BeforeLabelEdit stores the old name
' in labelEditOld, and AfterLabelEdit renames on disk under Form2.Location.Text and reports
' failures. Column clicks switch the sort order and save it to the application's registry
' settings.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Uses the fixed file number 1, so no other file may hold that number while this runs. With On
    ''' Error Resume Next, any failing statement is skipped and the rest still runs. Only the last N
    ''' or FN line sets the name, because each match overwrites wert. ADR, TEL and URL lines are
    ''' appended line by line.
    ''' </summary>
    Public Sub readVCF(dn As String)
        On Error Resume Next
        Dim zweck As String = ""
        Dim wert As String = ""
        Dim adr As String = ""
        Dim adr1 As String = ""
        Dim email As String = ""
        Dim org As String = ""
        Dim tel As String = ""
        Dim tel1 As String = ""
        Dim art As String = ""
        Dim title As String = ""
        Dim link As String = ""
        Dim link1 As String = ""
        FileOpen(1, dn, OpenMode.Input, OpenAccess.Default, OpenShare.Default)
        While EOF(1) = False
            zweck = Trim(LineInput(1))
            ' Turns the first ";" within the first six characters into ":", so a parameterised key
            ' such as "TEL;TYPE=CELL:0123" becomes "TEL:TYPE=CELL:0123" and matches the plain
            ' "TEL:" prefix tests below.
            For y = 1 To 6
                If Strings.Right(Strings.Left(zweck, y), 1) = ";" Then
                    zweck = Strings.Left(zweck, y - 1) & ":" & Strings.Right(zweck, Len(zweck) - y)
                    Exit For
                End If
            Next
            If Strings.Left(zweck, 2) = "N:" Then
                wert = Strings.Right(zweck, Len(zweck) - 2)
                ' If a second ":" follows the key, only the text after it is kept, which drops any
                ' parameters left in front of the value.
                For i = 3 To Len(zweck)
                    If Strings.Right(Strings.Left(zweck, i), 1) = ":" Then
                        wert = Strings.Right(zweck, Len(zweck) - i)
                        Exit For
                    End If
                Next
                ' Each pass halves runs of semicolons, so up to five passes collapse empty vCard
                ' fields. For example, "Doe;John;;;" becomes "Doe;John;" and then "Doe, John, ".
                For d = 1 To 5
                    wert = wert.Replace(";;", ";")
                Next
                wert = wert.Replace(";", ", ")
            End If
            If Strings.Left(zweck, 3) = "FN:" Then
                wert = Strings.Right(zweck, Len(zweck) - 3)
                For i = 4 To Len(zweck)
                    If Strings.Right(Strings.Left(zweck, i), 1) = ":" Then
                        wert = Strings.Right(zweck, Len(zweck) - i)
                        Exit For
                    End If
                Next
            End If
            If Strings.Left(zweck, 4) = "ADR:" Then
                adr = Strings.Right(zweck, Len(zweck) - 4)
                ' The part before the value's colon carries the type parameters. A "home" or
                ' "work" in it sets a placeholder tag, and "fax" is appended to that tag. The tags
                ' are swapped for localized labels when the output is built.
                For i = 5 To Len(zweck)
                    If Strings.Right(Strings.Left(zweck, i), 1) = ":" Then
                        If InStr(Strings.Left(zweck, i), "home", CompareMethod.Text) > 0 Then
                            art = "#HOME#"
                        End If
                        If InStr(Strings.Left(zweck, i), "work", CompareMethod.Text) > 0 Then
                            art = "#WORK#"
                        End If
                        If InStr(Strings.Left(zweck, i), "fax", CompareMethod.Text) > 0 Then
                            art &= "#FAX#"
                        End If
                        art &= Strings.Right(zweck, Len(zweck) - i)
                        If Strings.Left(art, 1) = ";" Then art = Strings.Right(art, Len(art) - 1)
                        If Strings.Right(art, 1) = ";" Then art = Strings.Left(art, Len(art) - 1)
                        ' Each address is added as its own line to adr1. The collapse and replace
                        ' steps below then run over all lines collected so far.
                        adr1 &= art & vbCrLf
                        Exit For
                    End If
                Next
                For d = 1 To 5
                    adr1 = adr1.Replace(";;", ";")
                Next
                adr1 = adr1.Replace(";", ", ")
                adr1 = Trim(adr1)
                adr = adr1 & vbCrLf
            End If
            If Strings.Left(zweck, 4) = "ORG:" Then
                org = Strings.Right(zweck, Len(zweck) - 4)
                For i = 5 To Len(zweck)
                    If Strings.Right(Strings.Left(zweck, i), 1) = ":" Then
                        org = Strings.Right(zweck, Len(zweck) - i)
                        Exit For
                    End If
                Next
                For d = 1 To 5
                    org = org.Replace(";;", ";")
                Next
                If Strings.Left(org, 1) = ";" Then org = Strings.Right(org, Len(org) - 1)
                If Strings.Right(org, 1) = ";" Then org = Strings.Left(org, Len(org) - 1)
                org = org.Replace(";", ", ")
                org = Trim(org)
            End If
            If Strings.Left(zweck, 6) = "TITLE:" Then
                title = Strings.Right(zweck, Len(zweck) - 6)
                For i = 7 To Len(zweck)
                    If Strings.Right(Strings.Left(zweck, i), 1) = ":" Then
                        title = Strings.Right(zweck, Len(zweck) - i)
                        Exit For
                    End If
                Next
            End If
            If Strings.Left(zweck, 4) = "TEL:" Then
                ' Cuts off the "TEL:" key, so the loop below scans from the start of the
                ' parameters. It also means the EMAIL and URL checks for this line test the
                ' shortened text.
                zweck = Strings.Right(zweck, Len(zweck) - 4)
                art = ""
                For i = 1 To Len(zweck)
                    If Strings.Right(Strings.Left(zweck, i), 1) = ":" Then
                        ' Tags are checked in order cell, home, work, and a later match replaces
                        ' an earlier one. For example, "TYPE=CELL,WORK:0123" ends up as
                        ' "#WORK#0123".
                        If InStr(Strings.Left(zweck, i), "cell", CompareMethod.Text) > 0 Then
                            art = "#CELL#"
                        End If
                        If InStr(Strings.Left(zweck, i), "home", CompareMethod.Text) > 0 Then
                            art = "#HOME#"
                        End If
                        If InStr(Strings.Left(zweck, i), "work", CompareMethod.Text) > 0 Then
                            art = "#WORK#"
                        End If
                        If InStr(Strings.Left(zweck, i), "fax", CompareMethod.Text) > 0 Then
                            art &= "#FAX#"
                        End If
                        art &= Strings.Right(zweck, Len(zweck) - i)
                        If Strings.Left(art, 1) = ";" Then art = Strings.Right(art, Len(art) - 1)
                        If Strings.Right(art, 1) = ";" Then art = Strings.Left(art, Len(art) - 1)
                        tel1 &= art & vbCrLf
                        Exit For
                    End If
                Next
                For d = 1 To 5
                    tel1 = tel1.Replace(";;", ";")
                Next
                tel1 = tel1.Replace(";", ", ")
                tel = tel1 & vbCrLf
            End If
            ' Tests only the first five characters, so both "EMAIL:" and "EMAIL;…" lines match.
            ' Each later e-mail line replaces the earlier one.
            If Strings.Left(zweck, 5) = "EMAIL" Then
                For i = 5 To Len(zweck)
                    If Strings.Right(Strings.Left(zweck, i), 1) = ":" Then
                        email = Strings.Right(zweck, Len(zweck) - i)
                        Exit For
                    End If
                Next
                For d = 1 To 5
                    email = email.Replace(";;", ";")
                Next
                If Strings.Left(email, 1) = ";" Then email = Strings.Right(email, Len(email) - 1)
                If Strings.Right(email, 1) = ";" Then email = Strings.Left(email, Len(email) - 1)
                email = email.Replace(";", ", ")
                ' Removes known type-parameter prefixes that the colon search above may leave in
                ' front of the address. Both the bare-comma and comma-space forms are listed,
                ' because semicolons were already turned into ", ".
                email = email.Replace("TYPE=PREF,INTERNET:", "")
                email = email.Replace("TYPE=PREF, INTERNET:", "")
                email = email.Replace("PREF,INTERNET:", "")
                email = email.Replace("PREF, INTERNET:", "")
                email = email.Replace("type=WORK,type=PREF:", "")
                email = email.Replace("type=WORK, type=PREF:", "")
                email = Trim(email)
            End If
            If Strings.Left(zweck, 4) = "URL:" Then
                zweck = Strings.Right(zweck, Len(zweck) - 4)
                art = ""
                For i = 1 To Len(zweck)
                    If Strings.Right(Strings.Left(zweck, i), 1) = ":" Then
                        If InStr(Strings.Left(zweck, i), "home", CompareMethod.Text) > 0 Then
                            art = "#HOME#"
                        End If
                        If InStr(Strings.Left(zweck, i), "work", CompareMethod.Text) > 0 Then
                            art = "#WORK#"
                        End If
                        art &= Strings.Right(zweck, Len(zweck) - i)
                        link1 &= art & vbCrLf
                        Exit For
                    End If
                Next
                For d = 1 To 5
                    link1 = link1.Replace(";;", ";")
                Next
                If Strings.Left(art, 1) = ";" Then art = Strings.Right(zweck, Len(zweck) - 1)
                If Strings.Right(art, 1) = ";" Then art = Strings.Left(zweck, Len(zweck) - 1)
                link1 = link1.Replace(";", ", ")
                link = link1 & vbCrLf
            End If
        End While
        FileClose(1)
        ' Builds the output in a fixed order: name, organisation with title, address, phone,
        ' internet, e-mail. A section is added only when its value is non-empty, except the name,
        ' which is always written.
        Dim qterg As String = ""
        qterg = "Name:" & vbCrLf & wert & vbCrLf & vbCrLf
        If Len(org) > 0 Then
            If Len(title) > 0 Then
                org &= vbCrLf & title
            End If
            qterg &= "Organisation:" & vbCrLf & org & vbCrLf & vbCrLf
        End If
        If Len(adr) > 0 Then
            If Form2.lang.Text = "1" Then
                adr = adr.Replace("#HOME#", "Home: ")
                adr = adr.Replace("#WORK#", "Work: ")
            Else
                adr = adr.Replace("#HOME#", "Zuhause: ")
                adr = adr.Replace("#WORK#", "Arbeit: ")
            End If
            If Form2.lang.Text = "1" Then
                qterg &= "Address:" & vbCrLf & adr
            Else
                qterg &= "Adresse:" & vbCrLf & adr
            End If
        End If
        If Len(tel) > 0 Then
            If Form2.lang.Text = "1" Then
                tel = tel.Replace("#CELL#", "Mobile: ")
                tel = tel.Replace("#HOME#", "Home: ")
                tel = tel.Replace("#WORK#", "Work: ")
            Else
                tel = tel.Replace("#CELL#", "Mobil: ")
                tel = tel.Replace("#HOME#", "Zuhause: ")
                tel = tel.Replace("#WORK#", "Arbeit: ")
            End If
            ' A fax tag follows the kind tag, so "#WORK##FAX#123" first becomes "Work: (Fax):
            ' 123". The next replace then gives "Work (Fax): 123".
            tel = tel.Replace("#FAX#", "(Fax): ")
            tel = tel.Replace(": (Fax):", " (Fax):")
            If Form2.lang.Text = "1" Then
                qterg &= "Telephone:" & vbCrLf & tel
            Else
                qterg &= "Telefon:" & vbCrLf & tel
            End If
        End If
        If Len(link) > 0 Then
            If Form2.lang.Text = "1" Then
                link = link.Replace("#HOME#", "Home: ")
                link = link.Replace("#WORK#", "Work: ")
            Else
                link = link.Replace("#HOME#", "Privat: ")
                link = link.Replace("#WORK#", "Arbeit: ")
            End If
            qterg &= "Internet:" & vbCrLf & link
        End If
        If Len(email) > 0 Then
            If Form2.lang.Text = "1" Then
                qterg &= "Email:" & vbCrLf & email & vbCrLf & vbCrLf
            Else
                qterg &= "E-Mail:" & vbCrLf & email & vbCrLf & vbCrLf
            End If
        End If
        ' Removes the comma left where a value began with an empty field. For example,
        ' "#HOME#;Main St" becomes "Home: , Main St" and then "Home: Main St".
        qterg = qterg.Replace(": , ", ": ")
        ' Strips or replaces fixed character sequences in the finished text before it is shown.
        qterg = qterg.Replace("2â€¬", "")
        qterg = qterg.Replace("â€ª", "")
        qterg = qterg.Replace("Â", "")
        qterg = qterg.Replace("Ã¶", "ö")
        qterg = qterg.Replace("ÃŸ", "ß")
        ' When quickviewOn2ndScreen is 1, the text goes to the RichTextBox on Form23 instead of
        ' this form's RichTextBox1.
        If quickviewOn2ndScreen = 1 Then
            Form23.RichTextBox1.Text = qterg
        Else
            RichTextBox1.Text = qterg
        End If
    End Sub
    ''' <summary>
    ''' Sets the six task labels in the language chosen by Form2.lang.Text; taskSel5 is always left
    ''' empty. The Layout setting defaults to 2 when missing, and only a stored 1 centres the
    ''' labels.
    ''' </summary>
    Public Sub resetTasksel()
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            taskSel0.Text = "Create New Folder"
            taskSel1.Text = "Search for Files"
            taskSel2.Text = "Show Photos"
            taskSel3.Text = "Slide Show"
            taskSel4.Text = "Determine IP Address and Location"
            taskSel5.Text = ""
        Else
            taskSel0.Text = "Neuen Ordner erstellen"
            taskSel1.Text = "Nach Dateien suchen"
            taskSel2.Text = "Fotoverwaltung"
            taskSel3.Text = "Dia-Schau"
            taskSel4.Text = "IP-Adresse und Standort ermitteln"
            taskSel5.Text = ""
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
            centerTaskSel()
        End If
    End Sub
    ''' <summary>
    ''' Centres each label horizontally in Panel11, using half the panel width minus half the label
    ''' width, both truncated by Fix. For example, a panel width of 300 and a label width of 121
    ''' give 150 − 60 = 90. It must run after the label texts change if the widths follow the text.
    ''' </summary>
    Public Sub centerTaskSel()
        On Error Resume Next
        taskSel0.Left = Fix((Panel11.Width) / 2) - Fix(taskSel0.Width / 2)
        taskSel1.Left = Fix((Panel11.Width) / 2) - Fix(taskSel1.Width / 2)
        taskSel2.Left = Fix((Panel11.Width) / 2) - Fix(taskSel2.Width / 2)
        taskSel3.Left = Fix((Panel11.Width) / 2) - Fix(taskSel3.Width / 2)
        taskSel4.Left = Fix((Panel11.Width) / 2) - Fix(taskSel4.Width / 2)
        taskSel5.Left = Fix((Panel11.Width) / 2) - Fix(taskSel5.Width / 2)
    End Sub
    ''' <summary>
    ''' labelEditOld must have been set by BeforeLabelEdit for the same item. Paths are built by
    ''' plain concatenation with Form2.Location.Text, so that text must already end with a path
    ''' separator.
    ''' </summary>
    Private Sub ListView1_AfterLabelEdit(sender As Object, e As LabelEditEventArgs) Handles ListView1.AfterLabelEdit
        On Error Resume Next
        If labelEditOld = e.Label.ToString() Then
            e.CancelEdit = True
        Else
            Dim alt As Integer = 0
            Dim alt1 As Integer = 0
            ' Remembers whether the old name is a folder, so the failure message after the rename
            ' can tell a folder from a file.
            If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & labelEditOld) Then
                alt1 = 1
            End If
            ' A rename is blocked when a folder or file with the new name already exists. The
            ' exception is a change of letter case only, which is let through so "a.txt" can
            ' become "A.txt".
            If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & e.Label.ToString) Then
                alt = 1
            End If
            If My.Computer.FileSystem.FileExists(Form2.Location.Text & e.Label.ToString) Then
                alt = 1
            End If
            If LCase(Form2.Location.Text & labelEditOld) = LCase(Form2.Location.Text & e.Label.ToString) Then
                alt = 0
            End If
            ' Clears any error left from the checks above, so Err.Number afterwards reflects only
            ' the Rename call.
            Err.Clear()
            If alt = 0 Then
                Rename(Form2.Location.Text & labelEditOld, Form2.Location.Text & e.Label.ToString)
            End If
            ' If the rename raised no error and only the letter case changed, the handler ends
            ' here and the new label stays. Every other path goes on to check whether the old
            ' entry still exists.
            If Err.Number > 0 Then
            ElseIf LCase(Form2.Location.Text & labelEditOld) = LCase(Form2.Location.Text & e.Label.ToString) Then
                Exit Sub
            End If
            ' Success is judged by whether the old path still exists. If it does, the edit is
            ' cancelled so the label goes back to the old name, and a localized error is shown.
            If alt1 = 1 Then
                If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & labelEditOld) Then
                    e.CancelEdit = True
                    If Form2.lang.Text = "1" Then
                        MsgBox("The folder could not be renamed.", MsgBoxStyle.Critical, "Rename")
                    Else
                        MsgBox("Der Ordner konnte nicht umbenannt werden.", MsgBoxStyle.Critical, "Umbenennen")
                    End If
                End If
            ElseIf My.Computer.FileSystem.FileExists(Form2.Location.Text & labelEditOld) Then
                e.CancelEdit = True
                If Form2.lang.Text = "1" Then
                    MsgBox("The file could not be renamed.", MsgBoxStyle.Critical, "Rename")
                Else
                    MsgBox("Die Datei konnte nicht umbenannt werden.", MsgBoxStyle.Critical, "Umbenennen")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Blocks editing while Timer11 runs and for the ".." parent entry. Otherwise it saves the
    ''' current name, which AfterLabelEdit uses as the rename source.
    ''' </summary>
    Private Sub ListView1_BeforeLabelEdit(sender As Object, e As LabelEditEventArgs) Handles ListView1.BeforeLabelEdit
        On Error Resume Next
        If Timer11.Enabled = True Then
            e.CancelEdit = True
            Exit Sub
        End If
        If ListView1.Items(e.Item).Text = ".." Then
            e.CancelEdit = True
            Exit Sub
        End If
        labelEditOld = ListView1.Items(e.Item).Text
    End Sub
    ''' <summary>
    ''' Hides the navigation container if it is open and sets Form2.Fenster.Text to "1". LastColumn
    ''' holds the last sorted header column and LastColumnSO a direction state. The chosen sort is
    ''' saved under "Sort" in the registry.
    ''' </summary>
    Private Sub ListView1_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles ListView1.ColumnClick
        On Error Resume Next
        If NavContainer.Visible = True Then
            NavContainer.Visible = False
            ListView1.Focus()
        End If
        Form2.Fenster.Text = "1"

        ' Clicking the name column twice in a row toggles between descending (saved as 5) and
        ' unsorted (saved as 0). The unsorted case reloads the list through EinlesenLokal to
        ' restore its original order.
        If e.Column = 0 Then
            If LastColumn = 0 Then
                If ListView1.Sorting = SortOrder.Descending Then
                    ListView1.Sorting = SortOrder.None
                    EinlesenLokal()
                    SaveSetting("Operation Center x64 Platform", "Settings", "Sort", 0)
                    LastColumnSO = 2
                Else
                    ListView1.Sorting = SortOrder.Descending
                    SaveSetting("Operation Center x64 Platform", "Settings", "Sort", 5)
                    LastColumnSO = 1
                End If
            Else
                ' Coming from another column, the list is reset to unsorted, saved as 0 and
                ' reloaded.
                LastColumn = 0
                LastColumnSO = 0
                ListView1.Sorting = SortOrder.None
                ListView1.Sorting = SortOrder.Descending
                ListView1.Sorting = SortOrder.None
                ListView1.Sorting = SortOrder.Descending
                ListView1.Sorting = SortOrder.None
                SaveSetting("Operation Center x64 Platform", "Settings", "Sort", 0)
                EinlesenLokal()
            End If
        Else
            ' Clicking the same column again reverses the current order. Each row's sub-item 8
            ' gets its reversed position as a 20-digit zero-padded number, so text order equals
            ' number order. With three rows, these are 2, 1 and 0, and sorting on sub-item 8 flips
            ' them. LastColumnSO toggles between 0 and 99.
            If e.Column = LastColumn Then
                For i As Integer = 0 To ListView1.Items.Count - 1
                    ListView1.Items.Item(i).SubItems(8).Text = (ListView1.Items.Count - 1 - i).ToString("D20")
                Next
                ListView1.ListViewItemSorter = New ListViewItemComparer(8)
                If LastColumnSO = 99 Then
                    LastColumnSO = 0
                Else
                    LastColumnSO = 99
                End If
            Else
                LastColumnSO = 0
                ' Maps header columns to the sub-item used as the sort key: 1 to 5, 2 to 2, 3 to 6
                ' and 4 to 4. Other columns only reset LastColumnSO.
                If e.Column = 1 Then
                    LastColumn = 1
                    ListView1.ListViewItemSorter = New ListViewItemComparer(5)
                    SaveSetting("Operation Center x64 Platform", "Settings", "Sort", 1)
                End If
                If e.Column = 2 Then
                    LastColumn = 2
                    ListView1.ListViewItemSorter = New ListViewItemComparer(2)
                    SaveSetting("Operation Center x64 Platform", "Settings", "Sort", 2)
                End If
                If e.Column = 3 Then
                    LastColumn = 3
                    ListView1.ListViewItemSorter = New ListViewItemComparer(6)
                    SaveSetting("Operation Center x64 Platform", "Settings", "Sort", 3)
                End If
                If e.Column = 4 Then
                    LastColumn = 4
                    ListView1.ListViewItemSorter = New ListViewItemComparer(4)
                    SaveSetting("Operation Center x64 Platform", "Settings", "Sort", 4)
                End If
            End If
        End If
    End Sub
End Class
