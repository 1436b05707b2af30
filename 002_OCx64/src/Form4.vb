''' <summary>
''' Select Group / Unselect Group. Form1.GruppeAuswählen and GruppenauswahlAufheben set the title,
''' place the dialog over the active pane and prefill TextBox1 with the last mask. Ok selects (or
''' unselects) every item of the active pane whose name matches the wildcard mask; several masks
''' may be given, separated by ";". The mask is kept through Form1.setMaskSlot.
''' </summary>
Public Class Form4

    ''' <summary>
    ''' The list view of the active pane (Form2.Fenster "2" = right pane).
    ''' </summary>
    Function activeList() As ListView
        If Form2.Fenster.Text = "2" Then Return Form1.ListView2
        Return Form1.ListView1
    End Function

    ''' <summary>
    ''' True when the name matches one of the masks. ".." never matches.
    ''' </summary>
    Function passt(name As String, mask As String) As Boolean
        On Error Resume Next
        If name = ".." Then Return False
        For Each m As String In Split(mask, ";")
            m = Trim(m)
            If m = "" Then Continue For
            ' "*.*" also stands for names without a dot, as it does in a file dialog.
            If m = "*.*" Then Return True
            If LCase(name) Like LCase(m) Then Return True
        Next
        Return False
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim auswahl As Boolean = Not (Me.Text = "Gruppenauswahl aufheben" Or Me.Text = "Unselect Group")
        Dim lv As ListView = activeList()
        lv.BeginUpdate()
        For Each it As ListViewItem In lv.Items
            If passt(it.Text, TextBox1.Text) Then it.Selected = auswahl
        Next
        lv.EndUpdate()
        Form1.setMaskSlot(TextBox1.Text)
        Me.Close()
        lv.Focus()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

    ''' <summary>
    ''' A prefilled or changed mask is counted after a short pause, so Label2 tells how many
    ''' objects it matches before Ok is pressed.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        On Error Resume Next
        Timer1.Enabled = False
        If TextBox1.Text <> "" Then Timer1.Enabled = True
        Button1.Enabled = (TextBox1.Text <> "")
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        Dim n As Integer = 0
        For Each it As ListViewItem In activeList().Items
            If passt(it.Text, TextBox1.Text) Then n += 1
        Next
        If Form2.lang.Text = "1" Then
            Label2.Text = n.ToString & IIf(n = 1, " object matches the mask.", " objects match the mask.")
        Else
            Label2.Text = n.ToString & IIf(n = 1, " Objekt entspricht der Maske.", " Objekte entsprechen der Maske.")
        End If
    End Sub

    ''' <summary>
    ''' Focus goes to the mask once the dialog shows, with the text selected so typing replaces it.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
        TextBox1.Focus()
        TextBox1.SelectAll()
    End Sub

    Private Sub Form4_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        If Form64.isOn.Text = "1" Then
            Me.BackColor = Form64.BackColor
        End If
    End Sub

End Class
