''' <summary>
''' Open and pass parameters: starts the object selected in the active pane with the arguments
''' typed in TextBox1.
''' </summary>
Public Class Form22
    ''' <summary>
    ''' Holds the full path of the object to start; initform sets it and Button1_Click runs it, so
    ''' initform must run before the form is used.
    ''' </summary>
    Dim datei As String = ""

    Public Sub initform()
        On Error Resume Next
        ' Cleared first so that, with nothing selected, Button1 stays disabled instead of starting
        ' an earlier object.
        datei = ""
        If Form2.Fenster.Text = "2" Then
            ' Only the first selected item counts, appended with no separator: "C:\Data\" and
            ' "setup.exe" give "C:\Data\setup.exe".
            If Form1.ListView2.SelectedItems.Count > 0 Then datei = Form2.Location_b.Text & Form1.ListView2.SelectedItems(0).Text
        Else
            If Form1.ListView1.SelectedItems.Count > 0 Then datei = Form2.Location.Text & Form1.ListView1.SelectedItems(0).Text
        End If
        Label1.Text = datei
        Label1.AutoEllipsis = True
        TextBox1.Text = ""
        If Form2.lang.Text = "1" Then
            Me.Text = "Open and Pass Parameters"
            Label2.Text = "Parameters:"
            Button2.Text = "Cancel"
        End If
        Button1.Enabled = (datei <> "")
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
        End If
        Timer1.Enabled = True
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Me.Close()
        ' Only the path is quoted, so spaces in it survive; the parameters follow unchanged, e.g.
        ' "C:\Data\setup.exe" /quiet.
        Shell("""" & datei & """ " & TextBox1.Text, AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' One-shot: focus moves to TextBox1 one tick after initform.
        Timer1.Enabled = False
        TextBox1.Focus()
    End Sub

End Class
