' Handles several File menu commands of the two-pane file window: creating an empty ZIP archive,
' opening the new-folder, attribute, MD5 and file comparison dialogs, and editing a file. Each
' handler reads shared state from Form2's controls. Fenster.Text "2" selects the second pane
' (ListView2 with path Location_b), and any other value selects the first (ListView1 with
' Location); lang.Text "1" picks English messages over German. Paths are built by appending item
' names directly to the location text, so the location is expected to end with a separator. Every
' handler runs under On Error Resume Next, so a failing statement is skipped and its variable
' keeps its initial value, which several checks below rely on.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates an empty archive by copying the template file "zip" from the program folder into the
    ''' active pane's folder under a free name, then refreshes the pane and selects the new file.
    ''' </summary>
    Sub ZIPArchivToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZIPArchivToolStripMenuItem.Click
        On Error Resume Next

        checkHideMenu()

        Dim length As Integer = 0
        ' If the template is missing, FileLen raises, the assignment is skipped and length stays
        ' 0, so the check below fails and the repair message is shown.
        length = FileLen(My.Application.Info.DirectoryPath & "\zip")
        ' The template is accepted only at exactly 22 bytes; any other size stops the command
        ' before anything is written.
        If length = 22 Then
            'Datei ist OK
        Else
            If Form2.lang.Text = "1" Then
                MsgBox("An error occurred. Please repair this installation of Operation Center.", MsgBoxStyle.Critical, "Error")
                Exit Sub
            Else
                MsgBox("Ein Fehler trat auf. Bitte reparieren Sie diese Installation von Operation Center.", MsgBoxStyle.Critical, "Fehler")
                Exit Sub
            End If
        End If

        ' The wait cursor is set back to the arrow on each of the three exit paths after this
        ' point.
        Me.Cursor = Cursors.WaitCursor

        Dim Ziel_Short As String = "Neues ZIP-Archiv"
        If Form2.lang.Text = "1" Then
            Ziel_Short = "New ZIP archive"
        End If
        ' Kopie keeps -1 when FileLen raises for a missing file, so any value of 0 or more means
        ' the plain name is already taken.
        Dim Kopie As Integer = -1
        If Form2.Fenster.Text = "2" Then
            Kopie = FileLen(Form2.Location_b.Text & Ziel_Short & ".zip")
        Else
            Kopie = FileLen(Form2.Location.Text & Ziel_Short & ".zip")
        End If

        If Kopie >= 0 Then
            ' Tries numbered names in order until one does not exist. For example, with "New ZIP
            ' archive.zip" and "New ZIP archive (2).zip" present, K=3 is free and the name becomes
            ' "New ZIP archive (3)". If every number up to 99999 is taken, the loop ends with the
            ' plain name, which the existence check below then rejects.
            For K = 2 To 99999
                ' The base name is reset on each pass because Ziel_Short is only extended once a
                ' free number is found.
                Ziel_Short = "Neues ZIP-Archiv"
                If Form2.lang.Text = "1" Then
                    Ziel_Short = "New ZIP archive"
                End If
                Dim Kopie_2 As Integer = -1

                If Form2.Fenster.Text = "2" Then
                    ' Str(K) gives a leading space for positive numbers, e.g. " 2"; taking the
                    ' rightmost Len-1 characters leaves "2".
                    Kopie_2 = FileLen(Form2.Location_b.Text & Ziel_Short & " (" & Strings.Right(Str(K), Len(Str(K)) - 1) & ").zip")
                Else
                    Kopie_2 = FileLen(Form2.Location.Text & Ziel_Short & " (" & Strings.Right(Str(K), Len(Str(K)) - 1) & ").zip")
                End If

                If Kopie_2 = -1 Then
                    Ziel_Short = Ziel_Short & " (" & Strings.Right(Str(K), Len(Str(K)) - 1) & ")"
                    Exit For
                End If
            Next K
        End If

        Ziel_Short = Ziel_Short & ".zip"

        ' The name is checked again with the extension added; -1 means it is still free and the
        ' copy may go ahead.
        Dim Ziel_Kopie_Short As Integer = -1

        If Form2.Fenster.Text = "2" Then
            Ziel_Kopie_Short = FileLen(Form2.Location_b.Text & Ziel_Short)
        Else
            Ziel_Kopie_Short = FileLen(Form2.Location.Text & Ziel_Short)
        End If

        If Ziel_Kopie_Short = -1 Then
            Dim Ziel As String = ""

            If Form2.Fenster.Text = "2" Then
                Ziel = Form2.Location_b.Text & Ziel_Short
            Else
                Ziel = Form2.Location.Text & Ziel_Short
            End If

            ' Clearing Err here lets the check after the copy see only errors raised by the stream
            ' steps.
            Err.Clear()
            Dim ZIP_Datei As New System.IO.FileStream(My.Application.Info.DirectoryPath & "\zip", System.IO.FileMode.Open, System.IO.FileAccess.Read)
            ' FileMode.Create overwrites a file of this name if one appeared since the check.
            Dim ZIP_Ziel As New System.IO.FileStream(Ziel, System.IO.FileMode.Create)
            ' VB array bounds are upper indexes, so this holds Length + 1 bytes. The file is read
            ' into positions starting at 1 and written back from position 1, so the target
            ' receives the same bytes in the same order.
            Dim data(ZIP_Datei.Length) As Byte
            ZIP_Datei.Read(data, 1, FileLen(My.Application.Info.DirectoryPath & "\zip"))
            ZIP_Ziel.Write(data, 1, FileLen(My.Application.Info.DirectoryPath & "\zip"))
            ZIP_Datei.Close()
            ZIP_Ziel.Close()
            ' Any error raised while opening, reading, writing or closing the streams leads to the
            ' target being deleted.
            If Err.Number <> 0 Then
                My.Computer.FileSystem.DeleteFile(Ziel)
            End If
        Else
            Me.Cursor = Cursors.Arrow
            If Form2.lang.Text = "1" Then
                MsgBox("The ZIP archive could not be created.", MsgBoxStyle.Critical, "Create New ZIP archive")
            Else
                MsgBox("Das ZIP-Archiv konnte nicht erstellt werden.", MsgBoxStyle.Critical, "Neues ZIP-Archiv erstellen")
            End If
            Exit Sub
        End If

        ' Errors are not raised here. A copy that failed has been deleted above, so the file
        ' being present afterwards proves that the copy worked.
        Dim Ziel_Kopie_Short_2 As Integer = 0

        If Form2.Fenster.Text = "2" Then
            If Not My.Computer.FileSystem.FileExists(Form2.Location_b.Text & Ziel_Short) Then
                Ziel_Kopie_Short_2 = 1
            End If
        Else
            If Not My.Computer.FileSystem.FileExists(Form2.Location.Text & Ziel_Short) Then
                Ziel_Kopie_Short_2 = 1
            End If
        End If

        If Ziel_Kopie_Short_2 = 1 Then
            Me.Cursor = Cursors.Arrow
            If Form2.lang.Text = "1" Then
                MsgBox("The ZIP archive could not be created.", MsgBoxStyle.Critical, "Create New ZIP archive")
            Else
                MsgBox("Das ZIP-Archiv konnte nicht erstellt werden.", MsgBoxStyle.Critical, "Neues ZIP-Archiv erstellen")
            End If
        Else
            ' EinlesenLokal is called before the search so that the pane's list can contain the
            ' new archive. The loop then scrolls to and selects the first item whose text equals
            ' the full file name, including ".zip".
            EinlesenLokal()
            If Form2.Fenster.Text = "2" Then
                For c = 0 To ListView2.Items.Count - 1
                    If ListView2.Items(c).Text = Ziel_Short Then
                        ListView2.EnsureVisible(c)
                        ListView2.Items(c).Selected = True
                        Exit For
                    End If
                Next c
            Else
                For c = 0 To ListView1.Items.Count - 1
                    If ListView1.Items(c).Text = Ziel_Short Then
                        ListView1.EnsureVisible(c)
                        ListView1.Items(c).Selected = True
                        Exit For
                    End If
                Next c
            End If
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    ''' <summary>
    ''' Refuses to create a folder on a drive reported as optical; otherwise it initializes the
    ''' new-folder dialog Form40 and shows it modally.
    ''' </summary>
    Sub OrdnerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OrdnerToolStripMenuItem.Click
        On Error Resume Next

        checkHideMenu()

        Dim Temp As String = ""

        If Form2.Fenster.Text = "2" Then
            Temp = Form2.Location_b.Text
        Else
            Temp = Form2.Location.Text
        End If
        ' Only the first two characters are passed, the drive letter and colon, such as "D:" from
        ' "D:\Data\". The result comes back through Form2.isOptical.Text.
        checkIfOptical(Strings.Left(Temp, 2))

        If Form2.isOptical.Text = "1" Then
            Me.Cursor = Cursors.Arrow
            If Form2.lang.Text = "1" Then
                MsgBox("This drive Is read-only.", MsgBoxStyle.Critical, "New Folder")
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Critical, "Neuer Ordner")
            End If
        Else
            Form40.Close()
            Form40.initForm()
            Form40.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Prepares the attribute dialog Form17 from the active pane's selection. It sets a label
    ''' naming the single item or giving the count, and presets check boxes from that item's
    ''' attributes.
    ''' </summary>
    Private Sub AttributeÄndernToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AttributeÄndernToolStripMenuItem.Click
        On Error Resume Next

        checkHideMenu()

        ' prepareFileOPsMini runs before the selection is read.
        prepareFileOPsMini()
        Dim temp As String = ""
        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count = 0 Then Exit Sub
            ' A selection consisting only of the parent entry ".." is not a real object and ends
            ' the command; ".." inside a larger selection is not filtered here.
            If ListView2.SelectedItems.Count = 1 And ListView2.SelectedItems(0).Text = ".." Then Exit Sub
            temp = Form2.Location_b.Text
        Else
            If ListView1.SelectedItems.Count = 0 Then Exit Sub
            If ListView1.SelectedItems.Count = 1 And ListView1.SelectedItems(0).Text = ".." Then Exit Sub
            temp = Form2.Location.Text
        End If

        checkIfOptical(Strings.Left(temp, 2))

        If Form2.isOptical.Text = "1" Then
            Me.Cursor = Cursors.Arrow
            If Form2.lang.Text = "1" Then
                MsgBox("This drive Is read-only.", MsgBoxStyle.Critical, "Change Attributes")
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Critical, "Attribute ändern")
            End If
        Else

            Dim datei As String
            Dim anzahl As Integer = 0

            If Form2.Fenster.Text = "2" Then
                anzahl = ListView2.SelectedItems.Count
                ' Only the first selected item's path is kept, and attributes are read from it
                ' only when exactly one item is selected.
                datei = Form2.Location_b.Text & ListView2.SelectedItems(0).Text
                If anzahl = 1 Then
                    If Form2.lang.Text = "1" Then
                        Form17.Label4.Text = "Selected object " & ListView2.SelectedItems(0).Text
                    Else
                        Form17.Label4.Text = "Ausgewähltes Objekt " & ListView2.SelectedItems(0).Text
                    End If
                End If
                If anzahl > 1 Then
                    If Form2.lang.Text = "1" Then
                        Form17.Label4.Text = anzahl.ToString & " objects selected"
                    Else
                        Form17.Label4.Text = anzahl.ToString & " Objekte ausgewählt"
                    End If
                End If
            Else
                anzahl = ListView1.SelectedItems.Count
                datei = Form2.Location.Text & ListView1.SelectedItems(0).Text
                If anzahl = 1 Then
                    If Form2.lang.Text = "1" Then
                        Form17.Label4.Text = "Selected object " & ListView1.SelectedItems(0).Text
                    Else
                        Form17.Label4.Text = "Ausgewähltes Objekt " & ListView1.SelectedItems(0).Text
                    End If
                End If
                If anzahl > 1 Then
                    If Form2.lang.Text = "1" Then
                        Form17.Label4.Text = anzahl.ToString & " objects selected"
                    Else
                        Form17.Label4.Text = anzahl.ToString & " Objekte ausgewählt"
                    End If
                End If
            End If

            ' GetAttr returns a sum of flag values: 1 sets s, 2 sets h, 4 sets v and 32 sets n.
            ' Sixteen is ignored, so folders map the same as files. For example, 35 = 32 + 2 + 1
            ' sets s, h and n. All other flags are masked off before the value is compared below.
            Dim Attr As Integer = 0
            If anzahl = 1 Then
                ' Another example of the mask: a raw value of 48 (32 + 16) becomes 32, which sets
                ' only n.
                Attr = GetAttr(datei) And 39
                Dim n As Integer = 0
                Dim h As Integer = 0
                Dim s As Integer = 0
                Dim v As Integer = 0

                If Attr = 1 Then
                    s = 1
                End If
                If Attr = 2 Then
                    h = 1
                End If
                If Attr = 3 Then
                    s = 1
                    h = 1
                End If
                If Attr = 4 Then
                    v = 1
                End If
                If Attr = 5 Then
                    v = 1
                    s = 1
                End If
                If Attr = 6 Then
                    v = 1
                    h = 1
                End If
                If Attr = 7 Then
                    v = 1
                    s = 1
                    h = 1
                End If
                If Attr = 17 Then
                    s = 1
                End If
                If Attr = 18 Then
                    h = 1
                End If
                If Attr = 19 Then
                    s = 1
                    h = 1
                End If
                If Attr = 20 Then
                    v = 1
                End If
                If Attr = 21 Then
                    v = 1
                    s = 1
                End If
                If Attr = 22 Then
                    v = 1
                    h = 1
                End If
                If Attr = 23 Then
                    v = 1
                    s = 1
                    h = 1
                End If

                If Attr = 32 Then
                    n = 1
                End If
                If Attr = 33 Then
                    s = 1
                    n = 1
                End If
                If Attr = 34 Then
                    h = 1
                    n = 1
                End If
                If Attr = 35 Then
                    s = 1
                    h = 1
                    n = 1
                End If
                If Attr = 36 Then
                    v = 1
                    n = 1
                End If
                If Attr = 37 Then
                    v = 1
                    s = 1
                    n = 1
                End If
                If Attr = 38 Then
                    v = 1
                    h = 1
                    n = 1
                End If
                If Attr = 39 Then
                    v = 1
                    s = 1
                    h = 1
                    n = 1
                End If

                ' All seven boxes are cleared first, and only boxes 1 to 4 are set from the
                ' attributes, so boxes 5 to 7 are left unchecked here.
                Form17.CheckBox1.Checked = False
                Form17.CheckBox2.Checked = False
                Form17.CheckBox3.Checked = False
                Form17.CheckBox4.Checked = False
                Form17.CheckBox5.Checked = False
                Form17.CheckBox6.Checked = False
                Form17.CheckBox7.Checked = False
                If s = 1 Then
                    Form17.CheckBox1.Checked = True
                End If
                If h = 1 Then
                    Form17.CheckBox2.Checked = True
                End If
                If v = 1 Then
                    Form17.CheckBox3.Checked = True
                End If
                If n = 1 Then
                    Form17.CheckBox4.Checked = True
                End If
            Else
                ' With several objects selected, no attributes are read and every box starts
                ' unchecked.
                Form17.CheckBox1.Checked = False
                Form17.CheckBox2.Checked = False
                Form17.CheckBox3.Checked = False
                Form17.CheckBox4.Checked = False
                Form17.CheckBox5.Checked = False
                Form17.CheckBox6.Checked = False
                Form17.CheckBox7.Checked = False
            End If

            ' initForm runs after the label and boxes are set, just before the modal dialog is
            ' shown.
            Form17.initForm()
            Form17.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Edits the single selected file through Bearbeiten. When the selection is not exactly one
    ''' file, it offers to start a new file instead.
    ''' </summary>
    Private Sub BearbeitenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BearbeitenToolStripMenuItem.Click
        On Error Resume Next

        checkHideMenu()

        ' Fehler becomes 1 when the first selected name is empty, when more than one item is
        ' selected, when the item is the parent entry "..", or when it is a folder.
        Dim Fehler As Integer = 0

        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems(0).Text = "" Then Fehler = 1
            If ListView2.SelectedItems.Count > 1 Then Fehler = 1
            If ListView2.SelectedItems(0).Text = ".." Then Fehler = 1
            Dim sourceElement As String
            sourceElement = Form2.Location_b.Text & ListView2.SelectedItems(0).Text
            If My.Computer.FileSystem.DirectoryExists(sourceElement) Then Fehler = 1
        Else
            If ListView1.SelectedItems(0).Text = "" Then Fehler = 1
            If ListView1.SelectedItems.Count > 1 Then Fehler = 1
            If ListView1.SelectedItems(0).Text = ".." Then Fehler = 1
            Dim sourceElement As String
            sourceElement = Form2.Location.Text & ListView1.SelectedItems(0).Text
            If My.Computer.FileSystem.DirectoryExists(sourceElement) Then Fehler = 1
        End If

        If Fehler = 1 Then
            Dim Frage As New Object

            If Form2.lang.Text = "1" Then
                Frage = MsgBox("You have not selected a file. Do you want to start a new file?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Edit")
            Else
                Frage = MsgBox("Sie haben keine Datei ausgewählt. Möchten Sie eine neue Datei beginnen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Bearbeiten")
            End If

            If Frage = MsgBoxResult.Yes Then
                ' Answering Yes reuses the handler of the new-file-with-editor menu item, passing
                ' this form as sender.
                DateiMitEditorToolStripMenuItem_Click(Me, e)
            End If
        Else
            Bearbeiten()
        End If
    End Sub

    ''' <summary>
    ''' Requires at least one selected item in the active pane, then initializes and shows the MD5
    ''' dialog Form19.
    ''' </summary>
    Private Sub MD5ZeigenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MD5ZeigenToolStripMenuItem.Click
        On Error Resume Next

        checkHideMenu()

        prepareFileOPsMini()

        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count = 0 Then
                If Form2.lang.Text = "1" Then
                    MsgBox("First select a file Or several files.", MsgBoxStyle.Information, "Show MD5")
                Else
                    MsgBox("Wählen Sie zuerst eine Datei oder mehrere Dateien aus.", MsgBoxStyle.Information, "MD5 zeigen")
                End If
                Exit Sub
            End If
        Else
            If ListView1.SelectedItems.Count = 0 Then
                If Form2.lang.Text = "1" Then
                    MsgBox("First select a file Or several files.", MsgBoxStyle.Information, "Show MD5")
                Else
                    MsgBox("Wählen Sie zuerst eine Datei oder mehrere Dateien aus.", MsgBoxStyle.Information, "MD5 zeigen")
                End If
                Exit Sub
            End If
        End If

        Form19.initForm()
        Form19.ShowDialog()
    End Sub

    ''' <summary>
    ''' Fills the two path boxes of the compare dialog Form18 and shows it. Both boxes are cleared
    ''' first, so a box stays empty when its selection is missing or is not an existing file;
    ''' FileExists is false for folders.
    ''' </summary>
    Private Sub DateienvergleichenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DateienvergleichenToolStripMenuItem.Click
        On Error Resume Next

        Form18.TextBox1.Text = ""
        Form18.TextBox2.Text = ""

        Dim count As Integer = 0

        ' When the second pane is shown and the active pane has two items selected while the other
        ' has none, both boxes are filled from the active pane, and count becomes 1.
        If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
            If Form2.Fenster.Text = "2" Then
                If ListView1.SelectedItems.Count = 0 And ListView2.SelectedItems.Count = 2 Then
                    If My.Computer.FileSystem.FileExists(Form2.Location_b.Text & ListView2.SelectedItems(0).Text) Then
                        Form18.TextBox1.Text = Form2.Location_b.Text & ListView2.SelectedItems(0).Text
                    End If
                    If My.Computer.FileSystem.FileExists(Form2.Location_b.Text & ListView2.SelectedItems(1).Text) Then
                        Form18.TextBox2.Text = Form2.Location_b.Text & ListView2.SelectedItems(1).Text
                    End If
                    count = 1
                End If
            Else
                If ListView2.SelectedItems.Count = 0 And ListView1.SelectedItems.Count = 2 Then
                    If My.Computer.FileSystem.FileExists(Form2.Location.Text & ListView1.SelectedItems(0).Text) Then
                        Form18.TextBox1.Text = Form2.Location.Text & ListView1.SelectedItems(0).Text
                    End If
                    If My.Computer.FileSystem.FileExists(Form2.Location.Text & ListView1.SelectedItems(1).Text) Then
                        Form18.TextBox2.Text = Form2.Location.Text & ListView1.SelectedItems(1).Text
                    End If
                    count = 1
                End If
            End If
            ' Otherwise the first selected item of each pane is used: the first pane goes to
            ' TextBox1 and the second to TextBox2, whichever pane is active.
            If count = 0 Then
                If My.Computer.FileSystem.FileExists(Form2.Location.Text & ListView1.SelectedItems(0).Text) Then
                    Form18.TextBox1.Text = Form2.Location.Text & ListView1.SelectedItems(0).Text
                End If
                If My.Computer.FileSystem.FileExists(Form2.Location_b.Text & ListView2.SelectedItems(0).Text) Then
                    Form18.TextBox2.Text = Form2.Location_b.Text & ListView2.SelectedItems(0).Text
                End If
            End If
        Else
            ' With only one pane shown, TextBox1 gets the first selected item of ListView1, and
            ' TextBox2 gets the second one when exactly two are selected.
            If My.Computer.FileSystem.FileExists(Form2.Location.Text & ListView1.SelectedItems(0).Text) Then
                Form18.TextBox1.Text = Form2.Location.Text & ListView1.SelectedItems(0).Text
            End If
            If ListView1.SelectedItems.Count = 2 Then
                If My.Computer.FileSystem.FileExists(Form2.Location.Text & ListView1.SelectedItems(1).Text) Then
                    Form18.TextBox2.Text = Form2.Location.Text & ListView1.SelectedItems(1).Text
                End If
            End If
        End If

        ' checkHideMenu runs here, after the boxes are filled, whereas the other handlers call it
        ' first.
        checkHideMenu()

        Form18.initForm()
        Form18.ShowDialog()
    End Sub
End Class
