''' <summary>
''' A symbol picker window: initForm fills the list with symbols and emojis, and a double-click,
''' Enter or the Copy menu copies the selected one to the clipboard and minimizes the window.
''' Instances coordinate through a shared "Timestamp/symbols" setting: while a window is open,
''' Timer1 writes the current hour:minute into it. When initForm finds a value matching the current
''' minute, it exits the application instead of showing. On closing, the window deletes the setting
''' unless it was the one that quit this way.
''' </summary>
Public Class Form55
    ''' <summary>
    ''' Set to 1 by the first FormClosing and never reset.
    ''' </summary>
    Dim closingOnce = 0

    ''' <summary>
    ''' Untyped; set to 1 only when initForm quit because it found a current timestamp.
    ''' </summary>
    Dim lastTS0

    ''' <summary>
    ''' Last hour:minute that Timer1 saved, so the setting is written only when the minute changes.
    ''' </summary>
    Dim lastTS As String

    Private Sub Form55_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Under Mono Application.Exit raises FormClosing again; the close runs once.
        If closingOnce = 1 Then Exit Sub
        closingOnce = 1
        Timer1.Enabled = False
        ' A window that quit early keeps the setting, because the value belongs to the window
        ' still running.
        If lastTS0 = 1 Then
        Else
            DeleteSetting("Operation Center x64 Platform", "Timestamp", "symbols")
        End If
        Application.Exit()
    End Sub

    Public Sub initForm()
        On Error Resume Next
        ' TimeString is "HH:mm:ss", so Left 5 of "14:07:33" is "14:07"; a match means the value
        ' was written within this clock minute.
        If GetSetting("Operation Center x64 Platform", "Timestamp", "symbols", "") = Strings.Left(TimeString, 5) Then
            lastTS0 = 1

            Me.Opacity = 0

            Application.Exit()
            Exit Sub

        End If

        Me.Icon = Form1.Icon

        ListBox1.Items.Clear()

        ListBox1.Items.Add("📞")
        ListBox1.Items.Add("✉")
        ListBox1.Items.Add("📧")
        ListBox1.Items.Add("☛")
        ListBox1.Items.Add("😊")
        ListBox1.Items.Add("😐")
        ListBox1.Items.Add("😮")
        ListBox1.Items.Add("☹")
        ListBox1.Items.Add(CStr(ChrW(&HE112)))
        ListBox1.Items.Add(CStr(ChrW(&HE110)))
        ListBox1.Items.Add(CStr(ChrW(&HE111)))
        ListBox1.Items.Add(CStr(ChrW(&HE1FD)))
        ListBox1.Items.Add("⇦")
        ListBox1.Items.Add("⇧")
        ListBox1.Items.Add("⇨")
        ListBox1.Items.Add("⇩")
        ListBox1.Items.Add("☑")
        ListBox1.Items.Add("☒")
        ListBox1.Items.Add("✈")
        ListBox1.Items.Add("🚗")
        ListBox1.Items.Add("⛵")
        ListBox1.Items.Add("⛱")
        ListBox1.Items.Add("⛭")
        ListBox1.Items.Add("❤")
        ListBox1.Items.Add("✎")
        ListBox1.Items.Add("✘")
        ListBox1.Items.Add("✔")
        ListBox1.Items.Add("✀")
        ListBox1.Items.Add("👍")
        ListBox1.Items.Add("👎")
        ListBox1.Items.Add("♫")
        ListBox1.Items.Add("⏰")


        ' Captions switch to English only when lang is "1"; otherwise the designer texts stay.
        If Form1.lang.Text = "1" Then
            Me.Text = "Symbols and Emojis"
            Label1.Text = "Double-click on a symbol to copy it to the clipboard:"
            KopierenToolStripMenuItem.Text = "&Copy"
        End If

        ' Example: Label1.Top 10 and Height 20 give Fix(14) + 20 = 34.
        ListBox1.Top = Fix(Label1.Top * 1.4) + Label1.Height
        ' Example: Width 400 gives Fix(49.5) = 49, so eight columns fit in about 99% of the width.
        ListBox1.ColumnWidth = Fix(ListBox1.Width * 0.99 / 8)

        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
            ListBox1.ForeColor = Color.White
        End If

        Timer1.Enabled = True

    End Sub


    Private Sub ListBox1_DoubleClick(sender As Object, e As EventArgs) Handles ListBox1.DoubleClick
        On Error Resume Next

        ' With nothing selected, the clipboard is left untouched and the window stays as it is.
        If String.IsNullOrEmpty(ListBox1.Text) Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        Clipboard.SetText(ListBox1.Text)

        Me.Cursor = Cursors.Arrow

        Me.WindowState = FormWindowState.Minimized

    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor

        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help70", AppWinStyle.NormalFocus)

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub KopierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopierenToolStripMenuItem.Click
        On Error Resume Next
        ListBox1_DoubleClick(Me, e)
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Returns early on ticks within the same minute.
        If lastTS = Strings.Left(TimeString, 5) Then Exit Sub

        lastTS = Strings.Left(TimeString, 5)

        SaveSetting("Operation Center x64 Platform", "Timestamp", "symbols", lastTS)

    End Sub

    Private Sub ListBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles ListBox1.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Enter Then
            ListBox1_DoubleClick(Me, e)
        End If
        ' Escape goes through Close, so FormClosing still runs its timestamp cleanup and exit.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
End Class
