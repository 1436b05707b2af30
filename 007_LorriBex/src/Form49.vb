''' <summary>
''' A dialog that checks a single folder name typed by the user and creates that folder under the
''' path held in Form4.Location.Text. Call initForm before showing it: it clears the box, restores
''' the "change to new folder" checkbox from the registry, switches captions to English when
''' Form4.lang.Text is "1", and starts Timer1 so the text box gets focus. Button1 saves the checkbox
''' choice, rejects unsuitable names, creates the folder, and then has Form3 reload either the new
''' folder or the drive list.
''' </summary>
Public Class Form49


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        On Error Resume Next

        Me.Close()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        On Error Resume Next

        If CheckBox1.Checked = True Then
            ' The preference is saved before any validation, so it persists even when the name is
            ' rejected; clearing it deletes the value, which initForm then reads through its
            ' default of 0.
            SaveSetting("Operation Center x64 Platform", "Settings", "Neuer_Ordner_Wechseln_zu", 1)
        Else
            DeleteSetting("Operation Center x64 Platform", "Settings", "Neuer_Ordner_Wechseln_zu")
        End If

        If TextBox1.Text = "" Or Strings.Left(TextBox1.Text, 1) = "\" Then
            If Form4.lang.Text = "1" Then
                MsgBox("Invalid specification.", MsgBoxStyle.Critical, "New Folder")
            Else
                MsgBox("Ungültige Angabe.", MsgBoxStyle.Critical, "Neuer Ordner")
            End If
            Exit Sub
        End If

        ' A second character of ":" (for example "C:x") marks a drive-qualified name, which cannot
        ' be appended to the current location.
        If Strings.Right(Strings.Left(TextBox1.Text, 2), 1) = ":" Then
            If Form4.lang.Text = "1" Then
                MsgBox("Invalid specification.", MsgBoxStyle.Critical, "New Folder")
            Else
                MsgBox("Ungültige Angabe.", MsgBoxStyle.Critical, "Neuer Ordner")
            End If
            Exit Sub
        End If

        Dim i0 As Integer = Len(TextBox1.Text)
        Dim ii As Integer

        ' Left(text, ii) followed by Right(..., 1) yields the ii-th character, so any "/" or "\"
        ' is found; for ii = 0 the result is empty and matches nothing.
        For ii = 0 To i0

            If Strings.Right(Strings.Left(TextBox1.Text, ii), 1) = "/" Or Strings.Right(Strings.Left(TextBox1.Text, ii), 1) = "\" Then
                If Form4.lang.Text = "1" Then
                    MsgBox("It is not possible also to create subfolders in this step.", MsgBoxStyle.Critical, Me.Text)
                Else
                    MsgBox("Es ist nicht möglich, Unterordner direkt mitzuerstellen.", MsgBoxStyle.Critical, Me.Text)
                End If
                Exit Sub
            End If
        Next ii

        ' i acts as a flag; each InStr below sets it to 1 when its character occurs anywhere in
        ' the name.
        Dim x As Object, i As Integer
        i = 0

        x = 0
        x = InStr(" " & TextBox1.Text, "/", CompareMethod.Text)
        If x > 0 Then i = 1

        x = 0
        x = InStr(" " & TextBox1.Text, ":", CompareMethod.Text)
        If x > 0 Then i = 1

        x = 0
        x = InStr(" " & TextBox1.Text, "*", CompareMethod.Text)
        If x > 0 Then i = 1

        x = 0
        x = InStr(" " & TextBox1.Text, "?", CompareMethod.Text)
        If x > 0 Then i = 1

        x = 0
        x = InStr(" " & TextBox1.Text, "<", CompareMethod.Text)
        If x > 0 Then i = 1

        x = 0
        x = InStr(" " & TextBox1.Text, ">", CompareMethod.Text)
        If x > 0 Then i = 1

        x = 0
        x = InStr(" " & TextBox1.Text, "|", CompareMethod.Text)
        If x > 0 Then i = 1

        If i = 1 Then
            If Form4.lang.Text = "1" Then
                MsgBox("The name contains characters that are not allowed.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Der Name enthält nicht erlaubte Zeichen.", MsgBoxStyle.Critical, Me.Text)
            End If
            Exit Sub
        End If

        ' The path is built by plain concatenation with no separator added. When the folder
        ' already exists, the dialog stays open with the name selected so it can be edited.
        If System.IO.Directory.Exists(Form4.Location.Text & TextBox1.Text) = True Then
            If Form4.lang.Text = "1" Then
                MsgBox("A folder using this name already exists.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "New Folder")
            Else
                MsgBox("Es existiert bereits ein Ordner mit diesem Namen.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Neuer Ordner")
            End If
            TextBox1.SelectAll()
            TextBox1.Focus()
            Exit Sub
        End If

        ' On Error Resume Next swallows any MkDir failure, so the existence test below decides
        ' success.
        MkDir(Form4.Location.Text & TextBox1.Text)

        If System.IO.Directory.Exists(Form4.Location.Text & TextBox1.Text) = False Then
            If Form4.lang.Text = "1" Then
                MsgBox("The folder could not be created.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Der Ordner konnte nicht erstellt werden.", MsgBoxStyle.Critical, Me.Text)
            End If
        Else
            If CheckBox1.Checked = True Then
                ' The current location is extended by the bare name before Form3 re-reads it;
                ' otherwise only the drive listing is refreshed.
                Form4.Location.Text = Form4.Location.Text & TextBox1.Text
                Form3.EinlesenLokal()
            Else
                Form3.EinlesenLaufwerke()
            End If
            Me.Close()
        End If

    End Sub

    Private Sub TextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus

        On Error Resume Next

        TextBox1.SelectAll()

    End Sub

    Public Sub initForm()

        On Error Resume Next

        TextBox1.Text = ""

        ' The default of 0 means an absent setting leaves the checkbox unchecked.
        If GetSetting("Operation Center x64 Platform", "Settings", "Neuer_Ordner_Wechseln_zu", 0) = 1 Then
            CheckBox1.Checked = True
        Else
            CheckBox1.Checked = False
        End If

        ' Only the English case sets captions; otherwise they keep their existing text.
        If Form4.lang.Text = "1" Then
            Me.Text = "New Folder"
            CheckBox1.Text = "Change to new folder after creation"
            Button2.Text = "Cancel"
        End If

        If Form17.isOn.Text = "1" Then
            Me.BackColor = Form17.BackColor
        End If

        ' Focus is set from the timer rather than here, giving the form time to appear first.
        Timer1.Enabled = True

    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click

        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor

        ' Because Wait is False, the helper runs without blocking, so the cursor is restored at
        ' once.
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help26", AppWinStyle.NormalFocus, False, -1)

        Me.Cursor = Cursors.Arrow


    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        On Error Resume Next

        ' The timer disables itself first, so it fires only once per initForm.
        Timer1.Enabled = False
        TextBox1.Focus()

    End Sub

    Private Sub Form49_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
End Class
