' Renames the files selected in the main window's list in one of three ways: one shared base name
' with running numbers, a change of letter case, or a new name for each file entered in Form29.
' Form2.Fenster picks which list and folder are used: Form1.ListView2 with Form2.Location_b, or
' Form1.ListView1 with Form2.Location. The same steps are written out once for each pair. The
' empty Load handler does not call initForm, which sets the language, the case options and the
' restored choices. Button1 applies the chosen mode, saves it, reloads Form1 through EinlesenLokal
' and closes this form, and abortIndv tells the code after a Form29 dialog whether that reload
' should happen.
Imports System.IO

Public Class Form42
    ''' <summary>
    ''' Set to 1 just before Form29 is shown and tested afterwards: 0 means reload Form1's listing,
    ''' 1 means skip the reload (and in LinkLabel1, keep this form open). It is declared without a
    ''' type, so it is an Object holding an Integer.
    ''' </summary>
    Dim abortIndv
    ''' <summary>
    ''' Has no access modifier, so it is Public and other forms can call it to clear the flag while
    ''' Form29 is open.
    ''' </summary>
    Sub unsetAbortIndv()
        abortIndv = 0
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub
    ''' <summary>
    ''' Applies the selected rename mode to every selected item. Errors do not stop the loop because
    ''' of On Error Resume Next; each failure is caught by checking Err.Number right after a Rename,
    ''' and one message is shown at the end.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim nr_file, test As String, extension As String
        Dim prev_no As Integer
        Dim rename_err As Integer
        On Error Resume Next
        ' Case mode does nothing without a chosen case option. The form stays open and no setting
        ' is changed.
        If RadioButton2.Checked = True And ComboBox1.Text = "" Then Exit Sub

        ' The leading-zeros setting is deleted first, so an unchecked box leaves no value and
        ' initForm reads its default of 0.
        DeleteSetting("Operation Center x64 Platform", "Settings", "Multi_Rename_Leading_Zeros")
        If CheckBox1.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Multi_Rename_Leading_Zeros", 1)
        End If

        ' Cleared here so that numbering and case modes always reach the Form1 reload at Finish.
        abortIndv = 0
        If RadioButton3.Checked = True Then
            abortIndv = 1
            ' The form is hidden instead of closed while Form29 is open, because Form29 reads this
            ' form's state and the selection in Form1.
            Me.Opacity = 0
            Form29.ListView1.Items.Clear()
            If Form2.Fenster.Text = "2" Then
                For i = 0 To Form1.ListView2.SelectedItems.Count - 1
                    ' Each row holds the current name in both columns, so Form29 starts with "new
                    ' name" equal to "old name".
                    Form29.ListView1.Items.Add(New ListViewItem(New String() {Form1.ListView2.SelectedItems(i).Text, Form1.ListView2.SelectedItems(i).Text}))
                Next
            Else
                For i = 0 To Form1.ListView1.SelectedItems.Count - 1
                    Form29.ListView1.Items.Add(New ListViewItem(New String() {Form1.ListView1.SelectedItems(i).Text, Form1.ListView1.SelectedItems(i).Text}))
                Next
            End If
            Form29.Text = "Individuell umbenennen"
            Form29.Label1.Text = "Legen Sie für jede Datei, die Sie umbenennen möchten, einen neuen Dateinamen fest." & vbCrLf & "Klicken Sie mit der Maus auf einen Eintrag oder drücken Sie die Leertaste, um ihn zu bearbeiten:"
            ' LabelEdit lets the user type a new name into each row; the reorder buttons 3 and 4
            ' are hidden and button 5 is shown for this mode.
            Form29.ListView1.LabelEdit = True
            Form29.Button3.Visible = False
            Form29.Button4.Visible = False
            Form29.Button5.Visible = True
            Form29.initForm()
            Form29.ShowDialog()
        Else
            ' prev_no is shared by all files in one run, so the numbers keep rising across the
            ' selection instead of restarting for each file.
            prev_no = 0
            rename_err = 0
            If Form2.Fenster.Text = "2" Then
                ' Numbering mode: the base name comes from TextBox1, and each file gets " (n)"
                ' plus its own extension.
                If RadioButton1.Checked = True Then
                    If TextBox1.Text = "" Then
                        If Form2.lang.Text = "1" Then
                            MsgBox("You must fill the field ""New file name"" before you can continue.", MsgBoxStyle.Information, Me.Text)
                        Else
                            MsgBox("Sie müssen das Feld ""Neuer Dateiname"" ausfüllen, bevor Sie fortfahren können.", MsgBoxStyle.Information, Me.Text)
                        End If
                        Exit Sub
                    End If
                    ' An empty format string gives plain digits. It stays empty when the count has
                    ' one digit, because the Select has no Case 1.
                    nr_file = ""
                    If CheckBox1.Checked = True Then
                        ' The pad width is the digit count of the selection size. For 37 files,
                        ' "37" has 2 digits, so the format is "D2" and file 5 becomes "Name (05)".
                        ' For 120 files the format is "D3", giving "Name (005)".
                        Select Case Len((Form1.ListView2.SelectedItems.Count).ToString)
                            Case 2
                                nr_file = "D2"
                            Case 3
                                nr_file = "D3"
                            Case 4
                                nr_file = "D4"
                            Case 5
                                nr_file = "D5"
                            Case 6
                                nr_file = "D6"
                            Case 7
                                nr_file = "D7"
                            Case 8
                                nr_file = "D8"
                            Case 9
                                nr_file = "D9"
                        End Select
                    End If
                    ' First pass: every selected file gets a "___" prefix. This frees the original
                    ' names before any final name is given, so a selected file already called
                    ' "Name (2).txt" cannot block the new name of another file.
                    For i = 0 To Form1.ListView2.SelectedItems.Count - 1
                        Rename(Form2.Location_b.Text & Form1.ListView2.SelectedItems(i).Text, Form2.Location_b.Text & "___" & Form1.ListView2.SelectedItems(i).Text)
                    Next
                    For i = 0 To Form1.ListView2.SelectedItems.Count - 1
                        extension = ""
                        ' Scans from the last character backwards to find the last dot, so only
                        ' the final extension is kept.
                        For x = Len(Form1.ListView2.SelectedItems(i).Text) To 1 Step -1
                            If Strings.Right(Strings.Left(Form1.ListView2.SelectedItems(i).Text, x), 1) = "." Then
                                ' For "a.b.txt" (length 7) the last dot is at x=4, so Right(7-4=3)
                                ' gives "txt" and extension becomes ".txt". A name without a dot
                                ' keeps extension "". A name ending in a dot gives ".".
                                extension = "." & Strings.Right(Form1.ListView2.SelectedItems(i).Text, Len(Form1.ListView2.SelectedItems(i).Text) - x)
                                Exit For
                            End If
                        Next
NextPv:

                        ' Jumping back to NextPv repeats this step until a free number is found.
                        prev_no = prev_no + 1
                        test = ""
                        ' Attribute mask 23 adds up read-only, hidden, system and directory, so
                        ' Dir also finds hidden files and folders. The ".*" pattern means a number
                        ' counts as taken when any file with that base and number exists, whatever
                        ' its extension.
                        test = Dir(Form2.Location_b.Text & TextBox1.Text & " (" & prev_no.ToString(nr_file) & ").*", 23)
                        ' A match means "Name (n)" is taken, so the next number is tried. Existing
                        ' files such as "Name (1).jpg" and "Name (2).doc" make the first renamed
                        ' file "Name (3)".
                        If test <> "" Then GoTo NextPv
                        Err.Clear()
                        ' Renames from the temporary "___" name to the final numbered name.
                        Rename(Form2.Location_b.Text & "___" & Form1.ListView2.SelectedItems(i).Text, Form2.Location_b.Text & TextBox1.Text & " (" & prev_no.ToString(nr_file) & ")" & extension)
                        ' If the final rename fails, the file is put back to its original name so
                        ' that no "___" name is left behind. The number it took is not reused.
                        If Err.Number > 0 Then
                            rename_err = 1
                            Rename(Form2.Location_b.Text & "___" & Form1.ListView2.SelectedItems(i).Text, Form2.Location_b.Text & Form1.ListView2.SelectedItems(i).Text)
                        End If
                    Next
                    SaveSetting("Operation Center x64 Platform", "Settings", "Multi_Rename_Option", 0)
                Else
                    ' Case mode: each selected file is renamed in place to a case-converted copy
                    ' of its own name.
                    For i = 0 To Form1.ListView2.SelectedItems.Count - 1
                        Err.Clear()
                        ' Both the German and the English item texts are checked, because initForm
                        ' fills the combo in only one language and the saved setting holds the
                        ' displayed text.
                        If ComboBox1.Text = "Dateinamen komplett großschreiben" Or ComboBox1.Text = "Covert to Upper Case" Then
                            Rename(Form2.Location_b.Text & Form1.ListView2.SelectedItems(i).Text, Form2.Location_b.Text & UCase(Form1.ListView2.SelectedItems(i).Text))
                        End If
                        If ComboBox1.Text = "Dateinamen komplett kleinschreiben" Or ComboBox1.Text = "Covert to Lower Case" Then
                            Rename(Form2.Location_b.Text & Form1.ListView2.SelectedItems(i).Text, Form2.Location_b.Text & LCase(Form1.ListView2.SelectedItems(i).Text))
                        End If
                        If ComboBox1.Text = "Nur den ersten Buchstaben großschreiben" Or ComboBox1.Text = "Covert first letter to Upper Case" Then
                            ' First letter in upper case, the rest in lower case: "mY FILE.TXT"
                            ' becomes "My file.txt". The extension is lowered too.
                            Rename(Form2.Location_b.Text & Form1.ListView2.SelectedItems(i).Text, Form2.Location_b.Text & UCase(Strings.Left(Form1.ListView2.SelectedItems(i).Text, 1)) & LCase(Strings.Right(Form1.ListView2.SelectedItems(i).Text, Len(Form1.ListView2.SelectedItems(i).Text) - 1)))
                        End If
                        ' Err was cleared at the top of this iteration, so this only sees an error
                        ' from this file's rename.
                        If Err.Number > 0 Then
                            rename_err = 1
                        End If
                    Next
                    ' Saves the text shown, not an index, so initForm can put it back into
                    ' ComboBox1.Text.
                    SaveSetting("Operation Center x64 Platform", "Settings", "Multi_Rename", ComboBox1.Text)
                    SaveSetting("Operation Center x64 Platform", "Settings", "Multi_Rename_Option", 1)
                End If
            Else
                ' Same numbering steps as the ListView2 branch, using ListView1 and
                ' Form2.Location.
                If RadioButton1.Checked = True Then
                    If TextBox1.Text = "" Then
                        If Form2.lang.Text = "1" Then
                            MsgBox("You must fill the field ""New file name"" before you can continue.", MsgBoxStyle.Information, Me.Text)
                        Else
                            MsgBox("Sie müssen das Feld ""Neuer Dateiname"" ausfüllen, bevor Sie fortfahren können.", MsgBoxStyle.Information, Me.Text)
                        End If
                        Exit Sub
                    End If
                    nr_file = ""
                    If CheckBox1.Checked = True Then
                        Select Case Len((Form1.ListView1.SelectedItems.Count).ToString)
                            Case 2
                                nr_file = "D2"
                            Case 3
                                nr_file = "D3"
                            Case 4
                                nr_file = "D4"
                            Case 5
                                nr_file = "D5"
                            Case 6
                                nr_file = "D6"
                            Case 7
                                nr_file = "D7"
                            Case 8
                                nr_file = "D8"
                            Case 9
                                nr_file = "D9"
                        End Select
                    End If
                    For i = 0 To Form1.ListView1.SelectedItems.Count - 1
                        Rename(Form2.Location.Text & Form1.ListView1.SelectedItems(i).Text, Form2.Location.Text & "___" & Form1.ListView1.SelectedItems(i).Text)
                    Next
                    For i = 0 To Form1.ListView1.SelectedItems.Count - 1
                        extension = ""
                        For x = Len(Form1.ListView1.SelectedItems(i).Text) To 1 Step -1
                            If Strings.Right(Strings.Left(Form1.ListView1.SelectedItems(i).Text, x), 1) = "." Then
                                extension = "." & Strings.Right(Form1.ListView1.SelectedItems(i).Text, Len(Form1.ListView1.SelectedItems(i).Text) - x)
                                Exit For
                            End If
                        Next
NextPz:

                        prev_no = prev_no + 1
                        test = ""
                        test = Dir(Form2.Location.Text & TextBox1.Text & " (" & prev_no.ToString(nr_file) & ").*", 23)
                        If test <> "" Then GoTo NextPz
                        Err.Clear()
                        Rename(Form2.Location.Text & "___" & Form1.ListView1.SelectedItems(i).Text, Form2.Location.Text & TextBox1.Text & " (" & prev_no.ToString(nr_file) & ")" & extension)
                        If Err.Number > 0 Then
                            rename_err = 1
                            Rename(Form2.Location.Text & "___" & Form1.ListView1.SelectedItems(i).Text, Form2.Location.Text & Form1.ListView1.SelectedItems(i).Text)
                        End If
                    Next
                    SaveSetting("Operation Center x64 Platform", "Settings", "Multi_Rename_Option", 0)
                Else
                    ' Same case conversion as the ListView2 branch, using ListView1 and
                    ' Form2.Location.
                    For i = 0 To Form1.ListView1.SelectedItems.Count - 1
                        Err.Clear()
                        If ComboBox1.Text = "Dateinamen komplett großschreiben" Or ComboBox1.Text = "Covert to Upper Case" Then
                            Rename(Form2.Location.Text & Form1.ListView1.SelectedItems(i).Text, Form2.Location.Text & UCase(Form1.ListView1.SelectedItems(i).Text))
                        End If
                        If ComboBox1.Text = "Dateinamen komplett kleinschreiben" Or ComboBox1.Text = "Covert to Lower Case" Then
                            Rename(Form2.Location.Text & Form1.ListView1.SelectedItems(i).Text, Form2.Location.Text & LCase(Form1.ListView1.SelectedItems(i).Text))
                        End If
                        If ComboBox1.Text = "Nur den ersten Buchstaben großschreiben" Or ComboBox1.Text = "Covert first letter to Upper Case" Then
                            Rename(Form2.Location.Text & Form1.ListView1.SelectedItems(i).Text, Form2.Location.Text & UCase(Strings.Left(Form1.ListView1.SelectedItems(i).Text, 1)) & LCase(Strings.Right(Form1.ListView1.SelectedItems(i).Text, Len(Form1.ListView1.SelectedItems(i).Text) - 1)))
                        End If
                        If Err.Number > 0 Then
                            rename_err = 1
                        End If
                    Next
                    SaveSetting("Operation Center x64 Platform", "Settings", "Multi_Rename", ComboBox1.Text)
                    SaveSetting("Operation Center x64 Platform", "Settings", "Multi_Rename_Option", 1)
                End If
            End If
            ' Shows one message for the whole run, however many files failed. It does not say
            ' which files failed.
            If rename_err = 1 Then
                If Form2.lang.Text = "1" Then
                    MsgBox("An error occurred.", vbOKOnly + MsgBoxStyle.Critical, Me.Text)
                Else
                    MsgBox("Es trat ein Fehler auf.", vbOKOnly + MsgBoxStyle.Critical, Me.Text)
                End If
            End If
        End If
Finish:
        ' After the Form29 path, abortIndv is still 1 unless it was cleared through unsetAbortIndv
        ' during the dialog, and only then is Form1's listing reloaded.
        If abortIndv = 0 Then
            Form1.EinlesenLokal()
        End If
        Me.Close()
    End Sub
    ''' <summary>
    ''' Prepares the form before it is shown: English texts when lang is "1", combo items in the
    ''' current language, colours from Form64, and the mode and options from the last run.
    ''' </summary>
    Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Me.Text = "Rename"
            Button2.Text = "Cancel"
            CheckBox1.Text = "&Use leading zeros"
            Label1.Text = "New file name (without extension):"
            LinkLabel1.Text = "Individual order"
            RadioButton1.Text = "&Uniform name and numbering"
            RadioButton2.Text = "&Unify upper and lower case"
            RadioButton3.Text = "&Individual rename"
        End If
        ' Cleared first so that repeated calls do not add the three items again.
        ComboBox1.Items.Clear()
        If Form2.lang.Text = "1" Then
            ComboBox1.Items.Add("Covert to Upper Case")
            ComboBox1.Items.Add("Covert to Lower Case")
            ComboBox1.Items.Add("Covert first letter to Upper Case")
            ' When no choice has been saved yet, the first option in the current language is used.
            ComboBox1.Text = GetSetting("Operation Center x64 Platform", "Settings", "Multi_Rename", "Covert to Upper Case")
        Else
            ComboBox1.Items.Add("Dateinamen komplett großschreiben")
            ComboBox1.Items.Add("Dateinamen komplett kleinschreiben")
            ComboBox1.Items.Add("Nur den ersten Buchstaben großschreiben")
            ComboBox1.Text = GetSetting("Operation Center x64 Platform", "Settings", "Multi_Rename", "Dateinamen komplett großschreiben")
        End If
        ' When Form64's isOn flag is "1", this form takes its back colour and the link is shown in
        ' a light colour that stays readable on it.
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
            LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
        End If
        ' Setting the combo text can fire SelectedIndexChanged, which checks RadioButton2. The
        ' saved mode is therefore restored after this line, so it wins.
        ComboBox1.Text = GetSetting("Operation Center x64 Platform", "Settings", "Multi_Rename", ComboBox1.Text)
        ' Option values: 0 = numbering, 1 = case, 2 = individual. Any other stored value leaves
        ' the radio buttons as they are.
        If GetSetting("Operation Center x64 Platform", "Settings", "Multi_Rename_Option", 0) = 0 Then
            RadioButton1.Checked = True
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Multi_Rename_Option", 0) = 1 Then
            RadioButton2.Checked = True
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Multi_Rename_Option", 0) = 2 Then
            RadioButton3.Checked = True
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Multi_Rename_Leading_Zeros", 0) = 1 Then
            CheckBox1.Checked = True
        End If

        ' A one-shot timer moves focus to RadioButton1 after the form is shown, because focus
        ' cannot be set before that.
        Timer1.Enabled = True
    End Sub
    Private Sub TextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next
        TextBox1.SelectAll()
    End Sub
    Private Sub HilfeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' Starts the help program from the application folder with a switch. Shell does not wait
        ' for it to finish, so the wait cursor shows only briefly.
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help32")
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Lets the user set the order in Form29 before numbering. It needs a base name in TextBox1,
    ''' just as Button1 does.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            ' Forces numbering mode, since reordering only matters there.
            RadioButton1.Checked = True
            If TextBox1.Text = "" Then
                If Form2.lang.Text = "1" Then
                    MsgBox("You must fill the field ""New file name"" before you can continue.", MsgBoxStyle.Information, Me.Text)
                Else
                    MsgBox("Sie müssen das Feld ""Neuer Dateiname"" ausfüllen, bevor Sie fortfahren können.", MsgBoxStyle.Information, Me.Text)
                End If
            Else
                abortIndv = 1
                Me.Opacity = 0
                Form29.ListView1.Items.Clear()
                If Form2.Fenster.Text = "2" Then
                    For i = 0 To Form1.ListView2.SelectedItems.Count - 1
                        Form29.ListView1.Items.Add(New ListViewItem(New String() {Form1.ListView2.SelectedItems(i).Text, Form1.ListView2.SelectedItems(i).Text}))
                    Next
                Else
                    For i = 0 To Form1.ListView1.SelectedItems.Count - 1
                        Form29.ListView1.Items.Add(New ListViewItem(New String() {Form1.ListView1.SelectedItems(i).Text, Form1.ListView1.SelectedItems(i).Text}))
                    Next
                End If
                ' Called after the rows are filled, so Form29 can work on the list before it is
                ' shown.
                Form29.updateEntries()
                Form29.Text = "Individuelle Reihenfolge festlegen"
                Form29.Label1.Text = "Hier können Sie die Dateien einheitlich benennen und durchnummerieren." & vbCrLf & "Wählen Sie eine Datei aus und verschieben Sie sie nach oben oder unten, um die Reihenfolge anzupassen:"
                ' In this mode the names cannot be edited; the up and down buttons 3 and 4 are
                ' shown instead of button 5.
                Form29.ListView1.LabelEdit = False
                Form29.Button5.Visible = False
                Form29.Button3.Visible = True
                Form29.Button4.Visible = True
                Form29.initForm()
                Form29.ShowDialog()
                ' If the flag was cleared during the dialog, Form29 completed the run, so Form1 is
                ' reloaded and this form closes. Otherwise the user cancelled there and this form
                ' is made visible again.
                If abortIndv = 0 Then
                    Form1.EinlesenLokal()
                    Me.Close()
                Else
                    Me.Opacity = 1
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Typing a base name selects numbering mode.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        On Error Resume Next
        RadioButton1.Checked = True
    End Sub
    ''' <summary>
    ''' Picking a case option selects case mode.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        On Error Resume Next
        RadioButton2.Checked = True
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Disabled first, so the focus change runs only once.
        Timer1.Enabled = False
        RadioButton1.Focus()
    End Sub
    ''' <summary>
    ''' The CheckedChanged handlers enable only the controls used by the checked mode. Each acts
    ''' only when its button becomes checked, and the newly checked button's handler sets all four
    ''' controls.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        On Error Resume Next
        If RadioButton3.Checked = True Then
            Label1.Enabled = False
            LinkLabel1.Enabled = False
            CheckBox1.Enabled = False
            ComboBox1.Enabled = False
        End If
    End Sub
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        On Error Resume Next
        If RadioButton2.Checked = True Then
            Label1.Enabled = False
            LinkLabel1.Enabled = False
            CheckBox1.Enabled = False
            ComboBox1.Enabled = True
        End If
    End Sub
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        On Error Resume Next
        If RadioButton1.Checked = True Then
            Label1.Enabled = True
            LinkLabel1.Enabled = True
            ' Leading zeros apply only when the selection size has two or more digits, so the box
            ' is enabled only for more than 9 items. This matches the D2 to D9 formats in Button1.
            CheckBox1.Enabled = False
            If Form2.Fenster.Text = "2" Then
                If Form1.ListView2.SelectedItems.Count > 9 Then CheckBox1.Enabled = True
            Else
                If Form1.ListView1.SelectedItems.Count > 9 Then CheckBox1.Enabled = True
            End If
            ComboBox1.Enabled = False
        End If
    End Sub
    Private Sub Form42_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
