' Compiled into every program (Directory.Build.props). Mono reads an exe's .config, and with it the binding
' redirect of System.Resources.Extensions that reads the forms' .resx resources, only when the exe is started by a
' path without backslashes; the suite starts its programs as DirectoryPath & "\<exe>". This finds the assembly in
' the exe's own folder when that redirect is missing.
Namespace My
    Partial Friend Class MyApplication
        Shared Sub New()
            AddHandler AppDomain.CurrentDomain.AssemblyResolve,
                Function(sender, e)
                    If New Reflection.AssemblyName(e.Name).Name <> "System.Resources.Extensions" Then Return Nothing
                    Return Reflection.Assembly.LoadFrom(IO.Path.Combine(Global.System.Windows.Forms.Application.StartupPath, "System.Resources.Extensions.dll"))
                End Function
        End Sub
    End Class
End Namespace
