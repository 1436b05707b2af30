' Drives the main window's moon-phase picture, news ticker and launch links, keeping its settings
' in the application's registry section. drawMoonPhase takes the current time, builds an
' elliptical mask and shades a fresh copy of the moon template pixel by pixel. Three timers call
' readRSSFeed with the stored feed URL: Timer1 and Timer3 each run once, while Timer2 counts
' minute changes to schedule reloads and otherwise advances the selected headline in Meldungen.
' Selecting a headline puts its link into the thisURL field, which a left click on Label1 then
' opens. The link labels minimize the form and start companion programs or web pages; under one
' particular boot value, some of them show msgSE instead.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses on Timer1_Tick and Timer3_Tick bind to it.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer

    ''' <summary>
    ''' Minute of the last Timer2 tick, as text; a different value marks a new minute.
    ''' </summary>
    Dim refreshLastMin As String
    ''' <summary>
    ''' Link of the selected headline, set by Meldungen_SelectedIndexChanged and opened by
    ''' Label1_MouseDown; an empty string means there is nothing to open.
    ''' </summary>
    Dim thisURL As String

    ''' <summary>
    ''' Private clone of Moon_3D_Model.Image; drawMoonPhase reads pixel colours from it for the lit
    ''' part of the disc.
    ''' </summary>
    Dim moon3D_copy As System.Drawing.Bitmap

    ''' <summary>
    ''' Only the A = 2 outcome below draws any shading; when A is 0 or 1, fullMoon keeps the plain
    ''' template clone made at the top.
    ''' </summary>
    Sub drawMoonPhase()
        On Error Resume Next
        ' A fresh clone replaces the picture on every call. The old image is disposed only when it
        ' is neither the template nor the new image, so shared bitmaps stay usable.
        Dim oldMoon As Image = fullMoon.Image
        fullMoon.Image = fullMoon_Image.Image.Clone()
        If oldMoon IsNot Nothing AndAlso oldMoon IsNot fullMoon_Image.Image AndAlso oldMoon IsNot fullMoon.Image Then oldMoon.Dispose()

        ' Frees the previous copy first, so repeated calls do not build up undisposed bitmaps.
        If moon3D_copy IsNot Nothing Then moon3D_copy.Dispose()
        moon3D_copy = Moon_3D_Model.Image.Clone()

        ' The seconds count comes from local DateTime.Now, not UTC, and Fix drops the fractional
        ' part.
        Dim UnixBaseTime As New DateTime(1970, 1, 1, 0, 0, 0, 0)
        Dim Now As DateTime = DateTime.Now
        Dim TicksSinceUnixBaseTime As Long = Fix((Now - UnixBaseTime).TotalSeconds)
        Dim A As Integer = 0
        Dim B As Integer = 0
        ' Each i shifts the thresholds by a fixed step. B therefore comes from the last i whose
        ' first threshold has passed. A = 1 ends the scan when the time falls inside that i's
        ' 115200-second window, and that case draws nothing.
        For i As Long = 0 To 2000
            If TicksSinceUnixBaseTime >= 1433185265 + (i * 2551540) Then
                A = 2
                B = (TicksSinceUnixBaseTime - (1433175600 + (i * 2551380))) - 25000
            End If
            If TicksSinceUnixBaseTime >= 1433127665 + (i * 2551540) And TicksSinceUnixBaseTime <= 1433242865 + (i * 2551540) Then
                A = 1
                Exit For
            End If
        Next i

        ' Values above 1290000 lose a further 25000.
        If B > 1290000 Then
            B = B - 25000
        End If

        If A = 2 Then

            Dim Moon_Bitmap As New System.Drawing.Bitmap(206, 206)
            ' di00 is the distance of B from 1275690, scaled to pixels. 1275690 / 12385.3398058 is
            ' 103, half the 206-pixel bitmap. For example, B = 0 gives 103 and B = 1275690 gives
            ' 0.
            Dim di00 As Integer = 1275690 - B
            If di00 < 0 Then
                di00 = 0 - di00
            End If
            di00 = di00 / 12385.3398058
            ' B / 6192.6699029 maps B onto 0..206 columns, because 1275690 / 6192.6699029 = 206.
            ' Worked example: B = 637845 gives column 103, so yp ends at 103. di00 (51.5, stored
            ' as 52) becomes 52 × 2.06 ≈ 107. The ellipse then starts at x = 103, y = -107 and is
            ' 420 pixels tall.
            Dim yp As Integer = 103 - (206 - CInt(B / 6192.6699029))
            If (206 - CInt(B / 6192.6699029)) < 103 Then
                yp = CInt(B / 6192.6699029) - (103 + 206)
            End If
            If yp < 0 Then
                yp = 0 - yp
            End If
            yp = 103 - yp
            ' yp / 50 stretches the ellipse's vertical reach. The stretch applies only when the
            ' product exceeds 1, so a negative yp leaves di00 unchanged.
            If (di00 * (yp / 50)) > 1 Then
                di00 = di00 * (yp / 50)
            End If

            Using g As Graphics = Graphics.FromImage(Moon_Bitmap), red As New SolidBrush(Color.FromArgb(255, 0, 0))
                ' Pixels painted pure red (R = 255) mark the covered area that the scan below
                ' shades.
                g.FillEllipse(red, 206 - CInt(B / 6192.6699029), 0 - di00, 206, 206 + (di00 * 2))
            End Using

            ' A snapshot of the template taken before any painting. The alpha tests read this
            ' unchanged copy rather than pixels the loop has already overdrawn.
            Dim Moon_Bitmap_Saved As New System.Drawing.Bitmap(fullMoon.Image)

            ' b85 and b170 are the same dark grey at alpha 85 and 170, so they form partial steps
            ' toward the opaque b48.
            Using g As Graphics = Graphics.FromImage(fullMoon.Image), b48 As New SolidBrush(Color.FromArgb(48, 48, 48)), b170 As New SolidBrush(Color.FromArgb(48 + 122, 48, 48, 48)), b85 As New SolidBrush(Color.FromArgb(48 + 37, 48, 48, 48)), bPix As New SolidBrush(Color.Black)
                Dim A1 As Integer = 0
                For y As Integer = 0 To 205
                    ' Resets per row. In the mask on the disc, states 0→1→2 paint alpha 85, then
                    ' 170, then the 3D texture. In the mask off the disc after the texture, states
                    ' 2→3→4 fade back through 170 and 85.
                    A1 = 0
                    For x As Integer = 0 To 205
                        If Moon_Bitmap.GetPixel(x, y).R = 255 Then
                            If Moon_Bitmap_Saved.GetPixel(x, y).A > 0 Then
                                ' The checks run from the highest state down. Each pixel therefore
                                ' advances A1 one step only; with the order reversed, one pixel
                                ' would fall through several stages.
                                If A1 = 2 Then
                                    ' Painting opaque grey first means a translucent texture pixel
                                    ' blends over grey rather than over the template.
                                    g.FillRectangle(b48, x, y, 1, 1)
                                    bPix.Color = moon3D_copy.GetPixel(x, y)
                                    g.FillRectangle(bPix, x, y, 1, 1)
                                End If
                                If A1 = 1 Then
                                    g.FillRectangle(b170, x, y, 1, 1)
                                    A1 = 2
                                End If
                                If A1 = 0 Then
                                    g.FillRectangle(b85, x, y, 1, 1)
                                    A1 = 1
                                End If
                            Else
                                ' Only reached after the texture has started in this row, so mask
                                ' pixels outside the disc before that stay untouched.
                                If A1 = 3 Then
                                    g.FillRectangle(b85, x, y, 1, 1)
                                    A1 = 4
                                End If
                                If A1 = 2 Then
                                    g.FillRectangle(b170, x, y, 1, 1)
                                    A1 = 3
                                End If
                            End If
                        End If
                    Next x
                Next y
            End Using
            Moon_Bitmap.Dispose()
            Moon_Bitmap_Saved.Dispose()

        End If

    End Sub

    ''' <summary>
    ''' Walks ipats with a growing stride. Characters are read at positions 1, 3, 6, 10, 15, 28, 42
    ''' and so on, and their codes are shifted by +1 and -1 in turn. The result is stored in
    ''' pats_chk.
    ''' </summary>
    Sub decpats(ByVal ipats As String)
        On Error Resume Next
        Dim u As Integer = 0
        Dim s As String = ""
        Dim w As Integer = 0
        For i = 1 To Len(ipats)
            Dim l As Integer = 0
            If u = 1 Then
                s = s & Chr(Asc(Strings.Right(Strings.Left(ipats, i), 1)) - 1)
                w = w + 1
                ' Changing the For variable inside the loop moves the next read forward. Next adds
                ' one more, so after w reads the gap is w + 1, plus the extra l.
                i = i + w
                ' After five reads the stride gains 7 more, and after nine it gains 12.
                If w > 4 Then
                    l = 7
                End If
                If w > 8 Then
                    l = 12
                End If
                i = i + l
                u = 0
            Else
                s = s & Chr(Asc(Strings.Right(Strings.Left(ipats, i), 1)) + 1)
                w = w + 1
                i = i + w
                If w > 4 Then
                    l = 7
                End If
                If w > 8 Then
                    l = 12
                End If
                i = i + l
                u = 1
            End If
        Next i
        pats_chk = s
    End Sub

    ''' <summary>
    ''' Runs once: the timer switches itself off, then loads the feed.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        On Error Resume Next
        Timer1.Enabled = False
        ' This local shadows the thisURL field, so loading the feed leaves the clicked-link URL
        ' alone.
        Dim thisURL = GetSetting("Operation Center x64 Platform", "Settings", "RSS_URL", "")
        readRSSFeed(thisURL)
        ' A one-time flag: it is deleted as soon as it is read, and the window is restored.
        If GetSetting("Operation Center x64 Platform", "Settings", "VELLETEC_normal", 0) = 1 Then
            DeleteSetting("Operation Center x64 Platform", "Settings", "VELLETEC_normal")
            Me.WindowState = FormWindowState.Normal
        End If

    End Sub

    Sub checkRun()
        On Error Resume Next
        ' The outer block runs only when the boot value is missing or equals the default shown,
        ' and when Day exceeds 2. Day is read with 22 as the default here.
        If GetSetting("Operation Center x64 Platform", "boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000103a_00000000ccccc813000000000007800" And GetSetting("Operation Center x64 Platform", "Settings", "Day", 22) > 2 Then
            ' When lwprf is already set, a Day of 21 or less is raised to 23.
            If GetSetting("Operation Center x64 Platform", "Settings", "lwprf", 0) = 1 Then
                If GetSetting("Operation Center x64 Platform", "Settings", "Day", 22) <= 21 Then
                    SaveSetting("Operation Center x64 Platform", "Settings", "Day", 23)
                End If
            End If
            ' DateString gives today's date, so the counter moves at most once per calendar day.
            If GetSetting("Operation Center x64 Platform", "Settings", "Last_Use", "") = DateString() Then
            Else
                ' Written as "Day": Mono's registry, unlike Windows, tells "day" from "Day". A missing
                ' value gives "0", and "0" + 1 stores 1.
                Dim thisdi As String = GetSetting("Operation Center x64 Platform", "Settings", "Day", 0)
                SaveSetting("Operation Center x64 Platform", "Settings", "Day", thisdi + 1)
                SaveSetting("Operation Center x64 Platform", "Settings", "Last_Use", DateString())
                ' After the increment, a Day above 21 sets lwprf, provided the boot value is still
                ' the default.
                If GetSetting("Operation Center x64 Platform", "boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000103a_00000000ccccc813000000000007800" And GetSetting("Operation Center x64 Platform", "Settings", "Day", 22) > 21 Then
                    SaveSetting("Operation Center x64 Platform", "Settings", "lwprf", 1)
                End If
            End If
        End If
    End Sub

    Private Sub Meldungen_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Meldungen.SelectedIndexChanged
        On Error Resume Next
        ' Cleared first because On Error Resume Next skips a failing b(1). An item without the
        ' separator then leaves an empty link and the arrow cursor.
        thisURL = ""
        Dim b() As String = Split(Meldungen.SelectedItems(0).ToString, "#####")
        Label1.Text = Trim(b(0)) & " (" & LTrim(Str(Meldungen.SelectedIndex + 1)) & "/" & LTrim(Str(Meldungen.Items.Count)) & ")"
        thisURL = b(1)
        If thisURL = "" Then
            Label1.Cursor = Cursors.Arrow
        Else
            Label1.Cursor = Cursors.Hand
        End If
    End Sub

    ''' <summary>
    ''' Two jobs share this timer. A tick in a new minute only counts minutes and may reload the
    ''' feed. Any other tick advances the headline, wrapping from the last item to the first.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        If refreshLastMin = Now.Minute.ToString Then
        Else
            refreshLastMin = Now.Minute.ToString
            refreshCnt += 1
            ' Each check defaults RSS_refresh to its own value. With the setting missing, all five
            ' match, and the 10-minute check fires and resets the counter first. With "30" stored,
            ' only the 30 check matches, and the feed reloads on every 30th new minute.
            If GetSetting("Operation Center x64 Platform", "Settings", "RSS_refresh", "10") = "10" And refreshCnt >= 10 Then
                Dim thisURL = GetSetting("Operation Center x64 Platform", "Settings", "RSS_URL", "")
                readRSSFeed(thisURL)
                refreshCnt = 0
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "RSS_refresh", "15") = "15" And refreshCnt >= 15 Then
                Dim thisURL = GetSetting("Operation Center x64 Platform", "Settings", "RSS_URL", "")
                readRSSFeed(thisURL)
                refreshCnt = 0
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "RSS_refresh", "20") = "20" And refreshCnt >= 20 Then
                Dim thisURL = GetSetting("Operation Center x64 Platform", "Settings", "RSS_URL", "")
                readRSSFeed(thisURL)
                refreshCnt = 0
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "RSS_refresh", "30") = "30" And refreshCnt >= 30 Then
                Dim thisURL = GetSetting("Operation Center x64 Platform", "Settings", "RSS_URL", "")
                readRSSFeed(thisURL)
                refreshCnt = 0
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "RSS_refresh", "60") = "60" And refreshCnt >= 60 Then
                Dim thisURL = GetSetting("Operation Center x64 Platform", "Settings", "RSS_URL", "")
                readRSSFeed(thisURL)
                refreshCnt = 0
            End If
            ' Leaves without rotating, so a minute-change tick never advances the headline.
            Exit Sub
        End If
        If Meldungen.SelectedIndex < Meldungen.Items.Count - 1 Then
            Meldungen.SelectedIndex += 1
        Else
            Meldungen.SelectedIndex = 0
        End If
    End Sub

    Sub Label1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The placeholder text in either language opens the feed dialog instead of a link.
            If Label1.Text = "Noch kein RSS-Feed abonniert" Or Label1.Text = "No RSS feed subscribed yet" Then
                Form2.initForm()
                Form2.ShowDialog()
            Else
                If thisURL = "" Then
                    Exit Sub
                End If
                Dim linkUri As Uri = Nothing
                ' Only absolute http or https URIs are handed on. Any other text, or a relative or
                ' non-web link, does nothing.
                If Not Uri.TryCreate(Trim(thisURL), UriKind.Absolute, linkUri) OrElse (linkUri.Scheme <> Uri.UriSchemeHttp AndAlso linkUri.Scheme <> Uri.UriSchemeHttps) Then
                    Exit Sub
                End If
                Me.Cursor = Cursors.WaitCursor
                ' Quotes inside the URL become %22, so it stays a single quoted argument for
                ' explorer.exe.
                Dim OCPath As String = "explorer.exe """ & Replace(thisURL, """", "%22") & """"
                ' Shell does not wait here, so the wait cursor is reset almost at once.
                Shell(OCPath, AppWinStyle.NormalNoFocus, False, -1)
                Me.Cursor = Cursors.Arrow
            End If
        End If
    End Sub

    ''' <summary>
    ''' Does nothing while the form is minimized, like the other link handlers.
    ''' </summary>
    Private Sub LinkLabel13_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel13.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Me.WindowState = FormWindowState.Minimized Then
                Exit Sub
            End If
            Form2.initForm()
            Form2.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Runs once: it stops itself and also stops Timer2, so headline rotation and scheduled reloads
    ''' end, and then loads the feed.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        On Error Resume Next
        Timer3.Enabled = False
        Timer2.Enabled = False
        Dim thisURL = GetSetting("Operation Center x64 Platform", "Settings", "RSS_URL", "")
        readRSSFeed(thisURL)
    End Sub

    ''' <summary>
    ''' Unlike its sibling handlers, this one sets the Temporary OC_on_Top flag instead of deleting
    ''' Quit_all before starting the companion program.
    ''' </summary>
    Private Sub LinkLabel11_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel11.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Me.WindowState = FormWindowState.Minimized Then
                Exit Sub
            End If
            Me.WindowState = FormWindowState.Minimized
            Me.Cursor = Cursors.WaitCursor
            SaveSetting("Operation Center x64 Platform", "Temporary", "OC_on_Top", 1)
            Dim OCPath As String = My.Application.Info.DirectoryPath & "\" & "OC-all-CPUs" & ".exe"
            shell(OCPath, AppWinStyle.NormalNoFocus, False, -1)
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    ''' <summary>
    ''' Shared launcher pattern: left button only, ignored while minimized. The handler minimizes
    ''' the form, clears the Temporary Quit_all value and starts a program from the application
    ''' folder.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Me.WindowState = FormWindowState.Minimized Then
                Exit Sub
            End If
            Me.WindowState = FormWindowState.Minimized
            Me.Cursor = Cursors.WaitCursor
            DeleteSetting("Operation Center x64 Platform", "Temporary", "Quit_all")
            Dim OCPath As String = My.Application.Info.DirectoryPath & "\" & "OCEdit" & ".exe"
            Shell(OCPath, AppWinStyle.NormalNoFocus, False, -1)
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Me.WindowState = FormWindowState.Minimized Then
                Exit Sub
            End If
            ' When the boot value equals this specific string, msgSE runs instead of the launch.
            If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400800000000105a_00000000cccdc813000000550007800" Then
                msgSE()
                Exit Sub
            End If
            Me.WindowState = FormWindowState.Minimized
            Me.Cursor = Cursors.WaitCursor
            DeleteSetting("Operation Center x64 Platform", "Temporary", "Quit_all")
            ' A custom photo program is used when the setting is non-empty and the file exists.
            ' Otherwise the bundled LorriBex.exe runs.
            If GetSetting("Operation Center x64 Platform", "Settings", "Individual_Fotoverwaltung", "") = "" Then
            Else
                ' A configured path that does not exist falls through to the bundled program
                ' below.
                If My.Computer.FileSystem.FileExists(GetSetting("Operation Center x64 Platform", "Settings", "Individual_Fotoverwaltung", "")) = True Then
                    Shell(GetSetting("Operation Center x64 Platform", "Settings", "Individual_Fotoverwaltung", ""), AppWinStyle.NormalNoFocus, False, -1)
                    Me.Cursor = Cursors.Arrow
                    Exit Sub
                End If
            End If
            Dim OCPath As String = My.Application.Info.DirectoryPath & "\" & "LorriBex" & ".exe"
            Shell(OCPath, AppWinStyle.NormalNoFocus, False, -1)
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    ''' <summary>
    ''' The message and the upgrade page follow the Boot Language setting: "EN" chooses English, and
    ''' any other value chooses German.
    ''' </summary>
    Sub msgSE()
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Boot", "Language", "") = "EN" Then
            MsgBox("This function is not available in the SE version.", MsgBoxStyle.Information, "Show Photos")
            Me.Cursor = Cursors.WaitCursor
            Shell("explorer" & " " & Chr(34) & "https://www.vendor.example/operationcenter/upgradeoffer.php" & Chr(34), AppWinStyle.NormalNoFocus, False, -1)
            Me.Cursor = Cursors.Arrow
        Else
            MsgBox("Diese Funktion ist in der SE-Version nicht verfügbar.", MsgBoxStyle.Information, "Fotoverwaltung")
            Me.Cursor = Cursors.WaitCursor
            Shell("explorer" & " " & Chr(34) & "https://www.vendor.example/operationcenter/upgradeangebot.php" & Chr(34), AppWinStyle.NormalNoFocus, False, -1)
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Me.WindowState = FormWindowState.Minimized Then
                Exit Sub
            End If
            Me.WindowState = FormWindowState.Minimized
            Me.Cursor = Cursors.WaitCursor
            DeleteSetting("Operation Center x64 Platform", "Temporary", "Quit_all")
            ' The same executable serves several links; only the switch after the space chooses
            ' the function.
            Dim OCPath As String = My.Application.Info.DirectoryPath & "\" & "OC-all-CPUs-Ext.exe" & " " & "/ascii"
            shell(OCPath, AppWinStyle.NormalNoFocus, False, -1)
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    Private Sub LinkLabel5_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Me.WindowState = FormWindowState.Minimized Then
                Exit Sub
            End If
            If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400800000000105a_00000000cccdc813000000550007800" Then
                msgSE()
                Exit Sub
            End If
            Me.WindowState = FormWindowState.Minimized
            Me.Cursor = Cursors.WaitCursor
            DeleteSetting("Operation Center x64 Platform", "Temporary", "Quit_all")
            Dim OCPath As String = My.Application.Info.DirectoryPath & "\" & "OC-all-CPUs-Ext.exe" & " " & "/eclp"
            shell(OCPath, AppWinStyle.NormalNoFocus, False, -1)
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    Private Sub LinkLabel6_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel6.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Me.WindowState = FormWindowState.Minimized Then
                Exit Sub
            End If
            Me.WindowState = FormWindowState.Minimized
            Me.Cursor = Cursors.WaitCursor
            DeleteSetting("Operation Center x64 Platform", "Temporary", "Quit_all")
            Dim OCPath As String = My.Application.Info.DirectoryPath & "\" & "OC-all-CPUs-Ext.exe" & " " & "/notizzettel"
            shell(OCPath, AppWinStyle.NormalNoFocus, False, -1)
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    Private Sub LinkLabel7_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel7.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Me.WindowState = FormWindowState.Minimized Then
                Exit Sub
            End If
            Me.WindowState = FormWindowState.Minimized
            Me.Cursor = Cursors.WaitCursor
            DeleteSetting("Operation Center x64 Platform", "Temporary", "Quit_all")
            Dim OCPath As String = My.Application.Info.DirectoryPath & "\" & "OC-all-CPUs-Ext.exe" & " " & "/capture"
            Shell(OCPath, AppWinStyle.NormalNoFocus, False, -1)
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    Private Sub LinkLabel8_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel8.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Me.WindowState = FormWindowState.Minimized Then
                Exit Sub
            End If
            If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400800000000105a_00000000cccdc813000000550007800" Then
                msgSE()
                Exit Sub
            End If
            Me.WindowState = FormWindowState.Minimized
            Me.Cursor = Cursors.WaitCursor
            DeleteSetting("Operation Center x64 Platform", "Temporary", "Quit_all")
            Dim OCPath As String = My.Application.Info.DirectoryPath & "\" & "OC-all-CPUs-Ext.exe" & " " & "/color"
            shell(OCPath, AppWinStyle.NormalNoFocus, False, -1)
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    Private Sub LinkLabel12_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel12.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Me.WindowState = FormWindowState.Minimized Then
                Exit Sub
            End If
            If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400800000000105a_00000000cccdc813000000550007800" Then
                msgSE()
                Exit Sub
            End If
            Me.WindowState = FormWindowState.Minimized
            Me.Cursor = Cursors.WaitCursor
            DeleteSetting("Operation Center x64 Platform", "Temporary", "Quit_all")
            Dim OCPath As String = My.Application.Info.DirectoryPath & "\" & "OC-all-CPUs-Ext.exe" & " " & "/textbausteine"
            shell(OCPath, AppWinStyle.NormalNoFocus, False, -1)
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    Private Sub LinkLabel10_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel10.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Me.WindowState = FormWindowState.Minimized Then
                Exit Sub
            End If
            ' A Longer_Timeout of 9 blocks this link, and a notice appears in the language chosen
            ' by lang.Text.
            If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
                If lang.Text = "1" Then
                    MsgBox("The software´s internal access to the Internet is disabled at the moment. You can re-enable it under " & Chr(34) & "Extras - Options - Internet Access" & Chr(34) & ".", MsgBoxStyle.Information, "Determine IP Address and Location")
                Else
                    MsgBox("Der programminterne Internet-Zugriff ist zurzeit deaktiviert. Unter " & Chr(34) & "Extras - Optionen - Internet-Zugriff" & Chr(34) & " können Sie ihn wieder aktivieren.", MsgBoxStyle.Information, "IP-Adresse und Standort ermitteln")
                End If
                Exit Sub
            End If
            Me.WindowState = FormWindowState.Minimized
            Me.Cursor = Cursors.WaitCursor
            ' lang.Text "1" selects the English page; any other value opens the default page.
            If lang.Text = "1" Then
                Shell("explorer.exe " & Chr(34) & "https://www.vendor.example/app/location/?lang=en" & Chr(34), AppWinStyle.NormalNoFocus, False, -1)
            Else
                Shell("explorer.exe " & Chr(34) & "https://www.vendor.example/app/location/" & Chr(34), AppWinStyle.NormalNoFocus, False, -1)
            End If
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

End Class
