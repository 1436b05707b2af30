''' <summary>
''' Dialog that adds, extends or removes the text description of one or more photos. Descriptions
''' live in a hidden Descriptions.oc file in the photo's folder, as alternating lines of file name
''' and description. The caller passes the file name and folder through selectedFile and sets up
''' captions and focus with initForm. Button1 and Button3 then walk Form4.Sammelkorb_work, skipping
''' the "ZZZZZZZ:END" marker, and rewrite the description file through descrip.tmp in the
''' Form4.Thumbnails folder, copying the temp file back over the original. Form3.updateStatus is
''' called after either button finishes.
''' </summary>
Public Class Form35

    ''' <summary>
    ''' Bare file name of the photo being described. The multi-selection loops overwrite it for each
    ''' list entry.
    ''' </summary>
    Dim selectedFile0 As String
    ''' <summary>
    ''' Folder passed by the caller; the buttons use it only when Form4.Location shows
    ''' "Suchergebnis".
    ''' </summary>
    Dim selectedFileDir As String

    ''' <summary>
    ''' Must be called before either button: dn is the file name used for a single selection, and
    ''' verz the folder for search results.
    ''' </summary>
    Public Sub selectedFile(ByVal dn As String, ByVal verz As String)
        On Error Resume Next

        selectedFile0 = dn
        selectedFileDir = verz

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next

        Me.Close()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next

        Dim verz As String

        Dim filedesc0 As String
        Dim filedesc3 As String

        Dim sammelCount As Integer

        ''' added 18.8.16

        sammelCount = 0

        ' With more than one entry the loop covers indexes 0 to Count-1, for example 0 to 2 for
        ' three entries. Otherwise it runs once for index 0 and keeps the file set by
        ' selectedFile.
        If Form4.Sammelkorb_work.Items.Count > 1 Then
            sammelCount = Form4.Sammelkorb_work.Items.Count - 1
        End If

        For ffi = 0 To sammelCount

            If Form4.Sammelkorb_work.Items(ffi).ToString = "ZZZZZZZ:END" Then
                GoTo nextFileFFI

            Else

                If Form4.Sammelkorb_work.Items.Count > 1 Then
                    ' Dir returns only the name part of the listed path, and the attribute mask
                    ' lets hidden, system and read-only files match too.
                    selectedFile0 = Dir(Form4.Sammelkorb_work.Items(ffi).ToString, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory)
                End If

                verz = Form4.Location.Text
                ' verz is joined directly to file names, so it must end with a path separator.
                If Form4.Location.Text = "Suchergebnis" Then verz = selectedFileDir

                ' ///////////////////////////////////////
                ' check if selected photo is in the location and marked with description!
                ' ///////////////////////////////////////

                Dim filedesc01 As String
                Dim filedesc02 As String
                Dim markNext As Integer

                markNext = 0
                ' markNext becomes 1 if any entry in the file names a file that still exists in
                ' the folder, not only the selected one. An empty file or a trailing unpaired line
                ' ends the scan.
                If System.IO.File.Exists(verz + "Descriptions.oc") = True Then
                    FileOpen(1, verz & "Descriptions.oc", OpenMode.Input)
                    Do While Not EOF(1)

                        If LOF(1) = 0 Then
                            Exit Do
                        End If

                        filedesc01 = LineInput(1)
                        If EOF(1) Then
                            Exit Do
                        End If

                        filedesc02 = LineInput(1)

                        If System.IO.File.Exists(verz + filedesc01) = True Then

                            markNext = 1

                        End If

                    Loop

                    FileClose(1)
                End If

                ' ///////////////////////////////////////
                ' END - check if selected photo is in the location and marked with description!
                ' ///////////////////////////////////////

                If markNext = 1 Then

                    Dim lenHead As Integer
                    Dim lenExist As Integer

                    If System.IO.File.Exists(verz + "Descriptions.oc") = True Then

                        Dim descriptexist As Integer

                        ' Copies each name/description pair to the temp file, changing the pair
                        ' whose name matches the selected file case-insensitively.
                        FileOpen(1, verz & "Descriptions.oc", OpenMode.Input)

                        descriptexist = 0

                        FileOpen(2, Form4.Thumbnails.Text & "\descrip.tmp", OpenMode.Output)

                        Do While Not EOF(1)

                            filedesc0 = LineInput(1)
                            filedesc3 = LineInput(1)

                            If CheckBox1.Checked Then
                                ' Dir resolves the selected name to its spelling on disk, so the
                                ' comparison uses the real file name; it yields an empty string if
                                ' the file is missing.
                                If LCase(filedesc0) = LCase(Dir(verz + selectedFile0, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory)) Then

                                    ' Appending joins with a comma and cuts the result to 256
                                    ' characters, for example "Beach" plus "Sunset" gives "Beach,
                                    ' Sunset".
                                    filedesc3 = Strings.Left(filedesc3 + ", " + TextBox1.Text, 256)

                                    descriptexist = 1
                                End If
                            Else


                                If LCase(filedesc0) = LCase(Dir(verz + selectedFile0, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory)) Then

                                    filedesc3 = TextBox1.Text


                                    descriptexist = 1

                                End If

                            End If

                            ' Pairs with an empty description are not written, so such entries
                            ' drop out of the rewritten file.
                            If filedesc3 = "" Then
                            Else

                                PrintLine(2, filedesc0)
                                PrintLine(2, filedesc3)


                            End If
