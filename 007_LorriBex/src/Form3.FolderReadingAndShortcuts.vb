Imports System.IO

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    Dim closingOnce = 0

    ''' <summary>
    ''' Reads the folder in Form4.Location into Form4.Dateien and shows it: navigation list, title,
    ''' status line, Photo_Dir, descriptions and thumbnails. "Suchergebnis" keeps the result list
    ''' and only drops files that no longer exist.
    ''' </summary>
    Public Sub EinlesenLokal()
        On Error Resume Next
        ' Timer6_Tick returns at once while einlesenAktiv is 1, so the five-second change check
        ' cannot start a second read while this one runs; it is set back to 0 only near the end,
        ' after the thumbnails have been loaded.
        einlesenAktiv = 1
        createAbbrechen = 1
        Cursor = Cursors.WaitCursor

        If Form4.Location.Text = "Suchergebnis" Then
            ' Runs from the last index down so that RemoveAt shifts only entries already checked.
            ' Removing index 3 of 5 moves index 4 down, but index 4 was tested first.
            For i = Form4.Dateien.Items.Count - 1 To 0 Step -1
                If File.Exists(Form4.Dateien.Items(i).ToString) = False Then Form4.Dateien.Items.RemoveAt(i)
            Next
        Else
            ' The trailing backslash is required: FotosImOrdner builds paths as Location plus file
            ' name, and listboxAction appends subfolder names the same way.
            If Strings.Right(Form4.Location.Text, 1) <> "\" Then Form4.Location.Text = Form4.Location.Text & "\"
            ' A vanished folder falls back to the nearest existing parent, else to the example images.
            Dim p As Integer
            ' Starting InStrRev at Len-1 skips the trailing backslash. Example: "C:\Photos\Gone\"
            ' (15 characters) searches from 14, finds 10 and becomes "C:\Photos\". A missing "C:\"
            ' searches from 2, gets 0 and switches to the example images.
            Do While Directory.Exists(Form4.Location.Text) = False
                p = 0
                p = InStrRev(Form4.Location.Text, "\", Len(Form4.Location.Text) - 1)
                If p = 0 Then Form4.Location.Text = My.Application.Info.DirectoryPath & "\Example Images\" : Exit Do
                Form4.Location.Text = Strings.Left(Form4.Location.Text, p)
            Loop
            Form4.resDuplicate.Text = "0"
            ' The list is rebuilt from scratch as full paths, in FotosImOrdner's name order, which
            ' Timer6_Tick later compares against.
            Form4.Dateien.Items.Clear()
            For Each f In FotosImOrdner()
                Form4.Dateien.Items.Add(f)
            Next
            ' Only real folders are remembered as Photo_Dir; a search result never overwrites it.
            SaveSetting("Operation Center x64 Platform", "Settings", "Photo_Dir", Form4.Location.Text)
        End If
        secPath = Form4.Location.Text
        lastFolder = Form4.Location.Text

        unsetAuswahl()
        VScrollBar1.Value = 0

        ' Built only on the first call and reused afterwards. Each icon is sized to the ListView1
        ' font height, so the square icons match the row height.
        If imageList1 Is Nothing Then
            imageList1 = New ImageList
            imageList1.ColorDepth = ColorDepth.Depth32Bit
            imageList1.ImageSize = New Size(ListView1.Font.Height, ListView1.Font.Height)
            imageList1.Images.Add("Ordner", Form4.Sym_Ordner.Image)
            imageList1.Images.Add("Laufwerk", Form4.Sym_Laufwerk.Image)
            imageList1.Images.Add("Desktop", Form4.Sym_Desktop.Image)
            imageList1.Images.Add("Bilder", Form4.Sym_Bilder.Image)
            ListView1.SmallImageList = imageList1
        End If
        If Form4.Location.Text <> "Suchergebnis" Then EinlesenLaufwerke()

        ' Sums the byte sizes as a Long. Example: 3,670,016 bytes / 1024 / 1024 = 3.5, shown as
        ' "3.5 MB" by the "0.##" format.
        Dim mul As Long = 0
        For a = 0 To Form4.Dateien.Items.Count - 1
            mul = mul + FileLen(Form4.Dateien.Items(a).ToString)
        Next
        Dim wo As String = Form4.Location.Text
        Dim ps As String = ""
        ' Every count other than 1 gets the plural "s". Zero never reaches this label, because it
        ' shows the "No photos." text instead.
        If Form4.Dateien.Items.Count <> 1 Then ps = "s"
        If Form4.Location.Text = "Suchergebnis" Then
            If Form4.lang.Text = "1" Then Text = "Search Result – Show Photos" Else Text = "Suchergebnis – Fotoverwaltung"
        Else
            If Form4.lang.Text = "1" Then Text = wo & " – Show Photos" Else Text = wo & " – Fotoverwaltung"
        End If
        If Form4.Dateien.Items.Count = 0 Then
            If Form4.lang.Text = "1" Then Label1.Text = "No photos." Else Label1.Text = "Keine Fotos."
        ElseIf Form4.lang.Text = "1" Then
            Label1.Text = Str(Form4.Dateien.Items.Count).Trim & " photo" + ps + ", " + Format(mul / 1024 / 1024, "0.##") + " MB approx."
        Else
            Label1.Text = Str(Form4.Dateien.Items.Count).Trim & " Foto" + ps + ", " + Format(mul / 1024 / 1024, "0.##") + " MB insgesamt."
        End If
        updateOriginalStatus()

        If Form4.Location.Text <> "Suchergebnis" Then trimDescr()

        ' The empty branch means the change-folder sound plays only when noRefreshSoundNow is not
        ' 1. Timer3_Tick and Timer6_Tick set it to 1 around their calls and reset it afterwards.
        If noRefreshSoundNow = 1 Then
        Else
            If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 1 Then My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\Sound_ChDir")
        End If

        Timer1_Tick(Me, EventArgs.Empty)
        LoadImages()
        ' Setting VScrollBar1.Value to 0 above raises ValueChanged whenever the value was not
        ' already 0, and that handler restarts Timer2. Disabling it here drops that pending tick.
        Timer2.Enabled = False
        Cursor = Cursors.Arrow
        ListView1.Visible = True
        einlesenAktiv = 0
        ' Pending window messages, such as repainting the list, are handled before thumbnail
        ' creation begins.
        My.Application.DoEvents()
        createThumbnailsInBackground()
    End Sub

    ''' <summary>
    ''' The image files of the folder in Form4.Location as full paths, sorted by name; hidden files
    ''' only with Show_Hidden, and only those the display filter lets through while it is on.
    ''' </summary>
    Function FotosImOrdner() As List(Of String)
        On Error Resume Next
        Dim liste As New List(Of String)
        ' Extensions are wrapped in semicolons, and so is the lowercased file extension before the
        ' search. ".JPG" matches as ";.jpg;", while ".jp" and a missing extension (";;") find
        ' nothing.
        Dim typen = ";.bmp;.dib;.gif;.jpg;.jpe;.jpeg;.jfif;.png;.tif;.tiff;"
        Dim versteckte = GetSetting("Operation Center x64 Platform", "Settings", "Show_Hidden", 0)
        Dim dateien = New DirectoryInfo(Form4.Location.Text).GetFiles()
        ' The sort ignores case, so "b.jpg" comes before "C.jpg".
        Array.Sort(dateien, Function(a, b) String.Compare(a.Name, b.Name, True))
        For Each fi In dateien
            If InStr(typen, ";" & LCase(fi.Extension) & ";") = 0 Then Continue For
            ' Show_Hidden defaults to 0, so hidden files are left out unless the setting is 1.
            If versteckte <> 1 And (fi.Attributes And FileAttributes.Hidden) = FileAttributes.Hidden Then Continue For
            ' Form34.filterErlaubt is consulted only while filterAktiv is 1; otherwise every image
            ' file passes.
            If filterAktiv = 1 AndAlso Form34.filterErlaubt(fi.Name) = False Then Continue For
            liste.Add(Form4.Location.Text & fi.Name)
        Next
        Return liste
    End Function

    Public Sub setBlockWhileSearch()
        ' While blockWhileSearch is 1, Timer6_Tick skips its change check; unsetBlockWhileSearch
        ' lets the check run again.
        blockWhileSearch = 1
    End Sub

    Public Sub unsetBlockWhileSearch()
        blockWhileSearch = 0
    End Sub

    Sub regFilterWindow()
        ' minimizeExtraWindows minimizes Form34 only while this flag is 1.
        regFilterWindow0 = 1
    End Sub

    Public Sub unsetRegFilterWindow()
        regFilterWindow0 = 0
    End Sub

    ''' <summary>
    ''' Every 5 s: re-reads the shown folder when its photos changed outside the program, unless a
    ''' search or import runs, a dialog is open or the folder is being read.
    ''' </summary>
    Private Sub Timer6_Tick(sender As Object, e As EventArgs) Handles Timer6.Tick
        On Error Resume Next
        ' An enabled Timer2 means a scroll has just happened and its pause has not yet elapsed.
        If blockWhileSearch = 1 Or einlesenAktiv = 1 Or Timer2.Enabled Then Exit Sub
        If Form4.Location.Text = "Suchergebnis" Then Exit Sub
        ' Any open modal form, such as a dialog shown with ShowDialog, postpones the check to a
        ' later tick.
        For Each f As Form In Application.OpenForms
            If f.Modal Then Exit Sub
        Next
        Dim jetzt = FotosImOrdner()
        ' SequenceEqual compares in order, and both lists come from FotosImOrdner's sorted output.
        ' Added, removed or renamed photos trigger a re-read, but a file changed only in content
        ' does not.
        If jetzt.SequenceEqual(Form4.Dateien.Items.Cast(Of Object).Select(Function(x) x.ToString)) Then Exit Sub
        ' The automatic re-read runs without the change-folder sound.
        noRefreshSoundNow = 1
        EinlesenLokal()
        noRefreshSoundNow = 0
    End Sub

    Private Sub ToolStripButton30_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton30.MouseDown
        On Error Resume Next
        ' The empty branches let the method continue for a wheel-driven call or a left click; any
        ' other button leaves.
        If mouseWheelActive = 1 Then
        ElseIf e.Button = Windows.Forms.MouseButtons.Left Then
        Else
            Exit Sub
        End If
        ' The size steps down by 0.25 and stops at 1: 1.5 → 1.25 → 1, after which further calls
        ' return here.
        If ImageSizePlus = 1 Then Exit Sub
        ImageSizePlus = ImageSizePlus - 0.25
        SaveSetting("Operation Center x64 Platform", "Settings", "Sym_Size", ImageSizePlus)
        createAbbrechen = 1
        SetImageSize()
        Timer1_Tick(Me, e)
        ' A wheel-driven call clears its flag; a click instead shows MainMenu again.
        If mouseWheelActive = 1 Then
            mouseWheelActive = 0
        Else
            MainMenu.Visible = True
        End If
    End Sub

    'Hidden shortcut menu (MenuStrip2)
    Private Sub RenameToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RenameToolStripMenuItem.Click
        On Error Resume Next
        ' Each hidden menu item is ignored while Timer2 runs; otherwise it forwards to the
        ' matching toolbar handler or method.
        If Timer2.Enabled Then Exit Sub
        ToolStripButton13_Click(Me, e)
    End Sub

    Private Sub ViewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ViewToolStripMenuItem.Click
        On Error Resume Next
        If Timer2.Enabled Then Exit Sub
        viaF3 = 1
        DoubleClick(ImageSelected)
    End Sub

    Private Sub EditToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditToolStripMenuItem.Click, EditToolStripMenuItem1.Click
        On Error Resume Next
        If Timer2.Enabled Then Exit Sub
        ToolStripButton4_Click(Me, e)
    End Sub

    Private Sub CopyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyToolStripMenuItem.Click, CopyToolStripMenuItem1.Click
        On Error Resume Next
        If Timer2.Enabled Then Exit Sub
        ToolStripButton1_Click(Me, e)
    End Sub

    Private Sub DuplicateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DuplicateToolStripMenuItem.Click
        On Error Resume Next
        If Timer2.Enabled Then Exit Sub
        Duplizieren()
    End Sub

    Private Sub MoveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MoveToolStripMenuItem.Click, MoveToolStripMenuItem1.Click
        On Error Resume Next
        If Timer2.Enabled Then Exit Sub
        ToolStripButton2_Click(Me, e)
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteToolStripMenuItem.Click, DeleteToolStripMenuItem1.Click
        On Error Resume Next
        If Timer2.Enabled Then Exit Sub
        ToolStripButton3_Click(Me, e)
    End Sub

    Private Sub SelallToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelallToolStripMenuItem.Click
        On Error Resume Next
        If Timer2.Enabled Then Exit Sub
        ToolStripButton22_Click(Me, e)
    End Sub

    Private Sub PrintToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintToolStripMenuItem.Click
        On Error Resume Next
        If Timer2.Enabled Then Exit Sub
        ToolStripButton16_Click(Me, e)
    End Sub

    Private Sub RefreshToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RefreshToolStripMenuItem.Click
        On Error Resume Next
        If Timer2.Enabled Then Exit Sub
        ToolStripButton9_Click(Me, e)
    End Sub

    Private Sub SearchToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SearchToolStripMenuItem.Click
        On Error Resume Next
        If Timer2.Enabled Then Exit Sub
        ToolStripButton5_Click(Me, e)
    End Sub

    ''' <summary>
    ''' F11 switches between the window fitted to the working area (kept there by Timer7) and the
    ''' size saved before.
    ''' </summary>
    Private Sub FullScreenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FullScreenToolStripMenuItem.Click
        On Error Resume Next
        ' In the fitted state (myWindowState 1), the saved bounds are restored. Any value never
        ' saved defaults to the current Left, Top, Width or Height.
        If myWindowState = 1 Then
            MaximizeRe()
            Me.Bounds = New Rectangle(GetSetting("Operation Center x64 Platform", "Settings", "Photo_Window_left", Left), GetSetting("Operation Center x64 Platform", "Settings", "Photo_Window_top", Top), GetSetting("Operation Center x64 Platform", "Settings", "Photo_Window_width", Width), GetSetting("Operation Center x64 Platform", "Settings", "Photo_Window_height", Height))
        Else
            Me.WindowState = FormWindowState.Normal
            ' The bounds are saved after switching to Normal, so they describe the normal window
            ' and not a maximized one.
            SaveSetting("Operation Center x64 Platform", "Settings", "Photo_Window_left", Me.Left)
            SaveSetting("Operation Center x64 Platform", "Settings", "Photo_Window_top", Me.Top)
            SaveSetting("Operation Center x64 Platform", "Settings", "Photo_Window_width", Me.Width)
            SaveSetting("Operation Center x64 Platform", "Settings", "Photo_Window_height", Me.Height)
            ScreenMeasures = ""
            myWindowState = 1
            Timer7_Tick(Me, e)
        End If
    End Sub
End Class
