''' <summary>
''' Help window (/help: all topics, /helpNN: the page of topic NN, /tips: tips and tricks). Each
''' page is "number|German title|German text|English title|English text".
''' </summary>
Public Class Form27
    ''' <summary>
    ''' Each help page has five fields split on "|": the topic number as two-digit text, the German
    ''' title, the German text, the English title and the English text. The number is compared as
    ''' text with what follows "help" in showTopic, so "help05" finds topic 05 but "help5" finds
    ''' nothing. A "|" inside a title or text would add a field and send the page through the tip
    ''' branch of ListBox1_SelectedIndexChanged.
    ''' </summary>
    Dim pages() As String = {
        "01|Kopieren und Verifizieren|Beim Kopieren kann Operation Center jede kopierte Datei mit SHA-256 prüfen. Weicht eine Prüfsumme ab, wird die Datei in der Liste der fehlerhaften Kopien angezeigt.|Copying and verification|While copying, Operation Center can check every copied file with SHA-256. Files whose checksum differs are listed as faulty copies.",
        "05|Dateien vergleichen|Wählen Sie zwei Dateien aus. Sie werden Byte für Byte verglichen; das Ergebnis nennt die erste abweichende Stelle.|Compare files|Select two files. They are compared byte by byte and the result names the first difference.",
        "06|Fotos von einer Webseite importieren|Geben Sie die Adresse einer Webseite ein. Die darauf verlinkten Bilder werden aufgelistet und die ausgewählten in den Zielordner geladen.|Import photos from a web page|Enter the address of a web page. The images it links are listed and the selected ones are downloaded to the target folder.",
        "08|Einzelnes Foto von URL|Geben Sie die vollständige Adresse eines Bildes ein, um es in den aktuellen Ordner zu laden.|Single photo from URL|Enter the full address of an image to download it into the current folder.",
        "10|FTP|Verbinden Sie sich mit einem FTP-Server. Links stehen die lokalen, rechts die Dateien des Servers; Ziehen oder die Pfeile übertragen die Auswahl.|FTP|Connect to an FTP server. Local files are shown on the left, server files on the right; drag them or use the arrows to transfer the selection.",
        "11|ASCII-Tabelle|Ein Klick kopiert das Zeichen, ein Rechtsklick merkt es als Favorit vor. Eine gedrückte Taste zeigt ihren Tastencode.|ASCII table|A click copies the character, a right-click keeps it as a favourite. A pressed key shows its key code.",
        "14|Textbausteine|Speichern Sie bis zu 64 häufig benötigte Texte. Ein Doppelklick kopiert den Baustein in die Zwischenablage.|Text modules|Keep up to 64 texts you often need. A double-click copies the module to the clipboard.",
        "17|Download-Manager|Fügen Sie bis zu 20 Adressen ein. Die Dateien werden nacheinander in den gewählten Ordner geladen; Downloads lassen sich anhalten.|Download manager|Add up to 20 addresses. The files are downloaded one after the other into the chosen folder; downloads can be paused.",
        "18|Bildschirmaufnahme|Nehmen Sie den ganzen Bildschirm oder einen Ausschnitt auf, sofort oder verzögert. Die Aufnahme kann gespeichert, gedruckt, kopiert oder bearbeitet werden. Die Massenaufnahme speichert jede Aufnahme nummeriert.|Screen capture|Capture the whole screen or an area, at once or delayed. The capture can be saved, printed, copied or edited. Mass capture saves each capture as a numbered file.",
        "19|Bild bearbeiten|Helligkeit, Kontrast, Filter, Drehen, Zuschneiden und der Korrekturstempel verändern das Bild. Mit Umschalt+Klick wählen Sie die Quelle des Stempels, Klicken oder Ziehen stempelt.|Edit picture|Brightness, contrast, filters, rotating, cropping and the correction stamp change the picture. Shift+click picks the stamp's source, clicking or dragging stamps.",
        "21|Baumansicht|Die Baumansicht zeigt die Ordner aller Laufwerke. Ein Klick öffnet den Ordner in der Dateiliste.|Tree view|The tree view shows the folders of all drives. A click opens the folder in the file list.",
        "22|Laufwerk bereinigen|Wählen Sie aus, welche Caches, temporären und Sicherungsdateien gesucht werden. Nach der Analyse löscht 'Jetzt bereinigen' die aufgelisteten Dateien.|Drive cleanup|Choose which caches, temporary and backup files are searched. After the analysis, ""Clean now"" deletes the listed files.",
        "26|Neuen Ordner erstellen|Geben Sie den Namen des neuen Ordners ein. Nicht erlaubte Zeichen werden abgelehnt.|Create new folder|Enter the name of the new folder. Characters that are not allowed are refused.",
        "30|Laufwerk kopieren|Kopiert den gesamten Inhalt eines Laufwerks in einen Ordner, auf Wunsch mit Prüfung der Kopien.|Copy drive|Copies the whole content of a drive into a folder, with verification of the copies if you like.",
        "31|Ordner als Laufwerk|Bindet einen Ordner unter einem freien Laufwerksbuchstaben ein.|Folder as drive|Mounts a folder under a free drive letter.",
        "32|Umbenennen|Benennt eine oder mehrere Dateien um oder erweitert ihre Namen um einen Text oder eine Nummer.|Rename|Renames one or more files or extends their names by a text or a number.",
        "40|Optionen|Hier stellen Sie Aussehen, Sprache, Töne und das Verhalten von Operation Center ein.|Options|Set the appearance, language, sounds and behaviour of Operation Center here.",
        "41|Beschreibung bearbeiten|Jede Datei kann eine Beschreibung erhalten. Sie wird im Ordner gespeichert und in den Listen angezeigt.|Edit description|Every file can have a description. It is kept in the folder and shown in the lists.",
        "42|Dia-Schau|Zeigt die ausgewählten Bilder nacheinander im Vollbild. Wählen Sie Intervall und Übergang; Esc beendet, die Pfeiltasten blättern, F1 zeigt die Tasten.|Slide show|Shows the selected images one after the other in full screen. Choose interval and transition; Esc ends, the arrow keys browse, F1 shows the keys.",
        "43|MD5-Prüfsumme|Zeigt die MD5-Prüfsumme der ausgewählten Datei. Vergleichen Sie sie mit der vom Anbieter genannten.|MD5 checksum|Shows the MD5 checksum of the selected file. Compare it with the one given by the provider.",
        "44|Editor|Der Editor öffnet Text-, RTF- und Tabellendateien. Datum und Uhrzeit sowie Sonderzeichen fügen Sie über das Menü ein.|Editor|The editor opens text, RTF and table files. Insert date and time or special characters from the menu.",
        "45|Datenmengen umrechnen|Rechnet Bytes, Kilobytes, Megabytes und größere Einheiten ineinander um.|Convert data sizes|Converts bytes, kilobytes, megabytes and larger units into each other.",
        "46|Mehrfach vorhandene Dateien|Durchsucht einen Ordner mit Unterordnern nach Dateien gleichen Inhalts. Die Treffer lassen sich öffnen, kopieren, löschen oder umbenennen.|Multiple existing files|Searches a folder and its subfolders for files with the same content. The results can be opened, copied, deleted or renamed.",
        "47|Suche|Suchen Sie nach Name, Text in der Datei, Datum oder Größe. Die gefundenen Dateien können geöffnet, kopiert, gelöscht oder umbenannt werden.|Search|Search by name, text inside the file, date or size. Found files can be opened, copied, deleted or renamed.",
        "48|Audioaufnahme|REC startet, STOP beendet die Aufnahme vom Mikrofon und speichert sie als WAV-Datei. Die Qualität und den Mikrofontest finden Sie unter Einstellungen.|Audio recording|REC starts and STOP ends recording from the microphone and saves it as a WAV file. Quality and the microphone test are in the settings.",
        "50|Fotos umbenennen|Benennt die ausgewählten Fotos nach Aufnahmedatum oder einem Muster um.|Rename photos|Renames the selected photos by date taken or by a pattern.",
        "51|Fotos suchen|Sucht Fotos nach Name, Datum oder Beschreibung.|Search photos|Searches photos by name, date or description.",
        "52|Fotos importieren|Kopiert die Fotos von Kamera, Karte oder Ordner in Ihre Bildersammlung.|Import photos|Copies the photos from a camera, card or folder into your collection.",
        "55|Datenrettung|Liest Dateien von beschädigten oder optischen Datenträgern in kleinen Blöcken und speichert, was lesbar ist, im Zielordner.|Data recovery|Reads files from damaged or optical media in small blocks and saves what can be read in the target folder.",
        "58|Website herunterladen|Lädt die Seiten einer Website bis zu 300 Seiten tief herunter und beachtet dabei die robots.txt der Website.|Download website|Downloads up to 300 pages of a website and respects the website's robots.txt.",
        "63|Laufwerk prüfen|Prüft das Laufwerk jetzt oder beim nächsten Start und behebt auf Wunsch Fehler und fehlerhafte Sektoren.|Check drive|Checks the drive now or at the next start and fixes errors and bad sectors if you like.",
        "64|Dateiliste exportieren|Speichert die Dateien eines Ordners als CSV- oder Textliste, mit den gewählten Spalten und auf Wunsch mit Unterordnern.|Export file list|Saves the files of a folder as a CSV or text list, with the chosen columns and subfolders if you like.",
        "66|Farbwert bestimmen|Bewegen Sie die Maus über das Bild: Der Farbwert erscheint als RGB und HEX. Ein Rechtsklick kopiert ihn, Esc beendet.|Determine color value|Move the mouse over the picture: the color value is shown as RGB and HEX. A right-click copies it, Esc ends.",
        "68|SHA-256-Prüfsumme|Zeigt die SHA-256-Prüfsumme der ausgewählten Datei.|SHA-256 checksum|Shows the SHA-256 checksum of the selected file.",
        "69|Kalender|Zeigt ein Jahr mit Feiertagen. Wählen Sie das Jahr und drucken Sie den Kalender aus.|Calendar|Shows a year with holidays. Choose the year and print the calendar.",
        "70|Symbole|Ein Doppelklick kopiert das Symbol oder Emoji in die Zwischenablage.|Symbols|A double-click copies the symbol or emoji to the clipboard.",
        "71|In ZIP-Archiv packen|Packt die ausgewählten Dateien und Ordner in ein ZIP-Archiv.|Pack in ZIP archive|Packs the selected files and folders into a ZIP archive.",
        "77|EXIF-Daten|Zeigt Kamera, Aufnahmedatum, Belichtung und weitere Angaben eines Fotos.|EXIF data|Shows camera, date taken, exposure and other details of a photo.",
        "83|Schnellzugriff und Stoppuhr|Legen Sie häufig genutzte Ordner und Programme in den Schnellzugriff. Die Stoppuhr misst Zeiten und Runden.|Quick access and stopwatch|Put often used folders and programs into quick access. The stopwatch measures times and laps.",
        "85|Sprachbefehle|Sagen Sie zum Beispiel 'Rechner öffnen', 'Suche' oder 'Bildschirmaufnahme'. Die Liste zeigt alle unterstützten Befehle.|Voice commands|Say for example ""open calculator"", ""search"" or ""screen capture"". The list shows all supported commands.",
        "86|Tastenbelegung|F1 Hilfe, F2 Umbenennen, F5 Aktualisieren, Entf Löschen, Strg+C/V Kopieren und Einfügen.|Key assignment|F1 help, F2 rename, F5 refresh, Del delete, Ctrl+C/V copy and paste."}
    ''' <summary>
    ''' Tips have only four fields (German label, German text, English label, English text) and no
    ''' number. ListBox1_SelectedIndexChanged tells tips from pages by this field count.
    ''' </summary>
    Dim tips() As String = {
        "Tipp|Ein Doppelklick auf eine Laufwerksanzeige öffnet die Bereinigung dieses Laufwerks.|Tip|Double-click a drive display to open the cleanup of that drive.",
        "Tipp|Mit der erweiterten Zwischenablage holen Sie früher kopierte Texte zurück.|Tip|The extended clipboard brings back texts you copied earlier.",
        "Tipp|Die Taste F1 öffnet in jedem Werkzeug die passende Hilfeseite.|Tip|F1 opens the matching help page in every tool.",
        "Tipp|Mit Umschalt+Klick wählen Sie im Korrekturstempel die Stelle, die kopiert wird.|Tip|Shift+click picks the spot that the correction stamp copies.",
        "Tipp|Die Bildschirmaufnahme lässt sich verzögern, um geöffnete Menüs aufzunehmen.|Tip|Delay the screen capture to capture open menus."}
    ''' <summary>
    ''' Holds whichever array is listed, pages or tips. ListBox1's rows are added in the same order,
    ''' so a row index is also an index into this array. It is Nothing until showTopic first runs.
    ''' </summary>
    Dim shown() As String

    ''' <summary>
    ''' "help" lists every topic, "helpNN" opens topic NN, "tips" shows the tips.
    ''' </summary>
    Public Sub showTopic(topic As String)
        On Error Resume Next
        ' A language value of "1" selects the English fields; anything else selects the German
        ' ones.
        Dim en As Boolean = (Form1.lang.Text = "1")
        ' The list is rebuilt on every call, so a second call replaces the rows instead of adding
        ' to them.
        ListBox1.Items.Clear()
        ' Only the exact word "tips" shows tips. Every other topic, including "help", "helpNN" and
        ' unknown words, lists the help pages.
        If topic = "tips" Then
            shown = tips
            Me.Text = If(en, "Tips and Tricks", "Tipps und Tricks")
        Else
            shown = pages
            Me.Text = If(en, "Operation Center Help", "Operation Center Hilfe")
        End If
        For Each p As String In shown
            Dim f() As String = Split(p, "|")
            If topic = "tips" Then
                ' A tip row is its label plus a running number taken from the row count before
                ' adding, so the rows read "Tip 1", "Tip 2", and so on.
                ListBox1.Items.Add(f(If(en, 2, 0)) & " " & (ListBox1.Items.Count + 1))
            Else
                ' A page row is the number, two spaces and the title, for example "05  Compare
                ' files".
                ListBox1.Items.Add(f(0) & "  " & f(If(en, 3, 1)))
            End If
        Next
        ' Row 0 is selected first, which fills Label1 and TextBox1 through the selection handler.
        ' It stays selected when no topic number matches.
        ListBox1.SelectedIndex = 0
        ' For "helpNN", Mid(topic, 5) is everything after "help". For example, "help42" yields
        ' "42" and selects the slide show page. "help" alone and "tips" skip this search.
        If Strings.Left(topic, 4) = "help" And Len(topic) > 4 Then
            ' The loop does not stop at a match, so if two pages shared a number the later one
            ' would end up selected.
            For i As Integer = 0 To shown.Length - 1
                If Split(shown(i), "|")(0) = Mid(topic, 5) Then ListBox1.SelectedIndex = i
            Next
        End If
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        On Error Resume Next
        Dim en As Boolean = (Form1.lang.Text = "1")
        ' Reads the entry at the selected row; the rows and the shown array share one order.
        Dim f() As String = Split(shown(ListBox1.SelectedIndex), "|")
        ' Five fields mean a help page: the title and text come from the chosen language's pair of
        ' fields.
        If f.Length = 5 Then
            Label1.Text = f(If(en, 3, 1))
            TextBox1.Text = f(If(en, 4, 2))
        Else
            ' A tip has no title field, so the row text (for example "Tip 3") becomes the heading
            ' and field 3 or 1 becomes the text.
            Label1.Text = ListBox1.SelectedItem.ToString
            TextBox1.Text = f(If(en, 3, 1))
        End If
    End Sub

    Private Sub Form27_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.Icon = Form1.Icon
        ' When Form60.isOn holds "1", the help window takes Form60's background colour.
        If Form60.isOn.Text = "1" Then Me.BackColor = Form60.BackColor
    End Sub

    Private Sub Form27_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the help window.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
