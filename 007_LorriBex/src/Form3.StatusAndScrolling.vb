' Keeps the thumbnail grid's selection, status line and vertical scrolling in step with the file
' list held on Form4. unsetAuswahl resets the shared selection fields (ImagesStart, ausgewaehlt,
' ImageSelected) and empties both basket lists, and finishSammelkorb rebuilds Sammelkorb_work from
' Form4.Dateien, Sammelkorb and ImageSelected. onePageDown moves VScrollBar1 by one LargeChange.
' Timer2_Tick snaps the scroll value to a row start, sets ImagesStart from it, clears the slot
' highlights and reloads the images. updateStatus builds the status text for the entry at
' updateStatusSel, adding any description from a Descriptions.oc file in the same folder, and
' every method except unsetAuswahl runs under On Error Resume Next, so a failing statement is
' skipped and the next one still runs.
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing


Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds Sammelkorb_work in the order of Form4.Dateien: the entry at ImageSelected is always
    ''' taken, and any other entry is taken only if the same text is in Sammelkorb. Example: Dateien
    ''' a,b,c, Sammelkorb c,a and ImageSelected 1 give a,b,c. With ImageSelected at -99 no index
    ''' matches, so only basket entries are kept.
    ''' </summary>
    Sub finishSammelkorb()
        On Error Resume Next

        ' Cleared first so that repeated calls replace the work list instead of appending to it.
        Form4.Sammelkorb_work.Items.Clear()

        For i As Integer = 0 To Form4.Dateien.Items.Count - 1

            If i = ImageSelected Then
                Form4.Sammelkorb_work.Items.Add(Form4.Dateien.Items.Item(ImageSelected).ToString)
            Else
                ' Linear search per file, so the cost is the Dateien count times the Sammelkorb
                ' count. Exit For stops at the first match, so a name listed twice in Sammelkorb
                ' still yields only one entry per occurrence in Dateien.
                For F As Integer = 0 To Form4.Sammelkorb.Items.Count - 1
                    If Form4.Dateien.Items.Item(i).ToString = Form4.Sammelkorb.Items.Item(F).ToString Then
                        Form4.Sammelkorb_work.Items.Add(Form4.Sammelkorb.Items.Item(F).ToString)
                        Exit For
                    End If
                Next F

            End If

        Next i

    End Sub


    ''' <summary>
    ''' Keeps a copy of Label1's current text in originalStatusString; later changes to Label1 do
    ''' not alter the copy.
    ''' </summary>
    Sub updateOriginalStatus()

        On Error Resume Next

        originalStatusString = Label1.Text

    End Sub


    ''' <summary>
    ''' Resets the view to the first file and marks nothing as selected. -99 never equals a list
    ''' index, so code comparing indexes against ImageSelected finds no match.
    ''' </summary>
    Sub unsetAuswahl()

        ImagesStart = 0

        ausgewaehlt = -99
        ImageSelected = -99

        Form4.Sammelkorb.Items.Clear()
        Form4.Sammelkorb_work.Items.Clear()

    End Sub


    ''' <summary>
    ''' Scrolls the grid one page down by LargeChange, but only when none of the guards below stop
    ''' it first.
    ''' </summary>
    Public Sub onePageDown()

        On Error Resume Next

        If ImagesVisibleUntil = Form4.Dateien.Items.Count - 1 Then Exit Sub
        If Form4.Dateien.Items.Count = 0 Then Exit Sub
        ' Example: Value 40, LargeChange 20, SmallChange 5 and Maximum 64 give 40+20+5=65 > 64, so
        ' nothing scrolls. With Maximum 100 this check passes, 60 is not 100, and 60 < 97 passes
        ' the next check too.
        If VScrollBar1.Value + VScrollBar1.LargeChange + VScrollBar1.SmallChange > VScrollBar1.Maximum Then Exit Sub
        If VScrollBar1.Value + VScrollBar1.LargeChange = VScrollBar1.Maximum Then Exit Sub
        If VScrollBar1.Value + VScrollBar1.LargeChange >= VScrollBar1.Maximum - 3 Then Exit Sub

        ' Disabling then enabling restarts Timer15's interval from zero, so repeated page-downs
        ' keep postponing its next tick.
        Timer15.Enabled = False
        Timer15.Enabled = True

        VScrollBar1.Visible = True
        VScrollBar1.Refresh()

        If VScrollBar1.Value + VScrollBar1.LargeChange >= VScrollBar1.Maximum - 3 Then
            VScrollBar1.Value = Fix(Fix(VScrollBar1.Value / ImagesPerLine) * ImagesPerLine)
        Else
            ' In the Maximum 100 example above the value moves from 40 to 60.
            VScrollBar1.Value = VScrollBar1.Value + VScrollBar1.LargeChange
        End If

    End Sub


    ''' <summary>
    ''' Writes the name of the entry at updateStatusSel into lastClickedStatus, shortened or as a
    ''' full path, followed by each matching description from Descriptions.oc in the file's folder.
    ''' </summary>
    Public Sub updateStatus()

        On Error Resume Next

        ' Only runs while ToolStripButton34 is checked; otherwise lccopy, the status label and the
        ' focus stay unchanged.
        If Not ToolStripButton34.Checked Then Exit Sub

        lccopy = Form4.Dateien.Items.Item(updateStatusSel).ToString

        Dim DISPLAY$

        ' Dir$ with these attributes returns only the file name part when the file exists,
        ' including read-only, hidden or system files, and an empty string when it does not, so a
        ' missing file shows an empty name.
        DISPLAY$ = Dir$(Form4.Dateien.Items.Item(updateStatusSel).ToString, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System)

        ' Names longer than 56 characters are cut to their first 56 plus "...", so a 70-character
        ' name becomes 59 characters.
        If Len(DISPLAY) > 56 Then DISPLAY = Strings.Left(DISPLAY, 56) & "..."

        ' When resDuplicate reads "1" the full, untruncated path replaces the short name.
        If Form4.resDuplicate.Text = "1" Then DISPLAY = Form4.Dateien.Items.Item(updateStatusSel).ToString


        Dim path$ = ""

        ' Scans backward for the last backslash and keeps it, so file names can be appended
        ' directly. Example: "C:\Bilder\a.jpg" gives "C:\Bilder\". With no backslash, path stays
        ' empty and Descriptions.oc is looked up relative to the current directory.
        For i As Integer = Len(Form4.Dateien.Items.Item(updateStatusSel).ToString) To 1 Step -1

            If Strings.Right(Strings.Left(Form4.Dateien.Items.Item(updateStatusSel).ToString, i), 1) = "\" Then
                path = Strings.Left(Form4.Dateien.Items.Item(updateStatusSel).ToString, i)
                Exit For
            End If
        Next


