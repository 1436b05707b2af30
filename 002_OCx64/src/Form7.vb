''' <summary>
''' Delete confirmation. Form1.Löschen fills Form2.DateiOps, Form2.DateiOpsZielpfad and Label1
''' ("... wird gelöscht."), shows LinkLabel1 for several objects and opens this dialog. Yes starts
''' the delete progress dialog Form6.
''' </summary>
Public Class Form7

    ''' <summary>
    ''' Undoes what LinkLabel1_LinkClicked changed: it hides and empties the list and cuts the
    ''' client height back to 150, so the list area is out of view again.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        ListBox1.Visible = False
        ListBox1.Items.Clear()
        Me.ClientSize = New Size(Me.ClientSize.Width, 150)
        ' Only "1" sets the button and link captions in English; otherwise only the title is set,
        ' and the rest keeps its designer text.
        If Form2.lang.Text = "1" Then
            Me.Text = "Delete"
            Button1.Text = "Yes"
            Button2.Text = "No"
            LinkLabel1.Text = "Show list"
        Else
            Me.Text = "Löschen"
        End If
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
        End If
    End Sub

    ''' <summary>
    ''' Closes this dialog, then sets Form6's captions before Form6.initForm and the modal
    ''' ShowDialog. Cancel on Form6.Button2 is set only in English.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        LinkLabel1.Visible = False
        Me.Close()
        If Form2.lang.Text = "1" Then
            Form6.Text = "Delete"
            Form6.Label1.Text = "Deleting is being prepared..."
            Form6.Button2.Text = "Cancel"
        Else
            Form6.Text = "Löschen"
            Form6.Label1.Text = "Löschen wird vorbereitet..."
        End If
        Form6.initForm()
        Form6.ShowDialog()
    End Sub

    ''' <summary>
    ''' No only hides the link and closes; Form2.DateiOps is left as it is.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        LinkLabel1.Visible = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows the objects of Form2.DateiOps below the question.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        ' Clearing first keeps the copied ToString texts from being added twice.
        ListBox1.Items.Clear()
        For Each it As Object In Form2.DateiOps.Items
            ListBox1.Items.Add(it.ToString)
        Next
        ListBox1.Visible = True
        ' The client height grows to the list's bottom plus a 12 px margin; a list bottom at 300
        ' gives 312. Hiding the link stops a second expansion.
        Me.ClientSize = New Size(Me.ClientSize.Width, ListBox1.Bottom + 12)
        LinkLabel1.Visible = False
    End Sub

End Class
