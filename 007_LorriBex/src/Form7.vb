''' <summary>
''' File-name banner shown over the full-screen viewer (Form5) while its delete question is open.
''' </summary>
Public Class Form7

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Fades in by a tenth per tick, as the viewer does with View_transp.
        If Opacity >= 1 Or GetSetting("Operation Center x64 Platform", "Settings", "View_transp", 1) = 0 Then
            Opacity = 1
            Timer1.Enabled = False
        Else
            Opacity = Opacity + 0.1
        End If
    End Sub

End Class
