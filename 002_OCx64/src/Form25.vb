' Fills the options dialog with localized captions and stored settings each time initForm runs.
' Values come from GetSetting under the "Operation Center x64 Platform" application, mostly its
' "Settings" section, and become list entries, check marks, combo texts and paths. The Form2
' language flag picks English or German text. A file named is_ws beside the executable hides the
' update and license-reset parts. The design name shown at load and the raw second-screen preview
' value are kept in the two fields. At the end Apply is disabled, the first page is selected, the
' plug-in list is rebuilt and Timer1 is started.
Option Explicit On

Partial Public Class Form25
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Design name as ComboBox1 shows it once initForm has applied every refinement, in the current
    ''' language (for example "Dark Grey 2" or "Dunkelgrau 2"), not the German key that is stored.
    ''' </summary>
    Dim oldDesign As String
    ''' <summary>
    ''' Declared without a type, so it is an Object. It holds the raw Preview_on_2nd_Screen value
    ''' (default 0) as read during initForm, before the user can change the matching checked item.
    ''' </summary>
    Dim old2ndScreen

    ''' <summary>
    ''' Each call clears and refills the lists and reloads every control from the stored settings,
    ''' so repeated calls do not duplicate entries. Controls that only some branches touch, such as
    ''' captions set only in English, keep whatever they held before.
    ''' </summary>
    Public Sub initForm()
        ' Any runtime error, for example a stored value that cannot be converted for one of the
        ' numeric comparisons below, moves on to the next statement instead of aborting. The form
        ' still opens, but some controls may keep earlier values.
        On Error Resume Next

        ' ListBox1 holds the page list. When the is_ws file exists the Updates page is left out,
        ' so every later page sits one index lower: Applications is index 1 instead of 2. Page
        ' indexes therefore depend on that file.
        ListBox1.Items.Clear()
        ' Form2.lang.Text "1" selects English text throughout this method; any other value gives
        ' German.
        If Form2.lang.Text = "1" Then
            ListBox1.Items.Add("General")
            ' The same is_ws check also hides CheckBox7, the "also reset the license" option, in
            ' both language branches.
            If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\is_ws") Then
                CheckBox7.Visible = False
            Else
                ListBox1.Items.Add("Updates")
            End If
            ListBox1.Items.Add("Applications")
            ListBox1.Items.Add("Default Settings")
            ListBox1.Items.Add("Internet Access")
            ListBox1.Items.Add("Look & Feel")
            ListBox1.Items.Add("Editor")
            ListBox1.Items.Add("Show Photos")
            ListBox1.Items.Add("Plug-Ins")
            ListBox1.Items.Add("Program Start")
            ListBox1.Items.Add("Language")
        Else
            ListBox1.Items.Add("Allgemein")
            If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\is_ws") Then
                CheckBox7.Visible = False
            Else
                ListBox1.Items.Add("Aktualisierungen")
            End If
            ListBox1.Items.Add("Anwendungen")
            ListBox1.Items.Add("Grundeinstellungen")
            ListBox1.Items.Add("Internet-Zugriff")
            ListBox1.Items.Add("Look & Feel")
            ListBox1.Items.Add("Editor")
            ListBox1.Items.Add("Fotoverwaltung")
            ListBox1.Items.Add("Plug-Ins")
            ListBox1.Items.Add("Programmstart")
            ListBox1.Items.Add("Sprache")
        End If

        ' Design names are stored as German keys. The English branch translates the stored key
        ' into an English list entry. The German branch can show the key directly because its list
        ' uses the same words.
        ComboBox1.Items.Clear()
        If Form2.lang.Text = "1" Then
            ComboBox1.Items.Add("Blue")
            ComboBox1.Items.Add("Amber Monochrome")
            ComboBox1.Items.Add("Green Monochrome")
            ComboBox1.Items.Add("Black Blue")
            ComboBox1.Items.Add("High Contrast")
            ComboBox1.Items.Add("Dark Grey")
            ComboBox1.Items.Add("Dark Grey 2")
            ComboBox1.Items.Add("Light Grey")
            ComboBox1.Items.Add("Dark Blue")
            ComboBox1.Items.Add("Sandstone")
            ComboBox1.Items.Add("White")
            ' Each check re-reads the Design key with "Dunkelgrau" as the default. The checks are
            ' independent Ifs, not ElseIf, so a later match overwrites ComboBox1.Text. With
            ' nothing stored the result is "Dark Grey".
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Then
                ComboBox1.Text = "Blue"
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                ComboBox1.Text = "Black"
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz 2" Then
                ComboBox1.Text = "Black 2"
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz 3" Then
                ComboBox1.Text = "Black 3"
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz 4" Then
                ComboBox1.Text = "Black 4"
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Then
                ComboBox1.Text = "Dark Grey"
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau 2" Then
                ComboBox1.Text = "Dark Grey 2"
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Hellgrau" Then
                ComboBox1.Text = "Light Grey"
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelblau" Then
                ComboBox1.Text = "Dark Blue"
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Sandstein" Then
                ComboBox1.Text = "Sandstone"
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Weiß" Then
                ComboBox1.Text = "White"
            End If

            ' No_Blue_Borders refines the plain design: Dunkelgrau with value 1 is shown as the
            ' second dark grey variant. VB converts the returned string for the numeric
            ' comparison, so a stored "1" matches 1.
            If ComboBox1.Text = "Dark Grey" And GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", "0") = 1 Then
                ComboBox1.Text = "Dark Grey 2"
            End If
            ' Schwarz has four displayed variants chosen by No_Blue_Borders: 0 Black Blue, 1 Amber
            ' Monochrome, 2 Green Monochrome, 3 High Contrast. These checks come after the plain
            ' mapping, so they replace the text it set; for example, Schwarz with 2 ends as Green
            ' Monochrome.
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" And _
                GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", "0") = 0 Then
                ComboBox1.Text = "Black Blue"
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" And _
                GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", "0") = 1 Then
                ComboBox1.Text = "Amber Monochrome"
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" And _
                GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", "0") = 2 Then
                ComboBox1.Text = "Green Monochrome"
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" And _
                GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", "0") = 3 Then
                ComboBox1.Text = "High Contrast"
            End If
            ' The Cancel and Apply captions are assigned only in the English branch.
            Button2.Text = "Cancel"
            Button3.Text = "Apply"
        Else
            ComboBox1.Items.Add("Blau")
            ComboBox1.Items.Add("Bernstein Monochrom")
            ComboBox1.Items.Add("Grün Monochrom")
            ComboBox1.Items.Add("Schwarz-Blau")
            ComboBox1.Items.Add("Hoher Kontrast")
            ComboBox1.Items.Add("Dunkelblau")
            ComboBox1.Items.Add("Dunkelgrau")
            ComboBox1.Items.Add("Dunkelgrau 2")
            ComboBox1.Items.Add("Hellgrau")
            ComboBox1.Items.Add("Sandstein")
            ComboBox1.Items.Add("Weiß")
            ' The stored key goes straight into the combo; "Dunkelgrau" is used when nothing is
            ' stored.
            ComboBox1.Text = GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau")

            ' These are the same No_Blue_Borders refinements as in the English branch, with German
            ' names, applied in the same order so the Schwarz variants win.
            If ComboBox1.Text = "Dunkelgrau" And GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", "0") = 1 Then
                ComboBox1.Text = "Dunkelgrau 2"
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" And _
                GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", "0") = 0 Then
                ComboBox1.Text = "Schwarz-Blau"
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" And _
                GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", "0") = 1 Then
                ComboBox1.Text = "Bernstein Monochrom"
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" And _
                GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", "0") = 2 Then
                ComboBox1.Text = "Grün Monochrom"
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" And _
                GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", "0") = 3 Then
                ComboBox1.Text = "Hoher Kontrast"
            End If
        End If
        ' Captured after all refinements, so oldDesign holds the final displayed variant, such as
        ' "Schwarz-Blau", rather than the raw stored key.
        oldDesign = ComboBox1.Text

        ' The expiry text is built only when Form2.annualLic holds exactly 10 characters.
        ' Otherwise Label23 keeps its current text and visibility.
        If Len(Form2.annualLic.Text) = 10 Then
            If Form2.lang.Text = "1" Then
                Label23.Text = "Your annual license expires on " & Form2.annualLic.Text & ". No automatic renewal."
            Else
                Label23.Text = "Ihre Jahreslizenz endet am " & Form2.annualLic.Text & ". Keine automatische Verlängerung."
            End If
            Label23.Visible = True
        End If

        ' ComboBox5 holds the font choices for file windows, and Font_Name defaults to Segoe UI.
        ' The font panel starts hidden and fontNameChanged is reset to 0 on every call.
        ComboBox5.Items.Clear()
        ComboBox5.Items.Add("Arial")
        ComboBox5.Items.Add("Consolas")
        ComboBox5.Items.Add("Lucida Console")
        ComboBox5.Items.Add("Microsoft Sans Serif")
        ComboBox5.Items.Add("Segoe UI")
        ComboBox5.Items.Add("Verdana")
        ComboBox5.Text = GetSetting("Operation Center x64 Platform", "Settings", "Font_Name", "Segoe UI")
        fontPanel.Visible = False
        fontNameChanged = 0

        ' With Form64.isOn "1" the close symbol goes into Image; otherwise it goes into
        ' BackgroundImage. Both use the picture of Form2.wpanelSym2.
        If Form64.isOn.Text = "1" Then
            closeButton.Image = Form2.wpanelSym2.Image
        Else
            closeButton.BackgroundImage = Form2.wpanelSym2.Image
        End If

        ' Static keeps one ToolTip instance across calls to initForm. Reopening the form therefore
        ' replaces the close button's tooltip text instead of creating another ToolTip each time.
        Static ToolTip1 As New System.Windows.Forms.ToolTip()
        ' ComboBox3 lists the two interface languages, German first, named in the current
        ' language; its text is chosen further down from Boot/Language.
        ComboBox3.Items.Clear()
        If Form2.lang.Text = "1" Then
            ComboBox3.Items.Add("German")
            ComboBox3.Items.Add("English")
            ToolTip1.SetToolTip(Me.closeButton, "Close")
        Else
            ComboBox3.Items.Add("Deutsch")
            ComboBox3.Items.Add("Englisch")
            ToolTip1.SetToolTip(Me.closeButton, "Schließen")
        End If

        ' Finds the separator the system short date uses, so the fixed-format option can be worded
        ' with it. The default "." stays if the string contains only digits.
        Dim dateSeparator As String
        dateSeparator = "."
        Dim allChars As String
        Dim actChar As String
        allChars = Now.ToShortDateString.ToString
        ' Takes character s as the last char of the first s chars and stops at the first one that
        ' is not 0 to 9. For a short date string starting "12/", s = 1 and s = 2 are digits and s
        ' = 3 yields "/".
        For s As Integer = 1 To Len(allChars)
            actChar = Strings.Right(Strings.Left(allChars, s), 1)
            If actChar = "0" Or actChar = "1" Or actChar = "2" Or actChar = "3" Or actChar = "4" _
                    Or actChar = "5" Or actChar = "6" Or actChar = "7" Or actChar = "8" Or actChar = "9" Then
            Else
                dateSeparator = actChar
                Exit For
            End If
        Next
        ' Index 0 follows the system format. Index 1 shows a fixed day-month-year pattern built
        ' with the separator found above, for example DD/MM/YYYY when it is "/".
        ComboBox4.Items.Clear()
        If Form2.lang.Text = "1" Then
            ComboBox4.Items.Add("Use system setting")
            ComboBox4.Items.Add("Show in DD" & dateSeparator & "MM" & dateSeparator & "YYYY format")
        Else
            ComboBox4.Items.Add("Systemeinstellung verwenden")
            ComboBox4.Items.Add("Im Format TT" & dateSeparator & "MM" & dateSeparator & "JJJJ zeigen")
        End If

        ' English captions for all pages. Only this branch assigns them, so in German the controls
        ' keep the text they already have.
        If Form2.lang.Text = "1" Then
            OpenFileDialog1.Title = "Open"
            Me.Text = "Options"
            Button4.Text = "Check for updates now"
            Button5.Text = "Enable"
            Button6.Text = "Disable"
            Button7.Text = "Remove"
            Button8.Text = "Clear Cache"
            Button9.Text = "Restore Default Settings"
            CheckBox1.Text = "Remind searching for updates once a month"
            ' In these captions "&" before a letter marks the keyboard access key, and "&&" shows
            ' a single literal ampersand.
            CheckBox6.Text = "Show &battery status in the header"
            CheckBox5.Text = "Show &year in the header"
            CheckBox3.Text = "&Enable sound"
            CheckBox4.Text = "&Extended acoustic signals"
            CheckBox2.Text = "Acoustic signal on &drag && drop"
            CheckBox7.Text = "&Also reset the license"
            CheckBox8.Text = "&Use Thumbnail Cache"
            CheckBox9.Text = "Use internal editor"
            CheckBox10.Text = "Use internal function"
            CheckBox11.Text = "Use internal FTP client"
            CheckBox12.Text = "&Transparency effect for program windows"
            CheckBox13.Text = "&When inserting an image, also insert a field for the caption"
            CheckBox14.Text = "&Fade-in effect for program windows"
            CheckBox15.Text = "Open and save text-based files in &UTF-8 by default"
            CheckBox16.Text = "Create &backup file when saving (.bak)"
            Label2.Text = "When you select this check box, Operation Center will remind you to " & _
                          "search for updates once a month."
            Label3.Text = "Optimise Internet functionality for:"
            Label5.Text = "The following plug ins are installed:"
            Label6.Text = "Language:"
            Label9.Text = "You can restore the default settings of Operation Center here." & vbCrLf & _
                          "Descriptions, Bookmarks, FTP login details, text modules, notes && to dos will be retained."
            Label10.Text = "You can set individual applications as standard for some functions:"
            Label12.Text = "Use the following application:"
            Label13.Text = "Use the following application:"
            Label14.Text = "Show Photos:"
            Label15.Text = "Use the following application:"
            Label17.Text = "Sie können den Thumbnail-Cache auch direkt in der Fotoverwaltung ein- und ausschalten und leeren. Zum Leeren den Cache dort aus- und danach wieder einschalten."
            Label17.Text = "Note: You can also switch the thumbnail cache on or off and clear it inside the" & vbCrLf & _
                           """Show Photos"" function. To clear switch the cache off then on again there."
            Label18.Text = "Open the following folders on program start:"
            Label19.Text = "Left window:"
            Label20.Text = "Right window:"
            Label21.Text = "Date format:"
            Label22.Text = "Use this font in file windows:"

            ' Link texts are set before the repositioning and the confirm placement below, because
            ' both use the links' widths.
            LinkLabel8.Text = "select"
            LinkLabel9.Text = "select"
            LinkLabel10.Text = "Remember recently opened paths"
            LinkLabel12.Text = "Download Plug-Ins"
            LinkLabel1.Text = "Execute Quick Access when starting Windows"
            LinkLabel2.Text = "Check if a connection to the Internet is etablished"
            LinkLabel3.Text = "Open personal settings folder"
            LinkLabel4.Text = "select"
            LinkLabel5.Text = "select"
            LinkLabel6.Text = "select"
            LinkLabel7.Text = "Load optimal settings for touch operation"
            LinkLabel11.Text = "Font in file windows"

            ' Right-aligns each "select" link with its text box using Left = box left + box width
            ' - link width. A box at 100 that is 300 wide, with a link 40 wide, puts the link at
            ' 360, so both end at 400.
            LinkLabel4.Left = TextBox1.Left + TextBox1.Width - LinkLabel4.Width
            LinkLabel5.Left = TextBox2.Left + TextBox2.Width - LinkLabel5.Width
            LinkLabel6.Left = TextBox3.Left + TextBox3.Width - LinkLabel6.Width
        End If

        ' The controls for the right window's start path are usable only while Form1's
        ' ZweitesDateifensterToolStripMenuItem1 is checked.
        If Form1.ZweitesDateifensterToolStripMenuItem1.Checked = True Then
            Label20.Enabled = True
            TextBox5.Enabled = True
            LinkLabel9.Enabled = True
        Else
            Label20.Enabled = False
            TextBox5.Enabled = False
            LinkLabel9.Enabled = False
        End If

        ' Boot/Language is compared only with "EN". Any other value, including the "DE" default,
        ' shows German.
        If GetSetting("Operation Center x64 Platform", "Boot", "Language", "DE") = "EN" Then
            If Form2.lang.Text = "1" Then
                ComboBox3.Text = "English"
            Else
                ComboBox3.Text = "Englisch"
            End If
        Else
            If Form2.lang.Text = "1" Then
                ComboBox3.Text = "German"
            Else
                ComboBox3.Text = "Deutsch"
            End If
        End If

        ' CheckedListBox1 gets one item per setting, 28 in all. The order is fixed and the same in
        ' both languages, so an item's index identifies its setting: 0 is Show_Hidden and 27 is
        ' Hide_Bit_Mode. Each item is checked exactly when its setting equals 1.
        CheckedListBox1.Items.Clear()

        ' The third GetSetting argument is the value used when the key was never stored. Here it
        ' is 0, so item 0 starts unchecked.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Hidden", 0) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Show hidden files", True)
            Else
                CheckedListBox1.Items.Add("Versteckte Dateien anzeigen", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Show hidden files", False)
            Else
                CheckedListBox1.Items.Add("Versteckte Dateien anzeigen", False)
            End If
        End If

        ' Item 1 has default 1, so it is checked unless Preview_Limit was stored as something
        ' other than 1.
        If GetSetting("Operation Center x64 Platform", "Settings", "Preview_Limit", 1) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Do not show files > 10 MB as preview", True)
            Else
                CheckedListBox1.Items.Add("Dateien > 10 MB nicht als Vorschau anzeigen", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Do not show files > 10 MB as preview", False)
            Else
                CheckedListBox1.Items.Add("Dateien > 10 MB nicht als Vorschau anzeigen", False)
            End If
        End If

        ' Item 2, default 0.
        If GetSetting("Operation Center x64 Platform", "Settings", "Preview_also_unknown", 0) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Also show files with unknown format as preview", True)
            Else
                CheckedListBox1.Items.Add("Auch Dateien mit unbekanntem Format als Vorschau zeigen", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Also show files with unknown format as preview", False)
            Else
                CheckedListBox1.Items.Add("Auch Dateien mit unbekanntem Format als Vorschau zeigen", False)
            End If
        End If

        ' Preview_on_2nd_Screen is read once into old2ndScreen and again to build item 3; both
        ' reads use default 0.
        old2ndScreen = GetSetting("Operation Center x64 Platform", "Settings", "Preview_on_2nd_Screen", 0)
        If GetSetting("Operation Center x64 Platform", "Settings", "Preview_on_2nd_Screen", 0) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Show preview on second screen", True)
            Else
                CheckedListBox1.Items.Add("Vorschau auf zweitem Bildschirm anzeigen", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Show preview on second screen", False)
            Else
                CheckedListBox1.Items.Add("Vorschau auf zweitem Bildschirm anzeigen", False)
            End If
        End If

        ' Item 4, default 1: text-preview character correction is checked when unset.
        If GetSetting("Operation Center x64 Platform", "Settings", "Preview_convert_UTF8", 1) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Correct special characters in text files in the preview", True)
            Else
                CheckedListBox1.Items.Add("Bei Textdateien in der Vorschau Sonderzeichen korrigieren", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Correct special characters in text files in the preview", False)
            Else
                CheckedListBox1.Items.Add("Bei Textdateien in der Vorschau Sonderzeichen korrigieren", False)
            End If
        End If

        ' Items 5 to 12 all default to 0, so they start unchecked until their key is stored as 1.
        ' View_transp (item 6) is the exception, with default 1.
        If GetSetting("Operation Center x64 Platform", "Settings", "Fast_read", 0) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Do not show individual icons (faster)", True)
            Else
                CheckedListBox1.Items.Add("Keine individuellen Icons zeigen (schneller)", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Do not show individual icons (faster)", False)
            Else
                CheckedListBox1.Items.Add("Keine individuellen Icons zeigen (schneller)", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "View_transp", 1) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Fade when viewing images", True)
            Else
                CheckedListBox1.Items.Add("Transparenzeffekt beim Betrachten von Bildern", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Fade when viewing images", False)
            Else
                CheckedListBox1.Items.Add("Transparenzeffekt beim Betrachten von Bildern", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Allow_Single_Selection", 0) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Enable simplified selection of objects", True)
            Else
                CheckedListBox1.Items.Add("Vereinfachte Auswahl von Objekten aktivieren", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Enable simplified selection of objects", False)
            Else
                CheckedListBox1.Items.Add("Vereinfachte Auswahl von Objekten aktivieren", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "High_Contrast", 0) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("High contrast of the title bar of the active file window", True)
            Else
                CheckedListBox1.Items.Add("Hoher Kontrast der Titelleiste des aktiven Dateifensters", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("High contrast of the title bar of the active file window", False)
            Else
                CheckedListBox1.Items.Add("Hoher Kontrast der Titelleiste des aktiven Dateifensters", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Grid_Lines", 0) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Show grid lines in file windows", True)
            Else
                CheckedListBox1.Items.Add("Gitterlinien in Dateifenstern zeigen", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Show grid lines in file windows", False)
            Else
                CheckedListBox1.Items.Add("Gitterlinien in Dateifenstern zeigen", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Larger_Selection", 0) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Extend the selection over the entire line when showing a detailed list", True)
            Else
                CheckedListBox1.Items.Add("Bei detaillierter Liste die Auswahl über die gesamte Zeile erstrecken", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Extend the selection over the entire line when showing a detailed list", False)
            Else
                CheckedListBox1.Items.Add("Bei detaillierter Liste die Auswahl über die gesamte Zeile erstrecken", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Folder_Single_Click", 0) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Open folders with a single click", True)
            Else
                CheckedListBox1.Items.Add("Ordner durch einfachen Klick öffnen", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Open folders with a single click", False)
            Else
                CheckedListBox1.Items.Add("Ordner durch einfachen Klick öffnen", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Show_last_visited_Folder", 0) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Highlight last visited path in bold in the file window", True)
            Else
                CheckedListBox1.Items.Add("Zuletzt besuchten Pfad im Dateifenster fett hervorheben", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Highlight last visited path in bold in the file window", False)
            Else
                CheckedListBox1.Items.Add("Zuletzt besuchten Pfad im Dateifenster fett hervorheben", False)
            End If
        End If

        ' Items 13 (Color_Gradient) and 14 (Move_Resize) default to 1 and start checked when
        ' unset.
        If GetSetting("Operation Center x64 Platform", "Settings", "Color_Gradient", 1) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Color gradient as background of file preview", True)
            Else
                CheckedListBox1.Items.Add("Farbverlauf als Hintergrund der Dateivorschau", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Color gradient as background of file preview", False)
            Else
                CheckedListBox1.Items.Add("Farbverlauf als Hintergrund der Dateivorschau", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Move_Resize", 1) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Move window beyond the left edge of the screen to optimise size", True)
            Else
                CheckedListBox1.Items.Add("Fenster über linken Bildschirmrand hinaus schieben, um Größe zu optimieren", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Move window beyond the left edge of the screen to optimise size", False)
            Else
                CheckedListBox1.Items.Add("Fenster über linken Bildschirmrand hinaus schieben, um Größe zu optimieren", False)
            End If
        End If

        ' Items 15, 16 and 17 default to 0.
        If GetSetting("Operation Center x64 Platform", "Settings", "Auto_Calc_Folder_Sizes", 0) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Automatically calculate the folder sizes when reading a folder", True)
            Else
                CheckedListBox1.Items.Add("Beim Einlesen eines Ordners automatisch die Ordnergrößen berechnen", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Automatically calculate the folder sizes when reading a folder", False)
            Else
                CheckedListBox1.Items.Add("Beim Einlesen eines Ordners automatisch die Ordnergrößen berechnen", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Prevent_Space_Block", 0) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Warn but do not block when not enough disk space is available", True)
            Else
                CheckedListBox1.Items.Add("Warnen, aber nicht blockieren, wenn zu wenig Speicherplatz verfügbar ist", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Warn but do not block when not enough disk space is available", False)
            Else
                CheckedListBox1.Items.Add("Warnen, aber nicht blockieren, wenn zu wenig Speicherplatz verfügbar ist", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Use_PowerShell", 0) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Run the Windows PowerShell on ""Go To - Command Line""", True)
            Else
                CheckedListBox1.Items.Add("Unter ""Wechseln zu - Eingabeaufforderung"" die Windows PowerShell ausführen", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Run the Windows PowerShell on ""Go To - Command Line""", False)
            Else
                CheckedListBox1.Items.Add("Unter ""Wechseln zu - Eingabeaufforderung"" die Windows PowerShell ausführen", False)
            End If
        End If

        ' Items 18, 19 and 20 (Use_Internal_USB, No_Auto_Drive_Update, Internal_Editor) default to
        ' 1.
        If GetSetting("Operation Center x64 Platform", "Settings", "Use_Internal_USB", 1) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Run internal wizard on ""Access to USB Device""", True)
            Else
                CheckedListBox1.Items.Add("Unter ""Zugriff auf USB-Gerät"" internen Assistenten starten", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Run internal wizard on ""Access to USB Device""", False)
            Else
                CheckedListBox1.Items.Add("Unter ""Zugriff auf USB-Gerät"" internen Assistenten starten", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "No_Auto_Drive_Update", 1) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Do not automatically update the drive list in case of lags", True)
            Else
                CheckedListBox1.Items.Add("Die Laufwerksliste bei Verzögerungen nicht automatisch aktualisieren", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Do not automatically update the drive list in case of lags", False)
            Else
                CheckedListBox1.Items.Add("Die Laufwerksliste bei Verzögerungen nicht automatisch aktualisieren", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Internal_Editor", 1) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Control editor selection internally", True)
            Else
                CheckedListBox1.Items.Add("Auswahl des Editors programmintern steuern", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Control editor selection internally", False)
            Else
                CheckedListBox1.Items.Add("Auswahl des Editors programmintern steuern", False)
            End If
        End If

        ' Items 21 to 25 default to 0, item 26 (No_Taskbar_Cover) defaults to 1, and item 27
        ' defaults to 0.
        If GetSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_NoAsking", 0) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Quit the slide show without asking", True)
            Else
                CheckedListBox1.Items.Add("Die Dia-Schau ohne Rückfrage beenden", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Quit the slide show without asking", False)
            Else
                CheckedListBox1.Items.Add("Die Dia-Schau ohne Rückfrage beenden", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Do_not_ask_for_Feedback", 0) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Do not actively ask for feedback on Operation Center", True)
            Else
                CheckedListBox1.Items.Add("Nicht aktiv nach Feedback zu Operation Center fragen", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Do not actively ask for feedback on Operation Center", False)
            Else
                CheckedListBox1.Items.Add("Nicht aktiv nach Feedback zu Operation Center fragen", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Hide_Intro", 0) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Do not show the intro screen when starting Operation Center", True)
            Else
                CheckedListBox1.Items.Add("Nicht den Intro-Bildschirm beim Start von Operation Center zeigen", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Do not show the intro screen when starting Operation Center", False)
            Else
                CheckedListBox1.Items.Add("Nicht den Intro-Bildschirm beim Start von Operation Center zeigen", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "File_Advanced_Options", 0) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Advanced options for Windows shutdown in ""File"" menu", True)
            Else
                CheckedListBox1.Items.Add("Erweiterte Optionen zum Herunterfahren von Windows im Menü ""Datei""", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Advanced options for Windows shutdown in ""File"" menu", False)
            Else
                CheckedListBox1.Items.Add("Erweiterte Optionen zum Herunterfahren von Windows im Menü ""Datei""", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Menu_Full_Width", 0) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Extend the menu bar to the width of the window", True)
            Else
                CheckedListBox1.Items.Add("Die Menuleiste auf die Fensterbreite erstrecken", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Extend the menu bar to the width of the window", False)
            Else
                CheckedListBox1.Items.Add("Die Menuleiste auf die Fensterbreite erstrecken", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "No_Taskbar_Cover", 1) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Do not cover the taskbar in full screen mode", True)
            Else
                CheckedListBox1.Items.Add("Im Vollbild-Modus die Taskleiste nicht überdecken", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Do not cover the taskbar in full screen mode", False)
            Else
                CheckedListBox1.Items.Add("Im Vollbild-Modus die Taskleiste nicht überdecken", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Hide_Bit_Mode", 0) = 1 Then
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Do not show 32 or 64 Bit Mode in title bar", True)
            Else
                CheckedListBox1.Items.Add("32-/64-Bit-Modus nicht in der Titelleiste zeigen", True)
            End If
        Else
            If Form2.lang.Text = "1" Then
                CheckedListBox1.Items.Add("Do not show 32 or 64 Bit Mode in title bar", False)
            Else
                CheckedListBox1.Items.Add("32-/64-Bit-Modus nicht in der Titelleiste zeigen", False)
            End If
        End If

        ' Start folders for the left and right windows; with nothing stored the boxes are set to
        ' empty text.
        TextBox4.Text = GetSetting("Operation Center x64 Platform", "Settings", "Path_Left", "")
        TextBox5.Text = GetSetting("Operation Center x64 Platform", "Settings", "Path_Right", "")

        ' Longer_Timeout values 0, 1, 2 and 9 map to the four entries in order. Any other stored
        ' value matches none of the checks, so no entry text is set.
        ComboBox2.Items.Clear()
        If Form2.lang.Text = "1" Then
            ComboBox2.Items.Add("Normal Internet connections")
            ComboBox2.Items.Add("Slow or mobile Internet connections")
            ComboBox2.Items.Add("Very slow Internet connections")
            ComboBox2.Items.Add("Disable Internet features")
            If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 0 Then
                ComboBox2.Text = "Normal Internet connections"
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 1 Then
                ComboBox2.Text = "Slow or mobile Internet connections"
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 2 Then
                ComboBox2.Text = "Very slow Internet connections"
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
                ComboBox2.Text = "Disable Internet features"
            End If
        Else
            ComboBox2.Items.Add("Normale Internet-Verbindungen")
            ComboBox2.Items.Add("Langsamere oder mobile Internet-Verbindungen")
            ComboBox2.Items.Add("Sehr langsame Internet-Verbindungen")
            ComboBox2.Items.Add("Internet-Funktionen deaktivieren")
            If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 0 Then
                ComboBox2.Text = "Normale Internet-Verbindungen"
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 1 Then
                ComboBox2.Text = "Langsamere oder mobile Internet-Verbindungen"
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 2 Then
                ComboBox2.Text = "Sehr langsame Internet-Verbindungen"
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
                ComboBox2.Text = "Internet-Funktionen deaktivieren"
            End If
        End If

        ' Plain check boxes follow the pattern 1 = checked. Monthly_Updates, Sound, Sound_Ext,
        ' Sound_DragDrop and Editor_Create_Bak_File default to 1, so they start checked when
        ' unset.
        If GetSetting("Operation Center x64 Platform", "Settings", "Monthly_Updates", 1) = 1 Then
            CheckBox1.Checked = True
        Else
            CheckBox1.Checked = False
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Year", 0) = 1 Then
            CheckBox5.Checked = True
        Else
            CheckBox5.Checked = False
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Batt_Status", 0) = 1 Then
            CheckBox6.Checked = True
        Else
            CheckBox6.Checked = False
        End If
        ' An empty Individual_Editor leaves CheckBox9 checked, meaning the internal editor. A
        ' stored path goes into TextBox1 and unchecks it. Photos (TextBox2, CheckBox10) and FTP
        ' (TextBox3, CheckBox11) follow the same rule.
        If GetSetting("Operation Center x64 Platform", "Settings", "Individual_Editor", "") = "" Then
            CheckBox9.Checked = True
        Else
            TextBox1.Text = GetSetting("Operation Center x64 Platform", "Settings", "Individual_Editor", "")
            CheckBox9.Checked = False
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Individual_Fotoverwaltung", "") = "" Then
            CheckBox10.Checked = True
        Else
            TextBox2.Text = GetSetting("Operation Center x64 Platform", "Settings", "Individual_Fotoverwaltung", "")
            CheckBox10.Checked = False
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Individual_FTP", "") = "" Then
            CheckBox11.Checked = True
        Else
            TextBox3.Text = GetSetting("Operation Center x64 Platform", "Settings", "Individual_FTP", "")
            CheckBox11.Checked = False
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 1 Then
            CheckBox3.Checked = True
        Else
            CheckBox3.Checked = False
        End If
        ' This one is inverted: the key stores "no fading" while the box shows fading on. A value
        ' of 1 unchecks CheckBox14, and the default 0 checks it.
        If GetSetting("Operation Center x64 Platform", "Settings", "Main_Windows_no_Fading", 0) = 1 Then
            CheckBox14.Checked = False
        Else
            CheckBox14.Checked = True
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound_Ext", 1) = 1 Then
            CheckBox4.Checked = True
        Else
            CheckBox4.Checked = False
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound_DragDrop", 1) = 1 Then
            CheckBox2.Checked = True
        Else
            CheckBox2.Checked = False
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Main_Windows_transparent", 0) = 1 Then
            CheckBox12.Checked = True
        Else
            CheckBox12.Checked = False
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Editor_Image_Caption", 0) = 1 Then
            CheckBox13.Checked = True
        Else
            CheckBox13.Checked = False
        End If
        ' CheckBox7 is enabled only when the Boot "$$$" value equals this literal exactly. Any
        ' other value, including the GetSetting default, leaves its enabled state as it was.
        If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000105a_00000000ccccc813000000000007800" Then
            CheckBox7.Enabled = True
        End If
        ' Starts at the system-format entry and switches to index 1 when Full_Date is 1. Both
        ' language branches use index 1 because the entries are added in the same order.
        ComboBox4.SelectedIndex = 0
        If GetSetting("Operation Center x64 Platform", "Settings", "Full_Date", 0) = 1 Then
            If Form2.lang.Text = "1" Then
                ComboBox4.SelectedIndex = 1
            Else
                ComboBox4.SelectedIndex = 1
            End If
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Editor_UTF8_as_Default", 0) = 1 Then
            CheckBox15.Checked = True
        Else
            CheckBox15.Checked = False
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Editor_Create_Bak_File", 1) = 1 Then
            CheckBox16.Checked = True
        Else
            CheckBox16.Checked = False
        End If
        ' Also inverted: No_TnCache 1 unchecks the thumbnail cache box, and the default 0 checks
        ' it. thumbCacheUpdate is reset to 0 after the box has been set.
        If GetSetting("Operation Center x64 Platform", "Settings", "No_TnCache", 0) = 1 Then
            CheckBox8.Checked = False
        Else
            CheckBox8.Checked = True
        End If
        thumbCacheUpdate = 0

        ' With is_ws present, LinkLabel1 is hidden and LinkLabel3 takes its vertical position so
        ' no gap remains. Without the file nothing moves.
        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\is_ws") Then
            LinkLabel1.Visible = False
            LinkLabel3.Top = LinkLabel1.Top
        End If

        ' Any Font_Size of 9 or more gives the three lists 9 point; anything lower, including the
        ' default 8, gives 8 point. Font names are kept, with CheckedListBox1 taking ListBox2's
        ' font name.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            ListBox1.Font = New Font(ListBox1.Font.Name, 9)
            ListBox2.Font = New Font(ListBox2.Font.Name, 9)
            CheckedListBox1.Font = New Font(ListBox2.Font.Name, 9)
        Else
            ListBox1.Font = New Font(ListBox1.Font.Name, 8)
            ListBox2.Font = New Font(ListBox2.Font.Name, 8)
            CheckedListBox1.Font = New Font(ListBox2.Font.Name, 8)
        End If


        ' Set after every control has been filled, so any enabling that happened while filling is
        ' undone and Apply starts disabled. Index 0 then opens the General page.
        Button3.Enabled = False
        ListBox1.SelectedIndex = 0

        ' With Form64.isOn "1", the dialog takes Form64's background colour, and every link label
        ' gets the same light colour, RGB 224,224,255, for its normal, active and visited states.
        If Form64.isOn.Text = "1" Then

            Me.BackColor = Form64.BackColor

            LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel3.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel3.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel3.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel4.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel4.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel4.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel5.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel5.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel5.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel6.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel6.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel6.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel7.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel7.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel7.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel8.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel8.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel8.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel9.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel9.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel9.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel10.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel10.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel10.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel11.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel11.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel11.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel12.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel12.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel12.LinkColor = Color.FromArgb(224, 224, 255)

        End If

        ' Confirmation markers start hidden and sit just right of their links using Left = link
        ' left + link width. A link at 20 that is 150 wide puts its marker at 170. This runs after
        ' the English link captions have been set, so their widths are used.
        confirm.Visible = False
        confirm2.Visible = False
        confirm3.Visible = False
        confirm.Left = LinkLabel1.Left + LinkLabel1.Width
        confirm2.Left = LinkLabel10.Left + LinkLabel10.Width
        confirm3.Left = LinkLabel7.Left + LinkLabel7.Width

        ' reloadPlugins is cleared before loadPlugInList rebuilds the plug-in list.
        reloadPlugins = 0
        loadPlugInList()

        ' Timer1 is started last, once all controls hold their loaded values.
        Timer1.Enabled = True

    End Sub

End Class
