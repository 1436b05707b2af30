''' <summary>
''' A settings dialog: initForm loads stored preferences into the controls, and the OK handler
''' writes them back and applies them to Form1 at once (clock, cleanup timer, moon phase, world-time
''' labels and RSS timers). initForm must run before the dialog is shown, because it records the
''' current feed URL in oldURL, and the OK handler compares against it to decide whether to start
''' Form1.Timer3. Picking the catalogue entry in the feed combo downloads a line-based data file,
''' fills Form5's two lists from it, shows Form5 modally, and then uses the stored feed URL as the
''' combo text. Every handler uses On Error Resume Next, so a failing statement is skipped and the
''' rest still runs.
''' </summary>
Public Class Form2
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next

        ' Cancel closes without writing anything, so the stored settings and Form1 stay as they
        ' were.
        Close()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next

        ' Only the single characters 2 to 9 pass. "10", " 5" and an empty field are rejected, so
        ' the seconds value later multiplied by 1000 stays between 2000 and 9000 ms.
        If TextBox2.Text = "2" Or TextBox2.Text = "3" Or TextBox2.Text = "4" Or TextBox2.Text = "5" Or TextBox2.Text = "6" Or TextBox2.Text = "7" Or TextBox2.Text = "8" Or TextBox2.Text = "9" Then
            ' Alles OK!
        Else
            If Form1.lang.Text = "1" Then
                MsgBox("Please fill the field ""Show next news message after"" with a value from 2 to 9.", vbInformation + vbOKOnly, Text)
            Else
                MsgBox("Bitte geben Sie im Feld ""Nächste Nachricht zeigen nach"" einen Wert zwischen 2 und 9 ein.", vbInformation + vbOKOnly, Text)
            End If
            ' The method returns before any setting is saved, so a bad value leaves every stored
            ' setting untouched.
            TextBox2.Focus()
            Exit Sub
        End If
        If CheckBox2.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Analoguhr", 1)
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Analoguhr", 0)
        End If
        If CheckBox5.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Uhr_minimiert", 1)
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Uhr_minimiert", 0)
        End If
        If CheckBox3.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Systemparameter", 1)
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Systemparameter", 0)
        End If
        If CheckBox4.Checked = True Then
            ' tmp becomes 1 only when cleanup goes from stored-off (0) to on. A missing key reads
            ' as the default 1, so it counts as already on and does not reset anything.
            Dim tmp As Integer = 0
            If GetSetting("Operation Center x64 Platform", "Settings", "Bereinigung", 1) = 0 Then
                tmp = 1
            End If
            SaveSetting("Operation Center x64 Platform", "Settings", "Bereinigung", 1)
            If tmp = 1 Then
                ' The timer is stopped while the repeat counter is reset and the pending temporary
                ' message flag is cleared, then restarted, so no tick runs against half-reset
                ' state.
                Form1.Timer9.Enabled = False
                Form1.setCleanRepeats()
                DeleteSetting("Operation Center x64 Platform", "Temporary", "Can_Clean_Msg")
                Form1.Timer9.Enabled = True
            End If
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Bereinigung", 0)
            Form1.Timer9.Enabled = False
        End If
        If CheckBox6.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Mondphase", 1)
            ' The moon image is redrawn before it is made visible and brought in front of
            ' overlapping controls.
            Form1.drawMoonPhase()
            Form1.fullMoon.Visible = True
            Form1.fullMoon.BringToFront()
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Mondphase", 0)
            Form1.fullMoon.Visible = False
        End If
        SaveSetting("Operation Center x64 Platform", "Settings", "VELLETEC_Clock", ComboBox3.Text)
        ' The clock type is saved before Form1.loadSettings runs, so Form1 picks up the new value
        ' in the same click.
        Form1.loadSettings()
        If CheckBox1.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Weltzeit", 1)
            ' The world-time labels appear only if the option is on and the data file exists in
            ' the user folder; if the file is missing they stay hidden even though the option is
            ' saved as on.
            If My.Computer.FileSystem.FileExists(WorkDir & "VELLETEC.data") = True Then
                Form1.WeltzeitANC.Visible = True
                Form1.WeltzeitKAP.Visible = True
                Form1.WeltzeitLAN.Visible = True
                Form1.WeltzeitLND.Visible = True
                Form1.WeltzeitMOS.Visible = True
                Form1.WeltzeitNYC.Visible = True
                Form1.WeltzeitPEK.Visible = True
                Form1.WeltzeitRIO.Visible = True
                Form1.WeltzeitSYD.Visible = True
                Form1.updateWeltzeit()
            Else
                Form1.WeltzeitANC.Visible = False
                Form1.WeltzeitKAP.Visible = False
                Form1.WeltzeitLAN.Visible = False
                Form1.WeltzeitLND.Visible = False
                Form1.WeltzeitMOS.Visible = False
                Form1.WeltzeitNYC.Visible = False
                Form1.WeltzeitPEK.Visible = False
                Form1.WeltzeitRIO.Visible = False
                Form1.WeltzeitSYD.Visible = False
            End If
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Weltzeit", 0)
            Form1.WeltzeitANC.Visible = False
            Form1.WeltzeitKAP.Visible = False
            Form1.WeltzeitLAN.Visible = False
            Form1.WeltzeitLND.Visible = False
            Form1.WeltzeitMOS.Visible = False
            Form1.WeltzeitNYC.Visible = False
            Form1.WeltzeitPEK.Visible = False
            Form1.WeltzeitRIO.Visible = False
            Form1.WeltzeitSYD.Visible = False
        End If
        If ComboBox2.Text = "" Then
            GoTo 20
        End If
        If ComboBox2.Text = "Interessante RSS-Feeds..." Then
            GoTo 20
        End If
        If ComboBox2.Text = "Interesting RSS feeds..." Then
            GoTo 20
        End If
        If LCase(Microsoft.VisualBasic.Left(ComboBox2.Text, 7)) = "http://" Or LCase(Microsoft.VisualBasic.Left(ComboBox2.Text, 8)) = "https://" Then
            GoTo 20
        End If
        ComboBox2.Text = "http://" & ComboBox2.Text
