''' <summary>
''' Format drive: lists the drives as Form20 does (Timer1 refreshes the list unless automatic drive
''' updates are off), asks once more and hands the chosen drive to Form14.formatDrive, which opens
''' the Windows format dialog.
''' </summary>
Public Class Form37
    ''' <summary>
    ''' Joined entries of the last scan. initForm empties it so that the first scan after opening
    ''' always refills ListBox1.
    ''' </summary>
    Dim lastDrives As String = ""

    Public Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Me.Text = "Format Drive"
            Label1.Text = "Select the drive you want to format:"
            Button1.Text = "Format"
            Button2.Text = "Cancel"
        End If
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
        End If
        lastDrives = ""
        EinlesenLaufwerke()
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Fills ListBox1 with "X:" or "X: [label]"; returns early while the drives are unchanged.
    ''' </summary>
    Sub EinlesenLaufwerke()
        On Error Resume Next
        ' lastcheck joins the entries without a separator, e.g. "C: [System]D:". A new, removed or
        ' relabelled drive changes it and forces a refill.
        Dim lastcheck As String = ""
        Dim eintraege As New List(Of String)
        For Each d As IO.DriveInfo In My.Computer.FileSystem.Drives
            ' d.ToString is the root, such as "C:\", so its first two characters give "C:".
            Dim laufwerk As String = Microsoft.VisualBasic.Left(d.ToString, 2)
            ' VolumeLabel is read only on a ready drive. An empty card reader or an unlabelled
            ' drive stays plain "X:".
            If d.IsReady AndAlso d.VolumeLabel <> "" Then laufwerk = laufwerk & " [" & d.VolumeLabel & "]"
            eintraege.Add(laufwerk)
            lastcheck = lastcheck & laufwerk
        Next
        If lastDrives = lastcheck Then Exit Sub
        lastDrives = lastcheck
        ' The selected text is kept across the refill. FindStringExact returns -1 when that entry
        ' is gone or its label has changed, which leaves nothing selected.
        Dim alt As String = ListBox1.Text
        ListBox1.Items.Clear()
        ListBox1.Items.AddRange(eintraege.ToArray)
        If alt <> "" Then ListBox1.SelectedIndex = ListBox1.FindStringExact(alt)
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        EinlesenLaufwerke()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        If ListBox1.SelectedIndex < 0 Then
            If Form2.lang.Text = "1" Then
                MsgBox("Please select a drive first.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Sie müssen ein Laufwerk auswählen.", MsgBoxStyle.Information, Me.Text)
            End If
            Exit Sub
        End If
        ' Cuts the label off, e.g. "D: [Data]" becomes "D:".
        Dim lw As String = Microsoft.VisualBasic.Left(ListBox1.Text, 2)
        Dim antwort
        If Form2.lang.Text = "1" Then
            antwort = MsgBox("All data on drive " & lw & " will be lost. Do you want to continue?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, Me.Text)
        Else
            antwort = MsgBox("Alle Daten auf dem Laufwerk " & lw & " gehen verloren. Möchten Sie fortfahren?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, Me.Text)
        End If
        ' Any answer but Yes, including closing the box, leaves the form open and formats nothing.
        If antwort <> MsgBoxResult.Yes Then Exit Sub
        ' Stops the refresh before the form closes and the drive is handed on.
        Timer1.Enabled = False
        Me.Close()
        Form14.formatDrive(lw)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Timer1.Enabled = False
        Me.Close()
    End Sub

End Class
