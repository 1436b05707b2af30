' Rearranges the main form for layout 1 by applying resize mode 2, restacking the top and side
' controls, and showing or hiding the menu from a saved setting. It then offsets the window panels
' against the navigation bar and pads the second file pane from the first.
Imports Microsoft.VisualBasic.ApplicationServices

Partial Public Class Form1
    Inherits Form

#Region "Properties"
#End Region

#Region "Layouts"

    Sub layout1Correction()

        ' Errors are ignored, so a failing step is skipped and the rest still run.
        On Error Resume Next

        resizing(2)

#Region "Top"
        Dim z = Width

        MenuStrip0.Visible = True

        ' Each SendToBack puts its control beneath the previous ones, so Mover_T ends backmost and
        ' Line1 frontmost.
        Line1.SendToBack()
        Nav.SendToBack()
        showMenuBar.SendToBack()


        MenuStrip0.SendToBack()


        Header.SendToBack()


        Mover_T.SendToBack()

        ' The default is 0, so the menu stays visible only when the setting is saved as 1.
        If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0)) = 1.0# Then

        Else
            MenuStrip0.Visible = False
        End If


        Line10.Visible = True

#End Region


        ' With Nav.Width 200 and windowPanel.Width 100, Left becomes 200 + 1 - 112 = 89.
        windowPanel.Left = Nav.Width + 1 - Fix(windowPanel.Width * 1.12)
        windowPanel0.Left = windowPanel.Left
        Mover_L.SendToBack()
        Mover_R.SendToBack()

        ' Bottom padding gains Line10.Height to keep content clear of that line.
        Dateifenster2.Padding = New Padding(Dateifenster1.Padding.Left, Dateifenster1.Padding.Top, Dateifenster1.Padding.Right, Dateifenster1.Padding.Bottom + Line10.Height)
        z = Width

    End Sub

#End Region

End Class
