' Manages the two-tab strips above the two file lists: pane 1 uses Tab1/Tab1b with ListView1 and
' Form2.Location, and pane 2 uses Tab2/Tab2b with ListView2 and Form2.Location_b. Each pane's
' state field (tab1_tab, tab2_tab) is 0 while only the "Tab +" button shows, 1 while the first tab
' is active and 2 while the second is. Switching saves the active tab's folder and top item into
' its slot with tabNSave, then restores the other slot with tabNLoad, and recolours both buttons
' from the Design setting. Every mouse-down stores the pressed tab in tabN_tab2close, which tells
' the close menu item which tab it closes.
Imports Microsoft.VisualBasic.Devices
Imports Microsoft.Win32
Imports System.ComponentModel
Imports System.IO.Compression
Imports Microsoft.VisualBasic.FileIO
Imports System.Media
Imports System.Net.NetworkInformation
Imports System.Threading.Thread
Imports System.Security.Cryptography
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles a press on the second tab of pane 1. The close target is recorded before the button
    ''' check, so a right-click that opens the context menu marks this tab for the close item.
    ''' </summary>
    Private Sub Tab1b_MouseDown(sender As Object, e As MouseEventArgs) Handles Tab1b.MouseDown
        On Error Resume Next
        tab1_tab2close = 2
        If e.Button = MouseButtons.Left Then
            ' If this tab is already active, only the list is refocused. Otherwise the first tab's
            ' folder goes into slot 0 before slot 1 is restored.
            If tab1_tab = 2 Then
                hideMenus()
                Form2.Fenster.Text = 1
                ListView1.Focus()
            Else
                tab1Save(0)
                tab1Load(1)

                ' bcb colours the inactive tab and bcf the active one. The Design setting, read
                ' with default "Dunkelgrau", overrides them per theme: "Schwarz" gives inactive
                ' 24,24,24 and active 48,48,48, while "Blau", "Sandstein" and "Weiß" change only
                ' the inactive colour.
                Dim bcb = Form2.backCol2.BackColor
                Dim bcf = Form2.backCol3.BackColor
                If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Then
                    bcf = Color.FromArgb(68, 70, 73)
                End If
                If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                    bcb = Color.FromArgb(24, 24, 24)
                    bcf = Color.FromArgb(48, 48, 48)
                End If
                If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Then
                    bcb = Color.FromArgb(110, 125, 173)
                End If
                If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Sandstein" Then
                    bcb = Color.FromArgb(237, 231, 225)
                End If
                If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Weiß" Then
                    bcb = Color.FromArgb(244, 244, 244)
                End If

                Tab1.BackColor = bcb
                Tab1b.BackColor = bcf

                tab1_tab = 2
            End If
        End If
    End Sub

    ''' <summary>
    ''' Collapses pane 1 back to the single "Tab +" button. The other slot is loaded only if the
    ''' closed tab (tab1_tab2close) is the active one, so the folder of the remaining tab stays on
    ''' screen. For example, closing tab 2 while tab1_tab = 2 loads slot 0. Closing the inactive tab
    ''' leaves the list untouched.
    ''' </summary>
    Private Sub TabschließenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TabschließenToolStripMenuItem.Click
        On Error Resume Next
        Tab1.Text = "Tab +"
            Tab1b.Visible = False
        resizingTabs()
        Me.Refresh
        If tab1_tab = tab1_tab2close Then
            If tab1_tab2close = 2 Then
                tab1Load(0)
            Else
                tab1Load(1)
            End If
        End If
