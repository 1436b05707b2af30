' An image-editing window that themes itself from stored settings, applies the selected filter on
' request and asks about saving when it closes. Load reads colors, design, font size and window
' placement through GetSetting and turns on two timers. Applying a filter goes through
' JetztAnwenden: it records an undo step, runs ApplyFilter, resets the sliders and sets Changes to
' 1, which FormClosing later reads to decide whether to ask about saving. FormClosing stores the
' window placement, sets quitNow and exits the whole application, and quitNow makes the repeated
' close event return at once.
Partial Public Class Form29
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents dekorPanelBottom As System.Windows.Forms.Panel
    Friend WithEvents canvasFrame As System.Windows.Forms.Panel
    Friend WithEvents UndoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents undoImage As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' These are late-bound Object flags. JetztAnwenden sets Changes to 1 and FormClosing reads it.
    ''' quitNow becomes 1 just before Application.Exit. BlockThisTime is 1 while the TrackBars are
    ''' reset. lastFontArt records whether the 9-point font was applied (1) or not (0). oldTabHeight
    ''' keeps Button11's height as it was at load.
    ''' </summary>
    Dim lastFontArt, Changes, quitNow, BlockThisTime, oldTabHeight, Vorschau As Object
    ''' <summary>
    ''' JetztAnwenden compares this with "-90°" and "90°" to decide whether updateInfo runs after
    ''' the filter.
    ''' </summary>
    Dim FilterSelected As String

    Private Sub Form29_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Any error, for example a failed settings write, is skipped, so the close sequence still
        ' reaches Application.Exit.
        On Error Resume Next
        'Die WndProc ist im bearbeitungsfenster anders, dass hier muss so umständlich gemacht werden.
        Select Case quitNow
            Case 1
                ' Under Mono Application.Exit raises FormClosing again; the close runs once.
                Exit Sub
            Case Else
                'speichern, wenn gesucht
                If Changes = 1 Then
                    Dim a As Object

                    ' The value "1" in Form1.lang selects English and anything else selects
                    ' German.
                    If Form1.lang.Text = "1" Then
                        a = MsgBox("Do you want to save changes you have made?", MsgBoxStyle.YesNoCancel + vbQuestion, "Edit")
                    Else
                        a = MsgBox("Möchten Sie das geänderte Foto speichern?", MsgBoxStyle.YesNoCancel + vbQuestion, "Bearbeiten")
                    End If

                    ' No falls through to saving the placement and quitting. Cancel keeps the
                    ' window open. Yes runs Speichern and also cancels the close, so the user has
                    ' to close the window again.
                    Select Case a
                        Case MsgBoxResult.No
                        Case MsgBoxResult.Cancel
                            e.Cancel = True
                            Exit Sub
                        Case Else
                            Speichern()
                            e.Cancel = True
                            Exit Sub
                    End Select
                End If
10:
                ' A minimized window stores nothing, so the previously saved state and bounds are
                ' kept instead of minimized values.
                If WindowState = FormWindowState.Minimized Then GoTo 20
                SaveSetting("Operation Center x64 Platform", "Settings", "posp_windowstate", CInt(WindowState))
                ' Bounds are written only in the Normal state, so a maximized close does not
                ' overwrite the stored restore size.
                If WindowState = FormWindowState.Normal Then
                    SaveSetting("Operation Center x64 Platform", "Settings", "posp_left", Me.Left)
                    SaveSetting("Operation Center x64 Platform", "Settings", "posp_top", Me.Top)
                    SaveSetting("Operation Center x64 Platform", "Settings", "posp_width", Me.Width)
                    SaveSetting("Operation Center x64 Platform", "Settings", "posp_height", Me.Height)
                End If
        End Select
