' Handles clicks, menu openings, mouse-ups and one-shot timer ticks for the main form's context
' menus and toolbar buttons. Almost every handler first decides which file pane is active by
' testing whether Form2.Fenster.Text is "2", then uses ListView2, Form2.Location_b and
' LastColumn2, or otherwise ListView1, Form2.Location and LastColumn. Many entries only forward to
' the matching main-menu handler, passing Me as sender. Longer jobs are either launched through
' OC-all-CPUs-Ext.exe with a switch, or left in execStr with Timer3 started. Each one-shot timer
' turns itself off before doing its work, so it acts once for each time it is enabled.
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.IO.Compression
Imports System.Drawing.Imaging
Imports System.Security.Cryptography
Imports System.Security.Principal
Imports System.Media
Imports System.Net.Mail

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub SortierenNachToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles SortierenNachToolStripMenuItem.DropDownOpening
        ' On Error Resume Next lets each handler keep going past a failing statement instead of
        ' raising an error dialog.
        On Error Resume Next
        ' All five sort entries are cleared first, so at most one ends up checked; a LastColumn
        ' value outside 0 to 4 leaves none checked.
        NameToolStripMenuItem.Checked = False
        GrößeToolStripMenuItem.Checked = False
        TypToolStripMenuItem.Checked = False
        ZuletztGeändertToolStripMenuItem.Checked = False
        BeschreibungToolStripMenuItem.Checked = False
        If Form2.Fenster.Text = "2" Then
            If LastColumn2 = 0 Then NameToolStripMenuItem.Checked = True
            If LastColumn2 = 1 Then GrößeToolStripMenuItem.Checked = True
            If LastColumn2 = 2 Then TypToolStripMenuItem.Checked = True
            If LastColumn2 = 3 Then ZuletztGeändertToolStripMenuItem.Checked = True
            If LastColumn2 = 4 Then BeschreibungToolStripMenuItem.Checked = True
            ' The description sort entry is usable only while column 4 of the active list is wider
            ' than one pixel, which treats a collapsed column as hidden.
            If ListView2.Columns(4).Width > 1 Then BeschreibungToolStripMenuItem.Enabled = True Else BeschreibungToolStripMenuItem.Enabled = False
        Else
            If LastColumn = 0 Then NameToolStripMenuItem.Checked = True
            If LastColumn = 1 Then GrößeToolStripMenuItem.Checked = True
            If LastColumn = 2 Then TypToolStripMenuItem.Checked = True
            If LastColumn = 3 Then ZuletztGeändertToolStripMenuItem.Checked = True
            If LastColumn = 4 Then BeschreibungToolStripMenuItem.Checked = True
            If ListView1.Columns(4).Width > 1 Then BeschreibungToolStripMenuItem.Enabled = True Else BeschreibungToolStripMenuItem.Enabled = False
        End If
    End Sub

    Private Sub BearbeitenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles BearbeitenToolStripMenuItem1.Click
        On Error Resume Next
        ' The shortcut entries from here on do no work of their own and call the main-menu handler
        ' with the same action.
        BearbeitenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub AttributeÄndernToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AttributeÄndernToolStripMenuItem1.Click
        On Error Resume Next
        AttributeÄndernToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub DuplizierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DuplizierenToolStripMenuItem.Click
        On Error Resume Next
        DuplizierenToolStripMenuItem1_Click(Me, e)
    End Sub

    Private Sub SicherLöschenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles SicherLöschenToolStripMenuItem1.Click
        On Error Resume Next
        SicherLöschenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub OrdnerToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles OrdnerToolStripMenuItem1.Click
        On Error Resume Next
        OrdnerToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub DateiMitEditorToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles DateiMitEditorToolStripMenuItem1.Click
        On Error Resume Next
        DateiMitEditorToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub ZIPArchivToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ZIPArchivToolStripMenuItem1.Click
        On Error Resume Next
        ZIPArchivToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub Timer23_Tick(sender As Object, e As EventArgs) Handles Timer23.Tick
        On Error Resume Next
        ' Disabling first makes this tick fire once; it then opens the folder action.
        Timer23.Enabled = False
        OrdnerToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub VerknüpfungAufDemDesktopErstellenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' The path in column 1 of the selected ListView4 row is copied to the desktop. Dir, with
        ' read-only, hidden and system attributes allowed, gives the bare file name to use as the
        ' target name.
        My.Computer.FileSystem.CopyFile(ListView4.SelectedItems(0).SubItems(1).Text, _
        Microsoft.VisualBasic.FileIO.SpecialDirectories.Desktop & "\" & Dir(ListView4.SelectedItems(0).SubItems(1).Text, vbReadOnly Or vbHidden Or vbSystem))
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub LesezeichenverwaltenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LesezeichenverwaltenToolStripMenuItem.Click
        On Error Resume Next
        LesezeichenVerwaltenToolStripButton_Click(Me, e)
    End Sub

    Private Sub ÖffnenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ÖffnenToolStripMenuItem1.Click
        On Error Resume Next
        ' Nothing is opened when column 1 and the item text are both empty.
        If ListView4.SelectedItems(0).SubItems(1).Text & ListView4.SelectedItems(0).Text = "" Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' The path is wrapped in quotes so that explorer receives a path containing spaces as one
        ' argument.
        Shell("explorer """ & ListView4.SelectedItems(0).SubItems(1).Text & """", vbNormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ÖffnenToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ÖffnenToolStripMenuItem2.Click
        On Error Resume Next
        ListView3_DoubleClick(Me, e)
    End Sub

    Private Sub BereinigenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BereinigenToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        Dim buchstabe As String = ""
        If Form2.Fenster.Text = "2" Then
            ' Only the first character of the pane's location is kept, so for a location of
            ' "D:\Work\" the helper gets "/bereinigenD" with no space.
            buchstabe = Strings.Left(Form2.Location_b.Text, 1)
        Else
            buchstabe = Strings.Left(Form2.Location.Text, 1)
        End If
        ' The command is not run here; it is stored in execStr and Timer3 is started.
        execStr = My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /bereinigen" & buchstabe
        Timer3.Enabled = True
    End Sub

    Private Sub BeschreibungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BeschreibungToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        If Form2.Fenster.Text = "2" Then
            ' Storing 4 in LastColumn2 keeps the check mark shown by
            ' SortierenNachToolStripMenuItem_DropDownOpening in step with the sorter that was just
            ' set.
            LastColumn2 = 4
            ListView2.ListViewItemSorter = New ListViewItemComparer(4)
        Else
            LastColumn = 4
            ListView1.ListViewItemSorter = New ListViewItemComparer(4)
        End If
    End Sub

    Private Sub editDescrLabel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles editDescrLabel.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            ' The active pane is read before hideMenus runs, so the list that gets focus is the
            ' one that was active when the label was clicked.
            Dim w As String = Form2.Fenster.Text
            hideMenus()
            If w = "2" Then ListView2.Focus() Else ListView1.Focus()
            BeschreibungBearbeitenToolStripMenuItem_Click(Me, e)
        End If
    End Sub

    Private Sub Timer24_Tick(sender As Object, e As EventArgs) Handles Timer24.Tick
        On Error Resume Next
        ' Disabling first makes this tick fire once; it then runs the ZIP-archive action.
        Timer24.Enabled = False
        ZIPArchivToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub NeuerTabToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NeuerTabToolStripMenuItem.Click
        On Error Resume Next
        If Form2.Fenster.Text = "2" Then
            ' A new tab opens only when that pane's tab label reads "Tab +".
            If Tab2.Text = "Tab +" Then tab2click()
        Else
            If Tab1.Text = "Tab +" Then tab1click()
        End If
    End Sub

    Private Sub DragDropMenu_LostFocus(sender As Object, e As EventArgs) Handles DragDropMenu.LostFocus
        On Error Resume Next
        ' Turning the timer off and on again restarts its interval, so the drag-drop menu is
        ' hidden one Timer25 interval after the last focus loss rather than right away.
        Timer25.Enabled = False
        Timer25.Enabled = True
    End Sub

    Private Sub Timer25_Tick(sender As Object, e As EventArgs) Handles Timer25.Tick
        On Error Resume Next
        Timer25.Enabled = False
        DragDropMenu.Visible = False
    End Sub

    Private Sub Timer26_Tick(sender As Object, e As EventArgs) Handles Timer26.Tick
        On Error Resume Next
        Timer26.Enabled = False
        ' Feedback_Reminder is reset to 0 before any of the checks below, so it is reset even when
        ' the prompt is skipped. SaveSetting and GetSetting use the per-user Visual Basic settings
        ' store under the application name shown.
        SaveSetting("Operation Center x64 Platform", "Settings", "Feedback_Reminder", 0)
        ' A Longer_Timeout of 9 or a Do_not_ask_for_Feedback of 1 suppresses the prompt entirely.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then Exit Sub
        If GetSetting("Operation Center x64 Platform", "Settings", "Do_not_ask_for_Feedback", 0) = 1 Then Exit Sub
        ' The presence of an is_ws file next to the executable picks a store review prompt.
        ' Without that file the external helper is started with /feedback instead.
        If File.Exists(My.Application.Info.DirectoryPath & "\is_ws") Then
            Dim msgres
            ' Form2.lang.Text "1" selects the English text; any other value gives German.
            If Form2.lang.Text = "1" Then
                msgres = MsgBox("Do you like this program? Support us by leaving a review in the Microsoft Store!", vbOKCancel + vbQuestion, "Review")
            Else
                msgres = MsgBox("Gefällt Ihnen dieses Programm? Unterstützen Sie uns, indem Sie im Microsoft Store eine Bewertung abgeben!", vbOKCancel + vbQuestion, "Bewertung")
            End If
            If msgres = vbOK Then Shell("explorer.exe ""ms-windows-store://review/?productid=YOUR_STORE_PRODUCT_ID""", vbNormalFocus)
        Else
            Me.Cursor = Cursors.WaitCursor
            Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /feedback", vbNormalFocus)
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    Private Sub PrüfenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrüfenToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Dim buchstabe As String = ""
        If Form2.Fenster.Text = "2" Then
            ' The drive letter is the first character of the active location. For "C:\Temp\" the
            ' helper is started as "/checkdriveC".
            buchstabe = Strings.Left(Form2.Location_b.Text, 1)
        Else
            buchstabe = Strings.Left(Form2.Location.Text, 1)
        End If
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /checkdrive" & buchstabe, vbNormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub EntpackenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EntpackenToolStripMenuItem.Click
        On Error Resume Next
        If Form2.Fenster.Text = "2" Then
            ' The archive path is the location joined directly to the selected name, so the
            ' location text is expected to end with a path separator.
            extrahiereZIP(Form2.Location_b.Text & ListView2.SelectedItems(0).Text)
        Else
            extrahiereZIP(Form2.Location.Text & ListView1.SelectedItems(0).Text)
        End If
    End Sub

    Private Sub Mover_Bb_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_Bb.MouseUp
        On Error Resume Next
        ' The mouse-up handlers of all the Mover_ controls below do the same thing: they call
        ' showColorGradientAgain when the mouse is released.
        showColorGradientAgain()
    End Sub

    Private Sub Mover_BL_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_BL.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_BL2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_BL2.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_BL2b_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_BL2b.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_BLb_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_BLb.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_BR_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_BR.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_BR2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_BR2.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_BR2b_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_BR2b.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_BRb_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_BRb.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_L_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_L.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_Lb_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_Lb.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_R_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_R.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_Rb_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_Rb.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_Tb_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_Tb.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_TL_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_TL.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_TL2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_TL2.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_TL2b_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_TL2b.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_TLb_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_TLb.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_TR_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_TR.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_TR2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_TR2.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_TR2b_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_TR2b.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_TRb_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_TRb.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Timer27_Tick(sender As Object, e As EventArgs) Handles Timer27.Tick
        On Error Resume Next
        ' One-shot tick that runs layout1Correction once per enable.
        Timer27.Enabled = False
        layout1Correction()
    End Sub

    Private Sub FreischaltcodekaufenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FreischaltcodekaufenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ' The upgrade branch is taken when either menu entry shows an upgrade caption; otherwise a
        ' plain purchase page opens.
        If (FreischaltcodekaufenToolStripMenuItem1.Text = "&Upgradeangebot") = True Or (FreischaltcodekaufenToolStripMenuItem.Text = "&Upgrade Offer") = True Then
            Me.Cursor = Cursors.WaitCursor
            ' The seed is the sum of the current millisecond, second, day and hour, so two calls
            ' in the same moment produce the same values.
            Randomize(Now.Millisecond + Now.Second + Now.Day + Now.Hour)
            ' Fix(Rnd() * 1000000000) is in 0 to 999999999, so update always has ten digits,
            ' between 2000000000 and 2999999999; Long holds it without overflow.
            Dim update As Long = 2000000000 + Fix(Rnd() * 1000000000)
            ' Three characters are joined: the third digit of update, its last digit and a literal
            ' "1". For update 2123456789 that is "2", "9" and "1", giving 291, and adding 15 makes
            ' sec 306.
            Dim sec = Int(Strings.Right(Strings.Left(update.ToString, 3), 1) & Strings.Right(update.ToString, 1) & "1")
            sec = sec + 15
            If Form2.lang.Text = "1" Then
                ' Both values are passed as query parameters of the page opened through explorer,
                ' in the English or German variant chosen by Form2.lang.
                Shell("explorer ""https://www.brisario.com/operationcenter/upgradeoffer.php?update=" + update.ToString + "&sec=" + sec.ToString + """", vbNormalFocus)
            Else
                Shell("explorer ""https://www.brisario.com/operationcenter/upgradeangebot.php?update=" + update.ToString + "&sec=" + sec.ToString + """", vbNormalFocus)
            End If
            Me.Cursor = Cursors.Arrow
        Else
            Me.Cursor = Cursors.WaitCursor
            If Form2.lang.Text = "1" Then
                Shell("explorer ""https://www.brisario.com/operationcenter/buy.php""", vbNormalFocus)
            Else
                Shell("explorer ""https://www.brisario.com/operationcenter/kaufen.php""", vbNormalFocus)
            End If
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    Private Sub Timer28_Tick(sender As Object, e As EventArgs) Handles Timer28.Tick
        On Error Resume Next
        Timer28.Enabled = False
        ' The alignment action runs on this tick only while its menu entry is enabled.
        If DateifensterAngleichenToolStripMenuItem.Enabled = False Then Exit Sub
        DateifensterAngleichenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub HeaderTitle1_MouseUp(sender As Object, e As MouseEventArgs) Handles HeaderTitle1.MouseUp
        On Error Resume Next
        ' A mouse-up on either header title stops a pending Timer28, so the alignment action does
        ' not run after that release.
        Timer28.Enabled = False
    End Sub

    Private Sub HeaderTitle2_MouseUp(sender As Object, e As MouseEventArgs) Handles HeaderTitle2.MouseUp
        On Error Resume Next
        Timer28.Enabled = False
    End Sub

    Private Sub ToolStripButton22_Click(sender As Object, e As EventArgs) Handles ToolStripButton22.Click
        On Error Resume Next
        Dim fenster = Form2.Fenster.Text
        ' leaveQuickview is 1 only while the menu is hidden, and the active pane is saved
        ' beforehand and written back afterwards. Any change made to Form2.Fenster while the menu
        ' closes therefore does not switch panes.
        leaveQuickview = 1
        SearchMenu.Visible = False
        leaveQuickview = 0
        Form2.Fenster.Text = fenster
        If fenster = "2" Then ListView2.Focus() Else ListView1.Focus()
        SucheMitIndexierung()
    End Sub

    Private Sub InZIPArchivPackenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InZIPArchivPackenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        If Form2.Fenster.Text = "2" Then
            ' Nothing happens without a selection; otherwise the save dialog starts in the active
            ' pane's folder.
            If ListView2.SelectedItems.Count = 0 Then Exit Sub
            SaveFileDialog1.InitialDirectory = Form2.Location_b.Text
        Else
            If ListView1.SelectedItems.Count = 0 Then Exit Sub
            SaveFileDialog1.InitialDirectory = Form2.Location.Text
        End If
        ' Form60 is closed, reinitialised and only then shown modally, so each use starts from
        ' initForm's state.
        Form60.Close()
        Form60.initForm()
        Form60.ShowDialog()
    End Sub

    Private Sub ToolStripButton36_Click(sender As Object, e As EventArgs) Handles ToolStripButton36.Click
        On Error Resume Next
        Dim fenster = Form2.Fenster.Text
        leaveQuickview = 1
        MainMenu.Visible = False
        leaveQuickview = 0
        Form2.Fenster.Text = fenster
        Dim endung As String = ""
        If Form2.Fenster.Text = "2" Then
            ListView2.Focus()
            ' The action needs exactly one selected item that is not a folder under the current
            ' location.
            If ListView2.SelectedItems.Count = 0 Then Exit Sub
            If ListView2.SelectedItems.Count > 1 Then Exit Sub
            If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & ListView2.SelectedItems(0).Text) Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            Dim d2 As Integer
            ' Scanning from the end finds the last dot. For "report.tar.gz" (13 characters) the
            ' dot is at 11, Right takes 13 - 11 = 2 characters, and endung becomes ".gz".
            For d2 = Len(ListView2.SelectedItems(0).Text) To 1 Step -1
                If Strings.Right(Strings.Left(ListView2.SelectedItems(0).Text, d2), 1) = "." Then endung = "." & Strings.Right(ListView2.SelectedItems(0).Text, Len(ListView2.SelectedItems(0).Text) - d2) : Exit For
            Next d2
            ' A name with no dot, or one ending in a dot, yields "" or "." and the action stops
            ' with the cursor restored.
            If endung = "" Or endung = "." Then Me.Cursor = Cursors.Arrow : Exit Sub
10:
            ' Items whose names end with the same extension, ignoring case, are added to the
            ' selection. Nothing already selected is deselected, and folder entries are not
            ' excluded.
            For i = 0 To ListView2.Items.Count - 1
                If LCase(Strings.Right(ListView2.Items(i).Text, Len(endung))) = LCase(endung) Then
                    ListView2.Items(i).Selected = True
                End If
            Next i
        Else
            ListView1.Focus()
            If ListView1.SelectedItems.Count = 0 Then Exit Sub
            If ListView1.SelectedItems.Count > 1 Then Exit Sub
            ' Same steps as the second-pane branch, applied to ListView1 and Form2.Location.
            If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & ListView1.SelectedItems(0).Text) Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            Dim d1 As Integer
            For d1 = Len(ListView1.SelectedItems(0).Text) To 1 Step -1
                If Strings.Right(Strings.Left(ListView1.SelectedItems(0).Text, d1), 1) = "." Then endung = "." & Strings.Right(ListView1.SelectedItems(0).Text, Len(ListView1.SelectedItems(0).Text) - d1) : Exit For
            Next d1
            If endung = "" Or endung = "." Then Me.Cursor = Cursors.Arrow : Exit Sub
