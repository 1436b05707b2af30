''' <summary>
''' Prints one photo, fitted to the page and centred (page setup, then printer choice).
''' </summary>
Public Class Form32

    ''' <summary>
    ''' Holds the photo path set by pushFilename; pushFilename must run before initForm, because
    ''' initForm loads the preview from this path.
    ''' </summary>
    Dim dateiname As String = ""

    Public Sub pushFilename(ByVal f As String)
        dateiname = f
    End Sub

    Sub initForm()
        On Error Resume Next
        ' Only language "1" switches to English texts; otherwise just the caption becomes German,
        ' and the button texts stay as they are.
        If Form4.lang.Text = "1" Then
            Me.Text = "Print"
            Button1.Text = "Print..."
            Button2.Text = "Cancel"
        Else
            Me.Text = "Drucken"
        End If
        Label1.Text = dateiname
        ' Read through a copy so the photo file stays unlocked.
        Using fs As New IO.FileStream(dateiname, IO.FileMode.Open, IO.FileAccess.Read), bild As Image = Image.FromStream(fs)
            PictureBox1.Image = New Bitmap(bild)
        End Using
        If Form17.isOn.Text = "1" Then Me.BackColor = Form17.BackColor
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        PageSetupDialog1.Document = PrintDocument1
        ' GetSetting returns a string, which is compared numerically with 1; the default of 1
        ' makes the first page setup landscape.
        If GetSetting("Operation Center x64 Platform", "Settings", "Print_Orientation_Img", CStr(1)) = 1 Then
            PageSetupDialog1.PageSettings.Landscape = True
        Else
            PageSetupDialog1.PageSettings.Landscape = False
        End If
        If PageSetupDialog1.ShowDialog() = DialogResult.OK Then
            ' When the OS name does not contain "Windows 10" (any case), the older print dialog is
            ' used.
            If InStr(1, "   " & My.Computer.Info.OSFullName, "Windows 10", vbTextCompare) = 0 Then PrintDialog1.UseEXDialog = False
            If PrintDialog1.ShowDialog() = DialogResult.OK Then
                ' The orientation is stored only once printing is confirmed, so cancelling either
                ' dialog keeps the previous value.
                If PageSetupDialog1.PageSettings.Landscape = True Then
                    SaveSetting("Operation Center x64 Platform", "Settings", "Print_Orientation_Img", CStr(1))
                Else
                    SaveSetting("Operation Center x64 Platform", "Settings", "Print_Orientation_Img", CStr(0))
                End If
                ' Page settings must be applied before Print, because PrintPage sizes the photo
                ' from e.PageBounds.
                PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
                PrintDocument1.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
                PrintDocument1.Print()
                Me.Close()
            End If
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        On Error Resume Next
        Dim seite As Rectangle = e.PageBounds
        Dim bild As Image = PictureBox1.Image
        ' Fits the photo to the page width minus 7 %, or to the page height minus 7 % when it is
        ' too tall, and centres it.
        Dim newWidth As Integer = seite.Width - Fix(seite.Width * 0.07)
        ' Example: page 850x1100 and photo 4000x3000 give width 850 - 59 = 791 and height 791 /
        ' 1.333 ≈ 593, which fits under 1023; the photo is drawn at about (30, 254).
        Dim newHeight As Integer = newWidth / (bild.Width / bild.Height)
        If newHeight > seite.Height - Fix(seite.Height * 0.07) Then
            newHeight = seite.Height - Fix(seite.Height * 0.07)
            ' Example: a 1000x3000 photo on the same page gets height 1023 and width 1023 / 3 =
            ' 341.
            newWidth = newHeight / (bild.Height / bild.Width)
        End If
        e.Graphics.DrawImage(bild, CInt((seite.Width - newWidth) / 2), CInt((seite.Height - newHeight) / 2), newWidth, newHeight)
        ' The whole photo goes on one page.
        e.HasMorePages = False
    End Sub

End Class
