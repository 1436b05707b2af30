' Backs the options dialog. Choosing a category in ListBox1 hides every StepN page and shows the
' one whose caption matches, in German or English. Most controls on the pages only enable Button3,
' and Button3 then calls Apply to store the changes. The photo page measures the thumbnail cache
' through calcCache. The plug-in page switches a plug-in off or on by renaming its file and
' setting reloadPlugins. Form2.lang.Text equal to "1" selects English message text throughout.
Imports System.ComponentModel
Imports System.IO
Imports Microsoft.Win32

Partial Public Class Form25
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to 1 outside this code to tell calcCache to show a "cache cleared" message on its next
    ''' run; calcCache then sets it back to 0.
    ''' </summary>
    Dim cacheEmptied
    ''' <summary>
    ''' Position in the key sequence typed into ListBox1; it starts unset, which compares equal to
    ''' 0.
    ''' </summary>
    Dim dscnt
    ''' <summary>
    ''' Index of the preview-limit item, kept when the user answers No, so that Timer2 can act on it
    ''' after the ItemCheck event.
    ''' </summary>
    Dim indexVal As Integer
    ''' <summary>
    ''' When 1, the simplified-selection hint describes touch input (tap and hold) instead of a
    ''' right-click.
    ''' </summary>
    Dim makeTouchOptNow

    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents Step1 As Panel
    Friend WithEvents Step3 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Button3 As Button
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents CheckedListBox1 As CheckedListBox
    Friend WithEvents Step2 As Panel
    Friend WithEvents Step4 As Panel
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Step5 As Panel
    Friend WithEvents Step6 As Panel
    Friend WithEvents Step7 As Panel
    Friend WithEvents Button8 As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Step8 As Panel
    Friend WithEvents Step9 As Panel

    ''' <summary>
    ''' Previews the chosen colour scheme: Panel2 gets the background colour and PictureBox1 the
    ''' accent colour. Some schemes reuse the background colour as the accent. If the text matches
    ''' no scheme, the colours stay as they are, but Apply is still enabled.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        On Error Resume Next
        If ComboBox1.Text = "Blau" Or ComboBox1.Text = "Blue" Then
            Panel2.BackColor = Color.FromArgb(51, 63, 127)
            PictureBox1.BackColor = Color.FromArgb(172, 182, 239)
        End If

        If ComboBox1.Text = "Dunkelblau" Or ComboBox1.Text = "Dark Blue" Then
            Panel2.BackColor = Color.FromArgb(18, 28, 73)
            PictureBox1.BackColor = Panel2.BackColor
        End If

        If ComboBox1.Text = "Dunkelgrau" Or ComboBox1.Text = "Dark Grey" Then
            Panel2.BackColor = Color.FromArgb(38, 42, 47)
            PictureBox1.BackColor = Color.FromArgb(61, 58, 255)
        End If

        If ComboBox1.Text = "Dunkelgrau 2" Or ComboBox1.Text = "Dark Grey 2" Then
            Panel2.BackColor = Color.FromArgb(38, 42, 47)
            PictureBox1.BackColor = Panel2.BackColor
        End If

        If ComboBox1.Text = "Hellgrau" Or ComboBox1.Text = "Light Grey" Then
            Panel2.BackColor = Color.FromArgb(224, 224, 224)
            PictureBox1.BackColor = Panel2.BackColor
        End If

        If ComboBox1.Text = "Sandstein" Or ComboBox1.Text = "Sandstone" Then
            Panel2.BackColor = Color.FromArgb(238, 224, 210)
            PictureBox1.BackColor = Panel2.BackColor
        End If

        If ComboBox1.Text = "High Contrast" Or ComboBox1.Text = "High Contrast" Then
            Panel2.BackColor = Color.FromArgb(16, 16, 16)
            PictureBox1.BackColor = Color.FromArgb(240, 240, 240)
        End If

        If ComboBox1.Text = "Schwarz-Blau" Or ComboBox1.Text = "Black Blue" Then
            Panel2.BackColor = Color.FromArgb(0, 5, 32)
            PictureBox1.BackColor = Color.FromArgb(160, 88, 255)
        End If

        If ComboBox1.Text = "Bernstein Monochrom" Or ComboBox1.Text = "Amber Monochrome" Then
            Panel2.BackColor = Color.FromArgb(29, 4, 0)
            PictureBox1.BackColor = Color.FromArgb(224, 123, 0)
        End If

        If ComboBox1.Text = "Grün Monochrom" Or ComboBox1.Text = "Green Monochrome" Then
            Panel2.BackColor = Color.FromArgb(0, 25, 0)
            PictureBox1.BackColor = Color.FromArgb(110, 229, 128)
        End If

        If ComboBox1.Text = "Weiß" Or ComboBox1.Text = "White" Then
            Panel2.BackColor = Color.FromArgb(251, 253, 255)
            PictureBox1.BackColor = Panel2.BackColor
        End If

        Button3.Enabled = True
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        On Error Resume Next

        Apply()

    End Sub

    ''' <summary>
    ''' Counts the keys P, R, I, V, 0, 0 and a final 0 typed in order. A key that breaks the
    ''' sequence sets the counter back to 0 and exits. Only the seventh key, a 0 pressed while the
    ''' counter is at 6, falls through to the block below, with the counter already reset.
    ''' </summary>
    Private Sub ListBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles ListBox1.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.P And dscnt = 0 Then
            dscnt = 1
        ElseIf e.KeyCode = Keys.R And dscnt = 1 Then
            dscnt = 2
        ElseIf e.KeyCode = Keys.I And dscnt = 2 Then
            dscnt = 3
        ElseIf e.KeyCode = Keys.V And dscnt = 3 Then
            dscnt = 4
        ElseIf e.KeyCode = Keys.D0 And dscnt = 4 Then
            dscnt = 5
        ElseIf e.KeyCode = Keys.D0 And dscnt = 5 Then
            dscnt = 6
        Else
            If e.KeyCode = Keys.D0 And dscnt = 6 Then
                dscnt = 0
            Else
                dscnt = 0
                Exit Sub
            End If
10:
            Dim myVar As String
            ' When the is_ws marker file exists beside the program, the value comes from the
            ' registry setting WS_PA. Otherwise it is the first line of OC-all-CPUs.pa.
            If File.Exists(My.Application.Info.DirectoryPath & "\is_ws") Then
                myVar = GetSetting("Operation Center x64 Platform", "Boot", "WS_PA", "")
            Else
                FileOpen(1, My.Application.Info.DirectoryPath & "\OC-all-CPUs.pa", OpenMode.Input)
                myVar = LineInput(1)
                FileClose(1)
            End If

            Call decpats(myVar)

            Dim buildNum As String
            ' The current setting is preferred and the _old setting is the fallback; if both are 0
            ' or absent, nothing is shown. Dividing the stored text by 2 turns it into a number
            ' and Fix drops the fraction. For example, 100 gives 50 + 33336800 = 33336850.
            If GetSetting("Operation Center x64 Platform", "Boot", "Speech_C_v18", 0) = 0 Then
                If GetSetting("Operation Center x64 Platform", "Boot", "Speech_C_v18_old", 0) = 0 Then
                    Exit Sub
                Else
                    buildNum = GetSetting("Operation Center x64 Platform", "Boot", "Speech_C_v18_old", 0)
                    buildNum = Fix(buildNum / 2 + 33336800)
                    MsgBox("Timestamp: " & buildNum.ToString, vbOKOnly, "Protocol_2")
                End If
            Else
                buildNum = GetSetting("Operation Center x64 Platform", "Boot", "Speech_C_v18", 0)
                buildNum = Fix(buildNum / 2 + 33336800)
                MsgBox("Timestamp: " & buildNum.ToString, vbOKOnly, "Protocol_2")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hides every page and confirm panel, then shows the page whose caption matches. "Look &amp;
    ''' Feel" and "Plug-Ins" have the same caption in both languages, so they are tested twice with
    ''' the same result.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        On Error Resume Next

        ' fontPanel is hidden only when the Look & Feel page (Step3) was not the visible page.
        ' Leaving Look & Feel leaves fontPanel as it is.
        If Not Step3.Visible Then
            fontPanel.Visible = False
        End If

        Step1.Visible = False
        Step2.Visible = False
        Step3.Visible = False
        Step4.Visible = False
        Step5.Visible = False
        Step6.Visible = False
        Step7.Visible = False
        Step8.Visible = False
        Step9.Visible = False
        Step10.Visible = False
        Step11.Visible = False

        confirm.Visible = False
        confirm2.Visible = False
        confirm3.Visible = False

        If ListBox1.Text = "Allgemein" Then
            Step1.Visible = True
        End If

        If ListBox1.Text = "Aktualisierungen" Then
            Step2.Visible = True
        End If

        If ListBox1.Text = "Anwendungen" Then
            Step9.Visible = True
        End If

        If ListBox1.Text = "Grundeinstellungen" Then
            Step8.Visible = True
        End If

        If ListBox1.Text = "Editor" Then
            Step11.Visible = True
        End If

        ' Label7 is cleared and the form repainted before calcCache scans the disk. This way the
        ' page appears first and the old figure is not left showing during the scan.
        If ListBox1.Text = "Fotoverwaltung" Then
            Label7.Text = ""
            Step7.Visible = True
            Refresh()
            calcCache()
        End If

        If ListBox1.Text = "Internet-Zugriff" Then
            Label8.Text = ""
            Step4.Visible = True
        End If

        If ListBox1.Text = "Look & Feel" Then
            Step3.Visible = True
        End If

        If ListBox1.Text = "Programmstart" Then
            Step10.Visible = True
        End If

        If ListBox1.Text = "Plug-Ins" Then
            Step5.Visible = True
        End If

        If ListBox1.Text = "Sprache" Then
            Step6.Visible = True
        End If

        If ListBox1.Text = "General" Then
            Step1.Visible = True
        End If

        If ListBox1.Text = "Default Settings" Then
            Step8.Visible = True
        End If

        If ListBox1.Text = "Updates" Then
            Step2.Visible = True
        End If

        If ListBox1.Text = "Applications" Then
            Step9.Visible = True
        End If

        If ListBox1.Text = "Show Photos" Then
            Label7.Text = ""
            Step7.Visible = True
            Refresh()
            calcCache()
        End If

        If ListBox1.Text = "Internet Access" Then
            Label8.Text = ""
            Step4.Visible = True
        End If

        If ListBox1.Text = "Look & Feel" Then
            Step3.Visible = True
        End If

        If ListBox1.Text = "Program Start" Then
            Step10.Visible = True
        End If

        If ListBox1.Text = "Plug-Ins" Then
            Step5.Visible = True
        End If

        If ListBox1.Text = "Language" Then
            Step6.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Totals the thumbnail cache and writes a summary to Label7. Button8 is enabled only when the
    ''' cache has at least one entry.
    ''' </summary>
    Sub calcCache()
        On Error Resume Next

        Dim mySum As Integer = 0
        Dim mySum2 As Integer = 0

        Dim path As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\Thumbnails\"
        Dim datname As String

        ' Each *.info file is counted as one element. Its size is added to the size of its partner
        ' file, whose name is the same minus the last five characters. For example, a.jpg.info is
        ' paired with a.jpg.
        datname = Dir(path & "*.info")
        Do While datname <> ""
            mySum += FileLen(path & datname)
            mySum += FileLen(path & Strings.Left(datname, Len(datname) - 5))

            mySum2 += 1

            datname = Dir()
        Loop

        ' The byte total is converted to MB with one decimal. For example, 3145728 bytes across 2
        ' entries gives "3.0 MB in 2 elements".
        Dim cString As String = Format(mySum / 1048576, "0.0") & " MB in "
        cString &= mySum2.ToString

        If mySum2 = 1 Then
            If Form2.lang.Text = "1" Then
                cString &= " element"
            Else
                cString &= " Element"
            End If
        Else
            If Form2.lang.Text = "1" Then
                cString &= " elements"
            Else
                cString &= " Elementen"
            End If
        End If

        ' An empty cache replaces the whole summary text. Right after a clear, that text is
        ' replaced again by the cleared message.
        If mySum2 = 0 Then
            If Form2.lang.Text = "1" Then
                cString = "The cache contains no elements"
            Else
                cString = "Der Cache enthält keine Elemente"
            End If
        End If

        If cacheEmptied = 1 Then
            If mySum2 = 0 Then
                If Form2.lang.Text = "1" Then
                    cString = "The cache has been cleared ✔   "
                Else
                    cString = "Der Cache wurde geleert ✔   "
                End If
            End If

            ' The cleared flag is reset even when entries remain, so the message is offered only
            ' on the first recount after a clear.
            cacheEmptied = 0
        End If

        If mySum2 = 0 Then
            Button8.Enabled = False
        Else
            Button8.Enabled = True
        End If

        Label7.Text = cString
    End Sub

    ''' <summary>
    ''' CheckBox4 and CheckBox2 can be changed only while CheckBox3 is checked. Their checked state
    ''' is kept while they are disabled.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
        On Error Resume Next
        Button3.Enabled = True

        If CheckBox3.Checked = True Then
            CheckBox4.Enabled = True
            CheckBox2.Enabled = True
        Else
            CheckBox4.Enabled = False
            CheckBox2.Enabled = False
        End If

        Button3.Enabled = True
    End Sub

    Private Sub CheckBox4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox4.CheckedChanged
        On Error Resume Next
        Button3.Enabled = True
    End Sub

    Private Sub CheckBox1_CheckedChanged_1(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        On Error Resume Next
        Button3.Enabled = True
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the state changes, so e.CurrentValue holds the old state. The tests
    ''' use the text of the selected item rather than e.Index.
    ''' </summary>
    Private Sub CheckedListBox1_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles CheckedListBox1.ItemCheck
        On Error Resume Next
        Button3.Enabled = True

        If CheckedListBox1.SelectedItem.ToString = vbNullString Then Exit Sub

        If CheckedListBox1.SelectedItem.ToString = "Vereinfachte Auswahl von Objekten aktivieren" Or CheckedListBox1.SelectedItem.ToString = "Enable simplified selection of objects" Then
            ' CurrentValue 0 means the item is unchecked and about to be checked. The hint on how
            ' to use simplified selection appears only at that moment.
            If e.CurrentValue = 0 Then
                If Form2.lang.Text = "1" Then
                    If makeTouchOptNow = 1 Then
                        MsgBox("The settings has been optimised for touch operation." & vbCrLf & vbCrLf & "Tap in a file window and hold for a second to open its context menu. There you will find the option ""Simplified Selection"", with which you can select files and folders by checking a box.", vbInformation, Me.Text)
                    Else
                        MsgBox("Right-click in a file window to open its context menu. There you will find the option ""Simplified Selection"", with which you can select files and folders by checking a box.", vbInformation, Me.Text)
                    End If
                Else
                    If makeTouchOptNow = 1 Then
                        MsgBox("Die Einstellungen wurden für Touch-Bedienung optimiert." & vbCrLf & vbCrLf & "Tippen Sie in ein Dateifenster und halten Sie dies für eine Sekunde, um dessen Kontextmenü zu öffnen. Darin finden Sie die Option ""Vereinfachte Auswahl"", mit der Sie Dateien und Ordner durch das Setzen von Häkchen auswählen können.", vbInformation, Me.Text)
                    Else
                        MsgBox("Klicken Sie mit der rechten Maustaste in ein Dateifenster, um dessen Kontextmenü zu öffnen. Darin finden Sie die Option ""Vereinfachte Auswahl"", mit der Sie Dateien und Ordner durch das Setzen von Häkchen auswählen können.", vbInformation, Me.Text)
                    End If
                End If
            End If
        End If

        If CheckedListBox1.SelectedItem.ToString = "Dateien > 10 MB nicht als Vorschau anzeigen" Or CheckedListBox1.SelectedItem.ToString = "Do not show files > 10 MB as preview" Then
            ' The item is being unchecked, which removes the 10 MB preview limit. This handler
            ' does not change e.NewValue, so the uncheck goes ahead. After a No, the item's index
            ' and Timer2 pass the item on to code that runs once the event is over.
            If e.CurrentValue = CheckState.Checked Then
                Dim [of] As Object
                If Form2.lang.Text = "1" Then
                    [of] = MsgBox("Are you sure that you want to disable the preview size limit? Loading the preview can lead to long waiting times for particularly large files.", vbQuestion + vbYesNo, "Preview")
                Else
                    [of] = MsgBox("Möchten Sie die Größenbeschränkung für die Vorschau wirklich aufheben? Das Laden der Vorschau kann bei besonders großen Dateien zu langen Wartezeiten führen.", vbQuestion + vbYesNo, "Vorschau")
                End If

                If [of] = vbNo Then
                    indexVal = e.Index

                    Timer2.Enabled = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shell returns as soon as the help process starts, so the wait cursor covers only the launch
    ''' itself.
    ''' </summary>
    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help40", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Form1.getPackage runs before Form10 is set up and shown modally, so the dialog is filled
    ''' after that call.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        On Error Resume Next

        My.Forms.Form1.getPackage()

        Form10.initForm()
        Form10.ShowDialog()
    End Sub

    ''' <summary>
    ''' Shows a description of the chosen connection mode. The German and English captions have
    ''' their own branches, and any change enables Apply.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        On Error Resume Next

        If ComboBox2.Text = "Normale Internet-Verbindungen" Then
            Label4.Text = "Wählen Sie diese Einstellung, wenn Sie eine normale Internet-Verbindung nutzen, beispielsweise über ein Netzwerkkabel, WLAN oder LTE."
        End If

        If ComboBox2.Text = "Langsamere oder mobile Internet-Verbindungen" Then
            Label4.Text = "Wählen Sie diese Einstellung, wenn Sie eine langsamere Internet-Verbindung nutzen, beispielsweise über ein Modem oder eine mobile Verbindung ohne LTE."
        End If

        If ComboBox2.Text = "Sehr langsame Internet-Verbindungen" Then
            Label4.Text = "Wählen Sie diese Einstellung, wenn Sie eine sehr langsamere Internet-Verbindung nutzen, beispielsweise über eine gedrosselte mobile Verbindung."
        End If

        If ComboBox2.Text = "Internet-Funktionen deaktivieren" Then
            Label4.Text = "Wählen Sie diese Einstellung, wenn Sie keine Internet-Funktionen nutzen möchten. Ausgenommen sind die Hilfe und die Prüfung auf Updates."
        End If

        If ComboBox2.Text = "Normal Internet connections" Then
            Label4.Text = "Select this setting when you use a normal Internet connection, for example via network cable, WiFi or LTE."
        End If

        If ComboBox2.Text = "Slow or mobile Internet connections" Then
            Label4.Text = "Select this setting when you use a slow Internet connection, for example via modem or a mobile connection without LTE."
        End If

        If ComboBox2.Text = "Very slow Internet connections" Then
            Label4.Text = "Select this setting when you use a very slow Internet connection, for example a restricted mobile connection."
        End If

        If ComboBox2.Text = "Disable Internet features" Then
            Label4.Text = "Select this setting if you do not want to use Internet features. This excludes help and checking for updates."
        End If

        Button3.Enabled = True
    End Sub

    ''' <summary>
    ''' Switches off the plug-in selected in ListBox2. Every *.ocpl file is scanned, and a file is
    ''' renamed with a _dea suffix when its second line matches the selected title. Dir then stops
    ''' listing it as *.ocpl, and Button5 can find it again under *.ocpl_dea.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor

        Dim pa As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\Plug-Ins\"

        Dim pt As String

        Dim datname As String
        datname = Dir(pa & "*.ocpl")
        Do While datname <> ""
            FileOpen(1, pa & datname, OpenMode.Input)
            ' The first line is read only to skip it; the second line holds the title that is
            ' compared with the selection.
            pt = LineInput(1)
            pt = LineInput(1)
            FileClose(1)

            If ListBox2.Text = pt Then
                Rename(pa & datname, pa & datname & "_dea")

                reloadPlugins = 1
            End If

            datname = Dir()
        Loop

        ' reloadPlugins is set even when no file matched, so the plug-ins are reloaded after any
        ' click.
        reloadPlugins = 1

        Button5.Enabled = True
        Button6.Enabled = False
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Switches a plug-in back on by reversing Button6. It scans *.ocpl_dea files, matches the
    ''' second line against ListBox2, and strips the last four characters from the name. For
    ''' example, x.ocpl_dea becomes x.ocpl.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor

        Dim pa As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\Plug-Ins\"

        Dim pt As String

        Dim datname As String
        datname = Dir(pa & "*.ocpl_dea")
        Do While datname <> ""
            FileOpen(1, pa & datname, OpenMode.Input)
            pt = LineInput(1)
            pt = LineInput(1)
            FileClose(1)

            If ListBox2.Text = pt Then
                Rename(pa & datname, pa & Strings.Left(datname, Len(datname) - 4))

                reloadPlugins = 1
            End If

            datname = Dir()
        Loop

        reloadPlugins = 1

        ' The two buttons swap so that only the opposite action is offered next. This happens
        ' whether or not a file was renamed.
        Button5.Enabled = False
        Button6.Enabled = True
        Cursor = Cursors.Arrow
    End Sub

End Class
