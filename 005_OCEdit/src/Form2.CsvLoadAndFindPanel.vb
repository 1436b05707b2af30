' Loads a delimited text file into DataGridView1 and opens the find, replace and go-to panel on a
' chosen tab. loadCSV reads the file once to pick the delimiter, size the columns and collect text
' for an encoding check. It then fills the grid either from a UTF-8 read of the whole file or from
' a second line-by-line pass. Afterwards it sets the window title, fonts and Delete shortcut, and
' calls convertToCSV and updateStatus. Suchen, Ersetzen and GeheZu share Panel1, Panel2,
' TabControl1 and Timer1, and differ only in the tab, buttons and text box they activate.
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports System.Threading
Imports System.Drawing.Printing

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Public Sub loadCSV(ByVal dn As String)
        ' With errors suppressed, failures are caught by clearing Err and testing Err.Number right
        ' after the calls that matter.
        On Error Resume Next

        ' When the UTF-8 default setting is 1, an unset or zero temporary flag is raised to 1, so
        ' UTF-8 reading applies unless another value is stored.
        If GetSetting("Operation Center x64 Platform", "Settings", "Editor_UTF8_as_Default", 0) = 1 Then
            If GetSetting("Operation Center x64 Platform", "Temporary", "is_UTF8", 0) = 0 Then
                SaveSetting("Operation Center x64 Platform", "Temporary", "is_UTF8", 1)
            End If
        End If

        ' A stored value of 2 is deleted, so the next read returns the default 0 and the
        ' default-encoding pass is used; otherwise isUTF8 keeps its earlier value.
        If GetSetting("Operation Center x64 Platform", "Temporary", "is_UTF8", 0) = 2 Then
            DeleteSetting("Operation Center x64 Platform", "Temporary", "is_UTF8")
        End If

        If GetSetting("Operation Center x64 Platform", "Temporary", "is_UTF8", 0) = 1 Then
            isUTF8 = 1
        End If

        ' Columns are cleared before the first pass, so the column count ends up as the largest
        ' field count of any line in this file.
        DataGridView1.Columns.Clear()

        Dim i As Integer = 0
        Dim dt As String = ","
        Dim first As Integer = 1
        Dim s As String
        Dim zS As String = ""
        Dim charCheck As String = ""

        Err.Clear()
        FileOpen(1, dn, OpenMode.Input)
        ' If the open fails, the method leaves with the grid already emptied of columns and
        ' nothing else changed.
        If Err.Number > 0 Then Exit Sub
        Do While Not EOF(1)

            i = 0
            s = LineInput(1)
            ' Text for the sequence check below is only gathered when the file is read without
            ' UTF-8.
            If isUTF8 = 0 Then charCheck += s
            ' Only the first line picks the delimiter: any semicolon in it switches from comma to
            ' semicolon, so "a;b,c" gives ";".
            If first = 1 Then
                first = 0
                For zI As Integer = 1 To Len(s)
                    If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(s, zI), 1) = ";" Then
                        dt = ";"
                    End If
                Next zI
            End If
            ' A trailing delimiter is appended so each field, including the last, ends with one;
            ' "a;b" becomes "a;b;" and counts 2 fields.
            If Microsoft.VisualBasic.Right(s, 1) <> dt Then
                s = s & dt
            End If

            For zI As Integer = 1 To Len(s)
                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(s, zI), 1) = dt Then
                    i = i + 1
                End If
            Next zI

            If i > DataGridView1.ColumnCount Then
                DataGridView1.ColumnCount = i
            End If

            For zI As Integer = 0 To i - 1
                ' Str puts a leading space before positive numbers, so Trim yields names such as
                ' "1" and "2".
                DataGridView1.Columns.Item(zI).Name = Trim(Str(zI + 1))
                DataGridView1.Columns(zI).Width = Form3.dpiMeasure.Width
            Next zI

        Loop
        FileClose(1)

        Dim check As Integer = 0
        ' Each sequence in this list sets check to 1 if it appears anywhere in the collected text.
        If InStr(charCheck, "Ã¤") > 0 Then check = 1
        If InStr(charCheck, "Ã¶") > 0 Then check = 1
        If InStr(charCheck, "Ã¼") > 0 Then check = 1
        If InStr(charCheck, "Ã„") > 0 Then check = 1
        If InStr(charCheck, "Ã–") > 0 Then check = 1 'possible, if convert table from csv to ascii'
        If InStr(charCheck, "Ãœ") > 0 Then check = 1
        If InStr(charCheck, "ÃŸ") > 0 Then check = 1
        If InStr(charCheck, "Ã¡") > 0 Then check = 1
        If InStr(charCheck, "Ã¢") > 0 Then check = 1
        If InStr(charCheck, "Ã©") > 0 Then check = 1
        If InStr(charCheck, "Ãª") > 0 Then check = 1
        If InStr(charCheck, "Ã¨") > 0 Then check = 1
        If InStr(charCheck, "Ã­") > 0 Then check = 1
        If InStr(charCheck, "Ã®") > 0 Then check = 1
        If InStr(charCheck, "Ã¬") > 0 Then check = 1
        If InStr(charCheck, "Ã³") > 0 Then check = 1
        If InStr(charCheck, "Ã´") > 0 Then check = 1
        If InStr(charCheck, "Ã²") > 0 Then check = 1
        If InStr(charCheck, "Ãº") > 0 Then check = 1
        If InStr(charCheck, "Ã»") > 0 Then check = 1
        If InStr(charCheck, "Ã¹") > 0 Then check = 1

        If InStr(charCheck, "Ã‚") > 0 Then check = 1
        If InStr(charCheck, "Ã€") > 0 Then check = 1
        If InStr(charCheck, "Ã‰") > 0 Then check = 1
        If InStr(charCheck, "ÃŠ") > 0 Then check = 1
        If InStr(charCheck, "Ãˆ") > 0 Then check = 1
        If InStr(charCheck, "ÃŽ") > 0 Then check = 1
        If InStr(charCheck, "ÃŒ") > 0 Then check = 1
        If InStr(charCheck, "Ã’") > 0 Then check = 1
        If InStr(charCheck, "Ãš") > 0 Then check = 1
        If InStr(charCheck, "Ã›") > 0 Then check = 1
        If InStr(charCheck, "Ã™") > 0 Then check = 1

        If InStr(charCheck, "â€ž") > 0 Then check = 1
        If InStr(charCheck, "â€œ") > 0 Then check = 1
        If InStr(charCheck, "â€") > 0 Then check = 1
        If InStr(charCheck, "â€¢") > 0 Then check = 1
        If InStr(charCheck, "â‚¬") > 0 Then check = 1
        If InStr(charCheck, "â€" & Chr(147)) > 0 Then check = 1

        GoTo 9
