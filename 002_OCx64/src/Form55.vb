''' <summary>
''' About box. Form1 opens it fully transparent and starts Timer1, which fades it in.
''' </summary>
Public Class Form55

    ''' <summary>
    ''' Label2 gets the version and company name in both branches. Only Form2.lang "1" sets the
    ''' English title and licence wording; any other value keeps the designer title and uses German
    ''' wording. The licence line is appended only when Form2.annualLic is not empty.
    ''' </summary>
    Private Sub Form55_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Me.Text = "About Operation Center"
            Label2.Text = "Version " & My.Application.Info.Version.ToString & vbCrLf & My.Application.Info.CompanyName
            If Form2.annualLic.Text <> "" Then Label2.Text &= vbCrLf & "Licence valid until " & Form2.annualLic.Text
        Else
            Label2.Text = "Version " & My.Application.Info.Version.ToString & vbCrLf & My.Application.Info.CompanyName
            If Form2.annualLic.Text <> "" Then Label2.Text &= vbCrLf & "Lizenz gültig bis " & Form2.annualLic.Text
        End If
        ' With Form64.isOn "1", the form copies Form64's background and the link gets a light
        ' colour.
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Each tick raises the opacity by 0.1, and Math.Min caps it at 1. Starting from 0, about
        ' ten ticks reach 1, and the next tick switches the timer off.
        If Me.Opacity < 1 Then
            Me.Opacity = Math.Min(1, Me.Opacity + 0.1)
        Else
            Timer1.Enabled = False
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        ' Internet access switched off (Longer_Timeout 9) opens nothing, as elsewhere.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then Exit Sub
        ' Form2.lang "1" opens the English page; any other value opens the German page.
        If Form2.lang.Text = "1" Then
            Shell("explorer ""https://www.brisario.com/" & "operationcenter/en.php""", vbNormalFocus)
        Else
            Shell("explorer ""https://www.brisario.com/operationcenter/""", vbNormalFocus)
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Me.Close()
    End Sub

End Class
