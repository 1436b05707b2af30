''' <summary>
''' One-line strip under the navigation bar: a typed folder is opened with Enter or Button1; Esc or
''' leaving the strip closes it.
''' </summary>
Public Class Form47

    Sub initForm()
        On Error Resume Next
        If Form4.lang.Text = "1" Then Button1.Text = "Go" Else Button1.Text = "Öffnen"
        If Form17.isOn.Text = "1" Then Me.BackColor = Form17.BackColor
        ' The stored size is compared numerically, so "10" gives 9 and the default of 8 gives 8.
        TextBox1.Font = New Font(TextBox1.Font.Name, If(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9, 9, 8))
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        TextBox1.Focus()
        TextBox1.SelectAll()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Spaces and then surrounding quotes are removed, so a pasted "C:\Fotos" with its quotes
        ' is accepted.
        Dim ort As String = Trim(TextBox1.Text).Trim(Chr(34))
        If ort = "" Or My.Computer.FileSystem.DirectoryExists(ort) = False Then
            If Form4.lang.Text = "1" Then
                MsgBox("The inserted path does not exist.", MsgBoxStyle.Critical, "Change to Folder")
            Else
                MsgBox("Der eingefügte Pfad existiert nicht.", MsgBoxStyle.Critical, "Zu Ordner wechseln")
            End If
            Exit Sub
        End If
        ' Example: C:\Fotos becomes C:\Fotos\ before it is handed to Form4.Location.
        If Strings.Right(ort, 1) <> "\" Then ort = ort & "\"
        Me.Close()
        Form4.Location.Text = ort
        ' EinlesenLokal runs after Form4.Location.Text has been set.
        Form3.EinlesenLokal()
    End Sub

    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        On Error Resume Next
        ' SuppressKeyPress keeps Enter and Esc out of the text box.
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True : Button1_Click(Me, e)
        If e.KeyCode = Keys.Escape Then e.SuppressKeyPress = True : Me.Close()
    End Sub

    Private Sub Form47_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        On Error Resume Next
        ' Any loss of focus, such as a click elsewhere, closes the strip without opening anything.
        Me.Close()
    End Sub

End Class
