' Adds selection and cloud-menu behaviour to the main window, where Form3.Fenster.Text = "2" means
' the right pane (ListView2) is active and any other value means the left pane (ListView1). A
' single-selected folder or ".." entry is opened automatically by the one-shot Timer6, which then
' keeps Timer7 enabled for one interval. The simplified-selection dialog (Form9) is filled from
' the active pane's items and centred over that pane. Archive tests and searches are handed to
' external executables: the archive path travels through a registry setting written just before
' launch. Timer9 fades the window in step by step, and ListViewItemComparer orders rows by the
' text of one column.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Timer6_Tick(sender As Object, e As EventArgs) Handles Timer6.Tick
        On Error Resume Next
        ' Disabled first so each enabling of Timer6 produces only one tick.
        Timer6.Enabled = False
        If Form3.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count = 1 Then
                ' A right-pane entry counts as a folder if it is ".." or its third column reads
                ' "Ordner" or "Folder".
                If ListView2.SelectedItems(0).Text = ".." Or ListView2.SelectedItems(0).SubItems(2).Text = "Ordner" Or ListView2.SelectedItems(0).SubItems(2).Text = "Folder" Then
                    ' Restarting Timer7 by disabling and then enabling it resets its countdown, so
                    ' it stays enabled for one full interval after each automatic open.
                    ListView2_DoubleClick(Me, e)
                    Timer7.Enabled = False
                    Timer7.Enabled = True
                End If
            End If
        Else
            If ListView1.SelectedItems.Count = 1 Then
                ' The plain string join only names an entry inside the current folder if
                ' locationLocal.Text ends with a path separator.
                If ListView1.SelectedItems(0).Text = ".." Or Directory.Exists(Form3.locationLocal.Text + ListView1.SelectedItems(0).Text) = True Then
                    ListView1_DoubleClick(Me, e)
                    Timer7.Enabled = False
                    Timer7.Enabled = True
                End If
            End If
        End If
    End Sub

    Private Sub Timer7_Tick(sender As Object, e As EventArgs) Handles Timer7.Tick
        On Error Resume Next
        Timer7.Enabled = False
    End Sub

    Private Sub VereinfachteAuswahlToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VereinfachteAuswahlToolStripMenuItem.Click
        On Error Resume Next
        ' Rebuilding the list keeps each checkbox index equal to its item index, with the checked
        ' state copied from Selected. For example, three items with only the second selected give
        ' unchecked, checked, unchecked.
        Form9.CheckedListBox1.Items.Clear()
        If Form3.Fenster.Text = "2" Then
            For q As Integer = 0 To ListView2.Items.Count - 1
                If ListView2.Items(q).Selected = True Then
                    Form9.CheckedListBox1.Items.Add(ListView2.Items(q).Text, True)
                Else
                    Form9.CheckedListBox1.Items.Add(ListView2.Items(q).Text, False)
                End If
            Next
        Else
            For q As Integer = 0 To ListView1.Items.Count - 1
                If ListView1.Items(q).Selected = True Then
                    Form9.CheckedListBox1.Items.Add(ListView1.Items(q).Text, True)
                Else
                    Form9.CheckedListBox1.Items.Add(ListView1.Items(q).Text, False)
                End If
            Next
        End If
        If Form3.Fenster.Text = "2" Then
            ' Centres the dialog over the right pane. With Me.Left 100, ListView1.Width 400,
            ' ListView2.Left 4, ListView2.Width 400 and Form9.Width 200, this gives 100 + 400 + 4
            ' + 200 - 100 = 604.
            Form9.Left = Me.Left + ListView1.Width + ListView2.Left + Fix(ListView2.Width / 2) - Form9.Width / 2
            Form9.Top = Me.Top + Fix(Me.Height / 2 - Form9.Height / 2)
        Else
            Form9.Left = Me.Left + Fix(ListView1.Width / 2) - Form9.Width / 2
            Form9.Top = Me.Top + Fix(Me.Height / 2 - Form9.Height / 2)
        End If
        ' initForm runs before ShowDialog, and ShowDialog blocks here until Form9 closes.
        Form9.initForm()
        Form9.ShowDialog()
    End Sub

    Private Sub ContextMenuStrip2_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip2.Opening
        On Error Resume Next
        ' The registry value defaults to 0, and only the value 1 shows the two
        ' simplified-selection menu entries.
        If GetSetting("Operation Center x64 Platform", "Settings", "Allow_Single_Selection", 0) = 1 Then
            ToolStripMenuItem7.Visible = True
            VereinfachteAuswahlToolStripMenuItem1.Visible = True
        Else
            ToolStripMenuItem7.Visible = False
            VereinfachteAuswahlToolStripMenuItem1.Visible = False
        End If
    End Sub

    Private Sub VereinfachteAuswahlToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles VereinfachteAuswahlToolStripMenuItem1.Click
        On Error Resume Next
        VereinfachteAuswahlToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub TestenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TestenToolStripMenuItem.Click
        On Error Resume Next
        ' Always tests the first selected left-pane entry, whichever pane is active.
        testZIP(Form3.locationLocal.Text + ListView1.SelectedItems(0).Text)
    End Sub

    Public Sub testZIP(ByVal dn As String)
        On Error Resume Next
        ' The external tool gets the archive path only through this registry value, so it has to
        ' be written before Shell runs.
        SaveSetting("Operation Center x64 Platform", "Settings", "ZIP_Pfad", dn)
        ' Shell without a wait argument returns at once, so the wait cursor shows only while the
        ' process is being started.
        Cursor = Cursors.WaitCursor
        Shell(My.Application.Info.DirectoryPath & "\OCCmpr.exe /test", AppWinStyle.Hide)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub Timer9_Tick(sender As System.Object, e As System.EventArgs) Handles Timer9.Tick
        On Error Resume Next

        ' Each tick raises opacity by a tenth, so tick 3 gives 0.3.
        mft += 1

        If mft = 10 Then
            ' On the tenth tick the window goes to 0.99 if the transparency setting is 1, and to
            ' 1.0 otherwise.
            If GetSetting("Operation Center x64 Platform", "Settings", "Main_Windows_transparent", 0) = 1 Then
                Opacity = 0.99
            Else
                Opacity = mft / 10
            End If
        Else
            Opacity = (mft / 10)
        End If

        ' The fade stops only when mft equals exactly 10.
        If mft = 10 Then Timer9.Enabled = False
    End Sub

    Private Sub NeuEinlesenToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles NeuEinlesenToolStripMenuItem2.Click
        On Error Resume Next
        NeuEinlesenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub NeuEinlesenToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles NeuEinlesenToolStripMenuItem3.Click
        On Error Resume Next
        NeuEinlesenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub SuchenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SuchenToolStripMenuItem.Click
        On Error Resume Next
        ' Search runs only when the left pane is active.
        If Form3.Fenster.Text = "1" Then
            Cursor = Cursors.WaitCursor
            ' The argument is "/search0" plus the first character of the current path, so
            ' "C:\Data\" gives "/search0C".
            Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /search0" & Strings.Left(Form3.locationLocal.Text, 1), AppWinStyle.NormalFocus)
            Cursor = Cursors.Arrow
        End If
    End Sub

    Private Sub NavCDrv32_Click(sender As Object, e As EventArgs) Handles NavCDrv32.Click
        On Error Resume Next
        NavCDrv32cl()
    End Sub

    Private Sub NavCDrv32_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv32.MouseDown
        On Error Resume Next
        ' While navOpenedByKey is 0 only the left button goes on; any other value lets every
        ' button through.
        If navOpenedByKey = 0 Then
            If (e.Button = Windows.Forms.MouseButtons.Left) Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv32cl()
    End Sub

    Private Sub NavCDrv31_Click(sender As Object, e As EventArgs) Handles NavCDrv31.Click
        On Error Resume Next
        NavCDrv31cl()
    End Sub

    Private Sub NavCDrv31_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv31.MouseDown
        On Error Resume Next
        ' Same button gate as NavCDrv32_MouseDown.
        If navOpenedByKey = 0 Then
            If (e.Button = Windows.Forms.MouseButtons.Left) Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv31cl()
    End Sub

    Private Sub NavCDrv30_Click(sender As Object, e As EventArgs) Handles NavCDrv30.Click
        On Error Resume Next
        NavCDrv30cl()
    End Sub

    Private Sub NavCDrv30_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv30.MouseDown
        On Error Resume Next
        ' Same button gate as NavCDrv32_MouseDown.
        If navOpenedByKey = 0 Then
            If (e.Button = Windows.Forms.MouseButtons.Left) Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv30cl()
    End Sub

    Private Sub NavCDrv33_Click(sender As Object, e As EventArgs) Handles NavCDrv33.Click
        On Error Resume Next
        NavCDrv33cl()
    End Sub

    Private Sub NavCDrv33_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv33.MouseDown
        On Error Resume Next
        ' Same button gate as NavCDrv32_MouseDown.
        If navOpenedByKey = 0 Then
            If (e.Button = Windows.Forms.MouseButtons.Left) Then
            Else
                Exit Sub
            End If
        End If
        NavCDrv33cl()
    End Sub

    Private Sub ToolStripButton11_Click(sender As Object, e As EventArgs) Handles ToolStripButton11.Click

    End Sub

    Private Sub ToolStrip8_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip8.ItemClicked

    End Sub

    ''' <summary>
    ''' Sorts ListView rows by the text of a single column, using the default String.Compare and
    ''' returning a negative, zero or positive value.
    ''' </summary>
    Public Class ListViewItemComparer
        Implements IComparer
        Private col As Integer
        Public Sub New()
            ' Column 0 is the item's own text, because SubItems(0) holds the item itself.
            col = 0
        End Sub
        Public Sub New(ByVal column As Integer)
            col = column
        End Sub
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            ' A column index past the last subitem makes SubItems throw, so col has to be a valid
            ' column for every row.
            Return [String].Compare(DirectCast(x, ListViewItem).SubItems(col).Text, DirectCast(y, ListViewItem).SubItems(col).Text)
        End Function
    End Class

End Class
