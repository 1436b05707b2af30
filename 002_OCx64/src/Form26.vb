''' <summary>
''' Add Bookmark. Form1 prefills TextBox2 with the name of the selected object (or of the pane's
''' folder when nothing is selected). Ok writes WorkDir\(name).Bookmark: line 1 the path,
''' then the checksum that Form1.openFav verifies, without a line break.
''' </summary>
Public Class Form26

    Public Sub initForm()
        On Error Resume Next
        Label2.Text = zielPfad()
        Label2.AutoEllipsis = True
        If Form2.lang.Text = "1" Then
            Me.Text = "Add Bookmark"
            Label1.Text = "Name of the bookmark:"
            Button2.Text = "Cancel"
        End If
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
        End If
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' The object selected in the active pane, or the pane's folder when nothing (or "..") is
    ''' selected. Folders end in "\".
    ''' </summary>
    Function zielPfad() As String
        On Error Resume Next
        Dim ort As String = Form2.Location.Text
        Dim lv As ListView = Form1.ListView1
        If Form2.Fenster.Text = "2" Then
            ort = Form2.Location_b.Text
            lv = Form1.ListView2
        End If
        If lv.SelectedItems.Count = 0 Then Return ort
        If lv.SelectedItems(0).Text = ".." Then Return ort
        If My.Computer.FileSystem.DirectoryExists(ort & lv.SelectedItems(0).Text) Then Return ort & lv.SelectedItems(0).Text & "\"
        Return ort & lv.SelectedItems(0).Text
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim name As String = Trim(TextBox2.Text)
        ' The name becomes a file name, so the characters that no file name may hold are refused.
        If name = "" Or name.IndexOfAny("\/:*?""<>|".ToCharArray) >= 0 Then
            If Form2.lang.Text = "1" Then
                MsgBox("The name contains characters that are not allowed.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Der Name enthält nicht erlaubte Zeichen.", MsgBoxStyle.Critical, Me.Text)
            End If
            Exit Sub
        End If
        If My.Computer.FileSystem.FileExists(Form2.WorkDir.Text & name & ".Bookmark") Then
            Dim antwort
            If Form2.lang.Text = "1" Then
                antwort = MsgBox("A bookmark with this name already exists. Do you want to replace it?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
            Else
                antwort = MsgBox("Es existiert bereits ein Lesezeichen mit diesem Namen. Soll es ersetzt werden?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
            End If
            If antwort <> MsgBoxResult.Yes Then Exit Sub
            IO.File.SetAttributes(Form2.WorkDir.Text & name & ".Bookmark", FileAttribute.Normal)
        End If

        Dim pfad As String = zielPfad()
        ' The same checksum as for saved applications (Form1.TabTooltipsAndFolders.vb): start at 12 and add the
        ' character code of each character of the fixed text, path and name.
        Dim exstr_id As String = "000080300000005760000932j" & pfad & Strings.Left(pfad, 11) & "604339000" & name & "0400021700800"
        Dim l As Integer = 12
        For x = 1 To Len(exstr_id)
            l = l + Asc(Strings.Right(Strings.Left(exstr_id, x), 1))
        Next
        FileOpen(1, Form2.WorkDir.Text & name & ".Bookmark", OpenMode.Output)
        PrintLine(1, pfad)
        Print(1, l.ToString)
        FileClose(1)
        Me.Close()
        Form1.EinlesenFavoriten()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        TextBox2.Focus()
        TextBox2.SelectAll()
    End Sub

End Class
