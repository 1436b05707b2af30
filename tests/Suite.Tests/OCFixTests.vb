Imports System.IO
Imports Xunit

''' <summary>
''' Each test either starts OCFix.exe with a switch against a fresh HOME and reads the registry it
''' leaves behind, or drives its Form1 in-process through the App settings and checks which values
''' and user files remain.
''' </summary>
Public Class OCFixTests
    ''' <summary>
    ''' Registry application name that SaveSetting and GetSetting use in the in-process tests.
    ''' </summary>
    Private Const App = "Operation Center x64 Platform"
    ''' <summary>
    ''' Seeded as Boot\$$$ and compared only as a whole string: /reset must leave it as it is, and
    ''' Form1 enables Button2 only for it.
    ''' </summary>
    Private Const Licensed = "6400000008020400000000000105a_00000000ccccc813000000000007800"
    ''' <summary>
    ''' /resetall is expected to write this value in place of the licensed one.
    ''' </summary>
    Private Const Unlicensed = "6400000008020400000000000103a_00000000ccccc813000000000007800"

    ' Waits, once the closing MsgBox is up, until Mono has written the registry to disk.
    Private Function ResetFinished() As Boolean
        ' Called with no text, MsgBoxShown answers whether any box is up, so RunExe keeps waiting
        ' while this returns False.
        If Not MsgBoxShown() Then Return False
        Threading.Thread.Sleep(4000)
        Return True
    End Function

    ''' <summary>
    ''' Five values across Boot and Settings, so the reset tests can tell which ones a switch keeps:
    ''' $$$, Fingerprint, Day and notizzettel are expected to stay under /reset, and Design to go.
    ''' </summary>
    Private Function SeededHome() As String
        Dim home = NewHome()
        SeedReg(home, "Boot", "$$$", Licensed)
        SeedReg(home, "Boot", "Fingerprint", "fp1")
        SeedReg(home, "Settings", "Day", "3")
        SeedReg(home, "Settings", "notizzettel", "note one")
        SeedReg(home, "Settings", "Design", "2")
        Return home
    End Function

    <Fact>
    Public Sub Reset_switch_keeps_licence_day_and_notes_and_drops_the_rest()
        Dim home = SeededHome()
        ' ResetFinished is the completion check, with a 90 second limit.
        Assert.True(RunExe(home, "OCFix.exe", "/reset", 90, AddressOf ResetFinished))
        Assert.True(MsgBoxShown("Zurücksetzen abgeschlossen."))
        Assert.Equal(Licensed, ReadReg(home, "Boot", "$$$"))
        Assert.Equal("fp1", ReadReg(home, "Boot", "Fingerprint"))
        Assert.Equal("3", ReadReg(home, "Settings", "Day"))
        Assert.Equal("note one", ReadReg(home, "Settings", "notizzettel"))
        ' Last_Update is not seeded, so "none" can only come from the reset writing it.
        Assert.Equal("none", ReadReg(home, "Boot", "Last_Update"))
        ' Null, not an empty string: the value must be deleted, not blanked.
        Assert.Null(ReadReg(home, "Settings", "Design"))
    End Sub

    <Fact>
    Public Sub Resetall_switch_writes_the_unlicensed_value_and_drops_the_fingerprint()
        Dim home = SeededHome()
        Assert.True(RunExe(home, "OCFix.exe", "/resetall", 90, AddressOf ResetFinished))
        Assert.Equal(Unlicensed, ReadReg(home, "Boot", "$$$"))
        ' IsNullOrEmpty accepts the fingerprint either deleted or written empty.
        Assert.True(String.IsNullOrEmpty(ReadReg(home, "Boot", "Fingerprint")))
        Assert.Equal("note one", ReadReg(home, "Settings", "notizzettel"))
    End Sub

    <Fact>
    Public Sub Prepare_exits_at_once_and_writes_nothing()
        Dim home = NewHome()
        Assert.True(RunExe(home, "OCFix.exe", "/prepare", 30))
        ' NewHome gives a fresh home, so a missing .mono/registry folder shows that nothing was
        ' written.
        Assert.False(Directory.Exists(Path.Combine(home, ".mono", "registry")))
    End Sub

    <Fact>
    Public Sub Licence_reset_button_is_enabled_only_for_the_licensed_value()
        ' Both values go through the same key, one after the other.
        For Each value In {Licensed, Unlicensed}
            SaveSetting(App, "Boot", "$$$", value)
            ' A new form for each value, so the button state comes from the value saved just
            ' before it.
            Using f As New OCFix.Form1
                f.Show()
                ' value = Licensed is a Boolean comparison: Button2 must be enabled for the
                ' licensed value and disabled for the other.
                Assert.Equal(value = Licensed, f.Button2.Enabled)
                f.Close()
            End Using
        Next
    End Sub

    ' The reset ends with Application.Exit(), which under Mono also ends the next message loop of its thread:
    ' the form runs on a thread of its own.
    <Fact>
    Public Sub Reset_button_asks_first_and_then_deletes_the_suite_s_user_files()
        Dim user = UserDir(Environment.GetEnvironmentVariable("HOME"))
        ' keep.txt is the control: it must survive, while the other three names must be deleted.
        For Each n In {"Worldmap", "VELLETEC.data", "~preview.tmp", "keep.txt"}
            File.WriteAllText(Path.Combine(user, n), "x")
        Next
        ' Design at "2" shows whether the No answer left the settings alone and whether the Yes
        ' answer cleared them.
        SaveSetting(App, "Settings", "Design", "2")
        ' An exception on the worker thread would not reach xUnit, so it is carried out in failure
        ' and asserted Null after Join.
        Dim afterNo As String = Nothing, failure As Exception = Nothing
        Dim t As New Threading.Thread(Sub()
                                          Try
                                              Using f As New OCFix.Form1
                                                  f.Show()
                                                  f.Timer1.Interval = 100
                                                  Using a = AnswerMsgBoxes(DialogResult.No)
                                                      f.Button1.PerformClick()
                                                  End Using
                                                  ' Read between the two clicks, so it records the
                                                  ' state after the No answer.
                                                  afterNo = GetSetting(App, "Settings", "Design", "")
                                                  Using a = AnswerMsgBoxes(DialogResult.Yes)
                                                      f.Button1.PerformClick()
                                                  End Using
                                              End Using
                                          Catch ex As Exception
                                              failure = ex
                                          End Try
                                      End Sub)
        ' WinForms forms and message boxes need a single-threaded apartment.
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.Start()
        t.Join()
        Assert.Null(failure)
        Assert.Equal("2", afterNo)
        Assert.Equal("", GetSetting(App, "Settings", "Design", ""))
        Assert.Equal("none", GetSetting(App, "Boot", "Last_Update", ""))
        ' Where keeps the order of the array, so the result must be exactly keep.txt and nothing
        ' else.
        Assert.Equal({"keep.txt"}, {"Worldmap", "VELLETEC.data", "~preview.tmp", "keep.txt"}.Where(Function(n) File.Exists(Path.Combine(user, n))).ToArray())
    End Sub
End Class
