''' <summary>
''' Shows a printable calendar for one year and ends the whole program when its window closes.
''' calcYear first calls feierTage, which fills ftTemp with the movable feast dates from built-in
''' tables. It then paints the year, the twelve month grids and that text into one bitmap, which
''' Leinwand displays and the print handler scales onto a page. Load, the year ComboBox and the
''' language flag on Form1 each trigger a redraw. Timer2 writes the current minute to the
''' "Timestamp/cal" setting, Load checks it and closing removes it, so a start in a minute an open
''' window has already stamped quits at once without removing the stamp.
''' </summary>
Public Class Form59
    ''' <summary>
    ''' Set to 1 on the first pass through FormClosing; any later pass returns at once, so the stamp
    ''' handling and Application.Exit run a single time.
    ''' </summary>
    Dim closingOnce = 0
    ''' <summary>
    ''' Untyped flag that becomes 1 only when Load finds the current minute already stamped;
    ''' FormClosing then leaves the stamp alone, because this window never wrote it.
    ''' </summary>
    Dim lastTS0
    ''' <summary>
    ''' Last minute, as HH:mm, that Timer2 wrote to the setting; it starts as Nothing, so the first
    ''' tick always writes.
    ''' </summary>
    Dim lastTS As String
    ''' <summary>
    ''' Holiday list built by feierTage and drawn by calcYear in its last pass; calcYear calls
    ''' feierTage before drawing, so the text always matches the year being drawn.
    ''' </summary>
    Dim ftTemp As String

    Public Sub loadDesign()

        On Error Resume Next

        GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR", CStr(38))
        GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG", CStr(38))
        GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB", CStr(42))

        GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR2", CStr(38)) 'Tabheader
        GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG2", CStr(38))
        GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB2", CStr(42))

        GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR3", CStr(38)) 'Tabline
        GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG3", CStr(38))
        GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB3", CStr(42))

        GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR0", CStr(38))
        GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG0", CStr(38))
        GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB0", CStr(42))

    End Sub

    ''' <summary>
    ''' Stops the clock timer, removes the minute stamp unless Load found it already present, and
    ''' exits the application, so closing this form ends the program. Button1 reaches here through
    ''' Me.Close.
    ''' </summary>
    Private Sub Form59_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        On Error Resume Next
        ' Under Mono Application.Exit raises FormClosing again; the close runs once.
        If closingOnce = 1 Then Exit Sub
        closingOnce = 1

        ' Disabling Timer1 first means no further Tick updates Label2 while the application shuts
        ' down.
        Timer1.Enabled = False

        ' When lastTS0 is 1 nothing is deleted, so the stamp found at Load stays for the window
        ' that keeps it current; otherwise this window's own stamp is removed, and the next start
        ' in the same minute is not refused.
        If lastTS0 = 1 Then

        Else
            DeleteSetting("Operation Center x64 Platform", "Timestamp", "cal")
        End If

        Application.Exit()

    End Sub

    ''' <summary>
    ''' The order of steps matters. The minute check comes first, so a refused start builds no UI.
    ''' The ComboBox is filled and set before calcYear reads its text. Colours are copied before
    ''' calcYear, so the bitmap is cleared with the final BackColor. Resize runs before Timer2
    ''' starts stamping.
    ''' </summary>
    Private Sub Form59_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        On Error Resume Next

        Icon = Form1.Icon

        ' TimeString is HH:mm:ss, so Left 5 gives HH:mm. Example: a stored stamp of 14:07 read at
        ' 14:07:45 matches, and this start hides itself and exits; read at 14:08:02 it does not
        ' match, and the form opens normally.
        If GetSetting("Operation Center x64 Platform", "Timestamp", "cal", "") = Strings.Left(TimeString, 5) Then
            lastTS0 = 1
            Opacity = 0
            Application.Exit()
            Exit Sub
        End If

        'ComboBox1 füllen
        Dim currentYear As Integer

        ' Adds 201 entries, 1900 to 2100, the same span feierTage has table entries for, so only
        ' those years can be picked from the list.
        currentYear = 1900
        ComboBox1.Items.Clear()

        While (currentYear <= 2100)
            ComboBox1.Items.Add(currentYear.ToString)
            currentYear = currentYear + 1
        End While

        Dim cYear As String
        cYear = Now.Year.ToString

        ' Clamps the current year to the last list entry, so ComboBox1.Text names a listed year
        ' that feierTage can look up.
        If Now.Year > 2100 Then
            cYear = "2100"
        End If
        ComboBox1.Text = cYear

        loadDesign()

        ' When Form60's isOn label reads 1, this form, the canvas and the year box take Form60's
        ' back colour, and all three link colours are set to one fixed light tone. calcYear,
        ' called after this, clears its bitmap with the new BackColor.
        If Form60.isOn.Text = "1" Then

            Me.BackColor = Form60.BackColor
            Leinwand.BackColor = Form60.BackColor
            ComboBox1.BackColor = Form60.BackColor

            LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)

        End If

        calcYear(ComboBox1.Text)

        ' A Form1.lang value of 1 switches the captions to English; otherwise the designer texts
        ' stay. calcYear and feierTage check the same flag for their own strings, so all parts
        ' follow one language.
        If Form1.lang.Text = "1" Then

            Me.Text = "Calendar"
            Label1.Text = "Select year:"
            Label3.Text = "Without guarantee"
            LinkLabel1.Text = "Print"
            Leinwand.AccessibleDescription = "Calender view"

        End If

        ' GetSetting returns a string, and the comparison with 9 converts it to a number. A stored
        ' size of 9 or more gives 9-point labels; anything lower, including the default 8, gives
        ' 8-point labels.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", CStr(8)) >= 9 Then

            Label2.Font = New Font(Label2.Font.Name, 9)
            Label3.Font = New Font(Label3.Font.Name, 9)

        Else

            Label2.Font = New Font(Label2.Font.Name, 8)
            Label3.Font = New Font(Label3.Font.Name, 8)

        End If

        ' The branch runs only while the setting is still 0, and it writes 1 in the same step. So
        ' Label3 is made visible here on the first opening for a given settings store, and not
        ' again.
        If GetSetting("Operation Center x64 Platform", "Settings", "Without_guarantee", CStr(0)) = 0 Then

            SaveSetting("Operation Center x64 Platform", "Settings", "Without_guarantee", CStr(1))

            Label3.Visible = True

        End If

        ' Lays out the controls once before the form is shown, passing Load's own sender and event
        ' data to the Resize handler.
        Form59_Resize(Me, e)

        ' Timer2 starts stamping the minute only after the refusal check above has been passed.
        ' Timer3 fires once to move focus to the year box.
        Timer2.Enabled = True
        Timer3.Enabled = True

    End Sub

    ''' <summary>
    ''' Renders the whole year into a new bitmap sized from dpiMeasure and hands it to Leinwand. The
    ''' year is drawn large at the top left. Then five passes go over all twelve months: pass 0
    ''' draws the Monday-to-Saturday header, pass 1 the Sunday header in red, pass 2 the weekday
    ''' numbers, pass 3 the weekend numbers in light grey, and pass 4 the month names and, after
    ''' December, the holiday text.
    ''' </summary>
    Public Sub calcYear(y As String)

        On Error Resume Next

        feierTage(y)

        ' A new bitmap is built on every call, so nothing from the previous year remains. The
        ' clear step fills it with the form's current BackColor before any text is drawn.
        Dim Bmp As New Bitmap(dpiMeasure.Width, dpiMeasure.Height)
        Using Graphic As Graphics = Graphics.FromImage(Bmp)

            Graphic.Clear(Me.BackColor)

        End Using

        Dim yKoo, xKoo
        Dim dString, dString2 As String
        Dim Datum As Date

        Dim fgColor As Color

        dString = ""

        fgColor = Color.FromArgb(96, 96, 96)

        Using Graphic As Graphics = Graphics.FromImage(Bmp)

            Graphic.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

            ' The year goes at the top left in 48-point Arial, above the band that the month grid
            ' leaves free.
            Graphic.DrawString(y, New Font("Arial", 48), New SolidBrush(fgColor), 9, 2)

        End Using

        For i = 0 To 4

            For j = 1 To 12

                'Wochentag -> Weekday
                'Samstag -> 7
                'Sonntag -> 1

                dString = vbCrLf & vbCrLf

                If Form1.lang.Text = "1" Then

                    If i = 0 Then dString = "MO  TU  WE  TH  FR  SA" & vbCrLf & vbCrLf

                    ' The Sunday header is preceded by 24 spaces, six cells of four characters, so
                    ' it lands in the seventh column after MO to SA. Drawing it in its own pass
                    ' lets it use a red brush.
                    If i = 1 Then dString = "                        SU" & vbCrLf & vbCrLf

                Else

                    If i = 0 Then dString = "MO  DI  MI  DO  FR  SA" & vbCrLf & vbCrLf

                    If i = 1 Then dString = "                        SO" & vbCrLf & vbCrLf

                End If
                ' Each day becomes a four-character cell: a two-digit number right-aligned, plus
                ' two spaces, or four spaces when the other pass owns that day. Example: the 5th
                ' gives " 5  " and the 12th gives "12  ". Because both passes use the same
                ' monospaced font, their cells line up on one grid.
                If i > 1 Then
                    dString2 = ""
                    For ii = 1 To 31
                        ' TryParseExact skips days a month does not have, such as 31.04 or 29.02 in
                        ' a common year. "d.M.yyyy" is read as day.month.year under every culture.
                        If Date.TryParseExact(ii.ToString + "." + j.ToString + "." + y, "d.M.yyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, Datum) Then

                            If i = 2 Then
                                ' With FirstDayOfWeek.Sunday, Weekday returns 1 for Sunday and 7
                                ' for Saturday, so this test picks out weekend days. Pass 2 blanks
                                ' them; the mirrored test in pass 3 prints only them.
                                If Weekday(Datum, FirstDayOfWeek.Sunday) = 7 Or Weekday(Datum, FirstDayOfWeek.Sunday) = 1 Then
                                    dString2 = dString2 + "    "
                                Else
                                    Dim leerzeichen As String = ""
                                    If ii < 10 Then leerzeichen = " "
                                    dString2 = dString2 + leerzeichen & ii.ToString + "  "
                                End If
                            Else
                                If Weekday(Datum, FirstDayOfWeek.Sunday) = 7 Or Weekday(Datum, FirstDayOfWeek.Sunday) = 1 Then
                                    Dim leerzeichen As String = ""
                                    If ii < 10 Then leerzeichen = " "
                                    dString2 = dString2 + leerzeichen & ii.ToString + "  "
                                Else
                                    dString2 = dString2 + "    "
                                End If
                            End If
                            ' A Sunday closes a week row. Only the first row of a month can hold
                            ' fewer than seven cells (28 characters), and it is padded on the left
                            ' so each day sits under its weekday. Example: a month that starts on
                            ' a Wednesday has five cells, 20 characters, so 8 spaces push its
                            ' first day into the third column.
                            If Weekday(Datum, FirstDayOfWeek.Sunday) = 1 Then

                                If Len(dString2) < 28 Then

                                    dString2 = Space(28 - Len(dString2)) + dString2

                                End If

                                dString = dString + dString2 + vbCrLf & vbCrLf

                                dString2 = ""

                            End If

                        End If
                    Next ii
                    ' Appends the last week, which may be partial. It stays left-aligned because
                    ' its days start on Monday. A month that ends on a Sunday appends an empty row
                    ' here.
                    dString = dString + dString2 + vbCrLf & vbCrLf
                    dString2 = ""
                End If
                'PictureBox zeichnen

                If j = 1 Then xKoo = 20
                ' The months sit in a grid of three columns and four rows. Column (j-1) mod 3
                ' steps by dpiMeasure2.Width and row (j-1)\3 steps by dpiMeasure2.Height, all
                ' below a band of 1.8 times dpiMeasure3.Height. Example: May, j=5, is column 1,
                ' row 1, at x = 20 + dpiMeasure2.Width.
                If j = 1 Then yKoo = 32 + Fix(dpiMeasure3.Height * 1.8)
                If j = 2 Then xKoo = 20 + dpiMeasure2.Width
                If j = 2 Then yKoo = 32 + Fix(dpiMeasure3.Height * 1.8)
                If j = 3 Then xKoo = 20 + dpiMeasure2.Width * 2
                If j = 3 Then yKoo = 32 + Fix(dpiMeasure3.Height * 1.8)

                If j = 4 Then xKoo = 20
                If j = 4 Then yKoo = 32 + dpiMeasure2.Height + Fix(dpiMeasure3.Height * 1.8)
                If j = 5 Then xKoo = 20 + dpiMeasure2.Width
                If j = 5 Then yKoo = 32 + dpiMeasure2.Height + Fix(dpiMeasure3.Height * 1.8)
                If j = 6 Then xKoo = 20 + dpiMeasure2.Width * 2
                If j = 6 Then yKoo = 32 + dpiMeasure2.Height + Fix(dpiMeasure3.Height * 1.8)

                If j = 7 Then xKoo = 20
                If j = 7 Then yKoo = 32 + dpiMeasure2.Height * 2 + Fix(dpiMeasure3.Height * 1.8)
                If j = 8 Then xKoo = 20 + dpiMeasure2.Width
                If j = 8 Then yKoo = 32 + dpiMeasure2.Height * 2 + Fix(dpiMeasure3.Height * 1.8)
                If j = 9 Then xKoo = 20 + dpiMeasure2.Width * 2
                If j = 9 Then yKoo = 32 + dpiMeasure2.Height * 2 + Fix(dpiMeasure3.Height * 1.8)

                If j = 10 Then xKoo = 20
                If j = 10 Then yKoo = 32 + dpiMeasure2.Height * 3 + Fix(dpiMeasure3.Height * 1.8)
                If j = 11 Then xKoo = 20 + dpiMeasure2.Width
                If j = 11 Then yKoo = 32 + dpiMeasure2.Height * 3 + Fix(dpiMeasure3.Height * 1.8)
                If j = 12 Then xKoo = 20 + dpiMeasure2.Width * 2
                If j = 12 Then yKoo = 32 + dpiMeasure2.Height * 3 + Fix(dpiMeasure3.Height * 1.8)

                ' Passes 0 to 3 move down by one dpiMeasure3.Height to leave room for the month
                ' name. Pass 4 draws the name at the unshifted y, 2 pixels further left.
                If i < 4 Then

                    yKoo = yKoo + dpiMeasure3.Height

                Else

                    xKoo = xKoo - 2

                End If

                ' Pass 4 drops the built day text and draws only the month name, English or German
                ' by the same Form1.lang flag.
                If i = 4 Then

                    If Form1.lang.Text = "1" Then

                        If j = 1 Then dString = "January"
                        If j = 2 Then dString = "February"
                        If j = 3 Then dString = "March"
                        If j = 4 Then dString = "April"
                        If j = 5 Then dString = "May"
                        If j = 6 Then dString = "June"
                        If j = 7 Then dString = "July"
                        If j = 8 Then dString = "August"
                        If j = 9 Then dString = "September"
                        If j = 10 Then dString = "October"
                        If j = 11 Then dString = "November"
                        If j = 12 Then dString = "December"

                    Else

                        If j = 1 Then dString = "Januar"
                        If j = 2 Then dString = "Februar"
                        If j = 3 Then dString = "März"
                        If j = 4 Then dString = "April"
                        If j = 5 Then dString = "Mai"
                        If j = 6 Then dString = "Juni"
                        If j = 7 Then dString = "Juli"
                        If j = 8 Then dString = "August"
                        If j = 9 Then dString = "September"
                        If j = 10 Then dString = "Oktober"
                        If j = 11 Then dString = "November"
                        If j = 12 Then dString = "Dezember"

                    End If

                End If

                Using Graphic As Graphics = Graphics.FromImage(Bmp)

                    Graphic.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit

                    ' Passes 0 to 3 share one font and size, so the header letters stay over the
                    ' number columns; only the brush changes between them.
                    If i = 0 Then Graphic.DrawString(dString, New Font("Lucida Console", 10, FontStyle.Bold), New SolidBrush(fgColor), xKoo, yKoo)

                    If i = 1 Then Graphic.DrawString(dString, New Font("Lucida Console", 10, FontStyle.Bold), New SolidBrush(Color.Red), xKoo, yKoo)

                    If i = 2 Then Graphic.DrawString(dString, New Font("Lucida Console", 10, FontStyle.Bold), New SolidBrush(fgColor), xKoo, yKoo)

                    If i = 3 Then Graphic.DrawString(dString, New Font("Lucida Console", 10, FontStyle.Bold), New SolidBrush(Color.FromArgb(160, 160, 160)), xKoo, yKoo)

                    If i = 4 Then Graphic.DrawString(dString, New Font("Arial", 14, FontStyle.Bold), New SolidBrush(fgColor), xKoo, yKoo)

                    ' Drawn once, after December's name, to the right of the three month columns,
                    ' at 3.25 times dpiMeasure2.Width. Inside this block i is 4, so the inner i =
                    ' 4 tests always hold.
                    If i = 4 And j = 12 Then

                        Graphic.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

                        ' The same Font_Size rule as the labels: a stored value of 9 or more gives
                        ' 16-point holiday text, otherwise 14-point.
                        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", CStr(8)) >= 9 Then

                            If i = 4 Then Graphic.DrawString(ftTemp, New Font("Microsoft Sans Serif", 16, FontStyle.Regular), New SolidBrush(Color.FromArgb(96, 96, 96)), Fix(dpiMeasure2.Width * 3.25), 5 + Fix(dpiMeasure3.Height * 2.7))

                        Else

                            If i = 4 Then Graphic.DrawString(ftTemp, New Font("Microsoft Sans Serif", 14, FontStyle.Regular), New SolidBrush(Color.FromArgb(96, 96, 96)), Fix(dpiMeasure2.Width * 3.25), 5 + Fix(dpiMeasure3.Height * 2.7))

                        End If

                    End If

                End Using

            Next j

        Next i

        ' Assigning the finished bitmap replaces the previous image; Resize decides whether it is
        ' centred or zoomed.
        Leinwand.Image = Bmp

        ' Reapplies the Label2 font-size rule from Load after every redraw.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", CStr(8)) >= 9 Then

            Label2.Font = New Font(Label2.Font.Name, 9)

        Else

            Label2.Font = New Font(Label2.Font.Name, 8)

        End If

    End Sub

    ''' <summary>
    ''' Looks up two dates for year y in fixed tables, derives the movable feasts from them by day
    ''' offsets, and stores the labelled list in ftTemp for calcYear. Only year texts from 1900 to
    ''' 2100 have entries, the same span that ComboBox1 offers.
    ''' </summary>
    Public Sub feierTage(y As String)

        On Error Resume Next

        'Osenterdatum berechnen

        Dim ostern, karfreitag, buss As String

        ' Each entry is month.day.year, with a two-digit month and a two-digit day. The reordering
        ' below depends on this exact layout to build the day-first string.
        If y = "1900" Then ostern = "04.15.1900"
        If y = "1901" Then ostern = "04.07.1901"
        If y = "1902" Then ostern = "03.30.1902"
        If y = "1903" Then ostern = "04.12.1903"
        If y = "1904" Then ostern = "04.03.1904"
        If y = "1905" Then ostern = "04.23.1905"
        If y = "1906" Then ostern = "04.15.1906"
        If y = "1907" Then ostern = "03.31.1907"
        If y = "1908" Then ostern = "04.19.1908"
        If y = "1909" Then ostern = "04.11.1909"
        If y = "1910" Then ostern = "03.27.1910"
        If y = "1911" Then ostern = "04.16.1911"
        If y = "1912" Then ostern = "04.07.1912"
        If y = "1913" Then ostern = "03.23.1913"
        If y = "1914" Then ostern = "04.12.1914"
        If y = "1915" Then ostern = "04.04.1915"
        If y = "1916" Then ostern = "04.23.1916"
        If y = "1917" Then ostern = "04.08.1917"
        If y = "1918" Then ostern = "03.31.1918"
        If y = "1919" Then ostern = "04.20.1919"
        If y = "1920" Then ostern = "04.04.1920"
        If y = "1921" Then ostern = "03.27.1921"
        If y = "1922" Then ostern = "04.16.1922"
        If y = "1923" Then ostern = "04.01.1923"
        If y = "1924" Then ostern = "04.20.1924"
        If y = "1925" Then ostern = "04.12.1925"
        If y = "1926" Then ostern = "04.04.1926"
        If y = "1927" Then ostern = "04.17.1927"
        If y = "1928" Then ostern = "04.08.1928"
        If y = "1929" Then ostern = "03.31.1929"
        If y = "1930" Then ostern = "04.20.1930"
        If y = "1931" Then ostern = "04.05.1931"
        If y = "1932" Then ostern = "03.27.1932"
        If y = "1933" Then ostern = "04.16.1933"
        If y = "1934" Then ostern = "04.01.1934"
        If y = "1935" Then ostern = "04.21.1935"
        If y = "1936" Then ostern = "04.12.1936"
        If y = "1937" Then ostern = "03.28.1937"
        If y = "1938" Then ostern = "04.17.1938"
        If y = "1939" Then ostern = "04.09.1939"
        If y = "1940" Then ostern = "03.24.1940"
        If y = "1941" Then ostern = "04.13.1941"
        If y = "1942" Then ostern = "04.05.1942"
        If y = "1943" Then ostern = "04.25.1943"
        If y = "1944" Then ostern = "04.09.1944"
        If y = "1945" Then ostern = "04.01.1945"
        If y = "1946" Then ostern = "04.21.1946"
        If y = "1947" Then ostern = "04.06.1947"
        If y = "1948" Then ostern = "03.28.1948"
        If y = "1949" Then ostern = "04.17.1949"
        If y = "1950" Then ostern = "04.09.1950"
        If y = "1951" Then ostern = "03.25.1951"
        If y = "1952" Then ostern = "04.13.1952"
        If y = "1953" Then ostern = "04.05.1953"
        If y = "1954" Then ostern = "04.18.1954"
        If y = "1955" Then ostern = "04.10.1955"
        If y = "1956" Then ostern = "04.01.1956"
        If y = "1957" Then ostern = "04.21.1957"
        If y = "1958" Then ostern = "04.06.1958"
        If y = "1959" Then ostern = "03.29.1959"
        If y = "1960" Then ostern = "04.17.1960"
        If y = "1961" Then ostern = "04.02.1961"
        If y = "1962" Then ostern = "04.22.1962"
        If y = "1963" Then ostern = "04.14.1963"
        If y = "1964" Then ostern = "03.29.1964"
        If y = "1965" Then ostern = "04.18.1965"
        If y = "1966" Then ostern = "04.10.1966"
        If y = "1967" Then ostern = "03.26.1967"
        If y = "1968" Then ostern = "04.14.1968"
        If y = "1969" Then ostern = "04.06.1969"
        If y = "1970" Then ostern = "03.29.1970"
        If y = "1971" Then ostern = "04.11.1971"
        If y = "1972" Then ostern = "04.02.1972"
        If y = "1973" Then ostern = "04.22.1973"
        If y = "1974" Then ostern = "04.14.1974"
        If y = "1975" Then ostern = "03.30.1975"
        If y = "1976" Then ostern = "04.18.1976"
        If y = "1977" Then ostern = "04.10.1977"
        If y = "1978" Then ostern = "03.26.1978"
        If y = "1979" Then ostern = "04.15.1979"
        If y = "1980" Then ostern = "04.06.1980"
        If y = "1981" Then ostern = "04.19.1981"
        If y = "1982" Then ostern = "04.11.1982"
        If y = "1983" Then ostern = "04.03.1983"
        If y = "1984" Then ostern = "04.22.1984"
        If y = "1985" Then ostern = "04.07.1985"
        If y = "1986" Then ostern = "03.30.1986"
        If y = "1987" Then ostern = "04.19.1987"
        If y = "1988" Then ostern = "04.03.1988"
        If y = "1989" Then ostern = "03.26.1989"
        If y = "1990" Then ostern = "04.15.1990"
        If y = "1991" Then ostern = "03.31.1991"
        If y = "1992" Then ostern = "04.19.1992"
        If y = "1993" Then ostern = "04.11.1993"
        If y = "1994" Then ostern = "04.03.1994"
        If y = "1995" Then ostern = "04.16.1995"
        If y = "1996" Then ostern = "04.07.1996"
        If y = "1997" Then ostern = "03.30.1997"
        If y = "1998" Then ostern = "04.12.1998"
        If y = "1999" Then ostern = "04.04.1999"
        If y = "2000" Then ostern = "04.23.2000"
        If y = "2001" Then ostern = "04.15.2001"
        If y = "2002" Then ostern = "03.31.2002"
        If y = "2003" Then ostern = "04.20.2003"
        If y = "2004" Then ostern = "04.11.2004"
        If y = "2005" Then ostern = "03.27.2005"
        If y = "2006" Then ostern = "04.16.2006"
        If y = "2007" Then ostern = "04.08.2007"
        If y = "2008" Then ostern = "03.23.2008"
        If y = "2009" Then ostern = "04.12.2009"
        If y = "2010" Then ostern = "04.04.2010"
        If y = "2011" Then ostern = "04.24.2011"
        If y = "2012" Then ostern = "04.08.2012"
        If y = "2013" Then ostern = "03.31.2013"
        If y = "2014" Then ostern = "04.20.2014"
        If y = "2015" Then ostern = "04.05.2015"
        If y = "2016" Then ostern = "03.27.2016"
        If y = "2017" Then ostern = "04.16.2017"
        If y = "2018" Then ostern = "04.01.2018"
        If y = "2019" Then ostern = "04.21.2019"
        If y = "2020" Then ostern = "04.12.2020"
        If y = "2021" Then ostern = "04.04.2021"
        If y = "2022" Then ostern = "04.17.2022"
        If y = "2023" Then ostern = "04.09.2023"
        If y = "2024" Then ostern = "03.31.2024"
        If y = "2025" Then ostern = "04.20.2025"
        If y = "2026" Then ostern = "04.05.2026"
        If y = "2027" Then ostern = "03.28.2027"
        If y = "2028" Then ostern = "04.16.2028"
        If y = "2029" Then ostern = "04.01.2029"
        If y = "2030" Then ostern = "04.21.2030"
        If y = "2031" Then ostern = "04.13.2031"
        If y = "2032" Then ostern = "03.28.2032"
        If y = "2033" Then ostern = "04.17.2033"
        If y = "2034" Then ostern = "04.09.2034"
        If y = "2035" Then ostern = "03.25.2035"
        If y = "2036" Then ostern = "04.13.2036"
        If y = "2037" Then ostern = "04.05.2037"
        If y = "2038" Then ostern = "04.25.2038"
        If y = "2039" Then ostern = "04.10.2039"
        If y = "2040" Then ostern = "04.01.2040"
        If y = "2041" Then ostern = "04.21.2041"
        If y = "2042" Then ostern = "04.06.2042"
        If y = "2043" Then ostern = "03.29.2043"
        If y = "2044" Then ostern = "04.17.2044"
        If y = "2045" Then ostern = "04.09.2045"
        If y = "2046" Then ostern = "03.25.2046"
        If y = "2047" Then ostern = "04.14.2047"
        If y = "2048" Then ostern = "04.05.2048"
        If y = "2049" Then ostern = "04.18.2049"
        If y = "2050" Then ostern = "04.10.2050"
        If y = "2051" Then ostern = "04.02.2051"
        If y = "2052" Then ostern = "04.21.2052"
        If y = "2053" Then ostern = "04.06.2053"
        If y = "2054" Then ostern = "03.29.2054"
        If y = "2055" Then ostern = "04.18.2055"
        If y = "2056" Then ostern = "04.02.2056"
        If y = "2057" Then ostern = "04.22.2057"
        If y = "2058" Then ostern = "04.14.2058"
        If y = "2059" Then ostern = "03.30.2059"
        If y = "2060" Then ostern = "04.18.2060"
        If y = "2061" Then ostern = "04.10.2061"
        If y = "2062" Then ostern = "03.26.2062"
        If y = "2063" Then ostern = "04.15.2063"
        If y = "2064" Then ostern = "04.06.2064"
        If y = "2065" Then ostern = "03.29.2065"
        If y = "2066" Then ostern = "04.11.2066"
        If y = "2067" Then ostern = "04.03.2067"
        If y = "2068" Then ostern = "04.22.2068"
        If y = "2069" Then ostern = "04.14.2069"
        If y = "2070" Then ostern = "03.30.2070"
        If y = "2071" Then ostern = "04.19.2071"
        If y = "2072" Then ostern = "04.10.2072"
        If y = "2073" Then ostern = "03.26.2073"
        If y = "2074" Then ostern = "04.15.2074"
        If y = "2075" Then ostern = "04.07.2075"
        If y = "2076" Then ostern = "04.19.2076"
        If y = "2077" Then ostern = "04.11.2077"
        If y = "2078" Then ostern = "04.03.2078"
        If y = "2079" Then ostern = "04.23.2079"
        If y = "2080" Then ostern = "04.07.2080"
        If y = "2081" Then ostern = "03.30.2081"
        If y = "2082" Then ostern = "04.19.2082"
        If y = "2083" Then ostern = "04.04.2083"
        If y = "2084" Then ostern = "03.26.2084"
        If y = "2085" Then ostern = "04.15.2085"
        If y = "2086" Then ostern = "03.31.2086"
        If y = "2087" Then ostern = "04.20.2087"
        If y = "2088" Then ostern = "04.11.2088"
        If y = "2089" Then ostern = "04.03.2089"
        If y = "2090" Then ostern = "04.16.2090"
        If y = "2091" Then ostern = "04.08.2091"
        If y = "2092" Then ostern = "03.30.2092"
        If y = "2093" Then ostern = "04.12.2093"
        If y = "2094" Then ostern = "04.04.2094"
        If y = "2095" Then ostern = "04.24.2095"
        If y = "2096" Then ostern = "04.15.2096"
        If y = "2097" Then ostern = "03.31.2097"
        If y = "2098" Then ostern = "04.20.2098"
        If y = "2099" Then ostern = "04.12.2099"
        If y = "2100" Then ostern = "03.28.2100"

        ' Same month.day.year layout. This date becomes vDate, the first Advent Sunday, from which
        ' the other Advent Sundays and uDate are counted.
        If y = "1900" Then buss = "12.02.1900"
        If y = "1901" Then buss = "12.01.1901"
        If y = "1902" Then buss = "11.30.1902"
        If y = "1903" Then buss = "11.29.1903"
        If y = "1904" Then buss = "11.27.1904"
        If y = "1905" Then buss = "12.03.1905"
        If y = "1906" Then buss = "12.02.1906"
        If y = "1907" Then buss = "12.01.1907"
        If y = "1908" Then buss = "11.29.1908"
        If y = "1909" Then buss = "11.28.1909"
        If y = "1910" Then buss = "11.27.1910"
        If y = "1911" Then buss = "12.03.1911"
        If y = "1912" Then buss = "12.01.1912"
        If y = "1913" Then buss = "11.30.1913"
        If y = "1914" Then buss = "11.29.1914"
        If y = "1915" Then buss = "11.28.1915"
        If y = "1916" Then buss = "12.03.1916"
        If y = "1917" Then buss = "12.02.1917"
        If y = "1918" Then buss = "12.01.1918"
        If y = "1919" Then buss = "11.30.1919"
        If y = "1920" Then buss = "11.28.1920"
        If y = "1921" Then buss = "11.27.1921"
        If y = "1922" Then buss = "12.03.1922"
        If y = "1923" Then buss = "12.02.1923"
        If y = "1924" Then buss = "11.30.1924"
        If y = "1925" Then buss = "11.29.1925"
        If y = "1926" Then buss = "11.28.1926"
        If y = "1927" Then buss = "11.27.1927"
        If y = "1928" Then buss = "12.02.1928"
        If y = "1929" Then buss = "12.01.1929"
        If y = "1930" Then buss = "11.30.1930"
        If y = "1931" Then buss = "11.29.1931"
        If y = "1932" Then buss = "11.27.1932"
        If y = "1933" Then buss = "12.03.1933"
        If y = "1934" Then buss = "12.02.1934"
        If y = "1935" Then buss = "12.01.1935"
        If y = "1936" Then buss = "11.29.1936"
        If y = "1937" Then buss = "11.28.1937"
        If y = "1938" Then buss = "11.27.1938"
        If y = "1939" Then buss = "12.03.1939"
        If y = "1940" Then buss = "12.01.1940"
        If y = "1941" Then buss = "11.30.1941"
        If y = "1942" Then buss = "11.29.1942"
        If y = "1943" Then buss = "11.28.1943"
        If y = "1944" Then buss = "12.03.1944"
        If y = "1945" Then buss = "12.02.1945"
        If y = "1946" Then buss = "12.01.1946"
        If y = "1947" Then buss = "11.30.1947"
        If y = "1948" Then buss = "11.28.1948"
        If y = "1949" Then buss = "11.27.1949"
        If y = "1950" Then buss = "12.03.1950"
        If y = "1951" Then buss = "12.02.1951"
        If y = "1952" Then buss = "11.30.1952"
        If y = "1953" Then buss = "11.29.1953"
        If y = "1954" Then buss = "11.28.1954"
        If y = "1955" Then buss = "11.27.1955"
        If y = "1956" Then buss = "12.02.1956"
        If y = "1957" Then buss = "12.01.1957"
        If y = "1958" Then buss = "11.30.1958"
        If y = "1959" Then buss = "11.29.1959"
        If y = "1960" Then buss = "11.27.1960"
        If y = "1961" Then buss = "12.03.1961"
        If y = "1962" Then buss = "12.02.1962"
        If y = "1963" Then buss = "12.01.1963"
        If y = "1964" Then buss = "11.29.1964"
        If y = "1965" Then buss = "11.28.1965"
        If y = "1966" Then buss = "11.27.1966"
        If y = "1967" Then buss = "12.03.1967"
        If y = "1968" Then buss = "12.01.1968"
        If y = "1969" Then buss = "11.30.1969"
        If y = "1970" Then buss = "11.29.1970"
        If y = "1971" Then buss = "11.28.1971"
        If y = "1972" Then buss = "12.03.1972"
        If y = "1973" Then buss = "12.02.1973"
        If y = "1974" Then buss = "12.01.1974"
        If y = "1975" Then buss = "11.30.1975"
        If y = "1976" Then buss = "11.28.1976"
        If y = "1977" Then buss = "11.27.1977"
        If y = "1978" Then buss = "12.03.1978"
        If y = "1979" Then buss = "12.02.1979"
        If y = "1980" Then buss = "11.30.1980"
        If y = "1981" Then buss = "11.29.1981"
        If y = "1982" Then buss = "11.28.1982"
        If y = "1983" Then buss = "11.27.1983"
        If y = "1984" Then buss = "12.02.1984"
        If y = "1985" Then buss = "12.01.1985"
        If y = "1986" Then buss = "11.30.1986"
        If y = "1987" Then buss = "11.29.1987"
        If y = "1988" Then buss = "11.27.1988"
        If y = "1989" Then buss = "12.03.1989"
        If y = "1990" Then buss = "12.02.1990"
        If y = "1991" Then buss = "12.01.1991"
        If y = "1992" Then buss = "11.29.1992"
        If y = "1993" Then buss = "11.28.1993"
        If y = "1994" Then buss = "11.27.1994"
        If y = "1995" Then buss = "12.03.1995"
        If y = "1996" Then buss = "12.01.1996"
        If y = "1997" Then buss = "11.30.1997"
        If y = "1998" Then buss = "11.29.1998"
        If y = "1999" Then buss = "11.28.1999"
        If y = "2000" Then buss = "12.03.2000"
        If y = "2001" Then buss = "12.02.2001"
        If y = "2002" Then buss = "12.01.2002"
        If y = "2003" Then buss = "11.30.2003"
        If y = "2004" Then buss = "11.28.2004"
        If y = "2005" Then buss = "11.27.2005"
        If y = "2006" Then buss = "12.03.2006"
        If y = "2007" Then buss = "12.02.2007"
        If y = "2008" Then buss = "11.30.2008"
        If y = "2009" Then buss = "11.29.2009"
        If y = "2010" Then buss = "11.28.2010"
        If y = "2011" Then buss = "11.27.2011"
        If y = "2012" Then buss = "12.02.2012"
        If y = "2013" Then buss = "12.01.2013"
        If y = "2014" Then buss = "11.30.2014"
        If y = "2015" Then buss = "11.29.2015"
        If y = "2016" Then buss = "11.27.2016"
        If y = "2017" Then buss = "12.03.2017"
        If y = "2018" Then buss = "12.02.2018"
        If y = "2019" Then buss = "12.01.2019"
        If y = "2020" Then buss = "11.29.2020"
        If y = "2021" Then buss = "11.28.2021"
        If y = "2022" Then buss = "11.27.2022"
        If y = "2023" Then buss = "12.03.2023"
        If y = "2024" Then buss = "12.01.2024"
        If y = "2025" Then buss = "11.30.2025"
        If y = "2026" Then buss = "11.29.2026"
        If y = "2027" Then buss = "11.28.2027"
        If y = "2028" Then buss = "12.03.2028"
        If y = "2029" Then buss = "12.02.2029"
        If y = "2030" Then buss = "12.01.2030"
        If y = "2031" Then buss = "11.30.2031"
        If y = "2032" Then buss = "11.28.2032"
        If y = "2033" Then buss = "11.27.2033"
        If y = "2034" Then buss = "12.03.2034"
        If y = "2035" Then buss = "12.02.2035"
        If y = "2036" Then buss = "11.30.2036"
        If y = "2037" Then buss = "11.29.2037"
        If y = "2038" Then buss = "11.28.2038"
        If y = "2039" Then buss = "11.27.2039"
        If y = "2040" Then buss = "12.02.2040"
        If y = "2041" Then buss = "12.01.2041"
        If y = "2042" Then buss = "11.30.2042"
        If y = "2043" Then buss = "11.29.2043"
        If y = "2044" Then buss = "11.27.2044"
        If y = "2045" Then buss = "12.03.2045"
        If y = "2046" Then buss = "12.02.2046"
        If y = "2047" Then buss = "12.01.2047"
        If y = "2048" Then buss = "11.29.2048"
        If y = "2049" Then buss = "11.28.2049"
        If y = "2050" Then buss = "11.27.2050"
        If y = "2051" Then buss = "12.03.2051"
        If y = "2052" Then buss = "12.01.2052"
        If y = "2053" Then buss = "11.30.2053"
        If y = "2054" Then buss = "11.29.2054"
        If y = "2055" Then buss = "11.28.2055"
        If y = "2056" Then buss = "12.03.2056"
        If y = "2057" Then buss = "12.02.2057"
        If y = "2058" Then buss = "12.01.2058"
        If y = "2059" Then buss = "11.30.2059"
        If y = "2060" Then buss = "11.28.2060"
        If y = "2061" Then buss = "11.27.2061"
        If y = "2062" Then buss = "12.03.2062"
        If y = "2063" Then buss = "12.02.2063"
        If y = "2064" Then buss = "11.30.2064"
        If y = "2065" Then buss = "11.29.2065"
        If y = "2066" Then buss = "11.28.2066"
        If y = "2067" Then buss = "11.27.2067"
        If y = "2068" Then buss = "12.02.2068"
        If y = "2069" Then buss = "12.01.2069"
        If y = "2070" Then buss = "11.30.2070"
        If y = "2071" Then buss = "11.29.2071"
        If y = "2072" Then buss = "11.27.2072"
        If y = "2073" Then buss = "12.03.2073"
        If y = "2074" Then buss = "12.02.2074"
        If y = "2075" Then buss = "12.01.2075"
        If y = "2076" Then buss = "11.29.2076"
        If y = "2077" Then buss = "11.28.2077"
        If y = "2078" Then buss = "11.27.2078"
        If y = "2079" Then buss = "12.03.2079"
        If y = "2080" Then buss = "12.01.2080"
        If y = "2081" Then buss = "11.30.2081"
        If y = "2082" Then buss = "11.29.2082"
        If y = "2083" Then buss = "11.28.2083"
        If y = "2084" Then buss = "12.03.2084"
        If y = "2085" Then buss = "12.02.2085"
        If y = "2086" Then buss = "12.01.2086"
        If y = "2087" Then buss = "11.30.2087"
        If y = "2088" Then buss = "11.28.2088"
        If y = "2089" Then buss = "11.27.2089"
        If y = "2090" Then buss = "12.03.2090"
        If y = "2091" Then buss = "12.02.2091"
        If y = "2092" Then buss = "11.30.2092"
        If y = "2093" Then buss = "11.29.2093"
        If y = "2094" Then buss = "11.28.2094"
        If y = "2095" Then buss = "11.27.2095"
        If y = "2096" Then buss = "12.02.2096"
        If y = "2097" Then buss = "12.01.2097"
        If y = "2098" Then buss = "11.30.2098"
        If y = "2099" Then buss = "11.29.2099"
        If y = "2100" Then buss = "11.28.2100"

        ' Reorders month.day.year into day.month.year by position. Example: "04.20.2025" gives
        ' Left 5 "04.20", then "20", then "04" and "2025", so the result is "20.04.2025". The
        ' variable holds the Easter Sunday date in this order.
        karfreitag = Strings.Right(Strings.Left(ostern, 5), 2) + "." + Strings.Left(ostern, 2) + "." + Strings.Right(ostern, 4)
        ' Same reordering, with dashes. Example: "11.30.2025" becomes "30-11-2025", which matches
        ' the "dd-MM-yyyy" pattern parsed below.
        buss = Strings.Right(Strings.Left(buss, 5), 2) + "-" + Strings.Left(buss, 2) + "-" + Strings.Right(buss, 4)

        Dim nDate As Date
        ' The day-first strings above are parsed with their fixed layout, whatever the culture.
        nDate = Date.ParseExact(karfreitag, "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture)
        Dim oDate As Date
        oDate = Date.ParseExact(karfreitag, "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture)
        Dim pDate As Date
        pDate = Date.ParseExact(karfreitag, "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture)
        Dim qDate As Date
        qDate = Date.ParseExact(karfreitag, "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture)
        Dim rDate As Date
        rDate = Date.ParseExact(karfreitag, "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture)
        Dim sDate As Date
        sDate = Date.ParseExact(karfreitag, "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture)
        Dim tDate As Date
        tDate = Date.ParseExact(karfreitag, "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture)
        Dim uDate As Date
        uDate = Date.ParseExact(karfreitag, "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture)
        ' Offsets from Easter Sunday. With 20.04.2025: Good Friday is 18.04, Easter Monday 21.04,
        ' Ascension (+39) 29.05, Whit Sunday (+49) 08.06, Whit Monday (+50) 09.06, and Corpus
        ' Christi (+60) 19.06.2025.
        nDate = nDate.AddDays(-2)
        pDate = pDate.AddDays(1)
        qDate = qDate.AddDays(39)
        rDate = rDate.AddDays(49)
        sDate = sDate.AddDays(50)
        tDate = tDate.AddDays(60)
        Dim vDate As Date
        vDate = Date.ParseExact(buss, "dd-MM-yyyy", Globalization.CultureInfo.InvariantCulture)
        Dim wDate As Date
        wDate = Date.ParseExact(buss, "dd-MM-yyyy", Globalization.CultureInfo.InvariantCulture)
        Dim xDate As Date
        xDate = Date.ParseExact(buss, "dd-MM-yyyy", Globalization.CultureInfo.InvariantCulture)
        Dim zDate As Date
        zDate = Date.ParseExact(buss, "dd-MM-yyyy", Globalization.CultureInfo.InvariantCulture)
        ' The other Advent Sundays follow the first at weekly steps. With 30.11.2025, they are
        ' 07.12, 14.12 and 21.12.2025.
        wDate = wDate.AddDays(7)
        xDate = xDate.AddDays(14)
        zDate = zDate.AddDays(21)
        ' The penance day is counted 11 days back from the first Advent Sunday. Example:
        ' 30.11.2025 gives Wednesday 19.11.2025.
        uDate = vDate.AddDays(-11)

        Dim FTCheck As Integer = 0
        ' A Full_Date setting of 1 selects the fixed "dd/MM/yyyy" pattern, where "/" becomes the
        ' current culture's date separator. Any other value uses the culture's short date pattern
        ' through FormatDateTime.
        If GetSetting("Operation Center x64 Platform", "Settings", "Full_Date", CStr(0)) = 1 Then FTCheck = 1
        If FTCheck = 1 Then

            If Form1.lang.Text = "1" Then

                ftTemp = "Good Friday: " & nDate.ToString("dd/MM/yyyy") & vbCrLf & _
                        "Easter Sunday: " & oDate.ToString("dd/MM/yyyy") & vbCrLf & _
                        "Easter Monday: " & pDate.ToString("dd/MM/yyyy") & vbCrLf & _
                        "Ascension Day: " & qDate.ToString("dd/MM/yyyy") & vbCrLf & _
                        "Whit Sunday: " & rDate.ToString("dd/MM/yyyy") & vbCrLf & _
                        "Whit Monday: " & sDate.ToString("dd/MM/yyyy") & vbCrLf & _
                        "Corpus Christi: " & tDate.ToString("dd/MM/yyyy") & vbCrLf & _
                        "Penance Day: " & uDate.ToString("dd/MM/yyyy") & vbCrLf & _
                        "1st Sunday of Advent: " & vDate.ToString("dd/MM/yyyy") & vbCrLf & _
                        "2nd Sunday of Advent: " & wDate.ToString("dd/MM/yyyy") & vbCrLf & _
                        "3rd Sunday of Advent: " & xDate.ToString("dd/MM/yyyy") & vbCrLf & _
                        "4th Sunday of Advent: " & zDate.ToString("dd/MM/yyyy") & vbCrLf

            Else

                ftTemp = "Karfreitag: " & nDate.ToString("dd/MM/yyyy") & vbCrLf & _
                        "Ostersonntag: " & oDate.ToString("dd/MM/yyyy") & vbCrLf & _
                        "Ostermontag: " & pDate.ToString("dd/MM/yyyy") & vbCrLf & _
                        "Christi Himmelfahrt: " & qDate.ToString("dd/MM/yyyy") & vbCrLf & _
                        "Pfingstsonntag: " & rDate.ToString("dd/MM/yyyy") & vbCrLf & _
                        "Pfingstmontag: " & sDate.ToString("dd/MM/yyyy") & vbCrLf & _
                        "Fronleichnam: " & tDate.ToString("dd/MM/yyyy") & vbCrLf & _
                        "Buß- und Bettag: " & uDate.ToString("dd/MM/yyyy") & vbCrLf & _
                        "1. Advent: " & vDate.ToString("dd/MM/yyyy") & vbCrLf & _
                        "2. Advent: " & wDate.ToString("dd/MM/yyyy") & vbCrLf & _
                        "3. Advent: " & xDate.ToString("dd/MM/yyyy") & vbCrLf & _
                        "4. Advent: " & zDate.ToString("dd/MM/yyyy") & vbCrLf

            End If

        Else

            If Form1.lang.Text = "1" Then

                ftTemp = "Good Friday: " & FormatDateTime(nDate, DateFormat.ShortDate) & vbCrLf & _
                            "Easter Sunday: " & FormatDateTime(oDate, DateFormat.ShortDate) & vbCrLf & _
                            "Easter Monday: " & FormatDateTime(pDate, DateFormat.ShortDate) & vbCrLf & _
                            "Ascension Day: " & FormatDateTime(qDate, DateFormat.ShortDate) & vbCrLf & _
                            "Whit Sunday: " & FormatDateTime(rDate, DateFormat.ShortDate) & vbCrLf & _
                            "Whit Monday: " & FormatDateTime(sDate, DateFormat.ShortDate) & vbCrLf & _
                            "Corpus Christi: " & FormatDateTime(tDate, DateFormat.ShortDate) & vbCrLf & _
                            "Penance Day: " & FormatDateTime(uDate, DateFormat.ShortDate) & vbCrLf & _
                            "1st Sunday of Advent: " & FormatDateTime(vDate, DateFormat.ShortDate) & vbCrLf & _
                            "2nd Sunday of Advent: " & FormatDateTime(wDate, DateFormat.ShortDate) & vbCrLf & _
                            "3rd Sunday of Advent: " & FormatDateTime(xDate, DateFormat.ShortDate) & vbCrLf & _
                            "4th Sunday of Advent: " & FormatDateTime(zDate, DateFormat.ShortDate) & vbCrLf

            Else


                ftTemp = "Karfreitag: " & FormatDateTime(nDate, DateFormat.ShortDate) & vbCrLf & _
                            "Ostersonntag: " & FormatDateTime(oDate, DateFormat.ShortDate) & vbCrLf & _
                            "Ostermontag: " & FormatDateTime(pDate, DateFormat.ShortDate) & vbCrLf & _
                            "Christi Himmelfahrt: " & FormatDateTime(qDate, DateFormat.ShortDate) & vbCrLf & _
                            "Pfingstsonntag: " & FormatDateTime(rDate, DateFormat.ShortDate) & vbCrLf & _
                            "Pfingstmontag: " & FormatDateTime(sDate, DateFormat.ShortDate) & vbCrLf & _
                            "Fronleichnam: " & FormatDateTime(tDate, DateFormat.ShortDate) & vbCrLf & _
                            "Buß- und Bettag: " & FormatDateTime(uDate, DateFormat.ShortDate) & vbCrLf & _
                            "1. Advent: " & FormatDateTime(vDate, DateFormat.ShortDate) & vbCrLf & _
                            "2. Advent: " & FormatDateTime(wDate, DateFormat.ShortDate) & vbCrLf & _
                            "3. Advent: " & FormatDateTime(xDate, DateFormat.ShortDate) & vbCrLf & _
                            "4. Advent: " & FormatDateTime(zDate, DateFormat.ShortDate) & vbCrLf

            End If

        End If

    End Sub

    ''' <summary>
    ''' Shows the long date plus the HH:mm:ss time in Label2. The label is written only when the
    ''' text differs from what it already shows.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        On Error Resume Next

        Dim dateString As String

        dateString = FormatDateTime(Now.Date, DateFormat.LongDate) + ", " + TimeString

        If dateString = Label2.Text Then

            Exit Sub

        Else

            Label2.Text = dateString

        End If

    End Sub

    ''' <summary>
    ''' Centres Centerbox at 92 percent of verticalMeasure's height and statusBar's width. Example:
    ''' a statusBar width of 1000 gives a width of 920 and a left edge of 500 - 460 = 40.
    ''' </summary>
    Private Sub Form59_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize

        On Error Resume Next

        Centerbox.Height = CInt(Fix(verticalMeasure.Height * 0.92))
        Centerbox.Width = CInt(Fix(statusBar.Width * 0.92))
        Centerbox.Left = CInt(statusBar.Width / 2 - Centerbox.Width / 2)
        Centerbox.Top = CInt(verticalMeasure.Height / 2 - Centerbox.Height / 2)

        ' Above the bitmap's size in both directions, the image is shown unscaled and centred. If
        ' the canvas is smaller in either direction, Zoom shrinks the image while keeping its
        ' aspect ratio.
        If Leinwand.Width > dpiMeasure.Width And Leinwand.Height > dpiMeasure.Height Then

            Leinwand.SizeMode = PictureBoxSizeMode.CenterImage

        Else

            Leinwand.SizeMode = PictureBoxSizeMode.Zoom

        End If

        ' Panel1 is kept at the top right, with the same inset from the right edge as Centerbox
        ' has from the top.
        Panel1.Left = statusBar.Width - Panel1.Width - Centerbox.Top

        Panel1.Top = Centerbox.Top

        LinkLabel1.Left = statusBar.Width - LinkLabel1.Width - Label2.Padding.Right

        ' LinkLabel1 is placed at the bottom right: inset from the right by Label2's right
        ' padding, and raised from the bottom by 6 percent of Form1.dpiMeasure's width.
        LinkLabel1.Top = verticalMeasure.Height - LinkLabel1.Height - Fix(Form1.dpiMeasure.Width * 0.06)

    End Sub

    ''' <summary>
    ''' Writes the current HH:mm to the setting only when the minute has changed since the last
    ''' write. This keeps the stamp that Load compares against current for as long as the window is
    ''' open.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick

        On Error Resume Next

        If Not lastTS = Strings.Left(TimeString, 5) Then
            lastTS = Strings.Left(TimeString, 5)
            SaveSetting("Operation Center x64 Platform", "Timestamp", "cal", lastTS)
        End If

    End Sub

    ''' <summary>
    ''' Every year chosen in the box triggers a complete redraw, including a fresh holiday lookup.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged

        calcYear(ComboBox1.Text)

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        On Error Resume Next

        Me.Close()

    End Sub

    ''' <summary>
    ''' Starts the helper program in the application folder with /help69. Shell returns without
    ''' waiting for it, so the wait cursor shows only briefly.
    ''' </summary>
    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click

        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor

        Shell(My.Application.Info.DirectoryPath + "\OC-all-CPUs-Ext.exe /help69")

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' A one-shot tick: the timer switches itself off first, then puts focus on the year box after
    ''' the form is up.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick

        On Error Resume Next

        Timer3.Enabled = False

        ComboBox1.Focus()

    End Sub

    ''' <summary>
    ''' Only a left click prints; other buttons return without opening any dialog.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        On Error Resume Next

        If e.Button <> Windows.Forms.MouseButtons.Left Then Return

        Drucken()

    End Sub

    ''' <summary>
    ''' Runs the page setup dialog and then the printer dialog, and prints the current calendar
    ''' image only if both return OK. Cancelling either leaves the stored orientation unchanged.
    ''' </summary>
    Public Sub Drucken()

        On Error Resume Next

        PageSetupDialog1.Document = PrintDocument1

        ' A Print_Orientation_Img value of 1, which is also the default, preselects landscape; any
        ' other value preselects portrait.
        If GetSetting("Operation Center x64 Platform", "Settings", "Print_Orientation_Img", CStr(1)) = 1 Then

            PageSetupDialog1.PageSettings.Landscape = True

        Else

            PageSetupDialog1.PageSettings.Landscape = False

        End If

        If PageSetupDialog1.ShowDialog() <> DialogResult.OK Then

            Return

        Else

            ' The extended print dialog is turned off unless the system name contains "Windows
            ' 10". The three leading spaces only shift the position found, not whether a match is
            ' found.
            If InStr(1, "   " & My.Computer.Info.OSFullName, "Windows 10", CompareMethod.Text) > 0 Then

            Else

                PrintDialog1.UseEXDialog = False

            End If

            If PrintDialog1.ShowDialog() <> DialogResult.OK Then

                Return

            Else

                ' The chosen orientation is stored only after both dialogs are confirmed, so the
                ' next print starts with it.
                If PageSetupDialog1.PageSettings.Landscape = True Then

                    SaveSetting("Operation Center x64 Platform", "Settings", "Print_Orientation_Img", CStr(1))

                Else

                    SaveSetting("Operation Center x64 Platform", "Settings", "Print_Orientation_Img", CStr(0))

                End If

                ' Copies the chosen page settings and printer to the document; Print then raises
                ' PrintPage, which draws the image.
                PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings

                PrintDocument1.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName

                PrintDocument1.Print()

            End If
        End If

    End Sub

    ''' <summary>
    ''' Scales the Leinwand image to 85 percent of the page width and centres it, falling back to 85
    ''' percent of the page height when it would be too tall. Example: on a 1100 by 850 page with an
    ''' 1000 by 800 image, the width is 935 and the height 748. That exceeds 850 - 2*83, so the
    ''' height becomes 723, the width 904, the left margin 98 and the top margin 64.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        On Error Resume Next

        Dim width As Integer = PageSetupDialog1.PageSettings.Bounds.Width - Fix(PageSetupDialog1.PageSettings.Bounds.Width * 0.15)
        Dim height As Integer = width / (Leinwand.Image.Width / Leinwand.Image.Height)

        Dim leftMargin As Integer = PageSetupDialog1.PageSettings.Bounds.Width / 2 - Fix(width / 2)

        ' The height limit reuses the side margin as the top and bottom margin, so a tall image is
        ' refitted by height. The new width keeps the image's aspect ratio, and the margin is
        ' recomputed from it.
        If height > PageSetupDialog1.PageSettings.Bounds.Height - (leftMargin * 2) Then

            height = PageSetupDialog1.PageSettings.Bounds.Height - Fix(PageSetupDialog1.PageSettings.Bounds.Height * 0.15)
            width = height / (Leinwand.Image.Height / Leinwand.Image.Width)

            leftMargin = PageSetupDialog1.PageSettings.Bounds.Width / 2 - Fix(width / 2)

        End If

        Dim topMargin As Integer = PageSetupDialog1.PageSettings.Bounds.Height / 2 - Fix(height / 2)

        e.Graphics.DrawImage(Leinwand.Image, leftMargin, topMargin, width, height)

    End Sub

    ''' <summary>
    ''' The menu entry prints through Drucken without the left-button check that the link applies.
    ''' </summary>
    Private Sub PrintToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintToolStripMenuItem.Click
        On Error Resume Next

        Drucken()

    End Sub

End Class
