''' <summary>
''' Current information: shows the text of Temporary/Curr_Info that Form1 puts into Label2.
''' </summary>
Public Class Form58

    Public Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Me.Text = "Information"
            Label1.Text = "Current information"
        End If
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Me.Close()
    End Sub

End Class