20:
        ' An empty URL or a catalogue placeholder is stored as typed.
        SaveSetting("Operation Center x64 Platform", "Settings", "RSS_URL", ComboBox2.Text)
        SaveSetting("Operation Center x64 Platform", "Settings", "RSS_next", TextBox2.Text)
        SaveSetting("Operation Center x64 Platform", "Settings", "RSS_refresh", ComboBox1.Text)
        Dim x As Integer
        ' The interval is read back from storage instead of from TextBox2 directly. With "5"
        ' saved, Timer2 ticks every 5000 ms.
        x = GetSetting("Operation Center x64 Platform", "Settings", "RSS_next", 5)
        Form1.Timer2.Interval = x * 1000
        ' Timer3 is started only when the URL differs from the one captured in initForm; an
        ' unchanged URL leaves Timer3 as it was.
        If oldURL = ComboBox2.Text Then
        Else
            Form1.Timer3.Enabled = True
        End If
        ' Form1's tick handlers are called directly, with this form as sender, so their work runs
        ' at once instead of waiting for the next tick.
        Form1.Timer7_Tick(Me, e)
        Form1.Timer8_Tick(Me, e)

        Close()

    End Sub

    ''' <summary>
    ''' The form height seen on the first initForm call. Later calls restore it before the English
    ''' layout shortens the form.
    ''' </summary>
    Dim origHeight = 0

    ''' <summary>
    ''' The feed URL as stored when initForm last ran, used by the OK handler to detect a changed
    ''' feed.
    ''' </summary>
    Dim oldURL As String

    ''' <summary>
    ''' The per-user data folder under My Documents, with a trailing backslash so file names can be
    ''' appended directly.
    ''' </summary>
    Dim WorkDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"

    Sub initForm()

        On Error Resume Next

        ' Height is reset to the first-seen value so that the subtraction in the English branch
        ' does not shrink the form again on each call.
        If origHeight = 0 Then origHeight = Height
        Height = origHeight

        oldURL = GetSetting("Operation Center x64 Platform", "Settings", "RSS_URL", "")

        ' The defaults differ per option: the analog clock, moon phase, free space and cleanup are
        ' on when unset, while the seconds-when-minimised clock and world time are off.
        If GetSetting("Operation Center x64 Platform", "Settings", "Analoguhr", 1) = 1 Then
            CheckBox2.Checked = True
        Else
            CheckBox2.Checked = False
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Uhr_minimiert", 0) = 1 Then
            CheckBox5.Checked = True
        Else
            CheckBox5.Checked = False
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Weltzeit", 0) = 1 Then
            CheckBox1.Checked = True
        Else
            CheckBox1.Checked = False
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Mondphase", 1) = 1 Then
            CheckBox6.Checked = True
        Else
            CheckBox6.Checked = False
        End If


        If GetSetting("Operation Center x64 Platform", "Settings", "Systemparameter", 1) = 1 Then
            CheckBox3.Checked = True
        Else
            CheckBox3.Checked = False
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Bereinigung", 1) = 1 Then
            CheckBox4.Checked = True
        Else
            CheckBox4.Checked = False
        End If

        ComboBox1.Items.Clear()
        ComboBox1.Items.Add("10")
        ComboBox1.Items.Add("15")
        ComboBox1.Items.Add("20")
        ComboBox1.Items.Add("30")
        ComboBox1.Items.Add("60")

        ComboBox2.Items.Clear()
        ' The stored URL is offered as a list item only when one exists, followed by the catalogue
        ' placeholder in the current language.
        If Len(GetSetting("Operation Center x64 Platform", "Settings", "RSS_URL", "")) > 0 Then
            ComboBox2.Items.Add(GetSetting("Operation Center x64 Platform", "Settings", "RSS_URL", ""))
        End If
        If Form1.lang.Text = "1" Then
            ComboBox2.Items.Add("Interesting RSS feeds...")
        Else
            ComboBox2.Items.Add("Interessante RSS-Feeds...")
        End If
        ComboBox2.Text = GetSetting("Operation Center x64 Platform", "Settings", "RSS_URL", "")
        TextBox2.Text = GetSetting("Operation Center x64 Platform", "Settings", "RSS_next", "5")
        ComboBox1.Text = GetSetting("Operation Center x64 Platform", "Settings", "RSS_refresh", "15")
        ComboBox3.Items.Clear()
        ComboBox3.Items.Add("analog")
        ComboBox3.Items.Add("digital")
        ComboBox3.Text = GetSetting("Operation Center x64 Platform", "Settings", "VELLETEC_Clock", "analog")

        If Form1.lang.Text = "1" Then

            Text = "Settings"
            Button2.Text = "Cancel"
            CheckBox1.Text = "Show world time"
            CheckBox2.Text = "Analog clock"
            CheckBox3.Text = "Show free space"
            CheckBox4.Text = "Recommend cleanup"
            CheckBox5.Text = "Show time with seconds when minimised"
            CheckBox6.Text = "Show moon phase"
            Label1.Text = "URL of the RSS feed:"
            Label2.Text = "Show next news message after"
            Label3.Text = "seconds."
            Label4.Text = "minutes."
            Label5.Text = "Update feed every"
            Label6.Text = "Many news sites and Internet portals offer RSS feeds. Get the latest news or other up-to-date information appear directly in the quick access window. All you need is to specify the URL of the RSS feed in the text field below, or select an RSS feed under ""Interesting RSS feeds""."
            Label7.Text = "Type of clock:"
            LinkLabel1.Text = "Deactivate Voice Input"

            ' English labels are shorter, so the clock combo moves next to Label7's right edge.
            ' The lower controls and the form height shift up by one Label1 height, which removes
            ' a line of vertical space.
            ComboBox3.Left = Label7.Left + Label7.Width + Label7.Margin.Right
            Label1.Top = Label1.Top - Label1.Height
            Label2.Top = Label2.Top - Label1.Height
            Label3.Top = Label3.Top - Label1.Height
            Label4.Top = Label4.Top - Label1.Height
            Label5.Top = Label5.Top - Label1.Height
            LinkLabel1.Top = LinkLabel1.Top - Label1.Height
            ComboBox1.Top = ComboBox1.Top - Label1.Height
            ComboBox2.Top = ComboBox2.Top - Label1.Height
            TextBox2.Top = TextBox2.Top - Label1.Height
            Button1.Top = Button1.Top - Label1.Height
            Button2.Top = Button2.Top - Label1.Height
            Height = Height - Label1.Height

        End If

        ' The link is enabled only when the boot voice-input value is greater than 0;
        ' LinkLabel1_LinkClicked deletes that value.
        If GetSetting("Operation Center x64 Platform", "Boot", "Speech_C_v18", 0) > 0 Then
            LinkLabel1.Enabled = True
        Else
            LinkLabel1.Enabled = False
        End If

        ' When Form9's isOn text is "1", this dialog copies Form9's background and gives the link
        ' a light colour so it stays readable.
        If Form9.isOn.Text = "1" Then
            BackColor = Form9.BackColor
            LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
        End If
        confirm.Visible = False
        confirm.Left = LinkLabel1.Left + LinkLabel1.Width
        ' Disabling and then re-enabling the timer restarts its interval, so focus moves to
        ' CheckBox2 one interval after each initForm call.
        Timer1.Enabled = False
        Timer1.Enabled = True

    End Sub

    Private Sub TextBox2_GotFocus(sender As Object, e As EventArgs) Handles TextBox2.GotFocus
        On Error Resume Next

        ' Focusing the field selects its whole text, so typing replaces the old value.
        TextBox2.SelectionStart = 0
        TextBox2.SelectionLength = Len(TextBox2.Text)

    End Sub

    Private Sub ComboBox2_GotFocus(sender As Object, e As EventArgs) Handles ComboBox2.GotFocus
        On Error Resume Next

        ComboBox2.SelectionStart = 0
        ComboBox2.SelectionLength = Len(ComboBox2.Text)

    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        On Error Resume Next

        ' A stored Longer_Timeout of exactly 9 blocks the catalogue download and shows a message
        ' naming where internet access can be turned back on.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
            If Form1.lang.Text = "1" Then
                MsgBox("The software´s internal access to the Internet is disabled at the moment. You can re-enable it under ""Extras - Options - Internet Access"".", vbInformation + vbOKOnly, Form1.Text)
            Else
                MsgBox("Der programminterne Internet-Zugriff ist zurzeit deaktiviert. Unter ""Extras - Optionen - Internet-Zugriff"" können Sie ihn wieder aktivieren.", vbInformation + vbOKOnly, Form1.Text)
            End If
            Exit Sub
        End If

        ' Only the placeholder item starts the catalogue. Choosing the stored URL item does
        ' nothing here.
        If ComboBox2.Text = "Interessante RSS-Feeds..." Or ComboBox2.Text = "Interesting RSS feeds..." Then
            Cursor = Cursors.WaitCursor
            Form5.ListBox1.Items.Clear()
            Form5.ListBox2.Items.Clear()
            ' The download runs synchronously with a 30000 ms timeout and overwrites any earlier
            ' copy in the user folder.
            My.Computer.Network.DownloadFile("http://www.feeds.example/data/OC64_data_file", WorkDir & "OC64_data_file", "", "", False, 30000, True)
            FileOpen(1, WorkDir & "OC64_data_file", OpenMode.Input)
            Dim cLine As String = LineInput(1)
            Dim newLine As String
            Dim newAppletName As String
            Dim newAppletDesc As String
            Dim newAppletPath As String
            Dim newAppletArgs As String

            Dim Records As Integer
            Records = 0

            ' The first line must match the expected header. After it, lines are skipped until two
            ' "#" lines have been read (Records = 2). Then each record is four lines (name,
            ' description, path, arguments), read until a "#" takes the place of a name or the
            ' file ends.
            If cLine = "#Operation Center x64 Platform - Data File" Then
                Do Until EOF(1) = True
                    If Records = 2 Then
                        newAppletName = LineInput(1)
                        If newAppletName = "#" Then
                            Records = Records + 1
                            Exit Do
                        End If
                        newAppletDesc = LineInput(1)
                        newAppletPath = LineInput(1)
                        newAppletArgs = LineInput(1)
                        ' A path or argument containing either listed domain suffix
                        ' (case-insensitive), or longer than 96 characters, is blanked, but the
                        ' record itself is still listed.
                        If InStr(newAppletPath, ".ru", CompareMethod.Text) > 0 Then newAppletPath = ""
                        If InStr(newAppletPath, ".cn", CompareMethod.Text) > 0 Then newAppletPath = ""
                        If Len(newAppletPath) > 96 Then newAppletPath = ""
                        If InStr(newAppletArgs, ".ru", CompareMethod.Text) > 0 Then newAppletArgs = ""
                        If InStr(newAppletArgs, ".cn", CompareMethod.Text) > 0 Then newAppletArgs = ""
                        If Len(newAppletArgs) > 96 Then newAppletArgs = ""
                        Form5.ListBox1.Items.Add(newAppletName)
                        ' ListBox1 shows the names, and ListBox2 keeps the same index with name,
                        ' description, path and arguments joined by "}".
                        Form5.ListBox2.Items.Add(newAppletName & "}" & newAppletDesc & "}" & newAppletPath & "}" & newAppletArgs)
                    Else
                        newLine = LineInput(1)
                        If newLine = "#" Then Records = Records + 1
                    End If
                Loop
            Else
                ' If the header does not match, the file is closed and deleted before the error
                ' message is shown, so no stale copy is left for the next attempt.
                FileClose(1)
                My.Computer.FileSystem.DeleteFile(WorkDir & "OC64_data_file")
                Cursor = Cursors.Arrow
                If Form1.lang.Text = "1" Then
                    MsgBox("The list of interesting RSS feeds could not be loaded. Make sure that an active Internet connection exists.", vbCritical + vbOKOnly, Text)
                Else
                    MsgBox("Die Liste interessanter RSS-Feeds konnte nicht geladen werden. Stellen Sie sicher, dass eine Verbindung mit dem Internet besteht.", vbCritical + vbOKOnly, Text)
                End If
                Exit Sub
            End If
