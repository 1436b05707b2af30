''' <summary>
''' Enter unlock code. The suite holds no rule by which a code could be checked, so every code is
''' refused and no licence value is written.
''' </summary>
Public Class Form36

    Public Sub initForm()
        On Error Resume Next
        TextBox1.Text = ""
        Label2.Text = ""
        If Form2.lang.Text = "1" Then
            Me.Text = "Enter Unlock Code"
            Label1.Text = "Unlock code:"
            Button2.Text = "Cancel"
        End If
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Label2.Text = "The unlock code you entered is not valid."
        Else
            Label2.Text = "Der eingegebene Freischaltcode ist ungültig."
        End If
        TextBox1.SelectAll()
        TextBox1.Focus()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

End Class
