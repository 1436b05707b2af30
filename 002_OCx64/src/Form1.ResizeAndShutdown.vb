' Forwards form resizes to the layout code and runs the shutdown routine once. Form1_Resize passes
' resize events to resizing(1), but only after startup has finished and not while full-screen mode
' is being switched. Ende deletes temporary files from Form2.WorkDir.Text and the all-users
' application data folder and removes older verification files. It then writes the full-screen
' flag and window geometry to the registry settings, may open a purchase page in the browser once
' per day, and finally calls Application.Exit.
Option Explicit On
Imports System.IO
Imports System.IO.Directory
Imports VB = Microsoft.VisualBasic
Imports System.Diagnostics
Imports Microsoft.VisualBasic.Devices
Imports Microsoft.VisualBasic.FileIO
Imports System.IO.Compression
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Form1_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        On Error Resume Next
        ' Resize events raised before startUpFullyCompleted is set are ignored.
        If startUpFullyCompleted = 0 Then Exit Sub
        ' While goingFull is 1, the full-screen switch changes the size itself, so no relayout is
        ' triggered here.
        If goingFull = 1 Then Exit Sub
        resizing(1)
    End Sub
    ' Application.Exit() at the end of Ende raises FormClosing again, which calls Ende: it runs once.
    Dim endeRuns = 0
    Sub Ende()
        ' Any file that is missing or locked makes SetAttributes or DeleteFile throw, and Resume
        ' Next lets every later step still run.
        On Error Resume Next
        If endeRuns = 1 Then Exit Sub
        endeRuns = 1
        Dim appdatadir As String, apppath As String
        ' appdatadir gets a trailing backslash here, but Form2.WorkDir.Text is joined directly, so
        ' it must already end with a separator.
        appdatadir = FileIO.SpecialDirectories.AllUsersApplicationData & "\"
        ' Attributes are reset to normal first because deleting a read-only file fails in .NET.
        File.SetAttributes(Form2.WorkDir.Text & "~apps.tmp", vbNormal)
        File.SetAttributes(Form2.WorkDir.Text & "~webcam.tmp", vbNormal)
        File.SetAttributes(appdatadir & "~exec_as_admin.tmp", vbNormal)
        File.SetAttributes(Form2.WorkDir.Text & "~runbrowser.bat", vbNormal)
        File.SetAttributes(Form2.WorkDir.Text & "~runcmd.tmp", vbNormal)
        File.SetAttributes(Form2.WorkDir.Text & "~rundir.bat", vbNormal)
        File.SetAttributes(Form2.WorkDir.Text & "~runsettings.bat", vbNormal)
        File.SetAttributes(Form2.WorkDir.Text & "~zip_preview.tmp", vbNormal)
        My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "~apps.tmp")
        My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "~webcam.tmp")
        My.Computer.FileSystem.DeleteFile(appdatadir & "~exec_as_admin.tmp")
        My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "~runbrowser.bat")
        My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "~runcmd.tmp")
        My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "~rundir.bat")
        My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "~runsettings.bat")
        My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "~zip_preview.tmp")
        ' These batch files are removed only when no cmd process is running, since one of them may
        ' still be executing.
        If Process.GetProcessesByName("cmd").Count = 0 Then
            File.SetAttributes(Form2.WorkDir.Text & "~extract.bat", vbNormal)
            File.SetAttributes(Form2.WorkDir.Text & "~checkdrive.bat", vbNormal)
            File.SetAttributes(Form2.WorkDir.Text & "~checksysfiles.bat", vbNormal)
            My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "~extract.bat")
            My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "~checkdrive.bat")
            My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "~checksysfiles.bat")
        End If
        ' These attribute flags make Dir also match hidden, read-only and system files. Calling
        ' Dir() with no arguments continues the same search.
        apppath = Dir(Form2.WorkDir.Text & "~sha256_verify_*.tmp", vbHidden + vbReadOnly + vbSystem)
        Do While apppath <> ""
            ' Files dated today or yesterday are kept, and the time of day is ignored. For
            ' example, on the 10th, files from the 9th and 10th stay and a file from the 8th is
            ' deleted.
            If ((FileDateTime(Form2.WorkDir.Text & apppath).ToShortDateString = Today.ToShortDateString) Or
                (FileDateTime(Form2.WorkDir.Text & apppath).ToShortDateString = Today.AddDays(-1).ToShortDateString)) Then
            Else
                File.SetAttributes(Form2.WorkDir.Text & apppath, vbNormal)
                My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & apppath)
            End If
            apppath = Dir()
        Loop
        If My.Computer.FileSystem.FileExists(Form2.WorkDir.Text & "~indexedsearch.tmp") Then
            ' The index file survives only if Search_Index_Date matches today's DateString.
            ' Otherwise both the setting and the file are removed together.
            If GetSetting("Operation Center x64 Platform", "Settings", "Search_Index_Date", "") = DateString Then
            Else
                DeleteSetting("Operation Center x64 Platform", "Settings", "Search_Index_Date")
                My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "~indexedsearch.tmp")
            End If
        End If
        ' Window geometry is saved only when full-screen mode is off, so the last windowed
        ' position is kept.
        If GanzerBildschirmToolStripMenuItem.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Full_Screen", 1)
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Full_Screen", 0)
            If isMaximized = 1 Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_maximized", 1)
            Else
                ' When the window is minimized nothing is written, and the previously stored
                ' geometry remains.
                If WindowState = FormWindowState.Normal Then
                    SaveSetting("Operation Center x64 Platform", "Settings", "Window_left", Left)
                    SaveSetting("Operation Center x64 Platform", "Settings", "Window_top", Top)
                    SaveSetting("Operation Center x64 Platform", "Settings", "Window_width", Width)
                    SaveSetting("Operation Center x64 Platform", "Settings", "Window_height", Height)
                    SaveSetting("Operation Center x64 Platform", "Settings", "Window_maximized", 0)
                End If
            End If
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
        Else
            If isRestarting = 0 Then
                ' Last_Free_Notice holds the date the page was last opened, which limits the
                ' browser launch to once per day.
                If GetSetting("Operation Center x64 Platform", "Settings", "Last_Free_Notice", "") = DateString Then
                Else
                    ' The page opens either when DateiinhaltToolStripMenuItem is disabled or when
                    ' openBuyPage is 1, and openBuyPage also selects the URL without the free
                    ' flag.
                    If (Not DateiinhaltToolStripMenuItem.Enabled) Or openBuyPage = 1 Then
                        SaveSetting("Operation Center x64 Platform", "Settings", "Last_Free_Notice", DateString)
                        If openBuyPage = 1 Then
                            ' A lang value of "1" selects one page name, and any other value
                            ' selects the other.
                            If Form2.lang.Text = "1" Then
                                Shell("explorer ""https://www.vendor.example/operationcenter/buy.php""", vbNormalFocus)
                            Else
                                Shell("explorer ""https://www.vendor.example/operationcenter/kaufen.php""", vbNormalFocus)
                            End If
                        Else
                            If Form2.lang.Text = "1" Then
                                Shell("explorer ""https://www.vendor.example/operationcenter/buy.php?free=1""", vbNormalFocus)
                            Else
                                Shell("explorer ""https://www.vendor.example/operationcenter/kaufen.php?free=1""", vbNormalFocus)
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' This is the last step, so all settings have been written before the exit starts.
        Application.Exit()
    End Sub
End Class
