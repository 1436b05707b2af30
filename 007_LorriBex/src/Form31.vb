''' <summary>
''' Shows a lazily loaded folder tree beside the main window and sends the folder the user picks
''' back to it, by writing the path into Form4.Location and calling Form3.EinlesenLokal. Each node
''' keeps its full path in Tag, and a folder that has subfolders gets one empty child node so it
''' shows an expand glyph; expanding replaces that child with the real subfolders, and collapsing
''' puts it back. Expanding or collapsing also stores the folder in nextDir and restarts the
''' one-shot Timer2, so a double-click that toggled a node opens that folder. Timers poll the stored
''' design, font name and Form4.fmaxCopy to restyle the tree, and the window position and
''' always-on-top choice are kept as settings.
''' </summary>
Public Class Form31
    ''' <summary>
    ''' One-shot flag: when 1, the next BeforeCollapse is cancelled and the flag is reset to 0.
    ''' </summary>
    Private cancelAction = 0
    Private nextDir$
    Private oldDesign$

    Private oldFont0$

    Private oldFont$

    ''' <summary>
    ''' While 1, the next BeforeExpand loads children without arming Timer2, so the program's own
    ''' root expansion is not taken for a user action.
    ''' </summary>
    Private firstExpansion

    ''' <summary>
    ''' Path of the node about to be selected, used by Button1.
    ''' </summary>
    Private treeCurDir$

    Public Sub initForm()
        On Error Resume Next
        Me.Icon = Form3.Icon
        Me.BackColor = Form3.Panel9.BackColor
        TreeView1.BackColor = Form3.Panel9.BackColor
        dekorPanelBottom.BackColor = Form3.dekorPanelBottom.BackColor

        ' Dark designs get a light text color, and under "Schwarz" the No_Blue_Borders value 0 to
        ' 3 picks the color. Timer1 repeats the same rules when the design changes later.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelblau" Then

            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", CStr(0)) = 3 Then TreeView1.ForeColor = Color.FromArgb(255, 255, 255)
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", CStr(0)) = 2 Then TreeView1.ForeColor = Color.FromArgb(26, 244, 74)
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", CStr(0)) = 1 Then TreeView1.ForeColor = Color.FromArgb(255, 167, 45)
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", CStr(0)) = 0 Then TreeView1.ForeColor = Color.FromArgb(55, 141, 255)
            Else
                If GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", CStr(0)) = 1 Then
                    TreeView1.ForeColor = Color.White
                Else
                    TreeView1.ForeColor = Color.FromArgb(248, 248, 255)
                End If
            End If


        Else
            TreeView1.ForeColor = Color.Black
        End If

        ' With no stored position, the form is centered on Form3; e.g. Form3.Left 100, Width 800
        ' and Me.Width 300 give 100 + 400 - 150 = 350.
        Me.Left = GetSetting("Operation Center x64 Platform", "Settings", "Tree_Photos_Window_Left", CStr(Form3.Left + (Form3.Width / 2) - (Me.Width / 2)))
        Me.Top = GetSetting("Operation Center x64 Platform", "Settings", "Tree_Photos_Window_Top", CStr(Form3.Top + (Form3.Height / 2) - (Me.Height / 2)))

        oldFont0 = GetSetting("Operation Center x64 Platform", "Settings", "Font_Name", "")
        oldFont = Form4.fmaxCopy.Text
        Me.WindowState = FormWindowState.Normal

        ' The next expansion is treated as the program's own, see BeforeExpand.
        firstExpansion = 1
        nextDir = ""
    End Sub

    Private Sub TreeView1_BeforeCollapse(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView1.BeforeCollapse
        On Error Resume Next
        If cancelAction = 1 Then
            cancelAction = 0
            ' The collapse is cancelled only once, after the Add key was pressed on an expanded
            ' node in KeyDown.
            e.Cancel = True
        Else
            ' Dropping the loaded children and restoring the empty placeholder makes the next
            ' expand read the folder again, so folders created since then appear.
            e.Node.Nodes.Clear()
            e.Node.Nodes.Add("")

            ' A trailing backslash is added so nextDir has the same form as the Location text
            ' written on double-click.
            nextDir = e.Node.Tag.ToString
            If Strings.Right(nextDir, 1) = "\" Then

            Else
                nextDir = nextDir & "\"
            End If

            ' Switching off then on restarts Timer2's interval; until it ticks, a double-click
            ' opens nextDir instead of the clicked node.
            Timer2.Enabled = False
            Timer2.Enabled = True
        End If
    End Sub

    Private Sub TreeView1_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView1.BeforeExpand
        On Error Resume Next
        Dim showHidden% = 0
        ' showHidden is 7 when hidden folders are to be shown and 0 otherwise; only the 0 test is
        ' used to skip hidden entries.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Hidden", CStr(0)) = 1 Then showHidden = 7
        e.Node.Nodes.Clear()
        Dim di As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(e.Node.Tag.ToString)
        Dim dis() As System.IO.DirectoryInfo
        dis = di.GetDirectories

        For Each d As System.IO.DirectoryInfo In dis
            ' Hidden subfolders are skipped when they are not to be shown, by jumping to label 10
            ' just before Next.
            If showHidden = 0 Then If (System.IO.File.GetAttributes(d.FullName) And System.IO.FileAttributes.Hidden) = System.IO.FileAttributes.Hidden Then GoTo 10
            Dim nodes As New TreeNode
            nodes.Tag = d.FullName
            nodes.Text = d.Name

            Dim _flag% = 0
            Dim subdi As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(d.FullName)

            ' Each child gets an empty placeholder only if it has at least one subfolder that will
            ' be shown, so empty folders show no expand glyph.
            If showHidden = 7 Then
                If subdi.GetDirectories.Count > 0 Then _flag = 1
            Else
                Dim subdis() As System.IO.DirectoryInfo = subdi.GetDirectories
                ' Stops at the first folder that is not hidden, because one is enough to set the
                ' flag.
                For Each d1 As System.IO.DirectoryInfo In subdis
                    If (System.IO.File.GetAttributes(d1.FullName) And System.IO.FileAttributes.Hidden) = System.IO.FileAttributes.Hidden Then
                        Continue For
                    End If
                    _flag = 1
                    Exit For
                Next
            End If
            If _flag = 1 Then nodes.Nodes.Add("")

            ' Nodes with empty text are left out of the tree.
            If Len(nodes.Text) > 0 Then e.Node.Nodes.Add(nodes)
10:
        Next

        ' The first expansion after initForm or a rebuild only clears the flag, so a rebuild does
        ' not arm Timer2.
        If firstExpansion = 1 Then
            firstExpansion = 0
        Else

            nextDir = e.Node.Tag.ToString
            If Strings.Right(nextDir, 1) = "\" Then

            Else
                nextDir = nextDir & "\"
            End If

            Timer2.Enabled = False
            Timer2.Enabled = True
        End If
    End Sub

    Private Sub Form31_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        On Error Resume Next
        Form3.setTreeView()
    End Sub

    Private Sub Form31_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        On Error Resume Next
        Form3.unSetTreeView()
    End Sub

    Private Sub Form31_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        Timer3.Enabled = False
        Form3.unSetTreeView()
        Me.WindowState = FormWindowState.Normal
        ' Saved so initForm can restore the position next time; the state is set to Normal first,
        ' so a maximized window does not store its maximized bounds.
        SaveSetting("Operation Center x64 Platform", "Settings", "Tree_Photos_Window_Left", CStr(Me.Left))
        SaveSetting("Operation Center x64 Platform", "Settings", "Tree_Photos_Window_Top", CStr(Me.Top))
        Form3.unsetTreeOpen()
        Timer1.Enabled = False
    End Sub

    Private Sub Form31_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        If Form4.lang.Text = "1" Then
            Me.Text = "Tree View"
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Name", "") = "" Then
        Else
            Dim fNa$ = GetSetting("Operation Center x64 Platform", "Settings", "Font_Name", "")
            TreeView1.Font = New Font(fNa, TreeView1.Font.Size)
        End If
        ' The tree font size follows Form4.fmaxCopy plus 2, e.g. "10" gives 12 pt, with the saved
        ' font name kept.
        TreeView1.Font = New Font(TreeView1.Font.Name, CInt(Form4.fmaxCopy.Text) + 2)

        ImmerImVordergrundToolStripMenuItem.Checked = False
        ' A missing Tree_always_on_top setting counts as 1, so the window stays on top by default.
        If GetSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", CStr(1)) = 1 Then
            TopMost = True
            ImmerImVordergrundToolStripMenuItem.Checked = True
        End If
        If Form4.lang.Text = "1" Then
            ImmerImVordergrundToolStripMenuItem.Text = "&Always on Top"
        End If

        ' Timer3 starts polling the font settings; Timer4 makes a one-time check for a maximized
        ' start.
        Timer3.Enabled = True
        Timer4.Enabled = True

    End Sub

    Private Sub TreeView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TreeView1.KeyDown
        On Error Resume Next
        ' Marks that the Add key was pressed on a node that is already expanded, so the collapse
        ' that follows is cancelled once.
        If e.KeyCode = Keys.Add AndAlso TreeView1.SelectedNode IsNot Nothing AndAlso TreeView1.SelectedNode.IsExpanded Then
            cancelAction = 1
        End If
        If e.KeyCode = Keys.Space Then
            TreeView1.SelectedNode.Expand()
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Nothing is done while the stored design still matches the one last applied; oldDesign
        ' starts empty, so the first tick always applies the colors.
        If oldDesign = GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") Then Return

        Me.BackColor = Form3.Panel9.BackColor
        TreeView1.BackColor = Form3.Panel9.BackColor
        Dim design$ = GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau")
        Dim borders$ = GetSetting("Operation Center x64 Platform", "Settings", "No_Blue_Borders", CStr(0))
        If design = "Schwarz" Then
            If borders = 3 Then TreeView1.ForeColor = Color.FromArgb(255, 255, 255)
            If borders = 2 Then TreeView1.ForeColor = Color.FromArgb(26, 244, 74)
            If borders = 1 Then TreeView1.ForeColor = Color.FromArgb(255, 167, 45)
            If borders = 0 Then TreeView1.ForeColor = Color.FromArgb(55, 141, 255)
        ElseIf design = "Dunkelgrau" Or design = "Dunkelblau" Then
            If borders = 1 Then
                TreeView1.ForeColor = Color.White
            Else
                TreeView1.ForeColor = Color.FromArgb(248, 248, 255)
            End If
        Else
            TreeView1.ForeColor = Color.Black
        End If
        oldDesign = GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau")
    End Sub

    Private Sub Form31_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        On Error Resume Next
        If Me.WindowState = FormWindowState.Normal Then
            ' Size is saved only in the Normal state, so a maximized or minimized size is never
            ' stored.
            SaveSetting("Operation Center x64 Platform", "Settings", "Tree_Photos_Window_Width", CStr(Me.Width))
            SaveSetting("Operation Center x64 Platform", "Settings", "Tree_Photos_Window_Height", CStr(Me.Height))
        End If
    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' Shell starts the helper executable from the program folder with the /help21 argument and
        ' does not wait for it to finish.
        Shell(My.Application.Info.DirectoryPath + "\OC-all-CPUs-Ext.exe /help21", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Nothing happens until a node has been selected, because treeCurDir is filled by
        ' BeforeSelect.
        If treeCurDir = "" Then Return
        ' When always-on-top is off, the window is made topmost for the reload so Form3 does not
        ' cover it, then set back after Activate.
        If GetSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", CStr(1)) = 0 Then
            TopMost = True
        End If
        Form4.Location.Text = treeCurDir
        If Strings.Right(Form4.Location.Text, 1) = "\" Then

        Else
            Form4.Location.Text = Form4.Location.Text & "\"
        End If
        Form3.EinlesenLokal()
        Activate()
        TreeView1.Focus()
        If GetSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", CStr(1)) = 0 Then
            TopMost = False
        End If
    End Sub

    Private Sub ImmerImVordergrundToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImmerImVordergrundToolStripMenuItem.Click
        On Error Resume Next
        ' The stored setting, not the menu check mark, decides which way the toggle goes.
        If GetSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", CStr(1)) = 1 Then
            TopMost = False
            ImmerImVordergrundToolStripMenuItem.Checked = False
            SaveSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", CStr(0))
        Else
            TopMost = True
            ImmerImVordergrundToolStripMenuItem.Checked = True
            SaveSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", CStr(1))
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub TreeView1_BeforeSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView1.BeforeSelect
        On Error Resume Next
        ' Records the node's path before the selection changes, for Button1.
        treeCurDir = e.Node.Tag.ToString
    End Sub

    Private Sub NeuEinlesenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NeuEinlesenToolStripMenuItem.Click
        On Error Resume Next
        TreeView1.Nodes.Clear()
        ' Marks the coming Expand call as the program's own, so it does not arm Timer2.
        Me.firstExpansion = 1
        Dim nodes As New TreeNode

        ' For search results there is no single folder, so the root of the first listed file's
        ' path is used.
        If Form4.Location.Text = "Suchergebnis" Then
            nodes.Text = IO.Path.GetPathRoot(Form4.Dateien.Items.Item(0).ToString)
            nodes.Tag = IO.Path.GetPathRoot(Form4.Dateien.Items.Item(0).ToString)
        Else
            ' The path root is the drive root, e.g. "D:\Fotos\" gives "D:\" ("/" under Mono).
            nodes.Text = IO.Path.GetPathRoot(Form4.Location.Text)
            nodes.Tag = IO.Path.GetPathRoot(Form4.Location.Text)
        End If

        ' The placeholder child lets the root expand and load its subfolders through BeforeExpand.
        nodes.Nodes.Add("")
        TreeView1.Nodes.Add(nodes)
        TreeView1.Nodes(0).Expand()
    End Sub

    Private Sub TreeView1_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseDoubleClick
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", CStr(1)) = 0 Then
            TopMost = True
        End If
        ' When an expand or collapse happened within Timer2's interval, that folder (nextDir,
        ' already ending in a backslash) is used; otherwise the clicked node's path gets a
        ' trailing backslash.
        If Timer2.Enabled = False Then
            Form4.Location.Text = e.Node.Tag.ToString
            If Strings.Right(Form4.Location.Text, 1) = "\" Then

            Else
                Form4.Location.Text = Form4.Location.Text & "\"
            End If
        Else
            Form4.Location.Text = Me.nextDir
        End If

        Form3.EinlesenLokal()

        Activate()
        If GetSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", CStr(1)) = 0 Then
            TopMost = False
        End If
    End Sub

    ''' <summary>
    ''' Ending the interval here makes later double-clicks use the clicked node again.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
    End Sub

    ''' <summary>
    ''' Clears TopMost only when always-on-top is turned off, then brings this window forward.
    ''' </summary>
    Public Sub checkTopMost()
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", CStr(1)) = 0 Then
            TopMost = False
        End If
        Activate()
    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        On Error Resume Next
        ' Font size and font name are checked separately, so a change in either one replaces only
        ' that part of the font.
        If oldFont = Form4.fmaxCopy.Text Then
        Else
            oldFont = Form4.fmaxCopy.Text
            TreeView1.Font = New Font(TreeView1.Font.Name, CInt(Form4.fmaxCopy.Text) + 2)
        End If

        ' An empty saved font name returns here once oldFont0 is empty, so the tree keeps its
        ' current face.
        If oldFont0 = GetSetting("Operation Center x64 Platform", "Settings", "Font_Name", "") Then Return
        oldFont0 = GetSetting("Operation Center x64 Platform", "Settings", "Font_Name", "")
        TreeView1.Font = New Font(GetSetting("Operation Center x64 Platform", "Settings", "Font_Name", ""), TreeView1.Font.Size)
    End Sub

    Private Sub Form31_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        On Error Resume Next
        dekorPanelBottom.Width = Me.Width
        ' Places the bottom panel so its lower edge is as far below the tree as the tree's top is
        ' from the form's top; e.g. Top 25, Height 400 and panel height 5 give 400 + 50 - 5 = 445.
        dekorPanelBottom.Top = TreeView1.Height + Fix(TreeView1.Top * 2) - dekorPanelBottom.Height
    End Sub

    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        On Error Resume Next
        Timer4.Enabled = False
        ' A form still maximized on the first Timer4 tick after loading is passed to Timer5, which
        ' restores the Normal state once.
        If Me.WindowState = FormWindowState.Maximized Then Timer5.Enabled = True
    End Sub

    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        On Error Resume Next
        Timer5.Enabled = False
        If Me.WindowState = FormWindowState.Maximized Then Me.WindowState = FormWindowState.Normal
    End Sub
End Class
