' Runs one extraction request and then ends the process. Timer1's first tick reads the source
' archive and destination folder from the application's stored settings and deletes them. If the
' archive's ending matches the packer0 or packer1 setting and that packer's program exists, it
' writes and starts a batch file that runs the packer. It then unpacks .gz or .zip archives
' itself, waits for one Timer2 tick, passes the outcome to Form1.extSignalAuswertung and exits.
' Timer3 separately polls a Quit_all setting, and loading copies Form4's background colour.
Imports System.IO
Imports System.IO.Compression
Imports Microsoft.VisualBasic.FileIO
Public Class Form2
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Disabling the timer first makes this handler run only once, even though the DoEvents
        ' loop further down keeps processing timer messages.
        Timer1.Enabled = False
        Form1.startExtSignals()
        If Form1.lang.Text = "1" Then
            Label1.Text = "Extracting files..."
        Else
            Label1.Text = "Dateien werden extrahiert..."
        End If
        'EXTRA-START
        Dim sourcePath As String = GetSetting("Operation Center x64 Platform", "Temporary", "ZIP_Source", "")
        Dim dest As String = GetSetting("Operation Center x64 Platform", "Temporary", "ZIP_Destination", "")
        ' Both values are removed right after reading, so each stored request is used up by one
        ' run.
        DeleteSetting("Operation Center x64 Platform", "Temporary", "ZIP_Source")
        DeleteSetting("Operation Center x64 Platform", "Temporary", "ZIP_Destination")
        ' If either path is missing, the user gets a message and the process stops before any
        ' extraction is attempted.
        If sourcePath = "" Or dest = "" Then
            If Form1.lang.Text = "1" Then
                MsgBox("An error occurred while extracting. The process is aborted.", MsgBoxStyle.Critical, Text)
            Else
                MsgBox("Beim Extrahieren trat ein Fehler auf. Der Vorgang wird abgebrochen.", MsgBoxStyle.Critical, Text)
            End If
            End
            Application.Exit()
        Else
            Dim uspc() As String
            Dim uspc2() As String
            ' A packer setting holds fields separated by pipes: archive ending, folder under
            ' Program Files, program file, and an argument template. Appending "|||||" makes sure
            ' indices 0 to 3 exist. For example, an empty setting splits into six empty strings.
            ' Its empty ending then matches every path, so only the Program Files existence check
            ' keeps it from launching.
            uspc = (GetSetting("Operation Center x64 Platform", "Temporary", "packer0", "") & "|||||").Split("|"c)
            uspc2 = (GetSetting("Operation Center x64 Platform", "Temporary", "packer1", "") & "|||||").Split("|"c)
            ' The batch file is written here. OpenMode.Output replaces any earlier ~extract.bat.
            Dim targetDir As String = SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"
            Dim exportline As String
            Dim extLaunched As Boolean = False
            ' The ending is compared without regard to case and by its own length. For example, an
            ' ending of ".rar" matches "C:\x\Data.RAR".
            If LCase(Strings.Right(sourcePath, Len(uspc(0)))) = LCase(uspc(0)) Then
                If File.Exists("C:\Program Files\" & uspc(1) & "\" & uspc(2)) Or File.Exists("C:\Program Files (x86)\" & uspc(1) & "\" & uspc(2)) Then
                    exportline = uspc(3)
                    ' Inside a batch file a single % starts variable expansion, so each % is
                    ' doubled to keep it literal. For example, "C:\50%\a.rar" becomes
                    ' "C:\50%%\a.rar" before it is quoted into #arc#.
                    exportline = exportline.Replace("#arc#", """" & sourcePath.Replace("%", "%%") & """")
                    exportline = exportline.Replace("#dest#", """" & dest.Replace("%", "%%") & """")
                    FileOpen(1, targetDir & "~extract.bat", OpenMode.Output)
                    PrintLine(1, "@echo off")
                    ' The Design setting picks the console colour line. "Schwarz" further depends
                    ' on No_Blue_Borders being 0, 1 or 2, and any other value of it writes no
                    ' colour line. Design values other than "Dunkelgrau" and "Schwarz" get "color
                    ' F0".
                    If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then
                                PrintLine(1, "color 0A")
                            End If
                            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
                                PrintLine(1, "color 06")
                            End If
                            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then
                                PrintLine(1, "color 09")
                            End If
                        Else
                            PrintLine(1, "color 8F")
                        End If
                    Else
                        PrintLine(1, "color F0")
                    End If
                    PrintLine(1, "cls")
                    ' When the program exists in both Program Files folders, the 64-bit folder is
                    ' used.
                    If File.Exists("C:\Program Files\" & uspc(1) & "\" & uspc(2)) Then
                        PrintLine(1, """C:\Program Files\" & uspc(1) & "\" & uspc(2) & """ " & exportline)
                    Else
                        PrintLine(1, """C:\Program Files (x86)\" & uspc(1) & "\" & uspc(2) & """ " & exportline)
                    End If
                    PrintLine(1, "@echo.")
                    ' The pause keeps the console window open so the packer's output can be read.
                    PrintLine(1, "@pause")
                    PrintLine(1, "cls")
                    FileClose(1)
                    ' Shell returns without waiting for the batch, so the result reported below
                    ' covers only the built-in GZ and ZIP steps.
                    Shell(targetDir & "~extract.bat", vbNormalFocus)
                    extLaunched = True
                End If
            End If
            ' The second profile is checked on its own. If the first profile already launched
            ' ~extract.bat, the second one is skipped.
            If LCase(Strings.Right(sourcePath, Len(uspc2(0)))) = LCase(uspc2(0)) And Not extLaunched Then
                If LCase(Strings.Right(sourcePath, Len(uspc2(0)))) = LCase(uspc2(0)) Then
                    ' The same batch-building steps as for packer0, using uspc2 fields.
                    If File.Exists("C:\Program Files\" & uspc2(1) & "\" & uspc2(2)) Or File.Exists("C:\Program Files (x86)\" & uspc2(1) & "\" & uspc2(2)) Then
                        exportline = uspc2(3)
                        exportline = exportline.Replace("#arc#", """" & sourcePath.Replace("%", "%%") & """")
                        exportline = exportline.Replace("#dest#", """" & dest.Replace("%", "%%") & """")
                        FileOpen(1, targetDir & "~extract.bat", OpenMode.Output)
                        PrintLine(1, "@echo off")
                        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then
                                    PrintLine(1, "color 0A")
                                End If
                                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
                                    PrintLine(1, "color 06")
                                End If
                                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then
                                    PrintLine(1, "color 09")
                                End If
                            Else
                                PrintLine(1, "color 8F")
                            End If
                        Else
                            PrintLine(1, "color F0")
                        End If
                        PrintLine(1, "cls")
                        If File.Exists("C:\Program Files\" & uspc2(1) & "\" & uspc2(2)) Then
                            PrintLine(1, """C:\Program Files\" & uspc2(1) & "\" & uspc2(2) & """ " & exportline)
                        Else
                            PrintLine(1, """C:\Program Files (x86)\" & uspc2(1) & "\" & uspc2(2) & """ " & exportline)
                        End If
                        PrintLine(1, "@echo.")
                        PrintLine(1, "@pause")
                        PrintLine(1, "cls")
                        FileClose(1)
                        Shell(targetDir & "~extract.bat", vbNormalFocus)
                    End If
                End If
            End If
            Dim errFlag As Integer = 0
            Dim extraErr As String = ""
            ' Under On Error Resume Next, failures set Err instead of throwing. Clearing here
            ' means only the GZ and ZIP extraction decide errFlag.
            Err.Clear()
            ' Dir returns only the file name of sourcePath, and dropping its last three characters
            ' removes ".gz". For example, "C:\in\data.tar.gz" gives "data.tar". That name is
            ' appended directly to dest, so dest must end with a path separator.
            If LCase(Strings.Right(sourcePath, 3)) = ".gz" Then
                ' If the output file already exists, nothing is written and no error is recorded.
                If Not File.Exists(dest & Strings.Left(Dir(sourcePath, vbReadOnly Or vbHidden Or vbSystem), Len(Dir(sourcePath, vbReadOnly Or vbHidden Or vbSystem)) - 3)) Then
                    Using originalFileStream = File.Open(sourcePath, FileMode.Open)
                        Using decompressedFileStream = File.Create(dest & Strings.Left(Dir(sourcePath, vbReadOnly Or vbHidden Or vbSystem), Len(Dir(sourcePath, vbReadOnly Or vbHidden Or vbSystem)) - 3))
                            Using decompressionStream = New GZipStream(originalFileStream, CompressionMode.Decompress)
                                decompressionStream.CopyTo(decompressedFileStream)
                            End Using
                        End Using
                    End Using
                    ' A failed decompression leaves a partly written file, and this deletes it.
                    If Err.Number > 0 Then File.Delete(dest & Strings.Left(Dir(sourcePath, vbReadOnly Or vbHidden Or vbSystem), Len(Dir(sourcePath, vbReadOnly Or vbHidden Or vbSystem)) - 3))
                End If
            End If
            If LCase(Strings.Right(sourcePath, 4)) = ".zip" Then
                ' Under On Error Resume Next, an exception here, for instance from a file that
                ' already exists in dest, only sets Err and stops the extraction partway.
                ZipFile.ExtractToDirectory(sourcePath, dest)
            End If
            ' Err reflects a failure from either the GZ step or the ZIP step. The stored error
            ' number is used only in extraErr.
            If Err.Number > 0 Then
                errFlag = 1
                extraErr = "ERROR_" & Err.Number.ToString
            End If
            ' The bar is filled whether or not an error occurred.
            ProgressBar1.Value = ProgressBar1.Maximum
            'EXTRA-ENDE
            Timer2.Enabled = True
            ' Messages are pumped until Timer2's first tick turns Timer2 off. This lets the full
            ' progress bar show for one Timer2 interval, and Timer3 can still end the process
            ' during this wait.
            Do
                Application.DoEvents()
            Loop Until Timer2.Enabled = False
            If errFlag = 1 Then
                ' Form1 receives 0 when the GZ or ZIP step failed and 1 otherwise.
                Form1.extSignalAuswertung(0)
                If Form1.lang.Text = "1" Then
                    MsgBox("An error occurred while extracting.", MsgBoxStyle.Critical, Text)
                Else
                    MsgBox("Beim Extrahieren trat ein Fehler auf.", MsgBoxStyle.Critical, Text)
                End If
            Else
                Form1.extSignalAuswertung(1)
            End If
            ' After reporting, the process ends whether or not there was an error.
            Application.Exit()
        End If
    End Sub
    ''' <summary>
    ''' Timer2 works as a one-shot, and its only job is to end the wait loop in Timer1_Tick.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
    End Sub
    ''' <summary>
    ''' Closing this form ends the whole application, including an extraction that is still running.
    ''' </summary>
    Private Sub Form2_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        Application.Exit()
    End Sub
    ''' <summary>
    ''' Another part of the platform can set Quit_all to 1 to make this process exit at its next
    ''' Timer3 tick.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 0) = 1 Then
            Application.Exit()
            End
        End If
    End Sub
    ''' <summary>
    ''' Form4 decides the theme here: its background colour is copied only when its isOn text is
    ''' "1".
    ''' </summary>
    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles Me.Load
        On Error Resume Next
        If Form4.isOn.Text = "1" Then
            BackColor = Form4.BackColor
        End If
    End Sub
End Class
