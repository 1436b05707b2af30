Partial Public Class Form36
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a folder path from the user's Documents location and the first stored cloud name,
    ''' adds it to ComboBox1 once, and selects it; only a left click does anything.
    ''' </summary>
    Private Sub LinkLabel5_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        ' Any failing statement is skipped, so a bad setting or list error leaves the method
        ' partly done instead of raising.
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The appended pipes make Split return at least one element, so tempCldName(0) exists
            ' even when the setting is empty; only the text before the first "|" is used.
            Dim tempCldName() As String = Split(GetSetting("Operation Center x64 Platform", "Temporary", "cloud1", "") & "|||||", "|")
            Dim cPath As String = ""
            Dim sCount As Integer = 0
            For g = 1 To Len(FileIO.SpecialDirectories.MyDocuments)
                If Strings.Right(Strings.Left(FileIO.SpecialDirectories.MyDocuments, g), 1) = "\" Then
                    sCount += 1
                    If sCount = 3 Then
                        ' The whole path, prefix included, is lowercased before the trailing
                        ' backslash is added.
                        cPath = LCase(Strings.Left(FileIO.SpecialDirectories.MyDocuments, g) & tempCldName(0)) & "\"
                        Exit For
                    End If
                End If
            Next
            ' Set to 1 once a matching entry is found.
            Dim tCount As Integer = 0
            For g = 0 To ComboBox1.Items.Count - 1
                ' The exact, case-sensitive match is what stops duplicate entries.
                If ComboBox1.Items(g).ToString = cPath Then
                    tCount = 1
                End If
            Next
            If tCount = 0 Then
                ComboBox1.Items.Add(cPath)
            End If
            ' This second pass finds the entry's index, whether it was just added or was already
            ' present.
            For g = 0 To ComboBox1.Items.Count - 1
                If ComboBox1.Items(g).ToString = cPath Then
                    ComboBox1.SelectedIndex = g
                    cPath = ComboBox1.SelectedItem.ToString
                    Exit For
                End If
            Next
        End If
    End Sub


    Private Sub ComboBox1_MouseEnter(sender As Object, e As EventArgs) Handles ComboBox1.MouseEnter
        On Error Resume Next
        ' Shows whatever selPath holds at hover time; MouseLeave hides it again.
        pathDisplay.Text = selPath
        pathDisplay.Visible = True
    End Sub

    Private Sub ComboBox1_MouseLeave(sender As Object, e As EventArgs) Handles ComboBox1.MouseLeave
        On Error Resume Next
        pathDisplay.Visible = False
    End Sub

    ''' <summary>
    ''' Orders ListViewItems by the text of one subitem column; column 0 is the item's own text.
    ''' </summary>
    Public Class ListViewItemComparer
        Implements IComparer
        Private col As Integer
        Public Sub New()
            col = 0
        End Sub
        Public Sub New(column As Integer)
            col = column
        End Sub
        ''' <summary>
        ''' Both arguments must be ListViewItems that have the column, or the cast or the SubItems
        ''' lookup throws.
        ''' </summary>
        Public Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare
            ' Sorts by column text, not by number, so "10" comes before "9".
            Return [String].Compare(DirectCast(x, ListViewItem).SubItems(col).Text, _
                                  DirectCast(y, ListViewItem).SubItems(col).Text)
        End Function
    End Class
End Class