60:
                        Loop

                        ' No existing pair matched, so the new pair is added at the end.
                        If descriptexist = 0 Then
                            PrintLine(2, selectedFile0)
                            PrintLine(2, TextBox1.Text)
                        End If

                        FileClose(1)
                        FileClose(2)

                    End If

                    'kopieren von temp datei in Desc.. 
                    'temp löschen

                    IO.File.SetAttributes(verz + "Descriptions.oc", FileAttribute.Normal)

                    ' Attributes were reset to Normal just before this, so the hidden original can
                    ' be overwritten. It is hidden again afterwards.
                    My.Computer.FileSystem.CopyFile(Form4.Thumbnails.Text + "\descrip.tmp", verz + "Descriptions.oc", True)

                    lenHead = 0
                    lenExist = 0

                    ' Both lengths are read before the temp file is deleted. Differing sizes mean
                    ' the copy did not replace the original; this is reported as a read-only
                    ' folder and ends the loop.
                    lenHead = FileLen(Form4.Thumbnails.Text + "\descrip.tmp")

                    lenExist = FileLen(verz + "Descriptions.oc")

                    IO.File.SetAttributes(verz + "Descriptions.oc", IO.FileAttributes.Hidden)

                    My.Computer.FileSystem.DeleteFile(Form4.Thumbnails.Text + "\descrip.tmp")


                    If (lenHead <> lenExist) Then


                        If Form4.lang.Text = "1" Then
                            MsgBox("The description could not be edited because the folder is read-only.", _
                            MsgBoxStyle.Critical, Text)
                        Else
                            MsgBox("Die Beschreibung konnte nicht bearbeitet werden, weil der Ordner schreibgeschützt ist.", _
                                   MsgBoxStyle.Critical, Text)
                        End If

                        Exit For

                    End If

                    ' Skips the branch below, which would replace the whole file with just this
                    ' pair.
                    GoTo nextFileFFI

                End If

                '########################################################################################################
                '########################################################################################################
                ' Create File: Passed Filename, and Current Drive:Directory as String
                '########################################################################################################
                '########################################################################################################
                If TextBox1.Text = "" Then GoTo noDescriptionWhatsoever

                ' Reached when no description file exists or none of its entries names an existing
                ' file. Output mode truncates, so the file then holds only this one pair.
                IO.File.SetAttributes(verz + "Descriptions.oc", FileAttribute.Normal)

                FileOpen(1, verz & "Descriptions.oc", OpenMode.Output)
                PrintLine(1, selectedFile0)
                PrintLine(1, TextBox1.Text)
                FileClose(1)

                Dim lenNewDupl As Integer


                lenNewDupl = 0


                IO.File.SetAttributes(verz + "Descriptions.oc", IO.FileAttributes.Hidden)


                ' A zero length right after writing is taken as a failed write to a read-only
                ' folder.
                lenNewDupl = FileLen(verz + "Descriptions.oc")
                If lenNewDupl = 0 Then
                    If Form4.lang.Text = "1" Then
                        MsgBox("The description could not be edited because the folder is read-only.", _
                        MsgBoxStyle.Critical, Text)
                    Else
                        MsgBox("Die Beschreibung konnte nicht bearbeitet werden, weil der Ordner schreibgeschützt ist.", _
                               MsgBoxStyle.Critical, Text)
                    End If

                    Exit For
                End If


' Target when the text box is empty: nothing is written for this entry.
noDescriptionWhatsoever:
65:
            End If

nextFileFFI:
70:
        Next
