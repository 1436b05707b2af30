Imports System.IO
Imports Xunit

Public Class OCFixTests
    Private Const App = "Operation Center x64 Platform"

    <Fact>
    Public Sub Prepare_exits_at_once_and_writes_nothing()
        Dim home = NewHome()
        Assert.True(RunExe(home, "OCFix.exe", "/prepare", 30))
        Assert.False(Directory.Exists(Path.Combine(home, ".mono", "registry")))
    End Sub
End Class
