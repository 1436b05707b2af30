Imports System.IO

''' <summary>
''' Hidden search helper ("Suche"), the engine of 003 Form3 reduced to what OCx64 asks of it. It
''' collects the folders below dirPath breadth-first in ListBox1, then writes every file that
''' matches the semicolon-separated patterns in txtSearchSpec to file number 9, which the caller
''' has opened. addFilesizes "2" (Form6, delete) or "3" (Form21, copy volume) also writes each
''' folder to file number 10 and reports every folder and file size back to that form; "" writes
''' the files only. Action "2" skips the temp folder and cloud folders as in 003; Action "1" walks
''' the whole tree. CancelSearch "1" stops the run.
''' </summary>
Public Class Form3
    Dim withUi As Integer = 1

    ''' <summary>
    ''' Adds a folder to ListBox1 only if it lies under dirPath, with a trailing backslash added. A
    ''' folder refused here is never scanned, so its whole subtree is left out.
    ''' </summary>
    Sub AddAndScan(tempvar As String)
        On Error Resume Next
        Dim localTemp As String = My.Computer.FileSystem.SpecialDirectories.Temp
        If Microsoft.VisualBasic.Right(localTemp, 1) = "\" Then
        Else
            localTemp = localTemp & "\"
        End If

        If Action.Text = "2" Then
            If LCase(Microsoft.VisualBasic.Left(tempvar, Len(localTemp))) = LCase(localTemp) Then
                Exit Sub
            ElseIf LCase(Microsoft.VisualBasic.Left(tempvar, 9)) = "c:\users\" Then
                If LCase(Microsoft.VisualBasic.Right(tempvar, 10)) = "\onedrive\" Then Exit Sub
                If LCase(Microsoft.VisualBasic.Right(tempvar, 13)) = "\iclouddrive\" Then Exit Sub
                If LCase(Microsoft.VisualBasic.Right(tempvar, 11)) = "\nextcloud\" Then Exit Sub
            End If
        End If

        ' Case-insensitive prefix test against dirPath; "/" counts as "\" (Mono returns "/").
        If LCase(Microsoft.VisualBasic.Left(tempvar, Len(dirPath.Text))).Replace("/", "\") = LCase(dirPath.Text).Replace("/", "\") Then
            If Microsoft.VisualBasic.Right(tempvar, 1) = "\" Then
            Else
                tempvar = tempvar & "\"
            End If
            ListBox1.Items.Add(tempvar)
            If addFilesizes.Text = "2" Or addFilesizes.Text = "3" Then
                PrintLine(10, tempvar)
                If addFilesizes.Text = "2" Then Form6.incrDirCnt()
                If addFilesizes.Text = "3" Then Form21.incrDirCnt()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lists only the direct subfolders of p. Deeper levels are reached because the search calls
    ''' this for every folder that AddAndScan lists.
    ''' </summary>
    Sub ScanDir(p As String)
        On Error Resume Next
        If p = "" Then Exit Sub
        If Microsoft.VisualBasic.Right(p, 1) = "\" Then
        Else
            p = p & "\"
        End If

        Dim di As New IO.DirectoryInfo(p)
        Dim BR As String
        For Each dra As IO.DirectoryInfo In di.GetDirectories("*", IO.SearchOption.TopDirectoryOnly)
            BR = dra.FullName
            If Microsoft.VisualBasic.Right(BR, 1) = "\" Then
            Else
                BR = BR & "\"
            End If
            ' Recycle bin folders are skipped together with everything below them.
            If Microsoft.VisualBasic.Right(LCase(BR), 14) = "\$recycle.bin\" Then
            ElseIf My.Computer.FileSystem.DirectoryExists(BR) Then
                AddAndScan(BR)
                If withUi = 1 Then My.Application.DoEvents()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Walks every folder in ListBox1 and every pattern in txtSearchSpec and writes each file found
    ''' to file number 9.
    ''' </summary>
    Sub SecondB()
        On Error Resume Next
        Dim searchPattern As String
        Dim tlic As Double = (Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
        For b = 0 To ListBox1.Items.Count - 1
            ' Each pattern is taken in turn: "*.tmp;*.log" gives "*.tmp" first and then "*.log".
            For Each searchPattern In Split(txtSearchSpec.Text, ";")
                If searchPattern = "" Then Continue For
                Dim dirInfo As New DirectoryInfo(ListBox1.Items.Item(b).ToString)
                For Each file As FileInfo In dirInfo.GetFiles(searchPattern)
                    PrintLine(9, ListBox1.Items.Item(b).ToString & file.Name)
                    If addFilesizes.Text = "2" Then Form6.addToFilesizeInsg(file.Length)
                    If addFilesizes.Text = "3" Then Form21.addToFilesizeInsg(file.Length)
                    If CancelSearch.Text = "1" Then
                        GoOn.Text = "1"
                        Exit Sub
                    End If
                    ' DoEvents at most about once per second, so Cancel and Pause clicks of the
                    ' caller get processed.
                    If withUi = 1 And (tlic + 1000) <= (Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
                        My.Application.DoEvents()
                        tlic = (Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
                    End If
                Next
            Next
            If CancelSearch.Text = "1" Then
                GoOn.Text = "1"
                Exit Sub
            End If
        Next
        CancelSearch.Text = "1"
        GoOn.Text = "1"
    End Sub

    Sub cmdSearch_Click(sender As System.Object, e As System.EventArgs) Handles cmdSearch.Click
        On Error Resume Next
        withUi = 1
        runSearch()
    End Sub

    ''' <summary>
    ''' The same search without DoEvents, for the Start-menu scan at start-up.
    ''' </summary>
    Sub cmdSearch0()
        On Error Resume Next
        withUi = 0
        runSearch()
        withUi = 1
    End Sub

    Sub runSearch()
        On Error Resume Next
        ' The cancel flag must be cleared before scanning, or the first check would stop at once.
        CancelSearch.Text = "0"
        GoOn.Text = "0"
        If Microsoft.VisualBasic.Right(dirPath.Text, 1) = "\" Then
        Else
            dirPath.Text = dirPath.Text & "\"
        End If
        ' A leading ";" would turn the first pattern into an empty one, so one is removed.
        If Microsoft.VisualBasic.Left(txtSearchSpec.Text, 1) = ";" Then txtSearchSpec.Text = Mid(txtSearchSpec.Text, 2)

        ' Folders are gathered breadth-first: ListBox1 keeps growing while it is walked.
        ListBox1.Items.Clear()
        ListBox1.Items.Add(dirPath.Text)
        Dim b As Integer = 0
        Do While b < ListBox1.Items.Count
            ScanDir(ListBox1.Items.Item(b).ToString)
            If CancelSearch.Text = "1" Then
                GoOn.Text = "1"
                Exit Sub
            End If
            b = b + 1
        Loop
        SecondB()
    End Sub

End Class
