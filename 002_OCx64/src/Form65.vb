''' <summary>
''' Intro shown once at the first start (Form1.Timer6, Settings/Show_Intro).
''' </summary>
Public Class Form65

    ''' <summary>
    ''' Form2.lang "1" replaces the title, heading and text with English. Otherwise only Label2 is
    ''' set, to German, and the title and Label1 keep their designer values.
    ''' </summary>
    Private Sub Form65_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Me.Text = "Welcome"
            Label1.Text = "Welcome to Operation Center"
            Label2.Text = "Operation Center shows two file windows side by side. Select files in one window and copy or move them to the other with the toolbar, the context menu or by dragging." & vbCrLf & vbCrLf & "The bookmarks and applications bar, tabs, quick view and the tools in the menus help with everyday work. Press F1 at any time to open the help."
        Else
            Label2.Text = "Operation Center zeigt zwei Dateifenster nebeneinander. Wählen Sie Dateien in einem Fenster aus und kopieren oder verschieben Sie sie über die Symbolleiste, das Kontextmenü oder per Ziehen in das andere." & vbCrLf & vbCrLf & "Die Leiste für Lesezeichen und Anwendungen, Registerkarten, die Schnellansicht und die Werkzeuge in den Menüs helfen bei der täglichen Arbeit. Mit F1 öffnen Sie jederzeit die Hilfe."
        End If
        ' With Form64.isOn "1", the form takes Form64's background colour.
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Me.Close()
    End Sub

End Class
