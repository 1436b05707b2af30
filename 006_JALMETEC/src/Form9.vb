''' <summary>
''' Lets the user pick entries of the active pane from a check list. Button2 replaces that pane's
''' selection with the checked names, and Button1 closes without a change. initForm restores the
''' last saved size and takes the local pane's colours and font. Resize keeps the buttons
''' right-aligned and stores each new size.
''' </summary>
Public Class Form9

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        Me.Close()

    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        Dim anzeige As Integer
        ' Fenster "2" picks the server pane (ListView2), any other value the local pane
        ' (ListView1); clearing first leaves only checked names selected.
        If Form3.Fenster.Text = "2" Then
            For anzeige = 0 To Form1.ListView2.items.count - 1
                Form1.ListView2.items(anzeige).selected = False
            Next anzeige
        Else
            For anzeige = 0 To Form1.ListView1.items.count - 1
                Form1.ListView1.items(anzeige).selected = False
            Next anzeige

        End If


        ' Each checked entry is compared by its whole text with every item, so a name no longer
        ' listed selects nothing.
        For anzeige = 0 To CheckedListBox1.CheckedItems.Count - 1
            If Form3.Fenster.Text = "2" Then
                For txxtanzeige = 0 To Form1.ListView2.items.count - 1
                    If CheckedListBox1.CheckedItems(anzeige).ToString = Form1.ListView2.Items(txxtanzeige).Text Then
                        Form1.ListView2.Items(txxtanzeige).Selected = True
                    End If
                Next txxtanzeige

            Else
                For txxtanzeige = 0 To Form1.ListView1.items.count - 1
                    If CheckedListBox1.CheckedItems(anzeige).ToString = Form1.ListView1.Items(txxtanzeige).Text Then
                        Form1.ListView1.Items(txxtanzeige).Selected = True
                    End If
                Next txxtanzeige



            End If

        Next anzeige


        Me.Close()


    End Sub

    Public Sub initForm()
        On Error Resume Next


        ' An absent width setting reads as 0, so the designer size stays until Resize has stored
        ' one.
        If GetSetting("Operation Center x64 Platform", "Settings", "Simplified_Width", 0) = 0 Then
        Else
            Me.Width = GetSetting("Operation Center x64 Platform", "Settings", "Simplified_Width", "")
            Me.Height = GetSetting("Operation Center x64 Platform", "Settings", "Simplified_Height", "")
        End If

        Me.BackColor = Form1.ListView1.BackColor
        CheckedListBox1.BackColor = Form1.ListView1.BackColor
        CheckedListBox1.ForeColor = Form1.ListView1.ForeColor
        CheckedListBox1.Font = Form1.ListView1.Font


        If Form3.lang.Text = "1" Then
            Me.Text = "Simplified Selection"

            Button1.Text = "Cancel"

        End If
    End Sub
    Private Sub Form9_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next

        If Form10.isOn.Text = "1" Then
            Me.BackColor = Form10.BackColor

        End If

        ' Places the buttons for the starting size.
        Form9_Resize(Me, e)

    End Sub

    Private Sub Form9_Resize(sender As Object, e As System.EventArgs) Handles MyBase.Resize
        On Error Resume Next

        Button1.Left = Panel1.Width - Button1.Width
        ' The gap is Button1.Top / 1.25 truncated, e.g. a top of 12 gives 9.6, so 9 pixels.
        Button2.Left = Button1.Left - Button2.Width - Fix(Button1.top / 1.25)
        SaveSetting("Operation Center x64 Platform", "Settings", "Simplified_Width", Me.Width)
        SaveSetting("Operation Center x64 Platform", "Settings", "Simplified_Height", Me.Height)


    End Sub
End Class
