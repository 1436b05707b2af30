''' <summary>
''' Shows a small listening window that takes one spoken phrase in German or English, maps it to a
''' program launch or a system action, and records the outcome with SaveSetting before the process
''' ends. Callers run listen, which starts single-phrase recognition on the engine picked by
''' Form1.lang and enables three timers: Timer1 as the closing timeout, Timer2 to set up a
''' background buffer, and Timer3 to draw a growing bar into that buffer. The constructor must
''' already have bound the engine to the microphone and loaded a dictation grammar. When a phrase
''' arrives, that language's handler normalizes it, rewrites known misrecognitions, scans the alias
''' table, carries out the first matching entry, and then calls Timer1_Tick directly. Timer1_Tick is
''' the single way out: it stops recognition, flashes green or red, writes a Speech_done code and
''' ends the application, and Escape or a left click reaches it with breakNow set.
''' </summary>
Public Class Form67

    ''' <summary>
    ''' Folder for the temporary batch file used by the settings actions; it must keep its trailing
    ''' backslash because file names are appended to it directly.
    ''' </summary>
    Dim WorkDir As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"

    ''' <summary>
    ''' Set to 1 by Escape or a left click; Timer1_Tick tests it before anything else, so a cancel
    ''' always reports Speech_done 4 and skips the flash.
    ''' </summary>
    Dim breakNow = 0
    ''' <summary>
    ''' Counter for the progress bar; starting at -4 means Timer3's first three ticks draw nothing
    ''' and the fourth draws at 0, a bar of zero width.
    ''' </summary>
    Dim prozCnt = -4
    ''' <summary>
    ''' Set to 1 at the end of either speech handler once a phrase has been processed, matched or
    ''' not; Timer1_Tick uses it to tell "heard but nothing carried out" (Speech_done 2) from
    ''' "nothing heard before the timeout" (1).
    ''' </summary>
    Dim recnOk = 0
    ''' <summary>
    ''' Set to 1 once a phrase has led to a launch or action; Timer1_Tick then picks the green flash
    ''' and Speech_done 3. A shutdown, restart, lock or logoff that is cancelled in the Form68
    ''' dialog leaves it at 0.
    ''' </summary>
    Dim success = 0

    ''' <summary>
    ''' Off-screen canvas for the progress bar; Timer2_Tick creates it, and every Timer3 tick from
    ''' prozCnt 0 on draws into it.
    ''' </summary>
    Dim bgCache As Bitmap

    ''' <summary>
    ''' Both engines start with the default recognizer; InitializeSpeechRecognition replaces the one
    ''' for the active language, and because the fields are WithEvents, assigning a new engine moves
    ''' the Handles wiring to it.
    ''' </summary>
    Private WithEvents recogniseDE As New Speech.Recognition.SpeechRecognitionEngine
    Private WithEvents recogniseEN As New Speech.Recognition.SpeechRecognitionEngine

    ''' <summary>
    ''' Speech setup runs here rather than in listen because RecognizeAsync needs an input device
    ''' and a loaded grammar before it starts.
    ''' </summary>
    Public Sub New()

        MyBase.New
        ' With errors resumed, a failed speech setup, for example no microphone or no recognizer
        ' for the culture, does not stop the form from being built; the session can then end only
        ' through Timer1, Escape or a click.
        On Error Resume Next
        InitializeComponent()
        InitializeSpeechRecognition()

    End Sub

    ''' <summary>
    ''' Picks the engine by Form1.lang.Text, where "1" means English and anything else German, binds
    ''' it to the default recording device and loads free dictation. Any spoken words therefore come
    ''' back as plain text, and the command matching is done afterwards in the handlers rather than
    ''' by a grammar. listen and Timer1_Tick repeat the same "1" test, so all three must agree on
    ''' which engine is live.
    ''' </summary>
    Private Sub InitializeSpeechRecognition()
        On Error Resume Next


        If Form1.lang.Text = "1" Then
            recogniseEN = New Speech.Recognition.SpeechRecognitionEngine(New Globalization.CultureInfo("en-US"))
            recogniseEN = New Speech.Recognition.SpeechRecognitionEngine(New Globalization.CultureInfo("en-EN"))
        Else
            recogniseDE = New Speech.Recognition.SpeechRecognitionEngine(New Globalization.CultureInfo("de-DE"))
        End If

        ' Only the engine chosen here gets audio input and a grammar; listen starts only that
        ' engine, so only its SpeechRecognized handler can run.
        If Form1.lang.Text = "1" Then
            recogniseEN.SetInputToDefaultAudioDevice()
            recogniseEN.LoadGrammar(New Speech.Recognition.DictationGrammar)
        Else
            recogniseDE.SetInputToDefaultAudioDevice()
            recogniseDE.LoadGrammar(New Speech.Recognition.DictationGrammar)
        End If

    End Sub

    ''' <summary>
    ''' German result handler: builds a table of 39 commands, normalizes the recognized text,
    ''' rewrites misheard phrases to aliases from the table in a fixed order, and carries out the
    ''' first entry with a matching alias. Every path ends by calling Timer1_Tick, which closes the
    ''' application, so each session handles exactly one phrase.
    ''' </summary>
    Private Sub recogniseDE_SpeechRecognized(ByVal sender As Object, ByVal e As System.Speech.Recognition.SpeechRecognizedEventArgs) Handles recogniseDE.SpeechRecognized
        ' A failing step is skipped and the next line runs, so even a failed launch still reaches
        ' the closing call at label 50.
        On Error Resume Next

        ' Two parallel tables with the same index: cmdList2(i) holds lower-case aliases separated
        ' by '#', and cmdList(i) holds either a command line relative to the application folder or
        ' an internal tag starting with '#'. There is room for 101 entries, but only indexes 0 to
        ' 38 are filled and scanned.
        Dim cmdList As String()
        Dim cmdList2 As String()
        cmdList2 = New String(100) {}

        cmdList = New String(100) {}
        ' Each alias list ends with '#', so Split also returns an empty alias. Padded with spaces
        ' on both sides, that alias becomes two spaces, which is found only in a phrase that
        ' contains a double space; an empty phrase qualifies, and because entry 0 is scanned
        ' first, such a phrase selects entry 0.
        cmdList2(0) = "dateimanager#datei manager#dateienmanager#manager#dateimanagement#operation center#operation#hauptprogramm#haupt programm#center#händler#"
        cmdList(0) = "OC-all-CPUs.exe"
        cmdList2(1) = "fotoverwaltung#foto verwaltung#fotos verwalten#bildverwaltung#bild verwaltung#bilderverwaltung#bilder verwalten#bilder verwalten#fotos#foto#fotografie#bilder#bild#diashow#jahrshow#futures#hutus#weder#lotus#"
        cmdList(1) = "LorriBex.exe"
        cmdList2(2) = "editor#bearbeiten#datei bearbeiten#neue datei#editieren#arbeiten#die tour#tor#tore#"
        cmdList(2) = "OCEdit.exe"
        cmdList2(3) = "ftp#fdp#klient#client#hochladen#upload#datei hochladen#dateien hochladen#datei upload#hochlagen#"
        cmdList(3) = "JALMETEC.exe"
        cmdList2(4) = "suche#suchen#dateisuche#datei finde#dateien finden#finde eine datei#finde dateien#"
        cmdList(4) = "OC-all-CPUs-Ext.exe /search0"
        cmdList2(5) = "lesezeichen#favoriten#diese zeichen#"
        ' Entries whose command starts with '#' are handled inside the match loop and are never
        ' passed to Shell as a program.
        cmdList(5) = "#lesezeichen"
        cmdList2(6) = "audio#ton#sound#musik#aufzeichnen#aufzeichnung#aufzeichnungen#aufnehmen#aufnahme#aufnehmen#rekorder#recorder#audiorekorder#"
        cmdList(6) = "OC-all-CPUs-Ext.exe /audiorec"
        cmdList2(7) = "bereinigen#bereinigung#reinigen#reinigung#cleaner#temporäre dateien#temporäre datei#einigen#einigung#"
        cmdList(7) = "OC-all-CPUs-Ext.exe /bereinigen"
        cmdList2(8) = "screenshot#screen#shot#schnappschuss#bildschirm#inhalt#bildschirminhalt#schon erstellen#schuss#fotografieren#fotografiere#skurrilen#"
        cmdList(8) = "OC-all-CPUs-Ext.exe /capture"
        cmdList2(9) = "webseite#website#internetseite#internetpräsenz#internetpräsens#online präsenz#online präsens#seite herunterladen#"
        cmdList(9) = "OC-all-CPUs-Ext.exe /website"
        cmdList2(10) = "datenrettung#daten rettung#daten retten#datei retten#dateien retten#gartenrettung#garten rettung#"
        cmdList(10) = "OC-all-CPUs-Ext.exe /datenrettung"
        cmdList2(11) = "zwischenablage#erweiterte#erweitert#ablage#"
        cmdList(11) = "OC-all-CPUs-Ext.exe /eclp"
        cmdList2(12) = "reparieren#reparatur#wartung#computerreparatur#"
        cmdList(12) = "Maintenance.exe"
        cmdList2(13) = "symbol#symbole#emoji#smiley#smileys#zwei ließ#mai ließ#mut schließt#"
        cmdList(13) = "OC-all-CPUs-Ext.exe /symbole"
        cmdList2(14) = "download#downloadmanager#download manager#downloads#runterladen#herunterladen#domino manager#"
        cmdList(14) = "OC-all-CPUs-Ext.exe /download"
        cmdList2(15) = "farbe#farben#farbton#farbwert#pixel#pixels#pixelfarbe#ermitteln#fahne#fahnen#"
        cmdList(15) = "OC-all-CPUs-Ext.exe /color"
        cmdList2(16) = "festplattenspeicher#festplatten speicher#freier speicher#freier platz#speicher ist auf der festplatte#platz ist auf der festplatte#frei ist auf der festplatte#festplatte ist frei#frestplatte frei#"
        cmdList(16) = "#space"
        cmdList2(17) = "dateiliste#exportieren#export#"
        cmdList(17) = "OC-all-CPUs-Ext.exe /export"
        cmdList2(18) = "mehrfach#mehrfachedoppelt#doppelte#duplikat#duplikate#dublette#dubletten#doppelte dateien#doppelzimmer#"
        cmdList(18) = "OC-all-CPUs-Ext.exe /multiplefiles"
        cmdList2(19) = "textbausteine#baustein#bausteine#baum steigen#"
        cmdList(19) = "OC-all-CPUs-Ext.exe /textbausteine"
        cmdList2(20) = "laufwerk prüfen#laufwerke prüfen#festplatte prüfen#festplatten prüfen#datenträger prüfen#laufwerk überprüfen#laufwerke überprüfen#prüfe die festplatte#prüfe die festplatten#festplatte überprüfen#festplatten überprüfen#datenträger überprüfen#laufwerk über#laufwerke über#festplatte über#festplatten über#datenträger über#laufwerk überprüfung#laufwerks überprüfung#laufwerk prüfung#laufwerks prüfung#datenträger überprüfung#datenträger prüfung#festplatte überprüfung#festplatten überprüfung#festplatte prüfung#festplatten prüfung#laufwerk wünschen#laufwerke wünschen#datenträger wünschen#festplatte wünschen#laufwerk begrüßen#laufwerke begrüßen#datenträger begrüßen#festplatte begrüßen#"
        cmdList(20) = "OC-all-CPUs-Ext.exe /checkdrive"
        cmdList2(21) = "systeminformationen#systeme informationen#über diesen pc#über den pc#dieser pc#diese pc#über diesen computer#über den computer#dieser computer#diese computer#technische daten#technischen daten#technischer daten#technische ausstattung#technischen ausstattung#technischer ausstattung#komponenten#"
        cmdList(21) = "OC-all-CPUs-Ext.exe /pc"
        cmdList2(22) = "verlauf#anlauf#dateiverlauf#"
        cmdList(22) = "#verlauf"
        cmdList2(23) = "ascii#code#codes#tabelle#zeichen#zeichentabelle#sonderzeichen#codetabelle#codetabellen#welle#"
        cmdList(23) = "OC-all-CPUs-Ext.exe /ascii"
        cmdList2(24) = "hilfe#hilf#helfen#anleitung#bedienung#bedienungsanleitung#support#unterstützung#zubrot#"
        cmdList(24) = "OC-all-CPUs-Ext.exe /help"
        cmdList2(25) = "kalender#jahreskalender#zeitplaner#jahresübersicht#"
        cmdList(25) = "OC-all-CPUs-Ext.exe /calendar"
        cmdList2(26) = "ip adresse#p adresse#meine adresse#standort#position#"
        cmdList(26) = "#ip"
        cmdList2(27) = "windows herunterfahren#computer herunterfahren#pc herunterfahren#computer ausschalten#pc ausschalten#schalte den computer aus#schalte den pc aus#stolte den computer aus#stolte den pc aus#sollte den computer aus#sollte den pc aus#schulte den computer aus#schulte den pc aus#schon die den pc aus#schon die sie aus#computeranstalten#bc ausschalten#bc abschalten#windows beenden#windows rund ausfahren#"
        cmdList(27) = "#shutdown"
        cmdList2(28) = "windows neu starten#computer neu starten#pc neu starten#windows neun starten#computer neun starten#pc neun starten#starte den pc neu#starte den pc neun#starte windows neu#starte windows neun#starte den computer neu#starte den computer neun#stolpe den computer neu#"
        cmdList(28) = "#restart"
        cmdList2(29) = "computer sperren#pc sperren#sperre den computer#sperre den pc#sperren#sperrung#wäre den computer#"
        cmdList(29) = "#lock"
        cmdList2(30) = "melde mich ab#melde mich vom computer ab#"
        cmdList(30) = "#logoff"
        cmdList2(31) = "deinstallieren#programm entfernen#programme entfernen#anwendung entfernen#anwendungen entfernen#app entfernen#apps entfernen#deinstalliere ein programm#deinstalliere eine anwendung#deinstalliere eine app#deinstalliere programme#deinstalliere anwendungen#deinstalliere apps#sendung entfernen#bindung entfernen#wendung entfernen#wendungen entfernen#und die installieren#"
        cmdList(31) = "#uninst"
        cmdList2(32) = "einstellungen#einstellung#konfigurieren#konfiguration#computereinstellungen#"
        cmdList(32) = "#settings"
        cmdList2(33) = "laufwerk verbinden#netzwerk verbinden#verbinde ein netzlaufwerk#verbinde netzlaufwerk#verbinde ein das laufwerk#verbinde das laufwerk#verbindung zu einem netzlaufwerk#verbindung zu netzlaufwerk#verbindung zu das laufwerk#netzwerken schließen#auf einem netzwerk zugreifen#ob ein netzwerk zugreifen#"
        cmdList(33) = "#netdrive"
        cmdList2(34) = "verknüpfung erstellen#icon erstellen#symbol erstellen#erstelle eine verknüpfung#erstelle ein icon#erstelle eine neue verknüpfung#erstelle ein neues icon#neues verknüpfung#neues icon#desktopsymbol#"
        cmdList(34) = "#icon"
        cmdList2(35) = "batterie#akku#ladestand#ladezustand#lade stand#strom#energie#artillerie#akten#akut#akuten#lagestand#lage stand#ladenzustand#laden zum stand#sehr lange stand#rothaarige#lagerbestand#landeshaushalt#"
        cmdList(35) = "#batt"
        cmdList2(36) = "speicher#speicherbelegung#belegung#speicheranalyse#analyse#analysieren#speicherplatz#"
        cmdList(36) = "OC-all-CPUs-Ext.exe /speicherbelegung"
        cmdList2(37) = "kopieren#verschieben#verschiedenen#ausgeschieden#löschen#duplizieren#drucken#ausdrucken#austrugen#"
        cmdList(37) = "OC-all-CPUs.exe"
        cmdList2(38) = "notiz#notizen#notizblock#notizbuch#liste#aufgabe#aufgaben#todo#todos#to do#to dos#tut u#tu du#tunis#sitzen#ausgabe#ausgaben#"
        cmdList(38) = "OC-all-CPUs-Ext.exe /notizzettel"

        Dim cmdsp As String


        ' Lower-cases the text, removes hyphens and pads both ends with one space, so each filler
        ' removal below can require a space on both sides of the word.
        cmdsp = " " & LCase(e.Result.Text).Replace("-", "") & " "

        ' Each filler is removed together with both of its spaces, so a filler at the start leaves
        ' the phrase without its leading space; e.g. " bitte kalender " becomes "kalender ", and
        ' the Trim below deals with the rest.
        cmdsp = Replace(cmdsp, " hallo ", "")
        cmdsp = Replace(cmdsp, " bitte ", "")
        cmdsp = Replace(cmdsp, " ich möchte ", "")
        cmdsp = Replace(cmdsp, " ich will ", "")
        cmdsp = Replace(cmdsp, " danke ", "")
        cmdsp = Replace(cmdsp, " vielen dank ", "")
        ' These replacements keep the spaces on both sides, so the words around them stay
        ' separate; e.g. " materie anzeigen " becomes " batterie anzeigen ", which then matches
        ' the alias "batterie" of the battery entry.
        cmdsp = Replace(cmdsp, " materie ", " batterie ")
        cmdsp = Replace(cmdsp, " staat ", " start ")
        cmdsp = Replace(cmdsp, " staate ", " starte ")
        cmdsp = Replace(cmdsp, " staaten ", " starten ")

        ' When a filler at the start has taken the leading space with it and a lone period came
        ' next, the phrase now begins with ". "; those two characters are cut off here before
        ' trimming.
        If Strings.Left(cmdsp, 2) = ". " Then
            cmdsp = Strings.Right(cmdsp, Len(cmdsp) - 2)
        End If

        ' From here on the phrase has no outer spaces, so the exact tests below must match the
        ' whole utterance.
        cmdsp = Trim(cmdsp)

        ' Exact rewrites run one after another and each one tests the current value, so later
        ' blocks can still replace what an earlier test produced. E.g. "wo bin ich" becomes "ip
        ' adresse", which matches entry 26 and opens the location page.
        If cmdsp = "nur" Then
            cmdsp = "todo"
        End If

        If cmdsp = "durch" Then
            cmdsp = "todos"
        End If

        If cmdsp = "wo bin ich" Then
            cmdsp = "ip adresse"
        End If

        If cmdsp = "wo finde ich" Then
            cmdsp = "ip adresse"
        End If

        If cmdsp = "wo befinde ich mich" Then
            cmdsp = "ip adresse"
        End If

        If cmdsp = "wo stehe ich" Then
            cmdsp = "ip adresse"
        End If

        If cmdsp = "an welchem ort bin ich" Then
            cmdsp = "ip adresse"
        End If

        If cmdsp = "dieses jahr" Then
            cmdsp = "kalender"
        End If

        If cmdsp = "wie ist meine an die adresse" Then
            cmdsp = "ip adresse"
        End If

        If cmdsp = "wie heißt meine an die adresse" Then
            cmdsp = "ip adresse"
        End If

        If cmdsp = "wie lautet meine an die adresse" Then
            cmdsp = "ip adresse"
        End If

        If cmdsp = "clean boot" Then
            cmdsp = "zwischenablage"
        End If

        If cmdsp = "in die knie" Then
            cmdsp = "ftp"
        End If

        If cmdsp = "im lauf" Then
            cmdsp = "verlauf"
        End If

        If cmdsp = "die karte" Then
            cmdsp = "duplikate"
        End If

        If cmdsp = "und die karte" Then
            cmdsp = "duplikate"
        End If

        If cmdsp = "ende doch die dateien" Then
            cmdsp = "mehrfache"
        End If

        If cmdsp = "doch die dateien" Then
            cmdsp = "mehrfache"
        End If

        If cmdsp = "doch die dateien finden" Then
            cmdsp = "mehrfache"
        End If

        If cmdsp = "doch die vorhandene dateien" Then
            cmdsp = "mehrfache"
        End If

        If cmdsp = "doch die vorhandene dateien finden" Then
            cmdsp = "mehrfache"
        End If

        If cmdsp = "abmeldung" Then
            cmdsp = "melde mich ab"
        End If

        If cmdsp = "abbildung" Then
            cmdsp = "melde mich ab"
        End If

        If cmdsp = "meldung" Then
            cmdsp = "melde mich ab"
        End If

        If cmdsp = "abmelden" Then
            cmdsp = "melde mich ab"
        End If

        If cmdsp = "abbilden" Then
            cmdsp = "melde mich ab"
        End If

        If cmdsp = "melden" Then
            cmdsp = "melde mich ab"
        End If

        If cmdsp = "abwägen" Then
            cmdsp = "melde mich ab"
        End If

        If cmdsp = "abendmeldung" Then
            cmdsp = "melde mich ab"
        End If

        If cmdsp = "wegen" Then
            cmdsp = "melde mich ab"
        End If

        If cmdsp = "ähnlich ab" Then
            cmdsp = "melde mich ab"
        End If

        If cmdsp = "mich ab" Then
            cmdsp = "melde mich ab"
        End If

        If cmdsp = "denn ich ab" Then
            cmdsp = "melde mich ab"
        End If

        If cmdsp = "mämlich ab" Then
            cmdsp = "melde mich ab"
        End If

        If cmdsp = "gelegentlich auch" Then
            cmdsp = "melde mich ab"
        End If

        If cmdsp = "gelegentlich vom computer a" Then
            cmdsp = "melde mich ab"
        End If

        If cmdsp = "gelegentlich vom computer ab" Then
            cmdsp = "melde mich ab"
        End If

        If cmdsp = "bei den computer" Then
            cmdsp = "computer sperren"
        End If

        If cmdsp = "werde den computer" Then
            cmdsp = "computer sperren"
        End If

        If cmdsp = "wäre den computer" Then
            cmdsp = "computer sperren"
        End If

        If cmdsp = "wäre die computer" Then
            cmdsp = "computer sperren"
        End If

        If cmdsp = "wäre den pc" Then
            cmdsp = "computer sperren"
        End If

        If cmdsp = "sie sperren" Then
            cmdsp = "computer sperren"
        End If

        If cmdsp = "während" Then
            cmdsp = "computer sperren"
        End If

        If cmdsp = "wären" Then
            cmdsp = "computer sperren"
        End If

        If cmdsp = "den computer schworen" Then
            cmdsp = "computer sperren"
        End If

        If cmdsp = "uhren im computer" Then
            cmdsp = "computer sperren"
        End If

        If cmdsp = "ohne den computer" Then
            cmdsp = "computer sperren"
        End If

        If cmdsp = "genau" Then
            cmdsp = "verlauf"
        End If

        If cmdsp = "das krankenhaus" Then
            cmdsp = "verlauf"
        End If

        If cmdsp = "rudi" Then
            cmdsp = "audio"
        End If

        If cmdsp = "rein" Then
            cmdsp = "bereinigen"
        End If

        If cmdsp = "wo ein" Then
            cmdsp = "bereinigen"
        End If

        If cmdsp = "emu die" Then
            cmdsp = "symbole"
        End If

        If cmdsp = "laufwerken" Then
            cmdsp = "laufwerk prüfen"
        End If

        If cmdsp = "franken" Then
            cmdsp = "farbton"
        End If

        If cmdsp = "sie die informationen" Then
            cmdsp = "systeminformationen"
        End If

        If cmdsp = "die karten sind" Then
            cmdsp = "duplikate"
        End If

        If cmdsp = "die karten sie" Then
            cmdsp = "duplikate"
        End If

        If cmdsp = "in den" Then
            cmdsp = "hilfe"
        End If

        If cmdsp = "kanther" Then
            cmdsp = "kalender"
        End If

        If cmdsp = "kommentar" Then
            cmdsp = "kalender"
        End If

        If cmdsp = "vor dem computer unter" Then
            cmdsp = "windows herunterfahren"
        End If

        If cmdsp = "neustart" Then
            cmdsp = "windows neu starten"
        End If

        If cmdsp = "die installiere ein programm" Then
            cmdsp = "deinstallieren"
        End If

        If cmdsp = "programmen die installierung" Then
            cmdsp = "deinstallieren"
        End If

        If cmdsp = "dorthin" Then
            cmdsp = "akku"
        End If

        If cmdsp = "uschi" Then
            cmdsp = "verschieben"
        End If

        ' The suffix and prefix tests run after the exact ones and override them; e.g. "mach einen
        ' schnappschuss" ends in "schuss" and becomes "screenshot", which is an alias of entry 8.
        If Strings.Right(cmdsp, 6) = "schuss" Then
            cmdsp = "screenshot"
        End If

        ' The space at the start of each suffix makes it match only separate words; e.g. "zeig mir
        ' das aktuelle jahr" ends in " aktuelle jahr" (14 characters) and becomes "kalender".
        If Strings.Right(cmdsp, 15) = " aktuelles jahr" Then
            cmdsp = "kalender"
        End If

        If Strings.Right(cmdsp, 14) = " aktuelle jahr" Then
            cmdsp = "kalender"
        End If

        If Strings.Right(cmdsp, 12) = " dieses jahr" Then
            cmdsp = "kalender"
        End If

        ' A question starting with "wie kann ich " goes to help whatever follows it. Strings.Left
        ' returns the whole string when it is shorter than the count, so a shorter phrase simply
        ' fails the comparison.
        If Strings.Left(cmdsp, 13) = "wie kann ich " Then
            cmdsp = "hilfe"
        End If

        If Strings.Left(cmdsp, 13) = "sage mir wie " Then
            cmdsp = "hilfe"
        End If

        If Strings.Left(cmdsp, 16) = "erzähle mir wie " Then
            cmdsp = "hilfe"
        End If

        ' Used only for phrases under 20 characters, so a short phrase ending in a rescue or
        ' bookmark word is redirected while longer sentences keep their content. E.g. "fotos
        ' retten" (12 characters) becomes "datenrettung"; without this rewrite it would match the
        ' alias "fotos" of entry 1, which is scanned before entry 10.
        If Len(cmdsp) < 20 Then

            If Strings.Right(cmdsp, 9) = " die kate" Then
                cmdsp = "mehrfach"
            End If

            If Strings.Right(cmdsp, 7) = " retten" Then
                cmdsp = "datenrettung"
            End If

            If Strings.Right(cmdsp, 8) = " rettung" Then
                cmdsp = "datenrettung"
            End If

            If Strings.Right(cmdsp, 5) = " marx" Then
                cmdsp = "lesezeichen"
            End If

            If Strings.Right(cmdsp, 4) = " max" Then
                cmdsp = "lesezeichen"
            End If

        End If

        ' Substring tests for phrases under 40 characters. Appending a space lets a word at the
        ' very end match "center ", but there is no leading space, so the pattern may also be the
        ' end of a longer word. Each test sees the value left by the one before; e.g. "mein
        ' datacenter" contains "center " and becomes "operation center", and the tests after it
        ' then find nothing more.
        If Len(cmdsp) < 40 Then

            If InStr(cmdsp & " ", "center ") > 0 Then
                cmdsp = "operation center"
            End If

            If InStr(cmdsp & " ", "centere ") > 0 Then
                cmdsp = "operation center"
            End If

            If InStr(cmdsp & " ", "management ") > 0 Then
                cmdsp = "dateimanagement"
            End If

            If InStr(cmdsp & " ", "verwaltung ") > 0 Then
                cmdsp = "fotoverwaltung"
            End If

        End If

        ' Scans entries in index order and aliases in list order, and the first entry with any
        ' alias found wins, so a phrase that fits several entries gets the lowest index. E.g.
        ' "freier speicher" matches entry 16, the free-space report, before the alias "speicher"
        ' of entry 36 is reached.
        For i2 = 0 To 38
            Dim acmds = cmdList2(i2).Split("#")
            For i1 = 0 To acmds.Count - 1
                ' Padding both the phrase and the alias with spaces makes this a whole-word match:
                ' the alias "ton" of entry 6 is found in " ton aus " but not in " farbton ".
                If InStr(" " & cmdsp & " ", " " & acmds(i1) & " ") > 0 Then
                    ' Bookmark and history requests only store Speech_action 1 or 2 and count as
                    ' success; no window or program is opened for them in this form.
                    If cmdList(i2) = "#lesezeichen" Then
                        success = 1
                        SaveSetting("Operation Center x64 Platform", "tempvar", "Speech_action", 1)
                        GoTo 50
                    End If
                    If cmdList(i2) = "#verlauf" Then
                        success = 1
                        SaveSetting("Operation Center x64 Platform", "tempvar", "Speech_action", 2)
                        GoTo 50
                    End If

                    ' Opens a location web page by passing its address to explorer.exe, which
                    ' hands it to the default browser.
                    If cmdList(i2) = "#ip" Then
                        Shell("explorer.exe ""https://www.vendor-site.example/app/location/""", vbNormalFocus)
                        success = 1
                        GoTo 50
                    End If
                    ' Shutdown, restart, lock and logoff first stop Timer1 and Timer3, so the
                    ' timeout cannot close the application while the modal Form68 dialog is open.
                    ' If shutdownCancel reads "1" after the dialog closes, the action is skipped
                    ' with success still 0, which leads to the red flash and Speech_done 2.
                    If cmdList(i2) = "#shutdown" Then
                        Timer1.Enabled = False
                        Timer3.Enabled = False
                        Form68.initform()
                        Form68.Label1.Text = "Der Computer wird heruntergefahren..."
                        Form68.ShowDialog()
                        If shutdownCancel.Text = "1" Then GoTo 50
                        ' The shutdown itself is carried out by a batch file in the application
                        ' folder, run without a window.
                        Shell(My.Application.Info.DirectoryPath & "\shutdown.bat", vbHide)
                        success = 1
                        GoTo 50
                    End If
                    If cmdList(i2) = "#restart" Then
                        Timer1.Enabled = False
                        Timer3.Enabled = False
                        Form68.initform()
                        Form68.Label1.Text = "Der Computer wird neu gestartet..."
                        Form68.ShowDialog()
                        If shutdownCancel.Text = "1" Then GoTo 50
                        Shell(My.Application.Info.DirectoryPath & "\restart.bat", vbHide)
                        success = 1
                        GoTo 50
                    End If
                    If cmdList(i2) = "#lock" Then
                        Timer1.Enabled = False
                        Timer3.Enabled = False
                        Form68.initform()
                        Form68.Label1.Text = "Der Computer wird gesperrt..."
                        Form68.ShowDialog()
                        If shutdownCancel.Text = "1" Then GoTo 50
                        ' Locks the session through the LockWorkStation export called by rundll32;
                        ' logoff below uses shutdown /l.
                        Shell("rundll32.exe user32.dll,LockWorkStation", vbHide)
                        success = 1
                        GoTo 50
                    End If
                    If cmdList(i2) = "#logoff" Then
                        Timer1.Enabled = False
                        Timer3.Enabled = False
                        Form68.initform()
                        Form68.Label1.Text = "Sie werden abgemeldet..."
                        Form68.ShowDialog()
                        If shutdownCancel.Text = "1" Then GoTo 50
                        Shell("shutdown /l", vbHide)
                        success = 1
                        GoTo 50
                    End If

                    ' BatteryLifePercent is a fraction from 0 to 1. On mains power a battery at
                    ' exactly 1 gets the "connected" text and anything lower gets the charging
                    ' text; on battery power the level is shown. E.g. 0.734 is shown as Fix(73.4)
                    ' = 73 %. Speech_action 3 is stored afterwards.
                    If cmdList(i2) = "#batt" Then
                        Timer1.Enabled = False
                        Timer3.Enabled = False
                        Form69.initform()
                        If SystemInformation.PowerStatus.PowerLineStatus = PowerLineStatus.Online Then
                            If SystemInformation.PowerStatus.BatteryLifePercent = 1 Then
                                Form69.Res.Text = "Der PC ist an das Stromnetz angeschlossen."
                            Else
                                Form69.Res.Text = "Der Akku wird geladen:" & vbCrLf & vbCrLf & Fix(SystemInformation.PowerStatus.BatteryLifePercent * 100).ToString & " %"
                            End If
                        Else
                            Form69.Res.Text = "Akku-Ladestand:" & vbCrLf & vbCrLf & Fix(SystemInformation.PowerStatus.BatteryLifePercent * 100).ToString & " %"
                        End If
                        Form69.ShowDialog()
                        success = 1
                        SaveSetting("Operation Center x64 Platform", "tempvar", "Speech_action", 3)
                        GoTo 50
                    End If

                    ' Finds drive C by the first two characters of each DriveInfo's text; if no
                    ' drive matches, the text stays "–". The free space is shown in KB by default,
                    ' in MB above 1,048,576 bytes and in GB above 1,073,741,824 bytes, followed by
                    ' the free share of the total size as a truncated percentage.
                    If cmdList(i2) = "#space" Then
                        Timer1.Enabled = False
                        Timer3.Enabled = False
                        Dim freeS As String = "–"
                        For iz = 0 To IO.DriveInfo.GetDrives.Count - 1
                            If UCase(Strings.Left(IO.DriveInfo.GetDrives(iz).ToString, 2)) = "C:" Then
                                Dim bytes = IO.DriveInfo.GetDrives(iz).TotalFreeSpace
                                ' Worked example: 5,000,000,000 free bytes on a
                                ' 250,000,000,000-byte drive give 4.656… GB, formatted by "#.0" as
                                ' 4.7 with the current culture's decimal separator, and Fix(2) =
                                ' 2, so the result is "4.7 GB (2 %)".
                                freeS = Fix(bytes / 1024).ToString & " KB"
                                If bytes > 1048576 Then freeS = Format(bytes / 1048576, "#.0").ToString & " MB"
                                If bytes > 1073741824 Then freeS = Format(bytes / 1073741824, "#.0").ToString & " GB"
                                freeS = freeS & " (" & Fix(IO.DriveInfo.GetDrives(iz).TotalFreeSpace / IO.DriveInfo.GetDrives(iz).TotalSize * 100).ToString & " %)"
                                Exit For
                            End If
                        Next
                        Form69.initform()
                        Form69.Res.Text = "Freier Speicher auf Laufwerk C:" & vbCrLf & vbCrLf & freeS
                        Form69.ShowDialog()
                        success = 1
                        SaveSetting("Operation Center x64 Platform", "tempvar", "Speech_action", 3)
                        GoTo 50
                    End If

                    ' Writes a one-line batch file that runs start on the apps-and-features
                    ' settings URI, then runs it without a window; OpenMode.Output replaces any
                    ' copy left by an earlier session.
                    If cmdList(i2) = "#uninst" Then
                        FileOpen(1, WorkDir & "~runsettings.bat", OpenMode.Output)
                        PrintLine(1, "@start ms-settings:appsfeatures")
                        FileClose(1)
                        Shell(WorkDir & "~runsettings.bat", vbHide)
                        success = 1
                        GoTo 50
                    End If
                    ' Same batch file, this time pointing at the Settings start page.
                    If cmdList(i2) = "#settings" Then
                        FileOpen(1, WorkDir & "~runsettings.bat", OpenMode.Output)
                        PrintLine(1, "@start ms-settings:")
                        FileClose(1)
                        Shell(WorkDir & "~runsettings.bat", vbHide)
                        success = 1
                        GoTo 50
                    End If
                    ' Opens the shell's dialog for connecting a network drive.
                    If cmdList(i2) = "#netdrive" Then
                        Shell("RUNDLL32.EXE Shell32,SHHelpShortcuts_RunDLL Connect", vbNormalFocus)
                        success = 1
                        GoTo 50
                    End If
                    ' Creates an empty file on the desktop and hands its path to the new-shortcut
                    ' wizard in appwiz.cpl, which works on that file.
                    If cmdList(i2) = "#icon" Then
                        FileOpen(1, My.Computer.FileSystem.SpecialDirectories.Desktop & "\newlink.tmp", OpenMode.Output)
                        FileClose(1)
                        Shell("rundll32.exe appwiz.cpl,NewLinkHere " & My.Computer.FileSystem.SpecialDirectories.Desktop & "\newlink.tmp", vbNormalFocus)
                        success = 1
                        GoTo 50
                    End If
                    ' Every other entry is a command line relative to the application folder;
                    ' Shell passes the text after the first space on as an argument, e.g.
                    ' "/calendar" for entry 25.
                    success = 1
                    Shell(My.Application.Info.DirectoryPath & "\" & cmdList(i2), vbNormalFocus)

                    ' The maintenance entry stores Speech_action 3 and closes at once through
                    ' Timer1_Tick, so recnOk and Speech_success are not written on this path;
                    ' success is already 1, so Speech_done is still 3.
                    If cmdList(i2) = "Maintenance.exe" Then
                        SaveSetting("Operation Center x64 Platform", "tempvar", "Speech_action", 3)
                        success = 1
                        Timer1_Tick(Me, e)
                        Exit Sub
                    End If

                    GoTo 50
                End If
            Next
        Next i2
50:     recnOk = 1
        ' Speech_success is written under Settings whenever a phrase has been processed, whether
        ' or not a command matched.
        SaveSetting("Operation Center x64 Platform", "Settings", "Speech_success", 1)
        ' Closes the session directly instead of waiting for the timeout; Timer1_Tick ends the
        ' application.
        Timer1_Tick(Me, e)

    End Sub
    ''' <summary>
    ''' English result handler with the same flow as the German one, but with its own table and
    ''' rewrites. It trims right after filler removal, runs the prefix and suffix rewrites before
    ''' the exact ones, has no ". " strip, and launches the maintenance entry like any other program
    ''' without storing Speech_action. Its indexes differ from the German table, e.g. battery is 16
    ''' here and free space is 36.
    ''' </summary>
    Private Sub recogniseEN_SpeechRecognized(ByVal sender As Object, ByVal e As System.Speech.Recognition.SpeechRecognizedEventArgs) Handles recogniseEN.SpeechRecognized
        On Error Resume Next

        Dim cmdList As String()
        Dim cmdList2 As String()
        ' These arrays hold exactly 39 entries, the same range as the scan from 0 to 38 below.
        cmdList2 = New String(38) {}

        cmdList = New String(38) {}
        cmdList2(0) = "file manager#files manager#operation center#operation#center#main program#arrangement#arrangements#main problem#captial#miniature#"
        cmdList(0) = "OC-all-CPUs.exe"
        cmdList2(1) = "show photos#show photo#manage photos#manage photo#manage pictures#manage picture#pictures#picture#photos#photo#"
        cmdList(1) = "LorriBex.exe"
        cmdList2(2) = "editor#edit#new file#"
        cmdList(2) = "OCEdit.exe"
        cmdList2(3) = "ftp#client#upload#"
        cmdList(3) = "JALMETEC.exe"
        cmdList2(4) = "search#find a file#find file#find files#"
        cmdList(4) = "OC-all-CPUs-Ext.exe /search0"
        cmdList2(5) = "bookmarks#remarks#"
        cmdList(5) = "#lesezeichen"
        cmdList2(6) = "audio#sound#music#record#recording#recordings#recorder#"
        cmdList(6) = "OC-all-CPUs-Ext.exe /audiorec"
        cmdList2(7) = "clean#cleanup#clean up#cleaning#temporary files#temporary file#"
        cmdList(7) = "OC-all-CPUs-Ext.exe /bereinigen"
        cmdList2(8) = "screenshot#screen#snapshot#shot#capture#capturing#photographing#content#screen shot#screen shots#snap shot#"
        cmdList(8) = "OC-all-CPUs-Ext.exe /capture"
        cmdList2(9) = "website#webpage#web page#web pages#web site#web sites#internet presence#online presence#internet presents#online presents#what site#what sites#let site#let sites#inside donald#so i donald#beside donald#"
        cmdList(9) = "OC-all-CPUs-Ext.exe /website"
        cmdList2(10) = "recovery#recover#rescue#we cover#"
        cmdList(10) = "OC-all-CPUs-Ext.exe /datenrettung"
        cmdList2(11) = "clipboard#extended#"
        cmdList(11) = "OC-all-CPUs-Ext.exe /eclp"
        cmdList2(12) = "repair#maintenance#maintain#"
        cmdList(12) = "Maintenance.exe"
        cmdList2(13) = "symbol#symbols#emoji#emojis#smiley#smileys#"
        cmdList(13) = "OC-all-CPUs-Ext.exe /symbole"
        cmdList2(14) = "download#downloadmanager#download manager#downloads#donald#"
        cmdList(14) = "OC-all-CPUs-Ext.exe /download"
        cmdList2(15) = "color#colors#colour#colours#value#pixel#pixels#determine#connor#connors#"
        cmdList(15) = "OC-all-CPUs-Ext.exe /color"
        cmdList2(16) = "battery#charge level#charging#energy#"
        cmdList(16) = "#batt"
        cmdList2(17) = "export#exports#exporting#"
        cmdList(17) = "OC-all-CPUs-Ext.exe /export"
        cmdList2(18) = "multiple#duplicate#duplicates#"
        cmdList(18) = "OC-all-CPUs-Ext.exe /multiplefiles"
        cmdList2(19) = "modulate#modulates#module#modules#"
        cmdList(19) = "OC-all-CPUs-Ext.exe /textbausteine"
        cmdList2(20) = "check drive#check hard disk#check a drive#check hard drive#"
        cmdList(20) = "OC-all-CPUs-Ext.exe /checkdrive"
        cmdList2(21) = "system#information#pc#components#equipment#technical data#about this pc#about this computer#"
        cmdList(21) = "OC-all-CPUs-Ext.exe /pc"
        cmdList2(22) = "history#historical#his story#"
        cmdList(22) = "#verlauf"
        cmdList2(23) = "ascii#code#codes#court#courts#table#character#characters#"
        cmdList(23) = "OC-all-CPUs-Ext.exe /ascii"
        cmdList2(24) = "help#manual#operation manual#operations manual#user manual#users manual#"
        cmdList(24) = "OC-all-CPUs-Ext.exe /help"
        cmdList2(25) = "calendar#annual#planner#lender#"
        cmdList(25) = "OC-all-CPUs-Ext.exe /calendar"
        cmdList2(26) = "ip address#p address#my address#the address#location#position#it address#he address#80 address#i pity address#"
        cmdList(26) = "#ip"
        cmdList2(27) = "shutdown windows#shutdown computer#shutdown pc#shutdown the computer#shutdown the pc#switch off the computer#switch off the pc#switch off computer#switch off pc#computer switch off#pc switch off#"
        cmdList(27) = "#shutdown"
        cmdList2(28) = "windows restart#restart windows#restart pc#restart the pc#pc restart#restart computer#restart the computer#computer restart#"
        cmdList(28) = "#restart"
        cmdList2(29) = "lock the computer#lock the pc#computer lock#pc lock#lock down computer#lock down pc#"
        cmdList(29) = "#lock"
        cmdList2(30) = "log me off#log me out#logout#logoff#lock me off#lock me out#log out#log off#lock out#lock off#"
        cmdList(30) = "#logoff"
        cmdList2(31) = "uninstall#remove program#remove a program#remove programs#remove application#remove an application#remove app#remove an app#remove apps#installer#installation#"
        cmdList(31) = "#uninst"
        cmdList2(32) = "settings#configuration#configure#consideration#consider#"
        cmdList(32) = "#settings"
        cmdList2(33) = "connect network#connect a network#connect to network#"
        cmdList(33) = "#netdrive"
        cmdList2(34) = "create shortcut#create icon#create symbol#create a shortcut#create an icon#create a symbol#create a new shortcut#create a new icon#create a new symbol#creating shortcuts#"
        cmdList(34) = "#icon"
        cmdList2(35) = "memory#memories#assignment#analyze#analyse#analysis#"
        cmdList(35) = "OC-all-CPUs-Ext.exe /speicherbelegung"
        cmdList2(36) = "hard disk space#free hard disk space#free on the hard disk#left on the hard disk#heart disk space#free heart disk space#free on the heart disk#left on the heart disk#"
        cmdList(36) = "#space"
        cmdList2(37) = "copy#copying#move#moving#delete#deleting#duplicating#"
        cmdList(37) = "OC-all-CPUs.exe"
        cmdList2(38) = "notes#note#notepad#notebook#list#task#tasks#todo#todos#to do#to dos#"
        cmdList(38) = "OC-all-CPUs-Ext.exe /notizzettel"

        Dim cmdsp As String

        cmdsp = " " & LCase(e.Result.Text).Replace("-", "") & " "

        ' Fillers are removed as in the German handler, together with both of their spaces; Trim
        ' follows at once, so every test below sees the bare phrase.
        cmdsp = Replace(cmdsp, " hello ", "")
        cmdsp = Replace(cmdsp, " please ", "")
        cmdsp = Replace(cmdsp, " i want ", "")
        cmdsp = Replace(cmdsp, " i will ", "")
        cmdsp = Replace(cmdsp, " thanks ", "")
        cmdsp = Replace(cmdsp, " thank you ", "")
        cmdsp = Trim(cmdsp)

        ' Prefix and suffix rewrites come first here, so an exact test further down still sees,
        ' and may replace, their result.
        If Strings.Left(cmdsp, 8) = "fulford " Then
            cmdsp = "photos"
        End If

        If Strings.Left(cmdsp, 18) = "opened the eighth " Then
            cmdsp = "editor"
        End If

        If Strings.Left(cmdsp, 16) = "chopped windows " Then
            cmdsp = "shutdown windows"
        End If

        ' Any phrase ending in "shot", even inside a word such as "snapshot", becomes "capture",
        ' an alias of the same entry 8.
        If Strings.Right(cmdsp, 4) = "shot" Then
            cmdsp = "capture"
        End If

        If Strings.Right(cmdsp, 11) = " four goals" Then
            cmdsp = "photos"
        End If

        If Strings.Right(cmdsp, 11) = " four calls" Then
            cmdsp = "photos"
        End If

        If Strings.Right(cmdsp, 11) = " four tours" Then
            cmdsp = "photos"
        End If

        ' The leading space keeps this to a separate word: "show the board" becomes "clipboard",
        ' while "open the keyboard" ends in "yboard" and is left as it is.
        If Strings.Right(cmdsp, 6) = " board" Then
            cmdsp = "clipboard"
        End If

        If Strings.Right(cmdsp, 7) = " bought" Then
            cmdsp = "clipboard"
        End If

        If Strings.Right(cmdsp, 5) = " tore" Then
            cmdsp = "editor"
        End If

        If Strings.Right(cmdsp, 5) = " tour" Then
            cmdsp = "editor"
        End If

        ' Questions starting with these words go to help whatever follows.
        If Strings.Left(cmdsp, 10) = "how can i " Then
            cmdsp = "help"
        End If

        If Strings.Left(cmdsp, 12) = "tell me how " Then
            cmdsp = "help"
        End If

        If Strings.Left(cmdsp, 14) = "tell me about " Then
            cmdsp = "help"
        End If

        ' Exact rewrites of whole utterances, each comparing the current value; e.g. "where am i"
        ' becomes "ip address", an alias of entry 26.
        If cmdsp = "fdp" Then
            cmdsp = "ftp"
        End If

        If cmdsp = "it's tb" Then
            cmdsp = "ftp"
        End If

        If cmdsp = "it's tp" Then
            cmdsp = "ftp"
        End If

        If cmdsp = "of tb" Then
            cmdsp = "ftp"
        End If

        If cmdsp = "of tp" Then
            cmdsp = "ftp"
        End If

        If cmdsp = "and tb" Then
            cmdsp = "ftp"
        End If

        If cmdsp = "and tp" Then
            cmdsp = "ftp"
        End If

        If cmdsp = "so" Then
            cmdsp = "search"
        End If

        If cmdsp = "but monks" Then
            cmdsp = "bookmarks"
        End If

        If cmdsp = "but locks" Then
            cmdsp = "bookmarks"
        End If

        If cmdsp = "but knox" Then
            cmdsp = "bookmarks"
        End If

        If cmdsp = "but knocks" Then
            cmdsp = "bookmarks"
        End If

        If cmdsp = "his door" Then
            cmdsp = "history"
        End If

        If cmdsp = "all the menu are" Then
            cmdsp = "help"
        End If

        If cmdsp = "but linda" Then
            cmdsp = "calendar"
        End If

        If cmdsp = "where am i" Then
            cmdsp = "ip address"
        End If

        If cmdsp = "where am i standing" Then
            cmdsp = "ip address"
        End If

        If cmdsp = "where in my standing" Then
            cmdsp = "ip address"
        End If

        If cmdsp = "what place am i" Then
            cmdsp = "ip address"
        End If

        If cmdsp = "and do" Then
            cmdsp = "to do"
        End If

        If cmdsp = "some do" Then
            cmdsp = "to do"
        End If

        If cmdsp = "all in the" Then
            cmdsp = "calendar"
        End If

        If cmdsp = "when the" Then
            cmdsp = "calendar"
        End If

        If cmdsp = "then the" Then
            cmdsp = "calendar"
        End If

        If cmdsp = "then the are" Then
            cmdsp = "calendar"
        End If

        If cmdsp = "this year" Then
            cmdsp = "calendar"
        End If

        If cmdsp = "bought" Then
            cmdsp = "clipboard"
        End If

        If cmdsp = "lockdown" Then
            cmdsp = "lock the computer"
        End If

        If cmdsp = "lockamy out" Then
            cmdsp = "log me out"
        End If

        If cmdsp = "lockamy off" Then
            cmdsp = "log me off"
        End If

        If cmdsp = "lockamy a low" Then
            cmdsp = "log me off"
        End If

        If cmdsp = "what wolf" Then
            cmdsp = "log me off"
        End If

        If cmdsp = "wolf" Then
            cmdsp = "log me off"
        End If

        If cmdsp = "the loaf" Then
            cmdsp = "log me off"
        End If

        If cmdsp = "the off" Then
            cmdsp = "log me off"
        End If

        If cmdsp = "you will she" Then
            cmdsp = "emojis"
        End If

        If cmdsp = "you will she´s" Then
            cmdsp = "emojis"
        End If

        If cmdsp = "you mold she" Then
            cmdsp = "emojis"
        End If

        If cmdsp = "you mold she´s" Then
            cmdsp = "emojis"
        End If

        If cmdsp = "don't know" Then
            cmdsp = "download"
        End If

        If cmdsp = "below" Then
            cmdsp = "download"
        End If

        If cmdsp = "but to re" Then
            cmdsp = "battery"
        End If

        If cmdsp = "trilogy" Then
            cmdsp = "battery"
        End If

        If cmdsp = "for the hard disk" Then
            cmdsp = "check drive"
        End If

        If cmdsp = "disk true" Then
            cmdsp = "check drive"
        End If

        If cmdsp = "switch also dc" Then
            cmdsp = "shutdown windows"
        End If

        If cmdsp = "switch also pc" Then
            cmdsp = "shutdown windows"
        End If

        If cmdsp = "switch all the c" Then
            cmdsp = "shutdown windows"
        End If

        If cmdsp = "restart" Then
            cmdsp = "windows restart"
        End If

        If cmdsp = "restart on shorter" Then
            cmdsp = "windows restart"
        End If

        If cmdsp = "restart the c" Then
            cmdsp = "windows restart"
        End If

        If cmdsp = "locked the c" Then
            cmdsp = "lock the computer"
        End If

        If cmdsp = "locked the pc" Then
            cmdsp = "lock the computer"
        End If

        If cmdsp = "lock that bc" Then
            cmdsp = "lock the computer"
        End If

        If cmdsp = "lock that pc" Then
            cmdsp = "lock the computer"
        End If

        If cmdsp = "look easy" Then
            cmdsp = "lock the computer"
        End If

        If cmdsp = "locked pc" Then
            cmdsp = "lock the computer"
        End If

        If cmdsp = "locked c" Then
            cmdsp = "lock the computer"
        End If

        If cmdsp = "lockamy all" Then
            cmdsp = "log me off"
        End If

        If cmdsp = "lockamy all looked" Then
            cmdsp = "log me off"
        End If

        If cmdsp = "city" Then
            cmdsp = "settings"
        End If

        If cmdsp = "network twice" Then
            cmdsp = "connect network"
        End If

        If cmdsp = "network links" Then
            cmdsp = "connect network"
        End If

        If cmdsp = "networked twice" Then
            cmdsp = "connect network"
        End If

        If cmdsp = "networked links" Then
            cmdsp = "connect network"
        End If

        If cmdsp = "memory and location" Then
            cmdsp = "memory"
        End If

        If cmdsp = "a disk space" Then
            cmdsp = "hard disk space"
        End If

        If cmdsp = "free hot disk space" Then
            cmdsp = "hard disk space"
        End If

        If cmdsp = "hard disk based" Then
            cmdsp = "hard disk space"
        End If

        If cmdsp = "corporate" Then
            cmdsp = "copy"
        End If

        If cmdsp = "cokie" Then
            cmdsp = "copy"
        End If

        If cmdsp = "cookie" Then
            cmdsp = "copy"
        End If

        If cmdsp = "todd woods" Then
            cmdsp = "to do"
        End If

        If cmdsp = "total release" Then
            cmdsp = "to do"
        End If

        If cmdsp = "total reduced" Then
            cmdsp = "to do"
        End If

        ' Substring tests for phrases under 40 characters, with the same rule as in the German
        ' handler: each test sees the value left by the one before it. The last two look for a
        ' pattern with a leading space and no trailing one, so they can also hit the start of a
        ' longer word. E.g. "open the manager" contains "manager " and becomes "file manager", an
        ' alias of entry 0.
        If Len(cmdsp) < 40 Then
            If InStr(cmdsp & " ", "center ") > 0 Then
                cmdsp = "operation center"
            End If

            If InStr(cmdsp & " ", "centere ") > 0 Then
                cmdsp = "operation center"
            End If

            If InStr(cmdsp & " ", "central ") > 0 Then
                cmdsp = "operation center"
            End If

            If InStr(cmdsp & " ", "manager ") > 0 Then
                cmdsp = "file manager"
            End If

            If InStr(cmdsp & " ", "management ") > 0 Then
                cmdsp = "file management"
            End If

            If InStr(cmdsp, " can end up") > 0 Then
                cmdsp = "calendar"
            End If

            If InStr(cmdsp, " text more d") > 0 Then
                cmdsp = "modules"
            End If
        End If

        ' Same first-match scan as the German handler: the lowest index with any whole-word alias
        ' in the phrase wins.
        For i2 = 0 To 38
            Dim acmds = cmdList2(i2).Split("#")
            For i1 = 0 To acmds.Count - 1
                If InStr(" " & cmdsp & " ", " " & acmds(i1) & " ") > 0 Then
                    If cmdList(i2) = "#lesezeichen" Then
                        success = 1
                        SaveSetting("Operation Center x64 Platform", "tempvar", "Speech_action", 1)
                        GoTo 50
                    End If
                    If cmdList(i2) = "#verlauf" Then
                        success = 1
                        SaveSetting("Operation Center x64 Platform", "tempvar", "Speech_action", 2)
                        GoTo 50
                    End If

                    ' The English location page gets a language parameter appended to the same
                    ' address.
                    If cmdList(i2) = "#ip" Then
                        Shell("explorer.exe ""https://www.vendor-site.example/app/location/?lang=en""", vbNormalFocus)
                        success = 1
                        GoTo 50
                    End If
                    ' Same sequence as the German handler: stop the timers, show Form68 modally,
                    ' skip the action if shutdownCancel reads "1", and otherwise run the batch
                    ' file.
                    If cmdList(i2) = "#shutdown" Then
                        Timer1.Enabled = False
                        Timer3.Enabled = False
                        Form68.initform()
                        Form68.Label1.Text = "The computer is shutting down..."
                        Form68.ShowDialog()
                        If shutdownCancel.Text = "1" Then GoTo 50
                        Shell(My.Application.Info.DirectoryPath & "\shutdown.bat", vbHide)
                        success = 1
                        GoTo 50
                    End If
                    If cmdList(i2) = "#restart" Then
                        Timer1.Enabled = False
                        Timer3.Enabled = False
                        Form68.initform()
                        Form68.Label1.Text = "The computer is restarting..."
                        Form68.ShowDialog()
                        If shutdownCancel.Text = "1" Then GoTo 50
                        Shell(My.Application.Info.DirectoryPath & "\restart.bat", vbHide)
                        success = 1
                        GoTo 50
                    End If
                    If cmdList(i2) = "#lock" Then
                        Timer1.Enabled = False
                        Timer3.Enabled = False
                        Form68.initform()
                        Form68.Label1.Text = "The computer is locked..."
                        Form68.ShowDialog()
                        If shutdownCancel.Text = "1" Then GoTo 50
                        Shell("rundll32.exe user32.dll,LockWorkStation", vbHide)
                        success = 1
                        GoTo 50
                    End If
                    If cmdList(i2) = "#logoff" Then
                        Timer1.Enabled = False
                        Timer3.Enabled = False
                        Form68.initform()
                        Form68.Label1.Text = "You will be logged out..."
                        Form68.ShowDialog()
                        If shutdownCancel.Text = "1" Then GoTo 50
                        Shell("shutdown /l", vbHide)
                        success = 1
                        GoTo 50
                    End If

                    If cmdList(i2) = "#batt" Then
                        Timer1.Enabled = False
                        Timer3.Enabled = False
                        Form69.initform()
                        If SystemInformation.PowerStatus.PowerLineStatus = PowerLineStatus.Online Then
                            If SystemInformation.PowerStatus.BatteryLifePercent = 1 Then
                                Form69.Res.Text = "The PC is connected to the power supply."
                            Else
                                Form69.Res.Text = "The battery is charging:" & vbCrLf & vbCrLf & Fix(SystemInformation.PowerStatus.BatteryLifePercent * 100).ToString & " %"
                            End If
                        Else
                            Form69.Res.Text = "Battery charge level:" & vbCrLf & vbCrLf & Fix(SystemInformation.PowerStatus.BatteryLifePercent * 100).ToString & " %"
                        End If
                        Form69.ShowDialog()
                        success = 1
                        SaveSetting("Operation Center x64 Platform", "tempvar", "Speech_action", 3)
                        GoTo 50
                    End If

                    If cmdList(i2) = "#space" Then
                        Timer1.Enabled = False
                        Timer3.Enabled = False
                        Dim freeS As String = "–"
                        For iz = 0 To IO.DriveInfo.GetDrives.Count - 1
                            If UCase(Strings.Left(IO.DriveInfo.GetDrives(iz).ToString, 2)) = "C:" Then
                                Dim bytes = IO.DriveInfo.GetDrives(iz).TotalFreeSpace
                                freeS = Fix(bytes / 1024).ToString & " KB"
                                If bytes > 1048576 Then freeS = Format(bytes / 1048576, "#.0").ToString & " MB"
                                If bytes > 1073741824 Then freeS = Format(bytes / 1073741824, "#.0").ToString & " GB"
                                freeS = freeS & " (" & Fix(IO.DriveInfo.GetDrives(iz).TotalFreeSpace / IO.DriveInfo.GetDrives(iz).TotalSize * 100).ToString & " %)"
                                Exit For
                            End If
                        Next
                        Form69.initform()
                        Form69.Res.Text = "Free Space on Drive C:" & vbCrLf & vbCrLf & freeS
                        Form69.ShowDialog()
                        success = 1
                        SaveSetting("Operation Center x64 Platform", "tempvar", "Speech_action", 3)
                        GoTo 50
                    End If

                    If cmdList(i2) = "#uninst" Then
                        FileOpen(1, WorkDir & "~runsettings.bat", OpenMode.Output)
                        PrintLine(1, "@start ms-settings:appsfeatures")
                        FileClose(1)
                        Shell(WorkDir & "~runsettings.bat", vbHide)
                        success = 1
                        GoTo 50
                    End If
                    If cmdList(i2) = "#settings" Then
                        FileOpen(1, WorkDir & "~runsettings.bat", OpenMode.Output)
                        PrintLine(1, "@start ms-settings:")
                        FileClose(1)
                        Shell(WorkDir & "~runsettings.bat", vbHide)
                        success = 1
                        GoTo 50
                    End If
                    If cmdList(i2) = "#netdrive" Then
                        Shell("RUNDLL32.EXE Shell32,SHHelpShortcuts_RunDLL Connect", vbNormalFocus)
                        success = 1
                        GoTo 50
                    End If
                    If cmdList(i2) = "#icon" Then
                        FileOpen(1, My.Computer.FileSystem.SpecialDirectories.Desktop & "\newlink.tmp", OpenMode.Output)
                        FileClose(1)
                        Shell("rundll32.exe appwiz.cpl,NewLinkHere " & My.Computer.FileSystem.SpecialDirectories.Desktop & "\newlink.tmp", vbNormalFocus)
                        success = 1
                        GoTo 50
                    End If
                    ' Every other entry, including maintenance, is launched from the application
                    ' folder, and the handler then closes through label 50.
                    success = 1
                    Shell(My.Application.Info.DirectoryPath & "\" & cmdList(i2), vbNormalFocus)
                    GoTo 50
                End If
            Next
        Next i2
50:     recnOk = 1
        SaveSetting("Operation Center x64 Platform", "Settings", "Speech_success", 1)
        Timer1_Tick(Me, e)

    End Sub

    ''' <summary>
    ''' The single closing routine, reached by the Timer1 timeout, by either speech handler after a
    ''' phrase, and by a cancel. It stops both timers and the active engine, writes Speech_done
    ''' under Temporary (4 cancel, 3 success, 2 heard but nothing carried out, 1 nothing heard),
    ''' flashes the form green or red, and ends the process.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Stopping both timers first keeps Timer1 from firing again and Timer3 from painting its
        ' bar over the flash color.
        Timer1.Enabled = False
        Timer3.Enabled = False
        ' Uses the same language test as listen, so the engine that was started is the one
        ' stopped.
        If Form1.lang.Text = "1" Then
            recogniseEN.RecognizeAsyncStop()
        Else
            recogniseDE.RecognizeAsyncStop()
        End If
        ' A cancel skips the flash and goes straight to exit.
        If breakNow = 1 Then
            SaveSetting("Operation Center x64 Platform", "Temporary", "Speech_done", 4)
            GoTo 20
        Else
            If success = 1 Then
                ' Refresh paints the green at once, because the wait loop below blocks the UI
                ' thread and no normal repaint could happen before exit.
                Me.BackColor = Color.FromArgb(0, 160, 0)
                Me.BackgroundImage = Nothing
                Me.Refresh()
                SaveSetting("Operation Center x64 Platform", "Temporary", "Speech_done", 3)
                ' Busy wait: tn0 is the number of milliseconds since a fixed UTC time and tn1 is
                ' tn0 plus 150, so the loop spins until 150 ms have passed; e.g. tn0 = 1,000 ends
                ' once the clock reads past 1,150. The red case waits 250 ms the same way.
                Dim tn0 = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
                Dim tn1 As Double
                Do
                    tn1 = tn0 + 150
                Loop Until tn1 < (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
            Else
                Me.BackColor = Color.FromArgb(160, 0, 0)
                Me.BackgroundImage = Nothing
                Me.Refresh()
                ' recnOk tells a processed phrase with no match, or a cancelled Form68 dialog (2),
                ' from a timeout with nothing recognized (1).
                If recnOk = 1 Then
                    SaveSetting("Operation Center x64 Platform", "Temporary", "Speech_done", 2)
                Else
                    SaveSetting("Operation Center x64 Platform", "Temporary", "Speech_done", 1)
                End If
                Dim tn0 = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
                Dim tn1 As Double
                Do
                    tn1 = tn0 + 250
                Loop Until tn1 < (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
            End If
        End If

20:
        ' Application.Exit followed by End ends the process, so the form and its engines serve a
        ' single session and nothing after this runs.
        Application.Exit()
        End

    End Sub

    ''' <summary>
    ''' Public entry point: enables all three timers, starts recognition of one phrase on the engine
    ''' set up in the constructor, and shows the form. With RecognizeMode.Single the engine stops
    ''' after its first result, which goes to that language's SpeechRecognized handler; if no result
    ''' comes, Timer1's tick ends the session instead.
    ''' </summary>
    Public Sub listen()
        On Error Resume Next
        Timer1.Enabled = True
        Timer2.Enabled = True
        Timer3.Enabled = True
        If Form1.lang.Text = "1" Then
            recogniseEN.RecognizeAsync(Speech.Recognition.RecognizeMode.Single)
        Else
            recogniseDE.RecognizeAsync(Speech.Recognition.RecognizeMode.Single)
        End If
        Me.Show()
    End Sub

    ''' <summary>
    ''' One-shot setup that disables itself on its first tick, so Timer2.Enabled turning False also
    ''' marks the point from which Escape and clicks may cancel.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
        ' The buffer takes the form's size at this moment and is filled with dark gray; Timer3
        ' later works out bar widths from Me.Width and draws into this buffer.
        bgCache = New Bitmap(Me.Width, Me.Height)
        Using bufferMap As Graphics = Graphics.FromImage(bgCache)
            bufferMap.Clear(Color.FromArgb(12, 12, 12))
        End Using
        ' Makes the form slightly see-through once the buffer exists.
        Me.Opacity = 0.97
    End Sub

    ''' <summary>
    ''' Progress animation only: each tick advances prozCnt and widens a lighter gray bar drawn from
    ''' the left edge of bgCache; ending the session is left to Timer1, the handlers and a cancel.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        On Error Resume Next
        prozCnt = prozCnt + 1

        ' Stops itself once the count reaches 70, so the last bar drawn is the one for 69.
        If prozCnt >= 70 Then
            Timer3.Enabled = False
            Exit Sub
        End If

        If prozCnt < 0 Then Exit Sub 'in Hintergrund-Buffer reinzeichnen
        Using bufferMap As Graphics = Graphics.FromImage(bgCache)
            ' The bar covers prozCnt × 1.61 percent of the form width, so it spans the whole width
            ' from prozCnt 63 (101.43 %); e.g. a 400-pixel form at prozCnt 10 gets CInt(4 × 16.1)
            ' = 64 pixels. A clone of the buffer is then shown as the background, so the form
            ' holds its own bitmap while bgCache keeps being drawn into.
            bufferMap.FillRectangle(New SolidBrush(Color.FromArgb(56, 56, 56)), 0, 0, CInt((Me.Width / 100) * (prozCnt * 1.61)), Me.Height)
        End Using

        'Alle Hintergründe durch Hintergrund-Buffer ersetzen
        Me.BackgroundImage = bgCache.Clone
    End Sub

    ''' <summary>
    ''' Escape cancels only after Timer2 has run; before that the key is ignored. A cancel sets
    ''' breakNow and closes with Speech_done 4.
    ''' </summary>
    Private Sub Form67_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Escape And Timer2.Enabled = False Then
            breakNow = 1
            Timer1_Tick(Me, e)
        End If
    End Sub

    ''' <summary>
    ''' A left click cancels in the same way as Escape and under the same Timer2 condition.
    ''' </summary>
    Private Sub Form67_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Timer2.Enabled = False Then
                breakNow = 1
                Timer1_Tick(Me, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clicks on the picture box are passed on, so they cancel just like clicks on the form itself.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        On Error Resume Next
        Form67_MouseDown(Me, e)
    End Sub

End Class
