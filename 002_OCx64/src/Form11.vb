''' <summary>
''' Computes the total byte size of each folder selected in one of Form1's two list views and writes
''' the size back into that row. Form2.Fenster chooses the pane: "2" uses ListView2 with
''' Form2.Location_b, and any other value uses ListView1 with Form2.Location. initForm resets the
''' dialog, and Timer1_Tick does the work once. The window title serves as shared state: the plain
''' title means running, one trailing space means the user cancelled, and two trailing spaces mean
''' finished. calcFolderSizes, Button1_Click and Form11_FormClosing each read or set that title.
''' </summary>
Public Class Form11
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' The timer is disabled at once so the calculation runs only once per start.
        Timer1.Enabled = False
        Dim Abbruch As Integer = 0
        Dim Testresult As Long
        Dim x As Integer
        If Form2.Fenster.Text = "2" Then
            For x = 0 To Form1.ListView2.SelectedItems.Count - 1
                ' The parent-folder entry is skipped, and entries that are not existing folders
                ' get no size.
                If Form1.ListView2.SelectedItems(x).Text = ".." Then Continue For
                If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text + Form1.ListView2.SelectedItems(x).Text) Then
                    If Form2.lang.Text = "1" Then
                        Label1.Text = "Calculate size of " + Form2.Location_b.Text + Form1.ListView2.SelectedItems(x).Text + "\..."
                    Else
                        Label1.Text = "Berechne Größe von " + Form2.Location_b.Text + Form1.ListView2.SelectedItems(x).Text + "\..."
                    End If
                    ' Location_b is joined directly to the item name, so it must already end with
                    ' a separator; calcFolderSizes receives the path with a trailing backslash.
                    Testresult = calcFolderSizes(Form2.Location_b.Text + Form1.ListView2.SelectedItems(x).Text + "\")
                    ' A title ending in exactly one space is the cancel mark set by Button1_Click.
                    ' The loop then stops, and rows finished earlier keep their new sizes.
                    If Me.Text = "Ordnergrößen berechnen " Or Me.Text = "Calculate Folder Sizes " Then
                        Abbruch = 1
                        GoTo 10
                    End If
                    ' Column 1 gets the grouped display form, e.g. 1234567 becomes 1,234,567 under
                    ' a culture that groups with commas. Column 5 gets the same number zero-padded
                    ' to 20 digits (00000000000001234567), so comparing it as text orders rows the
                    ' same way as the numbers.
                    Form1.ListView2.SelectedItems(x).SubItems(1).Text = Testresult.ToString("n0")
                    Form1.ListView2.SelectedItems(x).SubItems(5).Text = Testresult.ToString("D20")
                End If
            Next x
        Else
            For x = 0 To Form1.ListView1.SelectedItems.Count - 1
                If Form1.ListView1.SelectedItems(x).Text = ".." Then Continue For
                If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text + Form1.ListView1.SelectedItems(x).Text) Then
                    If Form2.lang.Text = "1" Then
                        Label1.Text = "Calculate size of " + Form2.Location.Text + Form1.ListView1.SelectedItems(x).Text + "\..."
                    Else
                        Label1.Text = "Berechne Größe von " + Form2.Location.Text + Form1.ListView1.SelectedItems(x).Text + "\..."
                    End If
                    Testresult = calcFolderSizes(Form2.Location.Text + Form1.ListView1.SelectedItems(x).Text + "\")
                    ' This branch tests only for a trailing space. That matches the one-space
                    ' cancel title, because the two-space title is set only after the loop.
                    If Microsoft.VisualBasic.Right(Me.Text, 1) = " " Then
                        Abbruch = 1
                        GoTo 10
                    End If
                    Form1.ListView1.SelectedItems(x).SubItems(1).Text = Testresult.ToString("n0")
                    Form1.ListView1.SelectedItems(x).SubItems(5).Text = Testresult.ToString("D20")
                End If
            Next x
        End If
10:
        If Abbruch = 1 Then
            If Form2.lang.Text = "1" Then
                MsgBox("Cancelled by user.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Abbruch durch Nutzer.", MsgBoxStyle.Critical, Me.Text)
            End If
            ' Form1 is told that the run was cancelled.
            Form1.setFolderSizesCancel()
        End If
        If Form2.lang.Text = "1" Then
            ' Two trailing spaces mark the run as finished, and this is the only title that
            ' Form11_FormClosing lets close.
            Me.Text = "Calculate Folder Sizes  "
        Else
            Me.Text = "Ordnergrößen berechnen  "
        End If
        Me.Close()
    End Sub
    Sub initForm()
        On Error Resume Next
        Me.Text = "Ordnergrößen berechnen"
        Label1.Text = ""
        If Form2.lang.Text = "1" Then
            Me.Text = "Calculate Folder Sizes"
            Button1.Text = "Cancel"
        End If
        If Form64.isOn.Text = "1" Then Me.BackColor = Form64.BackColor
        Button1.Enabled = True
    End Sub
    ''' <summary>
    ''' Adds up the lengths of all files directly in p and recurses into each subdirectory, so the
    ''' result covers the whole tree; e.g. 100 bytes in p plus a subfolder holding 50 gives 150. If
    ''' the cancel title is set, it returns without a value, which adds nothing to the caller's sum.
    ''' </summary>
    Function calcFolderSizes(ByVal p As String) As Object
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            If Me.Text = "Calculate Folder Sizes " Then Exit Function
        Else
            If Me.Text = "Ordnergrößen berechnen " Then Exit Function
        End If
        ' Pumping messages once per folder lets a Cancel click or a close request reach
        ' Button1_Click during a long scan.
        My.Application.DoEvents()
        Dim DirFiles As System.IO.FileInfo
        Dim DirInfo As New System.IO.DirectoryInfo(p)
        Dim cnt As Long = 0
        For Each DirFiles In DirInfo.GetFiles
            cnt = cnt + DirFiles.Length
        Next
        For Each DirSubs As System.IO.DirectoryInfo In DirInfo.GetDirectories
            ' The Object result is added to a Long, and a Nothing from an early exit converts to
            ' 0.
            cnt += calcFolderSizes(DirSubs.FullName)
        Next
        calcFolderSizes = cnt
10:
    End Function
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Disabling the button keeps the closing handler from calling this again once the cancel
        ' mark is set.
        Button1.Enabled = False
        If Form2.lang.Text = "1" Then
            Me.Text = "Calculate Folder Sizes "
        Else
            Me.Text = "Ordnergrößen berechnen "
        End If
    End Sub
    Private Sub Form11_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Closing is allowed only after Timer1_Tick has set the finished title. Any other close
        ' attempt is refused and turned into a cancel request.
        If Me.Text = "Ordnergrößen berechnen  " Or Me.Text = "Calculate Folder Sizes  " Then Exit Sub
        e.Cancel = True
        If Button1.Enabled = True Then Button1_Click(Me, e)
    End Sub
    Private Sub Form11_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
End Class