20:     If System.IO.File.Exists(path$ & "Descriptions.oc") Then

            ' Descriptions.oc is read as alternating lines: a file name, then its description.
            ' File number 1 is fixed and released by FileClose below.
            FileOpen(1, path$ & "Descriptions.oc", OpenMode.Input)

            Do While Not EOF(1)
                ' An empty file ends the loop before any line is read.
                If LOF(1) = 0 Then Exit Do
                Dim dateiname$ = LineInput(1)
                ' A name line with no description after it ends reading, so a trailing odd line is
                ' ignored.
                If EOF(1) Then Exit Do

                Dim beschreibung As String = LineInput(1)
                ' Rebuilds folder plus file name and runs Dir$ again, so the on-disk name is
                ' compared case-insensitively with the stored name. Every matching pair appends,
                ' so two entries for one file add two descriptions.
                Dim daComp As String = path$ & Dir$(Form4.Dateien.Items.Item(updateStatusSel).ToString, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System)
                If LCase(Dir$(daComp, FileAttribute.ReadOnly Or FileAttribute.Hidden _
                 Or FileAttribute.System Or FileAttribute.Directory)) = LCase(dateiname$) Then
                    ' Descriptions are appended after the 56-character cut, so they are never
                    ' shortened.
                    DISPLAY = DISPLAY & "  –  " & beschreibung
                End If
            Loop
            FileClose(1)

        End If

        lastClickedStatus.Text = DISPLAY
        ' Holds the full path whatever truncation or resDuplicate did to the visible text.
        lastClickedStatusFull = Form4.Dateien.Items.Item(updateStatusSel).ToString
        ' Restarting Timer10 resets its interval, so each status update gets a full period before
        ' its next tick.
        Timer10.Enabled = False
        Timer10.Enabled = True

        ' Focus moves to getKeys afterwards so keyboard input goes there rather than to the
        ' control that was clicked.
        getKeys.Focus()

    End Sub


    ''' <summary>
    ''' One-shot handler: it disables its own timer first, so each enabling of Timer2 gives a single
    ''' run.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        On Error Resume Next

        Timer2.Enabled = False

        ' While onStartUp is 1 nothing is redrawn.
        If onStartUp = 1 Then Exit Sub

        ' ListView1 is hidden while the slots are cleared and reloaded, and shown again at the
        ' end.
        ListView1.Visible = False

        ' Tests whether Value is a multiple of ImagesPerLine; the bound 300 plus
        ' Value/ImagesPerLine guarantees F reaches that quotient. Example with ImagesPerLine 4:
        ' Value 8 matches at F=2 and jumps to label 10.
        For F As Object = 0 To 300 + Fix(VScrollBar1.Value / ImagesPerLine)
            If VScrollBar1.Value = F * ImagesPerLine Then GoTo 10
        Next

        ' Otherwise Value is snapped down to a row start and the method returns without loading:
        ' Value 10 gives Fix(2.5)=2, times 4 is 8.
        VScrollBar1.Value = Fix(Fix(VScrollBar1.Value / ImagesPerLine) * ImagesPerLine)
        Exit Sub

10:     Me.Cursor = Cursors.WaitCursor

        ' The snapped scroll value becomes the index of the file shown in slot P0.
        ImagesStart = VScrollBar1.Value

        ' Converts the absolute selection index to a slot number: ImageSelected 13 with
        ' ImagesStart 8 gives 5, slot P5. A selection above the view gives a negative value, and
        ' the -99 marker stays negative.
        ausgewaehlt = ImageSelected - ImagesStart

        ' Sets slots P0 through P(ImagesVisibleUntil), at most P199, back to Transparent, clearing
        ' any highlight before LoadImages refills them.
        For F As Integer = 0 To 199
            If F > ImagesVisibleUntil Then Exit For
            If F = 0 Then P0.BackColor = Color.Transparent
            If F = 1 Then P1.BackColor = Color.Transparent
            If F = 2 Then P2.BackColor = Color.Transparent
            If F = 3 Then P3.BackColor = Color.Transparent
            If F = 4 Then P4.BackColor = Color.Transparent
            If F = 5 Then P5.BackColor = Color.Transparent
            If F = 6 Then P6.BackColor = Color.Transparent
            If F = 7 Then P7.BackColor = Color.Transparent
            If F = 8 Then P8.BackColor = Color.Transparent
            If F = 9 Then P9.BackColor = Color.Transparent
            If F = 10 Then P10.BackColor = Color.Transparent
            If F = 11 Then P11.BackColor = Color.Transparent
            If F = 12 Then P12.BackColor = Color.Transparent
            If F = 13 Then P13.BackColor = Color.Transparent
            If F = 14 Then P14.BackColor = Color.Transparent
            If F = 15 Then P15.BackColor = Color.Transparent
            If F = 16 Then P16.BackColor = Color.Transparent
            If F = 17 Then P17.BackColor = Color.Transparent
            If F = 18 Then P18.BackColor = Color.Transparent
            If F = 19 Then P19.BackColor = Color.Transparent
            If F = 20 Then P20.BackColor = Color.Transparent
            If F = 21 Then P21.BackColor = Color.Transparent
            If F = 22 Then P22.BackColor = Color.Transparent
            If F = 23 Then P23.BackColor = Color.Transparent
            If F = 24 Then P24.BackColor = Color.Transparent
            If F = 25 Then P25.BackColor = Color.Transparent
            If F = 26 Then P26.BackColor = Color.Transparent
            If F = 27 Then P27.BackColor = Color.Transparent
            If F = 28 Then P28.BackColor = Color.Transparent
            If F = 29 Then P29.BackColor = Color.Transparent
            If F = 30 Then P30.BackColor = Color.Transparent
            If F = 31 Then P31.BackColor = Color.Transparent
            If F = 32 Then P32.BackColor = Color.Transparent
            If F = 33 Then P33.BackColor = Color.Transparent
            If F = 34 Then P34.BackColor = Color.Transparent
            If F = 35 Then P35.BackColor = Color.Transparent
            If F = 36 Then P36.BackColor = Color.Transparent
            If F = 37 Then P37.BackColor = Color.Transparent
            If F = 38 Then P38.BackColor = Color.Transparent
            If F = 39 Then P39.BackColor = Color.Transparent
            If F = 40 Then P40.BackColor = Color.Transparent
            If F = 41 Then P41.BackColor = Color.Transparent
            If F = 42 Then P42.BackColor = Color.Transparent
            If F = 43 Then P43.BackColor = Color.Transparent
            If F = 44 Then P44.BackColor = Color.Transparent
            If F = 45 Then P45.BackColor = Color.Transparent
            If F = 46 Then P46.BackColor = Color.Transparent
            If F = 47 Then P47.BackColor = Color.Transparent
            If F = 48 Then P48.BackColor = Color.Transparent
            If F = 49 Then P49.BackColor = Color.Transparent
            If F = 50 Then P50.BackColor = Color.Transparent
            If F = 51 Then P51.BackColor = Color.Transparent
            If F = 52 Then P52.BackColor = Color.Transparent
            If F = 53 Then P53.BackColor = Color.Transparent
            If F = 54 Then P54.BackColor = Color.Transparent
            If F = 55 Then P55.BackColor = Color.Transparent
            If F = 56 Then P56.BackColor = Color.Transparent
            If F = 57 Then P57.BackColor = Color.Transparent
            If F = 58 Then P58.BackColor = Color.Transparent
            If F = 59 Then P59.BackColor = Color.Transparent
            If F = 60 Then P60.BackColor = Color.Transparent
            If F = 61 Then P61.BackColor = Color.Transparent
            If F = 62 Then P62.BackColor = Color.Transparent
            If F = 63 Then P63.BackColor = Color.Transparent
            If F = 64 Then P64.BackColor = Color.Transparent
            If F = 65 Then P65.BackColor = Color.Transparent
            If F = 66 Then P66.BackColor = Color.Transparent
            If F = 67 Then P67.BackColor = Color.Transparent
            If F = 68 Then P68.BackColor = Color.Transparent
            If F = 69 Then P69.BackColor = Color.Transparent
            If F = 70 Then P70.BackColor = Color.Transparent
            If F = 71 Then P71.BackColor = Color.Transparent
            If F = 72 Then P72.BackColor = Color.Transparent
            If F = 73 Then P73.BackColor = Color.Transparent
            If F = 74 Then P74.BackColor = Color.Transparent
            If F = 75 Then P75.BackColor = Color.Transparent
            If F = 76 Then P76.BackColor = Color.Transparent
            If F = 77 Then P77.BackColor = Color.Transparent
            If F = 78 Then P78.BackColor = Color.Transparent
            If F = 79 Then P79.BackColor = Color.Transparent
            If F = 80 Then P80.BackColor = Color.Transparent
            If F = 81 Then P81.BackColor = Color.Transparent
            If F = 82 Then P82.BackColor = Color.Transparent
            If F = 83 Then P83.BackColor = Color.Transparent
            If F = 84 Then P84.BackColor = Color.Transparent
            If F = 85 Then P85.BackColor = Color.Transparent
            If F = 86 Then P86.BackColor = Color.Transparent
            If F = 87 Then P87.BackColor = Color.Transparent
            If F = 88 Then P88.BackColor = Color.Transparent
            If F = 89 Then P89.BackColor = Color.Transparent
            If F = 90 Then P90.BackColor = Color.Transparent
            If F = 91 Then P91.BackColor = Color.Transparent
            If F = 92 Then P92.BackColor = Color.Transparent
            If F = 93 Then P93.BackColor = Color.Transparent
            If F = 94 Then P94.BackColor = Color.Transparent
            If F = 95 Then P95.BackColor = Color.Transparent
            If F = 96 Then P96.BackColor = Color.Transparent
            If F = 97 Then P97.BackColor = Color.Transparent
            If F = 98 Then P98.BackColor = Color.Transparent
            If F = 99 Then P99.BackColor = Color.Transparent
            If F = 100 Then P100.BackColor = Color.Transparent
            If F = 101 Then P101.BackColor = Color.Transparent
            If F = 102 Then P102.BackColor = Color.Transparent
            If F = 103 Then P103.BackColor = Color.Transparent
            If F = 104 Then P104.BackColor = Color.Transparent
            If F = 105 Then P105.BackColor = Color.Transparent
            If F = 106 Then P106.BackColor = Color.Transparent
            If F = 107 Then P107.BackColor = Color.Transparent
            If F = 108 Then P108.BackColor = Color.Transparent
            If F = 109 Then P109.BackColor = Color.Transparent
            If F = 110 Then P110.BackColor = Color.Transparent
            If F = 111 Then P111.BackColor = Color.Transparent
            If F = 112 Then P112.BackColor = Color.Transparent
            If F = 113 Then P113.BackColor = Color.Transparent
            If F = 114 Then P114.BackColor = Color.Transparent
            If F = 115 Then P115.BackColor = Color.Transparent
            If F = 116 Then P116.BackColor = Color.Transparent
            If F = 117 Then P117.BackColor = Color.Transparent
            If F = 118 Then P118.BackColor = Color.Transparent
            If F = 119 Then P119.BackColor = Color.Transparent
            If F = 120 Then P120.BackColor = Color.Transparent
            If F = 121 Then P121.BackColor = Color.Transparent
            If F = 122 Then P122.BackColor = Color.Transparent
            If F = 123 Then P123.BackColor = Color.Transparent
            If F = 124 Then P124.BackColor = Color.Transparent
            If F = 125 Then P125.BackColor = Color.Transparent
            If F = 126 Then P126.BackColor = Color.Transparent
            If F = 127 Then P127.BackColor = Color.Transparent
            If F = 128 Then P128.BackColor = Color.Transparent
            If F = 129 Then P129.BackColor = Color.Transparent
            If F = 130 Then P130.BackColor = Color.Transparent
            If F = 131 Then P131.BackColor = Color.Transparent
            If F = 132 Then P132.BackColor = Color.Transparent
            If F = 133 Then P133.BackColor = Color.Transparent
            If F = 134 Then P134.BackColor = Color.Transparent
            If F = 135 Then P135.BackColor = Color.Transparent
            If F = 136 Then P136.BackColor = Color.Transparent
            If F = 137 Then P137.BackColor = Color.Transparent
            If F = 138 Then P138.BackColor = Color.Transparent
            If F = 139 Then P139.BackColor = Color.Transparent
            If F = 140 Then P140.BackColor = Color.Transparent
            If F = 141 Then P141.BackColor = Color.Transparent
            If F = 142 Then P142.BackColor = Color.Transparent
            If F = 143 Then P143.BackColor = Color.Transparent
            If F = 144 Then P144.BackColor = Color.Transparent
            If F = 145 Then P145.BackColor = Color.Transparent
            If F = 146 Then P146.BackColor = Color.Transparent
            If F = 147 Then P147.BackColor = Color.Transparent
            If F = 148 Then P148.BackColor = Color.Transparent
            If F = 149 Then P149.BackColor = Color.Transparent
            If F = 150 Then P150.BackColor = Color.Transparent
            If F = 151 Then P151.BackColor = Color.Transparent
            If F = 152 Then P152.BackColor = Color.Transparent
            If F = 153 Then P153.BackColor = Color.Transparent
            If F = 154 Then P154.BackColor = Color.Transparent
            If F = 155 Then P155.BackColor = Color.Transparent
            If F = 156 Then P156.BackColor = Color.Transparent
            If F = 157 Then P157.BackColor = Color.Transparent
            If F = 158 Then P158.BackColor = Color.Transparent
            If F = 159 Then P159.BackColor = Color.Transparent
            If F = 160 Then P160.BackColor = Color.Transparent
            If F = 161 Then P161.BackColor = Color.Transparent
            If F = 162 Then P162.BackColor = Color.Transparent
            If F = 163 Then P163.BackColor = Color.Transparent
            If F = 164 Then P164.BackColor = Color.Transparent
            If F = 165 Then P165.BackColor = Color.Transparent
            If F = 166 Then P166.BackColor = Color.Transparent
            If F = 167 Then P167.BackColor = Color.Transparent
            If F = 168 Then P168.BackColor = Color.Transparent
            If F = 169 Then P169.BackColor = Color.Transparent
            If F = 170 Then P170.BackColor = Color.Transparent
            If F = 171 Then P171.BackColor = Color.Transparent
            If F = 172 Then P172.BackColor = Color.Transparent
            If F = 173 Then P173.BackColor = Color.Transparent
            If F = 174 Then P174.BackColor = Color.Transparent
            If F = 175 Then P175.BackColor = Color.Transparent
            If F = 176 Then P176.BackColor = Color.Transparent
            If F = 177 Then P177.BackColor = Color.Transparent
            If F = 178 Then P178.BackColor = Color.Transparent
            If F = 179 Then P179.BackColor = Color.Transparent
            If F = 180 Then P180.BackColor = Color.Transparent
            If F = 181 Then P181.BackColor = Color.Transparent
            If F = 182 Then P182.BackColor = Color.Transparent
            If F = 183 Then P183.BackColor = Color.Transparent
            If F = 184 Then P184.BackColor = Color.Transparent
            If F = 185 Then P185.BackColor = Color.Transparent
            If F = 186 Then P186.BackColor = Color.Transparent
            If F = 187 Then P187.BackColor = Color.Transparent
            If F = 188 Then P188.BackColor = Color.Transparent
            If F = 189 Then P189.BackColor = Color.Transparent
            If F = 190 Then P190.BackColor = Color.Transparent
            If F = 191 Then P191.BackColor = Color.Transparent
            If F = 192 Then P192.BackColor = Color.Transparent
            If F = 193 Then P193.BackColor = Color.Transparent
            If F = 194 Then P194.BackColor = Color.Transparent
            If F = 195 Then P195.BackColor = Color.Transparent
            If F = 196 Then P196.BackColor = Color.Transparent
            If F = 197 Then P197.BackColor = Color.Transparent
            If F = 198 Then P198.BackColor = Color.Transparent
            If F = 199 Then P199.BackColor = Color.Transparent
        Next

        ' LoadImages runs only after ImagesStart and ausgewaehlt have been updated for the new
        ' scroll position.
        LoadImages()

        Me.Cursor = Cursors.Arrow

        ListView1.Visible = True
        ' DoEvents lets the form process pending messages, such as repainting the now visible
        ' ListView1, before createThumbnailsInBackground starts.
        My.Application.DoEvents()
        createThumbnailsInBackground()

    End Sub


End Class