9:
        ' u8Label is shown only when a listed sequence was found and the file was not already
        ' being read as UTF-8.
        If (check = 1) And (isUTF8 = 0) Then u8Label.Visible = True

        Dim hasError As Integer = 0
        Dim gridRow As Integer = 0
        If isUTF8 = 1 Then
            Err.Clear()
            ' The whole file is read as UTF-8 and split on LF, and the CR removed below lets both
            ' LF and CRLF line endings produce the same rows.
            Dim allText As String = My.Computer.FileSystem.ReadAllText(dn, System.Text.Encoding.UTF8)
            Dim iArr() As String = allText.Split(vbLf)
            If Err.Number > 0 Then hasError = 1
            For coz = 0 To iArr.Length - 1
                i = 0
                iArr(coz) = iArr(coz).Replace(vbCr, "")
                ' Empty lines are skipped and do not advance gridRow, so grid rows stay contiguous.
                If iArr(coz) = "" Then
                Else
                    If Microsoft.VisualBasic.Right(iArr(coz), 1) <> dt Then
                        iArr(coz) = iArr(coz) & dt
                    End If

                    DataGridView1.Rows.Add()

                    ' Characters gather in zS until a delimiter, which writes zS into column i of
                    ' the current row; quote characters get no special treatment, so a delimiter
                    ' inside quotes still ends a field.
                    For zI As Integer = 1 To Len(iArr(coz))
                        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(iArr(coz), zI), 1) = dt Then
                            DataGridView1.CurrentCell = DataGridView1(i, gridRow)
                            DataGridView1.CurrentCell.Value = zS
                            zS = ""
                            i = i + 1
                        Else
                            zS = zS & Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(iArr(coz), zI), 1)
                        End If
                    Next zI

                    ' ColumnCount only grows, so rows with fewer fields leave their trailing cells
                    ' empty.
                    If i > DataGridView1.ColumnCount Then
                        DataGridView1.ColumnCount = i
                    End If

                    For zI As Integer = 0 To i - 1
                        DataGridView1.Columns.Item(zI).Name = Trim(Str(zI + 1))
                        DataGridView1.Columns(zI).Width = Form3.dpiMeasure.Width
                    Next zI
                    gridRow = gridRow + 1
                End If
