Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices

''' <summary>
''' The hidden hub: reads the switch of the command line and opens the tool it names.
''' </summary>
Public Class Form1
    Dim startExtSignalTimer
    Dim hasStarted = 0

    Private Declare Auto Function SystemParametersInfo Lib "user32" (uAction As Integer, uParam As Integer, lpvParam As String, fuWinIni As Integer) As Integer
    Private Declare Auto Function SendMessage Lib "user32" (hWnd As IntPtr, msg As Integer, wParam As IntPtr, lParam As IntPtr) As IntPtr

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        If hasStarted = 1 Then Exit Sub
        hasStarted = 1

        If LCase(Command()) = "/prepare" Then
            Application.Exit()
            Exit Sub
        End If

        If GetSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 0) = 1 And LCase(Command()) <> "/restart" Then
            Application.Exit()
            Exit Sub
        End If

        If GetSetting("Operation Center x64 Platform", "Boot", "Language", "") = "EN" Then lang.Text = "1"
        Form60.checkContrast()

        ' The non-modal tools keep this hidden form alive; every other switch ends here.
        If startTool(Command()) = 0 Then Application.Exit()
    End Sub

    ''' <summary>
    ''' Opens the tool that the switch names. Returns 1 when the tool stays open non-modal.
    ''' </summary>
    Function startTool(cmd As String) As Integer
        On Error Resume Next
        Dim sw As String = LCase(cmd)
        Dim userDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"

        If sw = "/ascii" Then
            Form10.ShowDialog()
        ElseIf sw = "/textbausteine" Then
            Form13.ShowDialog()
        ElseIf sw = "/symbole" Then
            Form55.initForm()
            Form55.ShowDialog()
        ElseIf sw = "/pc" Then
            ' Timestamp\pcinfo and Timestamp\color hold HH:mm while the tool is open elsewhere.
            If GetSetting("Operation Center x64 Platform", "Timestamp", "pcinfo") = Strings.Left(TimeString, 5) Then Return 0
            Form66.Show()
            Form66.Refresh()
            Form32.collectInfo()
            Form66.setNoQuit()
            Form66.Close()
            Form32.ShowDialog()
        ElseIf Strings.Left(sw, 17) = "/speicherbelegung" Then
            Form11.ShowDialog()
        ElseIf sw = "/slideshow" Then
            Form44.ShowDialog()
        ElseIf sw = "/color" Then
            If GetSetting("Operation Center x64 Platform", "Timestamp", "color") = Strings.Left(TimeString, 5) Then Return 0
            Form24.Opacity = 0
            Form24.Show()
            Form24.Timer2.Enabled = True
            Return 1
        ElseIf sw = "/capture" Then
            Form17.Show()
            Return 1
        ElseIf sw = "/peditorsc" Then
            loadEditorImage(userDir & "~scedit.png")
            ' The capture has no file of its own yet: "Save as" starts without a name.
            Form29.Dateiname.Text = ""
            Return 1
        ElseIf Strings.Left(sw, 8) = "/peditor" Then
            loadEditorImage(Strings.Right(cmd, Len(cmd) - 8))
            Return 1
        ElseIf Strings.Left(sw, 7) = "/search" Then
            Form36.ShowDialog()
        ElseIf sw = "/sysclean0" Then
            Form4.initFormSysClean0()
            Form4.Analysieren()
        ElseIf Strings.Left(sw, 11) = "/bereinigen" Or sw = "/sysclean" Then
            Form4.ShowDialog()
        ElseIf Strings.Left(sw, 11) = "/checkdrive" Then
            Form46.ShowDialog()
        ElseIf sw = "/datenrettung" Then
            Form9.ShowDialog()
        ElseIf sw = "/download" Then
            Form16.ShowDialog()
        ElseIf sw = "/website" Then
            Form40.ShowDialog()
        ElseIf sw = "/audiorec" Then
            Form37.ShowDialog()
        ElseIf sw = "/calendar" Then
            Form59.ShowDialog()
        ElseIf Strings.Left(sw, 7) = "/export" Then
            Form54.initForm()
            Form54.ShowDialog()
        ElseIf Strings.Left(sw, 14) = "/multiplefiles" Then
            Form49.TextBox1.Text = Strings.Right(cmd, Len(cmd) - 14)
            Form49.TextBox2.Text = "*.*"
            Form49.ShowDialog()
        ElseIf sw = "/voiceinput" Then
            startVoiceInput()
            Return 1
        ElseIf sw = "/services" Then
            ' Verifying copied files shows Form7 non-modal; the other services end the process.
            Form6.ServicesSubArea()
            Return 1
        ElseIf sw = "/chkorientation" Then
            checkOrientation()
        ElseIf sw = "/msge" Then
            playSignal(1)
        ElseIf sw = "/msgf" Then
            playSignal(0)
        ElseIf sw = "/wallpaper" Then
            SystemParametersInfo(20, 0, userDir & "Operation Center Wallpaper.png", 3)
        ElseIf sw = "/power" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 1 Then playAndWait(My.Application.Info.DirectoryPath & "\Sound_Monitor_Power_Off")
            SendMessage(New IntPtr(&HFFFF), &H112, New IntPtr(&HF170), New IntPtr(2))
        ElseIf sw = "/restart" Then
            restartMain()
        ElseIf sw = "/notizzettel" Then
            Form15.ShowDialog()
        ElseIf sw = "/eclp" Then
            Form26.ShowDialog()
        ElseIf Strings.Left(sw, 5) = "/help" Or sw = "/tips" Then
            Form27.showTopic(Strings.Mid(sw, 2))
            Form27.ShowDialog()
        ElseIf sw = "/feedback" Then
            If lang.Text = "1" Then
                Shell("explorer ""https://www.vendor.example/operationcenter/feedback.php?lang=en""", vbNormalFocus)
            Else
                Shell("explorer ""https://www.vendor.example/operationcenter/feedback.php""", vbNormalFocus)
            End If
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Form67 is named only here: where System.Speech is missing, the method that names it fails.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining)>
    Sub startVoiceInput()
        Form67.listen()
    End Sub

    ''' <summary>
    ''' Loads the picture into the editor (/peditor&lt;path&gt;, /peditorsc) and shows it non-modal.
    ''' </summary>
    Sub loadEditorImage(path As String)
        On Error Resume Next
        Dim fs As New FileStream(path, FileMode.Open, FileAccess.Read)
        Dim img As New Bitmap(Image.FromStream(fs))
        fs.Close()
        Form29.PictureBox1.Image = img.Clone
        Form29.PictureBox2.Image = img.Clone
        Form29.PictureBox3.Image = img.Clone
        Form29.Dateiname.Text = path
        Form29.updateInfo()
        Form29.Show()
    End Sub

    ''' <summary>
    ''' /chkorientation: the EXIF orientation (tag 0x0112) of Temporary\Check_Orientation_of goes to
    ''' Temporary\Check_Orientation_res, 0 when the image has none.
    ''' </summary>
    Sub checkOrientation()
        On Error Resume Next
        Dim res As Integer = 0
        ' FromFile: under Mono an image read from a stream carries no EXIF properties.
        Dim img As Image = Image.FromFile(GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_of", "").Replace("\", IO.Path.DirectorySeparatorChar))
        For Each pi As Imaging.PropertyItem In img.PropertyItems
            If pi.Id = &H112 Then res = BitConverter.ToUInt16(pi.Value, 0)
        Next
        img.Dispose()
        SaveSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", res)
    End Sub

    ''' <summary>
    ''' /msge (p = 1, Sound_Signal) and /msgf (p = 0, Sound_Notice): the signal that a job ended.
    ''' </summary>
    Sub playSignal(p)
        On Error Resume Next
        If p = 1 Then
            playAndWait(My.Application.Info.DirectoryPath & "\Sound_Signal")
        Else
            playAndWait(My.Application.Info.DirectoryPath & "\Sound_Notice")
        End If
    End Sub

    ''' <summary>
    ''' Plays a sound to its end before the process exits, but waits at most 5 s (where no sound
    ''' device answers, playing would otherwise not return).
    ''' </summary>
    Sub playAndWait(soundFile As String)
        Dim t As New Threading.Thread(Sub()
                                          Try
                                              My.Computer.Audio.Play(soundFile, AudioPlayMode.WaitToComplete)
                                          Catch
                                          End Try
                                      End Sub)
        t.IsBackground = True
        t.Start()
        t.Join(5000)
    End Sub

    ''' <summary>
    ''' /restart: waits up to 60 s until OC-all-CPUs has exited, then starts it again.
    ''' </summary>
    Sub restartMain()
        On Error Resume Next
        For i As Integer = 1 To 120
            If Process.GetProcessesByName("OC-all-CPUs").Length = 0 Then Exit For
            Threading.Thread.Sleep(500)
        Next
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs.exe", AppWinStyle.NormalFocus)
    End Sub

    Public Sub startExtSignals()
        On Error Resume Next
        startExtSignalTimer = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
    End Sub

    ''' <summary>
    ''' p = 1 success, p = 0 failure: plays the signal when the job took more than 7 s.
    ''' </summary>
    Public Sub extSignalAuswertung(p)
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 0 Then Exit Sub
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound_Ext", 1) = 0 Then Exit Sub
        If startExtSignalTimer + 7000 < (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
            If p = 1 Then Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /msge", AppWinStyle.Hide)
            If p = 0 Then Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /msgf", AppWinStyle.Hide)
        End If
    End Sub

    Public Sub checkIfOptical(drv As String)
        On Error Resume Next
        Dim output = 0
        For Each drive As DriveInfo In DriveInfo.GetDrives()
            If LCase(Strings.Left(drive.Name, 2)) = LCase(Strings.Left(drv, 2)) Then
                If drive.DriveType = DriveType.CDRom Then
                    output = 1
                    Exit For
                End If
            End If
        Next
        isOptical.Text = output.ToString
    End Sub

    Public Function JPEGenc(ByVal format As Imaging.ImageFormat) As Imaging.ImageCodecInfo
        On Error Resume Next
        For Each reply As Imaging.ImageCodecInfo In Imaging.ImageCodecInfo.GetImageDecoders()
            If reply.FormatID = format.Guid Then Return reply
        Next
        Return Nothing
    End Function

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        Timer3.Enabled = False
    End Sub
End Class
