''' <summary>
''' Runs a data-recovery wizard that copies files from a chosen drive to another drive. Panel1 shows
''' a notice and the drive list (ComboBox1, kept current by Timer1 through DriveWatcher). LinkLabel1
''' then opens Panel2, a folder browser over DirLocation filled by EinlesenLokal. From there,
''' Button1 copies the selected files, or LinkLabel3 copies the whole drive from a path list that
''' Form3's search builds in ~save.tmp on file number 9. Both copy paths show progress on Panel3,
''' poll CancelSaving through DoEvents, and hand LinkLabel2 the Cancel/Continue role. Timer3 keeps a
''' per-minute "dguard" registry marker that Load checks and FormClosing removes.
''' </summary>
Public Class Form9
    ''' <summary>
    ''' Set to 1 by the first FormClosing pass. Any later pass returns before touching files or
    ''' settings again.
    ''' </summary>
    Dim closingOnce = 0
    ''' <summary>
    ''' A value of 1 makes the copy and search loops stop at their next DoEvents check. LinkLabel2
    ''' (while it reads Cancel) and FormClosing set it. Each save run resets it to 0 before
    ''' starting.
    ''' </summary>
    Dim CancelSaving = 0
    ''' <summary>
    ''' The drive labels from the last EinlesenLaufwerke joined without separators, e.g. "C:
    ''' [System]D:". Timer1 and LinkLabel1 build the same string and compare it to detect a changed
    ''' drive set.
    ''' </summary>
    Dim DriveWatcher As String
    ''' <summary>
    ''' The folder currently listed in ListView1. It always ends in "\" because it starts as a root
    ''' like "D:\" and grows by Eintrag &amp; "\". The go-up search and the Len &gt; 3 root test
    ''' depend on that trailing separator.
    ''' </summary>
    Dim DirLocation As String
    ''' <summary>
    ''' The relative folder created last during a whole-drive save. Consecutive files in the same
    ''' folder skip re-creating the folder chain.
    ''' </summary>
    Dim lastMkDir As String
    ''' <summary>
    ''' Holds 1 while ListView1 uses 9pt and 0 while it uses 8pt. Timer2 compares it with the
    ''' Font_Size setting to avoid rebuilding the font on every tick.
    ''' </summary>
    Dim lastFontArt
    ''' <summary>
    ''' Set to 1 when Load finds a marker from the current minute and quits. FormClosing then leaves
    ''' the "dguard" setting in place instead of deleting it.
    ''' </summary>
    Dim lastTS0
    ''' <summary>
    ''' The last HH:MM string Timer3 wrote. A new write happens only when the minute changes.
    ''' </summary>
    Dim lastTS As String
    ''' <summary>
    ''' Folder holding ~save.tmp, the whole-drive path list written and read through file number 9.
    ''' </summary>
    Dim WorkDir As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"
    ''' <summary>
    ''' Set to 1 when one EinlesenLaufwerke run took more than 10 seconds. It is not reset anywhere
    ''' in this form, so Timer1 may then stop polling, and LinkLabel1 rescans once before moving on.
    ''' </summary>
    Dim noDriveUpdateCurrent = 0

    Private Sub Form9_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Under Mono Application.Exit raises FormClosing again; the close runs once.
        If closingOnce = 1 Then Exit Sub
        closingOnce = 1
        ' Timer3 is stopped first so no new marker is written after the marker cleanup below.
        ' CancelSaving lets a copy loop that is still running leave at its next check.
        Timer3.Enabled = False
        CancelSaving = 1
        FileClose(9)
        ' The attributes are reset before the delete so a read-only or hidden list file can still
        ' be removed. When no file exists, both errors are ignored by On Error Resume Next.
        IO.File.SetAttributes(WorkDir & "~save.tmp", 0)
        My.Computer.FileSystem.DeleteFile(WorkDir & "~save.tmp")
        ' When lastTS0 is 1, this window found the marker rather than writing it, so deleting it
        ' would drop the marker another window keeps.
        If lastTS0 = 1 Then
        Else
            DeleteSetting("Operation Center x64 Platform", "Timestamp", "dguard")
        End If
        ' Ends the whole application, not only this form, which is why closing the wizard via
        ' Button2 exits everything.
        Application.Exit()
    End Sub

    Private Sub Form9_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.Icon = Form1.Icon
        ' TimeString such as "14:05:33" is cut to "14:05". A stored marker equal to that was
        ' written within the current minute, and Timer3 rewrites it every minute while a wizard is
        ' open. In that case the app exits before any setup.
        If GetSetting("Operation Center x64 Platform", "Timestamp", "dguard") = Strings.Left(TimeString, 5) Then
            lastTS0 = 1
            Application.Exit()
        Else
            ' Font_Size defaults to 8. Any value of 9 or more gives a 9pt list and anything lower
            ' gives 8pt. Timer2 reapplies this later when the setting changes.
            If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
                ListView1.Font = New Font(ListView1.Font.Name, 9)
                lastFontArt = 1
            Else
                ListView1.Font = New Font(ListView1.Font.Name, 8)
                lastFontArt = 0
            End If
            ' dpiMeasure.Width above 100 is used as a percent scale on the first two columns. For
            ' example, 150 turns a 200 px column into 300 px.
            If Form1.dpiMeasure.Width > 100 Then
                For colCount = 0 To 1
                    ListView1.Columns.Item(colCount).Width = ListView1.Columns.Item(colCount).Width * (Form1.dpiMeasure.Width / 100)
                Next

            End If

            ' A value of "1" switches the UI to English. Any other value keeps the texts set in
            ' the designer, which the German literals checked in LinkLabel2 must match.
            If Form1.lang.Text = "1" Then
                Me.Text = "Data Recovery"
                Button1.Text = "Save now..."
                CheckBox1.Text = "Apply file filter:"
                CheckBox2.Text = "Very detailed"
                CheckBox3.Text = "I have read and understood the above notice"
                Label1.Text = "The Data Recovery Wizard helps you rescue data from corrupted storage media. It is particularly suitable for optical storage media (CD, DVD and Blu-ray), where the data usually can not be damaged during the rescue attempt." & vbNewLine & vbNewLine & "For all other types of media (hard drives, memory cards, etc.), we recommend that you contact a data recovery company. The Data Recovery Wizard only reads out the data and does not change it. However, if the storage media is physically damaged (such as the hard disk read head), it may cause further damage and render the data unusable."
                Label2.Text = "Select a drive:"
                Label3.Text = "Select the file(s) you want to save:"
                Label5.Text = "Alternatively, you can save all files on the drive that can be saved:"
                Label6.Text = "(much slower than normal saving, only recommended for very important files)"
                LinkLabel1.Text = "Continue"
                LinkLabel2.Text = "Cancel"
                LinkLabel3.Text = "Save whole drive"
                FolderBrowserDialog1.Description = "Where should the files be saved?"
            End If

            If GetSetting("Operation Center x64 Platform", "Settings", "Grid_Lines", 0) = 1 Then
                ListView1.GridLines = True
            Else
                ListView1.GridLines = False
            End If

            If GetSetting("Operation Center x64 Platform", "Settings", "Larger_Selection", 0) = 1 Then
                ListView1.FullRowSelect = True
            Else
                ListView1.FullRowSelect = False
            End If

            ' The drive list and DriveWatcher are filled before Timer1 starts, so its first
            ' comparison has a baseline. Timer3_Tick is called directly so the marker is written
            ' now, not one interval later.
            EinlesenLaufwerke()
            Timer1.Enabled = True
            Timer3.Enabled = True
            Timer3_Tick(Me, e)

            Me.Opacity = 1

            ' When Form60.isOn is "1", the form takes Form60's background colour and all three
            ' links get the same light colour for every link state.
            If Form60.isOn.Text = "1" Then
                Me.BackColor = Form60.BackColor
                LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
                LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
                LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
                LinkLabel2.ActiveLinkColor = Color.FromArgb(224, 224, 255)
                LinkLabel2.VisitedLinkColor = Color.FromArgb(224, 224, 255)
                LinkLabel2.LinkColor = Color.FromArgb(224, 224, 255)
                LinkLabel3.ActiveLinkColor = Color.FromArgb(224, 224, 255)
                LinkLabel3.VisitedLinkColor = Color.FromArgb(224, 224, 255)
                LinkLabel3.LinkColor = Color.FromArgb(224, 224, 255)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Rebuilds ComboBox1 and DriveWatcher from the drive list. Each entry is the two-character
    ''' root such as "D:", plus " [label]" when the volume label is not empty. The whole scan is
    ''' timed in milliseconds against a fixed date, and a run of more than 10,000 ms sets
    ''' noDriveUpdateCurrent.
    ''' </summary>
    Public Sub EinlesenLaufwerke()
        On Error Resume Next
        Dim Driver = 0, Laufwerk As String
        Dim aktuellMs = (Date.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
        ' DriveWatcher is rebuilt from empty so it matches exactly what the combo now shows.
        DriveWatcher = ""
        ComboBox1.Items.Clear()
        For Driver = 0 To My.Computer.FileSystem.Drives.Count - 1
            Laufwerk = Strings.Left(My.Computer.FileSystem.Drives(Driver).ToString, 2)
            If Len(My.Computer.FileSystem.Drives(Driver).VolumeLabel) > 0 Then
                Laufwerk = Laufwerk & " [" & My.Computer.FileSystem.Drives(Driver).VolumeLabel & "]"
            End If
            DriveWatcher = DriveWatcher & Laufwerk
            ComboBox1.Items.Add(Laufwerk)
        Next
        ' Always selects the first drive, so a rescan triggered by Timer1 drops the user's earlier
        ' choice. With no drives, the error is ignored.
        ComboBox1.SelectedIndex = 0

        If aktuellMs + 10000 < (Date.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then noDriveUpdateCurrent = 1
    End Sub

    ''' <summary>
    ''' Polls for drive changes by building the same label string as EinlesenLaufwerke and
    ''' rescanning only when it differs. After a slow scan, polling stops while No_Auto_Drive_Update
    ''' is 1, which is also its default.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        If noDriveUpdateCurrent = 1 Then
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Auto_Drive_Update", 1) = 1 Then Exit Sub
        End If
        Dim Driver = 0, Laufwerk As String, Laufwerk2 As String = ""
        For Driver = 0 To My.Computer.FileSystem.Drives.Count - 1
            Laufwerk = Strings.Left(My.Computer.FileSystem.Drives(Driver).ToString, 2)
            If Len(My.Computer.FileSystem.Drives(Driver).VolumeLabel) > 0 Then
                Laufwerk = Laufwerk & " [" & My.Computer.FileSystem.Drives(Driver).VolumeLabel & "]"
            End If
            Laufwerk2 = Laufwerk2 & Laufwerk
        Next
        If DriveWatcher = Laufwerk2 Then Exit Sub
        EinlesenLaufwerke()
    End Sub


    ''' <summary>
    ''' Leaves the notice page for the folder browser. Timer1 is stopped so the drive list can no
    ''' longer change under the user. Selecting a non-optical drive requires a Yes confirmation
    ''' before the panels switch.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        If e.Button = MouseButtons.Left Then

            If LinkLabel1.Enabled = False Then Exit Sub

            Timer1.Enabled = False
            ' Polling may have been skipped after a slow scan, so the drives are checked once
            ' here. On a change, the list is rebuilt and the same drive letter is reselected. If
            ' the combo text then differs from what the user saw (e.g. "D: [DISC1]" now "D:
            ' [DISC2]", or the drive is gone), the method stops so the user can check. Timer1
            ' stays off after that.
            If noDriveUpdateCurrent = 1 Then
                Dim curSelected = ComboBox1.Text
                Dim Driver = 0, Laufwerk As String, Laufwerk2 As String = ""
                For Driver = 0 To My.Computer.FileSystem.Drives.Count - 1
                    Laufwerk = Strings.Left(My.Computer.FileSystem.Drives(Driver).ToString, 2)
                    If Len(My.Computer.FileSystem.Drives(Driver).VolumeLabel) > 0 Then
                        Laufwerk = Laufwerk & " [" & My.Computer.FileSystem.Drives(Driver).VolumeLabel & "]"
                    End If
                    Laufwerk2 = Laufwerk2 & Laufwerk
                Next
                If DriveWatcher = Laufwerk2 Then

                Else
                    EinlesenLaufwerke()
                    Dim index As Integer
                    For index = 0 To ComboBox1.Items.Count - 1
                        If Strings.Left(ComboBox1.Items(index).ToString, 2) = Strings.Left(curSelected, 2) Then
                            ComboBox1.SelectedIndex = index
                            Exit For
                        End If
                    Next
                End If
                If ComboBox1.Text = curSelected Then
                Else
                    If Form1.lang.Text = "1" Then
                        MsgBox("The drive list has been updated in the meantime. Please check if the selected drive is still correct.", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, Me.Text)
                        Exit Sub
                    Else
                        MsgBox("Die Laufwerksliste wurde zwischenzeitlich aktualisert. Bitte prüfen Sie, ob das ausgewählte Laufwerk noch korrekt ist.", MsgBoxStyle.Critical, Me.Text)
                        Exit Sub
                    End If
                End If

            End If

            Dim Laufwerke() As IO.DriveInfo
            Laufwerke = IO.DriveInfo.GetDrives
            ' Drive letters are compared case-insensitively, so only the selected drive is tested.
            ' Answering No returns before anything on the form changes.
            For Each Laufwerk In Laufwerke
                If LCase(Strings.Left(Laufwerk.ToString, 2)) = LCase(Strings.Left(ComboBox1.Text, 2)) Then
                    If Laufwerk.DriveType = IO.DriveType.CDRom Then
                    Else
                        Dim result
                        If Form1.lang.Text = "1" Then
                            result = MsgBox("WARNING: You have selected a non-optical drive. In the course of the data recovery attempt further damage to the data carrier and the data can be done. Do you want to continue anyway?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, Me.Text)
                        Else
                            result = MsgBox("ACHTUNG: Sie haben ein nicht-optisches Laufwerk ausgewählt. Im Zuge des Datenrettungsversuch kann eine weitere Beschädigung des Datenträgers und der Daten nicht ausgeschlossen werden. Möchten Sie trotzdem fortfahren?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, Me.Text)
                        End If
                        If result = vbNo Then
                            Exit Sub
                        End If

                    End If
                End If
            Next
            ' Panel1 is hidden and Panel2 shown, and Button2 becomes the form's cancel button for
            ' the browser page.
            Me.AcceptButton = Nothing
            Panel1.Visible = False
            Panel2.Visible = True
            Me.CancelButton = Button2
            Me.Refresh()

            ' For "D: [DATA]" this takes "D:", appends "\" and gets the root "D:\". DirLocation
            ' thus starts with length 3 and a trailing separator.
            DirLocation = IO.Path.GetPathRoot(Trim(Strings.Left(ComboBox1.Text, 2)) & "\")

            EinlesenLokal()
            ListView1.Focus()
            ' An empty root listing leaves nothing to save, so every save control is disabled.
            If ListView1.Items.Count = 0 Then
                Button1.Enabled = False
                CheckBox1.Enabled = False
                CheckBox2.Enabled = False
                Label5.Enabled = False
                Label6.Enabled = False
                LinkLabel3.Enabled = False
            End If

        End If
    End Sub
    ''' <summary>
    ''' Lists DirLocation into ListView1 with folders first, then files. The legacy Dir call with
    ''' ReadOnly, Hidden, System and Directory flags also returns entries having those attributes.
    ''' Entries are first sorted into ListBox1 (folders) and ListBox2 (files) so the two groups can
    ''' be added in order.
    ''' </summary>
    Public Sub EinlesenLokal()
        On Error Resume Next
        Dim Zeit As Object
        Dim aktuellMs = (Date.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
        Dim Entry As String, Entry2 As ListViewItem
        ListView1.Items.Clear()
        ListView1.Refresh()
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        Entry = Dir(DirLocation & "*.*", vbReadOnly + vbHidden + vbSystem + vbDirectory)
        Do While Entry <> ""
            If Entry = "." Or Entry = ".." Then
            ElseIf My.Computer.FileSystem.DirectoryExists(DirLocation & Entry) Then
                ListBox1.Items.Add(Entry)
            Else
                ListBox2.Items.Add(Entry)
            End If
            ' Dir with no argument continues the enumeration started above, and it returns "" when
            ' no entries remain.
            Entry = Dir
        Loop

        ' ".." is offered only below the root, because a root such as "D:\" has length 3.
        If Len(DirLocation) > 3 Then
            ListView1.Items.Add("..")
        End If
        For Zeit = 0 To ListBox1.Items.Count - 1
            Entry2 = ListView1.Items.Add(ListBox1.Items(Zeit).ToString)
            ' The "Ordner" subitem marks a folder row, and Button1 rejects selections carrying
            ' this text.
            Entry2.SubItems.Add("Ordner")
        Next
        For Zeit = 0 To ListBox2.Items.Count - 1
            ' Files over 500,000,000 bytes get the 25-character suffix " [Sicherung nicht
            ' möglich]" (plus a leading space). Button1 detects the suffix with Right(..., 25) and
            ' skips those rows.
            If FileLen(DirLocation & ListBox2.Items(Zeit).ToString) > 500000000 Then
                Entry2 = ListView1.Items.Add(ListBox2.Items(Zeit).ToString & " [Sicherung nicht möglich]")
                Entry2.SubItems.Add("Datei")
            Else
                Entry2 = ListView1.Items.Add(ListBox2.Items(Zeit).ToString)
                Entry2.SubItems.Add("Datei")
            End If
        Next
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' When the Boot "$$$" setting still equals its default literal, the demo branch applies. A
        ' DrCnt0 value of 1 blocks the copy, and otherwise only a notice is shown. DrCnt0 is set
        ' to 1 further down, only after a valid destination has been chosen.
        If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000103a_00000000ccccc813000000000007800" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "DrCnt0", 0) = 1 Then
                If Form1.lang.Text = "1" Then
                    MsgBox("This function can only be used one time in the demo version.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Demo Version")
                    Exit Sub
                Else
                    MsgBox("Diese Funktion kann in der Demoversion nur 1x verwendet werden.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Demoversion")
                    Exit Sub
                End If
            Else
                If Form1.lang.Text = "1" Then
                    MsgBox("This function can only be used one time in the demo version.", MsgBoxStyle.Information, "Demo Version")
                Else
                    MsgBox("Diese Funktion kann in der Demoversion nur 1x verwendet werden.", MsgBoxStyle.Information, "Demoversion")
                End If
            End If


        End If

        ' The selection must hold at least one row and no folder rows. Whole folders are only
        ' handled by LinkLabel3.
        If ListView1.SelectedItems.Count = 0 Then
            If Form1.lang.Text = "1" Then
                MsgBox("You must select at least one file.", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            Else
                MsgBox("Sie müssen mindestens eine Datei auswählen.", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
        End If
        For Ausgabezaehler = 0 To ListView1.SelectedItems.Count - 1
            If ListView1.SelectedItems(Ausgabezaehler).SubItems(1).Text = "Ordner" Then
                If Form1.lang.Text = "1" Then
                    MsgBox("Only files can be selected, no folders. Use ""Save whole drive"" instead.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
                    Exit Sub
                Else
                    MsgBox("Es können keine kompletten Ordner ausgewählt werden. Verwenden Sie stattdessen die Funktion ""Gesamtes Laufwerk sichern"".", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
                    Exit Sub
                End If
            End If
        Next
3:      If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
            If LCase(Strings.Left(FolderBrowserDialog1.SelectedPath, 2)) = LCase(Strings.Left(ComboBox1.Text, 2)) Then
                If Form1.lang.Text = "1" Then
                    MsgBox("You must select a different destination drive.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
                    Exit Sub
                Else
                    MsgBox("Sie müssen ein anderes Ziel-Laufwerk auswählen.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
                    Exit Sub
                End If
            End If
            Form1.checkIfOptical(Strings.Left(FolderBrowserDialog1.SelectedPath, 2))
            If Form1.isOptical.Text = "1" Then
                Me.Cursor = System.Windows.Forms.Cursors.Arrow
                If Form1.lang.Text = "1" Then
                    MsgBox("The selected drive is read-only.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
                Else
                    MsgBox("Das ausgewählte Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
                End If
            Else
                GoTo 2
            End If
            GoTo 3
        Else
            Exit Sub
        End If
2:      If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000103a_00000000ccccc813000000000007800" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "DrCnt0", 0) = 0 Then
                SaveSetting("Operation Center x64 Platform", "Settings", "DrCnt0", 1)
            End If
        End If
        Me.Cursor = System.Windows.Forms.Cursors.AppStarting
        Form1.startExtSignals()
        If Form1.lang.Text = "1" Then
            Label4.Text = "The saving is being prepared..."
        Else
            Label4.Text = "Die Sicherung wird vorbereitet..."
        End If


        Panel2.Visible = False
        Panel3.Visible = True
        Dim Entry As String
        Dim Ziel As String
        Ziel = FolderBrowserDialog1.SelectedPath
        ' Ziel must end in "\" because file names are appended to it directly.
        If Strings.Right(Ziel, 1) = "\" Then

        Else
            Ziel = Ziel & "\"
        End If
        ' Zeit acts as a found flag. The loop stops at the first entry other than "." or "..", so
        ' Zeit ends as 0 for an empty folder or 1 otherwise.
        Dim Zeit = 0
        Entry = Dir(Ziel & "*.*", vbReadOnly + vbHidden + vbSystem + vbDirectory)
        Do While Entry <> ""
            If Entry = "." Or Entry = ".." Then
            Else
                Zeit = Zeit + 1
                Exit Do
            End If
            Entry = Dir()
        Loop
        ' Before overwriting same-named files, a Yes is required. No returns to the browser panel
        ' without copying anything.
        If Zeit = 1 Then
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            If Form1.lang.Text = "1" Then
                Dim result = MsgBox("The selected folder already contains files. Existing files with the same name will be overwritten. Do you want to continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
                If result = vbNo Then
                    Panel3.Visible = False
                    Panel2.Visible = True
                    Exit Sub
                Else
                    GoTo 4
                End If
            Else
                Dim result = MsgBox("Der ausgewählte Ziel-Ordner enthält bereits Dateien. Etwaige vorhandene Dateien mit gleichem Namen werden überschrieben. Möchten Sie fortfahren?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
                If result = vbNo Then
                    Panel3.Visible = False
                    Panel2.Visible = True
                    Exit Sub
                End If
            End If
4:          Me.Cursor = System.Windows.Forms.Cursors.AppStarting
        End If
        Me.CancelButton = LinkLabel2
        ' Cleared here so a cancel from an earlier run does not stop this one immediately.
        CancelSaving = 0

        ' Each selected row is copied to Ziel under the same name. Over-size rows jump to label
        ' 20, which still runs the cancel check. A source that cannot be opened ends the whole run
        ' at that file, and any files already copied stay in place.
        For Dateizaehler = 0 To ListView1.SelectedItems.Count - 1
            Dim newfile As String = DirLocation & ListView1.SelectedItems(Dateizaehler).Text
            If Strings.Right(newfile, 25) = "[Sicherung nicht möglich]" Then
                GoTo 20
            End If
            Err.Clear()
            Dim Source As New IO.FileStream(newfile, IO.FileMode.Open, IO.FileAccess.Read)
            If Err.Number <> 0 Then
                Me.Cursor = System.Windows.Forms.Cursors.Arrow
                If Form1.lang.Text = "1" Then
                    MsgBox("The file " & newfile & " could not be opened.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Saving")
                Else
                    MsgBox("Die Datei " & newfile & " konnte nicht geöffnet werden.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Sichern")
                End If
                Panel3.Visible = False
                Panel2.Visible = True
                Me.CancelButton = Button2
                Exit Sub
            End If
            ' FileMode.Create replaces any existing target file with an empty one before copying.
            Dim Target As New IO.FileStream(Ziel & ListView1.SelectedItems(Dateizaehler).Text, IO.FileMode.Create)
            Dim FileSize As Long
            FileSize = FileLen(newfile)
            ' In "Very detailed" mode, each byte gets up to four reads. Byte1 counts failed reads,
            ' and Loop Until Byte1 > 3 stops after the fourth. The Write below runs whether or not
            ' a read succeeded, and Position is then moved to the next byte.
            If CheckBox2.Checked = True Then
                Dim Byte1
                For zEntry = 1 To FileSize
                    Byte1 = 0
                    Dim ByteData() As Byte
                    Do
5:                      If Form1.lang.Text = "1" Then
                            Label4.Text = "Saving " & newfile & " to " & Ziel & " –" & Str(Fix(zEntry / 1024)) & " KB/" & Str(Fix(FileSize / 1024)) & " KB completed..."
                        Else
                            Label4.Text = "Sichere " & newfile & " nach " & Ziel & " –" & Str(Fix(zEntry / 1024)) & " KB/" & Str(Fix(FileSize / 1024)) & " KB abgeschlossen..."
                        End If
                        My.Application.DoEvents()
                        If CancelSaving = 1 Then Exit For
                        ReDim ByteData(Source.Length)
                        Err.Clear()
                        Source.Read(ByteData, zEntry, 1)
                        If Err.Number > 0 Then
                            Byte1 = Byte1 + 1
                        Else
                            Exit Do
                        End If
                    Loop Until Byte1 > 3
7:                  Target.Write(ByteData, zEntry, 1)
                    Source.Position = zEntry
                Next
            Else
                ' Copies in 500-byte steps with zEntry = 1, 501, 1001 and so on. The last step
                ' copies FileLen - zEntry + 1 bytes. For a 1,200-byte file the steps are 500, 500
                ' and then 1200 - 1001 + 1 = 200.
                For zEntry = 1 To FileSize Step 500
                    If Form1.lang.Text = "1" Then
                        Label4.Text = "Saving " & newfile & " to " & Ziel & " –" & Str(Fix(zEntry / 1024)) & " KB/" & Str(Fix(FileSize / 1024)) & " KB completed..."
                    Else
                        Label4.Text = "Sichere " & newfile & " nach " & Ziel & " –" & Str(Fix(zEntry / 1024)) & " KB/" & Str(Fix(FileSize / 1024)) & " KB abgeschlossen..."
                    End If
                    ' DoEvents repaints the progress label and lets a LinkLabel2 click set
                    ' CancelSaving, which is tested right after.
                    My.Application.DoEvents()
                    If CancelSaving = 1 Then Exit For
                    Dim ByteData(Source.Length) As Byte
                    If (zEntry + 500 > FileLen(newfile)) Then
                        Source.Read(ByteData, zEntry, FileLen(newfile) - zEntry + 1)
                        Target.Write(ByteData, zEntry, FileLen(newfile) - zEntry + 1)
                    Else
                        Source.Read(ByteData, zEntry, 500)
                        Target.Write(ByteData, zEntry, 500)
                    End If
                Next
            End If
10:         Target.Close()
            Source.Close()
20:         If CancelSaving = 1 Then
                Me.Cursor = System.Windows.Forms.Cursors.Arrow
                If Form1.lang.Text = "1" Then
                    MsgBox("Cancelled by user.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Saving")
                Else
                    MsgBox("Abbruch durch Nutzer.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Sichern")
                End If
                Panel3.Visible = False
                Panel2.Visible = True
                Me.CancelButton = Button2
                Exit Sub
            End If
            ' The progress line is shown at full size, so a fast or skipped file still ends at "n
            ' KB/n KB".
            If Form1.lang.Text = "1" Then
                Label4.Text = "Saving " & DirLocation & ListView1.SelectedItems(Dateizaehler).Text & " to " & Ziel & " –" & Str(Fix(FileSize / 1024)) & " KB/" & Str(Fix(FileSize / 1024)) & " KB completed..."
            Else
                Label4.Text = "Sichere " & DirLocation & ListView1.SelectedItems(Dateizaehler).Text & " nach " & Ziel & " –" & Str(Fix(FileSize / 1024)) & " KB/" & Str(Fix(FileSize / 1024)) & " KB abgeschlossen..."
            End If
            Label4.Refresh()
        Next

        ' LinkLabel2 now reads Continue, which LinkLabel2_LinkClicked uses to return to the
        ' browser. extSignalAuswertung(1) is reached only on this path, so cancelled or failed
        ' runs skip it after startExtSignals.
        If Form1.lang.Text = "1" Then
            Label4.Text = "Saving completed."
            LinkLabel2.Text = "Continue"
        Else
            Label4.Text = "Sicherung abgeschlossen."
            LinkLabel2.Text = "Weiter"
        End If
        Me.AcceptButton = LinkLabel2
        Form1.extSignalAuswertung(1)
        Me.Cursor = System.Windows.Forms.Cursors.Arrow

    End Sub

    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick
        On Error Resume Next
        ' Runs only with exactly one selected row. A file row fails the DirectoryExists test and
        ' nothing happens. Timer4 and the Enter key also call this method.
        If ListView1.SelectedItems.Count = 1 Then
            Dim Eintrag As String, Zeit
            Eintrag = ListView1.SelectedItems(0).Text
            If Eintrag = ".." Then
                ' The search starts at Len-1 to step over the trailing "\" (or "/"). For "D:\a\b\" (length
                ' 7) it finds "\" at position 5 and goes up to "D:\a\".
                For Zeit = Len(DirLocation) - 1 To 1 Step -1
                    If Strings.Right(Strings.Left(DirLocation, Zeit), 1) = "\" Or Strings.Right(Strings.Left(DirLocation, Zeit), 1) = "/" Then
                        DirLocation = Strings.Left(DirLocation, Zeit)
                        EinlesenLokal()
                        Exit For
                    End If
                Next
            Else
                ' The check also filters out rows whose text has the over-size suffix, since no
                ' folder has that name.
                If My.Computer.FileSystem.DirectoryExists(DirLocation & Eintrag & "\") Then
                    DirLocation = DirLocation & Eintrag & "\"
                    EinlesenLokal()
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' The action depends on the current text, in either language. Cancel sets CancelSaving, and
    ''' the running copy notices it at its next DoEvents. Continue returns to the browser and resets
    ''' the text to Cancel for the next run.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            If LinkLabel2.Text = "Abbrechen" Or LinkLabel2.Text = "Cancel" Then
                CancelSaving = 1
            End If
            If LinkLabel2.Text = "Weiter" Or LinkLabel2.Text = "Continue" Then
                Panel3.Visible = False
                Panel2.Visible = True
                Me.AcceptButton = Nothing
                Me.CancelButton = Button2
                If Form1.lang.Text = "1" Then
                    LinkLabel2.Text = "Cancel"
                Else
                    LinkLabel2.Text = "Abbrechen"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies every file on the selected drive that matches the filter, recreating the folder tree
    ''' under the destination. The demo counter here is DrCnt, kept separate from Button1's DrCnt0,
    ''' and it is set only after the destination checks.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000103a_00000000ccccc813000000000007800" Then
                If GetSetting("Operation Center x64 Platform", "Settings", "DrCnt", 0) = 1 Then
                    If Form1.lang.Text = "1" Then
                        MsgBox("This function can only be used one time in the demo version.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Demo Version")
                        Exit Sub
                    Else
                        MsgBox("Diese Funktion kann in der Demoversion nur 1x verwendet werden.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Demoversion")
                        Exit Sub
                    End If
                Else
                    If Form1.lang.Text = "1" Then
                        MsgBox("This function can only be used one time in the demo version.", MsgBoxStyle.Information, "Demo Version")
                    Else
                        MsgBox("Diese Funktion kann in der Demoversion nur 1x verwendet werden.", MsgBoxStyle.Information, "Demoversion")
                    End If
                End If
            End If

            Dim Zeit
            ' The filter text may not contain ";" at all, because the code appends exactly one ";"
            ' when passing it to Form3. For example, "*.jpg" becomes "*.jpg;".
            If CheckBox1.Checked = True Then
                For Zeit = 1 To Len(TextBox1.Text)
                    If Strings.Right(Strings.Left(TextBox1.Text, Zeit), 1) = ";" Then
                        If Form1.lang.Text = "1" Then
                            MsgBox("The specified file filter is not valid.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
                            Exit Sub
                        Else
                            MsgBox("Der angegebene Dateifilter ist ungültig.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
                            Exit Sub
                        End If
                    End If
                Next
            End If

            Dim Ziel As String
3:          If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
                Ziel = FolderBrowserDialog1.SelectedPath
                If Strings.Right(Ziel, 1) = "\" Then

                Else
                    Ziel = Ziel & "\"
                End If
                If LCase(Strings.Left(FolderBrowserDialog1.SelectedPath, 2)) = LCase(Strings.Left(ComboBox1.Text, 2)) Then
                    If Form1.lang.Text = "1" Then
                        MsgBox("You must select a different destination drive.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
                        Exit Sub
                    Else
                        MsgBox("Sie müssen ein anderes Ziel-Laufwerk auswählen.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
                        Exit Sub
                    End If
                End If
                Form1.checkIfOptical(Strings.Left(FolderBrowserDialog1.SelectedPath, 2))
                If Form1.isOptical.Text = "1" Then
                    Me.Cursor = System.Windows.Forms.Cursors.Arrow
                    If Form1.lang.Text = "1" Then
                        MsgBox("The selected drive is read-only.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
                    Else
                        MsgBox("Das ausgewählte Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
                    End If
                Else
                    GoTo 2
                End If
                GoTo 3
            Else
                Exit Sub
            End If
2:          Dim Zeit2 = 0
            Dim Entry = Dir(Ziel & "*.*", vbReadOnly + vbHidden + vbSystem + vbDirectory)
            Do While Entry <> ""
                If Entry = "." Or Entry = ".." Then
                Else
                    Zeit2 = Zeit2 + 1
                    Exit Do
                End If
                Entry = Dir()
            Loop
            If Zeit2 = 1 Then
                If Form1.lang.Text = "1" Then
                    Dim result = MsgBox("The selected folder already contains files. Existing files with the same name will be overwritten. Do you want to continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
                    If result = vbNo Then
                        Exit Sub
                    Else
                        GoTo 6
                    End If
                Else
                    Dim result = MsgBox("Der ausgewählte Ziel-Ordner enthält bereits Dateien. Etwaige vorhandene Dateien mit gleichem Namen werden überschrieben. Möchten Sie fortfahren?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
                    If result = vbNo Then
                        Exit Sub
                    End If
                End If
            End If
6:          If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000103a_00000000ccccc813000000000007800" Or GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400800000000105a_00000000cccdc813000000550007800" Then
                If GetSetting("Operation Center x64 Platform", "Settings", "DrCnt", 0) = 0 Then
                    SaveSetting("Operation Center x64 Platform", "Settings", "DrCnt", 1)
                End If
            End If

            Me.Cursor = System.Windows.Forms.Cursors.AppStarting
            CancelSaving = 0
            Me.CancelButton = LinkLabel2
            ' Form3 is closed and then given its parameters: Action "3", the drive root such as
            ' "D:\", and the search spec. cmdSearch_Click is called only after all of these are
            ' set.
            Form3.Close()
            Form3.Action.Text = "3"
            Form3.dirPath.Text = Strings.Left(ComboBox1.Text, 2) & "\"
            If CheckBox1.Checked = True Then
                Form3.txtSearchSpec.Text = TextBox1.Text & ";"
            Else
                Form3.txtSearchSpec.Text = "*.*"
            End If
            If Form1.lang.Text = "1" Then
                Label4.Text = "Reading folder structure from drive " & UCase(Strings.Left(ComboBox1.Text, 2)) & "..."
                LinkLabel2.Text = "Cancel"
            Else
                Label4.Text = "Die Ordnerstruktur von Laufwerk " & UCase(Strings.Left(ComboBox1.Text, 2)) & " wird eingelesen..."
                LinkLabel2.Text = "Abbrechen"
            End If

            Panel2.Visible = False
            Panel3.Visible = True
            ' Any old list file is removed first. File number 9 is then open for output while the
            ' search runs and is read back afterwards as one source path per line.
            IO.File.SetAttributes(WorkDir & "~save.tmp", 0)
            My.Computer.FileSystem.DeleteFile(WorkDir & "~save.tmp")
            FileOpen(9, WorkDir & "~save.tmp", OpenMode.Output)
            Form3.cmdSearch_Click(Me, e)
            ' Waits with DoEvents until Form3.GoOn reads "1". A cancel sets Form3.CancelSearch to
            ' "1" and leaves the wait early, and the check below then aborts the save.
            Do
                If CancelSaving = 1 Then Form3.CancelSearch.Text = "1" : Exit Do
                My.Application.DoEvents()
            Loop Until Form3.GoOn.Text = "1"
5:          FileClose(9)
            If CancelSaving = 1 Then
                Me.Cursor = System.Windows.Forms.Cursors.Arrow
                If Form1.lang.Text = "1" Then
                    MsgBox("Cancelled by user.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Saving")
                Else
                    MsgBox("Abbruch durch Nutzer.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Sichern")
                End If
                Panel3.Visible = False
                Panel2.Visible = True
                Me.CancelButton = Button2
                Exit Sub
            End If
            ' The same list file is reopened for input once the search has finished.
            FileOpen(9, WorkDir & "~save.tmp", OpenMode.Input)
            Dim newfile As String
            Do While EOF(9) = False
                newfile = LineInput(9)
                ' Files over 500,000,000 bytes are skipped here as well, by jumping to the end of
                ' the loop body.
                If FileLen(newfile) > 500000000 Then
                    GoTo 20
                End If
                Dim Zeit3 As Integer
                Dim foldername As String
                ' The first three characters (e.g. "D:\") are dropped and the last "\" is searched
                ' for from the end. For "D:\Docs\Sub\a.txt", the relative part is "Docs\Sub\a.txt"
                ' and foldername is "Docs\Sub\".
                For Zeit3 = Len(Strings.Right(newfile, Len(newfile) - 3)) To 1 Step -1
                    If Strings.Right(Strings.Left(Strings.Right(newfile, Len(newfile) - 3), Zeit3), 1) = "\" Then
                        foldername = Strings.Left(Strings.Right(newfile, Len(newfile) - 3), Zeit3)
                        Exit For
                    End If
                Next
4:              If lastMkDir = foldername Then
                Else
                    Dim Zeit4 As Integer
                    Dim DirControl2
                    ' Creates each level of foldername in turn: for "Docs\Sub\", first Ziel &
                    ' "Docs\" and then Ziel & "Docs\Sub\". Each level gets the source folder's
                    ' attributes minus 16, the directory flag, so a hidden source folder (18)
                    ' yields Hidden (2).
                    For Zeit4 = 1 To Len(foldername)
                        If Strings.Right(Strings.Left(foldername, Zeit4), 1) = "\" Then
                            My.Computer.FileSystem.CreateDirectory(Ziel & Strings.Left(foldername, Zeit4))
                            DirControl2 = 0
                            DirControl2 = GetAttr(Strings.Left(ComboBox1.Text, 2) & "\" & Strings.Left(foldername, Zeit4))
                        End If
                        IO.File.SetAttributes(Ziel & Strings.Left(foldername, Zeit4), DirControl2 - 16)
                    Next
                    lastMkDir = foldername
                End If
                ' The target keeps the path relative to the drive root. The copy uses the same
                ' 500-byte stepping as Button1's normal mode.
                Dim Source As New IO.FileStream(newfile, IO.FileMode.Open, IO.FileAccess.Read)
                Dim Target As New IO.FileStream(Ziel & Strings.Right(newfile, Len(newfile) - 3), IO.FileMode.Create)
                Dim FileSize As Long
                FileSize = FileLen(newfile)
                For zEntry = 1 To FileSize Step 500
                    If Form1.lang.Text = "1" Then
                        Label4.Text = "Saving " & newfile & " to " & Ziel & " –" & Str(Fix(zEntry / 1024)) & " KB/" & Str(Fix(FileSize / 1024)) & " KB completed..."
                    Else
                        Label4.Text = "Sichere " & newfile & " nach " & Ziel & " –" & Str(Fix(zEntry / 1024)) & " KB/" & Str(Fix(FileSize / 1024)) & " KB abgeschlossen..."
                    End If

                    My.Application.DoEvents()
                    If CancelSaving = 1 Then Exit For
                    Dim ByteData(Source.Length) As Byte
                    If (zEntry + 500 > FileLen(newfile)) Then
                        Source.Read(ByteData, zEntry, FileLen(newfile) - zEntry + 1)
                        Target.Write(ByteData, zEntry, FileLen(newfile) - zEntry + 1)
                    Else
                        Source.Read(ByteData, zEntry, 500)
                        Target.Write(ByteData, zEntry, 500)
                    End If
                Next
10:             Target.Close()
                Source.Close()
                ' On cancel the list file is closed as well, because the method returns before the
                ' normal close.
                If CancelSaving = 1 Then
                    FileClose(9)
                    Me.Cursor = System.Windows.Forms.Cursors.Arrow
                    If Form1.lang.Text = "1" Then
                        MsgBox("Cancelled by user.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Saving")
                    Else
                        MsgBox("Abbruch durch Nutzer.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Sichern")
                    End If
                    Panel3.Visible = False
                    Panel2.Visible = True
                    Me.CancelButton = Button2
                    Exit Sub
                End If
                If Form1.lang.Text = "1" Then
                    Label4.Text = "Saving " & newfile & " to " & Ziel & " –" & Str(Fix(FileSize / 1024)) & " KB/" & Str(Fix(FileSize / 1024)) & " KB completed..."
                Else
                    Label4.Text = "Sichere " & newfile & " nach " & Ziel & " –" & Str(Fix(FileSize / 1024)) & " KB/" & Str(Fix(FileSize / 1024)) & " KB abgeschlossen..."
                End If

                Label4.Refresh()
20:
            Loop
1:          FileClose(9)
            If Form1.lang.Text = "1" Then
                Label4.Text = "Saving completed."
                LinkLabel2.Text = "Continue"
            Else
                Label4.Text = "Sicherung abgeschlossen."
                LinkLabel2.Text = "Weiter"
            End If
            Me.AcceptButton = LinkLabel2
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        On Error Resume Next
        ' The filter text box is editable only while the filter checkbox is ticked.
        If CheckBox1.Checked = True Then
            TextBox1.Enabled = True
        Else
            TextBox1.Enabled = False
        End If
    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' Starts the help executable from the application folder with the /help55 argument. The
        ' wait cursor shows only while Shell returns.
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help55", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub HelpToolStripMenuItem2_Click(sender As Object, e As EventArgs)
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help55", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        ' Leaves early when the setting still matches the applied font, so the font is rebuilt
        ' only when Font_Size crosses between 8 and 9 or more.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 And lastFontArt = 1 Then Exit Sub
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) = 8 And lastFontArt = 0 Then Exit Sub
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            ListView1.Font = New Font(ListView1.Font.Name, 9)
            lastFontArt = 1
        Else
            ListView1.Font = New Font(ListView1.Font.Name, 8)
            lastFontArt = 0
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        ' Closing goes through Form9_FormClosing, which ends the whole application.
        Me.Close()
    End Sub

    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
        On Error Resume Next
        ' The acknowledgement checkbox gates the drive list and Continue, so the browser cannot be
        ' reached without it.
        If CheckBox3.Checked = True Then
            ComboBox1.Enabled = True
            LinkLabel1.Enabled = True
        Else
            ComboBox1.Enabled = False
            LinkLabel1.Enabled = False
        End If
    End Sub
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        ' Writes the "dguard" marker only when the minute changes. For example, "14:05" is written
        ' once and rewritten at "14:06".
        If lastTS = Strings.Left(TimeString, 5) Then
            Exit Sub
        Else
            lastTS = Strings.Left(TimeString, 5)

            SaveSetting("Operation Center x64 Platform", "Timestamp", "dguard", lastTS)
        End If

    End Sub

    Private Sub ListView1_KeyDown(sender As Object, e As KeyEventArgs) Handles ListView1.KeyDown
        On Error Resume Next
        ' Backspace goes up one level the same way ".." does. The Len > 3 guard keeps a root like
        ' "D:\" from being left. Enter acts like a double-click.
        If e.KeyCode = Keys.Back Then
            If Len(DirLocation) > 3 Then
                Dim Zeit
                For Zeit = Len(DirLocation) - 1 To 1 Step -1
                    If Strings.Right(Strings.Left(DirLocation, Zeit), 1) = "\" Or Strings.Right(Strings.Left(DirLocation, Zeit), 1) = "/" Then
                        DirLocation = Strings.Left(DirLocation, Zeit)
                        EinlesenLokal()
                        Exit For
                    End If
                Next
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            ListView1_DoubleClick(Me, e)
        End If
    End Sub

    Private Sub ListView1_MouseDown(sender As Object, e As MouseEventArgs) Handles ListView1.MouseDown
        On Error Resume Next
        ' Single-click folder opening is active only when Folder_Single_Click is non-zero. Timer4
        ' delays the action until after the click has updated the selection. While Timer5 runs
        ' after a navigation, new clicks are ignored.
        If GetSetting("Operation Center x64 Platform", "Settings", "Folder_Single_Click", 0) = 0 Then Exit Sub
        If e.Button = MouseButtons.Left Then
            If Timer5.Enabled = True Then Exit Sub
            Timer4.Enabled = True
        End If

    End Sub

    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        On Error Resume Next
        Timer5.Enabled = False
    End Sub

    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        On Error Resume Next
        ' Timer4 is one-shot. Disabling and then enabling Timer5 restarts its interval, which
        ' blocks further single-click navigation until it ticks.
        Timer4.Enabled = False
        If ListView1.SelectedItems.Count = 1 Then
            If ListView1.SelectedItems(0).Text = ".." Or IO.Directory.Exists(DirLocation & ListView1.SelectedItems(0).Text) = True Then
                ListView1_DoubleClick(Me, e)
                Timer5.Enabled = False
                Timer5.Enabled = True
            End If
        End If
    End Sub
End Class
