' Sets this form's toolbar and list fonts from a requested size, reports whether a drive letter
' belongs to an optical drive, and tries to place the quick-view window on a second monitor.
' Results go to other forms as text written into Form4's fmaxCopy and isOptical controls. Along
' the way the code sets lastFontArt and quickviewOn2ndScreen. Each method runs under On Error
' Resume Next, so a failing statement is skipped and the rest still runs. The three methods are
' independent and need no call order.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The parameter is untyped and passed by value, so the clamping below never reaches the
    ''' caller; lastFontArt only records whether the request was 9 or more.
    ''' </summary>
    Sub setFontArt(f)

        On Error Resume Next
        '----------------------------
        If f >= 9 Then
            lastFontArt = 1
        Else
            lastFontArt = 0
        End If
        ' fo keeps the unclamped request for Form4, while fo2 is capped at 9 from above only, so
        ' requests below 9 pass through unchanged.
        Dim fo = f
        Dim fo2 = f
        '------------------------
        If f < 9 Then f = 9
        If f > 11 Then f = 11
        '-----------------
        If fo2 > 9 Then fo2 = 9
        '-----
        Form4.fmaxCopy.Text = fo.ToString
        ' ----------------------------
        Label1.Font = New Font(Label1.Font.Name, fo2)
        ToolStripButton7.Font = New Font(ToolStripButton7.Font.Name, fo2)
        ToolStripButton8.Font = New Font(ToolStripButton8.Font.Name, fo2)
        ToolStripButton19.Font = New Font(ToolStripButton19.Font.Name, fo2)
        '----------------------------------
        '----------------------------------
        '-----------------
        ToolStripLabel1.Font = New Font(ToolStripLabel1.Font.Name, f)
        ToolStripButton1.Font = New Font(ToolStripButton1.Font.Name, f)
        ToolStripButton2.Font = New Font(ToolStripButton2.Font.Name, f)
        ToolStripButton3.Font = New Font(ToolStripButton3.Font.Name, f)
        ToolStripButton4.Font = New Font(ToolStripButton4.Font.Name, f)
        ToolStripButton5.Font = New Font(ToolStripButton5.Font.Name, f)
        ToolStripButton9.Font = New Font(ToolStripButton9.Font.Name, f)
        ToolStripButton10.Font = New Font(ToolStripButton10.Font.Name, f)
        ToolStripButton11.Font = New Font(ToolStripButton11.Font.Name, f)
        ToolStripButton12.Font = New Font(ToolStripButton12.Font.Name, f)
        ToolStripButton13.Font = New Font(ToolStripButton13.Font.Name, f)
        ToolStripButton14.Font = New Font(ToolStripButton14.Font.Name, f)
        ToolStripButton15.Font = New Font(ToolStripButton15.Font.Name, f)
        ToolStripButton16.Font = New Font(ToolStripButton16.Font.Name, f)
        ToolStripButton17.Font = New Font(ToolStripButton17.Font.Name, f)
        ToolStripButton18.Font = New Font(ToolStripButton18.Font.Name, f)
        '------------
        ToolStripButton20.Font = New Font(ToolStripButton20.Font.Name, f)
        ToolStripButton21.Font = New Font(ToolStripButton21.Font.Name, f)
        ToolStripButton22.Font = New Font(ToolStripButton22.Font.Name, f)
        ToolStripButton25.Font = New Font(ToolStripButton25.Font.Name, f)
        ToolStripButton30.Font = New Font(ToolStripButton30.Font.Name, f)
        ToolStripButton31.Font = New Font(ToolStripButton31.Font.Name, f)
        ToolStripButton34.Font = New Font(ToolStripButton34.Font.Name, f)
        ToolStripButton36.Font = New Font(ToolStripButton36.Font.Name, f)
        ' ----------------------------------
        ListView1.Font = New Font(ListView1.Font.Name, f)
        ' -------------------
    End Sub
    '----------------------------
    Public Sub checkIfOptical(ByVal drv As String)

        On Error Resume Next
        ' --------------------------
        Dim result As Integer = 0
        ' ----------------------------
        For Each drive As System.IO.DriveInfo In System.IO.DriveInfo.GetDrives()

            If LCase(Strings.Left(drive.Name, 2)) = LCase(Strings.Left(drv, 2)) Then
                If drive.DriveType = System.IO.DriveType.CDRom Then
                    result = 1
                    Exit For
                End If
            End If

        Next

10:
        ' ------------------
        Form4.isOptical.Text = result.ToString

    End Sub
    '------------
    ''' <summary>
    ''' Probes for a second monitor by placing the quick-view window right of, left of, above and
    ''' then below the primary screen, maximizing it each time. A maximized position of exactly 0,0
    ''' is taken to mean it landed on the primary screen, so the next side is tried.
    ''' </summary>
    Sub Activate2ndScreen()

        On Error Resume Next
        '-------------
        Form10.Opacity = 0
        Form10.WindowState = FormWindowState.Normal
        Form10.Icon = Me.Icon
        Form10.Show()
        '----------------------------------
        Form10.Left = My.Computer.Screen.Bounds.Width + 420
        Form10.Top = 300
        Form10.WindowState = FormWindowState.Maximized
        ' -------------------------
        If Form10.Left = 0 And Form10.Top = 0 Then
            ' The window returns to Normal first, so the new Left applies to the restored window
            ' before it is maximized again.
            Form10.WindowState = FormWindowState.Normal
            Form10.Left = 0 - 420
            Form10.WindowState = FormWindowState.Maximized
        End If
        '------------
        If Form10.Left = 0 And Form10.Top = 0 Then
            Form10.WindowState = FormWindowState.Normal
            Form10.Left = 420
            ' A negative Top probes the space above the primary screen.
            Form10.Top = 0 - 300
            Form10.WindowState = FormWindowState.Maximized
        End If
        '--------
        If Form10.Left = 0 And Form10.Top = 0 Then
            Form10.WindowState = FormWindowState.Normal
            Form10.Left = 420
            ' This probe sits 300 pixels past the primary screen's bottom edge.
            Form10.Top = My.Computer.Screen.Bounds.Height + 300
            Form10.WindowState = FormWindowState.Maximized
        End If
        ' -------------
        If Form10.Left = 0 And Form10.Top = 0 Then
            ' When all four tries end at 0,0, the window stays hidden and the second-screen flag
            ' is cleared; otherwise the window is shown where it landed.
            Form10.Hide()
            quickviewOn2ndScreen = 0
        Else
            Form10.Opacity = 1
        End If
        '----------------------
    End Sub
    '-----------------------
End Class
