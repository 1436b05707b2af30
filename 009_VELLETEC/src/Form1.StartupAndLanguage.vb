' Runs the startup checks for the quick-access window and then sets up its text and timers.
' Form1_Load returns through Application.Exit whenever a check fails, and otherwise continues to
' the language and timer setup at the end. The checks look at the command line, registry values,
' the install folder and its drive, the Windows version and the result of decpats on the first
' line of OC-all-CPUs.pa. With "/maintenance" on the command line, continueInit runs at once;
' otherwise Timer16 is started.
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Media
Imports Microsoft.VisualBasic.FileIO
Imports System.Security.Permissions
Imports System.Runtime.CompilerServices
Imports System.Text
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read only after decpats(sal) runs; startup continues only when this value ends in "PA_OK".
    ''' </summary>
    Private pats_chk As String

    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel6 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel8 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel10 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel12 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel13 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel14 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Timer10 As System.Windows.Forms.Timer

#Region "Quick Access"

    ''' <summary>
    ''' Declared without a type, so it holds an Object; the load handler sets it to 4 when the
    ''' one-shot VELLETEC_Quick flag is found.
    ''' </summary>
    Private t16cnt
    Private Property e As EventArgs

#End Region ' Quick Access

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any failing statement below, such as FileOpen on a missing .pa file, is skipped and
        ' execution moves to the next line.
        On Error Resume Next
        If LCase(Command()) = "/prepare" Then
            Application.Exit()
            Exit Sub
        End If
        If GetSetting("Operation Center x64 Platform", "boot", "$$$", "") = "" Then
            Application.Exit()
            Exit Sub
        End If
        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\OC-all-CPUs.exe") = False Then
            Application.Exit()
            Exit Sub
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Welcome_Window", 0) = 0 Then
            Application.Exit()
            Exit Sub
        End If
        ' Cuts the last nine characters ("Documents") from the Documents path, so
        ' "C:\Users\Name\Documents" becomes "C:\Users\Name\" and the search below looks for
        ' "C:\Users\Name\onedrive\" anywhere in the program folder, ignoring case.
        Dim DocumentsDriveWait As String = Strings.Left(FileIO.SpecialDirectories.MyDocuments, Len(FileIO.SpecialDirectories.MyDocuments) - 9)
        If InStr(" " & My.Application.Info.DirectoryPath & ChrW(92), DocumentsDriveWait & "onedrive" & ChrW(92), CompareMethod.Text) > 0 Then
            MsgBox("Operation Center kann nicht von OneDrive ausgeführt werden / Operation Center cannot be run from OneDrive", MsgBoxStyle.Critical, "Operation Center")
            End
        End If

        'StartUpFromRemovableMedia
        For Each d As IO.DriveInfo In IO.DriveInfo.GetDrives
            ' Compares only the drive letter and colon, so "d:" matches "D:\Apps"; every other
            ' drive is skipped.
            If LCase(Strings.Left(d.Name, 2)) <> LCase(Strings.Left(My.Application.Info.DirectoryPath, 2)) Then Continue For
            ' The program's own drive passes only if it is fixed; any other drive type ends
            ' startup.
            If d.DriveType = DriveType.Fixed Then Continue For
            Application.Exit()
            Exit Sub
        Next d

        If GetSetting("Operation Center x64 Platform", "Temporary", "VELLETEC_Quick", 0) = 1 Then
            ' The flag is deleted before it is acted on, so it affects only one launch.
            DeleteSetting("Operation Center x64 Platform", "Temporary", "VELLETEC_Quick")
            t16cnt = 4
        End If

        If GetSetting("Operation Center x64 Platform", "Temporary", "Start_Uninst", 0) = 1 Then
            ' The form is made invisible before exiting.
            Me.Opacity = 0
            Application.Exit()
            Exit Sub
        End If

        ' Compares the start of the version string: "6.1.7601" and "10.0.19045" pass, while
        ' "6.0.6002" and "5.1.2600" end startup.
        If Strings.Left(My.Computer.Info.OSVersion.ToString, 3) = "6.0" Or Strings.Left(My.Computer.Info.OSVersion.ToString, 2) = "5." Or Strings.Left(My.Computer.Info.OSVersion.ToString, 2) = "4." Then
            Application.Exit()
            Exit Sub
        End If


        ' Keeps the form off screen while the remaining checks run.
        Me.Hide()


        ' Only the first line of the file is read; file number 19 is closed again right after.
        FileOpen(19, My.Application.Info.DirectoryPath & "\OC-all-CPUs.pa", OpenMode.Input)
        Dim sal As String = LineInput(19)
        FileClose(19)
        decpats(sal)
        If Strings.Right(pats_chk, 5) <> "PA_OK" Then
            Application.Exit()
            Exit Sub
        End If


        ' Removed on every start that gets this far.
        DeleteSetting("Operation Center x64 Platform", "Settings", "VELLETEC_Restart")

        checkRun()

        ' Only the value "EN" switches to English; any other value leaves the German texts in
        ' place.
        If GetSetting("Operation Center x64 Platform", "Boot", "Language", "") = "EN" Then lang.Text = ("1")

        If lang.Text = "1" Then
            ' Saves the width of LinkLabel13 before its text changes, so that LinkLabel1 can be
            ' moved by the difference later.
            Dim RestoreTextWidth As Integer = LinkLabel13.Width

            Me.Text = "Operation Center Quick Access"
            CheckBox1.Text = "Execute when starting Windows"
            Label8.Text = "Maintenance of the PC"
            Label9.Text = "Choose an option:"
            Label13.Text = "Operation Center Quick Access"
            LinkLabel1.Text = "Maintenance of the PC"
            LinkLabel3.Text = "Show Photos"
            LinkLabel4.Text = "ASCII Code Table"
            LinkLabel5.Text = "Extended Clipboard"
            LinkLabel6.Text = "Notes && To-Do"
            LinkLabel8.Text = "Determine Color Value"
            LinkLabel9.Text = "Troubleshoot Windows"
            LinkLabel10.Text = "Determine IP Address" & vbCrLf & "and Location"
            LinkLabel12.Text = "Text Modules"
            LinkLabel13.Text = "Settings"
            LinkLabel14.Text = "Download Manager"
            LinkLabel16.Text = "PC Info"
            LinkLabel17.Text = "Clean-Up a Drive"
            LinkLabel18.Text = "Check a Drive"
            LinkLabel19.Text = "Optimise a Drive"
            LinkLabel20.Text = "Rescue Data from a CD or DVD"
            LinkLabel21.Text = "Uninstall a Program"
            LinkLabel22.Text = "Run Control Panel"
            LinkLabel23.Text = "Back"
            LinkLabel24.Text = "Windows Troubleshooting"
            LinkLabel28.Text = "Display Troubleshooting"
            LinkLabel29.Text = "Symbols and Emojis"
            LinkLabel30.Text = "The screen content suddenly appears yellowish"
            LinkLabel31.Text = "I have opened another desktop. How do I get back to the original desktop?"
            LinkLabel32.Text = "The screen content is rotated by 90° or 180°"
            LinkLabel34.Text = "Calendar"
            StoppuhrToolStripMenuItem.Text = "&Stop Watch && Timer"
            DatumUndUhrzeitÄndernToolStripMenuItem.Text = "&Change Date and Time"

            ' If LinkLabel13 goes from 90 to 70 pixels wide, LinkLabel1.Left decreases by 20.
            Me.LinkLabel1.Left = Me.LinkLabel1.Left - (RestoreTextWidth - LinkLabel13.Width)
            If Form8.dpiMeasure.Width >= 170 Then
            End If

            If Form8.dpiMeasure.Width >= 280 Then
            End If
        Else
            If Form8.dpiMeasure.Width >= 170 Then
            End If
            If Form8.dpiMeasure.Width >= 280 Then
            End If
        End If

        PictureBox2.Height = 1
        PictureBox4.Height = 1
        PictureBox6.Height = 1
        ' "/maintenance" skips Timer16 and runs continueInit straight away, with a title in the
        ' chosen language.
        If LCase(Command()) = "/maintenance" Then
            If lang.Text = "1" Then
                Me.Text = "Maintenance of the PC"
                Label13.Text = "Maintenance of the PC"
            Else
                Me.Text = "Wartung des PCs"
                Label13.Text = "Wartung des PCs"
            End If
            Call continueInit()
        Else
            Timer16.Enabled = True
        End If
        ' Started on both paths, after the branch above.
        Timer10.Enabled = True
    End Sub
End Class
