Imports System.IO
Imports System.Reflection
Imports System.Xml.Linq


' Shared test helpers: the Mono registry of a test's own HOME, starting a suite exe from bin/,
' and answering a MsgBox that the code under test shows.
Public Module Helpers
    Public ReadOnly BinDir As String = Path.GetDirectoryName(GetType(Helpers).Assembly.Location)

    ' AllUsersApplicationData of the suite's exes: CommonApplicationData\Company\Product\ProductVersion.
    Public Function AllUsersData() As String
        Dim asm = GetType(OCx64Ext.Form10).Assembly
        Dim d = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "Operation Center", "Operation Center x64 Platform",
                             asm.GetCustomAttribute(Of AssemblyInformationalVersionAttribute)().InformationalVersion)
        Directory.CreateDirectory(d)
        Return d
    End Function

    ' In this process AllUsersApplicationData is named after the test runner, not after the suite: while a program
    ' hands its files over to a helper exe, the runner's folder is a link to the suite's one.
    Public Function LinkAllUsersData() As Action
        Dim own = FileIO.SpecialDirectories.AllUsersApplicationData
        Directory.Move(own, own & ".aside")
        Process.Start("ln", "-s """ & AllUsersData() & """ """ & own & """").WaitForExit()
        Return Sub()
                   Process.Start("rm", """" & own & """").WaitForExit()
                   Directory.Move(own & ".aside", own)
               End Sub
    End Function

    ' A new empty folder to serve as HOME (registry, MyDocuments) of a started program.
    Public Function NewHome() As String
        Dim h = Path.Combine(Path.GetTempPath(), "suite-home-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(h)
        Return h
    End Function

    Private Function RegFile(home As String, section As String) As String
        Return Path.Combine(home, ".mono", "registry", "CurrentUser", "software", "vb and vba program settings", "operation center x64 platform", section.ToLowerInvariant(), "values.xml")
    End Function

    ' Writes Section\Key = value into the registry files of the given HOME, before a program starts there.
    Public Sub SeedReg(home As String, section As String, key As String, value As String)
        Dim f = RegFile(home, section)
        Directory.CreateDirectory(Path.GetDirectoryName(f))
        Dim doc = If(File.Exists(f), XDocument.Load(f), New XDocument(New XElement("values")))
        doc.Root.Elements("value").Where(Function(x) CStr(x.Attribute("name")) = key).Remove()
        doc.Root.Add(New XElement("value", New XAttribute("name", key), New XAttribute("type", "string"), value))
        doc.Save(f)
    End Sub

    ' Reads Section\Key from the registry files of the given HOME, as the started program left them; Nothing when absent.
    Public Function ReadReg(home As String, section As String, key As String) As String
        Dim f = RegFile(home, section)
        If Not File.Exists(f) Then Return Nothing
        Dim v = XDocument.Load(f).Root.Elements("value").FirstOrDefault(Function(x) CStr(x.Attribute("name")) = key)
        Return If(v Is Nothing, Nothing, v.Value)
    End Function

    ' The User folder of a HOME (MyDocuments is HOME under Mono).
    Public Function UserDir(home As String) As String
        Dim d = Path.Combine(home, "Operation Center x64 Platform", "User")
        Directory.CreateDirectory(d)
        Return d
    End Function

    ' What the last RunExe printed, live while it runs: Mono traces each MsgBox call there as a line with
    ' "Interaction:MsgBox" and its text, so done() can wait for a MsgBox and a test can read what it said.
    Public RunOutput As New Text.StringBuilder

    ' Starts bin/<exe> under Mono with its own HOME; waits until it exits or until done() holds, then ends it.
    ' Returns True when it exited by itself or done() held within the time. An exe given as "\<name>" is started
    ' as the suite's programs start each other, by DirectoryPath & "\<name>".
    Public Function RunExe(home As String, exe As String, args As String, Optional seconds As Integer = 60, Optional done As Func(Of Boolean) = Nothing) As Boolean
        Dim exePath = If(exe.StartsWith("\", StringComparison.Ordinal), BinDir & exe, Path.Combine(BinDir, exe))
        Dim psi As New ProcessStartInfo("mono", "--trace=M:Microsoft.VisualBasic.Interaction:MsgBox """ & exePath & """ " & args)
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        RunOutput = New Text.StringBuilder
        psi.WorkingDirectory = BinDir
        psi.EnvironmentVariables("HOME") = home
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Using p = Process.Start(psi)
            Dim out = RunOutput
            AddHandler p.OutputDataReceived, Sub(o, e)
                                                 If e.Data IsNot Nothing Then SyncLock out : out.AppendLine(e.Data) : End SyncLock
                                             End Sub
            p.BeginOutputReadLine()
            Dim until = DateTime.Now.AddSeconds(seconds)
            While DateTime.Now < until
                If p.WaitForExit(250) Then Return True
                If done IsNot Nothing AndAlso done() Then
                    Threading.Thread.Sleep(500)
                    If Not p.HasExited Then p.Kill()
                    Return True
                End If
            End While
            If Not p.HasExited Then p.Kill()
            Return False
        End Using
    End Function

    ' Answers every MsgBox shown on this thread from now on with the given result, until the returned timer is disposed.
    ' Code under test that calls Application.Exit() leaves a quit message behind under Mono, which would end the
    ' next modal loop (MsgBox, ShowDialog, file dialog) of this process at once: a short dialog takes it up.
    Public Sub DrainQuit()
        For i = 1 To 5
            Dim closedByTimer = False
            Using f As New Form With {.ShowInTaskbar = False, .Opacity = 0}
                Dim t As New Timer With {.Interval = 50}
                AddHandler t.Tick, Sub()
                                       closedByTimer = True
                                       f.Close()
                                   End Sub
                t.Start()
                f.ShowDialog()
                t.Dispose()
            End Using
            If closedByTimer Then Exit For
        Next
    End Sub

    ' True once the running (or last) RunExe has shown a MsgBox whose text contains the given words.
    Public Function MsgBoxShown(Optional text As String = "") As Boolean
        SyncLock RunOutput
            Return RunOutput.ToString().Split(ControlChars.Lf).Any(Function(l) l.Contains("Interaction:MsgBox") AndAlso l.Contains(text))
        End SyncLock
    End Function

    Public Function AnswerMsgBoxes(answer As DialogResult, Optional seen As List(Of String) = Nothing) As Timer
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                   If f.GetType().Name = "MessageBoxForm" Then
                                       If seen IsNot Nothing Then seen.Add(String.Join(" ", f.Controls.Cast(Of Control)().Select(Function(c) c.Text)) & " " & f.Text)
                                       f.DialogResult = answer
                                   End If
                               Next
                           End Sub
        t.Start()
        Return t
    End Function
End Module
