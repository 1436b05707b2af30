' Handles a group of toolbar buttons and list events on Form3. One button packs the collected
' files into a ZIP, either by copying them into a staging folder under My Documents and starting
' OCCmpr.exe, or by stopping on a copy error. Others toggle registry settings that control the
' layout, rebuild and show the tree window, or read EXIF tags from an image for Form13. Most
' handlers first call hideOptionsBar and set the shared shiftPressed and strgPressed flags back to
' 0. Every handler runs under On Error Resume Next, so a failing statement is skipped and the
' handler carries on with the next one.
Imports System.ComponentModel
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Text

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ZIP handler: it copies each entry of Sammelkorb_work into the staging folder, saves the
    ''' chosen archive path in the ZIP_Pfad setting and then launches OCCmpr.exe with /zip. No other
    ''' value is passed to that process here, so the setting must be written before the Shell call.
    ''' </summary>
    Private Sub ToolStripButton15_Click(sender As Object, e As EventArgs) Handles ToolStripButton15.Click

        ' With errors skipped, the copy loop below has to read Err.Number itself to notice a
        ' failed copy.
        On Error Resume Next

        hideOptionsBar()

        ' finishSammelkorb has to run before the count check, because the check reads
        ' Sammelkorb_work. An empty list ends the handler before any dialog appears.
        finishSammelkorb()
        'Prüfung ob Dateizweig überhaupt Dateien enthält
        If Form4.Sammelkorb_work.Items.Count = 0 Then
            Exit Sub
        End If

        shiftPressed = 0
        strgPressed = 0

        minimizeExtraWindows()


        ' lang "1" picks the English texts and any other value picks German, here and in every
        ' message below.
        If Form4.lang.Text = "1" Then
            SaveFileDialog1.Title = "Pack in ZIP Archive"
        Else
            SaveFileDialog1.Title = "In ZIP-Archiv packen"
        End If

        If Form4.lang.Text = "1" Then
            SaveFileDialog1.Filter = "ZIP Archives (*.zip)|*.zip|All Files (*.*)|*.*"
        Else
            SaveFileDialog1.Filter = "ZIP-Archive (*.zip)|*.zip|Alle Dateien (*.*)|*.*"
        End If
        SaveFileDialog1.DefaultExt = "*.zip"

        Dim SPath As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"

        ' If the dialog is cancelled, all of the code below is skipped, including every message.
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then

            'Temp-Stammordner anlegen/prüfen:
            My.Computer.FileSystem.CreateDirectory(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\")
            ' CreateDirectory has just run, so this check normally passes. The loop deletes every
            ' file in the folder so that files from an earlier run are not packed again.
            If My.Computer.FileSystem.DirectoryExists(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\") = True Then

                'Temporären Stammordner leeren:
                Dim delDir = Dir(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\*.*", FileAttribute.ReadOnly Or FileAttribute.System Or FileAttribute.Hidden)
                Do Until delDir = ""
                    ' Attributes are reset to Normal before Kill so that read-only, hidden or
                    ' system files, which the Dir flags include, can also be deleted.
                    SetAttr(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\" & delDir, FileAttribute.Normal)
                    Kill(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\" & delDir)
                    ' Dir() without arguments continues the previous search and returns "" when no
                    ' more files match, which ends the loop.
                    delDir = Dir()
                Loop



            End If

            'Die zu transferierenden Dateien in ihren Pfaden leeren:

            Me.Cursor = Cursors.WaitCursor

            'Dateien in den temporären ZIP-Ordner kopieren, vorhandene werden überschrieben

            Dim itemRead As Integer = 0            'Zählvariable für Item loop
            ' itemRead stays 0 on success. The value 2 marks a failed copy and selects the error
            ' message at label 20.
            Dim i As Integer
            For i = 0 To Form4.Sammelkorb_work.Items.Count - 1      'Durchlaufen bis letzter Item

beginndateicheck:

                ' Dir on a full path returns only the file name, so "D:\Pics\a.jpg" becomes
                ' "...\User\ZIP\a.jpg". Files with the same name from different folders therefore
                ' get the same target.
                Dim sourcedir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\" & Dir(Form4.Sammelkorb_work.Items(i).ToString(), FileAttribute.ReadOnly Or FileAttribute.System Or FileAttribute.Hidden)

                ' Clears the attributes of an existing target so the overwrite is not blocked. If
                ' no target exists yet, this raises an error, and Err.Clear discards it so the
                ' check below sees only copy errors.
                File.SetAttributes(sourcedir, 0)
                Err.Clear()
                My.Computer.FileSystem.CopyFile(Form4.Sammelkorb_work.Items(i).ToString(), sourcedir, True)
                ' A file that cannot be copied stops the packing with the error message.
                If Err.Number <> 0 Then
                    itemRead = 2
                    Me.Cursor = Cursors.Arrow
                    ' Jumps past the duplicate check, the setting and the Shell call straight to
                    ' the message section.
                    GoTo 20
                End If

            Next

            ' Search results can come from several folders, and same-named files then overwrite
            ' each other in the staging folder. For example, 3 items of which two are named a.jpg
            ' leave 2 files, and 2 ≠ 3 shows the notice.
            If Form4.Location.Text = "Suchergebnis" Then
                Dim dateiCount As Integer = 0
                Dim filenamecheck As String = Dir(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\*.*", FileAttribute.ReadOnly Or FileAttribute.System Or FileAttribute.Hidden)
                Do Until filenamecheck = ""
                    dateiCount += 1
                    filenamecheck = Dir()
                Loop
                If dateiCount <> Form4.Sammelkorb_work.Items.Count Then
                    If Form4.lang.Text = "1" Then
                        MsgBox("At least two photos have the same filename. Only one of them will be included in the ZIP archive.", MsgBoxStyle.Information, "Pack in ZIP archive")
                    Else
                        MsgBox("Mindestens zwei Fotos haben denselben Dateinamen. Nur eins davon wird in das ZIP-Archiv übernommen.", MsgBoxStyle.Information, "In ZIP-Archiv packen")
                    End If
                End If
            End If

            SaveSetting("Operation Center x64 Platform", "Settings", "ZIP_Pfad", SaveFileDialog1.FileName)

            ' Shell with Wait set to False returns at once, so the cursor is reset while the
            ' external process may still be running.
            Shell(My.Application.Info.DirectoryPath & "\OCCmpr.exe /zip", AppWinStyle.NormalFocus, False)

            Me.Cursor = Cursors.Arrow

20:         If itemRead = 1 Then
                If Form4.lang.Text = "1" Then
                    MsgBox("Cancelled by user.", MsgBoxStyle.Critical, "Pack in ZIP Archive")
                Else
                    MsgBox("Abbruch durch Nutzer.", MsgBoxStyle.Critical, "In ZIP-Archiv packen")
                End If
            End If

            If itemRead = 2 Then
                If Form4.lang.Text = "1" Then
                    MsgBox("An error occurred. The process is aborted.", MsgBoxStyle.Critical, "Pack in ZIP Archive")
                Else
                    MsgBox("Es trat ein Fehler auf. Der Vorgang wurde abgebrochen.", MsgBoxStyle.Critical, "In ZIP-Archiv packen")
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Passes the file under ImageSelected in Dateien to Bearbeiten. If Sammelkorb_work holds more
    ''' than one item, lccopy is passed instead.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click

        On Error Resume Next

        hideOptionsBar()
        shiftPressed = 0
        strgPressed = 0


        finishSammelkorb()

        Dim ItemSelected As String
        ItemSelected = Form4.Dateien.Items(ImageSelected).ToString
        If Form4.Sammelkorb_work.Items.Count > 1 Then
            ItemSelected = lccopy
        End If

        Bearbeiten(ItemSelected)

    End Sub

    ''' <summary>
    ''' This handler and the four after it differ only in the routine they call after hiding the
    ''' options bar and clearing the modifier flags.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click

        On Error Resume Next

        hideOptionsBar()

        shiftPressed = 0
        strgPressed = 0

        Löschen()

    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click

        On Error Resume Next

        hideOptionsBar()

        shiftPressed = 0
        strgPressed = 0

        Kopieren()

    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click

        On Error Resume Next

        hideOptionsBar()

        shiftPressed = 0
        strgPressed = 0

        Verschieben()

    End Sub

    Private Sub ToolStripButton13_Click(sender As Object, e As EventArgs) Handles ToolStripButton13.Click

        On Error Resume Next

        hideOptionsBar()

        shiftPressed = 0
        strgPressed = 0

        Umbenennen()

    End Sub

    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles ToolStripButton9.Click

        On Error Resume Next

        hideOptionsBar()

        shiftPressed = 0
        strgPressed = 0

        EinlesenLokal()

    End Sub

    Private Sub ToolStripButton34_Click(sender As Object, e As EventArgs) Handles ToolStripButton34.Click

        On Error Resume Next

        'Statusliste ein- oder ausblenden

        shiftPressed = 0
        strgPressed = 0


        ' GetSetting returns the default 1 when no value is stored, so the first click on a fresh
        ' profile turns the status list off.
        If GetSetting("Operation Center x64 Platform", "Settings", "Photo_Statusanzeige", 1) = 1 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Photo_Statusanzeige", 0)
            ToolStripButton34.Checked = False


            ' Turning the status list off also clears the last clicked status text and its full
            ' form.
            lastClickedStatus.Text = ""
            lastClickedStatusFull = ""

        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Photo_Statusanzeige", 1)
            ToolStripButton34.Checked = True
        End If

        ' Each layout toggle closes LayoutMenu after switching.
        LayoutMenu.Visible = False

    End Sub

    Private Sub ToolStripButton25_Click(sender As Object, e As EventArgs) Handles ToolStripButton25.Click

        On Error Resume Next

        'Statusbar ein- oder ausblenden

        shiftPressed = 0
        strgPressed = 0


        ' bottomDist is always set to the opposite visibility of Statusbar, so exactly one of the
        ' two is visible.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Status", 1) = 1 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Show_Status", 0)
            Statusbar.Visible = False
            bottomDist.Visible = True
            ToolStripButton25.Checked = False
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Show_Status", 1)
            Statusbar.Visible = True
            bottomDist.Visible = False
            ToolStripButton25.Checked = True
        End If

        LayoutMenu.Visible = False

    End Sub

    ''' <summary>
    ''' Rebuilds Form31's tree from scratch with one root node for the drive of the current
    ''' location, then shows the window.
    ''' </summary>
    Private Sub ToolStripButton32_Click(sender As Object, e As EventArgs) Handles ToolStripButton32.Click

        On Error Resume Next

        shiftPressed = 0
        strgPressed = 0

        createAbbrechen = 1

        hideOptionsBar()

        'Form Background:

        Form31.BackColor = Panel9.BackColor

        'Parameter zurücksetzen nach vorheriger Suche:

        Form31.TreeView1.Nodes.Clear()

        'Eintrag "Arbeitsplatz"

        Form31.Refresh()

        Dim Node5 As New TreeNode

        If Form4.Location.Text = "Suchergebnis" Then
            ' The root gives the drive, e.g. "C:\Photos" gives "C:\" ("/" under Mono). A search
            ' result has no folder path in Location, so the first result's drive is used.
            Node5.Text = IO.Path.GetPathRoot(Form4.Dateien.Items(0).ToString)
            Node5.Tag = IO.Path.GetPathRoot(Form4.Dateien.Items(0).ToString)
        Else
            Node5.Text = IO.Path.GetPathRoot(Form4.Location.Text)
            Node5.Tag = IO.Path.GetPathRoot(Form4.Location.Text)
        End If

        ' The empty child gives the root node an expand button even though no real children are
        ' added here.
        Node5.Nodes.Add("")

        Form31.TreeView1.Nodes.Add(Node5)

        Form31.TreeView1.Nodes(0).Expand() 'Festes Aufklappen des Eintrags "Arbeitsplatz"


        loadTreeDimensions()


        ' treeOpen is set before Form31 is shown. The form is hidden, initialised and its timer
        ' enabled before Show, in that order.
        treeOpen = 1

        Form31.Hide()

        Form31.initForm()
        Form31.Timer1.Enabled = True

        Form31.Show()

    End Sub

    ''' <summary>
    ''' Public setters for the shared treeViewIsTop flag: 0 here, 1 in setTreeView below.
    ''' </summary>
    Public Sub unSetTreeView()
        treeViewIsTop = 0
    End Sub

    Public Sub setTreeView()
        treeViewIsTop = 1
    End Sub

    Private Sub ToolStripButton36_Click(sender As Object, e As EventArgs) Handles ToolStripButton36.Click

        On Error Resume Next

        hideOptionsBar()

        shiftPressed = 0
        strgPressed = 0

        ' No_TnCache defaults to 0. Switching it back to 0 checks the button and only reloads,
        ' while switching to 1 first deletes the thumbnail files and then reloads.
        If GetSetting("Operation Center x64 Platform", "Settings", "No_TnCache", 0) = 1 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "No_TnCache", 0)
            ToolStripButton36.Checked = True
            EinlesenLokal()
        Else
            Me.Cursor = Cursors.WaitCursor
            SaveSetting("Operation Center x64 Platform", "Settings", "No_TnCache", 1)
            ToolStripButton36.Checked = False

            'Bei Moduswechsel jeweils Löschen aller Thumbnails:
            Dim ordner = Form4.Thumbnails.Text
            ' The folder text is joined directly to the pattern, so it must end with a separator.
            Dim delFile = Dir(ordner & "*.info")
            Do Until delFile = ""
                My.Computer.FileSystem.DeleteFile(ordner & delFile)
                ' Each match also deletes the file named without its 5-character ".info" suffix.
                ' For example, "x.jpg.info" also deletes "x.jpg".
                My.Computer.FileSystem.DeleteFile(ordner & Strings.Left(delFile, Len(delFile) - 5))
                delFile = Dir()
            Loop

            Me.Cursor = Cursors.Arrow
            EinlesenLokal()

        End If

    End Sub

    ''' <summary>
    ''' EXIF handler: it picks the file the same way as the edit handler, checks its extension and
    ''' lists up to seven labelled tag values in Form13.
    ''' </summary>
    Private Sub ToolStripButton14_Click(sender As Object, e As EventArgs) Handles ToolStripButton14.Click

        On Error Resume Next
        hideOptionsBar()

        If Form4.Dateien.Items.Count = 0 Then
            Exit Sub

        End If
        finishSammelkorb()

        If Form4.Sammelkorb_work.Items.Count = 0 Then
            Exit Sub
        End If

        hideOptionsBar()

        shiftPressed = 0
        strgPressed = 0

        minimizeExtraWindows()

        Dim ItemSelected As String
        ItemSelected = Form4.Dateien.Items(ImageSelected).ToString
        If Form4.Sammelkorb_work.Items.Count > 1 Then
            ItemSelected = lccopy
        End If

        ' The extension is compared case-insensitively using the last 4 or 5 characters, so
        ' "IMG.JPEG" matches ".jpeg". Accepted types fall through the empty Then branch.
        If LCase(Strings.Right(ItemSelected, 4)) = ".jpg" Or _
            LCase(Strings.Right(ItemSelected, 4)) = ".jpe" Or _
            LCase(Strings.Right(ItemSelected, 5)) = ".jpeg" Or _
            LCase(Strings.Right(ItemSelected, 5)) = ".jfif" Or _
            LCase(Strings.Right(ItemSelected, 4)) = ".png" Or _
            LCase(Strings.Right(ItemSelected, 4)) = ".tif" Or _
            LCase(Strings.Right(ItemSelected, 5)) = ".tiff" Then
        Else
            If Form4.lang.Text = "1" Then
                MsgBox("Files of the selected type do not contain EXIF data.", MsgBoxStyle.Critical, "Show EXIF Data")
                Exit Sub
            Else
                MsgBox("Dateien des ausgewählten Typs enthalten keine EXIF-Daten.", MsgBoxStyle.Critical, "EXIF-Daten zeigen")
                Exit Sub
            End If
        End If


        ' Read from the file, since under Mono an image read from a stream carries no property
        ' items. The file stays open until all of them have been read; it is released after the loop.
        Form4.tempField.Image = Image.FromFile(ItemSelected.Replace("\", IO.Path.DirectorySeparatorChar))

        createAbbrechen = 1

        Form13.ListBox1.Items.Clear()
        Dim FormEnc As Encoding
        ' Slots 1 to 7 each start as a label, and the matching tag value is appended to it. Slot 0
        ' is never used. A missing tag leaves only the label.
        Dim ReadData(0 To 10) As String
        Dim Count As Integer
        Dim Daten As String


        FormEnc = Encoding.Default

        If Form4.lang.Text = "1" Then
            ReadData(1) = "Camera manufacturer: "
            ReadData(2) = "Camera model: "
            ReadData(3) = "Software version: "
            ReadData(4) = "Date: "
            ReadData(5) = "Objective manufacturer: "
            ReadData(6) = "Objective model: "
            ReadData(7) = "Flash: "
        Else
            ReadData(1) = "Kamerahersteller: "
            ReadData(2) = "Kameramodell: "
            ReadData(3) = "Softwareversion: "
            ReadData(4) = "Aufnahmedatum: "
            ReadData(5) = "Objektivhersteller: "
            ReadData(6) = "Objektivmodell: "
            ReadData(7) = "Blitz: "
        End If

        For Each PItem As PropertyItem In Form4.tempField.Image.PropertyItems
            Count = PItem.Id
            ' The tag Id is formatted as uppercase hex without leading zeros, so 271 becomes
            ' "10F". That is why it is compared with strings such as "10F".
            Daten = Count.ToString("X") ' Formatieren in HEX und in Textform
            If Daten = "10F" Then
                ' Len - 1 drops the last byte, the terminator of an EXIF text value. If Len is 0,
                ' the call fails, the error is skipped and the slot keeps only its label.
                ReadData(1) = ReadData(1) & (FormEnc.GetString(PItem.Value, 0, PItem.Len - 1))
            End If
            If Daten = "110" Then
                ReadData(2) = ReadData(2) & (FormEnc.GetString(PItem.Value, 0, PItem.Len - 1))
            End If
            If Daten = "131" Then
                ReadData(3) = ReadData(3) & (FormEnc.GetString(PItem.Value, 0, PItem.Len - 1))
            End If
            If Daten = "A433" Then
                ReadData(5) = ReadData(5) & (FormEnc.GetString(PItem.Value, 0, PItem.Len - 1))
            End If
            If Daten = "A434" Then
                ReadData(6) = ReadData(6) & (FormEnc.GetString(PItem.Value, 0, PItem.Len - 1))
            End If
            If Daten = "9003" Then
                ' Tag 9003 fills slot 4, the date label, even though it is checked after slots 5
                ' and 6.
                ReadData(4) = ReadData(4) & (FormEnc.GetString(PItem.Value, 0, PItem.Len - 1))
            End If
            If Daten = "9209" Then
                ' Only the first byte of the value is read; Asc and Hex turn it into hex text, so
                ' byte 0x19 gives "19". A match with any listed value appends the "on" text, and
                ' anything else appends "not used".
                If Hex(Asc(FormEnc.GetString(PItem.Value, 0, 1))) = "1" Or Hex(Asc(FormEnc.GetString(PItem.Value, 0, 1))) = "5" Or Hex(Asc(FormEnc.GetString(PItem.Value, 0, 1))) = "7" Or Hex(Asc(FormEnc.GetString(PItem.Value, 0, 1))) = "9" Or Hex(Asc(FormEnc.GetString(PItem.Value, 0, 1))) = "D" Or Hex(Asc(FormEnc.GetString(PItem.Value, 0, 1))) = "F" Or Hex(Asc(FormEnc.GetString(PItem.Value, 0, 1))) = "19" Or Hex(Asc(FormEnc.GetString(PItem.Value, 0, 1))) = "1D" Or Hex(Asc(FormEnc.GetString(PItem.Value, 0, 1))) = "1F" Or Hex(Asc(FormEnc.GetString(PItem.Value, 0, 1))) = "41" Or Hex(Asc(FormEnc.GetString(PItem.Value, 0, 1))) = "45" Or Hex(Asc(FormEnc.GetString(PItem.Value, 0, 1))) = "47" Or Hex(Asc(FormEnc.GetString(PItem.Value, 0, 1))) = "49" Or Hex(Asc(FormEnc.GetString(PItem.Value, 0, 1))) = "4D" Or Hex(Asc(FormEnc.GetString(PItem.Value, 0, 1))) = "4F" Or Hex(Asc(FormEnc.GetString(PItem.Value, 0, 1))) = "59" Or Hex(Asc(FormEnc.GetString(PItem.Value, 0, 1))) = "5D" Or Hex(Asc(FormEnc.GetString(PItem.Value, 0, 1))) = "5F" Then

                    If Form4.lang.Text = "1" Then
                        ReadData(7) = ReadData(7) & "online"
                    Else
                        ReadData(7) = ReadData(7) & "eingeschaltet"
                    End If
                Else
                    If Form4.lang.Text = "1" Then
                        ReadData(7) = ReadData(7) & "not used"
                    Else
                        ReadData(7) = ReadData(7) & "nicht verwendet"
                    End If
                End If
            End If
        Next
        ' Disposing the image releases the file that Image.FromFile kept open while the tags were
        ' read.
        Form4.tempField.Image.Dispose()

        For i = 1 To 7
            Form13.ListBox1.Items.Add(ReadData(i))
        Next


        Form13.initForm()
        ' ShowDialog is modal, so this handler returns only after Form13 is closed.
        Form13.ShowDialog()

    End Sub

    Private Sub ListView1_MouseDown(sender As Object, e As MouseEventArgs) Handles ListView1.MouseDown

        On Error Resume Next
        ' Single-click folder handling is off unless Folder_Single_Click is set to 1, and its
        ' default is 0.
        If GetSetting("Operation Center x64 Platform", "Settings", "Folder_Single_Click", 0) = 0 Then
            Exit Sub
        End If

        If e.Button = MouseButtons.Left Then
            ' A left click starts Timer12 only while Timer13 is not running.
            If Timer13.Enabled = True Then
                Exit Sub
            End If

            Timer12.Enabled = True


        End If

    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged

        On Error Resume Next

        ' Every selection change sends keyboard focus back to ListView1.
        ListView1.Focus()

    End Sub
End Class
