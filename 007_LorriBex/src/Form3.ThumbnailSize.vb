' Resizes every numbered thumbnail control on the form to one square size, scaled from the current
' width of Form4's p_copy control. SetImageSize reads that width once and multiplies it by
' ImageSizePlus. It then writes the same value to both Width and Height of each control from P0
' through P199, so all 200 tiles stay identical squares. Form4.p_copy and ImageSizePlus must hold
' their new values before this runs, because the method keeps no size of its own and does not lay
' the tiles out.
Imports System.Security.Cryptography

Imports Microsoft.Win32
Imports VB = Microsoft.VisualBasic

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing. Its result depends only on Form4.p_copy.Width and
    ''' ImageSizePlus at the moment of the call, so calling it twice with no change in between gives
    ''' the same sizes. The height of p_copy is never read, so the tiles come out square even when
    ''' p_copy is not square. Each control is reached by its own field rather than through a
    ''' collection. A tile added to the form keeps its designer size unless a matching pair of lines
    ''' is added here.
    ''' </summary>
    Public Sub SetImageSize()
        ' From this point any run-time error skips only the failing statement, and execution goes
        ' on with the next one. If one control cannot be resized, the rest are still resized. No
        ' caller learns of the failure. If the multiplication on the next line fails, vNewWidth
        ' stays Nothing. The later assignments then convert Nothing to 0, which gives zero-sized
        ' tiles.
        On Error Resume Next

        ' Declared without a type, so it is an Object, and each assignment below converts it
        ' late-bound to the Integer that Width and Height require.
        Dim vNewWidth
        ' Worked example: a p_copy width of 64 with ImageSizePlus at 1.5 gives 96, so every tile
        ' becomes 96 by 96. A product of 83.2 is rounded by the Integer conversion to 83. If the
        ' product is too large for an Integer, every assignment below fails and is skipped, so
        ' each tile keeps its previous size.
        vNewWidth = Form4.p_copy.Width * ImageSizePlus

        ' Width and Height get the same value, which keeps each tile square. Setting them one
        ' after the other raises two separate resizes per control, and because the values are
        ' equal their order makes no difference.
        P0.Width = vNewWidth
        P0.Height = vNewWidth

        ' P1 to P9 finish the first ten tiles. Each pair of lines repeats the P0 pattern, and
        ' every control name in the run from P0 to P199 appears exactly once.
        P1.Width = vNewWidth
        P1.Height = vNewWidth
        P2.Width = vNewWidth
        P2.Height = vNewWidth
        P3.Width = vNewWidth
        P3.Height = vNewWidth
        P4.Width = vNewWidth
        P4.Height = vNewWidth
        P5.Width = vNewWidth
        P5.Height = vNewWidth
        P6.Width = vNewWidth
        P6.Height = vNewWidth
        P7.Width = vNewWidth
        P7.Height = vNewWidth
        P8.Width = vNewWidth
        P8.Height = vNewWidth
        P9.Width = vNewWidth
        P9.Height = vNewWidth

        ' The tiles are handled in blocks of ten. The blank lines between blocks only group the
        ' code and have no effect on the result.
        P10.Width = vNewWidth
        P10.Height = vNewWidth
        P11.Width = vNewWidth
        P11.Height = vNewWidth
        P12.Width = vNewWidth
        P12.Height = vNewWidth
        P13.Width = vNewWidth
        P13.Height = vNewWidth
        P14.Width = vNewWidth
        P14.Height = vNewWidth
        P15.Width = vNewWidth
        P15.Height = vNewWidth
        P16.Width = vNewWidth
        P16.Height = vNewWidth
        P17.Width = vNewWidth
        P17.Height = vNewWidth
        P18.Width = vNewWidth
        P18.Height = vNewWidth
        P19.Width = vNewWidth
        P19.Height = vNewWidth

        P20.Width = vNewWidth
        P20.Height = vNewWidth
        P21.Width = vNewWidth
        P21.Height = vNewWidth
        P22.Width = vNewWidth
        P22.Height = vNewWidth
        P23.Width = vNewWidth
        P23.Height = vNewWidth
        P24.Width = vNewWidth
        P24.Height = vNewWidth
        P25.Width = vNewWidth
        P25.Height = vNewWidth
        P26.Width = vNewWidth
        P26.Height = vNewWidth
        P27.Width = vNewWidth
        P27.Height = vNewWidth
        P28.Width = vNewWidth
        P28.Height = vNewWidth
        P29.Width = vNewWidth
        P29.Height = vNewWidth

        P30.Width = vNewWidth
        P30.Height = vNewWidth
        P31.Width = vNewWidth
        P31.Height = vNewWidth
        P32.Width = vNewWidth
        P32.Height = vNewWidth
        P33.Width = vNewWidth
        P33.Height = vNewWidth
        P34.Width = vNewWidth
        P34.Height = vNewWidth
        P35.Width = vNewWidth
        P35.Height = vNewWidth
        P36.Width = vNewWidth
        P36.Height = vNewWidth
        P37.Width = vNewWidth
        P37.Height = vNewWidth
        P38.Width = vNewWidth
        P38.Height = vNewWidth
        P39.Width = vNewWidth
        P39.Height = vNewWidth

        ' The middle of the run works the same way. If an error occurs here, for example on a
        ' control whose size cannot be set, only that line is skipped, and the controls above and
        ' below are still resized.
        P40.Width = vNewWidth
        P40.Height = vNewWidth
        P41.Width = vNewWidth
        P41.Height = vNewWidth
        P42.Width = vNewWidth
        P42.Height = vNewWidth
        P43.Width = vNewWidth
        P43.Height = vNewWidth
        P44.Width = vNewWidth
        P44.Height = vNewWidth
        P45.Width = vNewWidth
        P45.Height = vNewWidth
        P46.Width = vNewWidth
        P46.Height = vNewWidth
        P47.Width = vNewWidth
        P47.Height = vNewWidth
        P48.Width = vNewWidth
        P48.Height = vNewWidth
        P49.Width = vNewWidth
        P49.Height = vNewWidth

        P50.Width = vNewWidth
        P50.Height = vNewWidth
        P51.Width = vNewWidth
        P51.Height = vNewWidth
        P52.Width = vNewWidth
        P52.Height = vNewWidth
        P53.Width = vNewWidth
        P53.Height = vNewWidth
        P54.Width = vNewWidth
        P54.Height = vNewWidth
        P55.Width = vNewWidth
        P55.Height = vNewWidth
        P56.Width = vNewWidth
        P56.Height = vNewWidth
        P57.Width = vNewWidth
        P57.Height = vNewWidth
        P58.Width = vNewWidth
        P58.Height = vNewWidth
        P59.Width = vNewWidth
        P59.Height = vNewWidth

        P60.Width = vNewWidth
        P60.Height = vNewWidth
        P61.Width = vNewWidth
        P61.Height = vNewWidth
        P62.Width = vNewWidth
        P62.Height = vNewWidth
        P63.Width = vNewWidth
        P63.Height = vNewWidth
        P64.Width = vNewWidth
        P64.Height = vNewWidth
        P65.Width = vNewWidth
        P65.Height = vNewWidth
        P66.Width = vNewWidth
        P66.Height = vNewWidth
        P67.Width = vNewWidth
        P67.Height = vNewWidth
        P68.Width = vNewWidth
        P68.Height = vNewWidth
        P69.Width = vNewWidth
        P69.Height = vNewWidth

        P70.Width = vNewWidth
        P70.Height = vNewWidth
        P71.Width = vNewWidth
        P71.Height = vNewWidth
        P72.Width = vNewWidth
        P72.Height = vNewWidth
        P73.Width = vNewWidth
        P73.Height = vNewWidth
        P74.Width = vNewWidth
        P74.Height = vNewWidth
        P75.Width = vNewWidth
        P75.Height = vNewWidth
        P76.Width = vNewWidth
        P76.Height = vNewWidth
        P77.Width = vNewWidth
        P77.Height = vNewWidth
        P78.Width = vNewWidth
        P78.Height = vNewWidth
        P79.Width = vNewWidth
        P79.Height = vNewWidth

        P80.Width = vNewWidth
        P80.Height = vNewWidth
        P81.Width = vNewWidth
        P81.Height = vNewWidth
        P82.Width = vNewWidth
        P82.Height = vNewWidth
        P83.Width = vNewWidth
        P83.Height = vNewWidth
        P84.Width = vNewWidth
        P84.Height = vNewWidth
        P85.Width = vNewWidth
        P85.Height = vNewWidth
        P86.Width = vNewWidth
        P86.Height = vNewWidth
        P87.Width = vNewWidth
        P87.Height = vNewWidth
        P88.Width = vNewWidth
        P88.Height = vNewWidth
        P89.Width = vNewWidth
        P89.Height = vNewWidth

        P90.Width = vNewWidth
        P90.Height = vNewWidth
        P91.Width = vNewWidth
        P91.Height = vNewWidth
        P92.Width = vNewWidth
        P92.Height = vNewWidth
        P93.Width = vNewWidth
        P93.Height = vNewWidth
        P94.Width = vNewWidth
        P94.Height = vNewWidth
        P95.Width = vNewWidth
        P95.Height = vNewWidth
        P96.Width = vNewWidth
        P96.Height = vNewWidth
        P97.Width = vNewWidth
        P97.Height = vNewWidth
        P98.Width = vNewWidth
        P98.Height = vNewWidth
        P99.Width = vNewWidth
        P99.Height = vNewWidth

        ' The three-digit names start here with P100. The value written is the same vNewWidth
        ' computed once at the top, so changing p_copy while this runs has no effect on tiles
        ' still to be resized.
        P100.Width = vNewWidth
        P100.Height = vNewWidth
        P101.Width = vNewWidth
        P101.Height = vNewWidth
        P102.Width = vNewWidth
        P102.Height = vNewWidth
        P103.Width = vNewWidth
        P103.Height = vNewWidth
        P104.Width = vNewWidth
        P104.Height = vNewWidth
        P105.Width = vNewWidth
        P105.Height = vNewWidth
        P106.Width = vNewWidth
        P106.Height = vNewWidth
        P107.Width = vNewWidth
        P107.Height = vNewWidth
        P108.Width = vNewWidth
        P108.Height = vNewWidth
        P109.Width = vNewWidth
        P109.Height = vNewWidth

        P110.Width = vNewWidth
        P110.Height = vNewWidth
        P111.Width = vNewWidth
        P111.Height = vNewWidth
        P112.Width = vNewWidth
        P112.Height = vNewWidth
        P113.Width = vNewWidth
        P113.Height = vNewWidth
        P114.Width = vNewWidth
        P114.Height = vNewWidth
        P115.Width = vNewWidth
        P115.Height = vNewWidth
        P116.Width = vNewWidth
        P116.Height = vNewWidth
        P117.Width = vNewWidth
        P117.Height = vNewWidth
        P118.Width = vNewWidth
        P118.Height = vNewWidth
        P119.Width = vNewWidth
        P119.Height = vNewWidth

        P120.Width = vNewWidth
        P120.Height = vNewWidth
        P121.Width = vNewWidth
        P121.Height = vNewWidth
        P122.Width = vNewWidth
        P122.Height = vNewWidth
        P123.Width = vNewWidth
        P123.Height = vNewWidth
        P124.Width = vNewWidth
        P124.Height = vNewWidth
        P125.Width = vNewWidth
        P125.Height = vNewWidth
        P126.Width = vNewWidth
        P126.Height = vNewWidth
        P127.Width = vNewWidth
        P127.Height = vNewWidth
        P128.Width = vNewWidth
        P128.Height = vNewWidth
        P129.Width = vNewWidth
        P129.Height = vNewWidth

        P130.Width = vNewWidth
        P130.Height = vNewWidth
        P131.Width = vNewWidth
        P131.Height = vNewWidth
        P132.Width = vNewWidth
        P132.Height = vNewWidth
        P133.Width = vNewWidth
        P133.Height = vNewWidth
        P134.Width = vNewWidth
        P134.Height = vNewWidth
        P135.Width = vNewWidth
        P135.Height = vNewWidth
        P136.Width = vNewWidth
        P136.Height = vNewWidth
        P137.Width = vNewWidth
        P137.Height = vNewWidth
        P138.Width = vNewWidth
        P138.Height = vNewWidth
        P139.Width = vNewWidth
        P139.Height = vNewWidth

        P140.Width = vNewWidth
        P140.Height = vNewWidth
        P141.Width = vNewWidth
        P141.Height = vNewWidth
        P142.Width = vNewWidth
        P142.Height = vNewWidth
        P143.Width = vNewWidth
        P143.Height = vNewWidth
        P144.Width = vNewWidth
        P144.Height = vNewWidth
        P145.Width = vNewWidth
        P145.Height = vNewWidth
        P146.Width = vNewWidth
        P146.Height = vNewWidth
        P147.Width = vNewWidth
        P147.Height = vNewWidth
        P148.Width = vNewWidth
        P148.Height = vNewWidth
        P149.Width = vNewWidth
        P149.Height = vNewWidth

        ' From P150 on, the tiles are resized in the same order as before. A tile sized before a
        ' skipped error keeps its new size, so the grid can mix old and new sizes only where a
        ' line failed.
        P150.Width = vNewWidth
        P150.Height = vNewWidth
        P151.Width = vNewWidth
        P151.Height = vNewWidth
        P152.Width = vNewWidth
        P152.Height = vNewWidth
        P153.Width = vNewWidth
        P153.Height = vNewWidth
        P154.Width = vNewWidth
        P154.Height = vNewWidth
        P155.Width = vNewWidth
        P155.Height = vNewWidth
        P156.Width = vNewWidth
        P156.Height = vNewWidth
        P157.Width = vNewWidth
        P157.Height = vNewWidth
        P158.Width = vNewWidth
        P158.Height = vNewWidth
        P159.Width = vNewWidth
        P159.Height = vNewWidth

        P160.Width = vNewWidth
        P160.Height = vNewWidth
        P161.Width = vNewWidth
        P161.Height = vNewWidth
        P162.Width = vNewWidth
        P162.Height = vNewWidth
        P163.Width = vNewWidth
        P163.Height = vNewWidth
        P164.Width = vNewWidth
        P164.Height = vNewWidth
        P165.Width = vNewWidth
        P165.Height = vNewWidth
        P166.Width = vNewWidth
        P166.Height = vNewWidth
        P167.Width = vNewWidth
        P167.Height = vNewWidth
        P168.Width = vNewWidth
        P168.Height = vNewWidth
        P169.Width = vNewWidth
        P169.Height = vNewWidth

        P170.Width = vNewWidth
        P170.Height = vNewWidth
        P171.Width = vNewWidth
        P171.Height = vNewWidth
        P172.Width = vNewWidth
        P172.Height = vNewWidth
        P173.Width = vNewWidth
        P173.Height = vNewWidth
        P174.Width = vNewWidth
        P174.Height = vNewWidth
        P175.Width = vNewWidth
        P175.Height = vNewWidth
        P176.Width = vNewWidth
        P176.Height = vNewWidth
        P177.Width = vNewWidth
        P177.Height = vNewWidth
        P178.Width = vNewWidth
        P178.Height = vNewWidth
        P179.Width = vNewWidth
        P179.Height = vNewWidth

        P180.Width = vNewWidth
        P180.Height = vNewWidth
        P181.Width = vNewWidth
        P181.Height = vNewWidth
        P182.Width = vNewWidth
        P182.Height = vNewWidth
        P183.Width = vNewWidth
        P183.Height = vNewWidth
        P184.Width = vNewWidth
        P184.Height = vNewWidth
        P185.Width = vNewWidth
        P185.Height = vNewWidth
        P186.Width = vNewWidth
        P186.Height = vNewWidth
        P187.Width = vNewWidth
        P187.Height = vNewWidth
        P188.Width = vNewWidth
        P188.Height = vNewWidth
        P189.Width = vNewWidth
        P189.Height = vNewWidth

        P190.Width = vNewWidth
        P190.Height = vNewWidth
        P191.Width = vNewWidth
        P191.Height = vNewWidth
        P192.Width = vNewWidth
        P192.Height = vNewWidth
        P193.Width = vNewWidth
        P193.Height = vNewWidth
        P194.Width = vNewWidth
        P194.Height = vNewWidth
        P195.Width = vNewWidth
        P195.Height = vNewWidth
        P196.Width = vNewWidth
        P196.Height = vNewWidth
        P197.Width = vNewWidth
        P197.Height = vNewWidth
        P198.Width = vNewWidth
        P198.Height = vNewWidth
        ' P199 is the last tile, which makes 200 controls from P0 through P199. Any tile numbered
        ' above this keeps whatever size it already had.
        P199.Width = vNewWidth
        P199.Height = vNewWidth


    End Sub
End Class
