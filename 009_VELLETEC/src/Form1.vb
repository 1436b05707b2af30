' Cleans up when the main form closes: it tells Form3 to quit, deletes a temporary batch file from
' the user work folder, removes the per-user autostart entry unless CheckBox1 is checked, and then
' exits the application once. Each cleanup step may fail without stopping the ones after it.
Imports System.Drawing.Printing

Imports System.Security
Imports System.Security.Principal
Imports System.Drawing.Imaging

Imports System.Runtime.InteropServices.Marshal
Imports System.Drawing.Drawing2D


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Read only at closing: when unchecked, the autostart registry value is removed.
    ''' </summary>
    Friend WithEvents CheckBox1 As CheckBox

    Friend WithEvents Sym2 As PictureBox

    Friend WithEvents Sym1 As PictureBox

    Friend WithEvents LinkLabel34 As LinkLabel
    Friend WithEvents PictureBox6 As PictureBox
    Friend WithEvents digitalUhr As Label
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents StoppuhrToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripSeparator
    Friend WithEvents DatumUndUhrzeitÄndernToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LinkLabel29 As LinkLabel
    Friend WithEvents Timer16 As Timer
    Friend WithEvents Timer17 As Timer
    Friend WithEvents LinkLabel32 As LinkLabel
    Friend WithEvents dekorPanelTop As PictureBox
    Friend WithEvents dekorPanelBottom As Panel
    Friend WithEvents dekorPanelTop2 As PictureBox
    Friend WithEvents fullMoon_Image As PictureBox
    Friend WithEvents Moon_3D_Model As PictureBox
    Friend WithEvents Timer6 As Timer
    Friend WithEvents Sym4 As PictureBox
    Friend WithEvents Timer18 As Timer
    Friend WithEvents Timer19 As Timer
    Friend WithEvents Timer20 As Timer
    Friend WithEvents VoiceInputToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SearchToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HistoryToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BookmarksToolStripMenuItem As ToolStripMenuItem

#End Region

    ''' <summary>
    ''' Ends with a backslash, so file names are appended directly.
    ''' </summary>
    Private WorkDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"
    ''' <summary>
    ''' Stays 0 until the first pass through the closing handler calls Application.Exit.
    ''' </summary>
    Private closedOnce As Integer
    '-----Form Closing --------------------------------------------------------------------------------------------------------------------
    Private Sub Form1_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' A missing batch file or registry value raises an error; this skips it so the later steps
        ' still run.
        On Error Resume Next

        Form3.quitForm()

        My.Computer.FileSystem.DeleteFile(WorkDir & "~runsettings.bat")

        If CheckBox1.Checked = False Then    'Autostart
            Dim regKey As Microsoft.Win32.RegistryKey
            ' CreateSubKey opens the Run key for writing, creating it if absent, so DeleteValue
            ' can act on it.
            regKey = My.Computer.Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
            ' Throws if the value is absent; execution resumes at Close.
            regKey.DeleteValue("Operation Center Schnellzugriff")
            regKey.Close()
        End If

        ' Under Mono, Application.Exit raises FormClosing again: closedOnce lets it run only once.
        If closedOnce = 0 Then closedOnce = 1 : Application.Exit()

    End Sub

End Class