20:
            For i = 0 To ListView1.Items.Count - 1
                If LCase(Strings.Right(ListView1.Items(i).Text, Len(endung))) = LCase(endung) Then
                    ListView1.Items(i).Selected = True
                End If
            Next i
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ToolStripButton37_Click(sender As Object, e As EventArgs) Handles ToolStripButton37.Click
        On Error Resume Next
        Dim fenster = Form2.Fenster.Text
        leaveQuickview = 1
        MainMenu.Visible = False
        leaveQuickview = 0
        Form2.Fenster.Text = fenster
        Dim datum As String = ""
        If Form2.Fenster.Text = "2" Then
            ListView2.Focus()
            If ListView2.SelectedItems.Count = 0 Then Exit Sub
            If ListView2.SelectedItems.Count > 1 Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            ' The key is the first eight characters of column 6 of the single selected item.
            datum = Strings.Left(ListView2.SelectedItems(0).SubItems(6).Text, 8)
            ' Each item whose column 6 starts with the same eight characters is added to the
            ' selection; existing selections are kept.
            For i = 0 To ListView2.Items.Count - 1
                If LCase(Strings.Left(ListView2.Items(i).SubItems(6).Text, 8)) = datum Then
                    ListView2.Items(i).Selected = True
                End If
            Next i
        Else
            ListView1.Focus()
            If ListView1.SelectedItems.Count = 0 Then Exit Sub
            If ListView1.SelectedItems.Count > 1 Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            ' Same matching as the second-pane branch, on ListView1.
            datum = Strings.Left(ListView1.SelectedItems(0).SubItems(6).Text, 8)
            For i = 0 To ListView1.Items.Count - 1
                If LCase(Strings.Left(ListView1.Items(i).SubItems(6).Text, 8)) = datum Then
                    ListView1.Items(i).Selected = True
                End If
            Next i
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub DateienVonUSBGerätHerunterladenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DateienVonUSBGerätHerunterladenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Form32.initForm()
        Form32.ShowDialog()
    End Sub

    Private Sub DateilisteExportierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DateilisteExportierenToolStripMenuItem.Click
        On Error Resume Next
        ' The click only restarts Timer29; the export itself runs in Timer29_Tick.
        Timer29.Enabled = False
        Timer29.Enabled = True
    End Sub

    Private Sub Timer29_Tick(sender As Object, e As EventArgs) Handles Timer29.Tick
        On Error Resume Next
        Timer29.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        If Form2.Fenster.Text = "2" Then
            ' The active location is appended directly after /export, and the command is left in
            ' execStr for Timer3 just as in BereinigenToolStripMenuItem_Click.
            execStr = My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /export" & Form2.Location_b.Text
        Else
            execStr = My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /export" & Form2.Location.Text
        End If
        Timer3.Enabled = True
    End Sub

End Class
