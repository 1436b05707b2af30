''' <summary>
''' Runs a full-screen slide show over the file list in Form43.DateiOps, showing one picture at a
''' time in the Leinwand picture box with an optional transition. At startup Timer7 fades the form
''' in, and Timer5 shows Form62 once and then makes the first Timer1_Tick call. From then on,
''' NextImage loads and rotates a picture, fills the caption labels, runs the transition through
''' Timer2 and rearms Timer1. bildPos is shared by every navigation path and normally points at the
''' picture after the one on screen. Timer3 ends the show, optionally asking through Form63 and
''' fading out with Timer8; Timer6 hides an idle cursor.
''' </summary>
Public Class Form42
    ''' <summary>
    ''' Shared state for the timers and handlers: bildPos indexes DateiOps, intervall1st forces the
    ''' next Timer1_Tick to show a picture even when the interval is 0, intervall1stdone gates
    ''' keyboard input, and transpEffect with transpImgCopy drive the fade transition.
    ''' </summary>
    Dim bildPos, callT4directly, gotoEdit, initDone, intervall, intervall1st, intervall1stdone As Object, nextEffekt As String, oldX, oldY, quitting, showMouse, transpEffect As Object, transpImgCopy As Bitmap
    ''' <summary>
    ''' Form opacity counter; Timer7 raises it from 0 toward 1 and Timer3 lowers it back to 0 in
    ''' steps of 0.1.
    ''' </summary>
    Dim t
    ''' <summary>
    ''' These defaults are set before the form's controls exist: start at the first file, cursor
    ''' shown, not quitting, and fully transparent (t = 0) so Timer7 can fade the form in.
    ''' </summary>
    Sub New()
        bildPos = 0
        callT4directly = 0
        quitting = 0
        showMouse = 1
        t = 0
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Must run before the first Timer1_Tick, because it sets the interval and the first-show flag
    ''' that Timer1_Tick reads.
    ''' </summary>
    Sub loadValues()
        On Error Resume Next
        Randomize(Now.Second)
        effektSel.Text = Form44.ComboBox1.Text
        ' Interval in seconds, read from the registry store behind GetSetting, with 5 as the
        ' default; 0 turns automatic advancing off.
        intervall = GetSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_Intervall", 5)
        ' Converts seconds to the timer's milliseconds, so the default of 5 becomes 5000.
        Timer1.Interval = intervall * 1000
        ' Marks the next Timer1_Tick as the first show, so it displays a picture without checking
        ' the interval.
        intervall1st = 1
        intervall1stdone = 0
    End Sub

    ''' <summary>
    ''' Shows the next picture when the interval runs out, or when called directly for the first
    ''' picture and for backward navigation.
    ''' </summary>
    Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        ' On a first-show call the flag is cleared and the zero-interval check below is skipped,
        ' so the current picture appears even when auto-advance is off.
        If intervall1st = 1 Then intervall1st = 0 : GoTo 10
        ' With an interval of 0 the timer stays off after the first picture, and only keys or
        ' clicks advance the show.
        If intervall = 0 Then Exit Sub
