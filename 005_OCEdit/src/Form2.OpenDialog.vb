' Shows an open-file dialog with English or German text and records any encoding choice in
' application settings. The selected file is then either loaded into this window or opened in a
' new editor process. When the file is loaded here and is not .txt, .rtf or .csv, syntax
' highlighting may be switched on.
Imports System.CodeDom.Compiler
Imports System.Threading

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Public Sub Öffnen()
        ' Any failing step is skipped silently, so a dialog or load error leaves the method
        ' running rather than throwing.
        On Error Resume Next
        hideMenus()
        ' Clearing the name keeps the dialog from preselecting the previously opened file.
        OpenFileDialog1.FileName = ""
        ' A language value of "1" selects the English strings; any other value, including empty,
        ' selects German.
        If Form3.lang.Text = "1" Then
            OpenFileDialog1.Filter = "Supported Formats|*.txt;*.rtf;*.docx;*.odt;*.csv|Text Files (*.txt)|*.txt|Text Files UTF-8 encoded (*.txt)|*.txt|Richtext Documents (*.rtf)|*.rtf|Word Documents (*.docx)|*.docx|OpenDocument Text (*.odt)|*.odt|CSV Files (*.csv)|*.csv|CSV Files UTF-8 encoded (*.csv)|*.csv|All Files (*.*)|*.*"
        Else
            OpenFileDialog1.Filter = "Unterstützte Formate|*.txt;*.rtf;*.docx;*.odt;*.csv|Textdateien (*.txt)|*.txt|Textdateien UTF-8-codiert (*.txt)|*.txt|Richtext-Dokumente (*.rtf)|*.rtf|Word-Dokumente (*.docx)|*.docx|OpenDocument-Text (*.odt)|*.odt|CSV-Dateien (*.csv)|*.csv|CSV-Dateien UTF-8-codiert (*.csv)|*.csv|Alle Dateien (*.*)|*.*"
        End If
        If Form3.lang.Text = "1" Then
            OpenFileDialog1.Title = "Open"
        Else
            OpenFileDialog1.Title = "Öffnen"
        End If
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' FilterIndex is 1-based, so 3 and 8 are the two UTF-8 entries (text and CSV), which
            ' store 1 under Temporary/is_UTF8.
            If OpenFileDialog1.FilterIndex = 3 Or OpenFileDialog1.FilterIndex = 8 Then
                SaveSetting("Operation Center x64 Platform", "Temporary", "is_UTF8", 1)
            End If

            ' With UTF-8 as the default, the plain Text Files (2) and CSV Files (7) entries store
            ' 2 instead.
            If GetSetting("Operation Center x64 Platform", "Settings", "Editor_UTF8_as_Default", 0) = 1 Then
                If OpenFileDialog1.FilterIndex = 2 Then
                    SaveSetting("Operation Center x64 Platform", "Temporary", "is_UTF8", 2)
                End If

                If OpenFileDialog1.FilterIndex = 7 Then
                    SaveSetting("Operation Center x64 Platform", "Temporary", "is_UTF8", 2)
                End If
            End If

            If freshWindow = 1 Then
                Me.Cursor = Cursors.WaitCursor
                loadAtStart(OpenFileDialog1.FileName)
                Me.Cursor = Cursors.Arrow
                ' Only the last four characters of dateiName are compared, lowercased, so
                ' "Notes.TXT" returns here before highlighting is considered.
                If LCase(Strings.Right(dateiName, 4)) = ".txt" Or LCase(Strings.Right(dateiName, 4)) = ".rtf" Or LCase(Strings.Right(dateiName, 4)) = ".csv" Then
                    Exit Sub
                End If

                If GetSetting("Operation Center x64 Platform", "Settings", "Editor_Syntaxhervorhebung", 0) = 1 Then
                    SyntaxHervorhebungToolStripButton.Checked = True
                    Timer6.Enabled = True
                End If

            ElseIf isViewOnly = 1 Then
                ' The "/v" is appended directly to the path with no space, giving for example
                ' "C:\a.txt/v".
                Shell(My.Application.Info.DirectoryPath & "\OCEdit.exe " & OpenFileDialog1.FileName & "/v", AppWinStyle.NormalFocus)
            Else
                Shell(My.Application.Info.DirectoryPath & "\OCEdit.exe " & OpenFileDialog1.FileName, AppWinStyle.NormalFocus)
            End If
        End If

    End Sub

End Class
