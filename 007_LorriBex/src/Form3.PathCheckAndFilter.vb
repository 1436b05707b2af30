' Ends the whole program when secPath does not match Form4's Location text, and switches
' filterAktiv between 1 and 0 before calling EinlesenLokal again.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    Public Sub secPathCheck()
        On Error Resume Next
        Dim secpathcorrect As Integer = 0
        If secPath = Form4.Location.Text Then
        Else
            secpathcorrect = 1
        End If
        If secpathcorrect = 1 Then
            End
            Application.Exit()
        End If


    End Sub


    'FILTER stuff
    Public Sub setFilterAktiv()
        On Error Resume Next
        Refresh()
        ' The flag is set before EinlesenLokal runs, so that call reads the new filter state.
        filterAktiv = 1
        EinlesenLokal()
    End Sub
    Public Sub setFilterInaktiv()
        On Error Resume Next
        filterAktiv = 0
        EinlesenLokal()
    End Sub
    Public Sub setStartGoOn()
        startGoOn = 1
    End Sub

End Class
