''' <summary>
''' Builds a search index by running Form3's search with action code 11 over Documents, Desktop,
''' Music and Pictures in turn, while file number 9 is open on ~indexedsearch.tmp in the user
''' folder. Timer1 drives the whole run in one tick. Closing the window by hand sets abbruch and
''' Form3.CancelSearch, and the check after each folder then jumps to the cleanup, which deletes the
''' partial file. quitting marks the form's own close so that FormClosing does not count it as a
''' cancel; initForm resets both flags and must run before each use.
''' </summary>
Public Class Form53
    Dim quitting
    Dim abbruch

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next

        Timer1.Enabled = False
        Dim path1 As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"

        Form36.ListView1.Items.Clear()

        Form3.Close()
        Form3.dirPath.Text = FileIO.SpecialDirectories.MyDocuments & "\"
        Form3.txtSearchSpec.Text = "*.*"
        Form3.Action.Text = "11"
        ' Output mode empties any index left by an earlier run, and the later folders use Append
        ' to add to it.
        FileOpen(9, path1 & "~indexedsearch.tmp", OpenMode.Output)
        Form3.cmdSearch_Click(Me, e)
        FileClose(9)

        If abbruch = 1 Then GoTo 10

        Form3.Close()
        Form3.dirPath.Text = FileIO.SpecialDirectories.Desktop & "\"
        Form3.txtSearchSpec.Text = "*.*"
        Form3.Action.Text = "11"
        FileOpen(9, path1 & "~indexedsearch.tmp", OpenMode.Append)
        Form3.cmdSearch_Click(Me, e)
        FileClose(9)

        If abbruch = 1 Then GoTo 10

        Form3.Close()
        Form3.dirPath.Text = FileIO.SpecialDirectories.MyMusic & "\"
        Form3.txtSearchSpec.Text = "*.*"
        Form3.Action.Text = "11"
        FileOpen(9, path1 & "~indexedsearch.tmp", OpenMode.Append)
        Form3.cmdSearch_Click(Me, e)
        FileClose(9)

        If abbruch = 1 Then GoTo 10

        Form3.Close()
        Form3.dirPath.Text = FileIO.SpecialDirectories.MyPictures & "\"
        Form3.txtSearchSpec.Text = "*.*"
        Form3.Action.Text = "11"
        FileOpen(9, path1 & "~indexedsearch.tmp", OpenMode.Append)
        Form3.cmdSearch_Click(Me, e)
        FileClose(9)

        If abbruch = 1 Then GoTo 10

        ' The index date is saved only when all four folders have finished without a cancel.
        SaveSetting("Operation Center x64 Platform", "Settings", "Search_Index_Date", DateString)

10:
        If abbruch = 1 Then
            My.Computer.FileSystem.DeleteFile(path1 & "~indexedsearch.tmp")
            Form36.ListView1.Visible = False
            Form36.searchBackground.Visible = True
        End If

        quitting = 1
        Me.Close()

    End Sub

    Public Sub initForm()
        On Error Resume Next

        abbruch = 0
        quitting = 0

        If Form1.lang.Text = "1" Then
            Me.Text = "Search using Indexing"
            Label1.Text = "Your workspace is being indexed..."
        End If

        If Form60.isOn.Text = "1" Then
            Me.BackColor = Form60.BackColor
        End If

    End Sub

    Private Sub Form53_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next

        If quitting = 1 Then Exit Sub
        abbruch = 1
        Form3.CancelSearch.Text = "1"
        Form36.indexPanel.Enabled = False

    End Sub

End Class
