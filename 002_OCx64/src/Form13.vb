''' <summary>
''' Mounts a disk image and finds the drive letter it receives. initForm clears the letter table,
''' stores the path, resets the counter and starts Timer1. Timer1 records the current drives and
''' starts PowerShell's Mount-DiskImage without waiting for it. Timer2 then polls until the drive
''' count changes, picks the letter missing from the record and offers to open it in the active
''' pane. After 15 polls without a change it reports failure instead.
''' </summary>
Public Class Form13
    Public Sub initForm(p As String)
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Me.Text = "Open Image as Drive"
            Label1.Text = "Opening the image as a drive..."
        End If
        ' All 26 slots are cleared so that letters left from an earlier run are not taken as
        ' already present.
        For x = 0 To 25
            d(x) = "" 'Tabelle initialisieren
        Next
        isoParam = p
        ' z counts Timer2 ticks, and the wait is abandoned when it reaches 15.
        z = 0
        If Form64.isOn.Text = "1" Then 'waehrend Win11 Darkmode
            Me.BackColor = Form64.BackColor
        End If
        Me.Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' d holds the upper-cased two-character drive prefixes such as "C:" seen before mounting, and
    ''' oldC holds the drive count at that moment.
    ''' </summary>
    Dim d(25) As String, isoParam As String, oldC, z
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' The snapshot must be taken before the mount starts, or the new drive would already be in
        ' d and could not be found.
        oldC = My.Computer.FileSystem.Drives.Count

        For i = 0 To My.Computer.FileSystem.Drives.Count - 1
            d(i) = UCase(Strings.Left(My.Computer.FileSystem.Drives.Item(i).Name, 2)) 'Laufwerksbuchstaben
        Next

        ' Single quotes are doubled because a lone quote ends a PowerShell single-quoted string,
        ' so C:\a'b.iso is passed as 'C:\a''b.iso'.
        Shell("powershell mount-diskimage '" + Replace(isoParam, "'", "''") + "'", AppWinStyle.Hide)
        Timer2.Enabled = True
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Dim Merk As String, Result
        z += 1
        ' Any change in the count, up or down, is taken as the end of the mount.
        If oldC = My.Computer.FileSystem.Drives.Count Then
        Else
            Timer2.Enabled = False
            ' Example: d holds "C:" and "D:", and the drives are now C:, D: and E:. Only "E:" is
            ' missing from d, so Merk becomes "E:".
            For i = 0 To My.Computer.FileSystem.Drives.Count - 1
                ' The letter that appears nowhere in the snapshot sets Merk.
                If Array.IndexOf(d, UCase(Strings.Left(My.Computer.FileSystem.Drives.Item(i).Name, 2))) < 0 Then
                    Merk = UCase(Strings.Left(My.Computer.FileSystem.Drives.Item(i).Name, 2))
                End If
            Next
            Me.Cursor = Cursors.Arrow
            If Form2.lang.Text = "1" Then
                Result = MsgBox("The image was opened as drive " & Merk & ". Would you like to go there now?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
            Else
                Result = MsgBox("Das Image wurde als Laufwerk " & Merk & " geöffnet. Möchten Sie jetzt dorthin wechseln?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
            End If
            If Result = vbYes Then 'fenster1 wechseln
                ' When Fenster is "2" the second pane's location box gets the new root, otherwise
                ' the first pane's.
                If Form2.Fenster.Text = "2" Then
                    Form2.Location_b.Text = Merk & "\"
                Else
                    Form2.Location.Text = Merk & "\"
                End If
                Form1.EinlesenLokal() 'folder in am aktiven Fenster einlesen
            End If
            Me.Close()
        End If
        ' A failed mount and an image that is already mounted both leave the drive count
        ' unchanged, so both end here.
        If z = 15 Then
            Timer2.Enabled = False 'bei Fehler Schluss
            Me.Cursor = Cursors.Arrow
            If Form2.lang.Text = "1" Then
                MsgBox("The image could not be loaded or it is already opened as a drive.", vbCritical, Me.Text)
            Else
                MsgBox("Das Abbild konnte nicht geladen werden oder es ist bereits als Laufwerk geöffnet.", vbCritical, Me.Text)
            End If
            Me.Close()
        End If
    End Sub

    Private Sub Form13_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
End Class
