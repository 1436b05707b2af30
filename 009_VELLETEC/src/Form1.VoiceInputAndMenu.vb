' Runs the voice-input round trip and the matching menu commands of the main window. A helper
' executable started with /voiceinput reports back through registry values, which Timer18 polls.
' Retry counters then decide whether to relaunch, warn or give up, and a success value chooses
' which Sym routine to call. The menu items call those same routines. Two one-shot timers fix a
' label colour and record the window position in fixedPos.
Imports System.Environment
Imports System.Media
Imports System.Threading

Partial Public Class Form1
    Inherits System.Windows.Forms.Form
#Disable Warning BC42105 ' Funktionsergebnis nicht für alle Codepfade festgelegt
#Disable Warning BC42105 ' Funktionsergebnis nicht für alle Codepfade festgelegt
#Disable Warning BC42105 ' Funktionsergebnis nicht für alle Codepfade festgelegt
    ' ------------------------------------------------------------
    ' Private Variablen------------------------------------------------------------
' ------------------------------------------------------------
    ' Main Form
#Disable Warning BC42105 ' Funktionsergebnis nicht für alle Codepfade festgelegt

''' <summary>
''' Window position as Top, then Left, joined by an x, for example 120x340, written by Timer20.
''' </summary>
Private fixedPos As String
#Enable Warning BC42105 ' Funktionsergebnis nicht für alle Codepfade festgelegt

    ' ------------------------------------------------------------
#Disable Warning BC42105 ' Funktionsergebnis nicht für alle Codepfade festgelegt


    ' Spracheingabe erkennen -----------------------------------------------------
    Private Sub Timer18_Tick(sender As System.Object, e As System.EventArgs) Handles Timer18.Tick
        On Error Resume Next
        ' The tick count acts as a timeout: after 70 ticks polling stops even if the helper never
        ' wrote a result. A missing Speech_done reads as the default 0, which matches no branch
        ' below, so polling continues.
        speechResponseCnt += 1
        If speechResponseCnt = 70 Then Timer18.Enabled = False

        ' Values 1 and 2 both end an attempt without a usable command; only 1 counts toward the
        ' silence counter checked below.
        If GetSetting("Operation Center x64 Platform", "Temporary", "Speech_done", 0) = 1 Or GetSetting("Operation Center x64 Platform", "Temporary", "Speech_done", 0) = 2 Then
            Timer18.Enabled = False

            If GetSetting("Operation Center x64 Platform", "Temporary", "Speech_done", 0) = 1 Then speechSilenceCnt += 1
            ' Automatic retries run while speechFailCnt is below 2, and each one resets the tick
            ' count to get a fresh 70-tick window. The messages below are reached only once the
            ' retries are spent.
            If speechFailCnt < 2 Then
                Me.Cursor = Cursors.WaitCursor
                speechFailCnt = speechFailCnt + 1
                speechResponseCnt = 0
                ' The result keys are removed before relaunching so the next tick cannot read the
                ' finished attempt's values as a new result.
                DeleteSetting("Operation Center x64 Platform", "tempvar", "Speech_action")
                DeleteSetting("Operation Center x64 Platform", "Temporary", "Speech_done")
                DeleteSetting("Operation Center x64 Platform", "Temporary", "Quit_all")
                Shell(My.Application.Info.DirectoryPath & "\" & "OC-all-CPUs-Ext.exe /voiceinput", AppWinStyle.NormalFocus)
                Timer18.Enabled = True
                Me.Cursor = Cursors.Arrow
            ElseIf speechSilenceCnt < 3 Then
                ' Speech_success_2 is a show-once flag. It is written as 1 before the question
                ' appears, so the hint is offered only once, and the no-input warning below is
                ' suppressed from then on as well.
                If GetSetting("Operation Center x64 Platform", "Settings", "Speech_success_2", 0) = 0 Then
                    SaveSetting("Operation Center x64 Platform", "Settings", "Speech_success_2", 1)
                    Dim cnf

                    If lang.Text = "1" Then
                        cnf = MsgBox("A voice input was recognized, but its content was not understood. Do you want to learn more about supported voice commands?", vbQuestion + vbYesNo, "Voice Input")
                    Else
                        cnf = MsgBox("Es wurde eine Spracheingabe erkannt, aber ihr Inhalt nicht verstanden. Möchten Sie mehr über unterstützte Sprachbefehle erfahren?", vbQuestion + vbYesNo, "Spracheingabe")
                    End If

                    If cnf = vbYes Then
                        Me.Cursor = Cursors.WaitCursor
                        DeleteSetting("Operation Center x64 Platform", "Temporary", "Quit_all")
                        Shell(My.Application.Info.DirectoryPath & "\" & "OC-all-CPUs-Ext.exe /help85", AppWinStyle.NormalFocus)
                        Me.Cursor = Cursors.Arrow
                    End If
                End If
            Else
                If GetSetting("Operation Center x64 Platform", "Settings", "Speech_success_2", 0) = 0 Then
                    If lang.Text = "1" Then
                        MsgBox("No voice input was recognised. Please check the Windows sound settings of your input device.", vbCritical, "Voice Input")
                    Else
                        MsgBox("Es wurde keine Spracheingabe erkannt. Bitte prüfen Sie die Windows-Soundeinstellungen für Ihr Eingabegerät.", vbCritical, "Spracheingabe")
                    End If
                End If
            End If
        End If



        ' Spracheingabe erfolgreich abgeschlossen
        If GetSetting("Operation Center x64 Platform", "Temporary", "Speech_done", 0) = 3 Then
            ' Value 3 is a recognised command, and Speech_action picks the target. The action key
            ' is deleted before the call so it cannot fire again on a later success.
            Timer18.Enabled = False

            If GetSetting("Operation Center x64 Platform", "tempvar", "Speech_action", 0) = 1 Then
                DeleteSetting("Operation Center x64 Platform", "tempvar", "Speech_action")
                Sym3_Cl(1)
                Exit Sub
            End If

            If GetSetting("Operation Center x64 Platform", "tempvar", "Speech_action", 0) = 2 Then
                DeleteSetting("Operation Center x64 Platform", "tempvar", "Speech_action")
                Sym2_Cl(1)
                Exit Sub
            End If

            ' Action 3 leaves the window as it is; any other value, including a missing key read
            ' as 0, falls through to minimising.
            If GetSetting("Operation Center x64 Platform", "tempvar", "Speech_action", 0) = 3 Then
                Exit Sub
            End If

            Me.WindowState = FormWindowState.Minimized
        End If

        ' Oberfläche schließen, zu starten
        If GetSetting("Operation Center x64 Platform", "Temporary", "Speech_done", 0) = 4 Then
            ' Value 4 only ends polling, with no message or view change.
            Timer18.Enabled = False
        End If


    End Sub
    ' ------------------------------------------------------------


    ' Fensterfokus-Farbe (Windows 7-Fix) -----------------------------------------
    Private Sub Timer19_Tick(sender As System.Object, e As System.EventArgs) Handles Timer19.Tick
        On Error Resume Next
        ' One-shot: the timer disables itself and sets a 1000 ms interval for whenever it is
        ' started again.
        Timer19.Enabled = False
        Timer19.Interval = 1000

        If windowFocused = 1 Then
            ' Snaps Label13 to pure white or black by its red channel, e.g. red 200 gives White
            ' and red 64 gives Black, but only while windowFocused is 1.
            If Label13.ForeColor.R > 128 Then
                Label13.ForeColor = Color.White
            Else
                Label13.ForeColor = Color.Black
            End If
        End If
    End Sub
    ' ------------------------------------------------------------


    ' Fenster abdocken -----------------------------------------------------------
    Private Sub Timer20_Tick(sender As System.Object, e As System.EventArgs) Handles Timer20.Tick
        On Error Resume Next
        Timer20.Enabled = False
        fixedPos = Me.Top.ToString & "x" & Me.Left.ToString
    End Sub
    ' ------------------------------------------------------------


    Private Sub VoiceInputToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles VoiceInputToolStripMenuItem.Click
        On Error Resume Next
        ' The menu entries reach the same routines as the voice path; History and Bookmarks pass
        ' 1, as voice actions 2 and 1 do.
        Sym4_Cl()
    End Sub

    Private Sub SearchToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SearchToolStripMenuItem.Click
        On Error Resume Next
        Sym1_Cl()
    End Sub

    Private Sub HistoryToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HistoryToolStripMenuItem.Click
        On Error Resume Next
        Sym2_Cl(1)
    End Sub

    Private Sub BookmarksToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BookmarksToolStripMenuItem.Click
        On Error Resume Next
        Sym3_Cl(1)
    End Sub

    Private Sub Sym4_Click(sender As Object, e As EventArgs) Handles Sym4.Click

    End Sub
End Class
