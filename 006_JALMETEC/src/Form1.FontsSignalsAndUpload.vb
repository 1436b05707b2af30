' Sets fonts and heights for the navigation, list, header and status controls, and runs the
' startup timer and the upload button. Settings come from the "Operation Center x64 Platform" /
' "Settings" registry section. Shared state sits in Form3 text fields: Fenster.Text selects the
' active list ("2" means ListView2, anything else ListView1), lang.Text selects the message
' language and locationLocal.Text holds the local folder. startExtSignals must run before
' extSignalAuswertung, because for 7000 ms after that call the external sound signals are
' suppressed.
#Region "Imports"
#End Region

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Public Definitions"
#Region "Miscellaneous Definitions"
#End Region
#End Region

#Region "Controls"
#End Region

#Region "Public Functions"
#Region "Miscellaneous Functions"
    ''' <summary>
    ''' f is the requested size. lastFontSize keeps it unclamped. Navigation, header and status
    ''' controls clamp it to 9..11, while both list views use the raw f + 2. Example: f = 14 gives
    ''' nav 11, headers 12, list views 16.
    ''' </summary>
    Public Sub setFontArt(ByVal f)
        On Error Resume Next

        ' An empty Font_Name setting jumps past the custom face, so the list views keep their
        ' current family and oldFont0 stays unchanged.
        Dim customFont As String = GetSetting("Operation Center x64 Platform", "Settings", "Font_Name", "")
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Name", "") = "" Then GoTo weiter1
        ListView1.Font = New Font(customFont, ListView1.Font.Size)
        ListView2.Font = New Font(customFont, ListView2.Font.Size)
        oldFont0 = GetSetting("Operation Center x64 Platform", "Settings", "Font_Name", "")
weiter1:
        Dim unicodePreFont As String = navBaseFontName
        Dim unicodePreFont2 As String = statusBaseFontName
        ' Only these two monospace faces replace the nav/status base fonts. Any other custom face
        ' leaves navBaseFontName and statusBaseFontName in use.
        If customFont = "Consolas" Or customFont = "Lucida Console" Then
            unicodePreFont = customFont
            unicodePreFont2 = customFont
        End If

        lastFontSize = f

        Dim basicFont1, basicFont3
        basicFont1 = f
        basicFont3 = f
        If f < 9 Then f = 9
        If f > 11 Then f = 11

        If basicFont3 > 9 Then basicFont3 = 9

        ' Every drive button and networkLink copies NavCDrv0's family, so NavCDrv0's font decides
        ' the face for all of them.
        NavCDrv0.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv1.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv2.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv3.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv4.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv5.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv6.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv7.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv8.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv9.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv10.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv11.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv12.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv13.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv14.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv15.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv16.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv17.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv18.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv19.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv20.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv21.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv22.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv23.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv24.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv25.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv26.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv27.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv28.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv29.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv30.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv31.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv32.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv33.Font = New Font(NavCDrv0.Font.Name, f)
        networkLink.Font = New Font(NavCDrv0.Font.Name, f)

        ' The list views reuse whatever family they hold at this point, which is the custom face
        ' if it was applied above.
        ListView1.Font = New Font(ListView1.Font.Name, basicFont1 + 2)
        ListView2.Font = New Font(ListView2.Font.Name, basicFont1 + 2)
        ' Form3.iconSizeMeasure gets ListView1's font, so its measurements match the list's
        ' current text size.
        Form3.iconSizeMeasure.Font = ListView1.Font
        ' HeaderTitlePre is set at size f and its height is then copied to both headers, even
        ' though the headers themselves use f + 1.
        Form3.HeaderTitlePre.Font = New Font(HeaderTitle1.Font.Name, f)
        HeaderTitle1.Font = New Font(HeaderTitle1.Font.Name, f + 1)
        HeaderTitle2.Font = New Font(HeaderTitle2.Font.Name, f + 1)
        HeaderTitle1.Height = Form3.HeaderTitlePre.Height
        HeaderTitle2.Height = Form3.HeaderTitlePre.Height

        Status1.Font = New Font(unicodePreFont2, f)
        Status2.Font = New Font(unicodePreFont2, f)
        nav1A.Font = New Font(unicodePreFont, f)
        nav1B.Font = New Font(unicodePreFont, f)
        nav1C.Font = New Font(unicodePreFont, f)
        nav1D.Font = New Font(unicodePreFont, f)
        nav1E.Font = New Font(unicodePreFont, f)
        nav1F.Font = New Font(unicodePreFont, f)
        nav2F.Font = New Font(unicodePreFont, f)
        ' The panels take nav1F's height after its new font is set, so they line up with the
        ' resized navigation row.
        Panel14.Height = nav1F.Height
        Panel15.Height = nav1F.Height
    End Sub

    ''' <summary>
    ''' Deselects the ".." parent entry in the active list, so later file operations act only on
    ''' real entries.
    ''' </summary>
    Public Sub prepareFileOPsMini()
        On Error Resume Next

        If Form3.Fenster.Text = "2" Then
            Dim ZeileMausLokal2 As Integer

            For ZeileMausLokal2 = 0 To ListView2.SelectedItems.Count - 1
                If ListView2.SelectedItems(ZeileMausLokal2).Text = ".." Then
                    ListView2.SelectedItems(ZeileMausLokal2).Selected = False
                End If
            Next
        Else
            Dim ZeileMausLokal2 As Integer

            For ZeileMausLokal2 = 0 To ListView1.SelectedItems.Count - 1
                If ListView1.SelectedItems(ZeileMausLokal2).Text = ".." Then
                    ListView1.SelectedItems(ZeileMausLokal2).Selected = False
                End If
            Next
        End If
    End Sub
#End Region
#End Region

#Region "Form Events"
    ''' <summary>
    ''' Disabling the timer first makes this handler run once. Drives are read only while nav1A is
    ''' hidden.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next

        Timer1.Enabled = False
        If nav1A.Visible = False Then
            Call EinlesenLaufwerke()
            Me.Refresh()
        End If
        ' noRefreshSoundNow is 1 only while EinlesenLocal runs, and is reset to 0 right after.
        noRefreshSoundNow = 1
        Call EinlesenLokal()
        noRefreshSoundNow = 0
        ' A Longer_Timeout value of 9 shows the internet-disabled message in the chosen language
        ' and ends the application. Any other value opens Form2 modally.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
            If Form3.lang.Text = "1" Then
                MsgBox("The software´s internal access to the Internet is disabled at the moment. You can re-enable it under ""Extras - Options - Internet Access"".", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Der programminterne Internet-Zugriff ist zurzeit deaktiviert. Unter ""Extras - Optionen - Internet-Zugriff"" können Sie ihn wieder aktivieren.", MsgBoxStyle.Information, Me.Text)
            End If
            Application.Exit()
        Else
            Form2.ShowDialog()
            ' Form2 hides itself on Ok; Mono then ends the modal loop but leaves this form disabled.
            Me.Enabled = True
        End If
    End Sub
#End Region

#Region "External Signals Memory"
    Public Sub startExtSignals()
        ' Stores the current time as milliseconds since a fixed UTC point. extSignalAuswertung
        ' compares against the same base.
        startExtSignalTimer = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0, 0)).TotalMilliseconds
    End Sub

    ''' <summary>
    ''' Both Sound and Sound_Ext must be nonzero; each defaults to 1. p = 1 starts the helper with
    ''' /msge, p = 0 with /msgf, and any other value does nothing.
    ''' </summary>
    Public Sub extSignalAuswertung(ByVal p)
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 0 Then GoTo finish
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound_Ext", 1) = 0 Then GoTo finish
        ' Example: if startExtSignals ran at T, a call at T + 5000 fails this test, while a call
        ' at T + 8000 launches the helper.
        If startExtSignalTimer + 7000 < (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0, 0)).TotalMilliseconds Then
            If p = 1 Then Shell(My.Application.Info.DirectoryPath + "\" + "OC-all-CPUs-Ext.exe /msge")
            If p = 0 Then Shell(My.Application.Info.DirectoryPath + "\" + "OC-all-CPUs-Ext.exe /msgf")
        End If
finish:
    End Sub
#End Region

#Region "MouseDown Events"
    ''' <summary>
    ''' Handles only the left button. Fenster_Copy records which pane was active when the upload
    ''' started.
    ''' </summary>
    Private Sub buttonUpload_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles buttonUpload.MouseDown
        On Error Resume Next

        If e.Button = MouseButtons.Left Then
            hideMenus()
            Form3.Fenster_Copy.Text = Form3.Fenster.Text
            Dim ZeileMausLokal2 As Integer, nochWas As Integer = 0
            ' Deselects the first ".." entry found and stops looking after it.
            For ZeileMausLokal2 = 0 To ListView1.SelectedItems.Count - 1
                If ListView1.SelectedItems(ZeileMausLokal2).Text = ".." Then
                    ListView1.SelectedItems(ZeileMausLokal2).Selected = False
                    Exit For
                End If
            Next
            For ZeileMausLokal2 = 0 To ListView1.SelectedItems.Count - 1
                ' Builds each path by plain concatenation, so locationLocal.Text must already end
                ' with a separator. Any selected folder blocks the upload.
                If My.Computer.FileSystem.DirectoryExists(Form3.locationLocal.Text + ListView1.SelectedItems(ZeileMausLokal2).Text) Then nochWas = 1
            Next
            ' With nothing selected, the handler returns without any message.
            If ListView1.SelectedItems.Count = 0 Then Exit Sub
            If nochWas = 1 Then
                If Form3.lang.Text = "1" Then
                    MsgBox("Only files can be copied, no folders.", MsgBoxStyle.Information, "Copy")
                Else
                    MsgBox("Es können nur Dateien kopiert werden, keine Ordner.", MsgBoxStyle.Information, "Kopieren")
                End If
            Else
                ' Form6 is prepared with initForm(0) before it is shown modally.
                Form6.initForm(0)
                Form6.ShowDialog()
            End If
        End If
    End Sub
#End Region
End Class
