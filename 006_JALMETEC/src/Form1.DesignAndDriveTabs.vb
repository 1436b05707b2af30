' Reads display preferences and the drive list from the VB per-user settings store and applies
' them to this form's controls. updateContrastSetting tints one header label, and loadDesign calls
' it first, then loads stored RGB triples into swatch controls on Form3 and reads colours and
' images back from Form3 to restyle panels, lists, separator lines and buttons. EinlesenLaufwerke
' labels up to five drive tabs, drops tabs from the right until the row plus nav1F fits within
' Panel14's width, and then places nav1F. If the scan took more than ten seconds, it may show a
' one-time note about network drives, in English or German.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub updateContrastSetting()
        ' With On Error Resume Next, a failing statement is skipped and the next one runs, so an
        ' unreadable setting leaves the earlier colour in place instead of raising an error.
        On Error Resume Next
        ' GetSetting returns a string, which is compared with 1 here; any stored value other than
        ' 1, or a missing key with its default of 0, selects normal contrast.
        If GetSetting("Operation Center x64 Platform", "Settings", "High_Contrast", 0) = 1 Then
            highContrast = 1
        Else
            highContrast = 0
        End If
        ' Sets highContrastOld to the value just read, so both fields are equal after every call.
        highContrastOld = highContrast
        ' Only one header is recoloured per call, chosen by Form3.Fenster.Text: "2" tints
        ' HeaderTitle2 and anything else tints HeaderTitle1.
        If Form3.Fenster.Text = "2" Then
            If highContrast = 1 Then
                HeaderTitle2.BackColor = Color.FromArgb(109, 140, 170)
            Else
                HeaderTitle2.BackColor = Color.FromArgb(143, 168, 193)
            End If
        Else
            If highContrast = 1 Then
                HeaderTitle1.BackColor = Color.FromArgb(109, 140, 170)
            Else
                HeaderTitle1.BackColor = Color.FromArgb(143, 168, 193)
            End If
        End If
    End Sub

    Public Sub loadDesign()
        ' Color.FromArgb throws for components outside 0–255, and this setting makes that
        ' statement be skipped, so the control keeps its previous colour.
        On Error Resume Next
        ' Runs first so the header tint and the highContrast fields are current before the rest of
        ' the design is applied.
        updateContrastSetting()




        Dim UR0 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR0", 38)
        Dim UG0 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG0", 38)
        Dim UB0 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB0", 42)




        Dim UR = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR", 38)
        Dim UG = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG", 38)
        Dim UB = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB", 42)

        Dim UR3 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR3", 38)
        Dim UG3 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG3", 38)
        Dim UB3 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB3", 42)









        Dim UR6 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR6", 248)
        Dim UG6 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG6", 248)
        Dim UB6 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB6", 248)

        ' The Form3 swatch controls serve as the shared store for these colours; the lines below
        ' and the Line1–Line4 assignments read them back, so these assignments have to come first.
        Form3.lineCol.BackColor = Color.FromArgb(UR0, UG0, UB0)
        Form3.backCol1.BackColor = Color.FromArgb(UR, UG, UB)
        Form3.backCol3.BackColor = Color.FromArgb(UR3, UG3, UB3)

        Dateifenster1.BackColor = Form3.backCol1.BackColor
        Dateifenster2.BackColor = Form3.backCol1.BackColor
        ListView1.BackColor = Form3.backCol1.BackColor
        ListView2.BackColor = Form3.backCol1.BackColor
        ' These toolbar images are replaced with Form3's inverted icons whatever the chosen design
        ' is.
        ToolStripButton18.Image = Form3.icon0_inv.Image
        ToolStripButton19.Image = Form3.icon1_inv.Image
        ToolStripDropDownButton1.Image = Form3.icon2_inv.Image
        ' Default panel colour; it stays in effect when Design is "Dunkelgrau" or any value not
        ' tested below.
        Panel3.BackColor = Color.FromArgb(20, 22, 24)


        ' Each test reads the setting again. Example: Design "Schwarz" with No_Blue_Borders 2
        ' gives Panel3 (0, 61, 11). Values other than 0–3 keep the default from above.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 3 Then Panel3.BackColor = Color.FromArgb(64, 64, 64)
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then Panel3.BackColor = Color.FromArgb(0, 61, 11)
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then Panel3.BackColor = Color.FromArgb(66, 40, 0)
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then Panel3.BackColor = Color.FromArgb(18, 26, 76)  'Standard
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelblau" Then
            Panel3.BackColor = Color.FromArgb(0, 19, 29)
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Then
            Panel3.BackColor = Color.FromArgb(205, 205, 205)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Hellgrau" Then
            Panel3.BackColor = Color.FromArgb(220, 220, 220)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Sandstein" Then
            Panel3.BackColor = Color.FromArgb(237, 224, 213)
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Weiß" Then
            Panel3.BackColor = Color.FromArgb(234, 234, 234)
        End If

        ' "Dunkelgrau", "Schwarz" and "Dunkelblau" are the dark designs, so lists, status labels
        ' and drive tabs get light text.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelblau" Then

            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 3 Then
                    ListView1.ForeColor = Color.FromArgb(255, 255, 255)
                    ListView2.ForeColor = Color.FromArgb(255, 255, 255)
                End If
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 2 Then
                    ListView1.ForeColor = Color.FromArgb(26, 244, 74)
                    ListView2.ForeColor = Color.FromArgb(26, 244, 74)
                End If
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
                    ListView1.ForeColor = Color.FromArgb(255, 167, 45)
                    ListView2.ForeColor = Color.FromArgb(255, 167, 45)
                End If
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 0 Then
                    ListView1.ForeColor = Color.FromArgb(55, 141, 255)
                    ListView2.ForeColor = Color.FromArgb(55, 141, 255)
                End If
            Else
                ' For "Dunkelgrau" and "Dunkelblau", No_Blue_Borders 1 gives pure white list text
                ' and every other value gives (248, 248, 255).
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", 0) = 1 Then
                    ListView1.ForeColor = Color.White
                    ListView2.ForeColor = Color.White
                Else
                    ListView1.ForeColor = Color.FromArgb(248, 248, 255)
                    ListView2.ForeColor = Color.FromArgb(248, 248, 255)
                End If
            End If


            Status1.ForeColor = Color.White
            Status2.ForeColor = Color.White

            nav1A.ForeColor = Color.White
            nav1B.ForeColor = Color.White
            nav1C.ForeColor = Color.White
            nav1D.ForeColor = Color.White
            nav1E.ForeColor = Color.White
            nav1F.ForeColor = Color.White
            nav2F.ForeColor = Color.White
        End If

        ' Light designs switch the transfer buttons to Form3's dark images; dark designs leave
        ' whatever images the buttons already have.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Hellgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Sandstein" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Weiß" Then

            buttonUpload.Image = Form3.darkUpload.Image
            buttonDownload.Image = Form3.darkDownload.Image
            buttonDelete.Image = Form3.darkDelete.Image

        End If

        Line1.BackColor = Form3.lineCol.BackColor
        Line2.BackColor = Form3.lineCol.BackColor
        Line3.BackColor = Form3.lineCol.BackColor
        Line4.BackColor = Form3.lineCol.BackColor

        Line3container.BackColor = Form3.backCol3.BackColor
        Line4container.BackColor = Form3.backCol3.BackColor

        ' Line thickness is taken from Form3.lineMeasure: its height for the horizontal pair, its
        ' width for the vertical pair.
        Line1.Height = Form3.lineMeasure.Height
        Line2.Height = Form3.lineMeasure.Height
        Line3.Width = Form3.lineMeasure.Width
        Line4.Width = Form3.lineMeasure.Width



        ' Colour set 6 is used only here, and its default is (248, 248, 248).
        dekorPanelBottom.BackColor = Color.FromArgb(UR6, UG6, UB6)
        ' The form background uses the same colour as the Line3/Line4 containers.
        Me.BackColor = Form3.backCol3.BackColor

    End Sub
    Public Sub EinlesenLaufwerke()
        On Error Resume Next

        ' Start time in milliseconds since a fixed reference instant; the check near the end
        ' compares against it to see whether the drive scan took more than 10 000 ms.
        Dim sinceWhen = (DateTime.UtcNow - New DateTime(2016, 1, 1)).TotalMilliseconds

        '--- Erfassung Laufwerke und Anzahl in 1, A, B, C, D und E einlesen.
        '--- Mehr als 5 Laufwerke ab F: anzeigen

        Dim einlesen As String
        Dim breit As Integer
        breit = Panel14.Width
        Dim anzahl As Integer
        anzahl = My.Computer.FileSystem.Drives.Count - 1 'offset (wegen Auswahlbox der immer dasteht und af 0 beginnenden Reihenfolge der Laufwerke)
        ' Caps the index of the last tab at 4, because only nav1A–nav1E exist for drives; the
        ' index can go down later if the row does not fit.
        If anzahl > 4 Then anzahl = 4 'Außer weitere Laufwerke in der Liste...

        Dim weite As Double
        ' The gap between tabs is half of Panel14's left offset, truncated. Example: Left 21 gives
        ' Fix(10.5) = 10.
        weite = Fix(Panel14.Left / 2) 'Platz zwischen der Laufwerke auf der Registerkartenleiste


        Dim posX As Integer 'akkumulative Position der einzelnen Einträge
        posX = 0

        laufwerksListe = "" 'Alle einzelnen Laufwerke, z. B. "C: [Systemverwaltung]", in einer String-Variablen aneinanderhängen

        For i As Integer = 0 To My.Computer.FileSystem.Drives.Count - 1
            ' The first two characters of the drive root name, e.g. "D:\" becomes "D:"; the volume
            ' label is appended only when it is not empty.
            einlesen = Strings.Left(My.Computer.FileSystem.Drives(i).ToString, 2)
            If My.Computer.FileSystem.Drives(i).VolumeLabel = "" Then

            Else
                einlesen = einlesen & " [" & My.Computer.FileSystem.Drives(i).VolumeLabel & "]"
            End If

            ' Every drive is appended, including those past the fifth that have no tab; entries
            ' are joined with no separator.
            laufwerksListe = laufwerksListe & einlesen


            ' nav1A is never moved, so it anchors the row and each later tab starts one gap after
            ' the right edge of the previous one.
            If i = 0 Then
                nav1A.Text = einlesen
                posX = nav1A.Left + nav1A.Width
            End If

            If i = 1 Then
                nav1B.Left = posX + weite
                nav1B.Text = einlesen
                posX = nav1B.Left + nav1B.Width
                nav1B.Visible = True
            End If
            If i = 2 Then
                nav1C.Left = posX + weite
                nav1C.Text = einlesen
                posX = nav1C.Left + nav1C.Width
                nav1C.Visible = True
            End If
            If i = 3 Then
                nav1D.Left = posX + weite
                nav1D.Text = einlesen
                posX = nav1D.Left + nav1D.Width
                nav1D.Visible = True
            End If
            If i = 4 Then
                nav1E.Left = posX + weite
                nav1E.Text = einlesen
                posX = nav1E.Left + nav1E.Width
                nav1E.Visible = True
            End If
        Next


        ' Lays out tabs 0 to anzahl again from nav1A on each pass, so the positions always match
        ' the current anzahl after a reduction.
        Do
            For i3 = 0 To 4
                If i3 = 0 And anzahl >= 0 Then
                    posX = nav1A.Left + nav1A.Width
                    nav1A.Visible = True
                End If

                If i3 = 1 And anzahl >= 1 Then
                    nav1B.Left = posX + weite
                    posX = nav1B.Left + nav1B.Width
                    nav1B.Visible = True
                End If
                If i3 = 2 And anzahl >= 2 Then
                    nav1C.Left = posX + weite
                    posX = nav1C.Left + nav1C.Width
                    nav1C.Visible = True
                End If
                If i3 = 3 And anzahl >= 3 Then
                    nav1D.Left = posX + weite
                    posX = nav1D.Left + nav1D.Width
                    nav1D.Visible = True
                End If
                If i3 = 4 And anzahl >= 4 Then
                    nav1E.Left = posX + weite
                    posX = nav1E.Left + nav1E.Width
                    nav1E.Visible = True
                End If
            Next

            ' Checks the rightmost laid-out tab against the width. Example: breit 500, weite 10,
            ' nav1E.Left 400, nav1E.Width 50, nav1F.Width 60 gives 400 + 30 + 50 + 60 = 540 > 500,
            ' so anzahl drops to 3 and the loop runs again.
            If anzahl >= 4 And nav1E.Left + (weite * 3) + nav1E.Width + nav1F.Width > breit Then 'Wenn rechtestes Laufwerkselement (z. B. 4. von 5.) bei seiner Breite über Br. also Breite der Laufwerksanzeige geht...
                anzahl = 3
            ElseIf anzahl >= 3 And nav1D.Left + (weite * 3) + nav1D.Width + nav1F.Width > breit Then
                anzahl = 2
            ElseIf anzahl >= 2 And nav1C.Left + (weite * 3) + nav1C.Width + nav1F.Width > breit Then
                anzahl = 1
            ElseIf anzahl >= 1 And nav1B.Left + (weite * 3) + nav1B.Width + nav1F.Width > breit Then
                anzahl = 0
            ElseIf anzahl >= 0 And nav1A.Left + (weite * 3) + nav1A.Width + nav1F.Width > breit Then
                anzahl = -1
            Else
                ' The loop ends once the current last tab fits. At -1 no branch can match, so the
                ' loop always ends.
                Exit Do
            End If

        Loop

        'An(zahl) wieviele Laufwerke vollständig angezeigt werden können max.: 0 1 2 3 4 / A B C D E / Hotkey F (immer da!)

        If My.Computer.FileSystem.Drives.Count - 1 = 0 Then
            ' First hides tabs that have no drive behind them, because the earlier loop may have
            ' made them visible. The following block then hides tabs past the index that fits.
            nav1B.Visible = False
            nav1C.Visible = False
            nav1D.Visible = False
            nav1E.Visible = False
        End If

        If My.Computer.FileSystem.Drives.Count - 1 = 1 Then
            nav1C.Visible = False
            nav1D.Visible = False
            nav1E.Visible = False
        End If

        If My.Computer.FileSystem.Drives.Count - 1 = 2 Then
            nav1D.Visible = False
            nav1E.Visible = False
        End If

        If My.Computer.FileSystem.Drives.Count - 1 = 3 Then
            nav1E.Visible = False
        End If


        ' -1 means even nav1A plus nav1F does not fit, so every drive tab is hidden.
        If anzahl = -1 Then
            nav1A.Visible = False
            nav1B.Visible = False
            nav1C.Visible = False
            nav1D.Visible = False
            nav1E.Visible = False
        End If

        If anzahl = 0 Then
            nav1B.Visible = False
            nav1C.Visible = False
            nav1D.Visible = False
            nav1E.Visible = False
        End If

        If anzahl = 1 Then
            nav1C.Visible = False
            nav1D.Visible = False
            nav1E.Visible = False
        End If

        If anzahl = 2 Then
            nav1D.Visible = False
            nav1E.Visible = False
        End If

        If anzahl = 3 Then
            nav1E.Visible = False
        End If

        If anzahl = -1 Then 'falls kein Laufwerk, dann Knopf A deswegen immer an anderen Knopf anpassen also hier auf A="A"
            nav1F.Left = nav1A.Left
        Else
            ' posX holds the right edge of tab anzahl from the last layout pass. It is not updated
            ' when anzahl is -1, which is why that case uses nav1A.Left instead.
            nav1F.Left = posX + weite
        End If


        ' The note is considered only when the scan took more than 10 000 ms.
        If sinceWhen + 10000 < (DateTime.UtcNow - New DateTime(2016, 1, 1)).TotalMilliseconds Then

            ' The default is 1, so a missing key counts as enabled; noDriveUpdate is set before
            ' the check for an earlier note.
            If GetSetting("Operation Center x64 Platform", "Settings", "No_Auto_Drive_Update", 1) = 1 Then
                noDriveUpdate = 1
                If GetSetting("Operation Center x64 Platform", "Settings", "Slow_Network_Drive_Note", 0) = 1 Then Exit Sub 'Do not check network drive speed if already warned.
                Dim ifnetwork As Integer
                ifnetwork = 0 'not a network drive
                For i As Integer = 0 To My.Computer.FileSystem.Drives.Count - 1
                    If My.Computer.FileSystem.Drives(i).DriveType = IO.DriveType.Network Then
                        ifnetwork = 1
                        Exit For 'One network drive is enough to explain the delay.
                    End If
                Next
                ' The note is shown only if at least one drive reports DriveType.Network.
                If ifnetwork = 1 Then

                    '1=English
                    If Form3.lang.Text = "1" Then


                        ' The Information style shows its icon with an OK button.
                        MsgBox("Updating the drive list takes a long time because a network drive is not responding. Make sure it is responsive to avoid future lags.", MsgBoxStyle.Information, "Note")

                    Else
                        ' Any language code other than "1" gets the German text.
                        MsgBox("Das Aktualisieren der Laufwerksliste dauert sehr lange, weil ein Netzlaufwerk nicht reagiert. Tragen Sie Sorge dafür, dass es reagiert, um zukünftige Verzögerungen zu vermeiden.", MsgBoxStyle.Information, "Hinweis")
                    End If

                End If

                ' Saved whether or not a network drive was found, so the network check and note
                ' run at most once until the setting is cleared.
                SaveSetting("Operation Center x64 Platform", "Settings", "Slow_Network_Drive_Note", 1)


            End If


        End If

    End Sub

End Class
