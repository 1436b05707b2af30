''' <summary>
''' Holds the screen-capture options (destination folder, image format, and whether only a chosen
''' area is captured), all read from and written to the Visual Basic application settings.
''' Form21_Load restores the saved values, Button1_Click saves them and hands over to Form22, and
''' Button2_Click shows Form17 instead. Checking CheckBox1 goes through Timer1, which grabs the
''' primary screen and opens Form20 modally over Form19 to pick the area; Timer3 repeats that check
''' when the saved screen resolution no longer matches. The flags AusschnittNow and JPEGqualNow keep
''' the checkbox and format events from acting on the values Form21_Load restores.
''' </summary>
Public Class Form21
    ''' <summary>
    ''' Set to 1 on the first FormClosing and never reset, so every later closing event of this
    ''' instance returns at once.
    ''' </summary>
    Dim closingOnce = 0
    ''' <summary>
    ''' Stays 1 until the end of Form21_Load, so restoring the saved checkbox state there does not
    ''' start Timer1 and the area selection.
    ''' </summary>
    Dim AusschnittNow = 1
    ''' <summary>
    ''' Starts at 1, so the first format change only clears the flag instead of opening the JPEG
    ''' dialog; that change is normally the one Form21_Load causes by restoring the saved format
    ''' into the emptied list.
    ''' </summary>
    Dim JPEGqualNow = 1
    Private Sub Form21_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Under Mono Application.Exit raises FormClosing again; the close runs once.
        If closingOnce = 1 Then Exit Sub
        closingOnce = 1
        ' Every close of this form calls Application.Exit, except when Form17 has been shown
        ' again, as in Button2_Click.
        If Not Form17.Visible Then Application.Exit()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        ' Only a left click opens the folder picker; other mouse buttons do nothing.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Form1.lang.Text = "1" Then
                FolderBrowserDialog1.Description = "Select a destination folder:"
            Else
                FolderBrowserDialog1.Description = "Wählen Sie einen Ziel-Ordner aus:"
            End If
10:
            ' Label 10 is the retry point: choosing a read-only drive jumps back here and reopens
            ' the picker.
            If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim IO As String = FolderBrowserDialog1.SelectedPath
                ' Keeps folder values backslash-terminated like the Desktop default in
                ' Form21_Load; e.g. D:\Shots becomes D:\Shots\, while D:\ stays unchanged.
                If Microsoft.VisualBasic.Right(IO, 1) = "\" Then
                    'Nothing
                Else
                    IO = IO & "\"
                End If
                ' Only the first two characters, the drive part such as D:, are checked; Form1
                ' reports the result through isOptical.Text.
                Form1.checkIfOptical(Microsoft.VisualBasic.Left(IO, 2))
                If Form1.isOptical.Text = "1" Then
                    If Form1.lang.Text = "1" Then
                        MsgBox("The selected drive is read-only.", MsgBoxStyle.Critical, Me.Text)
                    Else
                        MsgBox("Das ausgewählte Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Critical, Me.Text)
                    End If
                    GoTo 10
                Else
                    TextBox1.Text = IO
                End If
            Else
                ' Cancelling the picker leaves TextBox1 unchanged.
                Exit Sub
            End If
        End If
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Hide()
        Form17.Show()
        ' Form17 must already be visible at this point, or the closing handler ends the
        ' application.
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        If CheckBox1.Checked = True Then
            ' RES1 is the resolution stored at the last area selection, formatted like 1920x1080.
            ' When nothing is stored, the default is the current resolution, so RES1 equals RES2
            ' and no question is asked.
            Dim RES1 As String = GetSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Cur_res", My.Computer.Screen.Bounds.Width.ToString & "x" & My.Computer.Screen.Bounds.Height.ToString)
            Dim RES2 As String = My.Computer.Screen.Bounds.Width.ToString & "x" & My.Computer.Screen.Bounds.Height.ToString
            If RES1 <> RES2 Then 'Select capture area with new resolution
                ' The new resolution is stored before asking, so after answering No the question
                ' does not return until the resolution changes again.
                SaveSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Cur_res", My.Computer.Screen.Bounds.Width.ToString & "x" & My.Computer.Screen.Bounds.Height.ToString)
                Dim Frage
                If Form1.lang.Text = "1" Then
                    Frage = MsgBox("The option " & Chr(34) & "Capture a specific area" & Chr(34) & " is activated. The screen resolution has been changed since the last use, so that the selected area may no longer be correct. Would you like to redefine the selection?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
                Else
                    Frage = MsgBox("Die Option " & Chr(34) & "Einen bestimmten Ausschnitt aufnehmen" & Chr(34) & " ist aktiviert. Seit der letzten Verwendung wurde die Bildschirmauflösung geändert, so dass der Ausschnitt möglicherweise nicht mehr gültig ist. Möchten Sie den Ausschnitt neu festlegen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
                End If
                If Frage = vbYes Then
                    ' Unchecking stops Timer1 through CheckBox1_CheckedChanged; the form stays
                    ' disabled until Timer3 checks the box again, which starts the area selection.
                    ' Restarting Timer3 resets its countdown, and nothing is saved in this pass.
                    CheckBox1.Checked = False
                    Me.Enabled = False
                    Timer3.Enabled = False
                    Timer3.Enabled = True
                    Exit Sub
                End If
            End If
        Else
            ' Without area capture, the stored resolution is removed, so the next time the option
            ' is enabled the comparison above falls back to the current resolution and does not
            ' prompt.
            DeleteSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Cur_res")
        End If
        SaveSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Dir", TextBox1.Text)
        SaveSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Format", ComboBox1.Text)
        If CheckBox1.Checked = True Then
            ' Stored as 1 and removed when off; Form21_Load reads it back with default 0.
            SaveSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Ausschnitt", 1)
        Else
            DeleteSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Ausschnitt")
        End If
        Me.Hide()
        Form22.Show()
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged
        On Error Resume Next
        If AusschnittNow = 1 Then
            Exit Sub
        End If
        Timer1.Enabled = False 'sonst kann es zu Fehlern kommen
        ' Checking only starts Timer1, so the screenshot is taken on a later tick after this event
        ' has returned.
        If CheckBox1.Checked = True Then
            Timer1.Enabled = True
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        On Error Resume Next
        If JPEGqualNow = 1 Then
            JPEGqualNow = 0
        ElseIf ComboBox1.Text = "JPEG (*.jpg,*.jpe,*.jpeg)" Then
            Form23.initForm()
            Form23.ShowDialog()
        End If
    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' Help comes from a separate executable in the application folder, started with the
        ' /help18 switch; the wait cursor covers only the Shell call.
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help18", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Timer1 is stopped first so it does not tick again while Form20 is shown modally below.
        Timer1.Enabled = False
        ' Records the resolution at selection time, which Button1_Click later compares with the
        ' current one.
        SaveSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Cur_res", My.Computer.Screen.Bounds.Width.ToString & "x" & My.Computer.Screen.Bounds.Height.ToString)
        'Take Screenshot
        Dim bounds As Rectangle
        Dim screenshot As System.Drawing.Bitmap
        ' Only the primary screen is captured, into a bitmap of its exact size, copied from its
        ' top-left corner.
        bounds = Screen.PrimaryScreen.Bounds
        screenshot = New System.Drawing.Bitmap(bounds.Width, bounds.Height)
        Using g As Graphics = Graphics.FromImage(screenshot)
            g.CopyFromScreen(0, 0, 0, 0, screenshot.Size)
        End Using
        'Show Screenshot
        Form19.BackgroundImage = screenshot
        Form20.Init()
        If Form1.lang.Text = "1" Then
            Form20.Label1.Text = " Make a selection or click into the image to use the full capture. "
        Else
            Form20.Label1.Text = " Wählen Sie einen Bildausschnitt oder klicken Sie in das Bild, um keinen Ausschnitt zu verwenden. "
        End If
        Form20.Form20_Resize(Me, e)
        Form19.Show()
        ' Form20 starts fully transparent, and its Timer2 is enabled before ShowDialog, which
        ' blocks until Form20 closes.
        Form20.Opacity = 0
        Form20.Timer2.Enabled = True
        Form20.ShowDialog()
    End Sub

    Private Sub Form21_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        On Error Resume Next
        Me.Icon = Form1.Icon
        ' Places the form 40 pixels in from the bottom-right corner of the working area; e.g. a
        ' 1920-wide work area at 0 and a 400-wide form gives Left 1480.
        Me.Left = My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width - Me.Width - 40
        Me.Top = My.Computer.Screen.WorkingArea.Top + My.Computer.Screen.WorkingArea.Height - Me.Height - 40
        ComboBox1.Items.Clear()

        ComboBox1.Items.Add("Bitmap (*.bmp)")
        ComboBox1.Items.Add("JPEG (*.jpg,*.jpe,*.jpeg)")
        ComboBox1.Items.Add("PNG (*.png)")

        ' Defaults are the Desktop folder with a trailing backslash and PNG.
        TextBox1.Text = GetSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Dir", FileIO.SpecialDirectories.Desktop & "\")
        ComboBox1.Text = GetSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Format", "PNG (*.png)")
        ' The stored flag comes back as text, so "1" is compared with 1 through Visual Basic
        ' conversion; a missing key yields the default 0.
        If GetSetting("Operation Center x64 Platform", "Settings", "Screen_Capture_Ausschnitt", 0) = 1 Then
            CheckBox1.Checked = True
        End If
        ' Only lang 1 replaces the labels with English; otherwise the texts already on the
        ' controls stay.
        If Form1.lang.Text = "1" Then
            Label1.Text = "Save images in this folder:"
            Label2.Text = "File format:"
            CheckBox1.Text = "Capture a specific area"
            LinkLabel1.Text = "select"
            Button2.Text = "Cancel"
        End If
        If Form60.isOn.Text = "1" Then
            'darkMode
            Me.BackColor = Form60.BackColor 'Gleiche Farbe wie Form60.
            LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
        End If
        ' Cleared only after the checkbox has been restored, so from now on changes to it trigger
        ' the area selection.
        AusschnittNow = 0
        ' Timer2 moves the focus once, after loading has finished.
        Timer2.Enabled = True
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
        focusPanel.Focus() 'setzt Button1 nicht in Verwendung (Probe: Bildschirmfoto aufnehmen -> Enter -> Es kommt kein Bildausschnitt.)
    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        Timer3.Enabled = False 'sonst kann es zu Fehlern kommen
        ' Re-enables the form that Button1_Click disabled; checking the box then runs
        ' CheckBox1_CheckedChanged, which starts Timer1.
        Me.Enabled = True
        CheckBox1.Checked = True
    End Sub
End Class
