' Writes every option of the settings dialog to the per-user Visual Basic registry store under the
' "Operation Center x64 Platform" name, and pushes part of the new state straight onto the main
' window Form1. Apply first resets a block of boolean flags to 0. It then raises to 1 each flag
' whose German or English label is checked in CheckedListBox1, and later reads some of those keys
' back to update the list views, the title bar and the panels. Other controls map to further keys,
' and some of them express their default value by deleting the key. Changes to the design, the
' language or window transparency, or switching off the second-screen preview, set a restart flag:
' with it the method only writes Temporary keys and re-arms Form1.Timer38, and without it the
' method applies thumbnail, plugin, full-screen and font changes in place and disables Button3.
Imports System.IO
Partial Public Class Form25
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Apply reads the form's controls together with the class-level values oldDesign,
    ''' old2ndScreen, thumbCacheUpdate, reloadPlugins and fontNameChanged. Its effects are registry
    ''' writes under the Settings, Boot and Temporary sections, property changes on Form1, and an
    ''' optional rewrite of OC-all-CPUs.inf in the application folder.
    ''' </summary>
    Sub Apply()
        ' Any statement that raises an error is skipped and execution continues with the next one.
        ' For example, DeleteSetting on a key that does not exist raises an error, and that error
        ' does not stop the method.
        On Error Resume Next
        ' Each flag is forced to 0 before the loop, because the loop only ever writes 1. Without
        ' this reset, an option that was switched on once could never be stored as off again, so
        ' this block must stay ahead of the loop. Editor_UTF8_as_Default and
        ' Editor_Create_Bak_File are reset here too and are written again further down from
        ' CheckBox15 and CheckBox16.
        SaveSetting("Operation Center x64 Platform", "Settings", "Fast_read", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Show_Hidden", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "File_Advanced_Options", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Hide_Intro", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "View_transp", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Allow_Single_Selection", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "High_Contrast", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Grid_Lines", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Larger_Selection", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Folder_Single_Click", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Show_last_visited_Folder", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Color_Gradient", 0) 'Standard = 0
        SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Limit", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Preview_also_unknown", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Preview_on_2nd_Screen", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Preview_convert_UTF8", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Move_Resize", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Auto_Calc_Folder_Sizes", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Prevent_Space_Block", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Use_PowerShell", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Use_Internal_USB", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "No_Auto_Drive_Update", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Internal_Editor", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_NoAsking", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Do_not_ask_for_Feedback", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Menu_Full_Width", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "No_Taskbar_Cover", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Hide_Bit_Mode", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Editor_UTF8_as_Default", 0)
        SaveSetting("Operation Center x64 Platform", "Settings", "Editor_Create_Bak_File", 0)


        '################################################################
        Dim restart As Integer = 0
        ' Show_Menu_always_changed becomes 1 only when the Show_Menu_always key already reads 1.
        ' This method reads that key but never writes it.
        Dim Show_Menu_always_changed As Integer = 0
        ' Every checked item is compared by its exact display text, first against the German
        ' labels and then against the English ones, so both language versions of the list drive
        ' the same keys. An item whose text differs by a single character matches nothing, and its
        ' key keeps the 0 written above. With no items checked the loop body never runs and every
        ' flag stays 0.
        For i As Integer = 0 To CheckedListBox1.CheckedItems.Count - 1
            If CheckedListBox1.CheckedItems.Item(i).ToString = "Versteckte Dateien anzeigen" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Show_Hidden", 1)
            End If
            If CheckedListBox1.CheckedItems.Item(i).ToString = "Dateien > 10 MB nicht als Vorschau anzeigen" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Limit", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Auch Dateien mit unbekanntem Format als Vorschau zeigen" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Preview_also_unknown", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Vorschau auf zweitem Bildschirm anzeigen" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Preview_on_2nd_Screen", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Bei Textdateien in der Vorschau Sonderzeichen korrigieren" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Preview_convert_UTF8", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Keine individuellen Icons zeigen (schneller)" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Fast_read", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Transparenzeffekt beim Betrachten von Bildern" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "View_transp", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Vereinfachte Auswahl von Objekten aktivieren" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Allow_Single_Selection", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Hoher Kontrast der Titelleiste des aktiven Dateifensters" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "High_Contrast", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Gitterlinien in Dateifenstern zeigen" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Grid_Lines", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Bei detaillierter Liste die Auswahl über die gesamte Zeile erstrecken" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Larger_Selection", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Ordner durch einfachen Klick öffnen" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Folder_Single_Click", 1)
            End If


            If CheckedListBox1.CheckedItems.Item(i).ToString = "Zuletzt besuchten Pfad im Dateifenster fett hervorheben" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Show_last_visited_Folder", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Farbverlauf als Hintergrund der Dateivorschau" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Color_Gradient", 1)
            End If


            If CheckedListBox1.CheckedItems.Item(i).ToString = "Fenster über linken Bildschirmrand hinaus schieben, um Größe zu optimieren" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Move_Resize", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Beim Einlesen eines Ordners automatisch die Ordnergrößen berechnen" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Auto_Calc_Folder_Sizes", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Warnen, aber nicht blockieren, wenn zu wenig Speicherplatz verfügbar ist" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Prevent_Space_Block", 1)
            End If

            ' A doubled quote inside the literal stands for one quote character, so the item text
            ' must contain the quoted menu path, quotes included, exactly as written.
            If CheckedListBox1.CheckedItems.Item(i).ToString = "Unter ""Wechseln zu - Eingabeaufforderung"" die Windows PowerShell ausführen" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Use_PowerShell", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Unter ""Zugriff auf USB-Gerät"" internen Assistenten starten" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Use_Internal_USB", 1)
            End If


            If CheckedListBox1.CheckedItems.Item(i).ToString = "Die Laufwerksliste bei Verzögerungen nicht automatisch aktualisieren" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "No_Auto_Drive_Update", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Auswahl des Editors programmintern steuern" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Internal_Editor", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Die Dia-Schau ohne Rückfrage beenden" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_NoAsking", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Nicht aktiv nach Feedback zu Operation Center fragen" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Do_not_ask_for_Feedback", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Nicht den Intro-Bildschirm beim Start von Operation Center zeigen" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Hide_Intro", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Die Menuleiste auf die Fensterbreite erstrecken" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Menu_Full_Width", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Im Vollbild-Modus die Taskleiste nicht überdecken" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "No_Taskbar_Cover", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "32-/64-Bit-Modus nicht in der Titelleiste zeigen" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Hide_Bit_Mode", 1)
            End If


            If CheckedListBox1.CheckedItems.Item(i).ToString = "Erweiterte Optionen zum Herunterfahren von Windows im Menü ""Datei""" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "File_Advanced_Options", 1)
            End If


            '###############################################################
            'English
            If CheckedListBox1.CheckedItems.Item(i).ToString = "Show hidden files" Then
                ' This English block mirrors the German one above and writes the same keys. For
                ' example, "Show hidden files" and "Versteckte Dateien anzeigen" both set
                ' Show_Hidden, so the result does not depend on which language filled the list.
                SaveSetting("Operation Center x64 Platform", "Settings", "Show_Hidden", 1)
            End If
            If CheckedListBox1.CheckedItems.Item(i).ToString = "Do not show files > 10 MB as preview" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Limit", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Also show files with unknown format as preview" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Preview_also_unknown", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Show preview on second screen" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Preview_on_2nd_Screen", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Correct special characters in text files in the preview" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Preview_convert_UTF8", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Do not show individual icons (faster)" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Fast_read", 1)
            End If

            ' The English label for View_transp is worded differently from the German one, but it
            ' targets the same key. Changing either label text requires changing the list item
            ' text to match.
            If CheckedListBox1.CheckedItems.Item(i).ToString = "Fade when viewing images" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "View_transp", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Enable simplified selection of objects" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Allow_Single_Selection", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "High contrast of the title bar of the active file window" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "High_Contrast", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Show grid lines in file windows" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Grid_Lines", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Extend the selection over the entire line when showing a detailed list" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Larger_Selection", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Open folders with a single click" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Folder_Single_Click", 1)
            End If


            If CheckedListBox1.CheckedItems.Item(i).ToString = "Highlight last visited path in bold in the file window" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Show_last_visited_Folder", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Color gradient as background of file preview" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Color_Gradient", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Move window beyond the left edge of the screen to optimise size" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Move_Resize", 1)
            End If


            If CheckedListBox1.CheckedItems.Item(i).ToString = "Automatically calculate the folder sizes when reading a folder" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Auto_Calc_Folder_Sizes", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Warn but do not block when not enough disk space is available" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Prevent_Space_Block", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Run the Windows PowerShell on ""Go To - Command Line""" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Use_PowerShell", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Run internal wizard on ""Access to USB Device""" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Use_Internal_USB", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Do not automatically update the drive list in case of lags" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "No_Auto_Drive_Update", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Control editor selection internally" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Internal_Editor", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Quit the slide show without asking" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_NoAsking", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Do not actively ask for feedback on Operation Center" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Do_not_ask_for_Feedback", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Do not show the intro screen when starting Operation Center" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Hide_Intro", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Extend the menu bar to the width of the window" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Menu_Full_Width", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Do not cover the taskbar in full screen mode" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "No_Taskbar_Cover", 1)
            End If

            If CheckedListBox1.CheckedItems.Item(i).ToString = "Do not show 32 or 64 Bit Mode in title bar" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Hide_Bit_Mode", 1)
            End If


            If CheckedListBox1.CheckedItems.Item(i).ToString = "Advanced options for Windows shutdown in ""File"" menu" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "File_Advanced_Options", 1)
            End If


            '###############################################################
        Next

        'Menu always visible
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 Then Show_Menu_always_changed = 1
        ' When GanzerBildschirmToolStripMenuItem is unchecked, MenuStrip0 visibility follows the
        ' stored Show_Menu_always value. When that item is checked, the menu strip is left as it
        ' is.
        If Form1.GanzerBildschirmToolStripMenuItem.Checked = False Then
            If Show_Menu_always_changed = 1 Then
                Form1.MenuStrip0.Visible = True
            Else
                Form1.MenuStrip0.Visible = False
            End If
        End If


        'Pfad links
        DeleteSetting("Operation Center x64 Platform", "Settings", "Path_Left")
        ' Both path keys are removed first and written back only for non-empty text. Clearing
        ' TextBox4 or TextBox5 therefore leaves no Path_Left or Path_Right key at all, rather than
        ' a key holding an empty string.
        DeleteSetting("Operation Center x64 Platform", "Settings", "Path_Right")
        If Len(TextBox4.Text) > 0 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Path_Left", TextBox4.Text)
        End If
        If Len(TextBox5.Text) > 0 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Path_Right", TextBox5.Text)
        End If

        'Timeout
        'DE
        If ComboBox2.Text = "Normale Internet-Verbindungen" Then DeleteSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout")
        ' Longer_Timeout encodes the connection type: no key for normal connections, 1 for slow or
        ' mobile, 2 for very slow, and 9 for disabled internet features. ComboBox2 text matching
        ' none of the eight labels leaves the stored value unchanged.
        If ComboBox2.Text = "Langsamere oder mobile Internet-Verbindungen" Then SaveSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 1)
        If ComboBox2.Text = "Sehr langsame Internet-Verbindungen" Then SaveSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 2)
        If ComboBox2.Text = "Internet-Funktionen deaktivieren" Then SaveSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 9)

        'EN
        If ComboBox2.Text = "Normal Internet connections" Then DeleteSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout")
        ' The English labels produce the same four outcomes as the German ones above.
        If ComboBox2.Text = "Slow or mobile Internet connections" Then SaveSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 1)
        If ComboBox2.Text = "Very slow Internet connections" Then SaveSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 2)
        If ComboBox2.Text = "Disable Internet features" Then SaveSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 9)


        'Design
        Dim newcolor As String
        ' newcolor starts as the visible combo text and is reduced step by step to the name stored
        ' under Design.
        newcolor = ComboBox1.Text
        ' When Form2.lang.Text is "1", the same test that selects the English restart message
        ' below, English design names are turned into their German counterparts. Every check below
        ' and the stored Design value use the German names. Names not in this list pass through
        ' unchanged.
        If Form2.lang.Text = "1" Then
            If newcolor = "Black" Then newcolor = "Schwarz"
            If newcolor = "Black Blue" Then newcolor = "Schwarz-Blau"
            If newcolor = "Amber Monochrome" Then newcolor = "Bernstein Monochrom"
            If newcolor = "Green Monochrome" Then newcolor = "Grün Monochrom"
            If newcolor = "Blue" Then newcolor = "Blau"
            If newcolor = "Dark Blue" Then newcolor = "Dunkelblau"
            If newcolor = "High Contrast" Then newcolor = "Hoher Kontrast"
            If newcolor = "Light Grey" Then newcolor = "Hellgrau"
            If newcolor = "Dark Grey" Then newcolor = "Dunkelgrau"
            If newcolor = "Dark Grey 2" Then newcolor = "Dunkelgrau 2"
            If newcolor = "Sandstone" Then newcolor = "Sandstein"
            If newcolor = "White" Then newcolor = "Weiß"
        End If
        ' Four designs are stored as a base design plus a border mode in No_Blue_Borders: "Grün
        ' Monochrom" gives 2, "Hoher Kontrast" gives 3, and "Dunkelgrau 2" and "Bernstein
        ' Monochrom" give 1. The base is "Dunkelgrau" for "Dunkelgrau 2" and "Schwarz" for the
        ' other three. Example: English "Green Monochrome" becomes "Grün Monochrom", writes
        ' No_Blue_Borders 2, and is saved as Design "Schwarz".
        If newcolor = "Dunkelgrau 2" Or newcolor = "Bernstein Monochrom" Or newcolor = "Grün Monochrom" Or newcolor = "Hoher Kontrast" Then
            If newcolor = "Grün Monochrom" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 2)
            ElseIf newcolor = "Hoher Kontrast" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 3)
            Else
                SaveSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 1)
            End If
            If newcolor = "Dunkelgrau 2" Then
                newcolor = "Dunkelgrau"
            Else
                newcolor = "Schwarz"
            End If
        Else
            ' Any other design removes No_Blue_Borders, so moving from one of the four variants
            ' back to a plain design also clears the border mode.
            DeleteSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders")
        End If
        ' "Schwarz-Blau" goes through the Else branch above, so No_Blue_Borders is deleted, and it
        ' is then saved under Design as "Schwarz".
        If newcolor = "Schwarz-Blau" Then newcolor = "Schwarz"
        SaveSetting("Operation Center x64 Platform", "Settings", "Design", newcolor)

        'Schriftart
        SaveSetting("Operation Center x64 Platform", "Settings", "Font_Name", ComboBox5.Text)
        ' Color_Gradient was written earlier in this method. When it reads 0, wavePanel takes over
        ' Panel27's background colour straight away.
        If GetSetting("Operation Center x64 Platform", "Settings", "Color_Gradient", 1) = 0 Then
            Form1.wavePanel.BackColor = Form1.Panel27.BackColor
        End If

        'Neustart aktualisieren
        If ComboBox1.Text <> oldDesign Then
            Dim isRunning As Integer = 0
            ' The process list is scanned for a process whose lower-cased name equals "velletec",
            ' and the scan stops at the first match. Only then is Temporary/Restart_VELLETEC set
            ' to 1; otherwise that key is not touched.
            Dim p() As System.Diagnostics.Process = System.Diagnostics.Process.GetProcesses
            For Each proc In p
                If LCase(proc.ProcessName) = "velletec" Then
                    isRunning = 1
                    Exit For
                End If
            Next
            restart = 1
            If isRunning = 1 Then SaveSetting("Operation Center x64 Platform", "Temporary", "Restart_VELLETEC", 1)

        End If
        ' Only switching the second-screen preview off forces a restart. When old2ndScreen was 1
        ' and the stored value now differs, restart is set and Show_2nd_Screen_Help is deleted.
        ' Switching it on from 0 does not set restart here.
        If old2ndScreen <> GetSetting("Operation Center x64 Platform", "Settings", "Preview_on_2nd_Screen", 0) Then
            If old2ndScreen = 1 Then
                restart = 1
                DeleteSetting("Operation Center x64 Platform", "Settings", "Show_2nd_Screen_Help")
            End If
        End If


        ' These checkboxes each store an explicit 1 or 0, never a deleted key.
        If Me.CheckBox1.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Monthly_Updates", 1)
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Monthly_Updates", 0)
        End If
        If Me.CheckBox3.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Sound", 1)
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Sound", 0)
        End If

        ' CheckBox14 is inverted: checked stores Main_Windows_no_Fading 0, and unchecked stores 1.
        If Me.CheckBox14.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Main_Windows_no_Fading", 0)
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Main_Windows_no_Fading", 1)
        End If

        If Me.CheckBox4.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Sound_Ext", 1)
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Sound_Ext", 0)
        End If

        If Me.CheckBox2.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Sound_DragDrop", 1)
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Sound_DragDrop", 0)
        End If

        If Me.CheckBox5.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Show_Year", 1)
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Show_Year", 0)
        End If

        If Me.CheckBox6.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Show_Batt_Status", 1)
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Show_Batt_Status", 0)
        End If


        ' Grid lines and full-row selection are applied to both Form1 list views by reading back
        ' the keys the loop just wrote, so these two options show without a restart.
        If GetSetting("Operation Center x64 Platform", "Settings", "Grid_Lines", 0) = 1 Then
            Form1.ListView1.GridLines = True
            Form1.ListView2.GridLines = True
        Else
            Form1.ListView1.GridLines = False
            Form1.ListView2.GridLines = False
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Larger_Selection", 0) = 1 Then
            Form1.ListView1.FullRowSelect = True
            Form1.ListView2.FullRowSelect = True
        Else
            Form1.ListView1.FullRowSelect = False
            Form1.ListView2.FullRowSelect = False
        End If

        'Titelleiste anpassen
        If Form2.lang.Text = "1" Then
            If Environment.Is64BitProcess = True Then
                Form1.Label2.Text = "Operation Center [64 Bit Mode]"
            Else
                Form1.Label2.Text = "Operation Center [32 Bit Mode]"
            End If
        Else
            If Environment.Is64BitProcess = True Then
                Form1.Label2.Text = "Operation Center [64-Bit-Modus]"
            Else
                Form1.Label2.Text = "Operation Center [32-Bit-Modus]"
            End If
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Hide_Bit_Mode", 0) = 1 Then
            Form1.Label2.Text = "Operation Center"
        End If

        'Jahreszahl aktivieren/deaktivieren
        If CheckBox5.Checked = True Or CheckBox6.Checked = True Then
            If CheckBox5.Checked = True Then
                Form1.Jahreszahl.Cursor = Cursors.Hand
            Else
                Form1.Jahreszahl.Cursor = Cursors.Default
            End If
            If Form1.GanzerBildschirmToolStripMenuItem.Checked = False Then
                Form1.Jahreszahl.Visible = True
            Else
                Form1.Jahreszahl.Visible = False
            End If
        Else
            Form1.Jahreszahl.Visible = False
        End If

        '######################################
        'Sprache
        Dim giveLanguage As Integer = 0
        ' The old language is read before the new one is written, so that a change can be
        ' detected; "DE" is assumed when the key is missing. Any ComboBox3 text other than
        ' "English" or "Englisch" selects German. A change sets both restart and giveLanguage, and
        ' giveLanguage triggers the OC-all-CPUs.inf rewrite further down.
        Dim oldLanguage As String = GetSetting("Operation Center x64 Platform", "Boot", "Language", "DE")
        If ComboBox3.Text = "English" Or ComboBox3.Text = "Englisch" Then
            SaveSetting("Operation Center x64 Platform", "Boot", "Language", "EN")
            If oldLanguage <> "EN" Then
                restart = 1
                giveLanguage = 1
            End If
        Else
            SaveSetting("Operation Center x64 Platform", "Boot", "Language", "DE")
            If oldLanguage <> "DE" Then
                restart = 1
                giveLanguage = 1
            End If
        End If

        'Farbverlauf
        If GetSetting("Operation Center x64 Platform", "Settings", "Color_Gradient", 0) = 1 Then
            ' Color_Gradient is read again here. A value of 1 redraws the gradient through
            ' Form1.showColorGradientAgain, and 0 removes Panel27's background image.
            Form1.showColorGradientAgain()
        Else
            Form1.Panel27.BackgroundImage = Nothing
        End If

        'Individuelle Programme
        If CheckBox9.Checked = False Then
            ' For each external program, a checked box means no custom program, so the key is
            ' deleted. An unchecked box stores the TextBox text as it stands, even when that text
            ' is empty.
            SaveSetting("Operation Center x64 Platform", "Settings", "Individual_Editor", TextBox1.Text)
        Else
            DeleteSetting("Operation Center x64 Platform", "Settings", "Individual_Editor")
        End If
        If CheckBox10.Checked = False Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Individual_Fotoverwaltung", TextBox2.Text)
        Else
            DeleteSetting("Operation Center x64 Platform", "Settings", "Individual_Fotoverwaltung")
        End If
        If CheckBox11.Checked = False Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Individual_FTP", TextBox3.Text)
        Else
            DeleteSetting("Operation Center x64 Platform", "Settings", "Individual_FTP")
        End If

        'Transparenz der Fenster
        Dim oldTransparent As String = GetSetting("Operation Center x64 Platform", "Settings", "Main_Windows_transparent", 0)
        If CheckBox12.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Main_Windows_transparent", 1)
            ' Reading the key right after saving returns the value just written, so restart is set
            ' only when the state really changed. Example: oldTransparent 0 with the box checked
            ' saves 1, the condition 0 And 1 fails, and restart becomes 1. oldTransparent 1 with
            ' the box checked satisfies the condition and leaves restart alone.
            If oldTransparent = 1 And GetSetting("Operation Center x64 Platform", "Settings", "Main_Windows_transparent", 0) = 1 Then

            Else
                restart = 1
            End If
        Else
            DeleteSetting("Operation Center x64 Platform", "Settings", "Main_Windows_transparent")
            ' In the unchecked case the key has just been deleted, so the read returns the
            ' fallback 0. With oldTransparent 1 the condition fails and restart is set; with
            ' oldTransparent 0 nothing changes.
            If oldTransparent = 0 And GetSetting("Operation Center x64 Platform", "Settings", "Main_Windows_transparent", 0) = 0 Then

            Else
                restart = 1
            End If
        End If

        If CheckBox13.Checked = True Then
            ' Editor_Image_Caption and Editor_UTF8_as_Default are removed when unchecked rather
            ' than stored as 0, so a GetSetting call with fallback 0 reads them as 0.
            ' Editor_Create_Bak_File below always stores an explicit value.
            SaveSetting("Operation Center x64 Platform", "Settings", "Editor_Image_Caption", 1)
        Else
            DeleteSetting("Operation Center x64 Platform", "Settings", "Editor_Image_Caption")
        End If

        If CheckBox15.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Editor_UTF8_as_Default", 1)
        Else
            DeleteSetting("Operation Center x64 Platform", "Settings", "Editor_UTF8_as_Default")
        End If

        If CheckBox16.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Editor_Create_Bak_File", 1)
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Editor_Create_Bak_File", 0)
        End If
        'Datumsformat
        DeleteSetting("Operation Center x64 Platform", "Settings", "Full_Date")
        ' Full_Date exists only when the entry at index 1 is selected. Any other index, including
        ' -1 with nothing selected, leaves the key removed by the line above.
        If ComboBox4.SelectedIndex = 1 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Full_Date", 1)
        End If

        ' The inf file in the application folder is rewritten only after a language change, and
        ' only when the program runs from a drive that is not a fixed disk.
        If giveLanguage = 1 Then
            'Laufwerk suchen
            Dim lw_found As Integer = 0
            For Each drive In System.IO.DriveInfo.GetDrives()
                ' Drives are matched on their first two characters, case-insensitively. For
                ' example, drive "E:\" matches an application folder "E:\Tools\OC" because both
                ' start with "e:". A matching drive of any type other than Fixed, such as
                ' Removable or Network, sets lw_found to 1. An application path starting with "\\"
                ' matches no drive letter.
                If LCase(Strings.Left(drive.Name, 2)) = LCase(Strings.Left(My.Application.Info.DirectoryPath, 2)) Then
                    If drive.DriveType = IO.DriveType.Fixed Then

                    Else
                        lw_found = 1
                    End If
                End If
            Next
            If lw_found = 1 Then
                'OC-all-CPUs.inf schreiben
                Dim l1 As String = ""
                Dim l2 As String = ""
                Dim l3 As String = ""
                Dim l4 As String = ""
                Dim l5 As String = ""
                ' The file is read line by line: lines one to four and line six are kept, line
                ' five is read and discarded, and nothing after line six is read. An error here,
                ' for example a file with too few lines, is passed over like any other in this
                ' method, and the following statements run with whatever the variables hold.
                FileOpen(19, My.Application.Info.DirectoryPath & "\OC-all-CPUs.inf", OpenMode.Input)
                l1 = LineInput(19)
                l2 = LineInput(19)
                l3 = LineInput(19)
                l4 = LineInput(19)
                LineInput(19)
                l5 = LineInput(19)
                FileClose(19)

                ' Output mode truncates the file, so it is written back as exactly six lines, with
                ' line five replaced by the current Boot/Language value. Both opens use file
                ' number 19, so the input handle must be closed before this open.
                FileOpen(19, My.Application.Info.DirectoryPath & "\OC-all-CPUs.inf", OpenMode.Output)
                PrintLine(19, l1)
                PrintLine(19, l2)
                PrintLine(19, l3)
                PrintLine(19, l4)
                PrintLine(19, GetSetting("Operation Center x64 Platform", "Boot", "Language", "DE"))
                PrintLine(19, l5)
                FileClose(19)
            End If
        End If

        If restart = 1 Then
            Dim toolRunning As Integer = 0
            ' With a restart pending, the process list is scanned for any of five lower-cased
            ' names: occmpr, ocedit, jalmetec, lorribex or oc-all-cpus-ext. The scan stops at the
            ' first hit.
            Dim runningProcesses() As System.Diagnostics.Process = System.Diagnostics.Process.GetProcesses
            For Each runningProc In runningProcesses
                If LCase(runningProc.ProcessName) = "occmpr" Then
                    toolRunning = 1
                    Exit For
                End If
                If LCase(runningProc.ProcessName) = "ocedit" Then
                    toolRunning = 1
                    Exit For
                End If
                If LCase(runningProc.ProcessName) = "jalmetec" Then
                    toolRunning = 1
                    Exit For
                End If
                If LCase(runningProc.ProcessName) = "lorribex" Then
                    toolRunning = 1
                    Exit For
                End If
                If LCase(runningProc.ProcessName) = "oc-all-cpus-ext" Then
                    toolRunning = 1
                    Exit For
                End If
            Next
            ' The message has only an OK button in Exclamation style, so it only informs. The
            ' restart steps below run whatever the user does, and they run without any message
            ' when none of those processes is found.
            If toolRunning = 1 Then
                If Form2.lang.Text = "1" Then
                    MsgBox("Operation Center will be restarted now. Please save your work before proceeding.", MsgBoxStyle.Exclamation, Me.Text)
                Else
                    MsgBox("Operation Center wird jetzt neu gestartet. Bitte speichern Sie Ihre Arbeit bevor Sie fortfahren.", MsgBoxStyle.Exclamation, Me.Text)
                End If
            End If
            ' The Temporary keys Quit_all and Start_Uninst are set before the timer is touched.
            ' Turning Timer38 off and on again restarts its interval from zero, so its next tick
            ' falls a full interval after this point.
            SaveSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 1)
            SaveSetting("Operation Center x64 Platform", "Temporary", "Start_Uninst", 1)
            Form1.Timer38.Enabled = False
            Form1.Timer38.Enabled = True
        Else
            ' Without a restart the remaining changes are applied live. When thumbCacheUpdate is
            ' 1, a checked CheckBox8 stores No_TnCache 0. An unchecked CheckBox8 stores 1 and
            ' clears the thumbnail files under the user's Documents folder, with the wait cursor
            ' shown while this runs.
            If thumbCacheUpdate = 1 Then
                If CheckBox8.Checked = True Then
                    SaveSetting("Operation Center x64 Platform", "Settings", "No_TnCache", 0)
                Else
                    Me.Cursor = Cursors.WaitCursor
                    SaveSetting("Operation Center x64 Platform", "Settings", "No_TnCache", 1)
                    Dim thumbPath As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\Thumbnails\"
                    ' Dir with a pattern returns the first match, and each Dir() call without
                    ' arguments returns the next one until "" ends the loop. For every "*.info"
                    ' file, the file of the same name minus the five-character ".info" suffix is
                    ' deleted too; for example, "photo.jpg.info" also removes "photo.jpg".
                    Dim thumbFile As String = Dir(thumbPath & "*.info", FileAttribute.Normal)
                    Do While thumbFile <> ""
                        My.Computer.FileSystem.DeleteFile(thumbPath & thumbFile)
                        My.Computer.FileSystem.DeleteFile(thumbPath & Strings.Left(thumbFile, Len(thumbFile) - 5))
                        thumbFile = Dir()
                    Loop
                    Me.Cursor = Cursors.Arrow
                End If
            End If
            If reloadPlugins = 1 Then
                ' Form1.LoadPlugins runs only when reloadPlugins is 1.
                Form1.LoadPlugins()
            End If
            ' When GanzerBildschirmToolStripMenuItem is checked, Form1 is resized to the primary
            ' screen. With No_Taskbar_Cover 1 it takes the working area, which leaves the taskbar
            ' uncovered; otherwise it takes the full screen bounds at origin 0,0.
            If Form1.GanzerBildschirmToolStripMenuItem.Checked = True Then
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Taskbar_Cover", 1) = 1 Then
                    Form1.Left = My.Computer.Screen.WorkingArea.Left
                    Form1.Width = My.Computer.Screen.WorkingArea.Width
                    Form1.Top = My.Computer.Screen.WorkingArea.Top
                    Form1.Height = My.Computer.Screen.WorkingArea.Height
                Else
                    Form1.Left = 0
                    Form1.Width = My.Computer.Screen.Bounds.Width
                    Form1.Top = 0
                    Form1.Height = My.Computer.Screen.Bounds.Height
                End If
            End If
            If fontNameChanged = 1 Then
                ' After a font change, the stored Font_Size (fallback 8) is passed to
                ' Form1.setFontArt, and Form1.EinlesenLaufwerke is called afterwards.
                Form1.setFontArt(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8))
                Form1.EinlesenLaufwerke()
            End If
            ' Form1.updateSomeSettings runs on every apply that needs no restart. Button3 is
            ' disabled only on this path, so it stays enabled when a restart was requested.
            Form1.updateSomeSettings()
            Button3.Enabled = False
        End If

    End Sub

End Class