20:
        ' This flag is set before Exit, so when Exit raises FormClosing again the Case 1 branch
        ' leaves at once.
        quitNow = 1
        Application.Exit()
    End Sub

    Private Sub Me_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Icon = Form1.Icon

        ListBox1.Items.Clear()
        ' Each color channel is stored as a string with defaults of 40/36/36. FromArgb converts it
        ' implicitly, and a value that cannot be converted raises an error that is skipped,
        ' leaving that color unchanged.
        Dim col_r0 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR0", CStr(40))
        Dim col_g0 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG0", CStr(36))
        Dim col_b0 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB0", CStr(36))

        Dim col_r3 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR3", CStr(40))
        Dim col_g3 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG3", CStr(36))
        Dim col_b3 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB3", CStr(36))

        Dim col_r6 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR6", CStr(40))
        Dim col_g6 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG6", CStr(36))
        Dim col_b6 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB6", CStr(36))
        Panel1.BackColor = Color.FromArgb(col_r3, col_g3, col_b3)
        Panel11.BackColor = Color.FromArgb(col_r3, col_g3, col_b3)

        ListBox1.BackColor = Color.FromArgb(col_r3, col_g3, col_b3)


        ' The design "Dunkelgrau" is assumed when nothing is stored. The four dark designs get
        ' white text, and every other design gets blue link colors instead.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelblau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            Label1.ForeColor = Color.White
            Label2.ForeColor = Color.White
            Label5.ForeColor = Color.White
            Label6.ForeColor = Color.White
            Label7.ForeColor = Color.White
            Label9.ForeColor = Color.White
            ListBox1.ForeColor = Color.White
        Else
            LinkLabel1.ActiveLinkColor = Color.FromArgb(0, 12, 196)
            LinkLabel4.ActiveLinkColor = Color.FromArgb(0, 12, 196)
            LinkLabel1.LinkColor = Color.FromArgb(0, 12, 196)
            LinkLabel4.LinkColor = Color.FromArgb(0, 12, 196)
            LinkLabel1.VisitedLinkColor = Color.FromArgb(0, 12, 196)
            LinkLabel4.VisitedLinkColor = Color.FromArgb(0, 12, 196)
        End If
        'Guitränkstäbchen:
        Panel1.BackColor = Color.FromArgb(col_r3, col_g3, col_b3)
        Panel11.BackColor = Color.FromArgb(col_r3, col_g3, col_b3)
        Line1.BackColor = Color.FromArgb(col_r0, col_g0, col_b0)
        Line2.BackColor = Color.FromArgb(col_r0, col_g0, col_b0)
        Line4.BackColor = Color.FromArgb(col_r0, col_g0, col_b0)
        Line5.BackColor = Color.FromArgb(col_r0, col_g0, col_b0)
        Line4.BackColor = Color.FromArgb(col_r0, col_g0, col_b0)


        ' The Line panels act as separators, so each is shrunk to one pixel across its thin side.
        Line1.Height = 1
        Line2.Height = 1
        Line4.Width = 1
        Line5.Height = 1


        'kostenloses ToolTip:-Objekt mit Namen „IDname“ erstellen:

        Dim IDname As New ToolTip()
        If Form1.lang.Text = "1" Then
            IDname.SetToolTip(Button16, "Save As")
            Button16.AccessibleDescription = "Save As"
        Else
            IDname.SetToolTip(Button16, "Speichern unter")
        End If

        ' Only English texts are assigned here. For any other language the existing texts stay.
        If Form1.lang.Text = "1" Then
            LinkLabel1.Text = "Correction Stamp"
            LinkLabel4.Text = "Crop Image"

            Label7.Text = "Preview"
            Label6.Text = "This is a preview. ""Apply"" applies the change in high quality."

            Label1.Text = "Brightness"
            Label2.Text = "Contrast"
            Label5.Text = "Rotate"
            Button2.Text = "Cancel"
            Button1.Text = "Apply"

            Button12.Text = "Colors"
            Button13.Text = "Effects"
            Button11.Text = "Mirroring"

            SaveFileDialog1.Title = "Save As"
            InDieZwischenablageKopierenToolStripMenuItem.Text = "&Copy to Clipboard"
        End If
        ' The background picture is turned into the foreground Image at 88% of the button width,
        ' keeping its aspect ratio. For example, a 50-pixel button with a 100×80 picture gives 44
        ' × 44/1.25 = 35.2. The background is then cleared so the picture is not drawn twice.
        If Form60.isOn.Text = "1" Then

            ' Button icons mit Schatten:
            Button16.Image = New Bitmap(Button16.BackgroundImage, Button16.Width * 0.88, (Button16.Width * 0.88) / (Button16.BackgroundImage.Width / Button16.BackgroundImage.Height))


            Button16.BackgroundImage = Nothing
        End If

        'Schrift Art:

        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", CStr(8)) >= 9 Then
            LinkLabel1.Font = New Font(LinkLabel1.Font.Name, 9)
            LinkLabel4.Font = New Font(LinkLabel4.Font.Name, 9)
            Label9.Font = New Font(Label9.Font.Name, 9)
            ListBox1.Font = New Font(ListBox1.Font.Name, 9)
            lastFontArt = 1
        Else
            lastFontArt = 0
        End If

        oldTabHeight = Button11.Height

        ' The defaults are a 3% margin and 94% of the working area. For a 1920-wide area starting
        ' at 0, that gives Left 57.6 and Width 1804.8.
        Dim r2Left As String = GetSetting("Operation Center x64 Platform", "Settings", "posp_left", CStr(My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width * 0.03))
        Dim r2Top As String = GetSetting("Operation Center x64 Platform", "Settings", "posp_top", CStr(My.Computer.Screen.WorkingArea.Top + My.Computer.Screen.WorkingArea.Height * 0.03))
        Dim r2Width As String = GetSetting("Operation Center x64 Platform", "Settings", "posp_width", CStr(My.Computer.Screen.WorkingArea.Width * 0.94))
        Dim r2Height As String = GetSetting("Operation Center x64 Platform", "Settings", "posp_height", CStr(My.Computer.Screen.WorkingArea.Height * 0.94))
        Dim r2windowstate As String = GetSetting("Operation Center x64 Platform", "Settings", "posp_windowstate", CStr(FormWindowState.Maximized))
        'chamäleon
        dekorPanelBottom.BackColor = Color.FromArgb(col_r6, col_g6, col_b6)

        'Formposition

        Left = r2Left
        Top = r2Top
        Width = r2Width
        Height = r2Height
        ' The window state is applied last, after the stored bounds have been set.
        WindowState = r2windowstate

        Timer3.Enabled = True
        Timer4.Enabled = True

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        JetztAnwenden()
    End Sub


    ''' <summary>
    ''' Vorschau is set to 0 before ApplyFilter, and createUndo runs first so the undo step holds
    ''' the image from before the filter.
    ''' </summary>
    Sub JetztAnwenden()
        On Error Resume Next
        Vorschau = 0

        Cursor = Cursors.WaitCursor

        ' Zunächst das vorherige Bild speichern.
        createUndo()

        ApplyFilter()

        ' Only the two rotations lead to updateInfo.
        If FilterSelected = "-90°" Or FilterSelected = "90°" Then updateInfo()

        Cursor = Cursors.Arrow

        Cursor = Cursors.Arrow
        ' Both preview boxes receive the same Image object as PictureBox1, so later previews start
        ' from the applied result.
        PictureBox2.Image = PictureBox1.Image
        PictureBox3.Image = PictureBox1.Image

        ' BlockThisTime is held at 1 while both TrackBars return to 0 and is cleared again
        ' afterwards.
        BlockThisTime = 1
        TrackBar1.Value = 0
        BlockThisTime = 1
        TrackBar2.Value = 0

        BlockThisTime = 0

        ' Apply and Cancel are hidden and Panel1 is disabled until a new adjustment is made.
        Button1.Visible = False
        Button2.Visible = False
        Button1.BackColor = Color.Transparent
        Panel1.Enabled = False
        ' This marks the image as changed, so closing the window prompts to save.
        Changes = 1
    End Sub


End Class
