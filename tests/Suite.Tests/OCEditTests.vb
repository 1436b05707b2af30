Imports System.IO
Imports System.Reflection
Imports Xunit

' OCEdit (005): the jobs of the editor, run through Form2's own handlers on its default instance,
' and two whole starts of OCEdit.exe (licence check, new document with Quit_all).
Public Class OCEditTests
    ''' <summary>
    ''' The same application name the program under test uses, so SaveSetting and GetSetting here
    ''' read and write the program's own keys.
    ''' </summary>
    Private Const App = "Operation Center x64 Platform"
    ''' <summary>
    ''' xUnit creates a new instance of the class for each test, so every test gets its own
    ''' directory for its documents.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "ocedit-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        DrainQuit()
        ' A user within the trial (other test classes may have left any value).
        SaveSetting(App, "Settings", "Day", "1")
        Directory.CreateDirectory(dir)
        ' Loads and handlers write temp files such as ~print.txt into the user directory of the
        ' process's HOME, so that directory must exist first.
        Directory.CreateDirectory(UserDir(Environment.GetEnvironmentVariable("HOME")))
        ' Fresh default instances for every test.
        F.Form2 = Nothing
        F.Form3 = Nothing
    End Sub

    ''' <summary>
    ''' My.Forms of the OCEdit project, so the tests reach the same default instances that the
    ''' program's own code uses, for example Form3 as read by Form2's handlers.
    ''' </summary>
    Private Shared ReadOnly Property F As OCEdit.My.MyProject.MyForms
        Get
            Return OCEdit.My.MyProject.Forms
        End Get
    End Property

    ' Calls a (private) member of an object as the program's event wiring would.
    Private Shared Function Run(target As Object, name As String, ParamArray args() As Object) As Object
        ' The method is looked up by name alone, so an overloaded name fails to resolve. Handlers
        ' that ignore their sender are passed Nothing by the callers.
        Return target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).Invoke(target, args)
    End Function

    Private Shared Function Fld(target As Object, name As String) As Object
        ' Fields are looked up on the object's runtime type; flags such as "changed" and
        ' "isRichtext" are read back this way as Integers.
        Return target.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(target)
    End Function

    Private Shared Sub SetFld(target As Object, name As String, value As Object)
        target.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).SetValue(target, value)
    End Sub

    ' Runs the action once on the first visible form of type T (a modal dialog the code opened).
    Private Shared Function WhenShown(Of T As Form)(action As Action(Of T)) As Timer
        ' A forms timer ticks on the UI thread's message loop, which keeps running inside a
        ' ShowDialog. So it can work the dialog while the Run call that opened it is still
        ' blocked.
        Dim tm As New Timer With {.Interval = 200}
        AddHandler tm.Tick, Sub()
                                Dim d = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                                If d Is Nothing Then Return
                                ' The timer is stopped before the action, so the action runs only
                                ' once even if the dialog stays visible for a while.
                                tm.Stop()
                                action(d)
                            End Sub
        tm.Start()
        ' The caller wraps the timer in Using, so disposing it stops the polling even when no
        ' dialog ever appeared.
        Return tm
    End Function

    ' Answers every MsgBox with the given result and collects its text (Mono draws the text
    ' itself, so it is read from the box's string fields).
    Private Shared Function Answer(result As DialogResult, seen As List(Of String)) As Timer
        Dim tm As New Timer With {.Interval = 200}
        AddHandler tm.Tick, Sub()
                                ' ToList takes a copy first, because setting DialogResult closes
                                ' the box and changes OpenForms during the loop.
                                For Each d In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().Name = "MessageBoxForm").ToList()
                                    ' All private string fields of the box are joined with spaces,
                                    ' so an entry holds the message along with any other text; the
                                    ' assertions therefore use Contains.
                                    seen.Add(String.Join(" ", d.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic).Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) CStr(x.GetValue(d)))))
                                    ' Setting DialogResult on a modally shown form ends its
                                    ' ShowDialog, which returns that value to the code that opened
                                    ' the box.
                                    d.DialogResult = result
                                Next
                            End Sub
        tm.Start()
        Return tm
    End Function

    ' Ends, by their ids, the processes that this test process started for the named exe (Mono
    ' starts a Shell-ed suite exe when it stands in bin/, as in the whole suite's run).
    Private Shared Function EndChildren(exe As String) As List(Of String)
        ' Used to match the parent-pid field of /proc/<pid>/stat, so only children of this test
        ' process are ended.
        Dim own = Process.GetCurrentProcess().Id.ToString()
        Dim found As New List(Of String)
        ' Only the numeric entries of /proc are processes.
        For Each d In Directory.GetDirectories("/proc").Where(Function(x) Path.GetFileName(x).All(AddressOf Char.IsDigit))
            Try
                ' The arguments in cmdline are NUL-separated, so replacing the NULs gives one
                ' readable command line.
                Dim cmd = File.ReadAllText(Path.Combine(d, "cmdline")).Replace(ChrW(0), " ").Trim()
                ' stat reads as "pid (comm) state ppid ...". Splitting after the last ")" guards
                ' against spaces or parentheses in comm. For "42 (mono) S 17 ..." the tail " S 17
                ' ..." splits into "", "S", "17", so index 2 is the parent pid, 17.
                If File.ReadAllText(Path.Combine(d, "stat")).Split(")"c).Last().Split(" "c)(2) = own AndAlso cmd.Contains(exe) Then
                    found.Add(cmd)
                    ' A process can exit between listing and reading; the Catch below skips such
                    ' entries.
                    Process.GetProcessById(CInt(Path.GetFileName(d))).Kill()
                End If
            Catch ex As Exception
            End Try
        Next
        Return found
    End Function

    ' Runs a menu handler and returns the command line of the OC-all-CPUs-Ext.exe it started (ended by its pid).
    ' Where bin/ holds no OC-all-CPUs-Ext.exe (a run of this file alone), a script that only waits stands in.
    Private Shared Function ExtCommand(f2 As OCEdit.Form2, handler As String) As String
        Dim ext = Path.Combine(BinDir, "OC-all-CPUs-Ext.exe")
        Dim fake = Not File.Exists(ext)
        If fake Then
            File.WriteAllText(ext, "#!/bin/sh" & vbLf & "sleep 10" & vbLf)
            Process.Start("chmod", "+x """ & ext & """").WaitForExit()
        End If
        Try
            Run(f2, handler, Nothing, EventArgs.Empty)
            ' Polls up to 50 times at 100 ms (about five seconds) for the child. If none is seen,
            ' it returns "" and the caller's EndsWith fails.
            For i = 1 To 50
                Dim seen = EndChildren("OC-all-CPUs-Ext")
                ' All matching command lines are joined one per line, so the caller's EndsWith
                ' checks the last one found.
                If seen.Count > 0 Then Return String.Join(vbLf, seen)
                Threading.Thread.Sleep(100)
            Next
            Return ""
        Finally
            If fake Then File.Delete(ext)
        End Try
    End Function

    Private Function NewFile(name As String, text As String) As String
        Dim p = Path.Combine(dir, name)
        File.WriteAllText(p, text)
        Return p
    End Function

    ' Loads a file as a caller's command line does (Form2_Load -> loadAtStart).
    Private Function Load(name As String, text As String) As OCEdit.Form2
        Dim f2 = F.Form2
        ' The full path goes in as the single argument, just as a command line would give it.
        Run(f2, "loadAtStart", NewFile(name, text))
        Return f2
    End Function

    Private Shared Function Txt(f2 As OCEdit.Form2) As String
        ' Carriage returns are removed, so expectations can be written with vbLf alone.
        Return f2.RichTextBox1.Text.Replace(vbCr, "")
    End Function

    ' --- Licence and whole starts ---

    <Fact>
    Public Sub TrialOver_OnlyViewModeOpens()
        ' Neither new home seeds Settings\Day, and a missing Day counts as 22, which means the
        ' trial is over. So only the /v start should get through to the end of Load.
        Dim doc = NewFile("l.txt", "x")
        Dim edit = NewHome(), view = NewHome()
        SeedReg(edit, "Temporary", "is_UTF8", "0")
        SeedReg(view, "Temporary", "is_UTF8", "0")
        ' Load deletes Temporary\is_UTF8 at its end, past the licence check.
        RunExe(view, "OCEdit.exe", doc & "/v", 30, Function() ReadReg(view, "Temporary", "is_UTF8") Is Nothing)
        ' The edit start gets only 8 seconds. Its is_UTF8 value still being "0" afterwards shows
        ' that it stopped before the end of Load.
        RunExe(edit, "OCEdit.exe", doc, 8)
        Assert.Null(ReadReg(view, "Temporary", "is_UTF8"))
        Assert.Equal("0", ReadReg(edit, "Temporary", "is_UTF8"))
    End Sub

    <Fact>
    Public Sub NewDocument_StartsEmpty_AndQuitAllClosesIt()
        Dim home = NewHome()
        ' Day 1 puts this user within the trial, so a normal edit start gets past the licence
        ' check.
        SeedReg(home, "Settings", "Day", "1")
        SeedReg(home, "Temporary", "is_UTF8", "0")
        Dim loaded = False
        ' The callback always returns False, so it never ends the wait itself. It only sets
        ' Quit_all once is_UTF8 is gone (Load has finished), and the exit that follows is what the
        ' test asserts.
        Dim exited = RunExe(home, "OCEdit.exe", "", 40, Function()
                                                            If Not loaded AndAlso ReadReg(home, "Temporary", "is_UTF8") Is Nothing Then
                                                                loaded = True
                                                                Threading.Thread.Sleep(1000)
                                                                SeedReg(home, "Temporary", "Quit_all", "1")
                                                            End If
                                                            Return False
                                                        End Function)
        Assert.True(loaded)
        Assert.True(exited)
    End Sub

    ' --- Open, view, save ---

    <Fact>
    Public Sub OpenTxt_EditAndSave_KeepsBak()
        ' With this setting on, Speichern keeps the previous content in a.txt.bak before writing.
        SaveSetting(App, "Settings", "Editor_Create_Bak_File", "1")
        Dim f2 = Load("a.txt", "alt")
        Assert.Equal("alt", Txt(f2).TrimEnd())
        Assert.Equal("a.txt – Bearbeiten", f2.Text)
        f2.RichTextBox1.Text = "neu"
        f2.Speichern()
        Assert.Equal("neu", File.ReadAllText(Path.Combine(dir, "a.txt")).TrimEnd())
        Assert.Equal("alt", File.ReadAllText(Path.Combine(dir, "a.txt.bak")).TrimEnd())
    End Sub

    <Fact>
    Public Sub OpenCsv_CellEditorChangesCell_AndSaveWritesIt()
        Dim f2 = Load("t.csv", "a;b" & vbCrLf & "c;d" & vbCrLf)
        ' The ';'-separated file fills the grid row by row; Rows(1).Cells(1) is the second cell of
        ' the second line, "d".
        Assert.Equal("d", f2.DataGridView1.Rows(1).Cells(1).Value)
        f2.DataGridView1.CurrentCell = f2.DataGridView1.Rows(0).Cells(1)
        ' Enter on the current cell opens Form10 modally; the timer fills in the new value and
        ' confirms it while KeyDown is still blocked.
        Using WhenShown(Of OCEdit.Form10)(Sub(d)
                                              d.TextBox1.Text = "neu"
                                              d.Button1.PerformClick()
                                          End Sub)
            Run(f2, "DataGridView1_KeyDown", f2.DataGridView1, New KeyEventArgs(Keys.Enter))
        End Using
        Assert.Equal("neu", f2.DataGridView1.Rows(0).Cells(1).Value)
        Assert.Equal(1, CInt(Fld(f2, "changed")))
        f2.Speichern()
        ' Saved rows carry a ';' after every cell (see "x;y;" in SaveAs_Txt_Rtf_Csv), so only the
        ' start of the file is compared.
        Assert.StartsWith("a;neu;", File.ReadAllText(Path.Combine(dir, "t.csv")))
    End Sub

    <Fact>
    Public Sub OpenRtf_LoadsRichText()
        ' A throwaway box produces real RTF with a bold run, so no markup has to be written by
        ' hand.
        Dim rtf As New RichTextBox With {.Text = "fett"}
        rtf.SelectAll()
        rtf.SelectionFont = New Font(rtf.Font, FontStyle.Bold)
        Dim f2 = Load("r.rtf", rtf.Rtf)
        Assert.Equal("fett", Txt(f2).TrimEnd())
        Assert.Equal(1, CInt(Fld(f2, "isRichtext")))
        ' With a length-0 selection, SelectionFont reports the format at the caret, which here is
        ' inside the bold word.
        f2.RichTextBox1.SelectionStart = 1
        Assert.True(f2.RichTextBox1.SelectionFont.Bold)
    End Sub

    <Fact>
    Public Sub OpenDocx_RunsTheRealConverterAndShowsItsText()
        Dim user = UserDir(Environment.GetEnvironmentVariable("HOME"))
        Dim docx = Path.Combine(dir, "w.docx")
        ' A minimal docx that holds only word/document.xml with one paragraph is enough for the
        ' converter to produce the asserted text.
        Using z = IO.Compression.ZipFile.Open(docx, IO.Compression.ZipArchiveMode.Create), w As New StreamWriter(z.CreateEntry("word/document.xml").Open())
            w.Write("<?xml version=""1.0"" encoding=""UTF-8""?>" & vbCrLf & "<w:document xmlns:w=""http://schemas.openxmlformats.org/wordprocessingml/2006/main""><w:body><w:p><w:r><w:t>Vorschau aus Word</w:t></w:r></w:p></w:body></w:document>")
        End Using
        ' loadAtStart starts bin\OCPreviewExt.exe /xmldoc_preview and waits until it clears xmldoc_preview.
        ' Should the converter not answer, the code's "could not be loaded" box and its Application.Exit must not block the run.
        Using AnswerMsgBoxes(DialogResult.OK)
            Run(F.Form2, "loadAtStart", docx)
        End Using
        DrainQuit()
        ' Any converter still running is ended, so it does not outlive the test.
        EndChildren("OCPreviewExt.exe")
        Assert.Contains("Vorschau aus Word", Txt(F.Form2))
        Assert.False(File.Exists(Path.Combine(user, "~preview.tmp")))
    End Sub

    <Fact>
    Public Sub ViewOnly_IsReadOnly_SavesNothing_AndTrialOverDisablesHelpers()
        ' A user whose trial is over (22 is also the value of a missing Day).
        SaveSetting(App, "Settings", "Day", "22")
        Dim f2 = Load("v.txt", "nur lesen")
        ' The flag is set directly; convertToViewOnly then applies it to the controls.
        SetFld(f2, "isViewOnly", 1)
        f2.convertToViewOnly()
        Assert.True(f2.RichTextBox1.ReadOnly)
        ' Available False hides the save menu item. The ASCII helper is disabled because Day 22
        ' ends the trial.
        Assert.False(f2.SpeichernToolStripMenuItem1.Available)
        Assert.False(f2.ASCIICodeTabelleToolStripMenuItem.Enabled)
        f2.RichTextBox1.Text = "anders"
        f2.Speichern()
        ' The file is unchanged and no .bak exists, so Speichern wrote nothing in view mode.
        Assert.Equal("nur lesen", File.ReadAllText(Path.Combine(dir, "v.txt")))
        Assert.False(File.Exists(Path.Combine(dir, "v.txt.bak")))
    End Sub

    Private Shared Function AllControls(c As Control) As IEnumerable(Of Control)
        ' Each control's descendants come before the control itself, so controls nested in panels
        ' of the dialog are found too.
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) AllControls(x).Concat({x}))
    End Function

    ' Answers Mono's file dialog (its file name box and Save/Open button) with a path.
    Private Shared Function FileDialog(file As String, Optional button As String = "Save") As Timer
        Return WhenShown(Of Form)(Sub(d)
                                      Dim all = AllControls(d).ToList()
                                      ' In Mono's dialog the file name box is taken as the first
                                      ' ComboBox with DropDown style. The button is matched by its
                                      ' text with the mnemonic "&" removed.
                                      all.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                                      all.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = button).PerformClick()
                                  End Sub)
    End Function

    <Fact>
    Public Sub Open_FreshWindowLoadsTheChosenFile()
        Dim f2 = F.Form2
        SetFld(f2, "freshWindow", 1)
        ' The umlaut checks that non-ASCII text survives the open.
        Dim doc = NewFile("o.txt", "geöffnet")
        Using FileDialog(doc, "Open")
            f2.Öffnen()
        End Using
        Assert.Equal("geöffnet", Txt(f2).TrimEnd())
        Assert.Equal("o.txt – Bearbeiten", f2.Text)
    End Sub

    <Fact>
    Public Sub SaveAs_Txt_Rtf_Csv()
        Dim f2 = Load("s.txt", "text")
        Dim target = Path.Combine(dir, "s2.rtf")
        Using FileDialog(target)
            ' The .rtf extension of the chosen name makes Speichern unter write RTF, and the title
            ' follows the new name.
            f2.speichernUnter()
        End Using
        Assert.StartsWith("{\rtf", File.ReadAllText(target))
        Assert.Equal("s2.rtf – Bearbeiten", f2.Text)
        ' A fresh Form2 for the CSV part, so nothing from the text document carries over.
        F.Form2 = Nothing
        f2 = Load("c.csv", "x;y" & vbCrLf)
        target = Path.Combine(dir, "c2.csv")
        Using FileDialog(target)
            f2.speichernUnter()
        End Using
        Assert.StartsWith("x;y;", File.ReadAllText(target))
    End Sub

    <Fact>
    Public Sub Print_HandsTextAndRtfToExt()
        Dim user = UserDir(Environment.GetEnvironmentVariable("HOME"))
        Dim f2 = Load("p.txt", "drucken")
        Run(f2, "DruckenToolStripMenuItem1_Click", Nothing, EventArgs.Empty)
        Assert.Equal("drucken", File.ReadAllText(Path.Combine(user, "~print.txt")).TrimEnd())
        ' The text is handed over in ~print.txt and Temporary\services_param is set to "3".
        Assert.Equal("3", GetSetting(App, "Temporary", "services_param", ""))
        F.Form2 = Nothing
        f2 = Load("p.rtf", "{\rtf1 fett\par}")
        Run(f2, "DruckenToolStripMenuItem1_Click", Nothing, EventArgs.Empty)
        Assert.StartsWith("{\rtf", File.ReadAllText(Path.Combine(user, "~print.rtf")))
        ' The Ext process started by the print handler is ended here.
        EndChildren("OC-all-CPUs-Ext.exe")
    End Sub

    <Fact>
    Public Sub Properties_ShowCounts()
        ' "eins zwei", line break, "drei": three words on two lines, shown in Label11 and Label12.
        Dim f2 = Load("e.txt", "eins zwei" & vbLf & "drei")
        Dim words As String = Nothing, lines As String = Nothing
        Using WhenShown(Of OCEdit.Form11)(Sub(d)
                                              words = d.Label11.Text : lines = d.Label12.Text
                                              ' Button2 closes the dialog once the counts have
                                              ' been read.
                                              d.Button2.PerformClick()
                                          End Sub)
            Run(f2, "EigenschaftenToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        End Using
        Assert.Equal("3", words)
        Assert.Equal("2", lines)
    End Sub

    <Fact>
    Public Sub Close_AsksAndSaves()
        Dim f2 = Load("z.txt", "vorher")
        f2.RichTextBox1.Text = "nachher"
        ' The flag is set by hand, because setting Text directly may not mark the document as
        ' changed.
        SetFld(f2, "changed", 1)
        Dim seen As New List(Of String)
        ' Cancel starts False. Answering Yes must save the document and leave Cancel False, so the
        ' close goes ahead.
        Dim ev As New FormClosingEventArgs(CloseReason.UserClosing, False)
        Using Answer(DialogResult.Yes, seen)
            Run(f2, "Form2_FormClosing", f2, ev)
        End Using
        Assert.Contains(seen, Function(s) s.Contains("Änderungen jetzt speichern"))
        Assert.False(ev.Cancel)
        Assert.Equal("nachher", File.ReadAllText(Path.Combine(dir, "z.txt")).TrimEnd())
    End Sub

    ' --- Editing, find, replace, go to, brackets ---

    <Fact>
    Public Sub Editing_CutPasteAndDeleteLine()
        ' Cutting (0,5) removes "eins ". Pasting at offset 4 puts it after "zwei", giving
        ' "zweieins ", then the break and "drei".
        Dim f2 = Load("k.txt", "eins zwei" & vbLf & "drei")
        f2.RichTextBox1.Select(0, 5)
        Run(f2, "AusschneidenToolStripMenuItem1_Click", Nothing, EventArgs.Empty)
        Assert.Equal("zwei" & vbLf & "drei", Txt(f2).TrimEnd())
        f2.RichTextBox1.Select(Len("zwei"), 0)
        Run(f2, "EinfügenToolStripMenuItem2_Click", Nothing, EventArgs.Empty)
        Assert.StartsWith("zweieins ", Txt(f2))
        f2.RichTextBox1.Select(Txt(f2).IndexOf("drei"), 0)
        ' With the caret inside "drei", Strg+Y deletes that whole line.
        Run(f2, "StrgYToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        Assert.DoesNotContain("drei", Txt(f2))
        ' A rich text selection is copied as RTF and pasted back as formatted text.
        F.Form2 = Nothing
        ' "{\rtf1 fett\par}" shows as "fett"; copying (0,4) and pasting at 4 gives "fettfett".
        f2 = Load("k.rtf", "{\rtf1 fett\par}")
        f2.RichTextBox1.Select(0, 4)
        Run(f2, "KopierenToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        f2.RichTextBox1.Select(4, 0)
        Run(f2, "EinfügenToolStripMenuItem2_Click", Nothing, EventArgs.Empty)
        Assert.StartsWith("fettfett", Txt(f2))
    End Sub

    <Fact>
    Public Sub Find_SelectsTheNextMatch()
        ' In "abc xyz abc", "xyz" starts at 4 and is 3 long.
        Dim f2 = Load("f.txt", "abc xyz abc")
        f2.TextBox1.Text = "xyz"
        Run(f2, "Button1_Click", Nothing, EventArgs.Empty)
        Assert.Equal(4, f2.RichTextBox1.SelectionStart)
        Assert.Equal(3, f2.RichTextBox1.SelectionLength)
        ' From a caret right before a match, that match is the next one.
        f2.TextBox1.Text = "abc"
        ' Offset 8 is just before the second "abc", which must be found there and not skipped.
        f2.RichTextBox1.Select(8, 0)
        Using AnswerMsgBoxes(DialogResult.No)
            Run(f2, "Button1_Click", Nothing, EventArgs.Empty)
        End Using
        Assert.Equal(8, f2.RichTextBox1.SelectionStart)
        Assert.Equal(3, f2.RichTextBox1.SelectionLength)
        ' In a table, continuing from the beginning searches the first row too.
        F.Form2 = Nothing
        f2 = Load("f.csv", "a;b" & vbCrLf & "c;d" & vbCrLf)
        ' The grid indexer takes column then row, so this is "c" in row 1. Nothing after it
        ' matches "b", and answering Yes restarts the search at the top, where "b" sits in row 0,
        ' column 1.
        f2.DataGridView1.CurrentCell = f2.DataGridView1(0, 1)
        f2.TextBox1.Text = "b"
        Using AnswerMsgBoxes(DialogResult.Yes)
            Run(f2, "Button1_Click", Nothing, EventArgs.Empty)
        End Using
        Assert.Equal(1, f2.DataGridView1.CurrentCell.ColumnIndex)
        Assert.Equal(0, f2.DataGridView1.CurrentCell.RowIndex)
    End Sub

    <Fact>
    Public Sub ReplaceAll_MatchCase()
        Dim f2 = Load("r.txt", "abc ABC abc")
        ' CheckBox1 turns on match case, so "ABC" is kept and only the two lower-case "abc" become
        ' "X".
        f2.CheckBox1.Checked = True
        f2.TextBox2.Text = "abc"
        f2.TextBox3.Text = "X"
        Using AnswerMsgBoxes(DialogResult.OK)
            Run(f2, "Button4_Click_1", Nothing, EventArgs.Empty)
        End Using
        Assert.Equal("X ABC X", Txt(f2).TrimEnd())
    End Sub

    <Fact>
    Public Sub GoTo_Line()
        Dim f2 = Load("g.txt", "eins" & vbLf & "zwei" & vbLf & "drei")
        ' The combo box gets its two modes so that "Zeile" is a listed choice.
        f2.ComboBox1.Items.Clear()
        f2.ComboBox1.Items.AddRange({"Position", "Zeile"})
        f2.ComboBox1.Text = "Zeile"
        f2.TextBox4.Text = "3"
        Run(f2, "Button6_Click", Nothing, EventArgs.Empty)
        Assert.Equal(10, f2.RichTextBox1.SelectionStart)
    End Sub

    <Fact>
    Public Sub BracketJump_GoesToTheMatchingBracket()
        Dim f2 = Load("b.txt", "f(a(b)c) x")
        ' In "f(a(b)c) x" the "(" at index 1 matches the ")" at 7: f0 (1 a2 (3 b4 )5 c6 )7.
        f2.RichTextBox1.Select(1, 0)
        Run(f2, "DieseKlammernToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        Assert.Equal(7, f2.RichTextBox1.SelectionStart)
    End Sub

    <Fact>
    Public Sub BracketJump_WithNoBracketAtTheStart_KeepsTheCaret()
        Dim f2 = Load("b0.txt", "abc")
        ' "abc" has no bracket, so both the jump and the select must leave caret 0 with length 0,
        ' and neither may loop.
        f2.RichTextBox1.Select(0, 0)
        Run(f2, "DieseKlammernToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        Run(f2, "DieseKlammernselToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        Assert.Equal(0, f2.RichTextBox1.SelectionStart)
        Assert.Equal(0, f2.RichTextBox1.SelectionLength)
    End Sub

    <Fact>
    Public Sub BracketSelect_WithTheCaretJustAfterTheOpeningBracket_TakesTheBracketIn()
        Dim f2 = Load("b1.txt", "f(abc) x")
        ' Offset 2 lies just after the "(" at 1. The selection must take in both brackets, offsets
        ' 1 to 5: "(abc)".
        f2.RichTextBox1.Select(2, 0)
        Run(f2, "DieseKlammernselToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        Assert.Equal("(abc)", f2.RichTextBox1.SelectedText)
    End Sub

    ' Runs Form12 from a button of the professional bar and confirms the text, as OK does.
    Private Shared Sub AddToLines(f2 As OCEdit.Form2, button As String, text As String)
        ' Form12 is modal, so the timer fills in the text and clicks OK while the button handler
        ' waits.
        Using WhenShown(Of OCEdit.Form12)(Sub(d)
                                              d.TextBox1.Text = text
                                              d.Button1.PerformClick()
                                          End Sub)
            Run(f2, button, Nothing, EventArgs.Empty)
        End Using
    End Sub

    ' Form12 from its three buttons; the first break of each text is at position 2. Each line gets
    ' the text once, and no line more.
    <Fact>
    Public Sub TextAtStartAndEndOfEveryLine_ReachesEveryLine()
        ' Button9 puts the text before each line and Button19 after it. Button16 replaces each
        ' line break with the text, so "a#", "bb#", "cc#" joined with ", " gives "a#, bb#, cc#".
        Dim f2 = Load("p.txt", "x" & vbLf & "y" & vbLf & "z")
        AddToLines(f2, "ToolStripButton9_Click", "#")
        Assert.Equal("#x" & vbLf & "#y" & vbLf & "#z", Txt(f2))
        f2.RichTextBox1.Text = "a" & vbLf & "bb" & vbLf & "cc"
        AddToLines(f2, "ToolStripButton19_Click", "#")
        Assert.Equal("a#" & vbLf & "bb#" & vbLf & "cc#", Txt(f2))
        AddToLines(f2, "ToolStripButton16_Click", ", ")
        Assert.Equal("a#, bb#, cc#", Txt(f2))
        ' An empty replacement removes every break, also of empty lines.
        f2.RichTextBox1.Text = "a" & vbLf & vbLf & "b"
        AddToLines(f2, "ToolStripButton16_Click", "")
        Assert.Equal("ab", Txt(f2))
    End Sub

    ' A text with an empty line and a final line break, with the caret on the empty last line and
    ' elsewhere: each line gets the text once.
    <Fact>
    Public Sub TextAtEveryLine_WithAFinalBreak_WhereverTheCaretIs()
        Dim f2 = Load("n.txt", "")
        ' "a", empty, "b", then a final break makes four lines, and the last one is empty; each of
        ' the four must get "#".
        f2.RichTextBox1.Text = "a" & vbLf & vbLf & "b" & vbLf
        f2.RichTextBox1.Select(f2.RichTextBox1.TextLength, 0)
        AddToLines(f2, "ToolStripButton9_Click", "#")
        Assert.Equal("#a" & vbLf & "#" & vbLf & "#b" & vbLf & "#", Txt(f2))
        f2.RichTextBox1.Text = "a" & vbLf & vbLf & "b" & vbLf
        ' The caret is in the first line this time; the result must not depend on where it is.
        f2.RichTextBox1.Select(1, 0)
        AddToLines(f2, "ToolStripButton19_Click", "#")
        Assert.Equal("a#" & vbLf & "#" & vbLf & "b#" & vbLf & "#", Txt(f2))
    End Sub

    ' --- View, highlighting, Extras ---

    <Fact>
    Public Sub LayoutToggles_AreStored()
        Dim f2 = Load("y.txt", "x")
        ' GetSetting falls back to "1" when the key is unset. A toggle changes the stored value
        ' from either start, so the test holds whatever other tests left.
        Dim before = GetSetting(App, "Settings", "Editor_Statusanzeige", "1")
        Run(f2, "StatusanzeigeToolStripButton_Click", Nothing, EventArgs.Empty)
        Assert.NotEqual(before, GetSetting(App, "Settings", "Editor_Statusanzeige", "1"))
        before = GetSetting(App, "Settings", "Editor_Seitenbreite_begrenzen", "1")
        Run(f2, "SeitenbreiteBegrenzenToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        Assert.NotEqual(before, GetSetting(App, "Settings", "Editor_Seitenbreite_begrenzen", "1"))
        ' Reading mode: Form13's backdrop shows the document read-only in Form14; Esc closes it.
        Dim shown As String = Nothing
        Using WhenShown(Of OCEdit.Form14)(Sub(d)
                                              ' Only a read-only box counts; otherwise shown is ""
                                              ' and the assertion fails.
                                              shown = If(d.RichTextBox1.ReadOnly, d.RichTextBox1.Text, "")
                                              ' OnKeyDown is protected, so it is called through
                                              ' reflection with the NonPublic flag.
                                              Run(d, "OnKeyDown", New KeyEventArgs(Keys.Escape))
                                          End Sub)
            Run(f2, "LesemodusToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        End Using
        Assert.Equal("x", shown.TrimEnd())
    End Sub

    <Fact>
    Public Sub EyeFriendlyPalette_OffAgainInADarkDesign_GivesBackTheToolbarIcons()
        ' A dark design, where switching the palette off must restore the toolbar's own icons.
        SaveSetting(App, "Settings", "Design", "Dunkelgrau")
        Dim f2 = Load("p.txt", "x")
        Run(f2, "loadDesign")
        ' A red palette icon, so that it can be told from the form's own (blank) one.
        F.Form3.icon0_inv.Image = New Bitmap(8, 8)
        Using g = Graphics.FromImage(F.Form3.icon0_inv.Image) : g.Clear(Color.Red) : End Using
        ' Switched on and then off again; afterwards ToolStripButton2 must no longer carry the red
        ' palette icon.
        Run(f2, "AugenschonendeFarbpaletteToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        Run(f2, "AugenschonendeFarbpaletteToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        Dim icon = CType(f2.ToolStripButton2.Image, Bitmap)
        Assert.NotEqual(Color.Red.ToArgb(), icon.GetPixel(icon.Width \ 2, icon.Height \ 2).ToArgb())
    End Sub

    <Fact>
    Public Sub SyntaxHighlighting_ColoursTags()
        ' In "<p>Text</p>", index 1 is the "p" of the tag, which gets a colour; index 5 is the "x"
        ' of Text, which stays black: <0 p1 >2 T3 e4 x5.
        Dim f2 = Load("h.html", "<p>Text</p>")
        f2.syntaxHervorhebung()
        f2.RichTextBox1.Select(1, 1)
        Assert.NotEqual(f2.RichTextBox1.ForeColor.ToArgb(), f2.RichTextBox1.SelectionColor.ToArgb())
        f2.RichTextBox1.Select(5, 1)
        Assert.Equal(Color.Black.ToArgb(), f2.RichTextBox1.SelectionColor.ToArgb())
    End Sub

    <Fact>
    Public Sub RemoveAnomalies_RepairsMojibake()
        Dim f2 = Load("m.txt", "")
        f2.RichTextBox1.Text = "GrÃ¶ÃŸe â€žx"
        ' Form1's Button1 confirms the correction.
        Using WhenShown(Of OCEdit.Form1)(Sub(d) d.Button1.PerformClick())
            Run(f2, "AnomalienKorrigierenToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        End Using
        Assert.Equal("Größe " & ChrW(8222) & "x", Txt(f2).TrimEnd())
    End Sub

    ' Runs F7 and replaces every suggestion; returns the suggestions offered.
    Private Function Spelling(f2 As OCEdit.Form2) As List(Of String)
        Dim offered As New List(Of String)
        ' This timer is not stopped on the first hit: it handles each Form8 in turn, recording
        ' Label3's suggestion and clicking Button1 to replace. It is disposed once the handler
        ' returns.
        Dim tm As New Timer With {.Interval = 200}
        AddHandler tm.Tick, Sub()
                                Dim d = Application.OpenForms.OfType(Of OCEdit.Form8)().FirstOrDefault(Function(x) x.Visible)
                                If d Is Nothing Then Return
                                offered.Add(d.Label3.Text)
                                d.Button1.PerformClick()
                            End Sub
        tm.Start()
        Using AnswerMsgBoxes(DialogResult.OK)
            Run(f2, "HäufigeRechtschreibfehlerKorrigierenToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        End Using
        tm.Dispose()
        Return offered
    End Function

    <Fact>
    Public Sub SpellingMistakes_GermanAndEnglish()
        Dim f2 = Load("d.txt", "Die Addresse ist seperat vermerkt.")
        ' Both German mistakes are offered in text order, and both replacements end up in the
        ' text.
        Assert.Equal({"Adresse", "separat"}, Spelling(f2).ToArray())
        Assert.Equal("Die Adresse ist separat vermerkt.", Txt(f2).TrimEnd())
        F.Form2 = Nothing : F.Form3 = Nothing
        f2 = Load("en.txt", "I will recieve it.")
        ' lang is set to "1" on the new Form3 after Load, for the English texts.
        F.Form3.lang.Text = "1"
        Assert.Equal({"receive"}, Spelling(f2).ToArray())
        F.Form2 = Nothing : F.Form3 = Nothing
        f2 = Load("en2.txt", "Two excercises.")
        F.Form3.lang.Text = "1"
        Assert.Equal({"exercises"}, Spelling(f2).ToArray())
    End Sub

    <Fact>
    Public Sub OpenBracketsCheck_ReportsTheImbalance()
        ' "a((b) [c" leaves one "(" and one "[" unclosed, and one box must name both.
        Dim f2 = Load("o.txt", "a((b) [c")
        Dim seen As New List(Of String)
        Using Answer(DialogResult.OK, seen)
            Run(f2, "AufOffeneKlammernPrüfenToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        End Using
        Assert.Single(seen)
        Assert.Contains("(", seen(0))
        Assert.Contains("[", seen(0))
    End Sub

    <Fact>
    Public Sub FormatCode_IndentsNestedBlocks()
        ' The line inside the braces must come out indented by one tab.
        Dim f2 = Load("c.js", "a {" & vbLf & "b;" & vbLf & "}")
        Run(f2, "CodeformatierenToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        Assert.Contains(vbLf & vbTab & "b;", Txt(f2))
        ' Code that ends in neither a tag nor a brace keeps its last character.
        f2.RichTextBox1.Text = "a {" & vbLf & "b;" & vbLf & "}" & vbLf & "x = 1"
        Run(f2, "CodeformatierenToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        Assert.Equal("a {" & vbLf & vbTab & "b;" & vbLf & "}" & vbLf & "x = 1", Txt(f2))
    End Sub

    <Fact>
    Public Sub Sort_DescendingOverTheSelection()
        ' RadioButton2 picks descending order; "b", "c", "a" becomes "c", "b", "a".
        Dim f2 = Load("s.txt", "b" & vbLf & "c" & vbLf & "a")
        f2.RichTextBox1.SelectAll()
        Using WhenShown(Of OCEdit.Form9)(Sub(d)
                                             d.RadioButton2.Checked = True
                                             d.Button1.PerformClick()
                                         End Sub)
            Run(f2, "SortierenToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        End Using
        Assert.Equal("c" & vbLf & "b" & vbLf & "a", Txt(f2).TrimEnd())
    End Sub

    ' --- Insert and format ---

    <Fact>
    Public Sub Insert_BulletsDateAndSymbol()
        Dim f2 = Load("i.txt", "x")
        f2.RichTextBox1.Select(1, 0)
        ' Inserting bullets turns the document into rich text (isRichtext 1).
        Run(f2, "AufzählungszeichenToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        Assert.Equal(1, CInt(Fld(f2, "isRichtext")))
        Using WhenShown(Of OCEdit.Form5)(Sub(d)
                                             ' The second date format in Form5's list is taken;
                                             ' the check only needs the current year in the
                                             ' inserted text.
                                             d.ListBox1.SelectedIndex = 1
                                             d.Button1.PerformClick()
                                         End Sub)
            Run(f2, "DatumUhrzeitToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        End Using
        Assert.Contains(Now.Year.ToString(), Txt(f2))
        Using WhenShown(Of OCEdit.Form6)(Sub(d)
                                             ' The third item of Form6's list must insert "¶".
                                             d.ListView1.Items(2).Selected = True
                                             d.Button1.PerformClick()
                                         End Sub)
            Run(f2, "ZeichenToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        End Using
        Assert.Contains("¶", Txt(f2))
    End Sub

    <Fact>
    Public Sub Format_ParagraphAlignmentAndUpperCase()
        Dim f2 = Load("q.txt", "absatz")
        f2.RichTextBox1.SelectAll()
        Using WhenShown(Of OCEdit.Form7)(Sub(d)
                                             ' Form7 is given an indent value of "1" and
                                             ' confirmed.
                                             d.DomainUpDown1.Text = "1"
                                             d.Button1.PerformClick()
                                         End Sub)
            Run(f2, "AbsatzToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        End Using
        ' Mono's RichTextBox keeps no paragraph indents, so only the dialog's hand-back shows here.
        Assert.Equal(1, CInt(Fld(f2, "changed")))
        Assert.Equal(1, CInt(Fld(f2, "isRichtext")))
        Run(f2, "ZentriertToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        Assert.Equal(HorizontalAlignment.Center, f2.RichTextBox1.SelectionAlignment)
        f2.RichTextBox1.SelectAll()
        Run(f2, "InGroßbuchstabenUmwandelnToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        Assert.Equal("ABSATZ", Txt(f2))
        ' With no selection and the caret on the empty last line, "Yes" takes the whole text, and
        ' no line is added.
        f2.RichTextBox1.Text = "ab" & vbLf & "cd" & vbLf
        ' The caret stands on the empty line after the final break, with no selection.
        f2.RichTextBox1.Select(f2.RichTextBox1.TextLength, 0)
        Using AnswerMsgBoxes(DialogResult.Yes)
            Run(f2, "InGroßbuchstabenUmwandelnToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        End Using
        Assert.Equal("AB" & vbLf & "CD" & vbLf, Txt(f2))
        ' A word inside a line, at a line end and inside the last line: no character is lost or
        ' added.
        f2.RichTextBox1.Text = "hello world" & vbLf & "one two"
        ' (3,5) is "lo wo" in "hello world", giving "helLO WOrld"; (6,5) is "WOrld", which goes
        ' back to "world".
        f2.RichTextBox1.Select(3, 5)
        Run(f2, "InGroßbuchstabenUmwandelnToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        Assert.Equal("helLO WOrld" & vbLf & "one two", Txt(f2))
        f2.RichTextBox1.Select(6, 5)
        Run(f2, "InKleinbuchstabenUmwandelnToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        Assert.Equal("helLO world" & vbLf & "one two", Txt(f2))
        ' "hello world" plus its break is 12 characters, so (13,3) is "ne " in "one". Its first
        ' letter becomes capital, giving "oNe".
        f2.RichTextBox1.Select(13, 3)
        Run(f2, "DenErstenBuchstabenGroßschreibenToolStripMenuItem_Click", Nothing, EventArgs.Empty)
        Assert.Equal("helLO world" & vbLf & "oNe two", Txt(f2))
    End Sub

    <Fact>
    Public Sub ProfessionalBar_Buttons()
        ' Button18 collapses double spaces and Button17 drops blank lines. Button12 then drops
        ' repeated lines, keeping the last copy: "a b", "x: rest", "a b" becomes "x: rest", "a b".
        Dim f2 = Load("w.txt", "a  b" & vbLf & vbLf & "x: rest" & vbLf & "a  b")
        f2.RichTextBox1.SelectAll()
        Run(f2, "ToolStripButton18_Click", Nothing, EventArgs.Empty)
        Assert.Equal("a b" & vbLf & vbLf & "x: rest" & vbLf & "a b", Txt(f2).TrimEnd())
        Run(f2, "ToolStripButton17_Click", Nothing, EventArgs.Empty)
        Assert.Equal("a b" & vbLf & "x: rest" & vbLf & "a b", Txt(f2).TrimEnd())
        f2.RichTextBox1.SelectAll()
        Run(f2, "ToolStripButton12_Click", Nothing, EventArgs.Empty)
        Assert.Equal("x: rest" & vbLf & "a b", Txt(f2).TrimEnd())
        f2.RichTextBox1.Select(0, 0)
        Dim before = Txt(f2)
        ' Form16 gets ":" as the mark. RadioButton2 cuts what follows the mark, so "x: rest"
        ' becomes "x:".
        Using WhenShown(Of OCEdit.Form16)(Sub(d)
                                              d.TextBox1.Text = ":"
                                              d.RadioButton2.Checked = True
                                              d.Button1.PerformClick()
                                          End Sub)
            Run(f2, "ToolStripButton21_Click", Nothing, EventArgs.Empty)
        End Using
        ' Only the cut changes the text; no line is added.
        Assert.Equal(before.Replace(": rest", ":"), Txt(f2))
        ' Button22 trims each line ("a" and "b"); Button14 joins the lines with nothing between
        ' them, giving "ab".
        f2.RichTextBox1.Text = " a " & vbLf & "b"
        Run(f2, "ToolStripButton22_Click", Nothing, EventArgs.Empty)
        Assert.Equal("a" & vbLf & "b", Txt(f2).TrimEnd())
        Run(f2, "ToolStripButton14_Click", Nothing, EventArgs.Empty)
        Assert.Equal("ab", Txt(f2).TrimEnd())
    End Sub

    <Fact>
    Public Sub BlankLineButtons_WithTwoBlankLinesAtTheStart_End()
        ' Mono's box refuses the second delete at the start, as protected text does: each loop
        ' must then stop instead of trying again for ever.
        Dim f2 = Load("bl.txt", vbLf & vbLf & "a" & vbLf & vbLf & vbLf & vbLf & "b")
        ' Button10 must leave "a" and "b" with at most one blank line between them.
        Run(f2, "ToolStripButton10_Click", Nothing, EventArgs.Empty)
        Assert.Contains("a" & vbLf & vbLf & "b", Txt(f2))
        f2.RichTextBox1.Text = vbLf & vbLf & "a" & vbLf & vbLf & "b"
        Run(f2, "ToolStripButton17_Click", Nothing, EventArgs.Empty)
        Assert.Contains("a" & vbLf & "b", Txt(f2))
    End Sub

    <Fact>
    Public Sub ExtHelpersAndHelp_StartExtWithTheirSwitch()
        Dim f2 = Load("x.txt", "x")
        ' Each handler must start OC-all-CPUs-Ext.exe with its own switch as the last argument.
        Assert.EndsWith("OC-all-CPUs-Ext.exe /ascii", ExtCommand(f2, "ASCIICodeTabelleToolStripMenuItem_Click"))
        Assert.EndsWith("OC-all-CPUs-Ext.exe /textbausteine", ExtCommand(f2, "TextbausteineToolStripMenuItem_Click"))
        Assert.EndsWith("OC-all-CPUs-Ext.exe /eclp", ExtCommand(f2, "ErweiterteZwischenablageToolStripMenuItem_Click"))
        Assert.EndsWith("OC-all-CPUs-Ext.exe /symbole", ExtCommand(f2, "SymboleUndEmojisToolStripMenuItem_Click"))
        Assert.EndsWith("OC-all-CPUs-Ext.exe /help44", ExtCommand(f2, "OperationCenterHilfeToolStripMenuItem_Click"))
    End Sub

    <Fact>
    Public Sub Hyperlink_ToALocalFileWarnsFirst()
        Dim f2 = Load("u.txt", "x")
        Dim seen As New List(Of String)
        Using Answer(DialogResult.No, seen)
            Run(f2, "RichTextBox1_LinkClicked", f2.RichTextBox1, New LinkClickedEventArgs("file:///etc/passwd"))
        End Using
        Assert.Contains(seen, Function(s) s.Contains("Datei, die sich auf Ihrem PC befindet"))
    End Sub
End Class
