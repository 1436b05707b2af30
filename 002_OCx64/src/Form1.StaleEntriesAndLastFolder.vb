' Keeps two hidden index files in the folder shown by Form2 in step with that folder's contents,
' and bolds the last visited subfolder in the file list. Form2.Fenster decides whether Location_b
' and ListView2 or Location and ListView1 are used. trimDescr and trimCateg each first scan their
' index for an entry that no longer exists as a file or folder. Only when one is found do they
' copy the surviving entries to a temporary .oc_ file, which then replaces the original.
' setLastFolder reads oldLoc or oldLoc_b, may reset it, and bolds the child folder that leads
' toward it.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Declarations"

#End Region

    ''' <summary>
    ''' Descriptions.oc holds two lines per entry: a name relative to loc, then its description. The
    ''' name alone decides whether the pair is kept.
    ''' </summary>
    Sub trimDescr()

        On Error Resume Next
        Dim q As Integer = 0
        Dim loc As String = ""

        ' loc is joined directly to file names, so it must end with a path separator for these
        ' paths to resolve.
        If Form2.Fenster.Text = "2" Then
            loc = Form2.Location_b.Text
        Else
            loc = Form2.Location.Text
        End If

        FileOpen(1, loc & "Descriptions.oc", OpenMode.Input)

        Dim a As String
        Dim b As String
        While EOF(1) = False
            a = LineInput(1)
            ' Both lines are read on every pass so the loop stays aligned on name and description
            ' pairs.
            b = LineInput(1)
            If File.Exists(loc & a) Or Directory.Exists(loc & a) = True Then
            Else
                q = 1
                Exit While
            End If
        End While

        FileClose(1)

        ' The rewrite runs only when the first pass found a missing entry, so an up-to-date index
        ' is left untouched.
        If q = 1 Then
            FileOpen(1, loc & "Descriptions.oc", OpenMode.Input)
            FileOpen(2, loc & "Descriptions.oc_", OpenMode.Output)
            While EOF(1) = False
                a = LineInput(1)
                b = LineInput(1)
                If File.Exists(loc & a) Or Directory.Exists(loc & a) = True Then
                    PrintLine(2, a)
                    PrintLine(2, b)
                End If
            End While
            FileClose(2)
            FileClose(1)
            ' The original is deleted only once the temporary file exists. If no entry survived,
            ' the empty temporary file is removed too and no index remains.
            If File.Exists(loc & "Descriptions.oc_") = True Then
                SetAttr(loc & "Descriptions.oc", FileAttribute.Normal)
                File.Delete(loc & "Descriptions.oc")
                If FileLen(loc & "Descriptions.oc_") = 0 Then
                    File.Delete(loc & "Descriptions.oc_")
                Else
                    File.Move(loc & "Descriptions.oc_", loc & "Descriptions.oc")
                    ' The rebuilt index is hidden again, because the original's attributes were
                    ' reset to Normal before it was deleted.
                    SetAttr(loc & "Descriptions.oc", FileAttribute.Hidden)
                End If
            End If

        End If


    End Sub

    ''' <summary>
    ''' Categorization.oc holds one line per entry: the name relative to loc followed by one
    ''' trailing character, which is dropped before the existence check. For example, "Photos3" is
    ''' checked as loc &amp; "Photos".
    ''' </summary>
    Sub trimCateg()

        On Error Resume Next

        Dim q As Integer = 0
        Dim loc As String = ""

        If Form2.Fenster.Text = "2" Then
            loc = Form2.Location_b.Text
        Else
            loc = Form2.Location.Text
        End If

        ' Clearing Err lets both loops stop at once if opening the index failed, such as when no
        ' index exists yet.
        Err.Clear()
        FileOpen(1, loc & "Categorization.oc", OpenMode.Input)

        Dim a As String
        While Err.Number = 0 AndAlso EOF(1) = False
            a = LineInput(1)
            If File.Exists(loc & Strings.Left(a, Len(a) - 1)) Or Directory.Exists(loc & Strings.Left(a, Len(a) - 1)) = True Then
            Else
                q = 1
                Exit While
            End If
        End While

        FileClose(1)

        If q = 1 Then
            FileOpen(1, loc & "Categorization.oc", OpenMode.Input)
            FileOpen(2, loc & "Categorization.oc_", OpenMode.Output)
            While Err.Number = 0 AndAlso EOF(1) = False
                a = LineInput(1)
                If File.Exists(loc & Strings.Left(a, Len(a) - 1)) Or Directory.Exists(loc & Strings.Left(a, Len(a) - 1)) = True Then
                    PrintLine(2, a)
                End If
            End While
            FileClose(2)
            FileClose(1)
            If File.Exists(loc & "Categorization.oc_") = True Then
                SetAttr(loc & "Categorization.oc", FileAttribute.Normal)
                File.Delete(loc & "Categorization.oc")
                If FileLen(loc & "Categorization.oc_") = 0 Then
                    File.Delete(loc & "Categorization.oc_")
                Else
                    File.Move(loc & "Categorization.oc_", loc & "Categorization.oc")
                    SetAttr(loc & "Categorization.oc", FileAttribute.Hidden)
                End If
            End If

        End If

    End Sub


    Sub setLastFolder()

        Dim p As Object

        On Error Resume Next
        If showOldLoc = 0 Then Exit Sub

        ' When the remembered location no longer lies below the current one, it is reset to the
        ' current location. The later search then finds no child folder, so nothing is marked.
        If Form2.Fenster.Text = "2" Then
            If Strings.Left(oldLoc_b, Len(Form2.Location_b.Text)) = Form2.Location_b.Text Then
            Else
                oldLoc_b = Form2.Location_b.Text
            End If
        Else
            If Strings.Left(oldLoc, Len(Form2.Location.Text)) = Form2.Location.Text Then
            Else
                oldLoc = Form2.Location.Text
            End If
        End If

        Dim fenster As String = ""

        If Form2.Fenster.Text = "2" Then
            fenster = oldLoc_b
        Else
            fenster = oldLoc
        End If


        Dim q As Integer = 0
        Dim a As String = ""

        If Form2.Fenster.Text = "2" Then
            q = Len(Form2.Location_b.Text)
        Else
            q = Len(Form2.Location.Text)
        End If

        Dim r As Integer = q
        ' Finds the first backslash after the current location in the remembered path. For
        ' example, location "C:\Data\" (length 8) and remembered "C:\Data\Pics\2020\" give q = 13.
        For p = q + 1 To Len(fenster)
            If Strings.Right(Strings.Left(fenster, p), 1) = "\" Then
                q = p
                Exit For
            End If
        Next

        ' No child folder below the current location, so nothing to mark.
        If q = r Then Exit Sub

        fenster = Strings.Left(fenster, q)

        ' Walks back from just before that backslash to the previous one to cut out the child
        ' folder name. In the example, the backslash at position 8 leaves "Pics\", which becomes
        ' "Pics".
        For p = q - 1 To 1 Step -1
            If Strings.Right(Strings.Left(fenster, p), 1) = "\" Then
                Strings.Left(fenster, p)
                a = Strings.Right(fenster, Len(fenster) - p)
                a = a.Replace("\", "")
                Exit For
            End If
        Next

        If a = "" Then Exit Sub

        ' Only the first item whose text equals the name is bolded, keeping the list's own font
        ' family and size.
        If Form2.Fenster.Text = "2" Then
            For p = 0 To ListView2.Items.Count - 1
                If ListView2.Items(p).Text = a Then
                    ListView2.Items(p).font = New System.Drawing.Font(ListView2.Font.Name, ListView2.Font.Size, FontStyle.Bold)
                    Exit For

                End If
            Next

        Else
            For p = 0 To ListView1.Items.Count - 1
                If ListView1.Items(p).Text = a Then
                    ListView1.Items(p).font = New System.Drawing.Font(ListView1.Font.Name, ListView1.Font.Size, FontStyle.Bold)
                    Exit For

                End If
            Next

        End If

    End Sub


End Class
