Imports System.Threading
Imports System.Drawing.Text
Imports System.IO
Imports System.Resources
Imports Microsoft.Win32
Imports VB = Microsoft.VisualBasic
Imports System.IO.Compression

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Sub getDataFile(p)
        On Error Resume Next
        ' Longer_Timeout value 9 turns the fetch off entirely, so no download is attempted and
        ' retrieveDataFailed keeps whatever value it had before.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then Exit Sub

        ' Cleared on every run that goes online, so the flag describes only this attempt; it is
        ' set to 1 solely when the header check fails.
        retrieveDataFailed = 0
        ' Timeouts are in milliseconds. Longer_Timeout 0 gives 5 s, 1 gives 10 s and 2 gives 20 s;
        ' any other value except 9 keeps the 5 s default.
        Dim maxTime As Integer = 5000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 1 Then maxTime = 10000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 2 Then maxTime = 20000
        ' The download overwrites an existing file. Because of On Error Resume Next, a failed
        ' download or open is skipped, and the header read below then fails, which sends the
        ' method down the failure path.
        My.Computer.Network.DownloadFile("http://cdn1.example/data/" & "OC64_data_file", FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\~OC-all-CPUs.data", "", "", False, maxTime, True)
        FileOpen(1, FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\~OC-all-CPUs.data", OpenMode.Input)
        Dim dataDummy = LineInput(1)
        ' The first line must match the signature exactly. Any other first line, or none at all,
        ' is treated as a failed retrieval.
        If dataDummy = "#Operation Center x64 Platform - Data File" Then
            'Gut
        Else
            'Schlecht
            FileClose(1)

            ' The message is shown only when the caller passes 1. Form2.lang "1" selects English
            ' and anything else selects German.
            If p = 1 Then
                If Form2.lang.Text = "1" Then
                    MsgBox("Failed to retrieve data. Check if there is an Internet connection.", MsgBoxStyle.Information, "Error")
                Else
                    MsgBox("Fehler beim Abruf von Daten. Prüfen Sie, ob eine Internetverbindung besteht.", MsgBoxStyle.Information, "Fehler")
                End If
            End If

            retrieveDataFailed = 1

            Exit Sub
        End If
        Dim upToDate = LineInput(1)
        Dim upToDateCloud = LineInput(1)
        Dim upToDateWetter = LineInput(1)
        Dim dummy = LineInput(1)
        Dim ActualAccFragment = LineInput(1)
        Dim Info = LineInput(1)
        Dim Worldmap = LineInput(1)

        Dim packer0, packer1, cloud0, cloud1, cloud2 As String

        ' Skips forward to the third line that is exactly "#". The two packer lines and the three
        ' cloud lines are read straight after it. If the file ends first, those reads fail
        ' silently and the values stay empty, so nothing is saved for them later.
        Dim linescount As Integer = 0
        While Not EOF(1)
            Dim linedummy = LineInput(1)
            If linedummy = "#" Then linescount += 1
            If linescount >= 3 Then Exit While
        End While

        packer0 = LineInput(1)
        packer1 = LineInput(1)

        cloud0 = LineInput(1)
        cloud1 = LineInput(1)
        cloud2 = LineInput(1)

        FileClose(1)
        ' Resetting the attributes to normal keeps a read-only or hidden attribute from blocking
        ' the delete on the next line.
        File.SetAttributes(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\~OC-all-CPUs.data", vbNormal)
        My.Computer.FileSystem.DeleteFile(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\~OC-all-CPUs.data")
        ' Taking Left 30 of a 10-character string changes nothing, so the field receives the last
        ' 10 characters. For example "abcdefghijklmno" gives "fghijklmno".
        Form2.updateDateTempField.Text = VB.Left(VB.Right(upToDateWetter, 10), 30)

        ' Both flags are cleared on every successful read and then set again only if their marker
        ' appears. A marker dropped from the file therefore clears the flag.
        DeleteSetting("Operation Center x64 Platform", "Temporary", "s01")
        DeleteSetting("Operation Center x64 Platform", "Temporary", "s04")
        ' The five-space prefix places any match at position 6 or later, while no match returns 0,
        ' so "> 3" simply means "found". The text comparison ignores case: "#S01" at the very
        ' start gives 6.
        If InStr("     " & upToDateCloud, "#s01", CompareMethod.Text) > 3 Then
            SaveSetting("Operation Center x64 Platform", "Temporary", "s01", 1)
        End If
        If InStr("     " & upToDateCloud, "#s04", CompareMethod.Text) > 3 Then
            SaveSetting("Operation Center x64 Platform", "Temporary", "s04", 1)
        End If

        ' Saved without any check, so an empty field overwrites the previous value with an empty
        ' one.
        SaveSetting("Operation Center x64 Platform", "Temporary", "No_acc_fragment", ActualAccFragment)

        'Test Upgrade
        Dim TrueVersion As String = GetSetting("Operation Center x64 Platform", "Boot", "Version", "")

        ' The stored version is uppercased only for the comparison. For version "18b" the match is
        ' "BLOCK_V18B", but the key is written as "Block_v18b". Both the block and urgent branches
        ' restart the application, and in that case the worldmap and packer handling below is
        ' skipped.
        If upToDate = "BLOCK_V" & UCase(TrueVersion) Or upToDate = "BLOCK_ALL" Or upToDate = "BLOCK_ALL_V18" Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Block_v" & TrueVersion, 1)
            restartApp()
        ElseIf upToDate = "URGENT_V" & UCase(TrueVersion) Or upToDate = "URGENT_ALL" Or upToDate = "URGENT_ALL_V18" Then
            ' Urgent is tested only when no block marker matched, so a single upToDate line can
            ' set at most one of the two keys.
            SaveSetting("Operation Center x64 Platform", "Settings", "Urgent_v" & TrueVersion, 1)
            restartApp()
        Else
            ' Info is discarded if it contains ".ru" or ".cn" anywhere or is longer than 192
            ' characters. When nothing qualifies, an earlier Curr_Info is not deleted and stays in
            ' place.
            If InStr(Info, ".ru", CompareMethod.Text) > 0 Then Info = ""
            If InStr(Info, ".cn", CompareMethod.Text) > 0 Then Info = ""
            If Len(Info) > 192 Then Info = ""
            ' Only the text after the five-character prefix is kept, so "INFO:Hello" stores
            ' "Hello".
            If VB.Left(Info, 5) = "INFO:" Then
                SaveSetting("Operation Center x64 Platform", "Temporary", "Curr_Info", VB.Right(Info, Len(Info) - 5))
            End If

            ' The worldmap address is accepted only if its first 25 characters, lowercased, equal
            ' the same base address that the data file is downloaded from.
            If LCase(VB.Left(Worldmap, 25)) = "http://cdn1.example/data/" Then
                'OK
            Else
                Worldmap = ""
            End If

            ' A query string or a length over 96 characters also empties the address.
            If InStr(Worldmap, "?") > 0 Then Worldmap = ""
            If Len(Worldmap) > 96 Then Worldmap = ""
            ' Each packer value is capped at 160 characters and then emptied if it contains any
            ' listed substring, ignoring case. The test is on plain substrings, so "shell" also
            ' matches inside "powershell", and "misc " matches the "sc " entry.
            If Len(packer0) > 160 Then packer0 = ""

            If InStr(packer0, "net.exe", CompareMethod.Text) > 0 Then packer0 = ""
            If InStr(packer0, "net ", CompareMethod.Text) > 0 Then packer0 = ""
            If InStr(packer0, "del ", CompareMethod.Text) > 0 Then packer0 = ""
            If InStr(packer0, "erase ", CompareMethod.Text) > 0 Then packer0 = ""
            If InStr(packer0, "format.com", CompareMethod.Text) > 0 Then packer0 = ""
            If InStr(packer0, "format ", CompareMethod.Text) > 0 Then packer0 = ""
            If InStr(packer0, "shell", CompareMethod.Text) > 0 Then packer0 = ""
            If InStr(packer0, "cmd.exe ", CompareMethod.Text) > 0 Then packer0 = ""
            If InStr(packer0, "cmd ", CompareMethod.Text) > 0 Then packer0 = ""
            If InStr(packer0, "wmic.exe", CompareMethod.Text) > 0 Then packer0 = ""
            If InStr(packer0, "wmic ", CompareMethod.Text) > 0 Then packer0 = ""
            If InStr(packer0, "runas.exe", CompareMethod.Text) > 0 Then packer0 = ""
            If InStr(packer0, "runas ", CompareMethod.Text) > 0 Then packer0 = ""
            If InStr(packer0, "sc.exe", CompareMethod.Text) > 0 Then packer0 = ""
            If InStr(packer0, "sc ", CompareMethod.Text) > 0 Then packer0 = ""
            If InStr(packer0, "taskkill.exe", CompareMethod.Text) > 0 Then packer0 = ""
            If InStr(packer0, "taskkill ", CompareMethod.Text) > 0 Then packer0 = ""
            If InStr(packer0, "schtasks.exe", CompareMethod.Text) > 0 Then packer0 = ""
            If InStr(packer0, "schtasks ", CompareMethod.Text) > 0 Then packer0 = ""
            If InStr(packer0, "shutdown.exe", CompareMethod.Text) > 0 Then packer0 = ""
            If InStr(packer0, "shutdown ", CompareMethod.Text) > 0 Then packer0 = ""
            If InStr(packer0, "bcdedit.exe", CompareMethod.Text) > 0 Then packer0 = ""
            If InStr(packer0, "bcdedit ", CompareMethod.Text) > 0 Then packer0 = ""
            If InStr(packer0, "reg.exe", CompareMethod.Text) > 0 Then packer0 = ""
            If InStr(packer0, "reg ", CompareMethod.Text) > 0 Then packer0 = ""
            If InStr(packer0, ".ru", CompareMethod.Text) > 0 Then packer0 = ""
            If InStr(packer0, ".cn", CompareMethod.Text) > 0 Then packer0 = ""

            ' Same length cap and substring filter as for packer0, applied independently, so one
            ' value can be emptied while the other is kept.
            If Len(packer1) > 160 Then packer1 = ""

            If InStr(packer1, "net.exe", CompareMethod.Text) > 0 Then packer1 = ""
            If InStr(packer1, "net ", CompareMethod.Text) > 0 Then packer1 = ""
            If InStr(packer1, "del ", CompareMethod.Text) > 0 Then packer1 = ""
            If InStr(packer1, "erase ", CompareMethod.Text) > 0 Then packer1 = ""
            If InStr(packer1, "format.com", CompareMethod.Text) > 0 Then packer1 = ""
            If InStr(packer1, "format ", CompareMethod.Text) > 0 Then packer1 = ""
            If InStr(packer1, "shell", CompareMethod.Text) > 0 Then packer1 = ""
            If InStr(packer1, "cmd.exe ", CompareMethod.Text) > 0 Then packer1 = ""
            If InStr(packer1, "cmd ", CompareMethod.Text) > 0 Then packer1 = ""
            If InStr(packer1, "wmic.exe", CompareMethod.Text) > 0 Then packer1 = ""
            If InStr(packer1, "wmic ", CompareMethod.Text) > 0 Then packer1 = ""
            If InStr(packer1, "runas.exe", CompareMethod.Text) > 0 Then packer1 = ""
            If InStr(packer1, "runas ", CompareMethod.Text) > 0 Then packer1 = ""
            If InStr(packer1, "sc.exe", CompareMethod.Text) > 0 Then packer1 = ""
            If InStr(packer1, "sc ", CompareMethod.Text) > 0 Then packer1 = ""
            If InStr(packer1, "taskkill.exe", CompareMethod.Text) > 0 Then packer1 = ""
            If InStr(packer1, "taskkill ", CompareMethod.Text) > 0 Then packer1 = ""
            If InStr(packer1, "schtasks.exe", CompareMethod.Text) > 0 Then packer1 = ""
            If InStr(packer1, "schtasks ", CompareMethod.Text) > 0 Then packer1 = ""
            If InStr(packer1, "shutdown.exe", CompareMethod.Text) > 0 Then packer1 = ""
            If InStr(packer1, "shutdown ", CompareMethod.Text) > 0 Then packer1 = ""
            If InStr(packer1, "bcdedit.exe", CompareMethod.Text) > 0 Then packer1 = ""
            If InStr(packer1, "bcdedit ", CompareMethod.Text) > 0 Then packer1 = ""
            If InStr(packer1, "reg.exe", CompareMethod.Text) > 0 Then packer1 = ""
            If InStr(packer1, "reg ", CompareMethod.Text) > 0 Then packer1 = ""
            If InStr(packer1, ".ru", CompareMethod.Text) > 0 Then packer1 = ""
            If InStr(packer1, ".cn", CompareMethod.Text) > 0 Then packer1 = ""

            ' All five entries are deleted first and then only non-empty values are written back.
            ' A value that was emptied or missing therefore leaves no stale entry behind.
            DeleteSetting("Operation Center x64 Platform", "Temporary", "packer0")
            DeleteSetting("Operation Center x64 Platform", "Temporary", "packer1")
            DeleteSetting("Operation Center x64 Platform", "Temporary", "cloud0")
            DeleteSetting("Operation Center x64 Platform", "Temporary", "cloud1")
            DeleteSetting("Operation Center x64 Platform", "Temporary", "cloud2")
            If Len(packer0) > 0 Then SaveSetting("Operation Center x64 Platform", "Temporary", "packer0", packer0)
            If Len(packer1) > 0 Then SaveSetting("Operation Center x64 Platform", "Temporary", "packer1", packer1)
            If Len(cloud0) > 0 Then SaveSetting("Operation Center x64 Platform", "Temporary", "cloud0", cloud0)
            If Len(cloud1) > 0 Then SaveSetting("Operation Center x64 Platform", "Temporary", "cloud1", cloud1)
            If Len(cloud2) > 0 Then SaveSetting("Operation Center x64 Platform", "Temporary", "cloud2", cloud2)

            ' The worldmap is fetched at most once per calendar month. The fetch is skipped only
            ' when both the file exists and the stored month number equals the current one.
            If My.Computer.FileSystem.FileExists(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\Worldmap") And GetSetting("Operation Center x64 Platform", "Temporary", "Update_Worldmap", "") = Now.Month().ToString Then
                Exit Sub
            End If

            ' The worldmap timeouts are double the data-file ones: 10, 20 or 40 s.
            maxTime = 10000
            If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 1 Then maxTime = 20000
            If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 2 Then maxTime = 40000

            ' Rewrites the older image name in the address to the newer one before downloading.
            Worldmap = Worldmap.Replace("/worldmap_v12.gif", "/worldmap_v17.gif")

            ' If the address was emptied or the download fails, the error is skipped and the month
            ' is still saved. A retry within the same month then happens only if no Worldmap file
            ' exists.
            My.Computer.Network.DownloadFile(Worldmap, FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\Worldmap", "", "", False, maxTime, True)
            SaveSetting("Operation Center x64 Platform", "Temporary", "Update_Worldmap", Now.Month().ToString)
        End If
    End Sub

    ''' <summary>
    ''' Sets isRestarting before shutting down, starts the companion executable with /restart, then
    ''' calls Application.Exit. The End statement that follows terminates the process immediately.
    ''' </summary>
    Sub restartApp()
        On Error Resume Next

        isRestarting = 1

        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /restart", vbNormalFocus)
        Application.Exit()
        End
    End Sub

    ''' <summary>
    ''' Keeps a cached package file only if its size lies between 26000 and 36000 bytes inclusive;
    ''' otherwise the file is deleted and downloaded again.
    ''' </summary>
    Sub getPackage()
        On Error Resume Next

        If My.Computer.FileSystem.FileExists(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\OC2025-all-CPUs-Package") Then
            ' A file of 25999 bytes is deleted, while one of 30000 bytes is kept. The GoTo skips
            ' the existence check below, because the file has just been removed.
            If FileLen(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\OC2025-all-CPUs-Package") < 26000 Or FileLen(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\OC2025-all-CPUs-Package") > 36000 Then
                My.Computer.FileSystem.DeleteFile(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\OC2025-all-CPUs-Package")
                GoTo 10
            End If
        End If

        ' A valid cached file is reused, and in that case the timeout setting is not even read.
        If My.Computer.FileSystem.FileExists(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\OC2025-all-CPUs-Package") Then
            Exit Sub
        End If
10:
        ' Longer_Timeout 9 disables the download here as well, so a deleted file is not replaced.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
            Exit Sub
        End If
        ' 10 s by default, and 20 s or 40 s for settings 1 and 2.
        Dim maxTime As Integer = 10000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 1 Then maxTime = 20000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 2 Then maxTime = 40000
        My.Computer.Network.DownloadFile("http://cdn1.example/data/" & "OC2025-all-CPUs-Package", FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\OC2025-all-CPUs-Package", "", "", False, maxTime, True)

        ' The downloaded file gets the same size check. An out-of-range result is removed so that
        ' the next call tries the download again.
        If My.Computer.FileSystem.FileExists(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\OC2025-all-CPUs-Package") Then
            If FileLen(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\OC2025-all-CPUs-Package") < 26000 Or FileLen(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\OC2025-all-CPUs-Package") > 36000 Then
                My.Computer.FileSystem.DeleteFile(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\OC2025-all-CPUs-Package")
            End If
        End If

    End Sub

#Region "Suchen"

    ''' <summary>
    ''' Saves Form2.Fenster.Text before hiding the search menu and writes it back afterwards, in
    ''' case hiding changed it. leaveQuickview is 1 only while the menu is being hidden. Focus
    ''' returns to the list of the active pane before the search starts.
    ''' </summary>
    Private Sub ToolStripButton12_Click(sender As Object, e As EventArgs) Handles ToolStripButton12.Click
        On Error Resume Next
        Dim standort = Form2.Fenster.Text
        leaveQuickview = 1
        SearchMenu.Visible = False
        leaveQuickview = 0
        Form2.Fenster.Text = standort
        If standort = "2" Then ListView2.Focus() Else ListView1.Focus()
        NormaleSuche()
    End Sub

    ''' <summary>
    ''' Passes /search0 followed by the first character of the active pane's location. For example
    ''' "C:\Data" gives "/search0C". Shell does not wait for the program, so the wait cursor is
    ''' shown only while it is being launched.
    ''' </summary>
    Sub NormaleSuche()
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        If Form2.Fenster.Text = "2" Then
            Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /search0" & VB.Left(Form2.Location_b.Text, 1), vbNormalFocus)
        Else
            Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /search0" & VB.Left(Form2.Location.Text, 1), vbNormalFocus)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Starts the indexed search with /search3, which takes no location argument.
    ''' </summary>
    Sub SucheMitIndexierung()
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /search3", vbNormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "Nav Timer"

    ''' <summary>
    ''' One-shot timer: the first tick disables it and does nothing else.
    ''' </summary>
    Private Sub Timer11_Tick(sender As Object, e As EventArgs) Handles Timer11.Tick
        On Error Resume Next
        Timer11.Enabled = False
    End Sub

    ''' <summary>
    ''' Rolls the Nav bar open to toolBarSizeLarge height. It runs only in full-screen mode and only
    ''' once startUpFullyCompleted is set.
    ''' </summary>
    Private Sub Timer13_Tick(sender As Object, e As EventArgs) Handles Timer13.Tick
        On Error Resume Next
        If Not GanzerBildschirmToolStripMenuItem.Checked Then Exit Sub
        If startUpFullyCompleted = 0 Then Exit Sub

        'Im Modus NavBar immer anzeigen wurde Ausdehnen bei Fokussierung des Suchfeldes eingeführt.
        'NavBar immer anzeigen kann normalerweise nicht Breiter als die TextBox Navigation sein, da nur das erste Drittel der Gesamtbreite der Kopfzeile benötigt wird
        'Um NavBar immer anzeigen wieder herzustellen Breite auf unter 0,1 ändern oder "NavBar immer anzeigen" im Nav-/Lesezeichenfeld deaktivieren -> ja ist OK
        If GanzerBildschirmToolStripMenuItem.Checked And GetSetting("Operation Center x64 Platform", "Settings", "Full_Screen_Show_Nav_Always", 1) = 0 And GetSetting("Operation Center x64 Platform", "Settings", "Dateifenster_Breite", 0.5) > 0.9 Then
            'Breite auf 0,9 stellen und Bereich aktualisieren
            SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_Breite", 0.9)
            ' Applies only when the always-show setting is 0 and the stored width exceeds 0.9. The
            ' width is clamped to 0.9 and the layout is redone through resizing(1).
            resizing(1)
        End If

        'Animation Rollen starten wenn keine andere läuft
        If Timer14.Enabled Then Exit Sub

        ' Reached only when Timer14 is not running, so two animations never run at the same time.
        ' NavContainer stays hidden while the bar rolls.
        If NavContainer.Visible = True Then NavContainer.Visible = False

        'Animation Rollen
        If Nav.Height < Form2.toolBarSizeLarge.Height Then
            ' The step is 5% of dpiMeasure height and is clamped so the bar never overshoots. With
            ' a height of 100 the step is 5, so a Nav of 38 with a target of 40 would reach 43 and
            ' is set to 40 instead.
            If Nav.Height + CInt(Form2.dpiMeasure.Height * 0.05) > Form2.toolBarSizeLarge.Height Then
                Nav.Height = Form2.toolBarSizeLarge.Height
            Else
                Nav.Height = Nav.Height + CInt(Form2.dpiMeasure.Height * 0.05)
            End If

            ' The expression reduces to Nav.Height minus the target height. With a target of 40
            ' and a Nav of 30, Panel4.Top is -10, so the panel slides down as the bar grows.
            Panel4.Top = Nav.Height - Panel4.Height - (Form2.toolBarSizeLarge.Height - Panel4.Height)
        Else
            'Animation Rollen beendet
            Timer13.Enabled = False
            ' When the animation ends, the timer stops and the height and Panel4 snap to their
            ' exact final positions.
            Nav.Height = Form2.toolBarSizeLarge.Height
            Panel4.Top = Form2.toolBarSizeLarge_Panel.Top
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Runs the full-screen menu item's click handler, but only while that item is checked.
    ''' </summary>
    Private Sub ToolStrip1_DoubleClick(sender As Object, e As EventArgs) Handles ToolStrip1.DoubleClick
        On Error Resume Next
        If GanzerBildschirmToolStripMenuItem.Checked Then GanzerBildschirmToolStripMenuItem_Click(Me, e)
    End Sub

End Class
