' Shows a numeric code for each key pressed on Button1, and lets the user toggle a stored
' favourite flag for the item in ascSel from a context menu. KeyDown shows e.KeyCode and sets
' keyDownShown, and KeyPress then replaces that number with the character's code for keys that
' produce a character. Each shown code makes Panel2 and Label4 visible and restarts Timer1 and
' Timer3. While Timer1 is enabled, further presses and clicks are ignored, and Timer3's tick turns
' Timer1 off and hides the display again. Timer2 separately writes the current hour and minute to
' the settings store.
Partial Public Class Form10
    Inherits System.Windows.Forms.Form

    ' Set by Button1_KeyDown when it has shown a code, so that Button1_KeyPress may replace it.
    Private keyDownShown As Boolean

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Timer1 being enabled acts as a lock, so a click during a display is dropped until Timer3
        ' clears it.
        If Timer1.Enabled Then Exit Sub
        If Form1.lang.Text = "1" Then
            Label3.Text = "ASCII code of the pressed key: 13"
        Else
            Label3.Text = "ASCII-Code der gedrückten Taste: 13"
        End If
        Panel2.Visible = True
        Label4.Visible = True
        ' Switching each timer off and on restarts its interval, so the display lasts a full
        ' Timer3 period from now.
        Timer1.Enabled = False
        Timer1.Enabled = True
        Timer3.Enabled = False
        Timer3.Enabled = True
    End Sub

    Private Sub Button1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button1.KeyDown
        On Error Resume Next
        ' Cleared before the lock check, so a press ignored under the lock also makes
        ' Button1_KeyPress do nothing.
        keyDownShown = False
        If Timer1.Enabled Then Exit Sub
        keyDownShown = True
        ' Keys that produce a character get their code from Button1_KeyPress.
        If Form1.lang.Text = "1" Then
            ' Str puts a leading space before a non-negative number: Keys.A, which is 65, reads
            ' "...key: 65".
            Label3.Text = "ASCII code of the pressed key:" + Str(e.KeyCode)
        Else
            Label3.Text = "ASCII-Code der gedrückten Taste:" + Str(e.KeyCode)
        End If
        Panel2.Visible = True
        Label4.Visible = True
        Timer1.Enabled = False
        Timer1.Enabled = True
        Timer3.Enabled = False
        Timer3.Enabled = True
        ' F1 is shown like any other key and also starts the helper program with /help11.
        If e.KeyCode = Windows.Forms.Keys.F1 Then
            Me.Cursor = Cursors.WaitCursor
            Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help11", AppWinStyle.NormalFocus)
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    Private Sub Button1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Button1.KeyPress
        On Error Resume Next
        If Not keyDownShown Then Exit Sub
        If Form1.lang.Text = "1" Then
            ' Pressing "a" gives Asc 97, which replaces the 65 that KeyDown wrote for Keys.A.
            Label3.Text = "ASCII code of the pressed key:" + Str(Asc(e.KeyChar))
        Else
            Label3.Text = "ASCII-Code der gedrückten Taste:" + Str(Asc(e.KeyChar))
        End If
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        ' TimeString "14:05:33" gives "14:05", so the setting is written only when the minute
        ' changes.
        If lastTS = Microsoft.VisualBasic.Left(TimeString, 5) Then Exit Sub
        lastTS = Microsoft.VisualBasic.Left(TimeString, 5)
        SaveSetting("Operation Center x64 Platform", "Timestamp", "ascii", lastTS)
    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        On Error Resume Next
        ' This ends the display and releases the lock that Timer1 holds.
        Timer1.Enabled = False
        Panel2.Visible = False
        Label4.Visible = False
    End Sub

    Private Sub AlsFavoritToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlsFavoritToolStripMenuItem.Click
        On Error Resume Next
        ' A stored 1 marks ascSel as a favourite, and a missing entry reads as 0, so each click
        ' toggles between writing 1 and deleting the entry.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_" & ascSel.ToString, 0) = 1 Then
            DeleteSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_" & ascSel.ToString)
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_" & ascSel.ToString, 1)
        End If
        ' Called after the settings change so that it reads the new state.
        setFavs()
    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        On Error Resume Next
        ' The check mark follows the stored flag for ascSel at the moment the menu opens.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_" & ascSel.ToString, 0) = 1 Then
            AlsFavoritToolStripMenuItem.Checked = True
        Else
            AlsFavoritToolStripMenuItem.Checked = False
        End If
    End Sub
End Class
