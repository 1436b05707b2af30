Imports System.IO
''' <summary>
''' PC information (/pc): computer, operating system, processor, memory, drives and displays, as
''' .NET and My.Computer report them. Timestamp\pcinfo keeps a second copy from starting.
''' </summary>
Public Class Form32
    ''' <summary>
    ''' Builds a text report on the computer, operating system, processor, memory, drives and
    ''' displays, with labels in English or German depending on Form1.lang. collectInfo collects
    ''' everything in a StringBuilder and writes it to TextBox1 only at the end, so a cancel through
    ''' setCancelled leaves the box unchanged. The cancelled flag is checked between sections and
    ''' after each drive. While the form is open, Timer1 keeps rewriting the current hour and minute
    ''' under Timestamp\pcinfo, and closing the form deletes that value.
    ''' </summary>
    Dim cancelled = 0

    ''' <summary>
    ''' Called when the wait window Form66 is closed by the user: stops collecting.
    ''' </summary>
    Public Sub setCancelled()
        cancelled = 1
    End Sub

    Public Sub collectInfo()
        On Error Resume Next
        ' The stamp is the first five characters of TimeString, so "14:05:33" is saved as "14:05".
        SaveSetting("Operation Center x64 Platform", "Timestamp", "pcinfo", Strings.Left(TimeString, 5))
        Dim en As Boolean = (Form1.lang.Text = "1")
        Dim sb As New System.Text.StringBuilder()

        sb.AppendLine(If(en, "COMPUTER", "COMPUTER"))
        sb.AppendLine(row(If(en, "Computer name:", "Computername:"), My.Computer.Name))
        sb.AppendLine(row(If(en, "User:", "Benutzer:"), Environment.UserName))
        sb.AppendLine()
        sb.AppendLine(If(en, "OPERATING SYSTEM", "BETRIEBSSYSTEM"))
        sb.AppendLine(row(If(en, "Name:", "Name:"), My.Computer.Info.OSFullName))
        sb.AppendLine(row("Version:", My.Computer.Info.OSVersion))
        sb.AppendLine(row(If(en, "64-bit system:", "64-Bit-System:"), If(Environment.Is64BitOperatingSystem, If(en, "Yes", "Ja"), If(en, "No", "Nein"))))
        sb.AppendLine(row(If(en, "Culture:", "Sprache:"), My.Computer.Info.InstalledUICulture.DisplayName))
        ' Masking with Integer.MaxValue clears the sign bit, so a tick count that has wrapped to a
        ' negative number still gives a non-negative uptime. For example, 9,000,000 ms gives "2.5
        ' h".
        sb.AppendLine(row(If(en, "Running since:", "Läuft seit:"), Format(TimeSpan.FromMilliseconds(Environment.TickCount And Integer.MaxValue).TotalHours, "0.0") & " h"))
        sb.AppendLine(row(".NET:", Environment.Version.ToString))
        If cancelled = 1 Then Exit Sub
        sb.AppendLine()
        sb.AppendLine(If(en, "PROCESSOR", "PROZESSOR"))
        Dim cpu As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\HARDWARE\DESCRIPTION\System\CentralProcessor\0", "ProcessorNameString", "")
        ' When the registry value is missing, the processor identifier from the environment is
        ' used instead.
        If cpu = "" Then cpu = Environment.GetEnvironmentVariable("PROCESSOR_IDENTIFIER")
        sb.AppendLine(row(If(en, "Name:", "Name:"), Trim(cpu)))
        sb.AppendLine(row(If(en, "Logical processors:", "Logische Prozessoren:"), Environment.ProcessorCount.ToString))
        sb.AppendLine()
        sb.AppendLine(If(en, "MEMORY", "ARBEITSSPEICHER"))
        sb.AppendLine(row(If(en, "Total:", "Gesamt:"), gb(My.Computer.Info.TotalPhysicalMemory)))
        sb.AppendLine(row(If(en, "Available:", "Verfügbar:"), gb(My.Computer.Info.AvailablePhysicalMemory)))
        If cancelled = 1 Then Exit Sub
        sb.AppendLine()
        sb.AppendLine(If(en, "DRIVES", "LAUFWERKE"))
        For Each d As DriveInfo In DriveInfo.GetDrives()
            ' Drives that are not ready, such as an empty card reader, are skipped because reading
            ' their format or size would throw.
            If d.IsReady Then
                sb.AppendLine(row(d.Name, d.DriveType.ToString & ", " & d.DriveFormat & ", " & gb(d.TotalSize) & If(en, ", free ", ", frei ") & gb(d.TotalFreeSpace)))
            End If
            ' DoEvents lets the wait window's close run setCancelled while the loop is still
            ' going.
            My.Application.DoEvents()
            If cancelled = 1 Then Exit Sub
        Next
        sb.AppendLine()
        sb.AppendLine(If(en, "DISPLAY", "BILDSCHIRM"))
        For Each s As Screen In Screen.AllScreens
            sb.AppendLine(row(s.DeviceName, s.Bounds.Width & "x" & s.Bounds.Height & ", " & s.BitsPerPixel & " Bit" & If(s.Primary, If(en, " (primary)", " (Hauptbildschirm)"), "")))
        Next
        TextBox1.Text = sb.ToString
        TextBox1.SelectionStart = 0
    End Sub

    Function row(k As String, v As String) As String
        ' Labels are padded to 24 characters so the values line up. A longer label is not cut, so
        ' its value follows it directly.
        Return k.PadRight(24) & v
    End Function

    Function gb(b As Double) As String
        ' Divides by 1024^3. For example, 17,179,869,184 bytes gives "16.0 GB", with the current
        ' culture's decimal separator.
        Return Format(b / 1024 ^ 3, "0.0") & " GB"
    End Function

    Private Sub Form32_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "Information About This PC"
            Button1.Text = "Copy to clipboard"
            Button2.Text = "Close"
        End If
        If Form60.isOn.Text = "1" Then Me.BackColor = Form60.BackColor
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        SaveSetting("Operation Center x64 Platform", "Timestamp", "pcinfo", Strings.Left(TimeString, 5))
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Clipboard.SetText(TextBox1.Text)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Form32_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        Timer1.Enabled = False
        ' If the value is missing, DeleteSetting throws, and On Error Resume Next skips that
        ' error.
        DeleteSetting("Operation Center x64 Platform", "Timestamp", "pcinfo")
    End Sub
End Class