30:
            Next coz
            ' Selects the second save-dialog filter after a UTF-8 load, then jumps past the
            ' default-encoding pass.
            SaveFileDialog1.FilterIndex = 2
            GoTo 20
        End If

        FileOpen(1, dn, OpenMode.Input)
        Do While Not EOF(1)

            i = 0
            Err.Clear()
            s = LineInput(1)
            ' A read error marks hasError for the message at the end but does not stop the loop.
            If Err.Number > 0 Then hasError = 1
            If s = "" Then
            Else
                If Microsoft.VisualBasic.Right(s, 1) <> dt Then
                    s = s & dt
                End If

                DataGridView1.Rows.Add()

                For zI As Integer = 1 To Len(s)
                    If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(s, zI), 1) = dt Then
                        DataGridView1.CurrentCell = DataGridView1(i, gridRow)
                        DataGridView1.CurrentCell.Value = zS
                        zS = ""
                        i = i + 1
                    Else
                        zS = zS & Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(s, zI), 1)
                    End If
                Next zI

                If i > DataGridView1.ColumnCount Then
                    DataGridView1.ColumnCount = i
                End If

                For zI As Integer = 0 To i - 1
                    DataGridView1.Columns.Item(zI).Name = Trim(Str(zI + 1))
                    DataGridView1.Columns(zI).Width = Form3.dpiMeasure.Width
                Next zI
                gridRow = gridRow + 1
            End If
25:
        Loop
        FileClose(1)

20:

        ' Moves the current cell back to the top-left after filling, which moved it cell by cell.
        DataGridView1.CurrentCell = DataGridView1(0, 0)

        DataGridView1.Visible = True

        DataGridView1.BringToFront()

        dateiName = dn

        If Form3.lang.Text = "1" Then
            ' Dir returns just the file name; Form3.lang.Text "1" chooses English suffixes,
            ' otherwise German ones, each for view or edit mode.
            If isViewOnly = 1 Then Me.Text = Dir(dateiName, FileAttribute.Normal + FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.System) & " – View" Else Me.Text = Dir(dateiName, FileAttribute.Normal + FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.System) & " – Edit"
        Else
            If isViewOnly = 1 Then Me.Text = Dir(dateiName, FileAttribute.Normal + FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.System) & " – Betrachten" Else Me.Text = Dir(dateiName, FileAttribute.Normal + FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.System) & " – Bearbeiten"
        End If

        ' Both editors use a font one point larger than the menu item font.
        RichTextBox1.Font = New Font(RichTextBox1.Font.Name, SeitenbreiteBegrenzenToolStripMenuItem.Font.Size + 1)
        DataGridView1.Font = New Font(DataGridView1.Font.Name, SeitenbreiteBegrenzenToolStripMenuItem.Font.Size + 1)

        convertToCSV()

        ' The Delete key is bound to this menu item once a table is loaded.
        LöschenToolStripMenuItem1.ShortcutKeys = Keys.Delete

        updateStatus()

        ' One message reports any read error after the grid has been shown with whatever was read.
        If hasError = 1 Then
            If Form3.lang.Text = "1" Then
                MsgBox("An error occurred while reading the file.", vbCritical, "Error")
            Else
                MsgBox("Beim Lesen der Datei trat ein Fehler auf.", vbCritical, "Fehler")
            End If
        End If
    End Sub
    Sub Suchen()
        On Error Resume Next
        hideMenus()
        ' Panel2 is raised first and Panel1 second, so Panel1 ends on top.
        Panel2.BringToFront()
        Panel1.BringToFront()
        Panel2.Visible = True
        ' Opens the first tab and makes Enter and Escape trigger Button1 and Button2.
        TabControl1.SelectedTab = TabControl1.TabPages(0)
        CancelButton = Button2
        AcceptButton = Button1
        TextBox1.Focus()
        ' Turning the timer off and on restarts its interval.
        Timer1.Enabled = False
        Timer1.Enabled = True
    End Sub
    Sub Ersetzen()
        On Error Resume Next
        ' Replace is not offered in view-only or CSV mode.
        If (isViewOnly = 1) Or (isCSV = 1) Then Exit Sub
        hideMenus()
        Panel2.BringToFront()
        Panel1.BringToFront()
        Panel2.Visible = True
        TabControl1.SelectedTab = TabControl1.TabPages(1)
        CancelButton = Button8
        AcceptButton = Button9
        TextBox2.Focus()
        confirm.Visible = False
        Timer1.Enabled = False
        Timer1.Enabled = True
    End Sub
    Sub GeheZu()
        On Error Resume Next
        hideMenus()
        Panel2.BringToFront()
        Panel1.BringToFront()
        Panel2.Visible = True
        ' In view-only or CSV mode the go-to controls are on tab index 1 rather than 2.
        If (isViewOnly = 1) Or (isCSV = 1) Then
            TabControl1.SelectedTab = TabControl1.TabPages(1)
        Else
            TabControl1.SelectedTab = TabControl1.TabPages(2)
        End If
        CancelButton = Button5
        AcceptButton = Button6
        TextBox4.Focus()
        Timer1.Enabled = False
        Timer1.Enabled = True
    End Sub
End Class
