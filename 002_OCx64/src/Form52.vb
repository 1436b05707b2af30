' Inserts TextBox1's text into every item name in Form29.ListView1, either in front of the name or
' just before the extension, then closes. initForm sets English captions when Form2.lang is "1"
' and copies Form64's colour when its isOn is "1".
Imports System.IO.Path

Public Class Form52
    Private Sub Form52_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
    Public Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Text = "Expand Filenames"
            Button2.Text = "Cancel"
            Label1.Text = "What do you want to do?"
            Label2.Text = "Expand with:"

            RadioButton1.Text = "Expand filenames at the beginning"
            RadioButton2.Text = "Expand filenames at the end"

        End If
        If Form64.isOn.Text = "1" Then
            BackColor = Form64.BackColor
        End If
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim o As Integer
        For o = 0 To Form29.ListView1.Items.Count - 1
            If RadioButton1.Checked = True Then
                Form29.ListView1.Items(o).Text = TextBox1.Text & Form29.ListView1.Items(o).Text
            Else
                ' d starts as the full length of the subitem 1 text, so a name without a dot gets
                ' the text inserted at that length.
                Dim d As Integer = Len(Form29.ListView1.Items(o).SubItems(1).Text)
                Dim d2 As Integer
                For d2 = Len(Form29.ListView1.Items(o).SubItems(1).Text) To 1 Step -1
                    ' The scan runs from the right, so the last dot wins; for "photo.jpg" the dot
                    ' is found at 6 and d becomes 5.
                    If Strings.Right(Strings.Left(Form29.ListView1.Items(o).SubItems(1).Text, d2), 1) = "." Then
                        d = d2 - 1
                        Exit For
                    End If
                Next d2
                ' The split point comes from subitem 1 but is applied to the item text; with both
                ' as "photo.jpg" and TextBox1 as "_x" the result is "photo_x.jpg".
                Form29.ListView1.Items(o).Text = Strings.Left(Form29.ListView1.Items(o).Text, d) & TextBox1.Text & Strings.Right(Form29.ListView1.Items(o).Text, (Len(Form29.ListView1.Items(o).Text) - d))
            End If
        Next o
        Close()
    End Sub

    Private Sub TextBox1_GotFocus(sender As Object, e As EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next
        TextBox1.SelectAll()
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        ' The helper program starts with /help32 and the call does not wait for it, so the wait
        ' cursor only covers the launch.
        Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help32", AppWinStyle.NormalFocus, False, -1)
        Cursor = Cursors.Arrow
    End Sub
End Class