10:     intervall1stdone = 1
        NextImage()
    End Sub

    ''' <summary>
    ''' Loads DateiOps item bildPos, rotates it if needed, fills the info and description labels,
    ''' runs the selected transition to completion, and then arms whichever timer should act next.
    ''' </summary>
    Sub NextImage()
        On Error Resume Next
        Timer1.Enabled = False
        ' bildPos is past the last item: in endless mode the show wraps to 0 and recurses,
        ' otherwise the picture is hidden and the finished label is shown.
        If bildPos > Form43.DateiOps.Items.Count - 1 Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_Endlos", 0) = 1 Then
                bildPos = 0
                NextImage()
                '----
            Else
                ' Once Label1 is visible, other handlers treat the show as finished: Space or
                ' Right quits, and going back starts from the last picture.
                descrDisplay.Visible = False
                Leinwand.Visible = False
                Label1.Visible = True
                Label1.BringToFront()
            End If
            '---
        Else
            nextEffekt = effektSel.Text

            ' Random mode picks one of the five effects for each picture.
            If effektSel.Text = "zufällig" Or effektSel.Text = "random" Then
                ' Rnd returns a value from 0 up to but not including 1, so Fix gives 0 to 4; for
                ' example, 0.81 × 4.99 = 4.04 gives 4 and selects the fade. Value 4 covers a
                ' slightly narrower range than the others.
                Dim rndEffekt = Fix(Rnd() * 4.99)
                If rndEffekt = 0 Then nextEffekt = "kein"
                If rndEffekt = 1 Then nextEffekt = "horizontale Bewegung"
                If rndEffekt = 2 Then nextEffekt = "vertikale Bewegung"
                If rndEffekt = 3 Then nextEffekt = "diagonale Bewegung"
                If rndEffekt = 4 Then nextEffekt = "einblenden"
            End If

            ' The item's text is used directly as the file path.
            Dim bildMemo As String = Form43.DateiOps.Items.Item(bildPos).ToString

            ' Hidden for a fade so the old picture is not seen while the new one is prepared;
            ' Timer2 shows the box again on its first fade step.
            If nextEffekt = "einblenden" Or nextEffekt = "fade in" Then Leinwand.Visible = False

            Dim changeOrientation As Integer = 0
            ' Only these extensions get the orientation check; other files keep changeOrientation
            ' = 0 and are shown unrotated.
            If LCase(Microsoft.VisualBasic.Right(bildMemo, 4)) = ".jpg" Or LCase(Microsoft.VisualBasic.Right(bildMemo, 4)) = ".jpe" Or LCase(Microsoft.VisualBasic.Right(bildMemo, 5)) = ".jpeg" Or LCase(Microsoft.VisualBasic.Right(bildMemo, 5)) = ".jfif" Or _
                LCase(Microsoft.VisualBasic.Right(bildMemo, 4)) = ".png" Or LCase(Microsoft.VisualBasic.Right(bildMemo, 4)) = ".tif" Or LCase(Microsoft.VisualBasic.Right(bildMemo, 5)) = ".tiff" Then
                ' The old result is deleted first, so the polling below can tell a fresh result
                ' from one left by the previous picture.
                DeleteSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res")
                SaveSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_of", bildMemo)

                ' The path is passed to the helper program through the Temporary settings key, and
                ' the helper is started hidden without waiting for it to finish.
                Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /chkorientation", vbHide)

                ' Milliseconds since a fixed reference time mark the start of a wait of at most
                ' 5000 ms.
                Dim elapsed As TimeSpan = DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)
                Dim checkStart As Double = elapsed.TotalMilliseconds
TimerSuperStart:
                ' Busy-waits while the result key is missing (the 99999 default); the loop ends as
                ' soon as a value appears or 5 seconds have passed.
                If GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 99999) = 99999 Then
                    Dim startCheck As Double = checkStart + 5000
                    elapsed = DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)
                    If startCheck >= elapsed.TotalMilliseconds Then GoTo TimerSuperStart
                End If

                ' If no result arrived in time, the default 0 applies and the picture is not
                ' rotated.
                changeOrientation = GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 0)
            End If

            ' Errors are cleared here so that the Err.Number check after loading reflects only
            ' loading failures, not the orientation step.
            Err.Clear()
            Dim imFile As New IO.FileStream(bildMemo, IO.FileMode.Open, IO.FileAccess.Read)
            ' The decoded image is copied into a new bitmap below, so the stream and source image
            ' can be released right away.
            Dim imFileImg As Image = Image.FromStream(imFile)

            ' GIFs are drawn onto a fresh bitmap of the same size, so only the frame that was
            ' drawn is kept.
            If LCase(Microsoft.VisualBasic.Right(bildMemo, 4)) = ".gif" Then
                Using imFileBM As New Bitmap(imFileImg.Width, imFileImg.Height)
                    Using g = Graphics.FromImage(imFileBM)
                        g.DrawImage(imFileImg, 0, 0, imFileBM.Width, imFileBM.Height)
                    End Using
                    Form43.TempField.Image = imFileBM.Clone()
                End Using
            Else
                Form43.TempField.Image = New Bitmap(imFileImg)
            End If
            imFileImg.Dispose()
            imFile.Close()
            ' If loading failed, the picture is skipped: bildPos moves on and Timer4 loads the
            ' next file on its next tick.
            If Err.Number <> 0 Then Leinwand.Visible = True : bildPos += 1 : Timer4.Enabled = True : Exit Sub
            If nextEffekt = "kein" Then GoTo 11 'Will das Bild ausblenden? Dann zunächst Löschbild holen.
            ' For any transition, the box is first cleared to Form43.Clear's image, so the old
            ' picture does not remain behind the one sliding or fading in.
            Leinwand.Image = Form43.Clear.Image
            Refresh()
