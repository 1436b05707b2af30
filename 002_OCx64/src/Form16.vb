' Shows a folder tree for picking a directory and sends the chosen path to Form2's location box
' for Form1 to reload. The tree loads lazily: a node that has subfolders gets one empty
' placeholder child so it shows an expand sign, BeforeExpand replaces that child with the real
' subfolders, and BeforeCollapse puts the placeholder back. Each expand or collapse after the
' first stores its folder in nextDir and restarts Timer1, and a double-click that arrives while
' Timer1 is running uses nextDir instead of the clicked node. initForm must run before use: it
' copies the list view's look, restores position and the on-top flag, and starts Timer2 and
' Timer3.
Option Strict Off
Option Explicit On

Public Class Form16
    ''' <summary>
    ''' Set to 1 by the numeric-keypad plus key on an expanded node; the next BeforeCollapse
    ''' consumes it and cancels that collapse once.
    ''' </summary>
    Dim cancelAction = 0
    ''' <summary>
    ''' While 1, the next BeforeExpand loads children but skips arming Timer1, so filling the root
    ''' does not count as a user expansion.
    ''' </summary>
    Dim firstExpansion
    ''' <summary>
    ''' Folder of the last expand or collapse, always stored with a trailing backslash.
    ''' </summary>
    Dim nextDir As String
    ''' <summary>
    ''' Last applied font name and size, compared by Timer2 to detect changes; oldFont holds a
    ''' number as text, and Option Strict Off allows the comparison.
    ''' </summary>
    Dim oldFont0, oldFont As String
    ''' <summary>
    ''' Set by BeforeSelect to the Tag of the node being selected; Button1 does nothing while it is
    ''' empty.
    ''' </summary>
    Dim treeCurDir As String
    '--------------------------------------------------------------------------------------
    '>>>> Helferroutinen
    Sub initForm()
        On Error Resume Next
        nextDir = ""
        If Form2.lang.Text = "1" Then
            Me.Text = "Tree View"
        End If
        Me.Icon = Form1.Icon
        TreeView1.BackColor = Form1.ListView1.BackColor
        TreeView1.ForeColor = Form1.ListView1.ForeColor
        dekorPanelBottom.BackColor = Form1.dekorBottom.BackColor
        TreeView1.Font = New Font(Form1.ListView1.Font.Name, Form1.ListView1.Font.Size)
        ' The saved font name seeds oldFont0 so Timer2 only reacts to later changes.
        oldFont0 = GetSetting("Operation Center x64 Platform", "Settings", "Font_Name", "")
        oldFont = Form1.ListView1.Font.Size
        Me.TopMost = False
        ImmerImVordergrundToolStripMenuItem.Checked = False
        ' The default of 1 means the window stays on top unless the setting was saved as 0.
        If GetSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", 1) = 1 Then
            TopMost = True
            ImmerImVordergrundToolStripMenuItem.Checked = True
        End If
        ' The default centres the window over Form1, e.g. Form1 at Left 100 with Width 800 and
        ' this form 300 wide gives 100 + 400 - 150 = 350.
        Me.Left = GetSetting("Operation Center x64 Platform", "Settings", "Tree_Window_Left", Form1.Left + Form1.Width / 2 - Me.Width / 2)
        Me.Top = GetSetting("Operation Center x64 Platform", "Settings", "Tree_Window_Top", Form1.Top + Form1.Height / 2 - Me.Height / 2)
        If Form2.lang.Text = "1" Then
            ImmerImVordergrundToolStripMenuItem.Text = "&Always on Top"
        End If

        Timer2.Enabled = True
        Timer3.Enabled = True
        firstExpansion = 1
    End Sub
    '--------------------------------------------------------------------------------------
    '>>>> Baumansicht
    Private Sub TreeView1_BeforeCollapse(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView1.BeforeCollapse
        On Error Resume Next
        ' Swallows exactly one collapse after the plus key; any later collapse runs normally.
        If cancelAction = 1 Then
            cancelAction = 0
            e.Cancel = True
        Else
            ' Dropping the loaded children and adding a blank one keeps the expand sign and forces
            ' a fresh read on the next expand.
            e.Node.Nodes.Clear()
            e.Node.Nodes.Add("")
            nextDir = e.Node.Tag.ToString
            If Microsoft.VisualBasic.Right(nextDir, 1) = "\" Then
            Else
                nextDir = nextDir + "\"
            End If
            ' Switching off and on restarts Timer1's interval rather than leaving an earlier
            ' countdown running.
            Timer1.Enabled = False
            Timer1.Enabled = True
        End If
    End Sub

    Private Sub TreeView1_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView1.BeforeExpand
        On Error Resume Next
        Dim showHidden = 0
        ' showHidden is 7 when hidden folders should be listed and 0 when they are filtered out.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Hidden", 0) = 1 Then showHidden = 7
        e.Node.Nodes.Clear()
        Dim dirinfo As New System.IO.DirectoryInfo(e.Node.Tag.ToString)
        For Each d In dirinfo.GetDirectories
            If showHidden = 0 Then
                ' Hidden folders are skipped by jumping to label 10, which continues with the next
                ' folder.
                If System.IO.File.GetAttributes(d.FullName) And System.IO.FileAttributes.Hidden Then GoTo 10
            End If
            Dim newNode As New TreeNode
            newNode.Tag = d.FullName
            newNode.Text = d.Name
            Dim hasSubDir = 0
            Dim dirinfo2 As New IO.DirectoryInfo(d.FullName) 'checking for subdirs
            ' With hidden folders shown, any subfolder earns a placeholder; otherwise only a
            ' non-hidden subfolder does, and the scan stops at the first one found.
            If showHidden = 7 Then
                If dirinfo2.GetDirectories.Count > 0 Then hasSubDir = 1
            Else
                For Each d2 In dirinfo2.GetDirectories
                    If System.IO.File.GetAttributes(d2.FullName) And System.IO.FileAttributes.Hidden Then
                    Else
                        hasSubDir = 1
                        Exit For
                    End If
                Next
            End If
            If hasSubDir = 1 Then newNode.Nodes.Add("")
            ' A folder whose name is empty is not added.
            If Len(newNode.Text) > 0 Then
                e.Node.Nodes.Add(newNode)
            End If
10:
        Next
        ' The first expansion after initForm or a reload clears the flag and jumps past the Timer1
        ' arming.
        If firstExpansion = 1 Then
            firstExpansion = 0
            GoTo 20
        End If
        ' e.g. Tag "C:\Data" becomes nextDir "C:\Data\".
        nextDir = e.Node.Tag.ToString
        If Microsoft.VisualBasic.Right(nextDir, 1) = "\" Then
        Else
            nextDir = nextDir + "\"
        End If
        Timer1.Enabled = False
        Timer1.Enabled = True
20:
    End Sub

    Private Sub TreeView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TreeView1.KeyDown
        On Error Resume Next
        ' Only plus on an already expanded node arms cancelAction; space expands the selected
        ' node.
        If e.KeyCode = Keys.Add And TreeView1.SelectedNode.IsExpanded = True Then
            cancelAction = 1
        End If
        If e.KeyCode = Keys.Space Then
            TreeView1.SelectedNode.Expand()
        End If
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Dim nextApp As String
        ' The wait cursor covers only the launch of the helper executable, not the helper's
        ' runtime.
        Me.Cursor = Cursors.WaitCursor
        nextApp = My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /help21"
        Shell(nextApp, vbNormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub TreeView1_BeforeSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView1.BeforeSelect
        On Error Resume Next
        treeCurDir = e.Node.Tag.ToString
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        If treeCurDir = "" Then Exit Sub
        ' When the on-top setting is off, the window is topmost only while the reload and Activate
        ' run, then switched back.
        If GetSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", 1) = 0 Then
            TopMost = True
        End If
        ' Form2.Fenster.Text "2" sends the path to Location_b, anything else to Location; a
        ' trailing backslash is added if missing.
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = treeCurDir
            If Microsoft.VisualBasic.Right(Form2.Location_b.Text, 1) = "\" Then
            Else
                Form2.Location_b.Text = Form2.Location_b.Text + "\"
            End If
            Form1.EinlesenLokal()
        Else
            Form2.Location.Text = treeCurDir
            If Microsoft.VisualBasic.Right(Form2.Location.Text, 1) = "\" Then
            Else
                Form2.Location.Text = Form2.Location.Text + "\"
            End If
            Form1.EinlesenLokal()
        End If
        Me.Activate()
        TreeView1.Focus()
        If GetSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", 1) = 0 Then
            TopMost = False
        End If
    End Sub
    Private Sub ImmerImVordergrundToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImmerImVordergrundToolStripMenuItem.Click
        On Error Resume Next
        ' The toggle reads the stored setting rather than the menu check, then flips TopMost, the
        ' check and the stored value together.
        If GetSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", 1) = 1 Then
            TopMost = False
            ImmerImVordergrundToolStripMenuItem.Checked = False
            SaveSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", 0)
        Else
            TopMost = True
            ImmerImVordergrundToolStripMenuItem.Checked = True
            SaveSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", 1)
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub NeuEinlesenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuEinlesenToolStripMenuItem.Click
        On Error Resume Next
        ' Re-arming firstExpansion makes the root Expand below load the drive without arming
        ' Timer1.
        firstExpansion = 1
        TreeView1.Nodes.Clear()
        Dim firstNode As New TreeNode
        If Form2.Fenster.Text = "2" Then
            ' The root is the first three characters of the current location, e.g. "D:\Work\"
            ' gives "D:\", and gets a placeholder so Expand can fill it.
            firstNode.Text = Microsoft.VisualBasic.Left(Form2.Location_b.Text, 3)
            firstNode.Tag = Microsoft.VisualBasic.Left(Form2.Location_b.Text, 3)
        Else
            firstNode.Text = Microsoft.VisualBasic.Left(Form2.Location.Text, 3)
            firstNode.Tag = Microsoft.VisualBasic.Left(Form2.Location.Text, 3)
        End If
        firstNode.Nodes.Add("")
        TreeView1.Nodes.Add(firstNode)
        TreeView1.Nodes.Item(0).Expand()
    End Sub

    Private Sub TreeView1_NodeMouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseDoubleClick
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", 1) = 0 Then
            TopMost = True
        End If
        ' A double-click also expands or collapses the node, which arms Timer1; while it runs,
        ' nextDir, already ending in a backslash, is used instead of the clicked node's Tag.
        If Timer1.Enabled = False Then
            If Form2.Fenster.Text = "2" Then
                Form2.Location_b.Text = e.Node.Tag.ToString
                If Microsoft.VisualBasic.Right(Form2.Location_b.Text, 1) = "\" Then
                Else
                    Form2.Location_b.Text = Form2.Location_b.Text + "\"
                End If
            Else
                Form2.Location.Text = e.Node.Tag.ToString
                If Microsoft.VisualBasic.Right(Form2.Location.Text, 1) = "\" Then
                Else
                    Form2.Location.Text = Form2.Location.Text + "\"
                End If
            End If
        Else
            If Form2.Fenster.Text = "2" Then
                Form2.Location_b.Text = nextDir
            Else
                Form2.Location.Text = nextDir
            End If
        End If
        Form1.EinlesenLokal()
        Me.Activate()
        If GetSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", 1) = 0 Then
            TopMost = False
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Single-shot: the enabled state alone marks the window after an expand or collapse.
        Timer1.Enabled = False
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        ' Polled so the tree follows font changes made elsewhere; a size change keeps the current
        ' face, a saved name change applies that name at the list view's size.
        If oldFont = Form1.ListView1.Font.Size Then
        Else
            oldFont = Form1.ListView1.Font.Size
            TreeView1.Font = New Font(TreeView1.Font.Name, Form1.ListView1.Font.Size)
        End If
        If oldFont0 = GetSetting("Operation Center x64 Platform", "Settings", "Font_Name", "") Then
        Else
            oldFont0 = GetSetting("Operation Center x64 Platform", "Settings", "Font_Name", "")
            TreeView1.Font = New Font(GetSetting("Operation Center x64 Platform", "Settings", "Font_Name", ""), Form1.ListView1.Font.Size)
        End If
    End Sub

    Private Sub Form16_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        Timer2.Enabled = False
    End Sub

    Private Sub Form16_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Restoring Normal first means the saved Left and Top are those of the restored window,
        ' not a minimized or maximized one.
        Me.WindowState = FormWindowState.Normal
        SaveSetting("Operation Center x64 Platform", "Settings", "Tree_Window_Left", Me.Left)
        SaveSetting("Operation Center x64 Platform", "Settings", "Tree_Window_Top", Me.Top)
        Form1.unsetTreeOpen()
    End Sub

    Private Sub Form16_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        On Error Resume Next
        dekorPanelBottom.Width = Me.Width
        ' Places the panel relative to the tree, e.g. tree Top 4 and Height 300 with a 10-high
        ' panel gives Top 300 + 8 - 10 = 298.
        dekorPanelBottom.Top = TreeView1.Height + Fix(TreeView1.Top * 2) - dekorPanelBottom.Height
    End Sub

    Private Sub Form16_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub Form16_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        On Error Resume Next
        ' Size is saved only for a normal window, so maximized or minimized sizes are never
        ' stored.
        If Me.WindowState = FormWindowState.Normal Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Tree_Width", Me.Width)
            SaveSetting("Operation Center x64 Platform", "Settings", "Tree_Height", Me.Height)
        End If
    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        ' One-shot started by initForm; if the form opened maximized, Timer4 later returns it to
        ' Normal unless it has already left that state.
        Timer3.Enabled = False
        If Me.WindowState = FormWindowState.Maximized Then
            Timer4.Enabled = True
        End If
    End Sub

    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        On Error Resume Next
        Timer4.Enabled = False
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        End If
    End Sub
End Class
