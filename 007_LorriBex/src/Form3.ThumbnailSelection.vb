' Handles mouse clicks on the thumbnail slots P0–P3 and resizing of the thumbnail window. A left
' click goes to Auswaehlen, which either selects one image or, with Shift or Ctrl held, toggles
' images in the Form4.Sammelkorb basket through Markieren; a right click does the same through
' OpenMenu, and a middle click pages down. Slot ids are offsets from ImagesStart into
' Form4.Dateien. The two methods share the markFrom anchor, the ausgewaehlt slot and the auswNow
' flag, where -99 means "none". Both refresh the thumbnails with SelectImages and fill the status
' text, optionally with descriptions from a Descriptions.oc file in the image's folder.
Imports System.IO

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    Private Sub Form3_Resize(sender As System.Object, e As System.EventArgs) Handles Me.Resize
        On Error Resume Next
        If Me.WindowState = FormWindowState.Minimized Then
            ' Minimizing only records the flag and hands off to minimieren; none of the restore
            ' logic below runs.
            lastMinimized = 1
            minimieren()
            Exit Sub
        End If

        If showWindowAgain = 1 Then
            showWindowAgain = 0
            Form34.initForm()
            Form34.Show()
        End If


        ' lastMinimized is not cleared here, so after one minimize every later resize reapplies
        ' Form31's window state from treeOpen (1 = normal, 2 = maximized).
        If lastMinimized = 1 Then
            If treeOpen = 1 Then
                Form31.WindowState = FormWindowState.Normal
            End If
            If treeOpen = 2 Then
                Form31.WindowState = FormWindowState.Maximized
            End If
        End If

        ' A pending one-shot suppression is used up here and skips the timer restart this once.
        If noResizingOneTime = 1 Then
            noResizingOneTime = 0
            Exit Sub
        End If
        ' Turning the timer off and on restarts Timer1's interval, so a run of resize events gives
        ' a single tick after the last one.
        Timer1.Enabled = False
        Timer1.Enabled = True
    End Sub

    Private Sub P0_DoubleClick(sender As System.Object, e As System.EventArgs) Handles P0.DoubleClick
        On Error Resume Next
        DoubleClick(0)
    End Sub
    Private Sub P0_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P0.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(0)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            OpenMenu(0)
        End If
        If e.Button = MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub
    ''' <summary>
    ''' The right button has no menu of its own here; it selects the slot exactly like a left click.
    ''' </summary>
    Public Sub OpenMenu(id)
        On Error Resume Next
        Auswaehlen(id)
    End Sub
    Public Sub Auswaehlen(ByVal id)
        ' With Resume Next, any runtime error, such as an index outside Form4.Dateien, skips that
        ' statement and carries on with the next.
        On Error Resume Next

        hideOptionsBar()

        ' A repeat click on the slot already selected is ignored within 1000 ms of the last plain
        ' selection; both values are milliseconds since 2016-01-01 UTC.
        If ausgewaehlt = id Then
            If auswBlocker + 1000 > (Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then 'Spam
                Exit Sub
            End If
        End If

        If Form4.Dateien.Items.Count = 0 Then Exit Sub
        ' Clicks on slots past the last one showing an image are ignored.
        If id > ImagesVisibleUntil Then Exit Sub
        Dim ext As IO.FileInfo, bildinfo As String

        ' Markieren sets auswNow when it redirects here; the flag forces one plain selection that
        ' skips the Shift and Ctrl handling.
        If auswNow = 1 Then
            auswNow = 0

        Else

            If shiftPressed = 1 Then

                ' The first Shift click only sets the anchor and toggles the clicked image.
                If markFrom = -99 Then
                    'Erster Marker
                    markFrom = id
                    Markieren(id)
                    Exit Sub
                End If

                If markFrom = id Then
                    'Same image again: unmark
                    Markieren(id)
                    Exit Sub
                End If

                Dim istdrin As Integer

                'Check wether any image in target list is already in basket to switch between marking and unmarking
                istdrin = 0

                ' The clicked image's basket state decides the action for the whole range. If it
                ' is in the basket, every range member in the basket is toggled out; otherwise
                ' every member not in it is toggled in. The range is inclusive and is walked from
                ' low to high on either side of the anchor. For example, with anchor 5 and a click
                ' on 2, where image 2 is not in the basket, the missing slots from 2 to 5 are
                ' added.
                If markFrom > id Then
                    For i As Integer = 0 To Form4.Sammelkorb.Items.Count - 1
                        If Form4.Sammelkorb.Items(i).ToString = Form4.Dateien.Items(ImagesStart + id).ToString Then
                            istdrin = 1
                        End If
                    Next
                    If istdrin = 1 Then
                        For i = id To markFrom Step 1
                            If Form4.Sammelkorb.Items.Contains(Form4.Dateien.Items(ImagesStart + i).ToString) Then Markieren(i)
                        Next
                    Else
                        For i = id To markFrom Step 1
                            If Not Form4.Sammelkorb.Items.Contains(Form4.Dateien.Items(ImagesStart + i).ToString) Then Markieren(i)
                        Next
                    End If
                    ' Clearing both the anchor and the selection ends the range, so the next Shift
                    ' click starts a new anchor.
                    ausgewaehlt = -99
                    markFrom = -99
                    SelectImages()
                    Exit Sub
                Else
                    For i As Integer = 0 To Form4.Sammelkorb.Items.Count - 1
                        If Form4.Sammelkorb.Items(i).ToString = Form4.Dateien.Items(ImagesStart + id).ToString Then
                            istdrin = 1
                        End If
                    Next
                    If istdrin = 1 Then
                        For i = markFrom To id Step 1
                            If Form4.Sammelkorb.Items.Contains(Form4.Dateien.Items(ImagesStart + i).ToString) Then Markieren(i)
                        Next
                    Else
                        For i = markFrom To id Step 1
                            If Not Form4.Sammelkorb.Items.Contains(Form4.Dateien.Items(ImagesStart + i).ToString) Then Markieren(i)
                        Next
                    End If
                    ausgewaehlt = -99
                    markFrom = -99
                    SelectImages()
                    Exit Sub
                End If

            ElseIf strgPressed = 1 Then
                Markieren(id)
                markFrom = -99

                Exit Sub
            End If
        End If


5:
        ' A plain click becomes the anchor for a later Shift click.
        markFrom = id

        createAbbrechen = 1

        ' Search results have no single folder to check. For a folder view whose folder no longer
        ' exists, the list is read again instead of selecting.
        If Form4.Location.Text = "Suchergebnis" Then
        Else
            If Not Directory.Exists(Form4.Location.Text) Then EinlesenLokal() : Exit Sub
        End If

        auswBlocker = (Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
        ausgewaehlt = id
        ' ImageSelected is the absolute index into Form4.Dateien, while ausgewaehlt keeps the slot
        ' number.
        ImageSelected = ImagesStart + id

        SelectImages()
10:
        updateStatusSel = ImageSelected

        lccopy = Form4.Dateien.Items(ImageSelected).ToString

        ext = My.Computer.FileSystem.GetFileInfo(Form4.Dateien.Items(ImageSelected).ToString)
        bildinfo = ext.CreationTime

        If ToolStripButton34.Checked Then

            ' Dir with these attributes returns only the file name, and it also matches hidden,
            ' system and read-only files. Names longer than 56 characters are cut to 56 plus an
            ' ellipsis.
            Dim kommentar As String = Dir(Form4.Dateien.Items(ImageSelected).ToString, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System)

            If Len(kommentar) > 56 Then kommentar = Strings.Left(kommentar, 56) & "..."

            ' When resDuplicate is "1", the full path is shown instead, without truncation.
            If Form4.resDuplicate.Text = "1" Then
                kommentar = Form4.Dateien.Items(ImageSelected).ToString
            End If

            Dim bildDir As String = ""
            ' Scans from the end for the last backslash and keeps everything up to and including
            ' it, so C:\Pics\a.jpg gives C:\Pics\.
            For i As Integer = Len(Form4.Dateien.Items(ImageSelected).ToString) To 1 Step -1
                If Strings.Right(Strings.Left(Form4.Dateien.Items(ImageSelected).ToString, i), 1) = "\" Then
                    bildDir = Strings.Left(Form4.Dateien.Items(ImageSelected).ToString, i)
                    Exit For
                End If
            Next

20:
            ' Descriptions.oc is read as pairs of lines, a file name followed by its description.
            ' Each pair whose name matches the current file, ignoring case, appends its
            ' description. An empty file or an unpaired last line ends the loop. Fixed file number
            ' 1 is closed again before the method goes on.
            If File.Exists(bildDir & "Descriptions.oc") Then
                FileOpen(1, bildDir & "Descriptions.oc", OpenMode.Input)
                Do While Not EOF(1)
                    If LOF(1) = 0 Then Exit Do

                    Dim old As String = LineInput(1)
                    If EOF(1) Then Exit Do
                    Dim new_ As String = LineInput(1)

                    Dim aktfile As String = bildDir & Dir(Form4.Dateien.Items(ImageSelected).ToString, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System)
                    If LCase(Dir(aktfile, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory)) = LCase(old) Then
                        kommentar &= "  –  " & new_
                    End If
                Loop

                FileClose(1)
            End If


            lastClickedStatus.Text = kommentar
            lastClickedStatusFull = Form4.Dateien.Items(ImageSelected).ToString

        End If


        ' Restarts Timer10's countdown from this click.
        Timer10.Enabled = False
        Timer10.Enabled = True

        ' With the second-screen preview on, the image is shown there and Form10's timer is
        ' restarted from now.
        If quickviewOn2ndScreen = 1 Then
            Vorschau(Form4.Dateien.Items(ImageSelected).ToString)
            Form10.Timer1.Enabled = False
            Form10.Timer1.Enabled = True
        End If

        getKeys.Focus()

    End Sub


    ''' <summary>
    ''' Toggles one slot's image in the basket, removing it if present and adding it otherwise, and
    ''' builds the status text the same way Auswaehlen does. With nothing selected and no modifier
    ''' held, it becomes a plain selection through Auswaehlen instead.
    ''' </summary>
    Public Sub Markieren(ByVal id)
        On Error Resume Next


        If ausgewaehlt = -99 Then
            If Not shiftPressed = 1 And Not strgPressed = 1 Then
                ' auswNow makes Auswaehlen skip its modifier branches, so that call cannot come
                ' back here.
                auswNow = 1
                Auswaehlen(id)
                Exit Sub
            End If
        End If