10:
        ' The remaining button gets the colour the switch handlers use for an inactive tab in the
        ' same theme.
        Dim bcf = Form2.backCol2.BackColor
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            bcf = Color.FromArgb(24, 24, 24)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Then
            bcf = Color.FromArgb(110, 125, 173)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Sandstein" Then
            bcf = Color.FromArgb(237, 231, 225)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Weiß" Then
            bcf = Color.FromArgb(244, 244, 244)
        End If

        Tab1.BackColor = bcf
        
        hideMenus()
        Form2.Fenster.Text = 1
        ListView1.Focus
        ' State 0 makes the next click on Tab1 create the second tab again instead of switching.
        tab1_tab = 0
    End Sub

    ''' <summary>
    ''' Records tab 1 of pane 2 as the close target for any button; only the left button switches.
    ''' </summary>
    Private Sub Tab2_MouseDown(sender As Object, e As MouseEventArgs) Handles Tab2.MouseDown
        On Error Resume Next
        tab2_tab2close = 1
        If e.Button = MouseButtons.Left Then
            tab2click
        End If
    End Sub
    ''' <summary>
    ''' Mirrors tab1click for pane 2, using ListView2, Form2.Location_b and Fenster value 2.
    ''' </summary>
    Sub tab2click()
        On Error Resume Next
        If tab2_tab = 1 Then
            hideMenus()
            Form2.Fenster.Text = 2
            ListView2.Focus()
        Else
            Dim bcb = Form2.backCol2.BackColor
            Dim bcf = Form2.backCol3.BackColor
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Then
                bcf = Color.FromArgb(68, 70, 73)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                bcb = Color.FromArgb(24, 24, 24)
                bcf = Color.FromArgb(48, 48, 48)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Then
                bcb = Color.FromArgb(110, 125, 173)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Sandstein" Then
                bcb = Color.FromArgb(237, 231, 225)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Weiß" Then
                bcb = Color.FromArgb(244, 244, 244)
            End If

            ' Pressing "Tab +" opens a second tab. Both slots get the current folder, Tab2b
            ' appears at Tab2's height, and the new second tab becomes active (state 2). No reload
            ' is needed, because both slots show the same folder.
            If Tab2.Text = "Tab +" Then
                tab2Save(0)
                tab2Save(1)

                Tab2b.Top = Tab2.Top
                Tab2b.Visible = True

                Tab2.Text = "Tab 1"
                resizingTabs()
                Tab2.BackColor = bcb
                Tab2b.BackColor = bcf
                hideMenus()
                Form2.Fenster.Text = 2
                ListView2.Focus()
                tab2_tab = 2
            Else
                ' Returning from the second tab: its position is saved to slot 1 before slot 0 is
                ' restored.
                tab2Save(1)
                tab2Load(0)
                Tab2.BackColor = bcf
                Tab2b.BackColor = bcb
                hideMenus()
                Form2.Fenster.Text = 2
                ListView2.Focus()
                tab2_tab = 1
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same flow as Tab1b_MouseDown, for pane 2.
    ''' </summary>
    Private Sub Tab2b_MouseDown(sender As Object, e As MouseEventArgs) Handles Tab2b.MouseDown
        On Error Resume Next
        tab2_tab2close = 2
        If e.Button = MouseButtons.Left Then
            If tab2_tab = 2 Then
                hideMenus()
                Form2.Fenster.Text = 2
                ListView2.Focus()
            Else
                tab2Save(0)
                tab2Load(1)

                Dim bcb = Form2.backCol2.BackColor
                Dim bcf = Form2.backCol3.BackColor
                If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Then
                    bcf = Color.FromArgb(68, 70, 73)
                End If
                If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                    bcb = Color.FromArgb(24, 24, 24)
                    bcf = Color.FromArgb(48, 48, 48)
                End If
                If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Then
                    bcb = Color.FromArgb(110, 125, 173)
                End If
                If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Sandstein" Then
                    bcb = Color.FromArgb(237, 231, 225)
                End If
                If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Weiß" Then
                    bcb = Color.FromArgb(244, 244, 244)
                End If

                Tab2.BackColor = bcb
                Tab2b.BackColor = bcf

                tab2_tab = 2
            End If
        End If
    End Sub

    ''' <summary>
    ''' Close item for pane 2; it follows the same rules as TabschließenToolStripMenuItem_Click,
    ''' with tab2_tab2close choosing the slot to restore.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        On Error Resume Next
        Tab2.Text = "Tab +"
        Tab2b.Visible = False
        resizingTabs()
        Me.Refresh
        If tab2_tab = tab2_tab2close Then
            If tab2_tab2close = 2 Then
                tab2Load(0)
            Else
                tab2Load(1)
            End If
        End If
