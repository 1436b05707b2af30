' Keeps the main form's launcher state in step with files and settings outside it: self-test
' values for the shipped files, app shortcuts from the Start Menu folders, plug-in menu entries,
' leftover file-operation temp files, and the second-screen window. Registry settings under one
' fixed application key carry values between calls and between runs. Form2 supplies the work
' directory, UI language and hash output, and Form3 runs the shortcut searches. Two calls depend
' on each other: startExtSignals stores a timestamp, and extSignalAuswertung stays silent until
' 7000 ms after it. A plug-in is a text file whose fixed line layout chooses which menu slots it
' fills.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub updateSelftestValues()
        On Error Resume Next
        ' Entries 0 to 17 must match the loop bound below; each name is resolved against the
        ' executable's own directory.
        Dim files(17) As String
        Dim vals(17)
        files(0) = "OC-all-CPUs.exe"
        files(1) = "OC-all-CPUs-A.exe"
        files(2) = "OC-all-CPUs-Ext.exe"
        files(3) = "OCCln.exe"
        files(4) = "OCCmpr.exe"
        files(5) = "OCEdit.exe"
        files(6) = "OCFix.exe"
        files(7) = "JALMETEC.exe"
        files(8) = "LorriBex.exe"
        files(9) = "OCPreviewExt.exe"
        files(10) = "VELLETEC.exe"
        files(11) = "Maintenance.exe"
        files(12) = "SELRINO_Tools.exe"
        files(13) = "Resources_A"
        files(14) = "Resources_B"
        files(15) = "zip"
        files(16) = "EULA_DE.rtf"
        files(17) = "EULA_EN.rtf"
        For i = 0 To 17
            ' This first write stores the bare file length, and the write at the end of the
            ' iteration replaces it under the same key.
            SaveSetting("Operation Center x64 Platform", "Selfdiag", "Val_" + i.ToString, FileLen(My.Application.Info.DirectoryPath + "\" + files(i)).ToString())
            Form2.CalculateSHA256(My.Application.Info.DirectoryPath + "\" + files(i))
            ' The checksum is seeded with i*3 and then adds the character code of every character
            ' of the hash text Form2 places in SHA256_MD5. Example: i=2 and text "ab" give
            ' 6+97+98=201, so the stored value is length+1407.
            Dim crc16 As Integer = 0 + i * 3
            For j = 1 To Len(Form2.SHA256_MD5.Text)
                ' Right(Left(s, j), 1) is the j-th character of s.
                crc16 = crc16 + Asc(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.SHA256_MD5.Text, j), 1))
            Next
            SaveSetting("Operation Center x64 Platform", "Selfdiag", "Val_" + i.ToString, (FileLen(My.Application.Info.DirectoryPath + "\" + files(i)) + crc16 * 7).ToString())
        Next
        ' The current "Update" value, or "-" when it is unset, is copied to "Last_Update", so the
        ' two are equal after a self-test refresh.
        Dim updl As String = GetSetting("Operation Center x64 Platform", "Boot", "Update", "-")
        SaveSetting("Operation Center x64 Platform", "Boot", "Last_Update", updl)
    End Sub

    Public Sub updateApps()
        On Error Resume Next
        ' The timer is stopped while the list is rebuilt and restarted at the end with a 1 ms
        ' interval.
        Timer15.Enabled = False
        ListView4.Items.Clear()
        Form3.Close()
        ' The first search covers the all-users Start Menu. Action "2" and an empty addFilesizes
        ' are set again before each search because Form3 is closed and reused.
        Form3.dirPath.Text = "C:\ProgramData\Microsoft\Windows\Start Menu\"
        Form3.txtSearchSpec.Text = "*.lnk"
        Form3.Action.Text = "2"
        Form3.addFilesizes.Text = ""
        ' File number 9 stays open across both cmdSearch0 calls and is closed only after the
        ' second.
        FileOpen(9, Form2.WorkDir.Text + "~apps.tmp", OpenMode.Output)
        Form3.cmdSearch0()

        Dim dirPath As String = FileIO.SpecialDirectories.MyDocuments
        If Microsoft.VisualBasic.Right(dirPath, 1) = "\" Then
        Else
            dirPath = dirPath + "\"
        End If
        Dim userName As String = ""
        For i As Integer = Len(dirPath) - 1 To 1 Step -1
            If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(dirPath, i), 1) = "\" Then
                userName = Microsoft.VisualBasic.Left(dirPath, i)
                Exit For
            End If
        Next
        ' The per-user Start Menu is taken to be below that parent folder; this holds only while
        ' Documents sits directly in the profile folder.
        userName = userName + "AppData\Roaming\Microsoft\Windows\Start Menu\"
        Form3.Close()
        Form3.dirPath.Text = userName
        Form3.txtSearchSpec.Text = "*.lnk"
        Form3.Action.Text = "2"
        Form3.addFilesizes.Text = ""
        Form3.cmdSearch0()
        FileClose(9)

        TextBox2.Text = ""
        Timer15.Interval = 1
        Timer15.Enabled = True
    End Sub

    Public Sub LoadPlugins()
        On Error Resume Next
        ' These hold the next free slot (1 to 5) in the File, Extras and context menus. They reach
        ' 6 when a menu is full.
        Dim cd As Integer = 1
        Dim ce As Integer = 1
        Dim ck As Integer = 1
        ' All slots and the three parent entries are hidden first, so plug-ins removed since the
        ' last call disappear.
        PluginD1ToolStripMenuItem.Visible = False
        PluginD2ToolStripMenuItem.Visible = False
        PluginD3ToolStripMenuItem.Visible = False
        PluginD4ToolStripMenuItem.Visible = False
        PluginD5ToolStripMenuItem.Visible = False
        PluginE1ToolStripMenuItem.Visible = False
        PluginE2ToolStripMenuItem.Visible = False
        PluginE3ToolStripMenuItem.Visible = False
        PluginE4ToolStripMenuItem.Visible = False
        PluginE5ToolStripMenuItem.Visible = False
        PluginK1ToolStripMenuItem.Visible = False
        PluginK2ToolStripMenuItem.Visible = False
        PluginK3ToolStripMenuItem.Visible = False
        PluginK4ToolStripMenuItem.Visible = False
        PluginK5ToolStripMenuItem.Visible = False
        ToolStripMenuItem10.Visible = False
        ToolStripMenuItem17.Visible = False
        ToolStripMenuItem23.Visible = False
        Dim h1 As String
        Dim h2 As String
        Dim h3 As String
        Dim h7 As String
        Dim h4 As String
        Dim h5 As String
        Dim h6 As String

        ' The plug-in folder and its Temp subfolder are created if missing, so the Dir scan always
        ' has a folder to read.
        Dim pathPl As String = FileIO.SpecialDirectories.MyDocuments + "\Operation Center x64 Platform\Plug-Ins\"
        If Not My.Computer.FileSystem.DirectoryExists(pathPl) Then
            My.Computer.FileSystem.CreateDirectory(pathPl)
        End If
        If Not My.Computer.FileSystem.DirectoryExists(pathPl + "Temp\") Then
            My.Computer.FileSystem.CreateDirectory(pathPl + "Temp\")
        End If
        ' Dir with a pattern starts the enumeration, and Dir() at label 10 returns the next match
        ' or "" when none remain.
        Dim plFile As String = Dir(pathPl + "*.ocpl", FileAttribute.Normal)
        Do Until plFile = ""
            h1 = "" : h2 = "" : h3 = "" : h4 = "" : h5 = "" : h6 = "" : h7 = ""
            ' Line order is fixed: header, name (used in error messages), caption (shown as the
            ' menu text), one unused line, then three menu flags.
            FileOpen(1, pathPl + plFile, OpenMode.Input)
            h1 = LineInput(1)
            h2 = LineInput(1) ' name
            h7 = LineInput(1) ' scn
            h3 = LineInput(1)
            h4 = LineInput(1) ' d, e, k
            h5 = LineInput(1) ' d, e, k
            h6 = LineInput(1) ' d, e, k
            FileClose(1)
            ' Files whose first line differs from this header are skipped without a message.
            If h1 = "#Operation Center Plug-In/Platform x64" Then
                ' Spaces are removed and LCase is applied, so "Menue_File = TRUE" matches
                ' "menue_file=true".
                h4 = h4.Replace(" ", "")
                h5 = h5.Replace(" ", "")
                h6 = h6.Replace(" ", "")

                ' All three capacity checks run before any slot is assigned. A plug-in flagged for
                ' a full menu is therefore skipped entirely, even for menus that still have room.
                If LCase(h4) = "menue_file=true" Or LCase(h5) = "menue_file=true" Or LCase(h6) = "menue_file=true" Then
                    If Form2.lang.Text = "1" Then
                        If cd > 5 Then MsgBox("The following plugin could not be loaded:" + vbCrLf + h2 + vbCrLf + vbCrLf + "The number of maximum possible plugins has been reached.", MsgBoxStyle.Critical) : GoTo 10
                    Else
                        If cd > 5 Then MsgBox("Das folgende Plug-In konnte nicht geladen werden:" + vbCrLf + h2 + vbCrLf + vbCrLf + "Die Anzahl der maximal möglichen Plug-Ins ist erreicht.", MsgBoxStyle.Critical) : GoTo 10
                    End If
                End If
                If LCase(h4) = "menue_extras=true" Or LCase(h5) = "menue_extras=true" Or LCase(h6) = "menue_extras=true" Then
                    If Form2.lang.Text = "1" Then
                        If ce > 5 Then MsgBox("The following plugin could not be loaded:" + vbCrLf + h2 + vbCrLf + vbCrLf + "The number of maximum possible plugins has been reached.", MsgBoxStyle.Critical) : GoTo 10
                    Else
                        If ce > 5 Then MsgBox("Das folgende Plug-In konnte nicht geladen werden:" + vbCrLf + h2 + vbCrLf + vbCrLf + "Die Anzahl der maximal möglichen Plug-Ins ist erreicht.", MsgBoxStyle.Critical) : GoTo 10
                    End If
                End If
                If LCase(h4) = "menue_context=true" Or LCase(h5) = "menue_context=true" Or LCase(h6) = "menue_context=true" Then
                    If Form2.lang.Text = "1" Then
                        If ck > 5 Then MsgBox("The following plugin could not be loaded:" + vbCrLf + h2 + vbCrLf + vbCrLf + "The number of maximum possible plugins has been reached.", MsgBoxStyle.Critical) : GoTo 10
                    Else
                        If ck > 5 Then MsgBox("Das folgende Plug-In konnte nicht geladen werden:" + vbCrLf + h2 + vbCrLf + vbCrLf + "Die Anzahl der maximal möglichen Plug-Ins ist erreicht.", MsgBoxStyle.Critical) : GoTo 10
                    End If
                End If

                ' The counter picks the slot, so slots fill in Dir enumeration order.
                ' ToolStripMenuItem17 is shown as soon as one File entry exists.
                If LCase(h4) = "menue_file=true" Or LCase(h5) = "menue_file=true" Or LCase(h6) = "menue_file=true" Then
                    If cd = 1 Then
                        PluginD1ToolStripMenuItem.Text = h7
                        PluginD1ToolStripMenuItem.Visible = True
                    End If
                    If cd = 2 Then
                        PluginD2ToolStripMenuItem.Text = h7
                        PluginD2ToolStripMenuItem.Visible = True
                    End If
                    If cd = 3 Then
                        PluginD3ToolStripMenuItem.Text = h7
                        PluginD3ToolStripMenuItem.Visible = True
                    End If
                    If cd = 4 Then
                        PluginD4ToolStripMenuItem.Text = h7
                        PluginD4ToolStripMenuItem.Visible = True
                    End If
                    If cd = 5 Then
                        PluginD5ToolStripMenuItem.Text = h7
                        PluginD5ToolStripMenuItem.Visible = True
                    End If
                    cd = cd + 1
                    ToolStripMenuItem17.Visible = True
                End If
                If LCase(h4) = "menue_extras=true" Or LCase(h5) = "menue_extras=true" Or LCase(h6) = "menue_extras=true" Then
                    If ce = 1 Then
                        PluginE1ToolStripMenuItem.Text = h7
                        PluginE1ToolStripMenuItem.Visible = True
                    End If
                    If ce = 2 Then
                        PluginE2ToolStripMenuItem.Text = h7
                        PluginE2ToolStripMenuItem.Visible = True
                    End If
                    If ce = 3 Then
                        PluginE3ToolStripMenuItem.Text = h7
                        PluginE3ToolStripMenuItem.Visible = True
                    End If
                    If ce = 4 Then
                        PluginE4ToolStripMenuItem.Text = h7
                        PluginE4ToolStripMenuItem.Visible = True
                    End If
                    If ce = 5 Then
                        PluginE5ToolStripMenuItem.Text = h7
                        PluginE5ToolStripMenuItem.Visible = True
                    End If
                    ce = ce + 1
                End If
                If LCase(h4) = "menue_context=true" Or LCase(h5) = "menue_context=true" Or LCase(h6) = "menue_context=true" Then
                    If ck = 1 Then
                        PluginK1ToolStripMenuItem.Text = h7
                        PluginK1ToolStripMenuItem.Visible = True
                    End If
                    If ck = 2 Then
                        PluginK2ToolStripMenuItem.Text = h7
                        PluginK2ToolStripMenuItem.Visible = True
                    End If
                    If ck = 3 Then
                        PluginK3ToolStripMenuItem.Text = h7
                        PluginK3ToolStripMenuItem.Visible = True
                    End If
                    If ck = 4 Then
                        PluginK4ToolStripMenuItem.Text = h7
                        PluginK4ToolStripMenuItem.Visible = True
                    End If
                    If ck = 5 Then
                        PluginK5ToolStripMenuItem.Text = h7
                        PluginK5ToolStripMenuItem.Visible = True
                    End If
                    ck = ck + 1
                End If
            End If
10:
            plFile = Dir()
        Loop
        ' The counter has passed 1 only if at least one plug-in took a slot in that menu.
        If ce > 1 Then
            ToolStripMenuItem10.Visible = True
        End If
        If ck > 1 Then
            ToolStripMenuItem23.Visible = True
        End If
    End Sub

    Public Sub fileOpSecurity()
        On Error Resume Next
        ' Either temp file present means a file operation did not finish, so deletion of both is
        ' attempted.
        If My.Computer.FileSystem.FileExists(Form2.WorkDir.Text + "~fileop0.tmp") Or My.Computer.FileSystem.FileExists(Form2.WorkDir.Text + "~fileop.tmp") Then
            My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text + "~fileop0.tmp")
            My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text + "~fileop.tmp")
            ' If either file survives deletion, the process is ended with End after the message,
            ' and nothing after it in this method runs.
            If My.Computer.FileSystem.FileExists(Form2.WorkDir.Text + "~fileop0.tmp") Or My.Computer.FileSystem.FileExists(Form2.WorkDir.Text + "~fileop.tmp") Then
                If Form2.lang.Text = "1" Then
                    MsgBox("An error occurred. Operation Center must be closed as a precaution.", MsgBoxStyle.Critical, Me.Text)
                Else
                    MsgBox("Es trat ein Fehler auf. Operation Center muss sicherheitshalber beendet werden.", MsgBoxStyle.Critical, Me.Text)
                End If
                End
                Application.Exit()
            End If
        End If
    End Sub

    ''' <summary>
    ''' path must end with a separator because "Descriptions.oc" is appended directly. The return
    ''' value is a String, or "" if the file is missing, empty or has no matching name.
    ''' </summary>
    Public Function getDescrFromFile(path As String, dn As String) As Object
        On Error Resume Next
        Dim h1 As String
        Dim h2 As String = ""
        ' Jumping to 20 skips FileClose because nothing was opened.
        If Not My.Computer.FileSystem.FileExists(path + "Descriptions.oc") Then GoTo 20
        FileOpen(1, path + "Descriptions.oc", OpenMode.Input)
        ' The file holds name/description line pairs. A trailing name with no description line
        ' ends the search unmatched.
        Do While EOF(1) = False
            If LOF(1) = 0 Then Exit Do
            h1 = LineInput(1) ' name
            If EOF(1) Then Exit Do
            h2 = LineInput(1) ' desc
            ' The name comparison ignores case. The first matching pair wins, so later duplicates
            ' are never read.
            If LCase(h1) = LCase(dn) Then GoTo 10
        Loop
        ' Reached only without a match, so the last description read is not returned by mistake.
        h2 = ""
10:
        FileClose(1)
20:
        Return h2
    End Function

    Public Sub startExtSignals()
        ' Milliseconds since a fixed epoch, used as the reference point for the 7000 ms window in
        ' extSignalAuswertung.
        startExtSignalTimer = (DateTime.UtcNow - New DateTime(2016, 1, 1)).TotalMilliseconds
    End Sub

    Public Sub extSignalAuswertung(p)
        ' Both settings default to 1, so sound is on unless one of them is stored as 0.
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) <> 0 Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Sound_Ext", 1) <> 0 Then
                ' Signals are suppressed for 7000 ms after startExtSignals. Example: a call 5000
                ' ms after the start does nothing, and one 8000 ms after it runs the helper.
                If startExtSignalTimer + 7000 < (DateTime.UtcNow - New DateTime(2016, 1, 1)).TotalMilliseconds Then
                    ' p=1 passes /msge and p=0 passes /msgf; any other value starts nothing.
                    If p = 1 Then
                        Shell(My.Application.Info.DirectoryPath + "\OC-all-CPUs-Ext.exe /msge", AppWinStyle.Hide)
                    End If
                    If p = 0 Then
                        Shell(My.Application.Info.DirectoryPath + "\OC-all-CPUs-Ext.exe /msgf", AppWinStyle.Hide)
                    End If
                End If
            End If
        End If
    End Sub
    Public Sub Activate2ndScreen()
        On Error Resume Next
        ' Opacity 0 keeps the window invisible while its placement is tested.
        Form23.Opacity = 0
        Form23.WindowState = FormWindowState.Normal
        Form23.Icon = Me.Icon
        Form23.Show()
        ' The window is placed past the right edge of the primary screen and maximized. The code
        ' treats a position of (0,0) after maximizing as still being on the primary screen.
        Form23.Left = My.Computer.Screen.Bounds.Width + 420
        Form23.Top = 300
        Form23.WindowState = FormWindowState.Maximized
        ' The fallbacks try left, then above, then below the primary screen, and each is tried
        ' only if the previous one ended at (0,0).
        If Form23.Left = 0 And Form23.Top = 0 Then
            Form23.WindowState = FormWindowState.Normal
            Form23.Left = -420
            Form23.WindowState = FormWindowState.Maximized
        End If
        If Form23.Left = 0 And Form23.Top = 0 Then
            Form23.WindowState = FormWindowState.Normal
            Form23.Left = 420
            Form23.Top = -300
            Form23.WindowState = FormWindowState.Maximized
        End If
        If Form23.Left = 0 And Form23.Top = 0 Then
            Form23.WindowState = FormWindowState.Normal
            Form23.Left = 420
            Form23.Top = My.Computer.Screen.Bounds.Height + 300
            Form23.WindowState = FormWindowState.Maximized
        End If
        ' The second screen is counted as missing only if all four placements failed.
        If Form23.Left = 0 And Form23.Top = 0 Then
            Form23.Hide()
            quickviewOn2ndScreen = 0
            ' The setting is set to 1 before the help appears, so the message and settings launch
            ' happen once per installation.
            If GetSetting("Operation Center x64 Platform", "Settings", "Show_2nd_Screen_Help", 0) = 0 Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Show_2nd_Screen_Help", 1)
                If Form2.lang.Text = "1" Then
                    MsgBox("This problem is sometimes caused by the graphics driver. Try the following in Windows display settings:" + vbCrLf + vbCrLf + "• Set both screens to the same scaling level (e.g. 125%)" + vbCrLf + "• Place both monitors close together" + vbCrLf + vbCrLf + "Then restart Operation Center.", MsgBoxStyle.Critical, "Second screen not recognised")
                Else
                    MsgBox("Dieses Problem wird manchmal durch den Grafiktreiber verursacht. Probieren Sie in den Windows Anzeigeeinstellungen Folgendes:" + vbCrLf + vbCrLf + "• Stellen Sie beide Bildschirme auf dieselbe Skalierungsstufe ein (z. B. 125 %)" + vbCrLf + "• Ordnen Sie beide Bildschirme nah beieinander an" + vbCrLf + vbCrLf + "Starten Sie Operation Center anschließend neu.", MsgBoxStyle.Critical, "Zweiter Bildschirm nicht erkannt")
                End If
                ' A one-line batch file in the work directory opens the display settings page; it
                ' is started with a hidden window.
                FileOpen(1, Form2.WorkDir.Text + "~runsettings.bat", OpenMode.Output)
                PrintLine(1, "@start ms-settings:display")
                FileClose(1)
                Shell(Form2.WorkDir.Text + "~runsettings.bat", AppWinStyle.Hide)
            End If
        Else
            ' On success the window is made visible, and the main form's preview controls are
            ' hidden because the second screen now shows that content.
            Form23.Opacity = 1.0
            DataGridView1.Visible = False
            PictureBox1.Visible = False
            RichTextBox1.Visible = False
            qTaskSel0.Visible = False
            qTaskSel1.Visible = False
            SecondMonitorSymbolDisplay.Image = Form23.SecondMonitorSymbol.Image
        End If
    End Sub

    Public Sub setMaskSlot(m As String)
        On Error Resume Next
        ' Stores the value in the form-wide maskSlot field as given; no check is made on it.
        maskSlot = m
    End Sub

End Class
