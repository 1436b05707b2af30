Option Explicit On
Option Strict Off
Imports System.IO
Imports System.IO.Compression
Imports Microsoft.VisualBasic.FileIO.FileSystem

''' <summary>
''' Tests an archive, or hands it to an external packer; its path is left in a per-user setting. A
''' single timer tick reads and clears that path. It then either writes and starts a batch file that
''' runs a packer described by two further settings, or tests .gz and .zip files itself by
''' decompressing them into a scratch file and reporting the result. The abbruch flag connects the
''' Cancel button and the close handler to the zip loop. Every path ends by hiding the form and
''' ending the process.
''' </summary>
Public Class Form3

    ''' <summary>
    ''' Shared cancel flag: 0 while running, and 1 once the button or a close request asks to stop.
    ''' The zip loop checks it after each entry.
    ''' </summary>
    Dim abbruch = 0
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        abbruch = 1
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Dim arc_pfad, e_dir As String : Dim register_win(), register_zip() As String : Dim arc_err As Integer : Dim batch_temp As String
        ' Runs only once: the timer stops itself, and the path setting is deleted right after it
        ' is read, so a later start finds nothing left.
        Timer1.Enabled = False : arc_pfad = GetSetting("Operation Center x64 Platform", "Settings", "ZIP_Pfad", "") : DeleteSetting("Operation Center x64 Platform", "Settings", "ZIP_Pfad")
        ' With no pending path there is nothing to do, so jump straight to the exit.
        If arc_pfad = "" Then GoTo 20
        e_dir = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"
        ' Appending five pipes guarantees at least six fields, so indexes 0 to 4 exist even when
        ' the setting is empty. Field 0 is a file ending, 1 a folder under Program Files, 2 the
        ' executable and 4 an argument template.
        arc_err = 0 : register_win = (GetSetting("Operation Center x64 Platform", "Temporary", "packer0", "") & "|||||").Split("|"c)
        register_zip = (GetSetting("Operation Center x64 Platform", "Temporary", "packer1", "") & "|||||").Split("|"c)

        ' Case-insensitive ending test: with field 0 ".abc" and the path "D:\X.ABC", Right takes
        ' the last 4 characters ".ABC", which match. An empty field 0 matches every path, so the
        ' decision falls to the file check alone.
        If LCase(Strings.Right(arc_pfad, Len(register_win(0)))) = LCase(register_win(0)) Then

            If IO.File.Exists("C:\Program Files\" & register_win(1) & "\" & register_win(2)) Or IO.File.Exists("C:\Program Files (x86)\" & register_win(1) & "\" & register_win(2)) Then
                batch_temp = register_win(4)
                ' The path is quoted and each % is doubled, because cmd expands %...% inside batch
                ' files. In the template, #arc# marks where the path goes.
                batch_temp = batch_temp.Replace("#arc#", """" & arc_pfad.Replace("%", "%%") & """")
                FileOpen(1, e_dir & "~extract.bat", OpenMode.Output, OpenAccess.Default, OpenShare.Default)
                PrintLine(1, "@echo off")
                ' Console colors follow the Design setting, which defaults to Dunkelgrau. Schwarz
                ' picks 0A, 06 or 09 for No_Blue_Borders 2, 1 or 0; Dunkelgrau picks 8F; any other
                ' value picks F0.
                If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then

                    If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                        If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then PrintLine(1, "color 0A")
                        If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then PrintLine(1, "color 06")
                        If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then PrintLine(1, "color 09")
                    Else
                        PrintLine(1, "color 8F")
                    End If
                Else
                    PrintLine(1, "color F0")
                End If

                PrintLine(1, "cls")
                ' If the executable exists in both folders, the Program Files copy is preferred.
                If IO.File.Exists("C:\Program Files\" & register_win(1) & "\" & register_win(2)) Then
                    PrintLine(1, """C:\Program Files\" & register_win(1) & "\" & register_win(2) & """ " & batch_temp)
                Else
                    PrintLine(1, """C:\Program Files (x86)\" & register_win(1) & "\" & register_win(2) & """ " & batch_temp)
                End If
                ' The pause keeps the console open for the packer's output. Shell does not wait,
                ' and the jump skips the result messages because nothing was tested here.
                PrintLine(1, "@echo.") : PrintLine(1, "@pause") : PrintLine(1, "cls") : FileClose(1)
                Shell(e_dir & "~extract.bat", vbNormalFocus, False)
                GoTo 20
            End If
        End If

        ' The second packer entry is handled the same way. It is reached only when the first did
        ' not match or its executable was absent.
        If LCase(Strings.Right(arc_pfad, Len(register_zip(0)))) = LCase(register_zip(0)) Then

            If LCase(Strings.Right(arc_pfad, Len(register_zip(0)))) = LCase(register_zip(0)) Then

                If IO.File.Exists("C:\Program Files\" & register_zip(1) & "\" & register_zip(2)) Or IO.File.Exists("C:\Program Files (x86)\" & register_zip(1) & "\" & register_zip(2)) Then

                    batch_temp = register_zip(4)
                    batch_temp = batch_temp.Replace("#arc#", """" & arc_pfad.Replace("%", "%%") & """")
                    FileOpen(1, e_dir & "~extract.bat", OpenMode.Output, OpenAccess.Default, OpenShare.Default)
                    PrintLine(1, "@echo off")

                    If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then

                        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then PrintLine(1, "color 0A")
                            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then PrintLine(1, "color 06")
                            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then PrintLine(1, "color 09")
                        Else
                            PrintLine(1, "color 8F")
                        End If
                    Else
                        PrintLine(1, "color F0")
                    End If

                    PrintLine(1, "cls")

                    If IO.File.Exists("C:\Program Files\" & register_zip(1) & "\" & register_zip(2)) Then
                        PrintLine(1, """C:\Program Files\" & register_zip(1) & "\" & register_zip(2) & """ " & batch_temp)
                    Else
                        PrintLine(1, """C:\Program Files (x86)\" & register_zip(1) & "\" & register_zip(2) & """ " & batch_temp)
                    End If

                    PrintLine(1, "@echo.") : PrintLine(1, "@pause") : PrintLine(1, "cls") : FileClose(1)
                    Shell(e_dir & "~extract.bat", vbNormalFocus, False)
                    GoTo 20
                End If
            End If
        End If

        ' Built-in .gz test: the whole stream is decompressed into the scratch file. Under On
        ' Error Resume Next, a failure shows only in Err afterwards.
        If LCase(Strings.Right(arc_pfad, 3)) = ".gz" Then
            Me.Opacity = 1
            Using originalFileStream As FileStream = File.Open(arc_pfad, FileMode.Open)
                Using decompressedFileStream As FileStream = File.Create(e_dir & "_zip_test")
                    Using gzipStream = New GZipStream(originalFileStream, CompressionMode.Decompress)
                        gzipStream.CopyTo(decompressedFileStream)
                    End Using
                End Using
            End Using
            ' A gzip file over 29 bytes that yields no output counts as damaged; for example, a
            ' 500-byte file that produces 0 bytes.
            If FileLen(arc_pfad) > 29 And FileLen(e_dir & "_zip_test") = 0 Then arc_err = 1 : GoTo 25
            If Err.Number > 0 Then arc_err = 1 : GoTo 25
            Application.DoEvents()
25:
        End If

        ' Built-in .zip test: every entry is extracted over the same scratch file. The file is
        ' deleted first, because ExtractToFile without overwrite fails when the target exists.
        If LCase(Strings.Right(arc_pfad, 4)) = ".zip" Then
            Me.Opacity = 1
            Err.Clear()
            Using zipArchive = ZipFile.OpenRead(arc_pfad)
                For Each entry In zipArchive.Entries
                    If IO.File.Exists(e_dir & "_zip_test") Then IO.File.SetAttributes(e_dir & "_zip_test", vbNormal) : IO.File.Delete(e_dir & "_zip_test")
                    Err.Clear()
                    entry.ExtractToFile(e_dir & "_zip_test")
                    ' The first failing entry marks the archive as bad and leaves the loop.
                    If Err.Number > 0 Then arc_err = 1 : GoTo 30
                    Application.DoEvents()
                    ' Cancellation is checked only between entries, so a large entry finishes
                    ' first.
                    If abbruch = 1 Then Exit For
                Next
            End Using
            If Err.Number > 0 Then arc_err = 1
30:
        End If

        ' The scratch file is removed whatever the outcome. A cancellation is reported ahead of
        ' any error found.
        IO.File.SetAttributes(e_dir & "_zip_test", vbNormal) : IO.File.Delete(e_dir & "_zip_test")
        If abbruch = 1 Then
            ' A lang text of "1" on Form1 selects English messages; any other value selects
            ' German.
            If Form1.lang.Text = "1" Then
                MsgBox("Cancelled by user.", vbCritical, Me.Text)
            Else
                MsgBox("Abbruch durch Nutzer.", vbCritical, Me.Text)
            End If
        Else
            If arc_err = 1 Then
                If Form1.lang.Text = "1" Then
                    MsgBox("Errors were found in the archive.", vbCritical, Me.Text)
                Else
                    MsgBox("Es wurden Fehler im Archiv festgestellt.", vbCritical, Me.Text)
                End If
            Else
                If Form1.lang.Text = "1" Then
                    MsgBox("No errors were found.", vbInformation, Me.Text)
                Else
                    MsgBox("Es wurden keine Fehler gefunden.", vbInformation, Me.Text)
                End If
            End If
        End If

20:
        ' Every path ends here: the form hides and End terminates the whole process.
        Hide()
        End
        Application.Exit()
    End Sub

    ''' <summary>
    ''' The first close request is turned into a cancel, so the zip loop can stop and report. A
    ''' second request, with abbruch already 1, closes normally.
    ''' </summary>
    Private Sub Form3_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        If abbruch = 0 Then
            abbruch = 1
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Takes Form4's background color when its contrast check has flagged it as dark.
    ''' </summary>
    Private Sub Form3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        If Form4.isOn.Text = "1" Then
            Me.BackColor = Form4.BackColor
        End If
    End Sub
End Class
