' Stand-in for OCCln.exe, the cleaner helper of the drive cleanup (003 Form4), which has no project here.
' What Form4 hands over: AllUsersApplicationData\~cleanup.tmp with one file path per line, and ~cleanupc.tmp
' with "UNLOCK_CLN" and whole seconds since 2016-01-01 UTC. When that unlock is there and fresh, the listed
' files are deleted, then ~cleanup.tmp (Form4 waits for it to disappear and then checks what is left).
Module Main

    Sub Main()
        Dim d As String = FileIO.SpecialDirectories.AllUsersApplicationData & "\"
        Try
            Dim unlock() As String = IO.File.ReadAllLines(d & "~cleanupc.tmp")
            IO.File.Delete(d & "~cleanupc.tmp")
            If unlock(0) <> "UNLOCK_CLN" Then Exit Sub
            Dim age As Double = Fix((DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalSeconds) - CDbl(unlock(1))
            If age < -5 Or age > 60 Then Exit Sub
            For Each file As String In IO.File.ReadAllLines(d & "~cleanup.tmp")
                Try
                    IO.File.SetAttributes(file, IO.FileAttributes.Normal)
                    IO.File.Delete(file)
                Catch ex As Exception
                End Try
            Next
            IO.File.Delete(d & "~cleanup.tmp")
        Catch ex As Exception
        End Try
    End Sub

End Module