10:
            FileClose(1)
            My.Computer.FileSystem.DeleteFile(WorkDir & "OC64_data_file")
            ' Form5 is initialised after its lists are filled and then shown modally, so the code
            ' below runs only after it closes.
            Form5.initForm()
            Cursor = Cursors.Arrow
            Form5.ShowDialog()
            Dim found As Integer = 0
            ' After the dialog the stored URL is read again and added to the list only if it is
            ' not already there, so the list holds no duplicate of it; it then becomes the combo
            ' text.
            For i = 0 To ComboBox2.Items.Count - 1
                If ComboBox2.Items(i).ToString = GetSetting("Operation Center x64 Platform", "Settings", "RSS_URL", "") Then
                    found = 1
                End If
            Next
            If found = 0 Then
                ComboBox2.Items.Add(GetSetting("Operation Center x64 Platform", "Settings", "RSS_URL", ""))
            End If
            ComboBox2.Text = GetSetting("Operation Center x64 Platform", "Settings", "RSS_URL", "")
        End If

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next

        ' The timer stops itself, so the focus move happens once per initForm call.
        Timer1.Enabled = False
        CheckBox2.Focus()

    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next

        Cursor = Cursors.WaitCursor
        ' The temporary quit flag is deleted before the helper executable is started with its help
        ' argument. Shell is called without waiting, so the cursor is restored right away.
        DeleteSetting("Operation Center x64 Platform", "Temporary", "Quit_all")
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help83", AppWinStyle.NormalFocus, False)
        Cursor = Cursors.Arrow

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next

        LinkLabel1.Enabled = False
        confirm.Visible = True
        ' The current voice-input value is copied to the _old key before the live key is deleted,
        ' so the previous value is kept. The link is disabled and the confirm label shown to
        ' reflect that the step has been done.
        Dim speech_active = GetSetting("Operation Center x64 Platform", "Boot", "Speech_C_v18", 0)
        SaveSetting("Operation Center x64 Platform", "Boot", "Speech_C_v18_old", speech_active)
        DeleteSetting("Operation Center x64 Platform", "Boot", "Speech_C_v18")

    End Sub

    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
