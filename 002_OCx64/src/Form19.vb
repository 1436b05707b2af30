''' <summary>
''' Shows a hash for each entry selected in one of Form1's two list views and puts the results in a
''' read-only style text box, one line per entry. initForm must run first: it sets captions, font
''' size and colours, then enables two one-shot timers. Timer1 does the hashing once the form is up,
''' and Timer2 moves focus to the text box. Form2.Fenster decides which list view and which base
''' path are used. Each result is read back from Form2.SHA256_MD5, which acts as shared state
''' between this form and Form2's calculation routines.
''' </summary>
Public Class Form19
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        On Error Resume Next

        Me.Close()

    End Sub

    Public Sub initForm()
        On Error Resume Next

        ' A lang value of "1" gives English captions and any other value gives German ones;
        ' Button1 keeps its designer text in the German case.
        If Form2.lang.Text = "1" Then
            Me.Text = "Show MD5"
            Button1.Text = "Close"
        Else
            Me.Text = "MD5 zeigen"
        End If

        TextBox1.Text = ""

        ' Right-aligns the button to the panel's edge; Form19_Resize repeats this so it stays
        ' aligned.
        Button1.Left = Panel1.Width - Button1.Width

        Me.Icon = Form1.Icon

        ' The stored setting defaults to 8 when missing; any value of 9 or more gives 9 pt, so a
        ' stored 12 still yields 9, and anything lower gives 8.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            TextBox1.Font = New Font(TextBox1.Font.Name, 9)
        Else
            TextBox1.Font = New Font(TextBox1.Font.Name, 8)
        End If

        ' Colours are copied from Form64 only when its isOn flag is "1".
        If Form64.isOn.Text = "1" Then

            Me.BackColor = Form64.BackColor
            TextBox1.BackColor = Form64.BackColor

        End If

        ' The timers defer hashing and focusing until after initForm returns, so the form can
        ' appear before the work starts.
        Timer1.Enabled = True
        Timer2.Enabled = True

    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        On Error Resume Next

        ' Disabling at once makes the tick run a single time per enabling.
        Timer1.Enabled = False

        Cursor = Cursors.AppStarting

        TextBox1.Text = ""

        ' A Fenster value of "2" uses ListView2 with Location_b as the base path; anything else
        ' uses ListView1 with Location.
        If Form2.Fenster.Text = "2" Then

            For i = 0 To Form1.ListView2.SelectedItems.Count - 1

                ' Folders are only labelled, never hashed.
                If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & Form1.ListView2.SelectedItems.Item(i).Text) = True Then

                    If Form2.lang.Text = "1" Then
                        TextBox1.Text = TextBox1.Text & Form2.Location_b.Text & Form1.ListView2.SelectedItems.Item(i).Text & ": [Folder]" & vbCrLf
                    Else
                        TextBox1.Text = TextBox1.Text & Form2.Location_b.Text & Form1.ListView2.SelectedItems.Item(i).Text & ": [Ordner]" & vbCrLf
                    End If

                Else

                    ' "00" is a sentinel, so an unchanged value after the call means no hash was
                    ' written.
                    Form2.SHA256_MD5.Text = "00"
                    ' The window caption chooses SHA256 or MD5; any caption other than the two
                    ' SHA256 texts gives MD5.
                    If Me.Text = "SHA256 zeigen" Or Me.Text = "Show SHA256" Then
                        Call Form2.CalculateSHA256(Form2.Location_b.Text & Form1.ListView2.SelectedItems.Item(i).Text)
                    Else
                        Call Form2.CalculateMD5(Form2.Location_b.Text & Form1.ListView2.SelectedItems.Item(i).Text)
                    End If

                    If Form2.SHA256_MD5.Text = "00" Then
                        Form2.SHA256_MD5.Text = "–"
                    End If

                    TextBox1.Text = TextBox1.Text & Form2.Location_b.Text & Form1.ListView2.SelectedItems.Item(i).Text & ": " & Form2.SHA256_MD5.Text & vbCrLf

                End If

                ' Lets the UI repaint between entries so lines appear progressively during long
                ' hashes.
                Application.DoEvents()

            Next

        Else

            ' Mirrors the branch above for the other list and base path.
            For i = 0 To Form1.ListView1.SelectedItems.Count - 1

                If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & Form1.ListView1.SelectedItems.Item(i).Text) = True Then

                    If Form2.lang.Text = "1" Then
                        TextBox1.Text = TextBox1.Text & Form2.Location.Text & Form1.ListView1.SelectedItems.Item(i).Text & ": [Folder]" & vbCrLf
                    Else
                        TextBox1.Text = TextBox1.Text & Form2.Location.Text & Form1.ListView1.SelectedItems.Item(i).Text & ": [Ordner]" & vbCrLf
                    End If

                Else

                    Form2.SHA256_MD5.Text = "00"
                    If Me.Text = "SHA256 zeigen" Or Me.Text = "Show SHA256" Then
                        Call Form2.CalculateSHA256(Form2.Location.Text & Form1.ListView1.SelectedItems.Item(i).Text)
                    Else
                        Call Form2.CalculateMD5(Form2.Location.Text & Form1.ListView1.SelectedItems.Item(i).Text)
                    End If

                    If Form2.SHA256_MD5.Text = "00" Then
                        Form2.SHA256_MD5.Text = "–"
                    End If

                    TextBox1.Text = TextBox1.Text & Form2.Location.Text & Form1.ListView1.SelectedItems.Item(i).Text & ": " & Form2.SHA256_MD5.Text & vbCrLf

                End If

                Application.DoEvents()

            Next

        End If

        Cursor = Cursors.Arrow

    End Sub

    Private Sub Form19_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Resize
        On Error Resume Next

        Button1.Left = Panel1.Width - Button1.Width

    End Sub

    Private Sub HilfeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next

        Cursor = Cursors.WaitCursor

        ' The help topic passed to the external program follows the same caption test as the
        ' hashing.
        If Me.Text = "SHA256 zeigen" Or Me.Text = "Show SHA256" Then
            Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help68", vbNormalFocus)
        Else
            Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help43", vbNormalFocus)
        End If

        Cursor = Cursors.Arrow

    End Sub

    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer2.Tick
        On Error Resume Next

        ' One-shot, like Timer1, so focus is set only once.
        Timer2.Enabled = False

        TextBox1.Focus()

    End Sub

    Private Sub Form19_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