80:
        ' The dialog closes before Form3 refreshes its status.
        Me.Close()

        Form3.updateStatus()

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        On Error Resume Next

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '' compare filename some lines below containing...


        Dim verz As String

        Dim filedesc As String
        Dim filedesc3 As String

        Dim sammelCount As Integer

        verz = Form4.Location.Text

        sammelCount = 0

        If Form4.Sammelkorb_work.Items.Count > 1 Then
            sammelCount = Form4.Sammelkorb_work.Items.Count - 1
        End If


        For ffi = 0 To sammelCount

            If Form4.Sammelkorb_work.Items(ffi).ToString = "ZZZZZZZ:END" Then
                GoTo nextFileFFI

            Else

                If Form4.Sammelkorb_work.Items.Count > 1 Then
                    selectedFile0 = Dir(Form4.Sammelkorb_work.Items(ffi).ToString, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory)
                End If

                ' verz is set once before the loop and switches here to the caller's folder for
                ' search results.
                If Form4.Location.Text = "Suchergebnis" Then verz = selectedFileDir

                ' always remove files from description List
                ' even if they are not found in location because of a healing of discrepancies

                If System.IO.File.Exists(verz + "Descriptions.oc") = True Then
                    FileOpen(1, verz & "Descriptions.oc", OpenMode.Input)

                    ''' neue datei im temp verzeichnis erzeugen ''''''''''''''''''''''''''
                    ''''''''''''''''''''

                    FileOpen(2, Form4.Thumbnails.Text + "\descrip.tmp", OpenMode.Output)

                    Do While Not EOF(1)
                        filedesc = LineInput(1)
                        filedesc3 = LineInput(1)
                        ' Matches the bare file name case-insensitively. Matching pairs are not
                        ' copied, which removes that description.
                        If LCase(filedesc) = LCase(selectedFile0) Then
                            'keine Übertragung - geht nicht mehr in neue Datei - wird also gelöscht

                        Else
                            PrintLine(2, filedesc)
                            PrintLine(2, filedesc3)
                        End If
60:
                    Loop

                    FileClose(1)
                    FileClose(2)

                    ' '' copy the desc.temp to the descriptions.oc 
                    ''''''''''''''''''''''''

                    IO.File.SetAttributes(verz + "Descriptions.oc", FileAttribute.Normal)

                    ' The original's attributes were reset to Normal so it can be overwritten,
                    ' then it is hidden again. The temp file is deleted only once, after the loop.
                    My.Computer.FileSystem.CopyFile(Form4.Thumbnails.Text + "\descrip.tmp", verz + "Descriptions.oc", True)

                    IO.File.SetAttributes(verz + "Descriptions.oc", IO.FileAttributes.Hidden)

                End If

            End If

nextFileFFI:
70:
        Next

        '''' kill the tempfile

        My.Computer.FileSystem.DeleteFile(Form4.Thumbnails.Text + "\descrip.tmp")

        ' Unlike Button1, Form3 is refreshed here before the dialog closes.
        Form3.updateStatus()

        Me.Close()

    End Sub

    Private Sub TextBox1_GotFocus(sender As Object, e As EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next

        ' Selecting all text means typing replaces an existing description instead of adding to
        ' it.
        TextBox1.SelectAll()

    End Sub


    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next

        Cursor = Cursors.WaitCursor
        ' Starts the help executable from the application folder with the /help41 argument,
        ' showing a wait cursor while it launches.
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help41", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow

    End Sub

    Public Sub initForm()
        On Error Resume Next

        ' Only language "1" sets English captions; otherwise the captions from the designer stay.
        If Form4.lang.Text = "1" Then

            Text = "Edit Description"

            Label1.Text = "Description:"

            Button2.Text = "Cancel"
            Button3.Text = "Remove"
            Label2.Text = "ATTENTION: You have selected more than one photo. Existing descriptions will be overwritten or extended!"

            CheckBox1.Text = "&Append to existing descriptions"

        End If

        ' Borrows Form17's background colour when its isOn flag is "1".
        If Form17.isOn.Text = "1" Then
            BackColor = Form17.BackColor
        End If

        ' Focus is set on the timer's first tick rather than directly here.
        Timer1.Enabled = True

    End Sub


    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next


        ' Disabling the timer first makes this a one-shot tick.
        Timer1.Enabled = False
        TextBox1.Focus()

    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        On Error Resume Next

        ' Saving needs non-empty text, which also keeps Button1 from writing empty descriptions.
        If TextBox1.Text = "" Then
            Button1.Enabled = False
        Else
            Button1.Enabled = True
        End If

    End Sub
End Class