10:
        Dim bcf = Form2.backCol2.BackColor
        Dim bcf2 = Form2.backCol3.BackColor
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            bcf = Color.FromArgb(24, 24, 24)
            bcf2 = Color.FromArgb(36, 36, 36)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Then
            bcf = Color.FromArgb(110, 125, 173)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Sandstein" Then
            bcf = Color.FromArgb(237, 231, 225)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Weiß" Then
            bcf = Color.FromArgb(244, 244, 244)
        End If

        Tab2.BackColor = bcf
        
        hideMenus()
        Form2.Fenster.Text = 2
       ListView2.Focus
        tab2_tab = 0
    End Sub

    ''' <summary>
    ''' Cancels the menu while pane 1 shows only the "Tab +" button, so close is offered only when
    ''' two tabs exist.
    ''' </summary>
    Private Sub ContextMenuStrip4_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuStrip4.Opening
        On Error Resume Next
        If Tab1.Text = "Tab +" Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Same guard for pane 2, keyed on Tab2's label.
    ''' </summary>
    Private Sub ContextMenuStrip5_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuStrip5.Opening
        On Error Resume Next
        If Tab2.Text = "Tab +" Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Records tab 1 as the close target for any button; only the left button switches.
    ''' </summary>
    Private Sub Tab1_MouseDown(sender As Object, e As MouseEventArgs) Handles Tab1.MouseDown
        On Error Resume Next
        tab1_tab2close = 1
        If e.Button = MouseButtons.Left Then
            tab1click()
        End If
    End Sub
    ''' <summary>
    ''' States: 1 means tab 1 is already shown. State 0 (single "Tab +" button) and state 2 (second
    ''' tab active) both lead to the recolouring branch below, which the label check then splits.
    ''' </summary>
    Sub tab1click()
        On Error Resume Next
        If tab1_tab = 1 Then
            hideMenus()
            Form2.Fenster.Text = 1
            ListView1.Focus()
        Else
            Dim bcb = Form2.backCol2.BackColor
            Dim bcf = Form2.backCol3.BackColor
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Then
                bcf = Color.FromArgb(68, 70, 73)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                bcb = Color.FromArgb(24, 24, 24)
                bcf = Color.FromArgb(48, 48, 48)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Then
                bcb = Color.FromArgb(110, 125, 173)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Sandstein" Then
                bcb = Color.FromArgb(237, 231, 225)
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Weiß" Then
                bcb = Color.FromArgb(244, 244, 244)
            End If

            ' Creating the second tab copies the current folder into both slots. For example, a
            ' folder scrolled to top item 12 gives tab1_location0 = tab1_location and tab1_max0 =
            ' tab1_max = 12.
            If Tab1.Text = "Tab +" Then
                tab1Save(0)
                tab1Save(1)

                ' resizingTabs is called only after Tab1b is visible and Tab1 is relabelled, so
                ' the layout sees both buttons.
                Tab1b.Top = Tab1.Top
                Tab1b.Visible = True

                Tab1.Text = "Tab 1"
                resizingTabs()
                Tab1.BackColor = bcb
                Tab1b.BackColor = bcf
                hideMenus()
                Form2.Fenster.Text = 1
                ListView1.Focus()
                tab1_tab = 2
            Else
                ' Leaving the second tab: slot 1 is saved first so the return trip restores the
                ' same folder and scroll position.
                tab1Save(1)
                tab1Load(0)
                Tab1.BackColor = bcf
                Tab1b.BackColor = bcb
                hideMenus()
                Form2.Fenster.Text = 1
                ListView1.Focus()
                tab1_tab = 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Slot 0 is the first tab of a pane (tabN_location0), slot 1 the second (tabN_location); each
    ''' keeps the folder and the index of the top item of the list.
    ''' </summary>
    Sub tab1Save(slot As Integer)
        On Error Resume Next
        ' The index of the top visible item stands for the scroll position. An empty list has no
        ' TopItem, so 0 is stored.
        Dim top As Integer = 0
        If ListView1.TopItem IsNot Nothing Then top = ListView1.TopItem.Index
        If slot = 0 Then
            tab1_location0 = Form2.Location.Text
            tab1_max0 = top
        Else
            tab1_location = Form2.Location.Text
            tab1_max = top
        End If
    End Sub
    ''' <summary>
    ''' Same as tab1Save for pane 2, reading ListView2 and Form2.Location_b.
    ''' </summary>
    Sub tab2Save(slot As Integer)
        On Error Resume Next
        Dim top As Integer = 0
        If ListView2.TopItem IsNot Nothing Then top = ListView2.TopItem.Index
        If slot = 0 Then
            tab2_location0 = Form2.Location_b.Text
            tab2_max0 = top
        Else
            tab2_location = Form2.Location_b.Text
            tab2_max = top
        End If
    End Sub
    ''' <summary>
    ''' Order matters here. Fenster and the location field are set before EinlesenLokal runs, and
    ''' the saved top index is applied only afterwards. If the index is beyond the item count, Items
    ''' throws, and On Error Resume Next leaves the scroll position unchanged.
    ''' </summary>
    Sub tab1Load(slot As Integer)
        On Error Resume Next
        Form2.Fenster.Text = 1
        If slot = 0 Then Form2.Location.Text = tab1_location0 Else Form2.Location.Text = tab1_location
        EinlesenLokal()
        If slot = 0 Then ListView1.TopItem = ListView1.Items(tab1_max0) Else ListView1.TopItem = ListView1.Items(tab1_max)
    End Sub
    ''' <summary>
    ''' Pane 2 counterpart of tab1Load, with Fenster set to 2 and Location_b as the folder field.
    ''' </summary>
    Sub tab2Load(slot As Integer)
        On Error Resume Next
        Form2.Fenster.Text = 2
        If slot = 0 Then Form2.Location_b.Text = tab2_location0 Else Form2.Location_b.Text = tab2_location
        EinlesenLokal()
        If slot = 0 Then ListView2.TopItem = ListView2.Items(tab2_max0) Else ListView2.TopItem = ListView2.Items(tab2_max)
    End Sub
End Class
