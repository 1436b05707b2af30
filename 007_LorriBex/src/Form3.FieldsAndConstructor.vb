' Form3's per-instance state is a set of flags, counters and positions set at declaration, plus
' two ToolTips; the constructor builds the designer controls, and Dispose releases the component
' container before the base form.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fields declared without an As clause are typed Object, so these integers are boxed and any
    ''' arithmetic or comparison on them is late-bound.
    ''' </summary>
    Dim ImageSelected = -99
    Dim ImageSizePlus = 2
    Dim ImagesStart = 0
    Dim ausgewaehlt = -99
    Dim auswBlocker = -99
    Dim auswNow = 0
    Dim blockWhileSearch = 0
    Dim drvCnt = 0
    Dim einlesenAktiv = 0
    Dim filterAktiv = 0
    Dim ignoreNextSound = 1
    Dim insideFolderBrowser = 0
    Dim insideDbclClWait = 0
    Dim justStarted = 1
    Dim lastClickedStatusFull As String = ""
    Dim lastImgPos = -99
    Dim lastImgTimer = -99
    Dim lastMinimized = 0
    Dim lccopy As String = ""
    Dim markFrom = -99
    Dim mft = 0
    Dim mouseWheelActive = 0
    Dim myWindowState = 0
    Dim noStartRepeat = 1
    Dim noResizingOneTime = 0
    Dim notDouble = 1
    Dim oldLoc As String = ""
    Dim onStartUp = 1
    Dim noRefreshSoundNow = 0
    Dim quickviewOn2ndScreen = 0
    Dim sepIntense = 224
    Dim shiftPressed = 0
    Dim strgPressed = 0
    Dim showWindowAgain = 0
    Dim soundsOn = 1
    Dim startGoOn = 0
    Dim thumbnailPrintBeginning = 0
    Dim thumbnailSize = 640
    Dim tooLong = 0
    Dim treeOpen = 0
    Dim treeViewIsTop = 0
    Dim updateStatusSel = 0
    Dim URLcalled = 0
    Dim viaF3 = 0

    Dim regFilterWindow0 = 0
    Dim toolTip0 As New ToolTip
    Dim toolTip1 As New ToolTip

    ''' <summary>
    ''' Field initializers, including both ToolTips, have already run by the time
    ''' InitializeComponent executes.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if components.Dispose throws.
        Try
            ' Components are released only on an explicit Dispose call, never from the finalizer
            ' path, and only if a container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
