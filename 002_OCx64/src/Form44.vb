''' <summary>
''' Maps a chosen free drive letter to a folder through the Windows subst command. initForm fills
''' the combo box with A: to Z:, removes the letters already in use, and preselects the last letter
''' saved in the registry if it is still free. When Form2.lang holds "1", initForm also switches the
''' texts to English, and Timer2 then moves focus to the combo box. Button1_Click saves the letter,
''' builds the target path, runs subst hidden and waits one Timer1 interval while pumping events. It
''' then checks whether the letter now appears among the drives before reporting the result and
''' calling Form1.EinlesenLaufwerke.
''' </summary>
Public Class Form44
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        ' An empty letter stops here, before any control is disabled or any setting is written.
        If ComboBox1.Text = "" Then
            If Form2.lang.Text = "1" Then
                MsgBox("Please select a drive letter first.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Wählen Sie zuerst einen Laufwerksbuchstaben aus.", MsgBoxStyle.Information, Me.Text)
            End If
            Exit Sub
        End If

        ' Controls are disabled and Refresh is called so the greyed state is drawn before the wait
        ' below, which only pumps events.
        Me.Cursor = Cursors.WaitCursor
        Label1.Enabled = False
        Label2.Enabled = False
        Label3.Enabled = False
        ComboBox1.Enabled = False
        Button1.Enabled = False
        Button2.Enabled = False
        Refresh()

        ' Saved before subst runs, so initForm preselects this letter next time even if the
        ' mapping fails.
        SaveSetting("Operation Center x64 Platform", "Settings", "NewDrive_Last", ComboBox1.Text)

        Dim Ort As String

        ' A Form2.Fenster value of "2" takes the folder from Location_b; any other value uses
        ' Location.
        If Form2.Fenster.Text = "2" Then
            Ort = Form2.Location_b.Text
        Else
            Ort = Form2.Location.Text
        End If

        ' A trailing backslash is stripped, so "D:\" becomes "D:" and "C:\Data\" becomes
        ' "C:\Data". The two-character check below then restores "D:\" so that a drive root stays
        ' a root path.
        If Strings.Right(Ort, 1) = "\" Then
            Ort = Strings.Left(Ort, Len(Ort) - 1)
        End If

        If Len(Ort) = 2 Then
            Ort = Ort & "\"
        End If

        ' Quotes around Ort keep a folder with spaces as one argument. Shell returns without
        ' waiting for subst, so success is checked after the wait.
        Shell("subst " & ComboBox1.Text & " " & Chr(34) & Ort & Chr(34), AppWinStyle.Hide)

        ' Turning Timer1 off and on restarts its interval. Timer1_Tick disables it, which ends the
        ' loop after one tick while DoEvents keeps the window responsive.
        Timer1.Enabled = False
        Timer1.Enabled = True
        Do
            My.Application.DoEvents()
        Loop While Timer1.Enabled = True
        Me.Cursor = Cursors.Arrow

        Dim i As Integer
        Dim ff As Integer = 0
        ' Success means the chosen letter now matches the upper-cased first two characters of some
        ' drive name.
        For i = 0 To My.Computer.FileSystem.Drives.Count - 1
            If ComboBox1.Text = UCase(Strings.Left(My.Computer.FileSystem.Drives(i).Name, 2)) Then
                ff = 1
            End If
        Next i
        Me.Cursor = Cursors.Arrow
        If ff = 1 Then
            Form1.EinlesenLaufwerke()
            If Form2.lang.Text = "1" Then
                MsgBox("Drive " & ComboBox1.Text & " was successfully created.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Laufwerk " & ComboBox1.Text & " wurde erfolgreich erstellt.", MsgBoxStyle.Information, Me.Text)
            End If
        Else
            If Form2.lang.Text = "1" Then
                MsgBox("The drive could not be created.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Das Laufwerk konnte nicht erstellt werden.", MsgBoxStyle.Critical, Me.Text)
            End If
            ' On failure the controls are re-enabled and the form stays open, so another letter
            ' can be tried.
            Label1.Enabled = True
            Label2.Enabled = True
            Label3.Enabled = True
            ComboBox1.Enabled = True
            Button1.Enabled = True
            Button2.Enabled = True
            Exit Sub
        End If

        Label1.Enabled = True
        Label2.Enabled = True
        Label3.Enabled = True
        ComboBox1.Enabled = True
        Button1.Enabled = True
        Button2.Enabled = True

        Close()
    End Sub

    Sub initForm()
        On Error Resume Next
        Dim i As Integer
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add("A:")
        ComboBox1.Items.Add("B:")
        ComboBox1.Items.Add("C:")
        ComboBox1.Items.Add("D:")
        ComboBox1.Items.Add("E:")
        ComboBox1.Items.Add("F:")
        ComboBox1.Items.Add("G:")
        ComboBox1.Items.Add("H:")
        ComboBox1.Items.Add("I:")
        ComboBox1.Items.Add("J:")
        ComboBox1.Items.Add("K:")
        ComboBox1.Items.Add("L:")
        ComboBox1.Items.Add("M:")
        ComboBox1.Items.Add("N:")
        ComboBox1.Items.Add("O:")
        ComboBox1.Items.Add("P:")
        ComboBox1.Items.Add("Q:")
        ComboBox1.Items.Add("R:")
        ComboBox1.Items.Add("S:")
        ComboBox1.Items.Add("T:")
        ComboBox1.Items.Add("U:")
        ComboBox1.Items.Add("V:")
        ComboBox1.Items.Add("W:")
        ComboBox1.Items.Add("X:")
        ComboBox1.Items.Add("Y:")
        ComboBox1.Items.Add("Z:")

        ' Removing each existing drive's letter leaves only the unused letters in the list.
        For i = 0 To My.Computer.FileSystem.Drives.Count - 1
            ComboBox1.Items.Remove(UCase(Strings.Left(My.Computer.FileSystem.Drives(i).Name, 2)))
        Next i

        ' Index 0 is the first free letter, which stays selected when no saved letter applies.
        ComboBox1.SelectedIndex = 0

        Dim teil As Integer = 1

        ' The saved letter is applied only while it is still among the free letters.
        If GetSetting("Operation Center x64 Platform", "Settings", "NewDrive_Last", "") = "" Then
        Else
            For i = 0 To ComboBox1.Items.Count - 1
                If ComboBox1.Items(i).ToString = GetSetting("Operation Center x64 Platform", "Settings", "NewDrive_Last", "") Then
                    teil = 0
                    Exit For
                End If
            Next i

            If teil = 0 Then
                ComboBox1.Text = GetSetting("Operation Center x64 Platform", "Settings", "NewDrive_Last", "")
            End If
        End If

        If Form2.lang.Text = "1" Then
            Me.Text = "Open this Folder as Drive"

            Button2.Text = "Cancel"
            Label1.Text = "You can assign a drive letter to the current folder. This will be persistent until the next restart of the PC."
            Label2.Text = "Drive letter:"
            ' Places the combo box right of the English label, with a gap equal to the label's
            ' left margin.
            ComboBox1.Left = Label2.Left + Label2.Width + Label2.Left
        End If

        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
        End If

        ' Focus is set from Timer2's first tick, which then turns Timer2 off.
        Timer2.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
        ComboBox1.Focus()
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' Help opens through a program in the application folder with a fixed switch.
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help31", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Form44_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
