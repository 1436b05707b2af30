''' <summary>
''' Storage usage of a drive (/speicherbelegung&lt;L&gt;): Form3's scan with Action 4 fills the bars,
''' the category lines and the text.
''' </summary>
Public Class Form11
    ''' <summary>
    ''' The folder to analyse, the drive of the command line or the system drive.
    ''' </summary>
    Public drivePath As String = ""

    Private Sub Form11_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then Me.Text = "Storage Usage"
        If Form60.isOn.Text = "1" Then Me.BackColor = Form60.BackColor
        If drivePath = "" Then
            If Len(Command()) > 17 Then
                drivePath = UCase(Strings.Right(Command(), 1)) & ":\"
            Else
                drivePath = IO.Path.GetPathRoot(Environment.SystemDirectory)
            End If
        End If
        Me.Text = Me.Text & " – " & drivePath
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        startScan()
    End Sub

    Public Sub startScan()
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' Form3 appends its figures to these captions.
        If Form1.lang.Text = "1" Then
            Label6.Text = "Documents:" : Label7.Text = "Images:" : Label8.Text = "Music:"
            Label9.Text = "Videos:" : Label10.Text = "Other:" : Label5.Text = "Free:"
        Else
            Label6.Text = "Dokumente:" : Label7.Text = "Bilder:" : Label8.Text = "Musik:"
            Label9.Text = "Videos:" : Label10.Text = "Sonstige:" : Label5.Text = "Frei:"
        End If
        Form3.Close()
        Form3.Action.Text = "4"
        Form3.dirPath.Text = drivePath
        Form3.txtSearchSpec.Text = "*.*"
        Form3.cmdSearch_Click(Me, EventArgs.Empty)
        Do
            My.Application.DoEvents()
        Loop Until Form3.GoOn.Text = "1"
        Label3.Text = ""
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Form11_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        Form3.CancelSearch.Text = "1"
    End Sub
End Class
