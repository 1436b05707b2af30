' Collects the settings for a photo search (folder, file-type patterns, minimum and maximum pixel
' size, a dominant colour and a duplicates-only flag) and hands them to Form8 by writing into the
' Text of its controls, then shows Form12 modally while the scan runs. initForm localizes the
' captions, restores the last folder from the registry, fills the default pattern list and lays
' out the sections through renderTabs. The four collapsible sections headed by Link1 to Link4 keep
' their open or closed state only in the last character of their caption, an arrow; each header
' click flips that arrow and calls renderTabs to restack everything below it. Every handler runs
' under On Error Resume Next, so a failing statement is skipped and execution continues with the
' next one.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.FileSystem
Public Class Form9
    ''' <summary>
    ''' Reuses Form3's FolderBrowserDialog, so the description and start path set here are left on
    ''' that shared dialog. The dialog starts at Form4's current location, and the chosen path is
    ''' written to TextBox1.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Form4.lang.Text = "1" Then
                Form3.FolderBrowserDialog1.Description = "Which folder do you want to search?"
            Else
                Form3.FolderBrowserDialog1.Description = "In welchem Ordner möchten Sie suchen?"
            End If
            Form3.FolderBrowserDialog1.SelectedPath = Form4.Location.Text
            If Form3.FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim aPath As String
                aPath = Form3.FolderBrowserDialog1.SelectedPath
                ' The empty Then branch means a backslash is appended only when missing; for
                ' example "C:\Pics" becomes "C:\Pics\" and "D:\" stays unchanged, the same form
                ' that initForm and LinkLabel2 produce.
                If Microsoft.VisualBasic.Right(aPath, 1) = "\" Then
                Else
                    aPath = aPath & "\"
                End If
                TextBox1.Text = aPath
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the English branch sets labels, link captions and the button text; the German branch
    ''' changes only the section headers, so all other captions keep whatever text they already
    ''' hold.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        If Form4.lang.Text = "1" Then
            Me.Text = "Search Photos"
            Label1.Text = "Search in:"
                ' The headers are rewritten only while the pattern list is still empty, which is
                ' the case until it is filled further down. On a later call the list is not empty,
                ' so the captions, and with them the open or closed arrows, are left as they are.
                If CheckedListBox1.Items.Count = 0 Then
                    Link1.Text = "File types ▼"
                    Link2.Text = "Image size ▼"
                    Link3.Text = "Dominant color ▼"
                    Link4.Text = "Find identical Photos ▼"
                    CheckBox1.Text = "Only show photos that exist multiple times as a search result"
                 End If

            Label4.Text = "pixels"
            Label5.Text = "pixels"
            Label2.Text = "Minimum image size:"
            Label7.Text = "Maximum image size:"

            LinkLabel1.Text = "select"
            ' Right-aligns the link with the right edge of TextBox1 after its caption, and so its
            ' width, has changed.
            LinkLabel1.Left = TextBox1.Left + TextBox1.Width - LinkLabel1.Width
            LinkLabel2.Text = "Search inside the current directory"

            Button2.Text = "Cancel"
        Else
                If CheckedListBox1.Items.Count = 0 Then
                    Link1.Text = "Dateitypen ▼"
                    Link2.Text = "Bildgröße ▼"
                    Link3.Text = "Dominierende Farbe ▼"
                    Link4.Text = "Identische Fotos finden ▼"
            End If
        End If

            ' When Form4's location shows the literal "Suchergebnis" instead of a folder path, the
            ' link that copies that location is disabled.
            If Form4.Location.Text = "Suchergebnis" Then
                LinkLabel2.Enabled = False
            Else
                LinkLabel2.Enabled = True
            End If

        Dim Verzeichnis As String
        ' The default folder is the user's My Pictures, normalised to end in a backslash.
        Verzeichnis = My.Computer.FileSystem.SpecialDirectories.MyPictures
        If Microsoft.VisualBasic.Right(Verzeichnis, 1) = "\" Then
        Else
            Verzeichnis = Verzeichnis & "\"
        End If

        ' GetSetting returns the folder saved by Button1 under "Fotosuche_Pfad", or the default if
        ' nothing is stored; a saved folder that no longer exists also falls back to the default.
        TextBox1.Text = GetSetting("Operation Center x64 Platform", "Settings", "Fotosuche_Pfad", Verzeichnis)
        If Not My.Computer.FileSystem.DirectoryExists(TextBox1.Text) Then
            TextBox1.Text = Verzeichnis
                End If
                ' Four default entries are added, all checked; one entry may hold several
                ' semicolon-separated patterns, and Button1 joins the checked entries into a
                ' single filter string.
                If CheckedListBox1.Items.Count = 0 Then
                    CheckedListBox1.Items.Clear
                    CheckedListBox1.Items.Add("*.bmp;*.dib", CheckState.Checked)
                    CheckedListBox1.Items.Add("*.jpg;*.jpeg;*.jfif", CheckState.Checked)
                    CheckedListBox1.Items.Add("*.png", CheckState.Checked)
                    CheckedListBox1.Items.Add("*.tif", CheckState.Checked)
                End If
        ' The stored font size is read as a number and mapped to one of two sizes: a saved "10"
        ' gives 9 points, while a missing setting uses the default "8" and gives 8 points.
        If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", CStr(8))) >= 9 Then
            CheckedListBox1.Font = New Drawing.Font(CheckedListBox1.Font.Name, 9)
        Else
            CheckedListBox1.Font = New Drawing.Font(CheckedListBox1.Font.Name, 8)
        End If

        renderTabs
        ' Timer1 moves the focus to focusPanel on its first tick, so this runs after the form is
        ' on screen rather than during initialisation.
        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Each colour box stores a fixed German colour word in Form8.SelColor on a left click; that
    ''' word, not the AccessibleDescription, is what the search receives.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Form8.SelColor.Text = "dunkler"
        End If
    End Sub

    Private Sub PictureBox2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Form8.SelColor.Text = "weiß"
        End If
    End Sub

    Private Sub PictureBox3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox3.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Form8.SelColor.Text = "rot"
        End If
    End Sub

    Private Sub PictureBox4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox4.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Form8.SelColor.Text = "orange"
        End If
    End Sub

    Private Sub PictureBox5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox5.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Form8.SelColor.Text = "gelb"
        End If
    End Sub

    Private Sub PictureBox6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox6.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Form8.SelColor.Text = "grün"
        End If
    End Sub

    Private Sub PictureBox7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox7.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Form8.SelColor.Text = "cyan"
        End If
    End Sub

    Private Sub PictureBox8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox8.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Form8.SelColor.Text = "blau"
        End If
    End Sub

    Private Sub PictureBox9_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox9.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Form8.SelColor.Text = "violett"
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        ' Abbrechen-Button
        Me.Close()
    End Sub

    ''' <summary>
    ''' The path is saved before it is checked, so an empty or missing folder is stored too. On the
    ''' next initForm, DirectoryExists rejects it and the default is restored.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Button OK klicked
        SaveSetting("Operation Center x64 Platform", "Settings", "Fotosuche_Pfad", TextBox1.Text)
        If TextBox1.Text = "" Then
            If Form4.lang.Text = "1" Then
                MsgBox("First select a folder.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Wählen Sie zuerst einen Ordner aus.", MsgBoxStyle.Information, Me.Text)
            End If
        ElseIf Not My.Computer.FileSystem.DirectoryExists(TextBox1.Text) Then
            If Form4.lang.Text = "1" Then
                MsgBox("The selected folder does not exist anymore. Please select an other folder.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Der ausgewählte Ordner existiert nicht mehr. Bitte wählen Sie einen anderen aus.", MsgBoxStyle.Information, Me.Text)
            End If
        Else
            ' From here on only valid input reaches Form8; every value is passed as control text
            ' for Form8 to read.
            Form3.unsetAuswahl
            Form8.dirPath.Text = TextBox1.Text
            Dim Filterstring As String = ""
            Dim i As Integer
            ' Each checked entry is followed by ";". For example, checking "*.png" and "*.tif"
            ' gives "*.png;*.tif;", and with nothing checked the filter is "".
            For i = 0 To CheckedListBox1.CheckedItems.Count - 1
                Filterstring = Filterstring & CheckedListBox1.CheckedItems(i).ToString & ";"
            Next i

            ' TextBox5 holds the maximum width and TextBox4 the maximum height. Blank minimums
            ' become "0" and blank maximums "99999", so an empty field means no limit. Other text
            ' is passed on unchanged.
            Form8.MinSizeX.Text = TextBox2.Text
            Form8.MinSizeY.Text = TextBox3.Text
            Form8.MaxSizeX.Text = TextBox5.Text
            Form8.MaxSizeY.Text = TextBox4.Text

            If Form8.MinSizeX.Text = "" Then
                Form8.MinSizeX.Text = "0"
            End If
            If Form8.MinSizeY.Text = "" Then
                Form8.MinSizeY.Text = "0"
            End If
            If Form8.MaxSizeX.Text = "" Then
                Form8.MaxSizeX.Text = "99999"
            End If
            If Form8.MaxSizeY.Text = "" Then
                Form8.MaxSizeY.Text = "99999"
            End If

            Form8.CheckBox1.Checked = CheckBox1.Checked
            Form8.txtSearchSpec.Text = Filterstring
            ' Action is set to "1" after all other fields are filled. The form is hidden, and
            ' Form12 is started with its timer enabled and shown modally. ShowDialog blocks until
            ' Form12 closes, and only then does this form close.
            Form8.Action.Text = "1"
            Me.Hide()
            Form3.Activate()
            Form12.Text = "Fotos suchen"
            Form12.initForm()
            Form12.Timer1.Enabled = True
            If Form4.lang.Text = "1" Then
                Form12.Label1.Text = "Scanning..."
            Else
                Form12.Label1.Text = "Durchsuche..."
            End If
            Form12.ShowDialog()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Clears the colour choice so the search does not filter by colour.
    ''' </summary>
    Private Sub PictureBox10_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox10.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Form8.SelColor.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Selecting all text on focus lets typed digits replace the old value instead of being
    ''' appended to it.
    ''' </summary>
    Private Sub TextBox2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.GotFocus
        On Error Resume Next
        TextBox2.SelectAll()
    End Sub

    Private Sub TextBox3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.GotFocus
        On Error Resume Next
        TextBox3.SelectAll()

    End Sub

    Private Sub TextBox5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.GotFocus
        On Error Resume Next
        TextBox5.SelectAll()
    End Sub

    Private Sub TextBox4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.GotFocus
        On Error Resume Next
        TextBox4.SelectAll()
    End Sub

    ''' <summary>
    ''' Launches a helper executable from the application folder with the argument /help51. Shell
    ''' returns without waiting, so the wait cursor is shown only while the process starts.
    ''' </summary>
    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help51", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Disables itself first, so the focus change happens only once per initForm.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        focusPanel.Focus()
    End Sub

    ''' <summary>
    ''' When Form17 reports its mode as on ("1"), the form takes Form17's back colour and the links
    ''' get a light colour that stays readable on it.
    ''' </summary>
    Private Sub Form9_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Dim z As New ToolTip
        If Form4.lang.Text = "1" Then
            z.SetToolTip(PictureBox10, "Unselect color")
        Else
            z.SetToolTip(PictureBox10, "Farbauswahl aufheben")
        End If

        If Form17.isOn.Text = "1" Then
            Me.BackColor = Form17.BackColor
            LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.LinkColor = Color.FromArgb(224, 224, 255)
        End If

        ' Accessible descriptions are set only for English, and PictureBox4 and PictureBox7
        ' receive none.
        If Form4.lang.Text = "1" Then
            PictureBox1.AccessibleDescription = "Black"
            PictureBox2.AccessibleDescription = "White"
            PictureBox3.AccessibleDescription = "Red"
            PictureBox5.AccessibleDescription = "Yellow"
            PictureBox6.AccessibleDescription = "Green"
            PictureBox8.AccessibleDescription = "Blue"
            PictureBox9.AccessibleDescription = "Violet"
            PictureBox10.AccessibleDescription = "No color"
        End If
    End Sub

    ''' <summary>
    ''' Copies Form4's current location into the folder box with the same trailing-backslash rule as
    ''' the folder dialog.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim aPath As String
            aPath = Form4.Location.Text
            If Microsoft.VisualBasic.Right(aPath, 1) = "\" Then
            Else
                aPath = aPath & "\"
            End If
            TextBox1.Text = aPath
        End If
    End Sub

    ''' <summary>
    ''' ChrW(9660) (▼) marks a closed section and ChrW(9650) (▲) an open one; the arrow is swapped
    ''' by replacing the last character of the caption. Opening underlines the header. Closing
    ''' removes the underline and resets the list to the four checked defaults, so a closed section
    ''' always searches all default types.
    ''' </summary>
    Private Sub Link1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Link1.MouseDown
        On Error Resume Next

        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Microsoft.VisualBasic.Right(Link1.Text, 1) = ChrW(9660) Then
                Link1.Text = Microsoft.VisualBasic.Left(Link1.Text, Len(Link1.Text) - 1) & ChrW(9650)
                Link1.Font = New Drawing.Font(Link1.Font.Name, Link1.Font.Size, Drawing.FontStyle.Underline)
            Else
                Link1.Text = Microsoft.VisualBasic.Left(Link1.Text, Len(Link1.Text) - 1) & ChrW(9660)
                Link1.Font = New Drawing.Font(Link1.Font.Name, Link1.Font.Size)
                CheckedListBox1.Items.Clear
                CheckedListBox1.Items.Add("*.bmp;*.dib", CheckState.Checked)
                CheckedListBox1.Items.Add("*.jpg;*.jpeg;*.jfif", CheckState.Checked)
                CheckedListBox1.Items.Add("*.png", CheckState.Checked)
                CheckedListBox1.Items.Add("*.tif", CheckState.Checked)
            End If

            ' The layout is redrawn before the focus moves, so the list is visible and placed when
            ' it receives focus.
            renderTabs
            If Microsoft.VisualBasic.Right(Link1.Text, 1) = ChrW(9650) Then
                CheckedListBox1.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Closing the size section clears all four boxes, which Button1 then turns into the unbounded
    ''' 0 and 99999 limits.
    ''' </summary>
    Private Sub Link2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Link2.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Microsoft.VisualBasic.Right(Link2.Text, 1) = ChrW(9660) Then
                Link2.Text = Microsoft.VisualBasic.Left(Link2.Text, Len(Link2.Text) - 1) & ChrW(9650)
                Link2.Font = New Drawing.Font(Link2.Font.Name, Link2.Font.Size, Drawing.FontStyle.Underline)
            Else
                Link2.Text = Microsoft.VisualBasic.Left(Link2.Text, Len(Link2.Text) - 1) & ChrW(9660)
                Link2.Font = New Drawing.Font(Link2.Font.Name, Link2.Font.Size)
                TextBox2.Text = ""
                TextBox3.Text = ""
                TextBox4.Text = ""
                TextBox5.Text = ""
            End If
            renderTabs
            If Microsoft.VisualBasic.Right(Link2.Text, 1) = ChrW(9650) Then
                TextBox2.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closing the colour section clears Form8.SelColor directly, with the same effect as
    ''' PictureBox10. Opening sets no focus.
    ''' </summary>
    Private Sub Link3_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Link3.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Microsoft.VisualBasic.Right(Link3.Text, 1) = ChrW(9660) Then
                Link3.Text = Microsoft.VisualBasic.Left(Link3.Text, Len(Link3.Text) - 1) & ChrW(9650)
                Link3.Font = New Drawing.Font(Link3.Font.Name, Link3.Font.Size, Drawing.FontStyle.Underline)
            Else
                Link3.Text = Microsoft.VisualBasic.Left(Link3.Text, Len(Link3.Text) - 1) & ChrW(9660)
                Link3.Font = New Drawing.Font(Link3.Font.Name, Link3.Font.Size)
                Form8.SelColor.text = ""
            End If
                   renderTabs
        End If
    End Sub

    ''' <summary>
    ''' Stacks the sections top to bottom, and each header's position depends on the one above, so
    ''' the order of these blocks matters. For a closed section, the next header sits 2.25 header
    ''' heights below this one. For an open one, the panel sits right under the header and the next
    ''' header 0.8 header heights below the panel. Example: Link1.Top 10 and height 16 give a closed
    ''' Link2.Top of 10 + Fix(36) = 46; with Tab1 open and 100 high, Tab1.Top is 26 and Link2.Top is
    ''' 26 + 100 + Fix(12.8) = 138.
    ''' </summary>
    Public Sub renderTabs()
        On Error Resume Next
        If Microsoft.VisualBasic.Right(Link1.Text, 1) = ChrW(9660) Then
            Tab1.Visible = False
            Link2.Top = Link1.Top + Fix(Link1.Height * 2.25)
        Else
            Tab1.Top = Link1.Top + Link1.Height
            Link2.Top = Tab1.Top + Tab1.Height + Fix(Link2.Height * 0.8)
            Tab1.Visible = True
        End If

        If Microsoft.VisualBasic.Right(Link2.Text, 1) = ChrW(9660) Then
            Tab2.Visible = False
            Link3.Top = Link2.Top + Fix(Link2.Height * 2.25)
        Else
            Tab2.Top = Link2.Top + Link2.Height
            Link3.Top = Tab2.Top + Tab2.Height + Fix(Link3.Height * 0.8)
            Tab2.Visible = True
        End If

        ' Tab3 is repositioned even while hidden, unlike Tab1 and Tab2, which keep their old
        ' position until opened.
        If Microsoft.VisualBasic.Right(Link3.Text, 1) = ChrW(9660) Then
            Tab3.Visible = False
            Tab3.Top = Link3.Top + Link3.Height
            Link4.Top = Link3.Top + Fix(Link3.Height * 2.25)
        Else
            Tab3.Visible = True
            Tab3.Top = Link3.Top + Link3.Height
            Link4.Top = Tab3.Top + Tab3.Height + Fix(Link4.Height * 0.8)
        End If

        ' The checkbox is placed two header heights below Link4 only when the section is open. It
        ' is the last element, so nothing further is moved.
        If Microsoft.VisualBasic.Right(Link4.Text, 1) = ChrW(9660) Then
            CheckBox1.Visible = False
        Else
            CheckBox1.Visible = True
            CheckBox1.Top = Link4.Top + Fix(Link4.Height * 2)
        End If
    End Sub

    ''' <summary>
    ''' Closing this section resets nothing. CheckBox1 keeps its state, and Button1 copies it to
    ''' Form8 whether the section is open or not.
    ''' </summary>
    Private Sub Link4_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Link4.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Microsoft.VisualBasic.Right(Link4.Text, 1) = ChrW(9660) Then
                Link4.Text = Microsoft.VisualBasic.Left(Link4.Text, Len(Link4.Text) - 1) & ChrW(9650)
                Link4.Font = New Drawing.Font(Link4.Font.Name, Link4.Font.Size, Drawing.FontStyle.Underline)
            Else
                Link4.Text = Microsoft.VisualBasic.Left(Link4.Text, Len(Link4.Text) - 1) & ChrW(9660)
                Link4.Font = New Drawing.Font(Link4.Font.Name, Link4.Font.Size)
            End If
            renderTabs
            If Microsoft.VisualBasic.Right(Link4.Text, 1) = ChrW(9650) Then
                CheckBox1.Focus()
            End If
        End If
    End Sub
End Class