11:
            Dim changeOK = 1
            ' Each branch draws TempField's picture through a three-point destination (upper-left,
            ' upper-right, lower-left). Here those corners go to (W,H), (0,H), (W,0), which turns
            ' the picture by 180 degrees on a canvas of the same size.
            If changeOrientation = 3 Then
                Dim tmpSetting1() = {New Point(Form43.TempField.Image.Width, Form43.TempField.Image.Height), New Point(0, Form43.TempField.Image.Height), New Point(Form43.TempField.Image.Width, 0)}
                Dim tmpSetting2 As New Bitmap(Form43.TempField.Image.Width, Form43.TempField.Image.Height)
                Using g = Graphics.FromImage(tmpSetting2)
                    g.DrawImage(Form43.TempField.Image, tmpSetting1)
                End Using
                descrDisplay.Visible = False
                Refresh()
                Leinwand.Image = tmpSetting2
                changeOK = 0
            End If
            ' The canvas is H×W. The top edge is mapped to run down the right side, which turns
            ' the picture 90 degrees clockwise; for a 4000×3000 source the canvas is 3000×4000.
            If changeOrientation = 6 Then
                Dim tmpSetting1() = {New Point(Form43.TempField.Image.Height, 0), New Point(Form43.TempField.Image.Height, Form43.TempField.Image.Width), New Point(0, 0)}
                Dim tmpSetting2 As New Bitmap(Form43.TempField.Image.Height, Form43.TempField.Image.Width)
                Using g = Graphics.FromImage(tmpSetting2)
                    g.DrawImage(Form43.TempField.Image, tmpSetting1)
                End Using
                descrDisplay.Visible = False
                Refresh()
                Leinwand.Image = tmpSetting2
                changeOK = 0
            End If
            ' The top edge is mapped to run up the left side, from (0,W) to (0,0), which turns the
            ' picture 90 degrees counterclockwise on an H×W canvas.
            If changeOrientation = 8 Or changeOrientation = 9 Then
                Dim tmpSetting1() = {New Point(0, Form43.TempField.Image.Width), New Point(0, 0), New Point(Form43.TempField.Image.Height, Form43.TempField.Image.Width)}
                Dim tmpSetting2 As New Bitmap(Form43.TempField.Image.Height, Form43.TempField.Image.Width)
                Using g = Graphics.FromImage(tmpSetting2)
                    g.DrawImage(Form43.TempField.Image, tmpSetting1)
                End Using
                descrDisplay.Visible = False
                Refresh()
                Leinwand.Image = tmpSetting2
                changeOK = 0
            End If
            ' No rotation was applied, so an unrotated copy of TempField's picture is shown.
            If changeOK = 1 Then
                descrDisplay.Visible = False
                Refresh()
                Leinwand.Image = Form43.TempField.Image.Clone
            End If

            ' Without a transition the box is placed at the origin at once, undoing any offset
            ' left by an earlier motion effect.
            If nextEffekt = "kein" Then
                Leinwand.Left = 0
                Leinwand.Top = 0
                Leinwand.Refresh()
            End If

            ' Example caption: "Photo 3 / 10: path, 4000x3000 pixels, 12 megapixels, 2.5 MB". Str
            ' puts a leading space before positive numbers, which gives the spacing; Trim removes
            ' that space from the height.
            If GetSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_Infos", 0) = 1 Then
                Dim FileSizes As Integer = 0

                ' The file length in bytes is divided by 1048576 below, so 2621440 bytes shows as
                ' 2.5 MB.
                FileSizes = CInt(FileLen(bildMemo)) 'so bytes

                If Form1.lang.Text = "1" Then
                    infoDisplay.Text = "Photo" & Str(bildPos + 1) & " /" & Str(Form43.DateiOps.Items.Count) & ": " & bildMemo & "," & _
                        Str(Me.Leinwand.Image.Width) & "x" & Trim(Str(Me.Leinwand.Image.Height)) & " pixels, " & _
                        Format((Me.Leinwand.Image.Width * Me.Leinwand.Image.Height) / 1000000, "0.##") & " megapixels, " & _
                        Format(FileSizes / 1048576, "0.##") & " MB"
                Else
                    infoDisplay.Text = "Foto" & Str(bildPos + 1) & " /" & Str(Form43.DateiOps.Items.Count) & ": " & bildMemo & "," & _
                        Str(Me.Leinwand.Image.Width) & "x" & Trim(Str(Me.Leinwand.Image.Height)) & " Pixel, " & _
                        Format((Me.Leinwand.Image.Width * Me.Leinwand.Image.Height) / 1000000, "0.##") & " Megapixel, " & _
                        Format(FileSizes / 1048576, "0.##") & " MB"
                End If
                infoDisplay.Visible = True
                Refresh()
            Else
                infoDisplay.Visible = False
            End If

            ' Descriptions come from a Descriptions.oc file in the picture's folder.
            If GetSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_Beschreibungen", 0) = 1 Then
                descrDisplay.Visible = False
                descrDisplay.Text = ""
                Dim aePath As String = ""
                ' Scans backward for the last backslash, so aePath is the folder including its
                ' trailing separator; a path without a backslash leaves it empty.
                For m = Len(bildMemo) To 1 Step -1
                    If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(bildMemo, m), 1) = "\" Then
                        aePath = Microsoft.VisualBasic.Left(bildMemo, m)
                        Exit For
                    End If
                Next
                If (IO.File.Exists(aePath & "Descriptions.oc")) Then
                    FileOpen(1, aePath & "Descriptions.oc", OpenMode.Input)
                    ' Descriptions.oc is read as line pairs, a file name followed by its
                    ' description; a lone last line is ignored, and an empty file ends the loop at
                    ' once.
                    Do While Not EOF(1)
                        If LOF(1) = 0 Then Exit Do
                        Dim line As String = LineInput(1)
                        If EOF(1) Then Exit Do
                        Dim line2 As String = LineInput(1)
                        ' Dir returns the file name alone, which is compared without regard to
                        ' case. The loop keeps going after a match, so the last matching pair
                        ' wins.
                        If LCase(Dir(bildMemo, vbReadOnly Or vbHidden Or vbSystem Or vbDirectory)) = LCase(line) Then descrDisplay.Text = line2
                    Loop
                    FileClose(1)
                End If
                If descrDisplay.Text = "" Then GoTo 12
                ' The label is at most 70% of the screen width, centred horizontally, and raised
                ' from the bottom edge by three times distanceIndicator's height.
                descrDisplay.MaximumSize = New System.Drawing.Size(My.Computer.Screen.Bounds.Width * 0.7, 800)
                descrDisplay.Left = My.Computer.Screen.Bounds.Width / 2 - descrDisplay.Width / 2
                descrDisplay.Top = My.Computer.Screen.Bounds.Height - descrDisplay.Height - distanceIndicator.Height * 3
                descrDisplay.Visible = True
            Else
                descrDisplay.Visible = False
            End If
