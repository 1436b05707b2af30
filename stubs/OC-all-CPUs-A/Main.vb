' Stand-in for OC-all-CPUs-A.exe, the suite's "run as administrator" helper, which has no project here.
' What its callers hand over (002 Form1.CommandLine.vb and Form1.TabTooltipsAndFolders.vb, 003 Form46):
' AllUsersApplicationData\~exec_as_admin.tmp with line 1 = the file to run and line 2 = whole seconds since
' 2016-01-01 UTC; Temporary\EAA = the length of that file; Temporary\Admin_Run_Hidden = 1 to run it hidden. The
' hand-over is used once. There is no elevation here: the file runs with the rights of the current user.
Module Main

    Sub Main()
        Dim f As String = FileIO.SpecialDirectories.AllUsersApplicationData & "\~exec_as_admin.tmp"
        Try
            Dim lines() As String = IO.File.ReadAllLines(f)
            Dim length As Long = FileLen(f)
            IO.File.Delete(f)
            If GetSetting("Operation Center x64 Platform", "Temporary", "EAA", "") <> CStr(length) Then Exit Sub
            Dim age As Double = Fix((DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalSeconds) - CDbl(lines(1))
            If age < -5 Or age > 60 Then Exit Sub
            Dim psi As New ProcessStartInfo(lines(0)) With {.UseShellExecute = True}
            If GetSetting("Operation Center x64 Platform", "Temporary", "Admin_Run_Hidden", "0") = "1" Then psi.WindowStyle = ProcessWindowStyle.Hidden
            Process.Start(psi)
        Catch ex As Exception
        End Try
    End Sub

End Module
