''' <summary>
''' Print service (/services with services_param 3 or 5: User\~print.rtf or ~print.txt, whichever
''' the caller wrote last; 4: the image in Temporary\printimg).
''' </summary>
Public Class Form8
    ''' <summary>
    ''' printText or printImage holds the current job, and printPos is the index in printText where
    ''' the next page starts; loadJob resets all three.
    ''' </summary>
    Dim printText As String = ""
    Dim printImage As Image = Nothing
    Dim printPos As Integer = 0

    ''' <summary>
    ''' Reads what to print; returns 0 when there is nothing.
    ''' </summary>
    Public Function loadJob() As Integer
        On Error Resume Next
        Dim userDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"
        Dim param = GetSetting("Operation Center x64 Platform", "Temporary", "services_param", "")
        ' The setting is removed right after it is read, so each request is used once.
        DeleteSetting("Operation Center x64 Platform", "Temporary", "services_param")
        printText = ""
        printImage = Nothing
        printPos = 0
        If param = 4 Then
            Dim fs As New IO.FileStream(GetSetting("Operation Center x64 Platform", "Temporary", "printimg", ""), IO.FileMode.Open, IO.FileAccess.Read)
            ' The pixels are copied into a new Bitmap before the stream is closed, so the printed
            ' image no longer needs the file.
            printImage = New Bitmap(Image.FromStream(fs))
            fs.Close()
            ' As in the screen capture: a missing setting counts as landscape.
            PrintDocument1.DefaultPageSettings.Landscape = (GetSetting("Operation Center x64 Platform", "Settings", "Print_Orientation_Img", CStr(1)) = 1)
            If printImage Is Nothing Then Return 0
            Return 1
        End If
        Dim rtf As String = userDir & "~print.rtf"
        Dim txt As String = userDir & "~print.txt"
        ' The RTF file is used when it exists and the text file is missing or not newer; if the
        ' text file was written after it, the text file is loaded.
        If IO.File.Exists(rtf) And (IO.File.Exists(txt) = False OrElse IO.File.GetLastWriteTime(rtf) >= IO.File.GetLastWriteTime(txt)) Then
            RichTextBox1.LoadFile(rtf, RichTextBoxStreamType.RichText)
        Else
            RichTextBox1.LoadFile(txt, RichTextBoxStreamType.PlainText)
        End If
        printText = RichTextBox1.Text
        ' Landscape is used only when Print_Orientation is 2; a missing setting gives 0, which
        ' means portrait.
        PrintDocument1.DefaultPageSettings.Landscape = (GetSetting("Operation Center x64 Platform", "Settings", "Print_Orientation", 0) = 2)
        ' Empty text returns 0, so Timer1_Tick shows no print dialog.
        If printText = "" Then Return 0
        Return 1
    End Function

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' The timer is switched off first so the job runs once, and the form closes whether the
        ' job printed, was cancelled or was empty.
        Timer1.Enabled = False
        If loadJob() = 1 Then
            If PrintDialog1.ShowDialog() = DialogResult.OK Then
                PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
                PrintDocument1.Print()
            End If
        End If
        Me.Close()
    End Sub

    Public Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        On Error Resume Next
        Dim r As Rectangle = e.MarginBounds
        If printImage IsNot Nothing Then
            ' The image is fitted into the margins and centred.
            Dim f As Double = Math.Min(r.Width / printImage.Width, r.Height / printImage.Height)
            Dim w As Integer = printImage.Width * f
            Dim h As Integer = printImage.Height * f
            e.Graphics.DrawImage(printImage, r.Left + (r.Width - w) \ 2, r.Top + (r.Height - h) \ 2, w, h)
            e.HasMorePages = False
            Exit Sub
        End If
        Dim chars As Integer, lines As Integer
        Using fnt As New Font(RichTextBox1.Font.FontFamily, 10)
            ' MeasureString returns how many characters fit inside the margins, and only those are
            ' drawn; printPos then moves past them, and HasMorePages stays true while text
            ' remains, so the next page starts there.
            e.Graphics.MeasureString(printText.Substring(printPos), fnt, r.Size, StringFormat.GenericTypographic, chars, lines)
            e.Graphics.DrawString(printText.Substring(printPos, chars), fnt, Brushes.Black, r, StringFormat.GenericTypographic)
        End Using
        printPos = printPos + chars
        e.HasMorePages = printPos < printText.Length
    End Sub
End Class
