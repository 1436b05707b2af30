''' <summary>
''' A slideshow setup dialog that reads a list of file paths from ~slideshow.tmp in the user's
''' Documents folder. It saves the chosen interval, effect and options to the registry, then hands
''' the image paths to a viewer form. Timer1 writes the current hours:minutes to a Timestamp key,
''' and Load exits at once when that key already holds the current minute. FormClosing deletes the
''' temp file and the key, except when Load stopped the start that way. Every exit path ends the
''' whole application rather than just closing this form.
''' </summary>
Public Class Form44
    ''' <summary>
    ''' Set to 1 on the first FormClosing pass so the cleanup below runs only once.
    ''' </summary>
    Dim closingOnce = 0
    ''' <summary>
    ''' Becomes 1 only when Load finds the Timestamp key equal to the current minute; FormClosing
    ''' then leaves the temp file and key in place.
    ''' </summary>
    Dim lastTS0
    ''' <summary>
    ''' Last hours:minutes value written by Timer1, compared on each tick so the registry is only
    ''' rewritten when the minute changes.
    ''' </summary>
    Dim lastTS As String

    Private Sub Form44_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Under Mono Application.Exit raises FormClosing again; the close runs once.
        If closingOnce = 1 Then Exit Sub
        closingOnce = 1

        ' A start stopped by the timestamp check must not delete the file and key that the other
        ' running form still uses.
        If lastTS0 = 1 Then Exit Sub

        Dim fPath As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"

        ' Clearing attributes such as read-only first lets the delete succeed; under On Error
        ' Resume Next a missing file just skips both lines.
        IO.File.SetAttributes((fPath & "~slideshow.tmp"), FileAttribute.Normal)
        My.Computer.FileSystem.DeleteFile((fPath & "~slideshow.tmp"))

        Timer1.Enabled = False
        If lastTS0 = 1 Then
        Else
            DeleteSetting("Operation Center x64 Platform", "Timestamp", "slideshow")
        End If

        Application.Exit()
    End Sub

    Private Sub Form44_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next

        ' Left(TimeString, 5) gives "HH:mm", e.g. "14:07". The key only holds the current minute
        ' while a form running this code keeps refreshing it through Timer1.
        If GetSetting("Operation Center x64 Platform", "Timestamp", "slideshow", "") = Strings.Left(TimeString, 5) Then lastTS0 = 1 : Application.Exit() : Exit Sub
        Timer1.Enabled = True

        Me.Icon = Form1.Icon

        Dim sFs As Integer = 0
        Dim fPath As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"

        ' FileLen raises an error for a missing file; On Error Resume Next then leaves sFs at 0,
        ' so the check below catches both a missing file and an empty one.
        sFs = FileLen((fPath & "~slideshow.tmp"))

        If sFs = 0 Or My.Computer.FileSystem.FileExists((fPath & "~slideshow.tmp")) = False Then
            If Form1.lang.Text = "1" Then
                MsgBox("This folder contains no images files that can be displayed.", MsgBoxStyle.SystemModal Or MsgBoxStyle.Information, "Slide Show")
            Else
                MsgBox("Dieser Ordner enthält keine Bilddateien, die angezeigt werden können.", MsgBoxStyle.SystemModal Or MsgBoxStyle.Information, "Dia-Schau")

            End If
            Application.Exit() : Exit Sub
        End If
        ' The list is present, so the dialog is made visible only from this point.
        Me.Opacity = 1

        If Form1.lang.Text = "1" Then
            Me.Text = "Slide Show"
            Button2.Text = "Cancel"
            Label1.Text = "Leap to next image"
            Label2.Text = "after 5 seconds"
            Label3.Text = "Transition effect:"
            CheckBox1.Text = "Show image &data"
            CheckBox2.Text = "&Endless replay"
            CheckBox3.Text = "&Show descriptions"
            ComboBox1.Items.Add("none")
            ComboBox1.Items.Add("fade in")
            ComboBox1.Items.Add("horizontal motion")
            ComboBox1.Items.Add("vertical motion")
            ComboBox1.Items.Add("diagonal motion")
            ComboBox1.Items.Add("fire")
            ComboBox1.Items.Add("random")
        Else
            ComboBox1.Items.Add("kein")
            ComboBox1.Items.Add("einblenden")
            ComboBox1.Items.Add("horizontale Bewegung")
            ComboBox1.Items.Add("vertikale Bewegung")
            ComboBox1.Items.Add("diagonale Bewegung")
            ComboBox1.Items.Add("Feuer")
            ComboBox1.Items.Add("zufällig")
        End If

        ' If no interval is stored yet, the default is 5, which matches the designer label text.
        TrackBar1.Value = GetSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_Intervall", 5)
        ComboBox1.Text = GetSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_Effekt", "kein")
        ' If the stored effect is not accepted by the combo, the text can end up empty, so the
        ' "none" entry for the current language is used instead.
        If ComboBox1.Text = "" Then
            If Form1.lang.Text = "1" Then ComboBox1.Text = "none" _
            Else ComboBox1.Text = "kein"
        End If

        ' Called directly so Label2 matches the loaded interval before the user moves the slider.
        TrackBar1_Scroll(Me, e)

        ' Options are stored as 1 or deleted (see Button1), so a missing value reads as the
        ' default 0 and leaves the box unchecked.
        If GetSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_Infos", 0) = 1 Then CheckBox1.Checked = True
        If GetSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_Beschreibungen", 0) = 1 Then CheckBox3.Checked = True
        If GetSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_Endlos", 0) = 1 Then CheckBox2.Checked = True

        If Form60.isOn.Text = "1" Then Me.BackColor = Form60.BackColor
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next

        SaveSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_Intervall", TrackBar1.Value)
        SaveSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_Effekt", ComboBox1.Text)

        ' Deleting instead of storing 0 keeps the registry free of unchecked options; Load treats
        ' absence as unchecked.
        If CheckBox1.Checked = True Then SaveSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_Infos", 1) _
        Else DeleteSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_Infos")

        If CheckBox2.Checked = True Then SaveSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_Endlos", 1) _
        Else DeleteSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_Endlos")

        If CheckBox3.Checked = True Then SaveSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_Beschreibungen", 1) _
        Else DeleteSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_Beschreibungen")

        ' The dialog is hidden rather than closed, because closing it would run the FormClosing
        ' cleanup and delete the temp file before it is read.
        Opacity = 0

        Dim fPath As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"

        ' The effect is read back right after saving, so it equals ComboBox1.Text; the fire effect
        ' is matched in both languages and gets its own viewer.
        If GetSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_Effekt", "kein") = "fire" Or GetSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_Effekt", "kein") = "Feuer" Then
            Form56.loadValues()
        Else
            Form42.loadValues()
        End If

        ' The viewer's shared list is rebuilt from scratch so entries from an earlier run do not
        ' remain.
        Form43.DateiOps.Items.Clear()

        FileSystem.FileOpen(1, (fPath & "~slideshow.tmp"), OpenMode.Input)

        ' Only lines ending in a listed image extension are kept, compared in lower case. For
        ' example, "C:\Pics\A.JPEG" gives ".jpeg" and is added, while "notes.txt" is skipped.
        Do Until EOF(1)
            Dim cCS As Object = 0 : Dim cFile As String = LineInput(1)
            If LCase(Microsoft.VisualBasic.Right(cFile, 4)) = ".bmp" Then cCS = 1
            If LCase(Microsoft.VisualBasic.Right(cFile, 4)) = ".dib" Then cCS = 1
            If LCase(Microsoft.VisualBasic.Right(cFile, 4)) = ".gif" Then cCS = 1
            If LCase(Microsoft.VisualBasic.Right(cFile, 4)) = ".jpg" Then cCS = 1
            If LCase(Microsoft.VisualBasic.Right(cFile, 4)) = ".jpe" Then cCS = 1
            If LCase(Microsoft.VisualBasic.Right(cFile, 5)) = ".jpeg" Then cCS = 1
            If LCase(Microsoft.VisualBasic.Right(cFile, 5)) = ".jfif" Then cCS = 1
            If LCase(Microsoft.VisualBasic.Right(cFile, 4)) = ".png" Then cCS = 1
            If LCase(Microsoft.VisualBasic.Right(cFile, 4)) = ".tif" Then cCS = 1
            If LCase(Microsoft.VisualBasic.Right(cFile, 5)) = ".tiff" Then cCS = 1
            If LCase(Microsoft.VisualBasic.Right(cFile, 4)) = ".wmf" Then cCS = 1
            If LCase(Microsoft.VisualBasic.Right(cFile, 4)) = ".rle" Then cCS = 1

            If cCS = 1 Then Form43.DateiOps.Items.Add(cFile)
        Loop

        FileSystem.FileClose(1)

        If GetSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_Effekt", "kein") = "fire" Or GetSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_Effekt", "kein") = "Feuer" Then
            ' View_transp defaults to 1, which starts the viewer fully transparent with Timer7
            ' running; otherwise a different timer is started at full opacity.
            If GetSetting("Operation Center x64 Platform", "Settings", "View_transp", 1) = 1 Then Form56.Opacity = 0 : Form56.Timer7.Enabled = True Else Form56.Timer1.Enabled = True
            ' ShowDialog blocks until the viewer closes, and only then does the line after the If
            ' end the application.
            Form56.ShowDialog()
        Else
            If GetSetting("Operation Center x64 Platform", "Settings", "View_transp", 1) = 1 Then Form42.Opacity = 0 : Form42.Timer7.Enabled = True Else Form42.Timer5.Enabled = True
            Form42.ShowDialog()
        End If

        Application.Exit() : Exit Sub
    End Sub

    Private Sub TrackBar1_Scroll(sender As Object, e As EventArgs) Handles TrackBar1.Scroll
        On Error Resume Next

        ' The value 0 means no automatic advance. For other values, Str adds a leading space to
        ' positive numbers, so a value of 5 gives "after 5 seconds".
        If TrackBar1.Value = 0 Then
            If Form1.lang.Text = "1" Then _
            Label2.Text = "manually" _
            Else Label2.Text = "manuell"
        ElseIf TrackBar1.Value = 1 Then
            If Form1.lang.Text = "1" Then _
            Label2.Text = "after 1 second" _
            Else Label2.Text = "nach 1 Sekunde"
        Else
            If Form1.lang.Text = "1" Then _
            Label2.Text = "after" & Str(TrackBar1.Value) & " seconds" _
            Else Label2.Text = "nach" & Str(TrackBar1.Value) & " Sekunden"
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next

        ' Application.Exit raises FormClosing, which deletes the temp file and the Timestamp key.
        Application.Exit() : Exit Sub
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor
        ' Help is shown by a separate executable with the /help42 switch; the wait cursor only
        ' covers launching it, not waiting for it.
        Shell((My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help42"), AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        On Error Resume Next

        ' The fire effect does not use the image-data or description options, so their boxes are
        ' disabled. Their checked state is still saved by Button1.
        If ComboBox1.Text = "fire" Or ComboBox1.Text = "Feuer" Then
            CheckBox1.Enabled = False : CheckBox3.Enabled = False
        Else
            CheckBox1.Enabled = True : CheckBox3.Enabled = True
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next

        ' The tick interval is set elsewhere, but the registry is written at most once per minute
        ' because of this comparison.
        If lastTS = Strings.Left(TimeString, 5) Then Exit Sub
        lastTS = Strings.Left(TimeString, 5)
        SaveSetting("Operation Center x64 Platform", "Timestamp", "slideshow", lastTS)
    End Sub
End Class
