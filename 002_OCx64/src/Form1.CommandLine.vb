' Turns the text typed into the toolbar box into an action when Button1 is clicked. Fixed names
' start Windows programs or helper executables. Shell-style commands and the sys_repair request
' are written into batch files under Form2.WorkDir and launched. Runs of ".." call Übergeordnet
' once per level. Anything else is checked as a full path or web address, then either opened
' through explorer.exe or written into the active pane's location box and loaded with
' EinlesenLokal. Form2's text boxes supply the shared state: the work folder, both pane locations,
' which pane is active (Fenster) and the language (lang).
Imports System.IO
Imports System.IO.Compression
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each branch compares the whole box text, mostly lowercased, so "NOTEPAD" matches but
    ''' "notepad " with a trailing space falls through to the path handling at the end.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Any runtime error skips to the next statement instead of raising. A Shell call that
        ' cannot find its program therefore still reaches the line that restores the arrow cursor.
        On Error Resume Next
        If LCase(ToolStripTextBox1.Text) = "calc" Then
            Me.Cursor = Cursors.WaitCursor
            Shell("calc.exe", AppWinStyle.NormalFocus)
            Me.Cursor = Cursors.Arrow
        ElseIf LCase(ToolStripTextBox1.Text) = "cmd" Or LCase(ToolStripTextBox1.Text) = "command" Then
            ' The cmd/command and powershell branches run the same two statements, so the called
            ' menu handler gets no indication of which name was typed.
            runCorrectCommand = 1
            EingabeaufforderungToolStripMenuItem_Click(Me, e)
        ElseIf LCase(ToolStripTextBox1.Text) = "powershell" Then
            runCorrectCommand = 1
            EingabeaufforderungToolStripMenuItem_Click(Me, e)
        ElseIf LCase(ToolStripTextBox1.Text) = "control" Then
            Me.Cursor = Cursors.WaitCursor
            Shell("control.exe", AppWinStyle.NormalFocus)
            Me.Cursor = Cursors.Arrow
        ElseIf LCase(ToolStripTextBox1.Text) = "exit" Then
            ' "exit" reuses the close menu handler rather than closing the form directly.
            SchließenToolStripMenuItem_Click(Me, e)
        ElseIf LCase(ToolStripTextBox1.Text) = "explorer" Then
            Me.Cursor = Cursors.WaitCursor
            Shell("explorer.exe", AppWinStyle.NormalFocus)
            Me.Cursor = Cursors.Arrow
        ElseIf LCase(ToolStripTextBox1.Text) = "mspaint" Then
            Me.Cursor = Cursors.WaitCursor
            Shell("mspaint.exe", AppWinStyle.NormalFocus)
            Me.Cursor = Cursors.Arrow
        ElseIf LCase(ToolStripTextBox1.Text) = "notepad" Then
            Me.Cursor = Cursors.WaitCursor
            Shell("notepad.exe", AppWinStyle.NormalFocus)
            Me.Cursor = Cursors.Arrow
        ElseIf LCase(ToolStripTextBox1.Text) = "regedit" Then
            Me.Cursor = Cursors.WaitCursor
            ' regedit is handed to explorer.exe with a quoted absolute path instead of being
            ' shelled by name.
            Shell("explorer " & Chr(34) & "c:\windows\regedit.exe" & Chr(34), AppWinStyle.NormalFocus)
            Me.Cursor = Cursors.Arrow
        ElseIf LCase(ToolStripTextBox1.Text) = "winword" Then
            Me.Cursor = Cursors.WaitCursor
            Shell("winword.exe", AppWinStyle.NormalFocus)
            Me.Cursor = Cursors.Arrow
        ElseIf LCase(ToolStripTextBox1.Text) = "write" Then
            Me.Cursor = Cursors.WaitCursor
            Shell("write.exe", AppWinStyle.NormalFocus)
            Me.Cursor = Cursors.Arrow

        ElseIf LCase(ToolStripTextBox1.Text) = "apps" Then
            Me.Cursor = Cursors.WaitCursor
            ' Launches the Ext helper beside the application executable with the /search2 switch.
            Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe " & "/search2", AppWinStyle.NormalFocus)
            Me.Cursor = Cursors.Arrow

        ElseIf LCase(ToolStripTextBox1.Text) = "dir" Or LCase(Strings.Left(ToolStripTextBox1.Text, 4)) = "dir " Or LCase(ToolStripTextBox1.Text) = "attrib" Or LCase(Strings.Left(ToolStripTextBox1.Text, 7)) = "attrib " Or LCase(ToolStripTextBox1.Text) = "tree" Or LCase(Strings.Left(ToolStripTextBox1.Text, 5)) = "tree " Or LCase(ToolStripTextBox1.Text) = "ping" Or LCase(Strings.Left(ToolStripTextBox1.Text, 5)) = "ping " Or LCase(ToolStripTextBox1.Text) = "net" Or LCase(Strings.Left(ToolStripTextBox1.Text, 4)) = "net " Then
            ' An existing ~rundir.bat makes the click do nothing, so only one generated run is
            ' active at a time. Nothing here deletes the file afterwards.
            If My.Computer.FileSystem.FileExists(Form2.WorkDir.Text & "~rundir.bat") Then Exit Sub     ' just one instance
            ' Each time, file number 1 is opened for output, filled and closed before Shell runs
            ' the result.
            FileOpen(1, Form2.WorkDir.Text & "~rundir.bat", OpenMode.Output)
            PrintLine(1, "@echo off")
            ' A Fenster value of "2" selects Location_b, and any other value selects Location. The
            ' same choice returns in the ftp and path branches.
            If Form2.Fenster.Text = "2" Then
                ' The first two characters of the location form a drive switch, e.g. "D:\Data\"
                ' gives "@D:", because chdir alone does not change the current drive.
                PrintLine(1, "@" & Strings.Left(Form2.Location_b.Text, 2))
                PrintLine(1, "@chdir " & Form2.Location_b.Text)
            Else
                PrintLine(1, "@" & Strings.Left(Form2.Location.Text, 2))
                PrintLine(1, "@chdir " & Form2.Location.Text)
            End If
            PrintLine(1, "@cls")
            ' The typed text goes into the batch verbatim after "@", so arguments such as "dir /s"
            ' or "ping host" pass straight to cmd.
            PrintLine(1, "@" & ToolStripTextBox1.Text)
            PrintLine(1, "@echo.")
            ' The pause keeps the console open so the output can be read before the window closes.
            PrintLine(1, "@pause")
            PrintLine(1, "cls")
            FileClose(1)
            Shell(Form2.WorkDir.Text & "~rundir.bat", AppWinStyle.NormalFocus)

        ElseIf LCase(ToolStripTextBox1.Text) = "edge" Or LCase(ToolStripTextBox1.Text) = "msedge" Or LCase(ToolStripTextBox1.Text) = "firefox" Or LCase(ToolStripTextBox1.Text) = "chrome" Or LCase(ToolStripTextBox1.Text) = "opera" Then

            FileOpen(1, Form2.WorkDir.Text & "~runbrowser.bat", OpenMode.Output)
            ' "edge" is mapped to the executable name msedge. msedge, firefox, chrome and opera
            ' are written as typed after "start", which resolves them through the shell.
            If LCase(ToolStripTextBox1.Text) = "edge" Then
                PrintLine(1, "start msedge")
            Else
                PrintLine(1, "start " & ToolStripTextBox1.Text)
            End If
            FileClose(1)
            ' The launcher batch only calls start, so its own window is hidden.
            Shell(Form2.WorkDir.Text & "~runbrowser.bat", AppWinStyle.Hide)


        ElseIf LCase(ToolStripTextBox1.Text) = "sys_repair" Or LCase(ToolStripTextBox1.Text) = "sys_repair_fast" Then            ' sys_repair

            ' The repair batch greets the user, waits at a pause so the window can be closed to
            ' cancel, runs the repair tools, reports completion and finally deletes itself.
            FileOpen(1, Form2.WorkDir.Text & "~sysrepair.bat", OpenMode.Output)
            PrintLine(1, "@echo off")
            PrintLine(1, "@cls")
            ' A lang value of "1" selects English text, and any other value selects German. The
            ' German lines build some letters from ChrW codes.
            If Form2.lang.Text = "1" Then
                PrintLine(1, "@echo If you are having problems with Windows, this feature can help.")
                PrintLine(1, "@echo. ")
                PrintLine(1, "@echo The Windows Resource Checker, " & Chr(34) & "sfc" & Chr(34) & ", will be executed.")
                PrintLine(1, "@echo It checks whether system files are damaged and repairs them if necessary.")
                PrintLine(1, "@echo This process may take some time.")
                PrintLine(1, "@echo. ")
                PrintLine(1, "@echo *** USE IS AT YOUR OWN RISK ***")
                PrintLine(1, "@echo Close this window to cancel the process, otherwise continue.")
            Else
                PrintLine(1, "@echo Wenn Probleme mit Windows auftreten, kann diese Funktion Abhilfe schaffen.")
                PrintLine(1, "@echo. ")
                PrintLine(1, "@echo Nachfolgend wird die Windows-Ressourcen" & ChrW(129) & "berpr" & ChrW(129) & "fung, " & Chr(34) & "sfc" & Chr(34) & ", ausgef" & ChrW(129) & "hrt.")
                PrintLine(1, "@echo Sie pr" & ChrW(129) & "ft, ob Systemdateien besch" & ChrW(8222) & "digt sind und repariert sie gegebenenfalls.")
                PrintLine(1, "@echo Dieser Vorgang kann eine Weile beanspruchen.")
                PrintLine(1, "@echo. ")
                PrintLine(1, "@echo *** DIE VERWENDUNG ERFOLGT AUF IHRE EIGENE GEFAHR ***")
                PrintLine(1, "@echo Schlie" & ChrW(225) & "en Sie dieses Fenster, um den Vorgang abzubrechen. Fahren Sie andernfalls fort.")
            End If
            PrintLine(1, "@echo. ")
            PrintLine(1, "@pause ")
            PrintLine(1, "@cls")
            If Form2.lang.Text = "1" Then
                PrintLine(1, "@echo This process may take some time.")
                PrintLine(1, "@echo. ")
            Else
                PrintLine(1, "@echo Dieser Vorgang kann eine Weile beanspruchen.")
                PrintLine(1, "@echo. ")
            End If
            ' Only the plain sys_repair request runs DISM before sfc. sys_repair_fast goes
            ' straight to sfc /scannow.
            If LCase(ToolStripTextBox1.Text) = "sys_repair" Then
                PrintLine(1, "DISM.exe /Online /Cleanup-image /Restorehealth")
                PrintLine(1, "@echo. ")
            End If
            PrintLine(1, "@sfc /scannow")
            PrintLine(1, "@echo. ")
            If Form2.lang.Text = "1" Then
                PrintLine(1, "@echo The process is completed.")
            Else
                PrintLine(1, "@echo Der Vorgang ist abgeschlossen.")
            End If
            PrintLine(1, "@echo. ")
            PrintLine(1, "@pause")
            PrintLine(1, "@cls")
            ' The last real command deletes the batch file by its quoted full path, so nothing of
            ' this run is left in WorkDir.
            PrintLine(1, "@del " & Chr(34) & Form2.WorkDir.Text & "~sysrepair.bat" & Chr(34))
            PrintLine(1, "@cls")
            FileClose(1)
            Dim wdir3 As String
            ' The hand-off file lives in the all-users application data folder, not in WorkDir.
            wdir3 = FileIO.SpecialDirectories.AllUsersApplicationData & "\"
            FileOpen(1, wdir3 & "~exec_as_admin.tmp", OpenMode.Output)
            PrintLine(1, Form2.WorkDir.Text & "~sysrepair.bat")
            ' The second line holds the whole seconds elapsed since a fixed UTC starting point set
            ' in this expression. Fix drops the fraction.
            PrintLine(1, Fix(DateTime.UtcNow.Subtract(New DateTime(2016, 1, 1, 0, 0, 0)).TotalSeconds).ToString)
            FileClose(1)
            ' FileLen is read after FileClose, so the saved EAA value is the size of the finished
            ' two-line file.
            SaveSetting("Operation Center x64 Platform", "Temporary", "EAA", CStr(FileLen(wdir3 & "~exec_as_admin.tmp")))
            ' The Admin_Run_Hidden setting is removed before the admin helper starts.
            DeleteSetting("Operation Center x64 Platform", "Temporary", "Admin_Run_Hidden")
            ' When an is_ws file sits beside the application, the admin helper is shelled
            ' directly. Otherwise it is started through explorer.exe. Both commands quote the
            ' path.
            If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\" & "is_ws") Then
                Shell(Chr(34) & My.Application.Info.DirectoryPath & "\OC-all-CPUs-A.exe" & Chr(34), AppWinStyle.NormalFocus)  ' Admin-Ausführung
            Else
                Shell("explorer.exe " & Chr(34) & My.Application.Info.DirectoryPath & "\OC-all-CPUs-A.exe" & Chr(34), AppWinStyle.NormalFocus)  ' Admin-Ausführung
            End If


        ElseIf ToolStripTextBox1.Text = "\" Then
            ' A single backslash calls Stammordner. Only exact runs of one to ten ".." segments
            ' reach the Übergeordnet branches below.
            Stammordner()

        ElseIf ToolStripTextBox1.Text = ".." Then
            ' eine Verzeichnisebene hoch
            Übergeordnet()

        ElseIf ToolStripTextBox1.Text = "..\.." Then
            ' eine Verzeichnisebene hoch
            Übergeordnet()
            Übergeordnet()

        ElseIf ToolStripTextBox1.Text = "..\..\.." Then
            ' eine Verzeichnisebene hoch
            Übergeordnet()
            Übergeordnet()
            Übergeordnet()

        ElseIf ToolStripTextBox1.Text = "..\..\..\.." Then
            ' eine Verzeichnisebene hoch
            Übergeordnet()
            Übergeordnet()
            Übergeordnet()
            Übergeordnet()

        ElseIf ToolStripTextBox1.Text = "..\..\..\..\.." Then
            ' eine Verzeichnisebene hoch
            Übergeordnet()
            Übergeordnet()
            Übergeordnet()
            Übergeordnet()
            Übergeordnet()

        ElseIf ToolStripTextBox1.Text = "..\..\..\..\..\.." Then
            ' eine Verzeichnisebene hoch
            Übergeordnet()
            Übergeordnet()
            Übergeordnet()
            Übergeordnet()
            Übergeordnet()
            Übergeordnet()

        ElseIf ToolStripTextBox1.Text = "..\..\..\..\..\..\.." Then
            ' eine Verzeichnisebene hoch
            Übergeordnet()
            Übergeordnet()
            Übergeordnet()
            Übergeordnet()
            Übergeordnet()
            Übergeordnet()
            Übergeordnet()

        ElseIf ToolStripTextBox1.Text = "..\..\..\..\..\..\..\.." Then
            ' eine Verzeichnisebene hoch
            Übergeordnet()
            Übergeordnet()
            Übergeordnet()
            Übergeordnet()
            Übergeordnet()
            Übergeordnet()
            Übergeordnet()
            Übergeordnet()

        ElseIf ToolStripTextBox1.Text = "..\..\..\..\..\..\..\..\.." Then
            ' eine Verzeichnisebene hoch
            Übergeordnet()
            Übergeordnet()
            Übergeordnet()
            Übergeordnet()
            Übergeordnet()
            Übergeordnet()
            Übergeordnet()
            Übergeordnet()
            Übergeordnet()

        ElseIf ToolStripTextBox1.Text = "..\..\..\..\..\..\..\..\..\.." Then
            ' eine Verzeichnisebene hoch
            Übergeordnet()
            Übergeordnet()
            Übergeordnet()
            Übergeordnet()
            Übergeordnet()
            Übergeordnet()
            Übergeordnet()
            Übergeordnet()
            Übergeordnet()
            Übergeordnet()

        Else
            ' fdir becomes 1 when the text fails any of the path-shape checks below, and then only
            ' an error box is shown.
            Dim fdir As Integer = 0
            ' A bare drive such as "e:" becomes "e:\" and is then accepted by the drive checks.
            If Len(ToolStripTextBox1.Text) = 2 Then
                If Strings.Right(ToolStripTextBox1.Text, 1) = ":" Then
                    ToolStripTextBox1.Text = ToolStripTextBox1.Text & "\"
                End If
            End If
            If Len(ToolStripTextBox1.Text) > 2 Then
                ' The two-character tests look at characters 1 and 2. "a\b" and "\\server" are
                ' rejected because the second character is a backslash.
                If Strings.Left(ToolStripTextBox1.Text, 2) = ":\" Then fdir = 1 ' das bedeutet falsche Eingabe; Space darf hier nicht vorkommen
                If Strings.Right(Strings.Left(ToolStripTextBox1.Text, 2), 1) = "\" Then fdir = 1 ' das bedeutet falsche Eingabe; Space darf hier nicht vorkommen
                ' A colon in position 2 must be followed by a backslash. "C:folder" is rejected,
                ' and "C:\folder" passes.
                If Strings.Right(Strings.Left(ToolStripTextBox1.Text, 2), 1) = ":" Then
                    If Strings.Right(Strings.Left(ToolStripTextBox1.Text, 3), 1) = "\" Then
                    Else
                        fdir = 1 ' das bedeutet falsche Eingabe; Space darf hier nicht vorkommen
                    End If
                End If
                ' Taking the last two or three characters of each prefix scans every position. Any
                ' ".." or "\.\" anywhere in the text therefore sets fdir, e.g. "C:\a\..\b".
                For i As Integer = 1 To Len(ToolStripTextBox1.Text) Step 1
                    If Strings.Right(Strings.Left(ToolStripTextBox1.Text, i), 2) = ".." Then fdir = 1 ' das bedeutet falsche Eingabe; Space darf hier nicht vorkommen
                    If Strings.Right(Strings.Left(ToolStripTextBox1.Text, i), 3) = "\.\" Then fdir = 1 ' das bedeutet falsche Eingabe; Space darf hier nicht vorkommen
                Next
            End If
            ' This check runs even for short input, so ".\" by itself is rejected too.
            If Strings.Left(ToolStripTextBox1.Text, 2) = ".\" Then fdir = 1 '' "."-Eingabe untersagen

            If fdir = 1 Then
                ' Only the message language depends on lang. Both messages ask for a full path.
                If Form2.lang.Text = "1" Then MsgBox("Please enter the full path.", MsgBoxStyle.Critical, "Open") Else MsgBox("Bitte geben Sie den gesamten Pfad an.", MsgBoxStyle.Critical, "Öffnen")
            Else

                Dim wt As Integer = 0
                If LCase(Strings.Left(ToolStripTextBox1.Text, 4)) = "www." Then wt = 2
                If LCase(Strings.Left(ToolStripTextBox1.Text, 5)) = "www0." Then wt = 2
                If LCase(Strings.Left(ToolStripTextBox1.Text, 5)) = "www1." Then wt = 2
                If LCase(Strings.Left(ToolStripTextBox1.Text, 5)) = "www2." Then wt = 2
                If LCase(Strings.Left(ToolStripTextBox1.Text, 5)) = "www3." Then wt = 2
                If LCase(Strings.Left(ToolStripTextBox1.Text, 2)) = "m." Then wt = 2
                If LCase(Strings.Left(ToolStripTextBox1.Text, 6)) = "mobil." Then wt = 2
                If LCase(Strings.Left(ToolStripTextBox1.Text, 7)) = "mobile." Then wt = 2

                ' Scheme prefixes set wt to 1, and the text is then passed on unchanged.
                If LCase(Strings.Left(ToolStripTextBox1.Text, 7)) = "http://" Then wt = 1
                If LCase(Strings.Left(ToolStripTextBox1.Text, 8)) = "https://" Then wt = 1
                If LCase(Strings.Left(ToolStripTextBox1.Text, 4)) = "tel:" Then wt = 1
                If LCase(Strings.Left(ToolStripTextBox1.Text, 6)) = "ftp://" Then

                    Me.Cursor = Cursors.WaitCursor
                    ' A configured Individual_FTP program is used only if that file exists.
                    ' Otherwise control falls through to the bundled helper.
                    If GetSetting("Operation Center x64 Platform", "Settings", "Individual_FTP", "") <> "" Then
                        If My.Computer.FileSystem.FileExists(GetSetting("Operation Center x64 Platform", "Settings", "Individual_FTP", "")) Then
                            Shell(GetSetting("Operation Center x64 Platform", "Settings", "Individual_FTP", ""), AppWinStyle.NormalFocus)
                            Me.Cursor = Cursors.Arrow
                            Exit Sub
                        End If
                    End If

                    ' The active pane's folder is saved before JALMETEC.exe starts; the address
                    ' follows the exe name unquoted.
                    If Form2.Fenster.Text = "2" Then
                        ' The active pane's folder is stored as LastDirectory_FTP before the
                        ' helper is started with the ftp address as its argument.
                        SaveSetting("Operation Center x64 Platform", "Settings", "LastDirectory_FTP", Form2.Location_b.Text)
                    Else
                        SaveSetting("Operation Center x64 Platform", "Settings", "LastDirectory_FTP", Form2.Location.Text)
                    End If

                    Shell(My.Application.Info.DirectoryPath & "\" & "JALMETEC.exe" & " " & ToolStripTextBox1.Text, AppWinStyle.NormalFocus)
                    Me.Cursor = Cursors.Arrow
                Else
                    Me.Cursor = Cursors.WaitCursor

                    ' The prefix is written back into the box, so the user sees the address that
                    ' is actually opened.
                    If wt = 2 Then
                        ToolStripTextBox1.Text = "http://" & ToolStripTextBox1.Text
                        wt = 1
                    End If

                    Dim f1pa As Integer = 0
                    Dim nami As String
                    If wt = 1 Then
                        nami = ToolStripTextBox1.Text
                    Else
                        nami = ToolStripTextBox1.Text
                        ' Characters 2 and 3 being ":\" mark an absolute path, and only its drive
                        ' letter is uppercased, e.g. "c:\temp" becomes "C:\temp".
                        If Strings.Right(Strings.Left(ToolStripTextBox1.Text, 3), 2) = ":\" Then
                            nami = UCase(Strings.Left(nami, 1)) & Strings.Right(nami, Len(nami) - 1)
                        Else
                            ' A relative entry is appended to the active pane's location. A
                            ' leading backslash keeps only that location's drive, e.g. location
                            ' "D:\Data\" with "\docs" gives "D:\docs", and with "docs" gives
                            ' "D:\Data\docs".
                            If Form2.Fenster.Text = "2" Then
                                If Strings.Left(ToolStripTextBox1.Text, 1) = "\" Then
                                    nami = Strings.Left(Form2.Location_b.Text, 2) & ToolStripTextBox1.Text
                                Else
                                    nami = Form2.Location_b.Text & ToolStripTextBox1.Text
                                End If
                            Else
                                If Strings.Left(ToolStripTextBox1.Text, 1) = "\" Then
                                    nami = Strings.Left(Form2.Location.Text, 2) & ToolStripTextBox1.Text
                                Else
                                    nami = Form2.Location.Text & ToolStripTextBox1.Text
                                End If
                            End If
                        End If
                        ' f1pa is 1 for a file and 2 for a folder. The directory test runs second
                        ' and so wins if both report true. Web addresses skip both tests and keep
                        ' f1pa at 0.
                        If My.Computer.FileSystem.FileExists(nami) Then f1pa = 1
                        If My.Computer.FileSystem.DirectoryExists(nami) Then f1pa = 2
                        ' Existenz erfassen
                        If f1pa = 0 Then
                            Me.Cursor = Cursors.Arrow
                            If Form2.lang.Text = "1" Then MsgBox("The path " & Chr(34) & nami & Chr(34) & " was not found.", MsgBoxStyle.Critical, "Open") Else MsgBox("Der Pfad " & Chr(34) & nami & Chr(34) & " wurde nicht gefunden.", MsgBoxStyle.Critical, "Öffnen")
                            Exit Sub
                        End If
                    End If
                    ' 1. ist die Pfadangabe real ?
                    If f1pa = 1 Or f1pa = 2 Then
                        ' Forward slashes are refused only for local paths that exist, because web
                        ' addresses never reach this loop.
                        For i As Integer = 1 To Len(nami) Step 1
                            If Strings.Right(Strings.Left(nami, i), 1) = "/" Then
                                Me.Cursor = Cursors.Arrow
                                If Form2.lang.Text = "1" Then MsgBox("Slashes are not allowed in local path data. Use a backslash (\) to sign path data.", MsgBoxStyle.Critical, "Open") Else MsgBox("In lokalen Pfadangaben sind keine Schrägstriche erlaubt. Verwenden Sie einen Backslash (\), um Pfade zu kennzeichnen.", MsgBoxStyle.Critical, "Öffnen")
                                Exit Sub
                            End If
                        Next
                    End If
                    ' Folders are opened inside the application. Files and web addresses (f1pa 0
                    ' or 1) go to explorer.exe as a quoted argument.
                    If f1pa = 2 Then
                        ' Verzeichniseingabe
                        If Strings.Right(nami, 1) <> "\" Then nami = nami & "\"
                        ' A trailing backslash is guaranteed before the path is stored, which
                        ' keeps later appends such as Location.Text & "docs" valid.
                        If Form2.Fenster.Text = "2" Then
                            Form2.Location_b.Text = nami
                        Else
                            Form2.Location.Text = nami
                        End If
                        ' EinlesenLokal runs after the location box is updated, so the active pane
                        ' is loaded from the new folder.
                        EinlesenLokal()    ' Verzeichnisinhalt anzeigen, für aktives Fenster
                    Else
                        ' Eingabe ist kein Verzeichnis
                        Shell("explorer.exe " & Chr(34) & nami & Chr(34), AppWinStyle.NormalFocus)
                        Me.Cursor = Cursors.Arrow
                    End If
                End If
            End If
        End If

    End Sub


End Class
