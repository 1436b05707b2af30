' Keeps the main window's numeric 0/1 state flags and reacts when the window gains focus, loses
' focus or closes. Deactivate dims Label2 to gray, clears Taste, sets MoveBlocker and restarts
' Timer40. Activated restarts Timer43, marks the window focused and, only while Timer40 is not
' running, restores Label2 to white or black and reactivates Form23 when quickview is on the
' second screen. Closing hands off to Ende.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    Dim mft = 0
    Dim later = 1

    Dim isMaximized = 0
    Dim retrieveDataFailed = 0
    Dim dontHideMainBarNow = 0

    Dim insideMaximizeGestureArea = 0

    Dim startUpCompleted = 0
    Dim startUpFullyCompleted = 0

    Sub setOpenBuyPage()
        openBuyPage = 1
    End Sub
    Sub unsetOpenBuyPage()
        openBuyPage = 0
    End Sub

    ''' <summary>
    ''' Copies retrieveDataFailed into Form10; any value other than 1 counts as not failed.
    ''' </summary>
    Sub pushRetrieveDataStatus()
        On Error Resume Next
        If retrieveDataFailed = 1 Then
            Form10.setRetrieveDataFailed()
        Else
            Form10.unsetRetrieveDataFailed()
        End If
    End Sub

    Dim isRestarting = 0

    Dim openBuyPage = 0

    Dim goingFull = 0

    Dim navOpenedByKey = 0

    Private Sub Form1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        On Error Resume Next

        ' Turning the timer off and then on again restarts Timer43's interval from zero.
        Timer43.Enabled = False
        Timer43.Enabled = True

        windowFocused = 1

        ' Deactivate restarts Timer40, so while it is still running this branch is skipped and the
        ' label and Form23 keep their current state.
        If Timer40.Enabled = True Then
        Else
            ' The red channel tells the dimmed colors apart: 192 gray, which is above 128, becomes
            ' white, and 64 gray becomes black.
            If Label2.ForeColor.R > 128 Then
                Label2.ForeColor = Color.White
            Else
                Label2.ForeColor = Color.Black
            End If
            If quickviewOn2ndScreen = 1 Then
                ' Form23.Timer2 being off is the trigger, so Form23 is not activated again while
                ' that timer is already enabled.
                If Form23.Timer2.Enabled = False Then
                    Form23.Timer2.Enabled = True
                    Form23.Activate()
                    Form23.Timer1.Enabled = False
                    Form23.Timer1.Enabled = True
                End If
            End If
        End If
    End Sub

    Private Sub Form1_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        On Error Resume Next
        windowFocused = 0
        ' Dims toward the same side: white-ish text (R above 128) becomes 192 gray, and dark text
        ' becomes 64 gray.
        If Label2.ForeColor.R > 128 Then
            Label2.ForeColor = System.Drawing.Color.FromArgb(192, 192, 192)
        Else
            Label2.ForeColor = System.Drawing.Color.FromArgb(64, 64, 64)
        End If
        MoveBlocker = 1
        Taste = 0
        Timer40.Enabled = False
        Timer40.Enabled = True
    End Sub

    Dim toolTipQV As New ToolTip
    Dim cancelFolderSizes = 0

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Ende runs on every close attempt, and errors inside it are ignored so that closing goes
        ' on.
        Ende()
    End Sub

    Dim minimizedLast = 0
    Dim wasMinimized = 1
    Dim wasShown = 0
    ''' <summary>
    ''' Set once when the form is created, in the form "WIDTHxHEIGHT", for example "1920x1080".
    ''' </summary>
    Dim oldRes As String = My.Computer.Screen.Bounds.Width.ToString & "x" & My.Computer.Screen.Bounds.Height.ToString
    Dim windowFocused = 1

    Dim noRefreshSoundNow = 0
    Dim noDriveUpdateCurrent = 0
    Dim canDeleteCmdProcess = 1

    Dim vorgangAktiv = 0
    Dim showOldLoc = 0

    Dim noDriveUpdate = 0

    Dim oldLoc As String = ""
    Dim oldLoc_b As String = ""

    Dim showBattStatus = 0
    Dim showYear = 0

    Dim maskSlot As String = "*.*"
    Dim lastQuickviewDn As String = ":/?"
    Dim leaveQuickview = 0
    Dim order = 1
    Dim quickviewPreviewLimit = 0
    Dim SE_NoticeThisSessionSet = 0
    Dim lastTabinfoTimer = -99

    Dim runCorrectCommand = 0

    Dim form51isReg = 0

    Dim LastColumn = 0
    Dim LastColumn2 = 0


    Dim sepIntense = 224

    Dim LastColumnSO = 0
    Dim LastColumnSO2 = 0
    Dim highContrast = 0
    Dim navContainerFenster = 0
    Dim scrollViaKeys = 0

    Dim fullDate = 0

    Dim treeOpen = 0
    Dim startDragIn = 0
    Dim quickviewOn2ndScreen = 0
    Dim Taste = 0

    Dim insideTextField = 0

    Dim LastInputLen = 0

    Dim SwitchCur = 0
    Dim SwitchDir(1) As String
    ''' <summary>
    ''' Two rows, one for each SwitchDir slot, with 100000 entries each (indices 0 to 99999).
    ''' </summary>
    Dim SwitchData(1, 99999) As String

    Sub unsetLater()
        later = 0
    End Sub

    ''' <summary>
    ''' VB array bounds are inclusive, so each tab array holds indices 0 to 30000.
    ''' </summary>
    Dim tab1_contents(30000) As String
    Dim tab1_contents0(30000) As String
    Dim tab1_index As String = ""
    Dim tab1_indexb As String = ""

    Dim tab2_contents(30000) As String
    Dim tab2_contents0(30000) As String
    Dim tab2_index As String = ""
    Dim tab2_indexb As String = ""

    Dim tab1_tab = 0
    Dim tab1_tab2close = 0

    Dim tab2_tab = 0
    Dim tab2_tab2close = 0

    Dim status1_copy As String = ""
    Dim status2_copy As String = ""

    Dim tooLong = 0
    Dim MoveBlocker = 0
    Dim MoveBlockerNow = 0

End Class
