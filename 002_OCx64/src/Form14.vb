''' <summary>
''' Opens the Windows format dialog for a drive. formatDrive stores the path and starts Timer1,
''' whose tick turns the first letter into a drive number for SHFormatDrive.
''' </summary>
Public Class Form14
    Private Declare Function SHFormatDrive Lib "shell32" (ByVal hWnd As Long, ByVal Drive As Long, ByVal fmtID As Long, ByVal Options As Long) As Long
    Dim p0 As String

    Sub formatDrive(p As String)
        p0 = p
        Me.Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Dim ff As Integer, g As String, Option1 As Long
        Me.Timer1.Enabled = False
        g = Strings.Left(p0, 2)
        Option1 = IIf(True, 0, 1) '0=Schnell 1=Kmplett
        ' The drive number is zero-based, so "E:\" gives 69 - 65 = 4.
        ff = Asc(UCase(g)) - Asc("A")
        SHFormatDrive(Me.Handle.ToInt32, ff, &HFFFF&, Option1)
    End Sub
End Class
