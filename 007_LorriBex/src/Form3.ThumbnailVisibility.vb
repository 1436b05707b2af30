' Keeps the form's 200 picture controls, P0 through P199, in step with a visible index, and
' controls when a helper executable is launched. ImagesVisible reads ImagesVisibleUntil, shows
' every control at or below that index and hides the rest, then hands off to SelectImages, so the
' index must be set before the call. startExtSignals stamps the current time. extSignalAuswertung
' later compares against that stamp and launches the helper only when two stored settings are
' switched on and 7000 ms have passed since the stamp. setWaitAfterRefreshNow only raises the
' waitAfterRefreshNow flag to 1.
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports Microsoft.Win32

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

 
    ''' <summary>
    ''' Only ever sets waitAfterRefreshNow to 1 and never clears it, so calling it repeatedly leaves
    ''' the flag at 1.
    ''' </summary>
    Public Sub setWaitAfterRefreshNow()
        waitAfterRefreshNow = 1
    End Sub

    ''' <summary>
    ''' Treats ImagesVisibleUntil as an inclusive upper index: control h is shown when h &lt;=
    ''' ImagesVisibleUntil and hidden otherwise. For example, ImagesVisibleUntil = 5 shows P0–P5 and
    ''' hides P6–P199. A value below 0 hides all 200 controls, and any value of 199 or more shows
    ''' them all. Every control is written on each call, so shrinking the index hides controls shown
    ''' earlier and growing it shows them again, with no reset needed first.
    ''' </summary>
    Public Sub ImagesVisible()

        ' With On Error Resume Next, a failing statement is skipped and execution carries on with
        ' the next one. One failing control therefore does not stop the others from being updated,
        ' the error is not reported to the caller, and SelectImages still runs at the end.
        On Error Resume Next
        ' The bound 199 matches the last control, P199. Each index is mapped to its control by its
        ' own If line, so adding controls means extending the bound and both branches below.
        For h As Integer = 0 To 199
            ' The strict greater-than makes ImagesVisibleUntil the last visible index rather than
            ' a count: a value of 0 still leaves P0 visible, and only -1 or less hides it.
            If h > ImagesVisibleUntil Then
                ' Integer 0 is converted to Boolean False when assigned to Visible. Only the If
                ' line whose index equals h takes effect, so each pass of the loop changes exactly
                ' one control.
                If h = 0 Then P0.Visible = 0
                If h = 1 Then P1.Visible = 0
                If h = 2 Then P2.Visible = 0
                If h = 3 Then P3.Visible = 0
                If h = 4 Then P4.Visible = 0
                If h = 5 Then P5.Visible = 0
                If h = 6 Then P6.Visible = 0
                If h = 7 Then P7.Visible = 0
                If h = 8 Then P8.Visible = 0
                If h = 9 Then P9.Visible = 0
                If h = 10 Then P10.Visible = 0
                If h = 11 Then P11.Visible = 0
                If h = 12 Then P12.Visible = 0
                If h = 13 Then P13.Visible = 0
                If h = 14 Then P14.Visible = 0
                If h = 15 Then P15.Visible = 0
                If h = 16 Then P16.Visible = 0
                If h = 17 Then P17.Visible = 0
                If h = 18 Then P18.Visible = 0
                If h = 19 Then P19.Visible = 0
                If h = 20 Then P20.Visible = 0
                If h = 21 Then P21.Visible = 0
                If h = 22 Then P22.Visible = 0
                If h = 23 Then P23.Visible = 0
                If h = 24 Then P24.Visible = 0
                If h = 25 Then P25.Visible = 0
                If h = 26 Then P26.Visible = 0
                If h = 27 Then P27.Visible = 0
                If h = 28 Then P28.Visible = 0
                If h = 29 Then P29.Visible = 0
                If h = 30 Then P30.Visible = 0
                If h = 31 Then P31.Visible = 0
                If h = 32 Then P32.Visible = 0
                If h = 33 Then P33.Visible = 0
                If h = 34 Then P34.Visible = 0
                If h = 35 Then P35.Visible = 0
                If h = 36 Then P36.Visible = 0
                If h = 37 Then P37.Visible = 0
                If h = 38 Then P38.Visible = 0
                If h = 39 Then P39.Visible = 0
                If h = 40 Then P40.Visible = 0
                If h = 41 Then P41.Visible = 0
                If h = 42 Then P42.Visible = 0
                If h = 43 Then P43.Visible = 0
                If h = 44 Then P44.Visible = 0
                If h = 45 Then P45.Visible = 0
                If h = 46 Then P46.Visible = 0
                If h = 47 Then P47.Visible = 0
                If h = 48 Then P48.Visible = 0
                If h = 49 Then P49.Visible = 0
                If h = 50 Then P50.Visible = 0
                If h = 51 Then P51.Visible = 0
                If h = 52 Then P52.Visible = 0
                If h = 53 Then P53.Visible = 0
                If h = 54 Then P54.Visible = 0
                If h = 55 Then P55.Visible = 0
                If h = 56 Then P56.Visible = 0
                If h = 57 Then P57.Visible = 0
                If h = 58 Then P58.Visible = 0
                If h = 59 Then P59.Visible = 0
                If h = 60 Then P60.Visible = 0
                If h = 61 Then P61.Visible = 0
                If h = 62 Then P62.Visible = 0
                If h = 63 Then P63.Visible = 0
                If h = 64 Then P64.Visible = 0
                If h = 65 Then P65.Visible = 0
                If h = 66 Then P66.Visible = 0
                If h = 67 Then P67.Visible = 0
                If h = 68 Then P68.Visible = 0
                If h = 69 Then P69.Visible = 0
                If h = 70 Then P70.Visible = 0
                If h = 71 Then P71.Visible = 0
                If h = 72 Then P72.Visible = 0
                If h = 73 Then P73.Visible = 0
                If h = 74 Then P74.Visible = 0
                If h = 75 Then P75.Visible = 0
                If h = 76 Then P76.Visible = 0
                If h = 77 Then P77.Visible = 0
                If h = 78 Then P78.Visible = 0
                If h = 79 Then P79.Visible = 0
                If h = 80 Then P80.Visible = 0
                If h = 81 Then P81.Visible = 0
                If h = 82 Then P82.Visible = 0
                If h = 83 Then P83.Visible = 0
                If h = 84 Then P84.Visible = 0
                If h = 85 Then P85.Visible = 0
                If h = 86 Then P86.Visible = 0
                If h = 87 Then P87.Visible = 0
                If h = 88 Then P88.Visible = 0
                If h = 89 Then P89.Visible = 0
                If h = 90 Then P90.Visible = 0
                If h = 91 Then P91.Visible = 0
                If h = 92 Then P92.Visible = 0
                If h = 93 Then P93.Visible = 0
                If h = 94 Then P94.Visible = 0
                If h = 95 Then P95.Visible = 0
                If h = 96 Then P96.Visible = 0
                If h = 97 Then P97.Visible = 0
                If h = 98 Then P98.Visible = 0
                If h = 99 Then P99.Visible = 0
                If h = 100 Then P100.Visible = 0
                If h = 101 Then P101.Visible = 0
                If h = 102 Then P102.Visible = 0
                If h = 103 Then P103.Visible = 0
                If h = 104 Then P104.Visible = 0
                If h = 105 Then P105.Visible = 0
                If h = 106 Then P106.Visible = 0
                If h = 107 Then P107.Visible = 0
                If h = 108 Then P108.Visible = 0
                If h = 109 Then P109.Visible = 0
                If h = 110 Then P110.Visible = 0
                If h = 111 Then P111.Visible = 0
                If h = 112 Then P112.Visible = 0
                If h = 113 Then P113.Visible = 0
                If h = 114 Then P114.Visible = 0
                If h = 115 Then P115.Visible = 0
                If h = 116 Then P116.Visible = 0
                If h = 117 Then P117.Visible = 0
                If h = 118 Then P118.Visible = 0
                If h = 119 Then P119.Visible = 0
                If h = 120 Then P120.Visible = 0
                If h = 121 Then P121.Visible = 0
                If h = 122 Then P122.Visible = 0
                If h = 123 Then P123.Visible = 0
                If h = 124 Then P124.Visible = 0
                If h = 125 Then P125.Visible = 0
                If h = 126 Then P126.Visible = 0
                If h = 127 Then P127.Visible = 0
                If h = 128 Then P128.Visible = 0
                If h = 129 Then P129.Visible = 0
                If h = 130 Then P130.Visible = 0
                If h = 131 Then P131.Visible = 0
                If h = 132 Then P132.Visible = 0
                If h = 133 Then P133.Visible = 0
                If h = 134 Then P134.Visible = 0
                If h = 135 Then P135.Visible = 0
                If h = 136 Then P136.Visible = 0
                If h = 137 Then P137.Visible = 0
                If h = 138 Then P138.Visible = 0
                If h = 139 Then P139.Visible = 0
                If h = 140 Then P140.Visible = 0
                If h = 141 Then P141.Visible = 0
                If h = 142 Then P142.Visible = 0
                If h = 143 Then P143.Visible = 0
                If h = 144 Then P144.Visible = 0
                If h = 145 Then P145.Visible = 0
                If h = 146 Then P146.Visible = 0
                If h = 147 Then P147.Visible = 0
                If h = 148 Then P148.Visible = 0
                If h = 149 Then P149.Visible = 0
                If h = 150 Then P150.Visible = 0
                If h = 151 Then P151.Visible = 0
                If h = 152 Then P152.Visible = 0
                If h = 153 Then P153.Visible = 0
                If h = 154 Then P154.Visible = 0
                If h = 155 Then P155.Visible = 0
                If h = 156 Then P156.Visible = 0
                If h = 157 Then P157.Visible = 0
                If h = 158 Then P158.Visible = 0
                If h = 159 Then P159.Visible = 0
                If h = 160 Then P160.Visible = 0
                If h = 161 Then P161.Visible = 0
                If h = 162 Then P162.Visible = 0
                If h = 163 Then P163.Visible = 0
                If h = 164 Then P164.Visible = 0
                If h = 165 Then P165.Visible = 0
                If h = 166 Then P166.Visible = 0
                If h = 167 Then P167.Visible = 0
                If h = 168 Then P168.Visible = 0
                If h = 169 Then P169.Visible = 0
                If h = 170 Then P170.Visible = 0
                If h = 171 Then P171.Visible = 0
                If h = 172 Then P172.Visible = 0
                If h = 173 Then P173.Visible = 0
                If h = 174 Then P174.Visible = 0
                If h = 175 Then P175.Visible = 0
                If h = 176 Then P176.Visible = 0
                If h = 177 Then P177.Visible = 0
                If h = 178 Then P178.Visible = 0
                If h = 179 Then P179.Visible = 0
                If h = 180 Then P180.Visible = 0
                If h = 181 Then P181.Visible = 0
                If h = 182 Then P182.Visible = 0
                If h = 183 Then P183.Visible = 0
                If h = 184 Then P184.Visible = 0
                If h = 185 Then P185.Visible = 0
                If h = 186 Then P186.Visible = 0
                If h = 187 Then P187.Visible = 0
                If h = 188 Then P188.Visible = 0
                If h = 189 Then P189.Visible = 0
                If h = 190 Then P190.Visible = 0
                If h = 191 Then P191.Visible = 0
                If h = 192 Then P192.Visible = 0
                If h = 193 Then P193.Visible = 0
                If h = 194 Then P194.Visible = 0
                If h = 195 Then P195.Visible = 0
                If h = 196 Then P196.Visible = 0
                If h = 197 Then P197.Visible = 0
                If h = 198 Then P198.Visible = 0
                If h = 199 Then P199.Visible = 0
            Else
                ' Any nonzero Integer converts to True, so 1 here shows the control. These lines
                ' mirror the hide branch index for index, and the two branches must stay matched
                ' for the show/hide rule to hold.
                If h = 0 Then P0.Visible = 1
                If h = 1 Then P1.Visible = 1
                If h = 2 Then P2.Visible = 1
                If h = 3 Then P3.Visible = 1
                If h = 4 Then P4.Visible = 1
                If h = 5 Then P5.Visible = 1
                If h = 6 Then P6.Visible = 1
                If h = 7 Then P7.Visible = 1
                If h = 8 Then P8.Visible = 1
                If h = 9 Then P9.Visible = 1
                If h = 10 Then P10.Visible = 1
                If h = 11 Then P11.Visible = 1
                If h = 12 Then P12.Visible = 1
                If h = 13 Then P13.Visible = 1
                If h = 14 Then P14.Visible = 1
                If h = 15 Then P15.Visible = 1
                If h = 16 Then P16.Visible = 1
                If h = 17 Then P17.Visible = 1
                If h = 18 Then P18.Visible = 1
                If h = 19 Then P19.Visible = 1
                If h = 20 Then P20.Visible = 1
                If h = 21 Then P21.Visible = 1
                If h = 22 Then P22.Visible = 1
                If h = 23 Then P23.Visible = 1
                If h = 24 Then P24.Visible = 1
                If h = 25 Then P25.Visible = 1
                If h = 26 Then P26.Visible = 1
                If h = 27 Then P27.Visible = 1
                If h = 28 Then P28.Visible = 1
                If h = 29 Then P29.Visible = 1
                If h = 30 Then P30.Visible = 1
                If h = 31 Then P31.Visible = 1
                If h = 32 Then P32.Visible = 1
                If h = 33 Then P33.Visible = 1
                If h = 34 Then P34.Visible = 1
                If h = 35 Then P35.Visible = 1
                If h = 36 Then P36.Visible = 1
                If h = 37 Then P37.Visible = 1
                If h = 38 Then P38.Visible = 1
                If h = 39 Then P39.Visible = 1
                If h = 40 Then P40.Visible = 1
                If h = 41 Then P41.Visible = 1
                If h = 42 Then P42.Visible = 1
                If h = 43 Then P43.Visible = 1
                If h = 44 Then P44.Visible = 1
                If h = 45 Then P45.Visible = 1
                If h = 46 Then P46.Visible = 1
                If h = 47 Then P47.Visible = 1
                If h = 48 Then P48.Visible = 1
                If h = 49 Then P49.Visible = 1
                If h = 50 Then P50.Visible = 1
                If h = 51 Then P51.Visible = 1
                If h = 52 Then P52.Visible = 1
                If h = 53 Then P53.Visible = 1
                If h = 54 Then P54.Visible = 1
                If h = 55 Then P55.Visible = 1
                If h = 56 Then P56.Visible = 1
                If h = 57 Then P57.Visible = 1
                If h = 58 Then P58.Visible = 1
                If h = 59 Then P59.Visible = 1
                If h = 60 Then P60.Visible = 1
                If h = 61 Then P61.Visible = 1
                If h = 62 Then P62.Visible = 1
                If h = 63 Then P63.Visible = 1
                If h = 64 Then P64.Visible = 1
                If h = 65 Then P65.Visible = 1
                If h = 66 Then P66.Visible = 1
                If h = 67 Then P67.Visible = 1
                If h = 68 Then P68.Visible = 1
                If h = 69 Then P69.Visible = 1
                If h = 70 Then P70.Visible = 1
                If h = 71 Then P71.Visible = 1
                If h = 72 Then P72.Visible = 1
                If h = 73 Then P73.Visible = 1
                If h = 74 Then P74.Visible = 1
                If h = 75 Then P75.Visible = 1
                If h = 76 Then P76.Visible = 1
                If h = 77 Then P77.Visible = 1
                If h = 78 Then P78.Visible = 1
                If h = 79 Then P79.Visible = 1
                If h = 80 Then P80.Visible = 1
                If h = 81 Then P81.Visible = 1
                If h = 82 Then P82.Visible = 1
                If h = 83 Then P83.Visible = 1
                If h = 84 Then P84.Visible = 1
                If h = 85 Then P85.Visible = 1
                If h = 86 Then P86.Visible = 1
                If h = 87 Then P87.Visible = 1
                If h = 88 Then P88.Visible = 1
                If h = 89 Then P89.Visible = 1
                If h = 90 Then P90.Visible = 1
                If h = 91 Then P91.Visible = 1
                If h = 92 Then P92.Visible = 1
                If h = 93 Then P93.Visible = 1
                If h = 94 Then P94.Visible = 1
                If h = 95 Then P95.Visible = 1
                If h = 96 Then P96.Visible = 1
                If h = 97 Then P97.Visible = 1
                If h = 98 Then P98.Visible = 1
                If h = 99 Then P99.Visible = 1
                If h = 100 Then P100.Visible = 1
                If h = 101 Then P101.Visible = 1
                If h = 102 Then P102.Visible = 1
                If h = 103 Then P103.Visible = 1
                If h = 104 Then P104.Visible = 1
                If h = 105 Then P105.Visible = 1
                If h = 106 Then P106.Visible = 1
                If h = 107 Then P107.Visible = 1
                If h = 108 Then P108.Visible = 1
                If h = 109 Then P109.Visible = 1
                If h = 110 Then P110.Visible = 1
                If h = 111 Then P111.Visible = 1
                If h = 112 Then P112.Visible = 1
                If h = 113 Then P113.Visible = 1
                If h = 114 Then P114.Visible = 1
                If h = 115 Then P115.Visible = 1
                If h = 116 Then P116.Visible = 1
                If h = 117 Then P117.Visible = 1
                If h = 118 Then P118.Visible = 1
                If h = 119 Then P119.Visible = 1
                If h = 120 Then P120.Visible = 1
                If h = 121 Then P121.Visible = 1
                If h = 122 Then P122.Visible = 1
                If h = 123 Then P123.Visible = 1
                If h = 124 Then P124.Visible = 1
                If h = 125 Then P125.Visible = 1
                If h = 126 Then P126.Visible = 1
                If h = 127 Then P127.Visible = 1
                If h = 128 Then P128.Visible = 1
                If h = 129 Then P129.Visible = 1
                If h = 130 Then P130.Visible = 1
                If h = 131 Then P131.Visible = 1
                If h = 132 Then P132.Visible = 1
                If h = 133 Then P133.Visible = 1
                If h = 134 Then P134.Visible = 1
                If h = 135 Then P135.Visible = 1
                If h = 136 Then P136.Visible = 1
                If h = 137 Then P137.Visible = 1
                If h = 138 Then P138.Visible = 1
                If h = 139 Then P139.Visible = 1
                If h = 140 Then P140.Visible = 1
                If h = 141 Then P141.Visible = 1
                If h = 142 Then P142.Visible = 1
                If h = 143 Then P143.Visible = 1
                If h = 144 Then P144.Visible = 1
                If h = 145 Then P145.Visible = 1
                If h = 146 Then P146.Visible = 1
                If h = 147 Then P147.Visible = 1
                If h = 148 Then P148.Visible = 1
                If h = 149 Then P149.Visible = 1
                If h = 150 Then P150.Visible = 1
                If h = 151 Then P151.Visible = 1
                If h = 152 Then P152.Visible = 1
                If h = 153 Then P153.Visible = 1
                If h = 154 Then P154.Visible = 1
                If h = 155 Then P155.Visible = 1
                If h = 156 Then P156.Visible = 1
                If h = 157 Then P157.Visible = 1
                If h = 158 Then P158.Visible = 1
                If h = 159 Then P159.Visible = 1
                If h = 160 Then P160.Visible = 1
                If h = 161 Then P161.Visible = 1
                If h = 162 Then P162.Visible = 1
                If h = 163 Then P163.Visible = 1
                If h = 164 Then P164.Visible = 1
                If h = 165 Then P165.Visible = 1
                If h = 166 Then P166.Visible = 1
                If h = 167 Then P167.Visible = 1
                If h = 168 Then P168.Visible = 1
                If h = 169 Then P169.Visible = 1
                If h = 170 Then P170.Visible = 1
                If h = 171 Then P171.Visible = 1
                If h = 172 Then P172.Visible = 1
                If h = 173 Then P173.Visible = 1
                If h = 174 Then P174.Visible = 1
                If h = 175 Then P175.Visible = 1
                If h = 176 Then P176.Visible = 1
                If h = 177 Then P177.Visible = 1
                If h = 178 Then P178.Visible = 1
                If h = 179 Then P179.Visible = 1
                If h = 180 Then P180.Visible = 1
                If h = 181 Then P181.Visible = 1
                If h = 182 Then P182.Visible = 1
                If h = 183 Then P183.Visible = 1
                If h = 184 Then P184.Visible = 1
                If h = 185 Then P185.Visible = 1
                If h = 186 Then P186.Visible = 1
                If h = 187 Then P187.Visible = 1
                If h = 188 Then P188.Visible = 1
                If h = 189 Then P189.Visible = 1
                If h = 190 Then P190.Visible = 1
                If h = 191 Then P191.Visible = 1
                If h = 192 Then P192.Visible = 1
                If h = 193 Then P193.Visible = 1
                If h = 194 Then P194.Visible = 1
                If h = 195 Then P195.Visible = 1
                If h = 196 Then P196.Visible = 1
                If h = 197 Then P197.Visible = 1
                If h = 198 Then P198.Visible = 1
                If h = 199 Then P199.Visible = 1
            End If
        Next
        ' SelectImages runs after all 200 visibility assignments, so it sees the final set of
        ' shown controls. It runs even when ImagesVisibleUntil has hidden every control.
        SelectImages()


    End Sub

    ''' <summary>
    ''' Marks the start of the 7000 ms window that extSignalAuswertung waits out before it launches
    ''' anything; calling this again restarts the window.
    ''' </summary>
    Sub startExtSignals()
        ' The stamp is the number of milliseconds elapsed in UTC since a fixed reference instant.
        ' extSignalAuswertung uses the same expression, so the two values compare directly. Using
        ' UtcNow keeps local clock changes, such as daylight-saving shifts, out of the difference.
        startExtSignalTimer = (DateTime.UtcNow - New DateTime(2016, 1, 1)).TotalMilliseconds
    End Sub

    ''' <summary>
    ''' Decides whether to launch the helper executable for signal p, which is compared against 1
    ''' and 0 through late binding; any other value launches nothing. A launch needs three checks to
    ''' pass in order: the Sound setting is nonzero, the Sound_Ext setting is nonzero, and more than
    ''' 7000 ms have passed since startExtSignals.
    ''' </summary>
    Sub extSignalAuswertung(ByVal p As Object)
        ' GetSetting reads the value from the per-user application settings in the registry and
        ' returns the default 1 when the key is missing. An absent setting therefore counts as
        ' switched on, while a stored 0 blocks every launch from this method.
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) <> 0 Then
            ' This second switch is read the same way, with default 1. Both switches must be
            ' nonzero, so a stored 0 in Sound overrides this one whatever its value.
            If GetSetting("Operation Center x64 Platform", "Settings", "Sound_Ext", 1) <> 0 Then
                ' Worked example: if startExtSignals stored 1,000,000 ms, calls do nothing until
                ' the current value exceeds 1,007,000 ms. A call at 1,006,500 ms is simply
                ' dropped; it is not queued or retried later.
                If startExtSignalTimer + 7000 < (DateTime.UtcNow - New DateTime(2016, 1, 1)).TotalMilliseconds Then
                    ' Shell starts the executable from the application's own folder with /msge and
                    ' a hidden window. It returns without waiting for that process to finish, so
                    ' each qualifying call starts a new process.
                    If p = 1 Then Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /msge", AppWinStyle.Hide)
                    ' When p = 0 the argument is /msgf instead. The two Ifs are evaluated
                    ' separately, but p can match only one of them, so at most one process starts
                    ' per call.
                    If p = 0 Then Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /msgf", AppWinStyle.Hide)
                End If
            End If
        End If
    End Sub

End Class