10:
        createAbbrechen = 1

        If Form4.Location.Text = "Suchergebnis" Then
        Else
            If Not Directory.Exists(Form4.Location.Text) Then EinlesenLokal() : Exit Sub
        End If


        MarkID = id

        updateStatusSel = ImagesStart + MarkID

        Dim selFileName As String = Dir(Form4.Dateien.Items(ImagesStart + MarkID).ToString, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System)
        If Len(selFileName) > 56 Then selFileName = Strings.Left(selFileName, 56) & "..."

        If Form4.resDuplicate.Text = "1" Then
            selFileName = Form4.Dateien.Items(ImagesStart + MarkID).ToString
        End If

        Dim selFileDir As String = ""
        For i As Integer = Len(Form4.Dateien.Items(ImagesStart + MarkID).ToString) To 1 Step -1
            If Strings.Right(Strings.Left(Form4.Dateien.Items(ImagesStart + MarkID).ToString, i), 1) = "\" Then
                selFileDir = Strings.Left(Form4.Dateien.Items(ImagesStart + MarkID).ToString, i)
                Exit For
            End If
        Next
20:
        lccopy = Form4.Dateien.Items(ImagesStart + MarkID).ToString

        If ToolStripButton34.Checked Then
            If File.Exists(selFileDir & "Descriptions.oc") Then
                FileOpen(1, selFileDir & "Descriptions.oc", OpenMode.Input)
                Do While Not EOF(1)
                    If LOF(1) = 0 Then Exit Do

                    Dim old As String = LineInput(1)
                    If EOF(1) Then Exit Do
                    Dim new_ As String = LineInput(1)

                    Dim aktfile As String = selFileDir & Dir(Form4.Dateien.Items(ImagesStart + MarkID).ToString, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System)
                    If LCase(Dir(aktfile, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory)) = LCase(old) Then
                        selFileName &= "  –  " & new_
                    End If
                Loop

                FileClose(1)
            End If


            lastClickedStatus.Text = selFileName
        End If


        Timer10.Enabled = False
        Timer10.Enabled = True

        ' The first matching basket entry is removed and the method returns at once, so a removal
        ' leaves lastClickedStatusFull and the second-screen preview unchanged.
        For i As Integer = 0 To Form4.Sammelkorb.Items.Count - 1
            If Form4.Sammelkorb.Items(i).ToString = Form4.Dateien.Items(ImagesStart + MarkID).ToString Then
                Form4.Sammelkorb.Items.Remove(Form4.Dateien.Items(ImagesStart + MarkID).ToString)
                SelectImages()
                Exit Sub
            End If
        Next

        ' Adding happens only when no entry matched, so this method never puts the same path into
        ' the basket twice.
        Form4.Sammelkorb.Items.Add(Form4.Dateien.Items(ImagesStart + MarkID).ToString)
        lastClickedStatusFull = Form4.Dateien.Items(ImagesStart + MarkID).ToString

        SelectImages()

        If quickviewOn2ndScreen = 1 Then
            Vorschau(Form4.Dateien.Items(ImagesStart + MarkID).ToString)
            Form10.Timer1.Enabled = False
            Form10.Timer1.Enabled = True
        End If

        getKeys.Focus()

    End Sub


    Private Sub P1_DoubleClick(sender As System.Object, e As System.EventArgs) Handles P1.DoubleClick
        On Error Resume Next
        DoubleClick(1)
    End Sub
    Private Sub P1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P1.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(1)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            OpenMenu(1)
        End If
        If e.Button = MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    Private Sub P2_DoubleClick(sender As System.Object, e As System.EventArgs) Handles P2.DoubleClick
        On Error Resume Next
        DoubleClick(2)
    End Sub
    Private Sub P2_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P2.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(2)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            OpenMenu(2)
        End If
        If e.Button = MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    Private Sub P3_DoubleClick(sender As System.Object, e As System.EventArgs) Handles P3.DoubleClick
        On Error Resume Next
        DoubleClick(3)
    End Sub
    Private Sub P3_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles P3.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(3)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            OpenMenu(3)
        End If
        If e.Button = MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

End Class
