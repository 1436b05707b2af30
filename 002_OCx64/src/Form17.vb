''' <summary>
''' Change Attributes. Form1 fills Label4 and, for one selected object, CheckBox1-4 (read-only,
''' hidden, system, archive). Ok gives every selected object of the active pane exactly these
''' attributes; with CheckBox5 also the files (CheckBox6) and sub-folders (CheckBox7) inside
''' selected folders.
''' </summary>
Public Class Form17

    Public Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Me.Text = "Change Attributes"
            CheckBox1.Text = "&Read-only"
            CheckBox2.Text = "&Hidden"
            CheckBox3.Text = "S&ystem"
            CheckBox4.Text = "&Archive"
            CheckBox5.Text = "Also apply to the &contents of folders:"
            CheckBox6.Text = "&Files"
            CheckBox7.Text = "Sub-&folders"
            Button2.Text = "Cancel"
        End If
        CheckBox6.Enabled = CheckBox5.Checked
        CheckBox7.Enabled = CheckBox5.Checked
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
        End If
    End Sub

    Private Sub CheckBox5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox5.CheckedChanged
        On Error Resume Next
        CheckBox6.Enabled = CheckBox5.Checked
        CheckBox7.Enabled = CheckBox5.Checked
        If CheckBox5.Checked And Not CheckBox6.Checked And Not CheckBox7.Checked Then CheckBox6.Checked = True
    End Sub

    ''' <summary>
    ''' Sets the chosen attributes on one file or folder; a folder keeps its Directory flag.
    ''' </summary>
    Sub setzen(p As String, a As IO.FileAttributes)
        On Error Resume Next
        If IO.Directory.Exists(p) Then
            Dim di As New IO.DirectoryInfo(p)
            di.Attributes = a Or IO.FileAttributes.Directory
        Else
            IO.File.SetAttributes(p, IIf(a = 0, IO.FileAttributes.Normal, a))
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim a As IO.FileAttributes = 0
        If CheckBox1.Checked Then a = a Or IO.FileAttributes.ReadOnly
        If CheckBox2.Checked Then a = a Or IO.FileAttributes.Hidden
        If CheckBox3.Checked Then a = a Or IO.FileAttributes.System
        If CheckBox4.Checked Then a = a Or IO.FileAttributes.Archive

        Dim pfad As String = Form2.Location.Text
        Dim lv As ListView = Form1.ListView1
        If Form2.Fenster.Text = "2" Then
            pfad = Form2.Location_b.Text
            lv = Form1.ListView2
        End If
        Me.Cursor = Cursors.WaitCursor
        For Each it As ListViewItem In lv.SelectedItems
            If it.Text = ".." Then Continue For
            Dim p As String = pfad & it.Text
            ' The contents go first: a read-only folder may refuse changes below it.
            If CheckBox5.Checked And IO.Directory.Exists(p) Then
                If CheckBox6.Checked Then
                    For Each f As String In IO.Directory.GetFiles(p, "*", IO.SearchOption.AllDirectories)
                        setzen(f, a)
                    Next
                End If
                If CheckBox7.Checked Then
                    For Each d As String In IO.Directory.GetDirectories(p, "*", IO.SearchOption.AllDirectories)
                        setzen(d, a)
                    Next
                End If
            End If
            setzen(p, a)
        Next
        Me.Cursor = Cursors.Arrow
        Me.Close()
        Form1.EinlesenLokal()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

End Class
