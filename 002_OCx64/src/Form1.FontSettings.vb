' Applies a chosen text size, and optionally a saved font family, to the main window's controls
' and to a few controls on Form2's default instance. setFontArt is the single entry point. It
' reads Font_Name from the per-user VB settings store and derives three sizes from its argument:
' the raw value, a copy clamped to 9..11 and a copy capped at 9. It then rebuilds each control's
' Font at the matching size. Most controls keep their own family, while numbered series such as
' NavCDrv, Verlauf and taskSel copy the family of their first member. Heights and positions are
' then recomputed from the new fonts, so those layout lines must stay after the font assignments
' they read.
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' f is untyped, so it arrives as Object and every comparison and addition below uses
    ''' late-bound numeric conversion. Three sizes come from it: s keeps the raw value, f is clamped
    ''' to 9..11 and f2 is only capped at 9. A setting of 12 gives s=12, f=11, f2=9, and a setting
    ''' of 8 gives s=8, f=9, f2=8.
    ''' </summary>
    Public Sub setFontArt(f)
        'Schriftart festlegen
        On Error Resume Next
        ' The empty default means no family was saved.
        Dim x As String = GetSetting("Operation Center x64 Platform", "Settings", "Font_Name", "")
        ' With no saved family the four list views keep their current family. Otherwise only their
        ' family changes here; their size is set further down.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Name", "") = "" Then
        Else
            ListView1.Font = New Drawing.Font(x, ListView1.Font.Size)
            ListView2.Font = New Drawing.Font(x, ListView2.Font.Size)
            ListView3.Font = New Drawing.Font(x, ListView3.Font.Size)
            ListView4.Font = New Drawing.Font(x, ListView4.Font.Size)
        End If

        ' Navigation and status fonts fall back to the form's base names unless the saved family
        ' is Consolas or Lucida Console, in which case both groups follow the saved family.
        Dim fontBase As String = navBaseFontName
        Dim statusFontBase As String = statusBaseFontName
        If x = "Consolas" Or x = "Lucida Console" Then
            fontBase = x
            statusFontBase = x
        End If
        ' s and f2 are copied before f is clamped, so they see the caller's raw value.
        Dim s As Object = f
        Dim f2 As Object = f
        If f < 9 Then f = 9
        If f > 11 Then f = 11
        ' f2 has no lower bound, so small settings pass straight through to the controls that use
        ' it.
        If f2 > 9 Then f2 = 9

        ToolStripButton4.Font = New Drawing.Font(ToolStripButton4.Font.Name, f)
        ToolStripButton5.Font = New Drawing.Font(ToolStripButton5.Font.Name, f)
        ToolStripButton6.Font = New Drawing.Font(ToolStripButton6.Font.Name, f)
        ToolStripButton7.Font = New Drawing.Font(ToolStripButton7.Font.Name, f)
        ToolStripButton9.Font = New Drawing.Font(ToolStripButton9.Font.Name, f)

        ToolStripButton12.Font = New Drawing.Font(ToolStripButton12.Font.Name, f)

        ToolStripButton16.Font = New Drawing.Font(ToolStripButton16.Font.Name, f)
        ToolStripButton17.Font = New Drawing.Font(ToolStripButton17.Font.Name, f)

        ToolStripButton22.Font = New Drawing.Font(ToolStripButton22.Font.Name, f)

        ToolStripButton23.Font = New Drawing.Font(ToolStripButton23.Font.Name, f)
        ToolStripButton24.Font = New Drawing.Font(ToolStripButton24.Font.Name, f)
        ToolStripButton25.Font = New Drawing.Font(ToolStripButton25.Font.Name, f)
        ToolStripButton26.Font = New Drawing.Font(ToolStripButton26.Font.Name, f)
        ToolStripButton27.Font = New Drawing.Font(ToolStripButton27.Font.Name, f)
        ToolStripButton28.Font = New Drawing.Font(ToolStripButton28.Font.Name, f)
        ToolStripButton29.Font = New Drawing.Font(ToolStripButton29.Font.Name, f)
        ToolStripButton30.Font = New Drawing.Font(ToolStripButton30.Font.Name, f)
        ToolStripButton31.Font = New Drawing.Font(ToolStripButton31.Font.Name, f)

        ToolStripButton34.Font = New Drawing.Font(ToolStripButton34.Font.Name, f)
        ToolStripButton35.Font = New Drawing.Font(ToolStripButton35.Font.Name, f)

        ToolStripButton36.Font = New Drawing.Font(ToolStripButton36.Font.Name, f)
        ToolStripButton37.Font = New Drawing.Font(ToolStripButton37.Font.Name, f)

        NavCDrv0.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        ' NavCDrv0 keeps its own family, and every later entry copies NavCDrv0's family, so the
        ' whole series ends up in one family.
        NavCDrv1.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv2.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv3.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv4.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv5.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv6.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv7.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv8.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv9.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv10.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv11.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv12.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv13.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv14.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv15.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv16.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv17.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv18.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv19.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv20.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv21.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv22.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv23.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv24.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv25.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv26.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv27.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv28.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv29.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv30.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv31.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv32.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        NavCDrv33.Font = New Drawing.Font(NavCDrv0.Font.Name, f)

        Verlauf0.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        ' As with NavCDrv, Verlauf1 to Verlauf19 take Verlauf0's family.
        Verlauf1.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        Verlauf2.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        Verlauf3.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        Verlauf4.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        Verlauf5.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        Verlauf6.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        Verlauf7.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        Verlauf8.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        Verlauf9.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        Verlauf10.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        Verlauf11.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        Verlauf12.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        Verlauf13.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        Verlauf14.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        Verlauf15.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        Verlauf16.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        Verlauf17.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        Verlauf18.Font = New Drawing.Font(Verlauf0.Font.Name, f)
        Verlauf19.Font = New Drawing.Font(Verlauf0.Font.Name, f)

        ' This button follows the Verlauf series' family rather than its own.
        ToolStripButton39.Font = New Drawing.Font(Verlauf0.Font.Name, f)

        ' Both links take NavCDrv0's family so they match the drive entries.
        USBLink.Font = New Drawing.Font(NavCDrv0.Font.Name, f)
        networkLink.Font = New Drawing.Font(NavCDrv0.Font.Name, f)

        'ToolStrip
        ToolStripButton14.Font = New Drawing.Font(ToolStripButton14.Font.Name, f2)
        ' These toolstrip items and labels use f2, at most 9 points, so they stay small when the
        ' setting is larger while the rest of the form grows.
        ToolStripButton15.Font = New Drawing.Font(ToolStripButton15.Font.Name, f2)
        ToolStripButton2.Font = New Drawing.Font(ToolStripButton2.Font.Name, f2)
        ToolStripLabel1.Font = New Drawing.Font(ToolStripLabel1.Font.Name, f2)
        ToolStripTextBox1.Font = New Drawing.Font(ToolStripTextBox1.Font.Name, f2)
        Label3.Font = New Drawing.Font(Label3.Font.Name, f2)
        ' Form2's copy reads Label3's family after Label3 was rebuilt on the line above.
        Form2.Label3_Copy.Font = New Drawing.Font(Label3.Font.Name, f2)

        Label5.Font = New Drawing.Font(Label5.Font.Name, f2)
        Label6.Font = New Drawing.Font(Label6.Font.Name, f2)
        Label7.Font = New Drawing.Font(Label7.Font.Name, f2)

        ' The layout buttons go back to the clamped size f.
        Layout0ToolStripButton.Font = New Drawing.Font(Layout0ToolStripButton.Font.Name, f)
        Layout1ToolStripButton.Font = New Drawing.Font(Layout1ToolStripButton.Font.Name, f)
        Layout2ToolStripButton.Font = New Drawing.Font(Layout2ToolStripButton.Font.Name, f)
        Layout3ToolStripButton.Font = New Drawing.Font(Layout3ToolStripButton.Font.Name, f)
        Layout4ToolStripButton.Font = New Drawing.Font(Layout4ToolStripButton.Font.Name, f)
        Layout5ToolStripButton.Font = New Drawing.Font(Layout5ToolStripButton.Font.Name, f)

        'View-Menu
        ToolStripButton40.Font = New Drawing.Font(ToolStripButton40.Font.Name, f)
        ToolStripButton41.Font = New Drawing.Font(ToolStripButton41.Font.Name, f)
        ' Form2's measuring control takes Layout5ToolStripButton's family at size f.
        Form2.viewMenuMeasure.Font = New Drawing.Font(Layout5ToolStripButton.Font.Name, f)

        'Taskleiste
        LesezeichenHinzufügenToolStripButton.Font = New Drawing.Font(LesezeichenHinzufügenToolStripButton.Font.Name, f)
        LesezeichenVerwaltenToolStripButton.Font = New Drawing.Font(LesezeichenVerwaltenToolStripButton.Font.Name, f)

        ' Each Fav entry keeps its own family and only changes size.
        Fav0.Font = New Drawing.Font(Fav0.Font.Name, f)
        Fav1.Font = New Drawing.Font(Fav1.Font.Name, f)
        Fav2.Font = New Drawing.Font(Fav2.Font.Name, f)
        Fav3.Font = New Drawing.Font(Fav3.Font.Name, f)
        Fav4.Font = New Drawing.Font(Fav4.Font.Name, f)
        Fav5.Font = New Drawing.Font(Fav5.Font.Name, f)
        Fav6.Font = New Drawing.Font(Fav6.Font.Name, f)
        Fav7.Font = New Drawing.Font(Fav7.Font.Name, f)
        Fav8.Font = New Drawing.Font(Fav8.Font.Name, f)
        Fav9.Font = New Drawing.Font(Fav9.Font.Name, f)
        Fav10.Font = New Drawing.Font(Fav10.Font.Name, f)
        Fav11.Font = New Drawing.Font(Fav11.Font.Name, f)
        Fav12.Font = New Drawing.Font(Fav12.Font.Name, f)
        Fav13.Font = New Drawing.Font(Fav13.Font.Name, f)
        Fav14.Font = New Drawing.Font(Fav14.Font.Name, f)
        Fav15.Font = New Drawing.Font(Fav15.Font.Name, f)
        Fav16.Font = New Drawing.Font(Fav16.Font.Name, f)
        Fav17.Font = New Drawing.Font(Fav17.Font.Name, f)
        Fav18.Font = New Drawing.Font(Fav18.Font.Name, f)
        Fav19.Font = New Drawing.Font(Fav19.Font.Name, f)
        Fav20.Font = New Drawing.Font(Fav20.Font.Name, f)
        Fav21.Font = New Drawing.Font(Fav21.Font.Name, f)
        Fav22.Font = New Drawing.Font(Fav22.Font.Name, f)
        Fav23.Font = New Drawing.Font(Fav23.Font.Name, f)
        Fav24.Font = New Drawing.Font(Fav24.Font.Name, f)
        Fav25.Font = New Drawing.Font(Fav25.Font.Name, f)
        Fav26.Font = New Drawing.Font(Fav26.Font.Name, f)
        Fav27.Font = New Drawing.Font(Fav27.Font.Name, f)
        Fav28.Font = New Drawing.Font(Fav28.Font.Name, f)
        Fav29.Font = New Drawing.Font(Fav29.Font.Name, f)
        Fav30.Font = New Drawing.Font(Fav30.Font.Name, f)
        Fav31.Font = New Drawing.Font(Fav31.Font.Name, f)
        Fav32.Font = New Drawing.Font(Fav32.Font.Name, f)
        Fav33.Font = New Drawing.Font(Fav33.Font.Name, f)
        Fav34.Font = New Drawing.Font(Fav34.Font.Name, f)

        'Statusleiste
        Status1.Font = New Drawing.Font(statusFontBase, f)
        ' Both status labels are built from statusFontBase rather than their current family. Any
        ' saved family other than the two named above therefore resets them to statusBaseFontName.
        Status2.Font = New Drawing.Font(statusFontBase, f)

        'Überschrift alle CPUs
        Form2.HeaderTitlePre.Font = New Drawing.Font(HeaderTitle1.Font.Name, f)
        ' The two header titles are one point larger than Form2.HeaderTitlePre, which gets size f
        ' on the line above.
        HeaderTitle1.Font = New Drawing.Font(HeaderTitle1.Font.Name, f + 1)
        HeaderTitle2.Font = New Drawing.Font(HeaderTitle2.Font.Name, f + 1)

        ' Heights are copied from HeaderTitlePre as it stands after its font was replaced, so both
        ' titles share its height.
        HeaderTitle1.Height = Form2.HeaderTitlePre.Height
        HeaderTitle2.Height = Form2.HeaderTitlePre.Height

        'Einstellungen Lesezeichen
        nav1A.Font = New Drawing.Font(fontBase, f)
        ' The twelve nav buttons use fontBase, so they switch to Consolas or Lucida Console when
        ' either is saved and otherwise to navBaseFontName.
        nav1B.Font = New Drawing.Font(fontBase, f)
        nav1C.Font = New Drawing.Font(fontBase, f)
        nav1D.Font = New Drawing.Font(fontBase, f)
        nav1E.Font = New Drawing.Font(fontBase, f)
        nav1F.Font = New Drawing.Font(fontBase, f)
        nav2A.Font = New Drawing.Font(fontBase, f)
        nav2B.Font = New Drawing.Font(fontBase, f)
        nav2C.Font = New Drawing.Font(fontBase, f)
        nav2D.Font = New Drawing.Font(fontBase, f)
        nav2E.Font = New Drawing.Font(fontBase, f)
        nav2F.Font = New Drawing.Font(fontBase, f)
        ' Both panels take nav1F's height after the nav buttons' fonts are rebuilt.
        Panel14.Height = nav1F.Height
        Panel15.Height = nav1F.Height


        'Lesezeichen alle CPUs
        ListView1.Font = New Drawing.Font(ListView1.Font.Name, s + 2)
        ' ListView1 and ListView2 use s, the unclamped size plus 2, while ListView3 and ListView4
        ' use the clamped f plus 2. A setting of 14 gives 16 for the first two and 13 for the
        ' other two. The family is the one set from Font_Name at the start.
        ListView2.Font = New Drawing.Font(ListView2.Font.Name, s + 2)
        ListView3.Font = New Drawing.Font(ListView3.Font.Name, f + 2)
        ListView4.Font = New Drawing.Font(ListView4.Font.Name, f + 2)
        ' Form2.iconSizeMeasure shares ListView1's font object after its rebuild.
        Form2.iconSizeMeasure.Font = ListView1.Font

        'Schnellansicht
        Label1.Font = New Drawing.Font(Fav34.Font.Name, (f + 6), FontStyle.Bold)
        ' Label8 and the labels below are one point larger than f and keep their own families.
        ' Label1 above is bold at f+6 in Fav34's family, for example 17 points when f is 11.
        Label8.Font = New Drawing.Font(Label8.Font.Name, f + 1)
        editDescrLabel.Font = New Drawing.Font(editDescrLabel.Font.Name, f + 1)
        sizeNotice.Font = New Drawing.Font(sizeNotice.Font.Name, f + 1)
        Label9.Font = New Drawing.Font(Label9.Font.Name, f + 1)
        Label11.Font = New Drawing.Font(Label11.Font.Name, f + 1)
        ' quickviewPre on Form2 shares Label1's new bold font.
        Form2.quickviewPre.Font = Label1.Font

        ' All six task selectors take taskSel0's family at f+1.
        taskSel0.Font = New Drawing.Font(taskSel0.Font.Name, f + 1)
        taskSel1.Font = New Drawing.Font(taskSel0.Font.Name, f + 1)
        taskSel2.Font = New Drawing.Font(taskSel0.Font.Name, f + 1)
        taskSel3.Font = New Drawing.Font(taskSel0.Font.Name, f + 1)
        taskSel4.Font = New Drawing.Font(taskSel0.Font.Name, f + 1)
        taskSel5.Font = New Drawing.Font(taskSel0.Font.Name, f + 1)
        ' Each selector is placed below the previous one, which has already moved, with a step of
        ' 1.4 times its height. The result is rounded into the integer Top. With taskSel0.Top 10
        ' and a height of 20, taskSel1.Top becomes 38 and taskSel2.Top becomes 66.
        taskSel1.Top = taskSel0.Top + taskSel0.Height * 1.4
        taskSel2.Top = taskSel1.Top + taskSel1.Height * 1.4
        taskSel3.Top = taskSel2.Top + taskSel2.Height * 1.4
        taskSel4.Top = taskSel3.Top + taskSel3.Height * 1.4
        taskSel5.Top = taskSel4.Top + taskSel4.Height * 1.4
        ' Both quick selectors share qTaskSel0's family at f+1.
        qTaskSel0.Font = New Drawing.Font(qTaskSel0.Font.Name, f + 1)
        qTaskSel1.Font = New Drawing.Font(qTaskSel0.Font.Name, f + 1)
        qTaskSel1.Left = qTaskSel0.Left + qTaskSel0.Width + Fix(qTaskSel1.Width * 0.33)

        ' RichTextBox1 reads Label8's size after it was set, so it ends at f+2. DataGridView1
        ' follows Label1 at f+6. Both depend on those labels being updated first.
        RichTextBox1.Font = New Drawing.Font(RichTextBox1.Font.Name, Label8.Font.Size + 1)
        DataGridView1.Font = New Drawing.Font(DataGridView1.Font.Name, Label1.Font.Size)
        ' qTaskSel1 starts after qTaskSel0 with a gap equal to qTaskSel0's left offset. A Left of
        ' 8 and a Width of 100 give 116.
        qTaskSel1.Left = qTaskSel0.Left * 2 + qTaskSel0.Width

        ' Label9 goes below sizeNotice with a gap equal to its own height, using heights as they
        ' stand after the font changes above.
        Label9.Top = sizeNotice.Top + sizeNotice.Height + Label9.Height

        ' Fix truncates the 1.8 spacing. With Label9.Top 200, a height of 15 gives 227 and a
        ' height of 16 gives 228, since 28.8 becomes 28.
        Label11.Top = (Label9.Top + Fix(Label9.Height * 1.8))
    End Sub

End Class
