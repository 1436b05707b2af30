Partial Public Class Form4
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Closing is always cancelled unless quitNow is 1; any other close attempt only sets abbruch
    ''' to 1.
    ''' </summary>
    Private Sub Form4_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        If quitNow = 1 Then
            Exit Sub
        End If
        e.Cancel = True
        abbruch = 1
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        setAbbruch()
    End Sub

    Private Sub Form4_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
