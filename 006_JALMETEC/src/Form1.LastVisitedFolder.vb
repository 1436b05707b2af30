' When the "Show_last_visited_Folder" setting is on, bolds the entry in the current folder listing
' that leads back toward the previously visited deeper path. If Form3.Fenster.Text is "2", the
' server pane is used (locationServer, oldLoc_b, ListView2); otherwise the local pane is used
' (locationLocal, oldLoc, ListView1). The remembered path is replaced only when it does not start
' with the current location, so moving upward keeps it.
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports System.IO.Compression
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Sub setLastOpenedFolder()
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_last_visited_Folder", 0) = 0 Then Exit Sub
        If Form3.Fenster.Text = "2" Then
            ' Server paths are stored with backslashes so that the same parsing works for both
            ' panes.
            If Strings.Left(oldLoc_b, Len(Form3.locationServer.Text)) = Form3.locationServer.Text.Replace("/", "\") Then
                GoTo es_weiter
            Else
                oldLoc_b = Form3.locationServer.Text.Replace("/", "\")
            End If

        Else
            If Strings.Left(oldLoc, Len(Form3.locationLocal.Text)) = Form3.locationLocal.Text Then
                GoTo es_weiter
            Else
                oldLoc = Form3.locationLocal.Text
            End If
        End If

es_weiter:

        Dim lo As String = ""
        If Form3.Fenster.Text = "2" Then
            lo = oldLoc_b
        Else
            lo = oldLoc
        End If

        Dim diff1 As Integer = 0

        Dim lastFolder As String = ""

        Dim d As Object

        If Form3.Fenster.Text = "2" Then
            diff1 = Len(Form3.locationServer.Text)
        Else
            diff1 = Len(Form3.locationLocal.Text)
        End If
        ' There is nothing to mark when the remembered path does not reach below the current
        ' location.
        If Len(lo) <= diff1 Then Exit Sub

        ' Cut the remembered path at the first backslash after the current location. For example,
        ' current "C:\A\" and remembered "C:\A\B\C\" give "C:\A\B\".
        For d = diff1 + 1 To Len(lo)
            If Strings.Right(Strings.Left(lo, d), 1) = "\" Then
                diff1 = d
                Exit For
            End If
        Next
        lo = Strings.Left(lo, diff1)


        ' Walk back to the previous backslash. The segment after it, "B" in the example, is the
        ' child folder name.
        For d = diff1 - 1 To 1 Step -1
            If Strings.Right(Strings.Left(lo, d), 1) = "\" Then
                Strings.Left(lo, d)
                lastFolder = Strings.Right(lo, Len(lo) - d)
                lastFolder = lastFolder.Replace("\", "")
                Exit For
            End If
        Next


        If lastFolder = "" Then Exit Sub


        If Form3.Fenster.Text = "2" Then

            ' Only the first item with that name is bolded.
            For d = 0 To ListView2.Items.Count - 1
                If ListView2.Items.Item(d).Text = lastFolder Then
                    ListView2.Items.Item(d).font = New Font(ListView2.Font.Name, ListView2.Font.Size, FontStyle.Bold)
                    Exit For
                End If
            Next

        Else

            For d = 0 To ListView1.Items.Count - 1
                If ListView1.Items.Item(d).Text = lastFolder Then
                    ListView1.Items.Item(d).font = New Font(ListView1.Font.Name, ListView1.Font.Size, FontStyle.Bold)
                    Exit For
                End If
            Next


        End If

    End Sub
End Class
