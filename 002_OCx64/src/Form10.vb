''' <summary>
''' Checks whether the program is current and sends the user to an update page when it is not, or
''' when internet access is turned off in the settings. initForm must be called first: it loads the
''' box-shot image, localizes the texts and starts Timer1. Timer1 disables itself, so its work runs
''' once per start. The tick fetches data through Form1.getDataFile and then compares a stored
''' registry value with Form2.updateDateTempField. Button1 sets the abbruch flag that the tick
''' checks around the fetch, and retrieveDataFailed changes only through the two setter methods.
''' </summary>
Public Class Form10
    Dim abbruch
    Dim retrieveDataFailed = 0
    Sub initForm()
        On Error Resume Next
        abbruch = 0
        Button1.Enabled = True
        ' The image is copied into a new Bitmap and the original is disposed, so the file on disk
        ' is not left locked; if the file is missing, On Error Resume Next skips these lines and
        ' the box shot stays empty.
        Dim img As Image = System.Drawing.Image.FromFile(FileIO.SpecialDirectories.MyDocuments + "\Operation Center x64 Platform\User\OC2025-all-CPUs-Package")
        Boxshot.Image = New Bitmap(img)
        img.Dispose()
        ' A lang value of "1" selects English; otherwise only the label gets German text and the
        ' other captions keep their current values.
        If Form2.lang.Text = "1" Then
            Me.Text = "Check for Updates"
            Label1.Text = "Contacting the update server..."
            Button1.Text = "Cancel"
        Else
            Label1.Text = "Der Updateserver wird kontaktiert..."
        End If
        Me.Cursor = Cursors.AppStarting
        If Form64.isOn.Text = "1" Then Me.BackColor = Form64.BackColor
        Timer1.Interval = 3000
        ' A Longer_Timeout setting of 9 marks internet access as disabled, as the message in
        ' Timer1_Tick states; the tick then fires after 100 ms instead of 3000 ms.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then Timer1.Interval = 100
        Timer1.Enabled = True
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' The timer is switched off first so the tick runs only once, even though the message
        ' boxes and DoEvents loops below keep pumping messages.
        Timer1.Enabled = False
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
            Me.Cursor = Cursors.Arrow
            If Form2.lang.Text = "1" Then
                MsgBox("The software´s internal access to the Internet is disabled at the moment. You can re-enable it under ""Extras - Options - Internet Access"".", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Der programminterne Internet-Zugriff ist zurzeit deaktiviert. Unter ""Extras - Optionen - Internet-Zugriff"" können Sie ihn wieder aktivieren.", MsgBoxStyle.Information, Me.Text)
            End If
            Dim antwort
            If Form2.lang.Text = "1" Then
                antwort = MsgBox("Do you want to be redirected to our update page now?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text)
            Else
                antwort = MsgBox("Möchten Sie jetzt zu unserer Update-Seite weitergeleitet werden?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text)
            End If
            ' GoTo 20 jumps to the Me.Close at the end of the method and skips the update check
            ' entirely.
            If antwort = MsgBoxResult.No Then GoTo 20
            Me.Cursor = Cursors.WaitCursor
            If Form2.lang.Text = "1" Then
                Shell("explorer.exe ""http://updates.example/115.html""")
            Else
                Shell("explorer.exe ""http://updates.example/114.html""")
            End If
            Me.Cursor = Cursors.Arrow
            GoTo 20
        End If
        ' abbruch is checked both before and after getDataFile, so a cancel recorded at either
        ' point closes the form without showing a result.
        If abbruch = 1 Then
            Me.Cursor = Cursors.Arrow
            Me.Close()
            Exit Sub
        End If
        Form1.getDataFile(1)
        If abbruch = 1 Then
            Me.Cursor = Cursors.Arrow
            Me.Close()
            Exit Sub
        End If
        ' retrieveDataFailed is read right after this call. When it is 1, the user is sent
        ' straight to the update page and no version comparison is made.
        Form1.pushRetrieveDataStatus()
        If retrieveDataFailed = 1 Then
            Me.Cursor = Cursors.WaitCursor
            If Form2.lang.Text = "1" Then
                Shell("explorer.exe ""http://updates.example/115.html""")
            Else
                Shell("explorer.exe ""http://updates.example/114.html""")
            End If
            Me.Cursor = Cursors.Arrow
            Me.Close()
            Exit Sub
        End If
        ' From here on the result is shown, so cancelling is no longer offered.
        Button1.Enabled = False
        ' One particular value of the field is replaced by another before the comparison, so a
        ' stored setting equal to the replacement value also counts as current.
        If Form2.updateDateTempField.Text = "12.06.2026" Then Form2.updateDateTempField.Text = "09.09.2026"
        ' The stored Boot/Update value defaults to "-" when absent, so a missing setting counts as
        ' an update unless the field itself holds "-".
        If GetSetting("Operation Center x64 Platform", "Boot", "Update", "-") = Form2.updateDateTempField.Text Then
            If Form2.lang.Text = "1" Then
                Label1.Text = "This is the latest version."
            Else
                Label1.Text = "Die Version ist auf dem neuesten Stand."
            End If
            ' Turning Timer2 off and then on restarts its interval. The loop keeps the window
            ' responsive while the message is shown, until Timer2_Tick disables the timer.
            Timer2.Enabled = False
            Timer2.Enabled = True
            Do
                My.Application.DoEvents()
            Loop Until Timer2.Enabled = False
        Else
            If Form2.lang.Text = "1" Then
                Label1.Text = "An update ist available."
            Else
                Label1.Text = "Eine Aktualisierung ist verfügbar."
            End If
            Timer2.Enabled = False
            Timer2.Enabled = True
            Do
                My.Application.DoEvents()
            Loop Until Timer2.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            If Form2.lang.Text = "1" Then
                Shell("explorer.exe ""http://updates.example/115.html""")
            Else
                Shell("explorer.exe ""http://updates.example/114.html""")
            End If
            Me.Cursor = Cursors.Arrow
        End If
20:     Me.Close()
    End Sub
    ''' <summary>
    ''' initForm does not reset this flag, so it keeps its last value across uses of the form until
    ''' one of these setters is called.
    ''' </summary>
    Sub setRetrieveDataFailed()
        retrieveDataFailed = 1
    End Sub
    Sub unsetRetrieveDataFailed()
        retrieveDataFailed = 0
    End Sub
    ''' <summary>
    ''' The click only records the request; Timer1_Tick acts on it at its next check.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        abbruch = 1
    End Sub
    ''' <summary>
    ''' Disabling itself ends the DoEvents wait loops in Timer1_Tick.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
    End Sub
    Private Sub Form10_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
