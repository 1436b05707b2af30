' Builds and maintains the folder and drive list of this form, and handles its activation and
' closing. EinlesenLaufwerke rebuilds ListView1 for the path in Form4.Location.Text. It collects
' subfolders through Form4.SortField, adds drives and fixed shortcut entries, then calls
' setLastOpenedFolder to bold the child folder recorded in the shared oldLoc. trimDescr rewrites
' the Descriptions.oc file in that same location. FormClosing saves the window bounds to the
' registry settings, and the closingOnce flag lets it run only once.
Imports System.IO
Imports System.Security
Imports System.Threading
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Form3
    Inherits System.Windows.Forms.Form


''' <summary>
''' Descriptions.oc holds pairs of lines: an item name relative to the location, then its
''' description. A first pass only checks whether any named file or folder is gone, so the file is
''' rewritten only when that happens.
''' </summary>
Public Sub trimDescr()
    On Error Resume Next
    Dim DscOpen As Integer  'for trimming Descriptions when items are deleted via windows explorer
    Dim DscLoc As String    'for trimming Descriptions when items are deleted via windows explorer
    Dim lin1, lin2 As String

    DscLoc = Form4.Location.Text
    DscOpen = 0
    ' Without the file, EOF below fails and the loop would never end.
    If File.Exists(DscLoc & "Descriptions.oc") = False Then Exit Sub
    FileOpen(1, DscLoc & "Descriptions.oc", OpenMode.Input)
    ' Each pass of the loop reads two lines, so a file with an odd line count makes the last
    ' LineInput fail; On Error Resume Next carries on past it.
    Do Until EOF(1)
        lin1 = LineInput(1)
        lin2 = LineInput(1)
        If File.Exists(DscLoc & lin1) = True Or Directory.Exists(DscLoc & lin1) = True Then
        Else
            ' One missing item is enough to require the rewrite.
            DscOpen = 1
            Exit Do
        End If
    Loop
    FileClose(1)
    If DscOpen = 1 Then
        FileOpen(1, DscLoc & "Descriptions.oc", OpenMode.Input)
        ' The second pass copies only the pairs whose item still exists into the temporary file
        ' Descriptions.oc_.
        FileOpen(2, DscLoc & "Descriptions.oc_", OpenMode.Output)
        Do Until EOF(1)
            lin1 = LineInput(1)
            lin2 = LineInput(1)
            If File.Exists(DscLoc & lin1) = True Or Directory.Exists(DscLoc & lin1) = True Then
                PrintLine(2, lin1)
                PrintLine(2, lin2)
            End If
        Loop
        FileClose(2)
        FileClose(1)
        If File.Exists(DscLoc & "Descriptions.oc_") = True Then
            ' The file is kept hidden (see below), and its attribute is cleared before deleting
            ' it.
            SetAttr(DscLoc & "Descriptions.oc", vbNormal)
            File.Delete(DscLoc & "Descriptions.oc")

            ' If no pair survived, the temporary file is empty and is deleted too, so no
            ' Descriptions.oc remains.
            If FileLen(DscLoc & "Descriptions.oc_") = 0 Then
                File.Delete(DscLoc & "Descriptions.oc_")
            Else
                File.Move(DscLoc & "Descriptions.oc_", DscLoc & "Descriptions.oc")
                SetAttr(DscLoc & "Descriptions.oc", vbHidden)
            End If

        End If
    End If

End Sub
''' <summary>
''' Bolds the entry in ListView1 that names the child folder along oldLoc, the path the user came up
''' from.
''' </summary>
Public Sub setLastOpenedFolder()
    On Error Resume Next
    If GetSetting("Operation Center x64 Platform", "Settings", "Show_last_visited_Folder", 0) = 0 Then Exit Sub

    ' oldLoc is kept only while it still starts with the current location; otherwise it is reset
    ' to the current location.
    If Strings.Left(oldLoc, Len(Form4.Location.Text)) <> Form4.Location.Text Then oldLoc = Form4.Location.Text
    If Form4.Location.Text = SpecialDirectories.Desktop & "\" Then Exit Sub
    If Form4.Location.Text = SpecialDirectories.MyDocuments & "\" Then Exit Sub
    If Form4.Location.Text = SpecialDirectories.MyPictures & "\" Then Exit Sub
    ' Dropping the last nine characters of the documents path and appending "onedrive\" gives the
    ' OneDrive folder next to it when the path ends in Documents.
    If LCase(Form4.Location.Text) = LCase(Strings.Left(LCase(SpecialDirectories.MyDocuments), Len(SpecialDirectories.MyDocuments) - 9) & "onedrive\") Then Exit Sub
    ' The five appended "|" guarantee indices 0 to 5 even when the setting is empty.
    Dim cloud0 = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud0", "") & "|||||").Split("|"c)
    If LCase(Form4.Location.Text) = LCase(SpecialDirectories.MyPictures & "\" & cloud0(0) & "\") And Len(cloud0(0)) > 0 And cloud0(4) = "on" Then Exit Sub
    Dim i
    Dim Ten As Integer = 0
    For i = 1 To Len(SpecialDirectories.MyDocuments)
        If Strings.Right(Strings.Left(SpecialDirectories.MyDocuments, i), 1) = "\" Then
            Ten += 1
            If Ten = 3 Then
                Dim downloadsFolder = Strings.Left(SpecialDirectories.MyDocuments, i) & "Downloads\"
                Exit For
            End If
        End If
    Next

    Dim checkIfexists = oldLoc
    Dim leftString As Integer = 0
    Dim lastOpenedFolder As String = ""
    ' Example: location "C:\A\" (length 5) and oldLoc "C:\A\B\C\". The forward search from 6 finds
    ' "\" at 7, which cuts the path to "C:\A\B\". The backward search then finds "\" at 5, which
    ' leaves "B\" and then "B".
    leftString = Len(Form4.Location.Text)
    For i = leftString + 1 To Len(checkIfexists)
        If Strings.Right(Strings.Left(checkIfexists, i), 1) = "\" Then leftString = i : Exit For
    Next
    checkIfexists = Strings.Left(checkIfexists, leftString)
    For i = leftString - 1 To 1 Step -1
        If Strings.Right(Strings.Left(checkIfexists, i), 1) = "\" Then
            Dim leftString2 = Strings.Left(checkIfexists, i)
            lastOpenedFolder = Strings.Right(checkIfexists, Len(checkIfexists) - i)
            lastOpenedFolder = lastOpenedFolder.Replace("\", "")
            Exit For
        End If
    Next
    If lastOpenedFolder = "" Then Exit Sub
    ' Only the first item with that exact text is bolded. The list was just rebuilt, so no earlier
    ' bold font remains.
    For i = 0 To ListView1.Items.Count - 1
        If ListView1.Items.Item(i).Text = lastOpenedFolder Then
            ListView1.Items.Item(i).font = New System.Drawing.Font(ListView1.Font.Name, ListView1.Font.Size, FontStyle.Bold)
            Exit For
        End If
    Next


End Sub

Public Sub EinlesenLaufwerke()
    On Error Resume Next
    Dim Test, i As Integer
    Dim sFilename, Name As String
    Dim TimeDiff As Double
    ' Start time in milliseconds. It is compared at the end to detect a refresh that took more
    ' than 10 seconds.
    TimeDiff = (DateTime.UtcNow - New DateTime(2016, 1, 1)).TotalMilliseconds
    ListView1.Items.Clear()
    ' The ".." entry is left out for the OneDrive folder, for the cloud folder when it is enabled
    ' and shown, and for drive roots such as "C:\" (length 3).
    If LCase(Form4.Location.Text) = LCase(Strings.Left(LCase(SpecialDirectories.MyDocuments), Len(SpecialDirectories.MyDocuments) - 9) & "onedrive\") Then GoTo 2
    Dim cloud0 = (GetSetting("Operation Center x64 Platform", "Temporary", "cloud0", "") & "|||||").Split("|"c)
    If LCase(Form4.Location.Text) = LCase(SpecialDirectories.MyPictures & "\" & cloud0(0) & "\") And Len(cloud0(0)) > 0 And cloud0(4) = "on" And cloud0(5) = "show" Then GoTo 2
    If Len(Form4.Location.Text) > 3 Then
        ListView1.Items.Add("..", "Ordner")

    End If

2:
    Test = 0
    ' Test = 1 means hidden folders are listed as well.
    If GetSetting("Operation Center x64 Platform", "Settings", "Show_Hidden", 0) = 1 Then Test = 1
    ' drvCnt counts the listed subfolders and drives. It does not count "..", the cloud and
    ' OneDrive entries or the fixed shortcuts.
    drvCnt = 0
    Form4.SortField.Items.Clear()

    ' Dir$ also returns files, and the loop keeps only names that exist as directories. SortField
    ' serves as the collecting list.
    sFilename = Dir$(Form4.Location.Text, _
                     FileAttribute.ReadOnly Or FileAttribute.Hidden Or _
                     FileAttribute.System Or _
                     FileAttribute.Directory)

    Do While (sFilename <> "")
        Name = Form4.Location.Text & sFilename
        If Directory.Exists(Name) = True Then
            If Test = 1 Then
                Form4.SortField.Items.Add(sFilename)
                drvCnt = drvCnt + 1

            Else
                If (File.GetAttributes(Form4.Location.Text & sFilename) And FileAttributes.Hidden) = FileAttributes.Hidden Then
                Else
                    Form4.SortField.Items.Add(sFilename)
                    drvCnt = drvCnt + 1

                End If
            End If
        End If
        sFilename = Dir$()
    Loop
    For i = 0 To Form4.SortField.Items.Count - 1
        ' Folders appear in the order SortField holds them, before any drive.
        ListView1.Items.Add(Form4.SortField.Items(i).ToString, "Ordner")

    Next
    Dim Drives() As DriveInfo
    Drives = DriveInfo.GetDrives()

    Dim s As String

    For Each d As DriveInfo In Drives
        s = Strings.Left(d.Name, 2)
        ' Example: "C:\" with label "System" gives "C: [System]". If reading the label of a drive
        ' that is not ready fails, this line is skipped and the bare letter is added.
        If Len(d.VolumeLabel) > 0 Then s &= " [" & d.VolumeLabel & "]"

        ListView1.Items.Add(s, "Laufwerk")
        drvCnt = drvCnt + 1

    Next

    ' The cloud entry is shown under the display name stored in field 1 of the setting.
    If Directory.Exists(SpecialDirectories.MyPictures & "\" & cloud0(0) & "\") And Len(cloud0(0)) > 0 And cloud0(4) = "on" Then ListView1.Items.Add(cloud0(1), "Laufwerk")

    If Directory.Exists(Strings.Left(SpecialDirectories.MyDocuments, Len(SpecialDirectories.MyDocuments) - 9) & "OneDrive\") Then ListView1.Items.Add("OneDrive", "Laufwerk")
    ListView1.Items.Add("Desktop", "Desktop")
    ListView1.Items.Add("Dokumente", "Ordner")
    ListView1.Items.Add("Downloads", "Ordner")
    ' lang "1" selects the English label.
    If Form4.lang.Text = "1" Then ListView1.Items.Add("Pictures", "Bilder") Else ListView1.Items.Add("Bilder", "Bilder")

    setLastOpenedFolder()

    ' Only a refresh slower than 10 seconds, with No_Auto_Drive_Update at its default of 1, turns
    ' off later automatic updates through noDriveUpdateCurrent.
    If TimeDiff + 10000 < (DateTime.UtcNow - New DateTime(2016, 1, 1)).TotalMilliseconds Then
        If GetSetting("Operation Center x64 Platform", "Settings", "No_Auto_Drive_Update", 1) = 1 Then
            Form4.noDriveUpdateCurrent.Text = "1"
            If GetSetting("Operation Center x64 Platform", "Settings", "Slow_Network_Drive_Note", 0) = 1 Then
            Else
                Dim networkdrive = 0

                For iNetworkDrive = 0 To My.Computer.FileSystem.Drives.Count - 1
                    If My.Computer.FileSystem.Drives.Item(iNetworkDrive).DriveType = DriveType.Network Then networkdrive = 1 : Exit For
                Next
                If networkdrive = 1 Then
                    If Form4.lang.Text = "1" Then
                        MsgBox("Updating the drive list takes a long time because a network drive is not responding. Make sure it is responsive to avoid future lags.", vbInformation, "Note")
                    Else
                        MsgBox("Das Aktualisieren der Laufwerksliste dauert sehr lange, weil ein Netzlaufwerk nicht reagiert. Tragen Sie Sorge dafür, dass es reagiert, um zukünftige Verzögerungen zu vermeiden.", vbInformation, "Hinweis")
                    End If
                End If
                ' Saved whether or not a network drive was found, so the note is considered at
                ' most once.
                SaveSetting("Operation Center x64 Platform", "Settings", "Slow_Network_Drive_Note", 1)
            End If

        End If
    End If
End Sub

''' <summary>
''' With the quick view on a second screen, this restarts Form10's Timer2 if it is stopped.
''' Switching Timer1 off and on restarts its interval countdown.
''' </summary>
Private Sub Form3_Activated(sender As Object, e As EventArgs) Handles Me.Activated
    On Error Resume Next
    If quickviewOn2ndScreen = 1 Then
        If Not Form10.Timer2.Enabled Then
            Form10.Timer2.Enabled = True
            Form10.Activate()
            Form10.Timer1.Enabled = False
            Form10.Timer1.Enabled = True
        End If
    End If
End Sub

Private Sub Form3_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
    On Error Resume Next
    ' Clears the Shift state so a key held when focus left is not remembered as still pressed.
    shiftPressed = 0
End Sub

Private Sub Form3_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    On Error Resume Next
    ' Under Mono Application.Exit raises FormClosing again; the close runs once.
    If closingOnce = 1 Then Exit Sub
    closingOnce = 1
    createAbbrechen = 1
    noResizingOneTime = 1
    Dim Laufwerk As String = SpecialDirectories.MyDocuments + "\Operation Center x64 Platform\User\"
    My.Computer.FileSystem.DeleteFile(Laufwerk & "~runcamera.bat")
    ' While maximized, the saved normal bounds are restored first, so the values saved below are
    ' not the maximized size. Defaults keep a margin: with a working area at 0 and 1920 wide, left
    ' = 9.6 and width = 1920 - 19.2 = 1900.8.
    If Me.WindowState = FormWindowState.Maximized Then
        SaveSetting("Operation Center x64 Platform", "Settings", "Photo_Window_state", 1)
        Dim maxW = My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width
        Dim maxH = My.Computer.Screen.WorkingArea.Top + My.Computer.Screen.WorkingArea.Height
        Me.Left = GetSetting("Operation Center x64 Platform", "Settings", "Photo_Window_left", My.Computer.Screen.WorkingArea.Left + maxW * 0.005)
        Me.Top = GetSetting("Operation Center x64 Platform", "Settings", "Photo_Window_top", My.Computer.Screen.WorkingArea.Top + maxH * 0.005)
        Me.Width = GetSetting("Operation Center x64 Platform", "Settings", "Photo_Window_width", My.Computer.Screen.WorkingArea.Width - maxW * 0.01)
        Me.Height = GetSetting("Operation Center x64 Platform", "Settings", "Photo_Window_height", My.Computer.Screen.WorkingArea.Height - maxH * 0.01)
    End If
    ' The window state is set to normal before saving, so the saved bounds describe the normal
    ' window.
    Me.WindowState = FormWindowState.Normal

    SaveSetting("Operation Center x64 Platform", "Settings", "Photo_Window_left", Me.Left)
    SaveSetting("Operation Center x64 Platform", "Settings", "Photo_Window_top", Me.Top)
    SaveSetting("Operation Center x64 Platform", "Settings", "Photo_Window_width", Me.Width)
    SaveSetting("Operation Center x64 Platform", "Settings", "Photo_Window_height", Me.Height)
    Application.DoEvents()
    ' Raised by Application.Exit itself, which ends the program once the forms are closed: an End
    ' here, inside its closing of the forms, makes Mono wait 40 s for the finalizers at exit.
    If e.CloseReason = CloseReason.ApplicationExitCall Then Exit Sub
    Application.Exit()
    End
End Sub

''' <summary>
''' Clears the shared treeOpen flag.
''' </summary>
Public Sub unsetTreeOpen()
    treeOpen = 0
End Sub
Public Sub setURLcalled()
    URLcalled = 1
End Sub


End Class