12:
            ' Advanced only after the picture is shown, so bildPos now points at the following
            ' item; backward navigation relies on this by subtracting 2.
            bildPos += 1

            ' Each motion effect places the box just outside the screen and then blocks here,
            ' pumping messages until Timer2 turns itself off at the origin.
            If nextEffekt = "horizontale Bewegung" Or nextEffekt = "horizontal motion" Then
                Timer2.Enabled = True
                Leinwand.Left = 0 - Leinwand.Width - 1
                Leinwand.Top = 0
                Do
                    My.Application.DoEvents()
                Loop While Timer2.Enabled = True
            End If
            If nextEffekt = "vertikale Bewegung" Or nextEffekt = "vertical motion" Then
                Timer2.Enabled = True
                Leinwand.Left = 0
                Leinwand.Top = 0 - Leinwand.Height - 1
                Do
                    My.Application.DoEvents()
                Loop While Timer2.Enabled = True
            End If

            ' Both offsets start at the larger side plus one, and Timer2 moves both by the same
            ' step, so the box slides in along a 45-degree line.
            If nextEffekt = "diagonale Bewegung" Or nextEffekt = "diagonal motion" Then
                Timer2.Enabled = True
                If Leinwand.Width > Leinwand.Height Then
                    Leinwand.Left = 0 - Leinwand.Width - 1
                    Leinwand.Top = 0 - Leinwand.Width - 1
                Else
                    Leinwand.Left = 0 - Leinwand.Height - 1
                    Leinwand.Top = 0 - Leinwand.Height - 1
                End If
                Do
                    My.Application.DoEvents()
                Loop While Timer2.Enabled = True
            End If

            If nextEffekt = "einblenden" Or nextEffekt = "fade in" Then
                Leinwand.Left = 0
                Leinwand.Top = 0
                ' Scales the picture to fit the form while keeping its aspect ratio. For example,
                ' 4000×3000 on 1920×1080 becomes 1920×1440, then 1440×1080.
                Dim w As Integer = Leinwand.Image.Width
                Dim h As Integer = Leinwand.Image.Height
                If w > Width Then
                    w = Width
                    h = Fix(w / (Leinwand.Image.Width / Leinwand.Image.Height))
                End If
                If h > Height Then
                    h = Height
                    w = Fix(h / (Leinwand.Image.Height / Leinwand.Image.Width))
                End If
                ' transpImgCopy is the fitted picture; every fade step starts from it, and 255
                ' means a fully black overlay.
                transpImgCopy = New Bitmap(Leinwand.Image, w, h)
                transpEffect = 255
                ' Waits until the form's own fade-in (Timer7) has reached full opacity before the
                ' picture fade starts.
                Do
                    Application.DoEvents()
                Loop While Me.Opacity <> 1
                Timer2.Enabled = True
                Do
                    My.Application.DoEvents()
                Loop While Timer2.Enabled = True
            End If

            ' If a quit request came in during the transition, Timer3 is restarted with a 1 ms
            ' interval so it runs right away, and Timer1 stays off.
            If Timer3.Enabled = True Then Timer3.Enabled = False : Timer3.Interval = 1 : Timer3.Enabled = True : Exit Sub
            ' When this flag is set, the next picture is loaded through Timer4 at once instead of
            ' after the interval.
            If callT4directly = 1 Then callT4directly = 0 : Timer4.Enabled = True : Exit Sub
            ' Timer1 is rearmed only for intervals above 1 ms, so an interval of 0 leaves
            ' advancing to the user.
            If Timer1.Interval > 1 Then Timer1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Escape always asks to quit. All other keys are ignored until the first picture has been
    ''' shown.
    ''' </summary>
    Private Sub Form42_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Escape Then Timer1.Enabled = False : Timer2.Enabled = False : Timer3.Enabled = True
        If intervall1stdone = 0 Then Exit Sub
        '----------------
        If e.KeyCode = Keys.F1 Then
            ' Timers are paused and the cursor shown while Form62 is open as a modal dialog, then
            ' both are resumed.
            Timer1.Enabled = False
            Timer6.Enabled = False
            If showMouse = 0 Then showMouse = 1 : System.Windows.Forms.Cursor.Show()
            Form62.Opacity = 0
            Form62.initForm()
            Form62.ShowDialog()
            Timer6.Enabled = True
            Timer1.Enabled = True
        End If
        '----------------
        If e.KeyCode = Keys.R Then
            Timer1.Enabled = False
            If showMouse = 1 Then Me.Cursor = Cursors.WaitCursor
            ' Turns the picture on screen 90 degrees clockwise onto an H×W canvas, using the same
            ' corner mapping as the automatic rotation.
            Dim tmpSetting1() = {New Point(Leinwand.Image.Height, 0), New Point(Leinwand.Image.Height, Leinwand.Image.Width), New Point(0, 0)}
            Dim tmpSetting2 As New Bitmap(Leinwand.Image.Height, Leinwand.Image.Width)
            Using g = Graphics.FromImage(tmpSetting2)
                g.DrawImage(Leinwand.Image, tmpSetting1)
            End Using
            Leinwand.Image = tmpSetting2.Clone()
            Me.Cursor = Cursors.Arrow
            Timer1.Enabled = True
        End If
        '----------------
        If e.KeyCode = Keys.L Then
            Timer1.Enabled = False
            If showMouse = 1 Then Me.Cursor = Cursors.WaitCursor
            ' Turns the picture 90 degrees counterclockwise with the same mapping as the automatic
            ' rotation.
            Dim tmpSetting1() = {New Point(0, Leinwand.Image.Width), New Point(0, 0), New Point(Leinwand.Image.Height, Leinwand.Image.Width)}
            Dim tmpSetting2 As New Bitmap(Leinwand.Image.Height, Leinwand.Image.Width)
            Using g = Graphics.FromImage(tmpSetting2)
                g.DrawImage(Leinwand.Image, tmpSetting1)
            End Using
            Leinwand.Image = tmpSetting2.Clone()
            Me.Cursor = Cursors.Arrow
            Timer1.Enabled = True
        End If
        '----------------
        If e.KeyCode = Keys.Left Then
            ' Going back from the first picture wraps to the last one only in endless mode;
            ' otherwise the key does nothing.
            If GetSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_Endlos", 0) = 1 Then
                If bildPos < 2 Then bildPos = Form43.DateiOps.Items.Count + 1
            Else
                If bildPos < 2 Then Exit Sub
            End If
            ' When the finished label is shown, bildPos equals Count; adding 1 and then
            ' subtracting 2 leaves Count - 1, the last picture.
            If Label1.Visible = True Then bildPos += 1
            ' Subtracts one step to undo the advance after display and one to reach the previous
            ' item; showing item 4 leaves bildPos at 5, which becomes 3.
            bildPos = bildPos - 2
            If Label1.Visible = True Then Label1.Visible = False : Leinwand.Visible = True
            '----
            Timer2.Enabled = False
            Timer1.Enabled = False
            intervall1st = 1
            ' The first-show flag makes Timer1_Tick display the picture at once, even when
            ' automatic advancing is off.
            Timer1_Tick(Me, e)
        End If
        '----------------
        If Label1.Visible = True Then
            ' After the last picture, Space or Right quits; during the show they load the next
            ' picture through Timer4.
            If e.KeyCode = Keys.Space Or e.KeyCode = Keys.Right Then Timer1.Enabled = False : Timer2.Enabled = False : Timer3.Enabled = True
        Else
            If e.KeyCode = Keys.Space Or e.KeyCode = Keys.Right Then Timer2.Enabled = False : Timer1.Enabled = False : Timer4.Enabled = True
        End If
    End Sub

    Private Sub Form42_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        If Form1.lang.Text = "1" Then
            Leinwand.AccessibleDescription = "Full screen view of a photo"
            Label1.Text = "Slide show finished."
        End If
        ' Sizes the picture box to the whole form straight away.
        Form42_Resize(Me, e)
    End Sub

    Private Sub Form42_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        On Error Resume Next
        Leinwand_MouseUp(Me, e)
    End Sub

    ''' <summary>
    ''' Keeps the picture box the same size as the form, so motion offsets and the fade fitting use
    ''' the form's size.
    ''' </summary>
    Private Sub Form42_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        On Error Resume Next
        Leinwand.Width = Me.Width
        Leinwand.Height = Me.Height
    End Sub

    ''' <summary>
    ''' One transition step per tick; NextImage blocks until this handler turns Timer2 off.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        If nextEffekt = "horizontale Bewegung" Or nextEffekt = "horizontal motion" Then
            If Leinwand.Left = 0 Then Timer2.Enabled = False : Exit Sub
            ' Each move is a fiftieth of the box size and the last move is clamped to 0. At 1920
            ' wide the box starts at -1921, moves 38 pixels per tick and snaps to 0 after 51
            ' ticks; the next tick stops the timer.
            If Leinwand.Left + Fix(Leinwand.Width / 50) > 0 Then
                Leinwand.Left = 0
            Else
                Leinwand.Left = Leinwand.Left + Fix(Leinwand.Width / 50)
            End If
        End If

        If nextEffekt = "vertikale Bewegung" Or nextEffekt = "vertical motion" Then
            If Leinwand.Top = 0 Then Timer2.Enabled = False : Exit Sub
            If Leinwand.Top + Fix(Leinwand.Height / 50) > 0 Then
                Leinwand.Top = 0
            Else
                Leinwand.Top = Leinwand.Top + Fix(Leinwand.Height / 50)
            End If
        End If

        If nextEffekt = "diagonale Bewegung" Or nextEffekt = "diagonal motion" Then
            ' Only Top is checked, because Top and Left start at the same value and move by the
            ' same step.
            If Leinwand.Top = 0 Then Timer2.Enabled = False : Exit Sub
            If Leinwand.Left + Fix(Leinwand.Width / 50) > 0 Then
                Leinwand.Top = 0
                Leinwand.Left = 0
            Else
                Leinwand.Top = Leinwand.Top + Fix(Leinwand.Width / 50)
                Leinwand.Left = Leinwand.Left + Fix(Leinwand.Width / 50)
            End If
        End If

        If nextEffekt = "einblenden" Or nextEffekt = "fade in" Then
            ' Overlay alpha falls by 15 per tick: 255 goes to 240, 225 and so on down to 15, and
            ' the 17th tick shows the plain picture.
            transpEffect = transpEffect - 15
            If transpEffect <= 0 Then
                Timer2.Enabled = False
                Leinwand.Image = transpImgCopy.Clone()
            Else
                Dim oldImage As Image = Leinwand.Image
                ' Each step paints a fresh copy of the fitted picture, so overlays do not add up.
                ' The replaced image is disposed unless it is Form43.Clear's shared image.
                Leinwand.Image = New Bitmap(transpImgCopy, transpImgCopy.Width, transpImgCopy.Height)
                If oldImage IsNot Nothing AndAlso oldImage IsNot Form43.Clear.Image Then oldImage.Dispose()
                Using g As Graphics = Graphics.FromImage(Leinwand.Image)
                    Using br As New SolidBrush(Color.FromArgb(transpEffect, 0, 0, 0))
                        g.FillRectangle(br, 0, 0, Leinwand.Image.Width, Leinwand.Image.Height)
                    End Using
                End Using
                ' The box hidden by NextImage is shown on the first step, when the picture is
                ' already behind an almost opaque black overlay.
                If transpEffect = 255 - 15 Then Leinwand.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ends the show; this handler runs from Escape, a right click, a click on the finished label,
    ''' or a quit request left over from a transition.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        On Error Resume Next
        Timer3.Enabled = False
        ' quitting keeps a second request from running the dialog or the fade-out again.
        If quitting = 1 Then Exit Sub
        '-----
        If GetSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_NoAsking", 0) = 0 And Label1.Visible = False Then
            Timer1.Enabled = False
            Timer6.Enabled = False
            ' Places Form63 near the bottom-right corner, with 1.2 times its own size as the gap
            ' from the form's edges.
            Form63.Left = Me.Width - Fix(Form63.Width * 1.2)
            Form63.Top = Me.Height - Fix(Form63.Height * 1.2)
            If showMouse = 0 Then showMouse = 1 : System.Windows.Forms.Cursor.Show()
            Form63.initForm()
            Form63.ShowDialog()
            ' A quit value of "0" means the user chose to continue: the timers are resumed and
            ' nothing is closed.
            If Form63.quit.Text = "0" Then Timer1.Enabled = True : Timer6.Enabled = True : Exit Sub
        End If
        ' From here on the form closes.
        quitting = 1
        '-----
        Leinwand.Image = Form43.Clear.Image
        '-----
        If GetSetting("Operation Center x64 Platform", "Settings", "View_transp", 1) = 1 Then
            Label1.Visible = False
10:
            ' Lowers opacity by 0.1 per step, starting from the 1 that Timer7 left, and waits one
            ' Timer8 tick between steps.
            t = t - 0.1
            Me.Opacity() = t
            Timer8.Enabled = True
            Do While Timer8.Enabled = True
                System.Windows.Forms.Application.DoEvents()
            Loop
            '-----------------------------------------------
            If t > 0 Then GoTo 10
        End If
        System.Windows.Forms.Cursor.Show()
        Me.Close()
    End Sub

    Private Sub Label1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseUp
        On Error Resume Next
        Timer3.Enabled = True
    End Sub

    ''' <summary>
    ''' Shows a hidden cursor only when the mouse moves more than 4 pixels from its last spot, so
    ''' small jitter keeps it hidden.
    ''' </summary>
    Private Sub Leinwand_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Leinwand.MouseMove
        On Error Resume Next
        If e.X < oldX - 4 Or e.X > oldX + 4 Or e.Y < oldY - 4 Or e.Y > oldY + 4 Then
            If showMouse = 0 Then showMouse = 1 : System.Windows.Forms.Cursor.Show()
        End If
        oldX = e.X : oldY = e.Y
        ' Turning Timer6 off and on restarts its countdown, so the cursor hides only after a full
        ' quiet interval.
        Timer6.Enabled = False
        Timer6.Enabled = True
    End Sub

    ''' <summary>
    ''' Left click goes forward, middle click goes back, and right click quits; the form and both
    ''' labels forward their clicks here too.
    ''' </summary>
    Private Sub Leinwand_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Leinwand.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Timer2.Enabled = False
            Timer1.Enabled = False
            Timer4.Enabled = True
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            ' Unlike the Left key, the middle click always wraps from the first picture to the
            ' last, whatever the endless setting is.
            If bildPos < 2 Then bildPos = Form43.DateiOps.Items.Count + 1
            If Label1.Visible = True Then bildPos += 1
            bildPos = bildPos - 2
            If Label1.Visible = True Then Label1.Visible = False : Leinwand.Visible = True
            '----
            Timer2.Enabled = False
            Timer1.Enabled = False
            intervall1st = 1
            Timer1_Tick(Me, e)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Timer3.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' One-shot timer that loads the next picture right away, outside the interval timing.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        On Error Resume Next
        Timer4.Enabled = False
        NextImage()
    End Sub

    ''' <summary>
    ''' Runs once after the fade-in; the introduction setting makes Form62 appear only on the first
    ''' slide show.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        On Error Resume Next
        Timer5.Enabled = False
        If GetSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_Introduction", 0) = 0 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_Introduction", 1)
            Timer1.Enabled = False
            Timer6.Enabled = False
            If showMouse = 0 Then showMouse = 1 : System.Windows.Forms.Cursor.Show()
            Form62.Opacity = 0
            Form62.initForm()
            Form62.ShowDialog()
            Timer6.Enabled = True
            Timer1.Enabled = True
        End If
        ' Shows the first picture; the first-show flag from loadValues makes this display happen
        ' whatever the interval is.
        Timer1_Tick(Me, e)
    End Sub

    ''' <summary>
    ''' Hides the cursor when the mouse has stayed still for one Timer6 interval.
    ''' </summary>
    Private Sub Timer6_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer6.Tick
        On Error Resume Next
        Timer6.Enabled = False
        If showMouse = 1 Then System.Windows.Forms.Cursor.Hide() : showMouse = 0
    End Sub

    Private Sub descrDisplay_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles descrDisplay.MouseUp
        On Error Resume Next
        Leinwand_MouseUp(Me, e)
    End Sub

    Private Sub infoDisplay_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles infoDisplay.MouseUp
        On Error Resume Next
        Leinwand_MouseUp(Me, e)
    End Sub

    ''' <summary>
    ''' Fades the form in by 0.1 per tick and starts Timer5 when fully opaque; NextImage's fade
    ''' waits on this reaching 1.
    ''' </summary>
    Private Sub Timer7_Tick(sender As Object, e As EventArgs) Handles Timer7.Tick
        On Error Resume Next
        t = t + 0.1
        Me.Opacity() = t
        ' Clamped to exactly 1 because summing 0.1 steps may not land on 1, and NextImage waits
        ' for Opacity to equal 1.
        If t >= 1 Then Me.Opacity() = 1 : Timer7.Enabled = False : Timer5.Enabled = True
    End Sub

    ''' <summary>
    ''' One-shot pause between Timer3's fade-out steps; Timer3 waits for this timer to turn itself
    ''' off.
    ''' </summary>
    Private Sub Timer8_Tick(sender As Object, e As EventArgs) Handles Timer8.Tick
        On Error Resume Next
        Timer8.Enabled = False
    End Sub
End Class
