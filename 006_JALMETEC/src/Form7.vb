' Deletes the items selected in one of Form1's two list views, either on an FTP server or on the
' local disk, while showing progress and allowing pause and cancel. initForm sets the direction
' and starts Timer1, whose single tick runs the whole deletion loop. The loop pumps messages with
' DoEvents, so Button1, Button2 and FormClosing can change the shared pause, abbruch and inside
' flags while it runs. Afterwards the affected list is reread, failures are reported in English or
' German according to Form3.lang, a Timer2 wait keeps the full bar visible, and the form closes
' itself. On Error Resume Next hides exceptions, so failures are found through Err.Number or by
' checking whether items still exist.
Imports System.Net

Public Class Form7
    ''' <summary>
    ''' Untyped flags shared between the timers, buttons and FormClosing: direction 0 is local and 1
    ''' is server; inside is 1 while the loop runs; pause is 1 while paused; abbruch is 0 normally,
    ''' 1 after a cancel and 2 after server errors.
    ''' </summary>
    Dim abbruch, direction, inside, pause
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Dim existerrcount As Integer
        Dim delFileArr(30000) As String, x As Integer, il As Integer, dl As Integer, dateiname As String, fehler As Integer, ordner As Integer, fehlerName As String
        ' Disabled first so the tick runs only once, even though DoEvents inside the loop keeps
        ' processing timer messages.
        Timer1.Enabled = False
        Form1.secPathCheck() 'ab hier prüfen
        ' If the two Form3 texts differ, End terminates the whole application immediately.
        If Not Form3.Fenster_Copy.Text = Form3.Fenster.Text Then End
        Form1.startExtSignals()
        ' While inside is 1, FormClosing refuses to close the form and requests a cancel instead.
        inside = 1
        dl = 0
        existerrcount = 0
        fehler = 0
        ordner = 0
        il = 0
        If direction = 1 Then 'server
            ' Maximum is count minus 1, so the loop index i can be used directly as Value. With a
            ' single item Maximum is 0, which is handled after the loop.
            ProgressBar1.Maximum = Form1.ListView2.SelectedItems.Count - 1
            ProgressBar1.Value = 0
            Dim link As FtpWebRequest
            Dim stream As FtpWebResponse
            For i = 0 To Form1.ListView2.SelectedItems.Count - 1
                If Form3.lang.Text = "1" Then
                    Label1.Text = "Deleting " & Form3.locationServer.Text & Form1.ListView2.SelectedItems(i).Text & "..."
                Else
                    Label1.Text = "Lösche " & Form3.locationServer.Text & Form1.ListView2.SelectedItems(i).Text & "..."
                End If
                Refresh()
                Err.Clear()
                ' The type column is compared in both German and English. Folders are sent RMD and
                ' everything else DELE, with the Form2 fields as host and credentials.
                If Form1.ListView2.SelectedItems(i).SubItems(2).Text = "Ordner" Or Form1.ListView2.SelectedItems(i).SubItems(2).Text = "Folder" Then
                    link = DirectCast(FtpWebRequest.Create(Form2.ComboBox1.Text & Form3.locationServer.Text & Form1.ListView2.SelectedItems(i).Text), FtpWebRequest)
                    link.Credentials = New NetworkCredential(Form2.TextBox2.Text, Form2.TextBox4.Text)
                    link.Method = "RMD"
                    stream = DirectCast(link.GetResponse(), FtpWebResponse)
                    stream.Close()
                Else
                    link = DirectCast(FtpWebRequest.Create(Form2.ComboBox1.Text & Form3.locationServer.Text & Form1.ListView2.SelectedItems(i).Text), FtpWebRequest)
                    link.Credentials = New NetworkCredential(Form2.TextBox2.Text, Form2.TextBox4.Text)
                    link.Method = "DELE"
                    stream = DirectCast(link.GetResponse(), FtpWebResponse)
                    stream.Close()
                End If
                ' Err was cleared before this item's request, so a positive number means this
                ' request failed. Even one failure later turns abbruch into 2 at label 20.
                If Err.Number > 0 Then
                    existerrcount = 1
                End If
                ' Every selected name is recorded, whether or not its request failed, so the check
                ' after the reread catches all failures.
                delFileArr(il) = Form1.ListView2.SelectedItems(i).Text
                il = il + 1
                ProgressBar1.Value = i
                My.Application.DoEvents()
                ' Busy-waits while pumping messages until Button1 or Button2 clears pause.
                If pause = 1 Then
                    Do
                        My.Application.DoEvents()
                    Loop Until pause = 0
                End If
                ' A cancel skips the reread and the failure messages. dl stays 0, so the list is
                ' still reread at the end.
                If abbruch = 1 Then GoTo 20
            Next
            ' After rereading the server listing, any recorded name still present counts as a
            ' failure. For example, if 3 items are deleted and 1 folder remains, fehler is 1,
            ' ordner is 1 and fehlerName holds that folder. fehlerName always keeps the last
            ' match.
            Form1.EinlesenServer()
            dl = 1
            For i = 0 To il - 1
                If delFileArr(i) = "" Then
                    Continue For
                End If
                For dlf = 0 To Form1.ListView2.Items.Count - 1
                    If delFileArr(i) = Form1.ListView2.Items(dlf).Text Then
                        fehler = fehler + 1
                        fehlerName = delFileArr(i)
                        If Form1.ListView2.Items(dlf).SubItems(2).Text = "Ordner" Or Form1.ListView2.Items(dlf).SubItems(2).Text = "Folder" Then ordner = 1
                    End If
                Next
            Next
10:         If Form3.lang.Text = "1" Then
                If fehler > 0 Then
                    If fehler = 1 Then
                        If ordner = 1 Then
                            MsgBox("The folder """ & fehlerName & """ could not be deleted. Folders must not contain files to be deleted.", vbCritical, "Delete")
                        Else
                            MsgBox("The file """ & fehlerName & """ could not be deleted.", vbCritical, "Delete")
                        End If
                    Else
                        If ordner = 1 Then
                            MsgBox("At least one object could not be deleted. Folders must not contain files to be deleted.", vbCritical, "Delete")
                        Else
                            MsgBox("At least one object could not be deleted.", vbCritical, "Delete")
                        End If
                    End If
                End If
            Else
                If fehler > 0 Then
                    If fehler = 1 Then
                        If ordner = 1 Then
                            MsgBox("Der Ordner """ & fehlerName & """ konnte nicht gelöscht werden. Ordner dürfen keine Dateien enthalten, um gelöscht werden zu können.", vbCritical, "Löschen")
                        Else
                            MsgBox("Die Datei """ & fehlerName & """ konnte nicht gelöscht werden.", vbCritical, "Löschen")
                        End If
                    Else
                        If ordner = 1 Then
                            MsgBox("Mindestens ein Objekt konnte nicht gelöscht werden. Ordner dürfen keine Dateien enthalten, um gelöscht werden zu können.", vbCritical, "Löschen")
                        Else
                            MsgBox("Mindestens ein Objekt konnte nicht gelöscht werden.", vbCritical, "Löschen")
                        End If
                    End If
                End If
            End If
        End If
        If direction = 0 Then 'lokal
            ProgressBar1.Maximum = Form1.ListView1.SelectedItems.Count - 1
            ProgressBar1.Value = 0
            For i = 0 To Form1.ListView1.SelectedItems.Count - 1
                If Form3.lang.Text = "1" Then
                    Label1.Text = "Deleting " & Form3.locationLocal.Text & Form1.ListView1.SelectedItems(i).Text & "..."
                Else
                    Label1.Text = "Lösche " & Form3.locationLocal.Text & Form1.ListView1.SelectedItems(i).Text & "..."
                End If
                Refresh()
                If Form1.ListView1.SelectedItems(i).SubItems(2).Text = "Ordner" Or Form1.ListView1.SelectedItems(i).SubItems(2).Text = "Folder" Then
                    ' Attributes are reset to none before removal. RmDir removes only empty
                    ' folders, and its error is ignored here.
                    IO.File.SetAttributes(Form3.locationLocal.Text & Form1.ListView1.SelectedItems(i).Text, 0)
                    RmDir(Form3.locationLocal.Text & Form1.ListView1.SelectedItems(i).Text)
                    ' If the folder still exists, its entries are counted with Dir, including
                    ' hidden, system and subfolder entries but excluding "." and "..", to choose
                    ' the message. For example, a folder holding one hidden file gives x = 1 and
                    ' the "not empty" text. Unlike the server branch, this message is shown at
                    ' once for each folder.
                    If My.Computer.FileSystem.DirectoryExists(Form3.locationLocal.Text & Form1.ListView1.SelectedItems(i).Text) Then
                        x = 0
                        dateiname = Dir(Form3.locationLocal.Text & Form1.ListView1.SelectedItems(i).Text & "\*.*", vbReadOnly Or vbHidden Or vbSystem Or vbDirectory)
                        Do While dateiname <> ""
                            If dateiname = "." Or dateiname = ".." Then
                            Else
                                x = x + 1
                            End If
                            dateiname = Dir()
                        Loop
                        If Form3.lang.Text = "1" Then
                            If x > 0 Then
                                MsgBox("The folder """ & Form3.locationLocal.Text & Form1.ListView1.SelectedItems(i).Text & """ could not be deleted because it is not empty.", vbCritical, "Delete")
                            Else
                                MsgBox("The folder """ & Form3.locationLocal.Text & Form1.ListView1.SelectedItems(i).Text & """ could not be deleted.", vbCritical, "Delete")
                            End If
                        End If
                        If Not Form3.lang.Text = "1" Then
                            If x > 0 Then
                                MsgBox("Der Ordner """ & Form3.locationLocal.Text & Form1.ListView1.SelectedItems(i).Text & """ konnte nicht gelöscht werden, weil er nicht leer ist.", vbCritical, "Delete")
                            Else
                                MsgBox("Der Ordner """ & Form3.locationLocal.Text & Form1.ListView1.SelectedItems(i).Text & """ konnte nicht gelöscht werden.", vbCritical, "Delete")
                            End If
                        End If
                    End If
                Else
                    ' Only file errors are tracked through Err. fehler = 1 produces a single
                    ' summary message after the loop.
                    IO.File.SetAttributes(Form3.locationLocal.Text & Form1.ListView1.SelectedItems(i).Text, 0)
                    Err.Clear()
                    My.Computer.FileSystem.DeleteFile(Form3.locationLocal.Text & Form1.ListView1.SelectedItems(i).Text)
                    If Err.Number > 0 Then
                        fehler = 1
                    End If
                End If
                ProgressBar1.Value = i
                My.Application.DoEvents()
                If pause = 1 Then
                    Do
                        My.Application.DoEvents()
                    Loop Until pause = 0
                End If
                If abbruch = 1 Then GoTo 20
            Next
            If fehler = 1 Then
                If Form3.lang.Text = "1" Then
                    MsgBox("At least one file or one folder could not be deleted.", vbCritical, "Delete")
                Else
                    MsgBox("Mindestens eine Datei oder ein Ordner konnte nicht gelöscht werden.", vbCritical, "Löschen")
                End If
            End If
            ' Setting dl to 1 prevents a second reread at the end.
            Form1.EinlesenLokal()
            dl = 1
        End If
        ' The bar is filled. When Maximum is 0 (one item or none), it is set to 1 of 1 so a full
        ' bar is still shown.
        ProgressBar1.Value = ProgressBar1.Maximum
        If ProgressBar1.Maximum = 0 Then
            ProgressBar1.Maximum = 1
            ProgressBar1.Value = 1
        End If
        ' Timer2 disables itself on its first tick, so this loop waits one Timer2 interval while
        ' keeping the form responsive.
        Timer2.Enabled = True
        Do
            Application.DoEvents()
        Loop While Timer2.Enabled
        ' Reaching this line means the loop finished, so abbruch returns to 0. A cancel pressed
        ' during the Timer2 wait is therefore dropped.
        abbruch = 0
20:     If existerrcount = 1 Then
            abbruch = 2
        End If
        ' Cleared before the messages and Close, so FormClosing no longer blocks closing.
        inside = 0
        If abbruch = 1 Then If Form3.lang.Text = "1" Then MsgBox("Cancelled by user.", vbCritical, Me.Text) Else MsgBox("Abbruch durch Nutzer.", vbCritical, Me.Text)
        ' A clean run reports 1 to Form1.extSignalAuswertung, and a run with server errors reports
        ' 0. A cancel reports nothing.
        If abbruch = 0 Then Form1.extSignalAuswertung(1)
        If abbruch = 2 Then Form1.extSignalAuswertung(0) : If Form3.lang.Text = "1" Then MsgBox("At least one file or one folder could not be deleted.", vbCritical, "Delete") Else MsgBox("Mindestens eine Datei oder ein Ordner konnte nicht gelöscht werden.", vbCritical, "Löschen")
        ' dl is still 0 only when the loop was left through a cancel before its reread.
        If dl = 0 Then
            If direction = 1 Then
                Form1.EinlesenServer()
            Else
                Form1.EinlesenLokal()
            End If
        End If
        Close()
    End Sub
    ''' <summary>
    ''' p selects the tree: 0 for local and 1 for server. The flags are reset, the same Form3 check
    ''' ends the program with a message, English texts are applied when lang is "1", and Form10's
    ''' color is copied when isOn is "1". Starting Timer1 makes the deletion run from the message
    ''' loop rather than inside this call.
    ''' </summary>
    Public Sub initForm(p)
        On Error Resume Next
        abbruch = 0
        pause = 0
        direction = p 'Festlegen, ob Löschen in der lokalen (0) oder Serverbaum (1) stattfinden soll.
        If Not Form3.Fenster_Copy.Text = Form3.Fenster.Text Then
            If Form3.lang.Text = "1" Then MsgBox("An error occurred. Operation Center must be closed as a precaution.", vbCritical, Me.Text) Else MsgBox("Es trat ein Fehler auf. Operation Center muss sicherheitshalber beendet werden.", vbCritical, Me.Text)
            End
            Application.Exit()
            Exit Sub
        End If
        If Form3.lang.Text = "1" Then
            Me.Text = "Delete"
            Button2.Text = "Cancel"
        End If
        If Form10.isOn.Text = "1" Then
            Me.BackColor = Form10.BackColor
        End If
        Timer3.Enabled = True
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' One-shot timer that moves focus to focusPanel after the form appears.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        Timer3.Enabled = False
        focusPanel.Focus()
    End Sub

    Private Sub Form7_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Closing during the loop is refused and turned into a cancel. The loop then reaches label
        ' 20 and calls Close itself with inside at 0.
        If inside = 1 Then
            abbruch = 1
            pause = 0
            e.Cancel = True
        End If
    End Sub

    Private Sub Form7_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' One-shot tick that ends the wait loop in Timer1_Tick.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        ' Clearing pause releases the pause loop so that the cancel is seen. Clearing inside lets
        ' a later window close go through.
        abbruch = 1
        pause = 0
        inside = 0
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Toggles pause. The "(paused)" suffix is added or removed only when the title exactly
        ' matches one of the four German or English strings.
        If pause = 1 Then
            pause = 0
            If Me.Text = "Löschen (pausiert)" Then Me.Text = "Löschen"
            If Me.Text = "Delete (paused)" Then Me.Text = "Delete"
        Else
            pause = 1
            If Me.Text = "Löschen" Then Me.Text = "Löschen (pausiert)"
            If Me.Text = "Delete" Then Me.Text = "Delete (paused)"
        End If
    End Sub
End Class
