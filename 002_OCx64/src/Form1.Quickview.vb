' Updates the active pane's status bar and the quick-view preview whenever the selection in one of
' two file lists changes, then fills the task links for the selected item. Quickview first writes
' the selection count and total size to the status bar; if the preview menu item is checked, it
' then shows the name, date, size and description, sorts the path by extension into a preview kind
' held in [pz], and renders that kind either in the main panel or on Form23 when
' quickviewOn2ndScreen is 1. Several kinds are produced by helper executables started hidden,
' which exchange paths and results with this method through registry values and temporary files
' that it polls with fixed timeouts. The fields lastQuickviewDn and rememberSelected0/1 persist
' across calls to skip repeated work for an unchanged selection, and quickviewPreviewLimit is
' adjusted on each call. Finally the six taskSel labels are filled from the kind found by
' extension, saved before any size or selection override.
Imports System.IO
Imports System.IO.Compression
Imports System.Security.Cryptography
Imports System.Text
Imports System.Drawing.Printing
Imports System.Net.Mail
Imports Microsoft.Win32
Imports System.ComponentModel
Imports System.Media
Imports System.Web.HttpUtility
Imports System.Runtime.InteropServices
Imports System.Security.AccessControl
Imports System.Security.Permissions
Imports System.Security.Principal

Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Builds the whole quick view for the full path dn. Passing f = 1 keeps the header and task
    ''' links current but skips loading image, text and CSV content; the other preview kinds still
    ''' load. On Error Resume Next makes every failing statement continue with the next one, so a
    ''' vanished file or an unreadable image leaves the earlier control states in place instead of
    ''' raising an error.
    ''' </summary>
    Sub Quickview(dn As String, f As Integer)
        On Error Resume Next

        ' A leaveQuickview value of 1 suppresses the whole update, including the status bar.
        If leaveQuickview = 1 Then Exit Sub

        ' Form2.Fenster.Text "2" means the second file pane is active, so ListView2,
        ' Form2.Location_b and Status2 are used; any other value selects ListView1, Form2.Location
        ' and Status1. The same split repeats through the whole method.
        If Form2.Fenster.Text = "2" Then
            ' A single selection always goes to the duplicate check. With zero or several items,
            ' the check runs only when the count equals the remembered one; a different count
            ' jumps past it, so the view is rebuilt even though dn may be unchanged.
            If ListView2.SelectedItems.Count = 1 Then GoTo sameDnCheck
            If rememberSelected1 = ListView2.SelectedItems.Count Then
                rememberSelected1 = ListView2.SelectedItems.Count
            Else
                GoTo continueQV
            End If
        Else
            If ListView1.SelectedItems.Count = 1 Then GoTo sameDnCheck
            If rememberSelected0 = ListView1.SelectedItems.Count Then
                rememberSelected0 = ListView1.SelectedItems.Count
            Else
                GoTo continueQV
            End If
        End If

sameDnCheck:

        ' Returns early when this path was already shown by the previous call, for example after a
        ' click on the file that is already selected. lastQuickviewDn is assigned before any later
        ' exit, so the next call with the same path stops here.
        If lastQuickviewDn = dn Then Exit Sub

continueQV:

        lastQuickviewDn = dn

        Dim g As String = ""
        Dim l As String = ""
        Dim d As Integer = 0
        ' nosel is a Long sum of FileLen results, used only for the status bar text.
        Dim nosel As Long = 0

        If Form2.Fenster.Text = "2" Then
            ' Panel27 is hidden whenever the selection is not exactly one item; it is made visible
            ' again near the end only when a preview kind was found and no helper timed out.
            If ListView2.SelectedItems.Count = 0 Or ListView2.SelectedItems.Count > 1 Then Panel27.Visible = False

            ' With nothing selected, or only the parent entry "..", the status bar falls back to
            ' the saved text in status2_copy and control goes straight to the preview part, which
            ' then shows "Nothing selected".
            If ListView2.SelectedItems.Count = 0 Then
                Status2.Text = status2_copy
                GoTo OnToPreview
            End If
            If ListView2.SelectedItems.Count = 1 Then
                If ListView2.SelectedItems(0).Text = ".." Then
                    Status2.Text = status2_copy
                    GoTo OnToPreview
                End If
            End If

            ' The size total is computed only while the status bar is visible, with the
            ' AppStarting cursor shown during the loop. Entries that are not files, such as
            ' folders, add nothing because File.Exists is false for them.
            If Status2.Visible = True Then
                Cursor = Cursors.AppStarting

                ' Milliseconds since a fixed epoch; only the difference to later readings matters,
                ' giving the loop a 5000 ms budget.
                Dim milliseconds2 As Double = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds

                For i As Integer = 0 To ListView2.SelectedItems.Count - 1
                    If File.Exists(Form2.Location_b.Text & ListView2.SelectedItems(i).Text) = True Then nosel += FileLen(Form2.Location_b.Text & ListView2.SelectedItems(i).Text)
                    ' If summing takes longer than 5000 ms, nosel is zeroed and the loop stops, so
                    ' the status bar shows the item count without a partial size.
                    If (milliseconds2 + 5000) < (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then nosel = 0 : Exit For
                Next
                Cursor = Cursors.Arrow
            End If

            ' Singular or plural wording in English when Form2.lang.Text is "1", German otherwise.
            ' Any count other than one also hides editDescrLabel.
            If ListView2.SelectedItems.Count = 1 Then
                If Form2.lang.Text = "1" Then
                    l = CStr(ListView2.SelectedItems.Count) & " object selected"
                Else
                    l = CStr(ListView2.SelectedItems.Count) & " Objekt ausgewählt"
                End If
            Else
                If Form2.lang.Text = "1" Then
                    l = CStr(ListView2.SelectedItems.Count) & " objects selected"
                Else
                    l = CStr(ListView2.SelectedItems.Count) & " Objekte ausgewählt"
                End If

                editDescrLabel.Visible = False
            End If

            ' The total is shown in the largest unit reached, each later test overriding the
            ' earlier one: 500000 bytes gives Fix(488.28) = "488 KB.", 3500000 passes the 1048576
            ' test and gives Format(3.34, "#.0") = "3.3 MB.", and 2147483648 passes 1073741824 and
            ' gives "2.0 GB.". A total of zero leaves the count alone in the text.
            If nosel > 0 Then
                g = Fix(nosel / 1024) & " KB."
                If nosel >= 1048576L Then g = Format((nosel / 1048576), "#.0") & " MB."
                If nosel >= 1073741824L Then g = Format((nosel / 1073741824), "#.0") & " GB."
                l = l & ", " & g
            End If
            Status2.Text = l
        Else
            ' Same status bar logic for the first pane, using ListView1, Status1 and status1_copy.
            If ListView1.SelectedItems.Count = 0 Or ListView1.SelectedItems.Count > 1 Then Panel27.Visible = False

            If ListView1.SelectedItems.Count = 0 Then
                Status1.Text = status1_copy
                GoTo OnToPreview
            End If
            If ListView1.SelectedItems.Count = 1 Then
                If ListView1.SelectedItems(0).Text = ".." Then
                    Status1.Text = status1_copy
                    GoTo OnToPreview
                End If
            End If

            If Status1.Visible = True Then
                Cursor = Cursors.AppStarting

                Dim milliseconds2 As Double = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds

                For i As Integer = 0 To ListView1.SelectedItems.Count - 1
                    ' Form2.Location.Text is used directly as a prefix to the item text, so it has
                    ' to end with a path separator for File.Exists and FileLen to find the item.
                    If File.Exists(Form2.Location.Text & ListView1.SelectedItems(i).Text) = True Then nosel += FileLen(Form2.Location.Text & ListView1.SelectedItems(i).Text)
                    If (milliseconds2 + 5000) < (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then nosel = 0 : Exit For
                Next
                Cursor = Cursors.Arrow
            End If

            If ListView1.SelectedItems.Count = 1 Then
                If Form2.lang.Text = "1" Then
                    l = CStr(ListView1.SelectedItems.Count) & " object selected"
                Else
                    l = CStr(ListView1.SelectedItems.Count) & " Objekt ausgewählt"
                End If
            Else
                If Form2.lang.Text = "1" Then
                    l = CStr(ListView1.SelectedItems.Count) & " objects selected"
                Else
                    l = CStr(ListView1.SelectedItems.Count) & " Objekte ausgewählt"
                End If

                editDescrLabel.Visible = False
            End If

            If nosel > 0 Then
                g = Fix(nosel / 1024) & " KB."
                If nosel >= 1048576L Then g = Format((nosel / 1048576), "#.0") & " MB."
                If nosel >= 1073741824L Then g = Format((nosel / 1073741824), "#.0") & " GB."
                l = l & ", " & g
            End If
            Status1.Text = l
        End If

OnToPreview:

        ' Everything below is the preview; with the preview menu item unchecked, only the status
        ' bar was updated.
        If AufgabenVorschauToolStripMenuItem.Checked = False Then Exit Sub

        Dim inhaltLabel As String = ""
        Dim nosel_for_fname As Long = 0
        Dim descrtext As String = ""

        ' Old tooltips are removed so the name tooltip set further down always belongs to the
        ' current item.
        toolTipQV.RemoveAll()

        ' An empty path or one ending in "\.." sets the header to "Nothing selected", hides the
        ' panel, the quick task links and editDescrLabel, clears Label8 and jumps to the extension
        ' tests, skipping the name and detail block.
        If dn = "" Or Strings.Right(dn, 3) = "\.." Then
            If Form2.lang.Text = "1" Then
                Label1.Text = "Nothing selected"
            Else
                Label1.Text = "Nichts ausgewählt"
            End If

            Panel27.Visible = False
            qTaskSel0.Visible = False
            qTaskSel1.Visible = False
            Label8.Text = ""
            editDescrLabel.Visible = False

            GoTo GoOn
        End If

        ' Dir with these attribute flags returns just the name part of dn, including hidden,
        ' system and directory entries; GetSel keeps that full name for the tooltip.
        Dim GetSel As String = Dir(dn, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory)

        Form2.quickviewPre.Text = GetSel

        Dim t As Integer = 0

        ' Form2.quickviewPre is used as a measuring label: the loop relies on its Width following
        ' its text and drops the last character until it fits into Vorschau's width minus four
        ' times Label1's left offset. Example: with Label1.Left at 10 the name must fit into
        ' Vorschau.Width - 40 pixels. t = 1 records that something was cut.
        Do
            If Form2.quickviewPre.Width > (Vorschau.Width - (Label1.Left * 4)) Then
                Form2.quickviewPre.Text = Strings.Left(Form2.quickviewPre.Text, Len(Form2.quickviewPre.Text) - 1)
                t = 1
            Else
                Exit Do
            End If
        Loop

        ' A shortened name gets "..." appended; the full name stays available through the tooltip.
        If t = 1 Then Form2.quickviewPre.Text = Form2.quickviewPre.Text & "..."

        Dim descrtext2 As String = ""

        ' inhaltLabel is built from the first selected item's columns, SubItems(3) for the
        ' modification date and SubItems(1) for the size. Dots are removed from the size text
        ' before its implicit Long conversion, so "1.234.567" becomes 1234567, which the unit
        ' rules turn into "1.2 MB".
        If Form2.lang.Text = "1" Then
            If Form2.Fenster.Text = "2" Then
                inhaltLabel = inhaltLabel & "Last modified: " & Me.ListView2.SelectedItems(0).SubItems(3).Text & vbCrLf & "Size: "
                nosel_for_fname = Me.ListView2.SelectedItems(0).SubItems(1).Text.Replace(".", "")
            Else
                inhaltLabel = inhaltLabel & "Last modified: " & Me.ListView1.SelectedItems(0).SubItems(3).Text & vbCrLf & "Size: "
                nosel_for_fname = Me.ListView1.SelectedItems(0).SubItems(1).Text.Replace(".", "")
            End If

            ' The "?#?" marker after the size is a slot: the image preview later fills it with the
            ' pixel dimensions, while every other kind has it removed.
            descrtext = Fix(nosel_for_fname / 1024) & " KB?#?"
            If nosel_for_fname >= 1048576L Then descrtext = Format((nosel_for_fname / 1048576), "#.0") & " MB?#?"
            If nosel_for_fname >= 1073741824L Then descrtext = Format((nosel_for_fname / 1073741824), "#.0") & " GB?#?"
            inhaltLabel = inhaltLabel & descrtext

            If Form2.Fenster.Text = "2" Then
                ' getDescrFromFile receives the pane folder and the bare name from Dir; a
                ' non-empty result adds a description line under the size.
                descrtext2 = getDescrFromFile(Form2.Location_b.Text, Dir(dn, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory))
            Else
                descrtext2 = getDescrFromFile(Form2.Location.Text, Dir(dn, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory))
            End If

            If Len(descrtext2) > 0 Then
                inhaltLabel = inhaltLabel & vbCrLf & "Description: " & descrtext2
            End If
        Else
            ' Same details in German; the size arithmetic and the marker are identical to the
            ' English branch.
            If Form2.Fenster.Text = "2" Then
                inhaltLabel = inhaltLabel & "Zuletzt geändert: " & Me.ListView2.SelectedItems(0).SubItems(3).Text & vbCrLf & "Größe: "
                nosel_for_fname = Me.ListView2.SelectedItems(0).SubItems(1).Text.Replace(".", "")
            Else
                inhaltLabel = inhaltLabel & "Zuletzt geändert: " & Me.ListView1.SelectedItems(0).SubItems(3).Text & vbCrLf & "Größe: "
                nosel_for_fname = Me.ListView1.SelectedItems(0).SubItems(1).Text.Replace(".", "")
            End If

            descrtext = Fix(nosel_for_fname / 1024) & " KB?#?"
            If nosel_for_fname >= 1048576L Then descrtext = Format((nosel_for_fname / 1048576), "#.0") & " MB?#?"
            If nosel_for_fname >= 1073741824L Then descrtext = Format((nosel_for_fname / 1073741824), "#.0") & " GB?#?"
            inhaltLabel = inhaltLabel & descrtext

            If Form2.Fenster.Text = "2" Then
                descrtext2 = getDescrFromFile(Form2.Location_b.Text, Dir(dn, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory))
            Else
                descrtext2 = getDescrFromFile(Form2.Location.Text, Dir(dn, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory))
            End If

            If Len(descrtext2) > 0 Then
                inhaltLabel = inhaltLabel & vbCrLf & "Beschreibung: " & descrtext2
            End If
        End If

        ' The possibly shortened name is displayed, while the tooltip carries the full name from
        ' Dir.
        Label1.Text = Form2.quickviewPre.Text
        toolTipQV.SetToolTip(Label1, GetSel)

        ' With several items selected the date, size and description are dropped, leaving only the
        ' name of dn in the header.
        If Form2.Fenster.Text = "2" Then
            If Me.ListView2.SelectedItems.Count > 1 Then
                inhaltLabel = ""
            End If
        Else
            If Me.ListView1.SelectedItems.Count > 1 Then
                inhaltLabel = ""
            End If
        End If

        ' The marker is stripped here so non-image kinds show clean text; the image branch
        ' rebuilds Label8 from inhaltLabel, which still holds the marker.
        Label8.Text = inhaltLabel.Replace("?#?", "")
        editDescrLabel.Visible = True
        Label1.Refresh()
        Label8.Refresh()
        editDescrLabel.Refresh()

GoOn:

        ' [pz] is the preview kind: 1 images, 2 text or RTF, 3 CSV table, 4 DOCX/ODT converted by
        ' a helper, 5 ISO (task links only), 6 ZIP listing, 7 PDF title and author, 8 WAV, 10 VCF,
        ' 11 and 12 archive types configured in settings, 14 .pages, and 9 for files over the size
        ' limit. 0 means no preview.
        Dim [pz] As Integer = 0

        ' The tests compare the lower-cased tail of dn and run in this order, so a later match
        ' wins. Every suffix includes its dot, so a name ending in ".json" is not taken for ".js",
        ' because its last three characters are "son".
        If LCase(Strings.Right(dn, 4)) = ".bmp" Then [pz] = 1
        If LCase(Strings.Right(dn, 4)) = ".dib" Then [pz] = 1
        If LCase(Strings.Right(dn, 4)) = ".gif" Then [pz] = 1
        If LCase(Strings.Right(dn, 4)) = ".jpg" Then [pz] = 1
        If LCase(Strings.Right(dn, 4)) = ".jpe" Then [pz] = 1
        If LCase(Strings.Right(dn, 5)) = ".jpeg" Then [pz] = 1
        If LCase(Strings.Right(dn, 5)) = ".jfif" Then [pz] = 1
        If LCase(Strings.Right(dn, 4)) = ".png" Then [pz] = 1
        If LCase(Strings.Right(dn, 4)) = ".tif" Then [pz] = 1
        If LCase(Strings.Right(dn, 5)) = ".tiff" Then [pz] = 1
        If LCase(Strings.Right(dn, 4)) = ".wmf" Then [pz] = 1
        If LCase(Strings.Right(dn, 4)) = ".rle" Then [pz] = 1
        If LCase(Strings.Right(dn, 4)) = ".ico" Then [pz] = 1
        If LCase(Strings.Right(dn, 4)) = ".asm" Then [pz] = 2
        If LCase(Strings.Right(dn, 4)) = ".asp" Then [pz] = 2
        If LCase(Strings.Right(dn, 4)) = ".bas" Then [pz] = 2
        If LCase(Strings.Right(dn, 4)) = ".bat" Then [pz] = 2
        If LCase(Strings.Right(dn, 2)) = ".c" Then [pz] = 2
        If LCase(Strings.Right(dn, 4)) = ".cpp" Then [pz] = 2
        If LCase(Strings.Right(dn, 3)) = ".cs" Then [pz] = 2
        If LCase(Strings.Right(dn, 4)) = ".css" Then [pz] = 2
        If LCase(Strings.Right(dn, 4)) = ".diz" Then [pz] = 2
        If LCase(Strings.Right(dn, 5)) = ".html" Then [pz] = 2
        If LCase(Strings.Right(dn, 4)) = ".htm" Then [pz] = 2
        If LCase(Strings.Right(dn, 4)) = ".inf" Then [pz] = 2
        If LCase(Strings.Right(dn, 4)) = ".ini" Then [pz] = 2
        If LCase(Strings.Right(dn, 4)) = ".log" Then [pz] = 2
        If LCase(Strings.Right(dn, 5)) = ".java" Then [pz] = 2
        If LCase(Strings.Right(dn, 4)) = ".jsp" Then [pz] = 2
        If LCase(Strings.Right(dn, 3)) = ".js" Then [pz] = 2
        If LCase(Strings.Right(dn, 5)) = ".json" Then [pz] = 2
        If LCase(Strings.Right(dn, 3)) = ".md" Then [pz] = 2
        If LCase(Strings.Right(dn, 4)) = ".mkd" Then [pz] = 2
        If LCase(Strings.Right(dn, 9)) = ".markdown" Then [pz] = 2
        If LCase(Strings.Right(dn, 4)) = ".nfo" Then [pz] = 2
        If LCase(Strings.Right(dn, 4)) = ".php" Then [pz] = 2
        If LCase(Strings.Right(dn, 3)) = ".py" Then [pz] = 2
        If LCase(Strings.Right(dn, 4)) = ".pyw" Then [pz] = 2
        If LCase(Strings.Right(dn, 4)) = ".reg" Then [pz] = 2
        If LCase(Strings.Right(dn, 4)) = ".rtf" Then [pz] = 2
        If LCase(Strings.Right(dn, 4)) = ".sql" Then [pz] = 2
        If LCase(Strings.Right(dn, 4)) = ".tsv" Then [pz] = 2
        If LCase(Strings.Right(dn, 4)) = ".txt" Then [pz] = 2
        If LCase(Strings.Right(dn, 4)) = ".url" Then [pz] = 2
        If LCase(Strings.Right(dn, 3)) = ".vb" Then [pz] = 2
        If LCase(Strings.Right(dn, 4)) = ".vbs" Then [pz] = 2
        If LCase(Strings.Right(dn, 5)) = ".wdco" Then [pz] = 2
        If LCase(Strings.Right(dn, 4)) = ".yml" Then [pz] = 2
        If LCase(Strings.Right(dn, 4)) = ".xml" Then [pz] = 2
        If LCase(Strings.Right(dn, 4)) = ".csv" Then [pz] = 3
        If LCase(Strings.Right(dn, 5)) = ".docx" Then [pz] = 4
        If LCase(Strings.Right(dn, 4)) = ".odt" Then [pz] = 4
        If LCase(Strings.Right(dn, 4)) = ".iso" Then [pz] = 5
        If LCase(Strings.Right(dn, 4)) = ".zip" Then [pz] = 6
        If LCase(Strings.Right(dn, 4)) = ".pdf" Then [pz] = 7
        If LCase(Strings.Right(dn, 4)) = ".wav" Then [pz] = 8
        If LCase(Strings.Right(dn, 4)) = ".vcf" Then [pz] = 10

        ' Each packer setting is a "|"-separated record of extension, folder under Program Files
        ' and executable name. Appending "|||||" makes Split return at least six elements, so
        ' indexes 1 and 2 exist even for a short setting. A matching extension becomes kind 11 or
        ' 12 only when that executable exists under either Program Files directory; packer1 is
        ' tested second and wins if both match.
        Dim packer0 As String() = (GetSetting("Operation Center x64 Platform", "Temporary", "packer0", "") & "|||||").Split("|")
        Dim packer1 As String() = (GetSetting("Operation Center x64 Platform", "Temporary", "packer1", "") & "|||||").Split("|")

        If LCase(Strings.Right(dn, Len(packer0(0)))) = LCase(packer0(0)) Then
            If File.Exists("C:\Program Files\" & packer0(1) & "\" & packer0(2)) = True Or File.Exists("C:\Program Files (x86)\" & packer0(1) & "\" & packer0(2)) = True Then [pz] = 11
        End If
        If LCase(Strings.Right(dn, Len(packer1(0)))) = LCase(packer1(0)) Then
            If File.Exists("C:\Program Files\" & packer1(1) & "\" & packer1(2)) = True Or File.Exists("C:\Program Files (x86)\" & packer1(1) & "\" & packer1(2)) = True Then [pz] = 12
        End If

        ' Tested last, so .pages always ends as kind 14.
        If LCase(Strings.Right(dn, 6)) = ".pages" Then [pz] = 14

        ' Unknown extensions fall back to the text preview only when the Preview_also_unknown
        ' setting is 1; its default is 0.
        If [pz] = 0 Then If GetSetting("Operation Center x64 Platform", "Settings", "Preview_also_unknown", CStr(0)) = 1 Then [pz] = 2

        ' pz_backup keeps the kind by extension for the task links, because [pz] can still become
        ' 9 or 0 below.
        Dim pz_backup As Integer = [pz]

        If [pz] > 0 Then
            ' With quickviewPreviewLimit at 1, files over 10485760 bytes (10 MiB) get the size
            ' notice, kind 9, instead of content; if dn no longer exists the kind drops to 0.
            If FileLen(dn) > 10485760L And quickviewPreviewLimit = 1 And [pz] > 0 = True Then
                [pz] = 9
                If My.Computer.FileSystem.FileExists(dn) = False Then [pz] = 0
            End If
        End If

        ' A value of 2 lifts the size limit for exactly one call: the test above needs 1, and here
        ' it is set back to 1 for the calls that follow.
        If quickviewPreviewLimit = 2 Then quickviewPreviewLimit = 1

        ' The selection is read again because it can differ from the start of the call. An empty
        ' selection or only ".." cancels the preview with "Nothing selected", and a multiple
        ' selection cancels it with the item count in the header. The flag also decides the task
        ' link handling further down.
        Dim viDeletedAfterQuickviewStart As Integer = 0

        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count = 0 Then viDeletedAfterQuickviewStart = 1
            If ListView2.SelectedItems.Count = 1 And ListView2.SelectedItems(0).Text = ".." Then viDeletedAfterQuickviewStart = 1

            If viDeletedAfterQuickviewStart = 1 Then
                [pz] = 0
                If Form2.lang.Text = "1" Then
                    Label1.Text = "Nothing selected"
                Else
                    Label1.Text = "Nichts ausgewählt"
                End If
            End If

            If ListView2.SelectedItems.Count > 1 Then
                [pz] = 0
                If Form2.lang.Text = "1" Then
                    Label1.Text = CStr(ListView2.SelectedItems.Count) & " objects selected"
                Else
                    Label1.Text = CStr(ListView2.SelectedItems.Count) & " Objekte ausgewählt"
                End If

                editDescrLabel.Visible = False
            End If
        Else
            If ListView1.SelectedItems.Count = 0 Then viDeletedAfterQuickviewStart = 1
            If ListView1.SelectedItems.Count = 1 And ListView1.SelectedItems(0).Text = ".." Then viDeletedAfterQuickviewStart = 1

            If viDeletedAfterQuickviewStart = 1 Then
                [pz] = 0
                If Form2.lang.Text = "1" Then
                    Label1.Text = "Nothing selected"
                Else
                    Label1.Text = "Nichts ausgewählt"
                End If
            End If

            If ListView1.SelectedItems.Count > 1 Then
                [pz] = 0
                Panel27.Visible = False
                If Form2.lang.Text = "1" Then
                    Label1.Text = CStr(ListView1.SelectedItems.Count) & " objects selected"
                Else
                    Label1.Text = CStr(ListView1.SelectedItems.Count) & " Objekte ausgewählt"
                End If

                editDescrLabel.Visible = False
            End If
        End If

' Every preview surface is reset before rendering: the size notice and its labels, the picture,
' the second-monitor indicator and the wave panel. Setting the image to Nothing and refreshing
' keeps an old picture from showing while the new one loads.
StartPreview:

        sizeNotice.Visible = False
        Label9.Visible = False
        Label11.Visible = False

        PictureBox1.Image = Nothing
        PictureBox1.BackColor = Color.Transparent
        PictureBox1.Refresh()

        SecondMonitorSymbolDisplay.Visible = False

        wavePanel.Visible = False

        ' Kind 0 hides every preview control on the target surface. Otherwise only controls the
        ' kind does not use are hidden, so the control of the current kind keeps its state until
        ' its own branch below makes it visible.
        If [pz] = 0 Then
            Panel27.Visible = False

            If quickviewOn2ndScreen = 1 Then
                Form23.RichTextBox1.Visible = False
                Form23.PictureBox1.Visible = False
                Form23.DataGridView1.Visible = False
            Else
                RichTextBox1.Visible = False
                PictureBox1.Visible = False
                DataGridView1.Visible = False
                qTaskSel0.Visible = False
            End If
        Else
            If quickviewOn2ndScreen = 1 Then
                If [pz] = 1 Or [pz] = 14 = True Then
                Else
                    Form23.PictureBox1.Visible = False
                End If
                If [pz] = 2 = True Then
                Else
                    Form23.RichTextBox1.Visible = False
                End If
                If [pz] = 3 = True Then
                Else
                    Form23.DataGridView1.Visible = False
                End If

                If [pz] = 4 = True Then
                Else
                    Form23.RichTextBox1.Visible = False
                End If
            Else
                If [pz] = 1 Or [pz] = 14 = True Then
                Else
                    PictureBox1.Visible = False
                End If
                If [pz] = 2 = True Then
                Else
                    RichTextBox1.Visible = False
                End If
                If [pz] = 3 = True Then
                Else
                    DataGridView1.Visible = False
                End If

                If [pz] = 4 = True Then
                Else
                    RichTextBox1.Visible = False
                End If
            End If
        End If

        ' qTaskSel1 is offered only for text and CSV in the main panel; for every other kind it
        ' and suchContainer are hidden.
        If quickviewOn2ndScreen = 1 Then
        Else
            If [pz] = 2 Or [pz] = 3 = True Then
                qTaskSel1.Visible = True
            Else
                qTaskSel1.Visible = False
                suchContainer.Visible = False
            End If
        End If

        If [pz] = 1 Then

            Cursor = Cursors.AppStarting

            ' With f = 1 the picture is not reloaded and only the cursor is restored.
            If f = 1 Then GoTo SkipImgStream

            ' t held the name truncation flag above; resetting it means formats without an
            ' orientation check are drawn unrotated.
            t = 0

            ' For JPEG, PNG and TIFF names a helper reports the orientation: the old result value
            ' is deleted, the path is stored, the helper starts hidden, and the loop polls until
            ' the result differs from the default 99999 or 5000 ms pass. t then receives the
            ' stored result, or 0 when none was written.
            If LCase(Strings.Right(dn, 4)) = ".jpg" Or LCase(Strings.Right(dn, 4)) = ".jpe" Or LCase(Strings.Right(dn, 5)) = ".jpeg" Or LCase(Strings.Right(dn, 5)) = ".jfif" Or LCase(Strings.Right(dn, 4)) = ".png" Or LCase(Strings.Right(dn, 4)) = ".tif" Or LCase(Strings.Right(dn, 5)) = ".tiff" = True Then
                DeleteSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res")
                SaveSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_of", dn)
                Shell(My.Application.Info.DirectoryPath & "\OC-all-CPUs-Ext.exe /chkorientation", AppWinStyle.Hide)

                Dim milliseconds As Double = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds

                Do While CDbl(GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", CStr(99999))) = 99999
                    If (milliseconds + 5000) < (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then Exit Do
                Loop

                t = CInt(GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", CStr(0)))
            End If

            ' Width, height and pixels are each read with Image.FromStream on the same open
            ' stream. GIFs are drawn into a new bitmap of that size and other formats are copied
            ' with New Bitmap; either way the result is a separate bitmap, so closing fs
            ' afterwards leaves Form2.TempField.Image usable.
            Dim fs As New FileStream(dn, FileMode.Open, IO.FileAccess.Read)

            ' Form2.TempField holds the unrotated copy that the rotation branches read from;
            ' clearing it first drops the previous preview's image.
            Form2.TempField.Image = Nothing

            Dim new_width As Integer = Image.FromStream(fs).Width
            Dim new_height As Integer = Image.FromStream(fs).Height

            Dim tempImage As New Bitmap(new_width, new_height)

            If LCase(Strings.Right(dn, 4)) = ".gif" Then
                Using resizer = Graphics.FromImage(tempImage)
                    resizer.DrawImage(Image.FromStream(fs), 0, 0, tempImage.Width, tempImage.Height)
                End Using

                Form2.TempField.Image = tempImage.Clone
            Else
                Form2.TempField.Image = New Bitmap(Image.FromStream(fs))
            End If

            fs.Close()

            ' b0 stays 1 when no rotation value matched, and the unrotated copy is then shown.
            Dim b0 As Integer = 1

            ' DrawImage with three points maps the source's upper-left, upper-right and lower-left
            ' corners to them. For t = 3 they go to (W,H), (0,H) and (W,-1), which turns the
            ' picture by 180 degrees inside a bitmap of the same size.
            If t = 3 Then
                Dim corners0 As Point() = {
                 New Point(Form2.TempField.Image.Width, Form2.TempField.Image.Height),
                 New Point(0, Form2.TempField.Image.Height),
                 New Point(Form2.TempField.Image.Width, -1)}

                Dim bmp01 As New Bitmap(Form2.TempField.Image.Width, Form2.TempField.Image.Height)
                Using gr0 = Graphics.FromImage(bmp01)
                    gr0.DrawImage(Form2.TempField.Image, corners0)
                End Using

                If quickviewOn2ndScreen = 1 Then
                    Form23.PictureBox1.Image = bmp01
                Else
                    PictureBox1.BackColor = Color.Transparent
                    PictureBox1.Image = bmp01
                End If

                b0 = 0
            End If
            ' For t = 6 the target bitmap swaps width and height; corners at (H,0), (H,W) and
            ' (0,0) put the top edge down the right side, a quarter turn clockwise. A 400x300
            ' image becomes 300x400.
            If t = 6 Then
                Dim corners5 As Point() = {
                 New Point(Form2.TempField.Image.Height, 0),
                 New Point(Form2.TempField.Image.Height, Form2.TempField.Image.Width),
                 New Point(0, 0)}

                Dim bmp10 As New Bitmap(Form2.TempField.Image.Height, Form2.TempField.Image.Width)
                Using gr0 = Graphics.FromImage(bmp10)
                    gr0.DrawImage(Form2.TempField.Image, corners5)
                End Using

                If quickviewOn2ndScreen = 1 Then
                    Form23.PictureBox1.Image = bmp10
                Else
                    PictureBox1.BackColor = Color.Transparent
                    PictureBox1.Image = bmp10
                End If

                b0 = 0
            End If
            ' For t = 8 or 9 the corners go to (0,W), (0,0) and (H,W): the top edge runs up the
            ' left side, a quarter turn counterclockwise, again in a bitmap with swapped size.
            If t = 8 Or t = 9 Then
                Dim corners3 As Point() = {
                 New Point(0, Form2.TempField.Image.Width),
                 New Point(0, 0),
                 New Point(Form2.TempField.Image.Height, Form2.TempField.Image.Width)}

                Dim bmp11 As New Bitmap(Form2.TempField.Image.Height, Form2.TempField.Image.Width)
                Using gr0 = Graphics.FromImage(bmp11)
                    gr0.DrawImage(Form2.TempField.Image, corners3)
                End Using

                If quickviewOn2ndScreen = 1 Then
                    Form23.PictureBox1.Image = bmp11
                Else
                    PictureBox1.BackColor = Color.Transparent
                    PictureBox1.Image = bmp11
                End If

                b0 = 0
            End If
            If b0 = 1 Then
                If quickviewOn2ndScreen = 1 Then
                    Form23.PictureBox1.Image = Form2.TempField.Image.Clone
                Else
                    PictureBox1.BackColor = Color.Transparent
                    PictureBox1.Image = Form2.TempField.Image.Clone
                End If
            End If
            ' On the second screen the picture goes to Form23 and the indicator appears in this
            ' window; DoEvents lets Form23 paint before Me.Activate takes focus back.
            If quickviewOn2ndScreen = 1 Then
                Form23.PictureBox1.Visible = True

                SecondMonitorSymbolDisplay.Visible = True

                System.Windows.Forms.Application.DoEvents()
                Me.Activate()
            Else
                PictureBox1.Visible = True
                Vorschau.Visible = True
                qTaskSel0.Visible = True
            End If

            ' Fills the "?#?" slot with the shown image's size, so rotated pictures report swapped
            ' dimensions, for example "Size: 2.3 MB, 1920x1080 pixels".
            If Form2.lang.Text = "1" Then
                Label8.Text = inhaltLabel.Replace("?#?", ", " & PictureBox1.Image.Width.ToString & "x" & PictureBox1.Image.Height.ToString & " pixels")
            Else
                Label8.Text = inhaltLabel.Replace("?#?", ", " & PictureBox1.Image.Width.ToString & "x" & PictureBox1.Image.Height.ToString & " Pixel")
            End If
SkipImgStream:

            Cursor = Cursors.Arrow
        End If

        If [pz] = 2 Then

            Cursor = Cursors.AppStarting

            ' With f = 1 the text is not reloaded.
            If f = 1 Then GoTo SkipTextFile

            ' RTF files are read as ASCII text and assigned to the Rtf property with ReadOnly
            ' lifted just for the load. Other files load as plain text and get the text box font
            ' at one point above Label8's size; the second-screen box skips the character repair
            ' below.
            If quickviewOn2ndScreen = 1 Then
                If LCase(Strings.Right(dn, 4)) = ".rtf" Then
                    Form23.RichTextBox1.ReadOnly = False
                    Form23.RichTextBox1.Clear()
                    Form23.RichTextBox1.Rtf = My.Computer.FileSystem.ReadAllText(dn, System.Text.Encoding.ASCII)
                    Form23.RichTextBox1.ReadOnly = True
                Else
                    Form23.RichTextBox1.LoadFile(dn, RichTextBoxStreamType.PlainText)
                    Form23.RichTextBox1.Font = New Font(RichTextBox1.Font.Name, Label8.Font.Size + 1)
                End If
                Form23.RichTextBox1.Visible = True

                SecondMonitorSymbolDisplay.Visible = True

                Me.Activate()
            Else
                If LCase(Strings.Right(dn, 4)) = ".rtf" Then
                    RichTextBox1.ReadOnly = False
                    RichTextBox1.Clear()
                    RichTextBox1.Rtf = My.Computer.FileSystem.ReadAllText(dn, System.Text.Encoding.ASCII)
                    RichTextBox1.ReadOnly = True
                Else
                    RichTextBox1.LoadFile(dn, RichTextBoxStreamType.PlainText)

                    ' When Preview_convert_UTF8 is 1, its default, character pairs produced by
                    ' reading UTF-8 text one byte per character are replaced with the single
                    ' characters on the right, covering accented Latin letters, several Turkish
                    ' letters and some punctuation. The replacements run after loading and apply
                    ' only to the main panel.
                    If GetSetting("Operation Center x64 Platform", "Settings", "Preview_convert_UTF8", CStr(1)) = 1 Then
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Ã¤", "ä")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Ã¶", "ö")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Ã¼", "ü")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Ã„", "Ä")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Ã–", "Ö")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Ãœ", "Ü")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("ÃŸ", "ß")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Ã¡", "á")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Ã¢", "â")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Ã" & ChrW(&HA0), "à")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Ã©", "é")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Ãª", "ê")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Ã¨", "è")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Ã" & ChrW(&HAD), "í")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Ã®", "î")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Ã¬", "ì")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Ã³", "ó")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Ã´", "ô")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Ã²", "ò")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Ãº", "ú")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Ã»", "û")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Ã¹", "ù")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Ã" & ChrW(&H81), "Á")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Ã‚", "Â")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Ã€", "À")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Ã‰", "É")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("ÃŠ", "Ê")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Ãˆ", "È")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Ã" & ChrW(&H8D), "Í")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("ÃŽ", "Î")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("ÃŒ", "Ì")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Ã" & Chr(147), "Ó")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Ã" & Chr(148), "Ô")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Ã" & Chr(146), "Ò")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Ãš", "Ú")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Ã›", "Û")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Ã™", "Ù")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("â€ž", Chr(132))
                        RichTextBox1.Text = RichTextBox1.Text.Replace("â€œ", Chr(148))
                        RichTextBox1.Text = RichTextBox1.Text.Replace("â€" & ChrW(&H9D), Chr(147))
                        RichTextBox1.Text = RichTextBox1.Text.Replace("â€" & Chr(147), "–")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("â€¢", "•")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("â‚¬", "€")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Ã§", "ç")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Ã‡", "Ç")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("ÄŸ", "ğ")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Äž", "Ğ")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("ÅŸ", "ş")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Åž", "Ş")
                        RichTextBox1.Text = RichTextBox1.Text.Replace("Ä°", "İ")
                    End If

                    ' The font is set after the repair so it applies to the final text.
                    RichTextBox1.Font = New Font(RichTextBox1.Font.Name, Label8.Font.Size + 1)
                End If
                RichTextBox1.Visible = True
                Vorschau.Visible = True
                qTaskSel0.Visible = True
            End If
SkipTextFile:

            Cursor = Cursors.Arrow
        End If

        If [pz] = 3 Then

            Cursor = Cursors.AppStarting

            If f = 1 Then GoTo SkipCSVtoDataGrid

            ' quickviewCurrRow starts at 0 for every newly loaded table.
            quickviewCurrRow = 0

            If quickviewOn2ndScreen = 1 Then
                Form23.DataGridView1.Columns.Clear()
                Form23.DataGridView1.Font = New Font(DataGridView1.Font.Name, Label1.Font.Size)
            Else
                DataGridView1.Columns.Clear()
                DataGridView1.Font = New Font(DataGridView1.Font.Name, Label1.Font.Size)
            End If

            ' The file is read twice: the first pass only sizes the grid, the second fills it.
            Dim column As Integer = 0
            Dim sep As String = ","
            Dim firstLine As Integer = 1
            Dim inhalt As String
            Dim singleCell As String = ""

            ' File number 1 is closed after the first pass and reopened, which starts the second
            ' pass from the beginning of the file.
            FileOpen(1, dn, OpenMode.Input)

            Do While Not EOF(1)
                column = 0
                inhalt = LineInput(1)

                ' The separator is decided from the first line only: any ";" there switches it
                ' from "," to ";" for the whole file.
                If firstLine = 1 Then
                    firstLine = 0
                    For i As Integer = 1 To Len(inhalt)
                        If Strings.Right(Strings.Left(inhalt, i), 1) = ";" Then sep = ";"
                    Next
                End If

                ' Every line gets a trailing separator so the separator count equals the field
                ' count: "a;b;c" becomes "a;b;c;" with 3 separators, giving 3 columns. ColumnCount
                ' only grows, to the widest line, and columns are named "1", "2" and so on with
                ' Form2.dpiMeasure's width.
                If Strings.Right(inhalt, 1) = sep Then
                Else
                    inhalt = inhalt & sep
                End If

                For i As Integer = 1 To Len(inhalt)
                    If Strings.Right(Strings.Left(inhalt, i), 1) = sep Then column = column + 1
                Next

                If quickviewOn2ndScreen = 1 Then
                    If column > Form23.DataGridView1.ColumnCount Then Form23.DataGridView1.ColumnCount = column

                    For i As Integer = 0 To column - 1
                        Form23.DataGridView1.Columns(i).Name = Trim(Str(i + 1))
                        Form23.DataGridView1.Columns(i).Width = Form2.dpiMeasure.Width
                    Next
                Else
                    If column > DataGridView1.ColumnCount Then DataGridView1.ColumnCount = column

                    For i As Integer = 0 To column - 1
                        DataGridView1.Columns(i).Name = Trim(Str(i + 1))
                        DataGridView1.Columns(i).Width = Form2.dpiMeasure.Width
                    Next
                End If
            Loop

            FileClose(1)

            ' A 5000 ms budget covers the entire second pass.
            Dim milliseconds As Double = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
            Dim lnc As Integer = 0

            FileOpen(1, dn, OpenMode.Input)

            Do While Not EOF(1)
                column = 0
                inhalt = LineInput(1)

                If GetSetting("Operation Center x64 Platform", "Settings", "Preview_convert_UTF8", CStr(1)) = 1 Then
                    ' A leading "ï»¿" is the UTF-8 byte order mark read one byte per character and
                    ' is removed before the same repair table as the text preview is applied.
                    If Strings.Left(inhalt, 3) = "ï»¿" Then inhalt = Strings.Right(inhalt, Len(inhalt) - 3)

                    inhalt = inhalt.Replace("Ã¤", "ä")
                    inhalt = inhalt.Replace("Ã¶", "ö")
                    inhalt = inhalt.Replace("Ã¼", "ü")
                    inhalt = inhalt.Replace("Ã„", "Ä")
                    inhalt = inhalt.Replace("Ã–", "Ö")
                    inhalt = inhalt.Replace("Ãœ", "Ü")
                    inhalt = inhalt.Replace("ÃŸ", "ß")
                    inhalt = inhalt.Replace("Ã¡", "á")
                    inhalt = inhalt.Replace("Ã¢", "â")
                    inhalt = inhalt.Replace("Ã" & ChrW(&HA0), "à")
                    inhalt = inhalt.Replace("Ã©", "é")
                    inhalt = inhalt.Replace("Ãª", "ê")
                    inhalt = inhalt.Replace("Ã¨", "è")
                    inhalt = inhalt.Replace("Ã" & ChrW(&HAD), "í")
                    inhalt = inhalt.Replace("Ã®", "î")
                    inhalt = inhalt.Replace("Ã¬", "ì")
                    inhalt = inhalt.Replace("Ã³", "ó")
                    inhalt = inhalt.Replace("Ã´", "ô")
                    inhalt = inhalt.Replace("Ã²", "ò")
                    inhalt = inhalt.Replace("Ãº", "ú")
                    inhalt = inhalt.Replace("Ã»", "û")
                    inhalt = inhalt.Replace("Ã¹", "ù")
                    inhalt = inhalt.Replace("Ã" & ChrW(&H81), "Á")
                    inhalt = inhalt.Replace("Ã‚", "Â")
                    inhalt = inhalt.Replace("Ã€", "À")
                    inhalt = inhalt.Replace("Ã‰", "É")
                    inhalt = inhalt.Replace("ÃŠ", "Ê")
                    inhalt = inhalt.Replace("Ãˆ", "È")
                    inhalt = inhalt.Replace("Ã" & ChrW(&H8D), "Í")
                    inhalt = inhalt.Replace("ÃŽ", "Î")
                    inhalt = inhalt.Replace("ÃŒ", "Ì")
                    inhalt = inhalt.Replace("Ã" & Chr(147), "Ó")
                    inhalt = inhalt.Replace("Ã" & Chr(148), "Ô")
                    inhalt = inhalt.Replace("Ã" & Chr(146), "Ò")
                    inhalt = inhalt.Replace("Ãš", "Ú")
                    inhalt = inhalt.Replace("Ã›", "Û")
                    inhalt = inhalt.Replace("Ã™", "Ù")
                    inhalt = inhalt.Replace("â€ž", Chr(132))
                    inhalt = inhalt.Replace("â€œ", Chr(148))
                    inhalt = inhalt.Replace("â€" & ChrW(&H9D), Chr(147))
                    inhalt = inhalt.Replace("â€" & Chr(147), "–")
                    inhalt = inhalt.Replace("â€¢", "•")
                    inhalt = inhalt.Replace("â‚¬", "€")
                    inhalt = inhalt.Replace("Ã§", "ç")
                    inhalt = inhalt.Replace("Ã‡", "Ç")
                    inhalt = inhalt.Replace("ÄŸ", "ğ")
                    inhalt = inhalt.Replace("Äž", "Ğ")
                    inhalt = inhalt.Replace("ÅŸ", "ş")
                    inhalt = inhalt.Replace("Åž", "Ş")
                    inhalt = inhalt.Replace("Ä°", "İ")
                End If

                ' Empty lines add no row; lnc counts only rows actually added, so it always
                ' indexes the row just created.
                If inhalt = "" Then
                Else
                    If Strings.Right(inhalt, 1) = sep Then
                    Else
                        inhalt = inhalt & sep
                    End If

                    If quickviewOn2ndScreen = 1 Then
                        Form23.DataGridView1.Rows.Add()
                    Else
                        DataGridView1.Rows.Add()
                    End If

                    ' Characters gather in singleCell until a separator, which writes the cell at
                    ' column and lnc through CurrentCell and starts the next field. Because of the
                    ' appended separator, the last field is always written and singleCell is empty
                    ' again at the end of every line.
                    For i As Integer = 1 To Len(inhalt)
                        If Strings.Right(Strings.Left(inhalt, i), 1) = sep Then
                            If quickviewOn2ndScreen = 1 Then
                                Form23.DataGridView1.CurrentCell = Form23.DataGridView1(column, lnc)
                                Form23.DataGridView1.CurrentCell.Value = singleCell
                            Else
                                DataGridView1.CurrentCell = DataGridView1(column, lnc)
                                DataGridView1.CurrentCell.Value = singleCell
                            End If

                            singleCell = ""
                            column = column + 1
                        Else
                            singleCell = singleCell & Strings.Right(Strings.Left(inhalt, i), 1)
                        End If

                        ' When the budget is used up, a marker text goes into the first cell of
                        ' the row after the current one and reading stops, leaving the rest of the
                        ' file out of the table.
                        If (milliseconds + 5000) <= (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
                            DataGridView1.CurrentCell = DataGridView1(0, lnc + 1)
                            If Form2.lang.Text = "1" Then
                                DataGridView1.CurrentCell.Value = "[Preview ends here]"
                            Else
                                DataGridView1.CurrentCell.Value = "[Vorschau endet hier]"
                            End If
                            Exit Do
                        End If
                    Next

                    ' Names and widths are applied again for this row's column count.
                    If quickviewOn2ndScreen = 1 Then
                        If column > Form23.DataGridView1.ColumnCount Then Form23.DataGridView1.ColumnCount = column

                        For i As Integer = 0 To column - 1
                            Form23.DataGridView1.Columns(i).Name = Trim(Str(i + 1))
                            Form23.DataGridView1.Columns(i).Width = Form2.dpiMeasure.Width
                        Next
                    Else
                        If column > DataGridView1.ColumnCount Then DataGridView1.ColumnCount = column

                        For i As Integer = 0 To column - 1
                            DataGridView1.Columns(i).Name = Trim(Str(i + 1))
                            DataGridView1.Columns(i).Width = Form2.dpiMeasure.Width
                        Next
                    End If

                    lnc = lnc + 1
                End If
            Loop

            FileClose(1)

            ' The current cell is put back to the top-left corner so the grid shows the start of
            ' the file.
            If quickviewOn2ndScreen = 1 Then
                Form23.DataGridView1.CurrentCell = Form23.DataGridView1(0, 0)
                Form23.DataGridView1.Visible = True

                SecondMonitorSymbolDisplay.Visible = True

                Me.Activate()
            Else
                DataGridView1.CurrentCell = DataGridView1(0, 0)
                DataGridView1.Visible = True

                Vorschau.Visible = True
                qTaskSel0.Visible = True
            End If
SkipCSVtoDataGrid:

            Cursor = Cursors.Arrow
        End If

        If [pz] = 4 Then

            Cursor = Cursors.AppStarting

            ' The document path and a mode of 1 are passed to a helper through registry values.
            ' This method then waits until xmldoc_preview reads empty, treats "no" as no preview,
            ' and loads ~preview.tmp from Form2.WorkDir as RTF.
            SaveSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview", dn)
            SaveSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview_mode", CStr(1))

            ' docx_image_width_limiter gives the helper the preview box width scaled back by
            ' Form2.dpiMeasure.Width / 100 when that width is above 105, with an extra factor in
            ' four narrow ranges. Example: RichTextBox1.Width 600 and dpiMeasure 150 store 400;
            ' with dpiMeasure 133 the value is 600 / 1.33 * 1.06, about 478.2.
            If Form2.dpiMeasure.Width > 105 Then
                SaveSetting("Operation Center x64 Platform", "Temporary", "docx_image_width_limiter", CStr(RichTextBox1.Width / (Form2.dpiMeasure.Width / 100)))

                If Form2.dpiMeasure.Width > 128 And Form2.dpiMeasure.Width < 138 = True Then
                    SaveSetting("Operation Center x64 Platform", "Temporary", "docx_image_width_limiter", CStr((RichTextBox1.Width / (Form2.dpiMeasure.Width / 100)) * 1.06))
                End If
                If Form2.dpiMeasure.Width > 178 And Form2.dpiMeasure.Width < 188 = True Then
                    SaveSetting("Operation Center x64 Platform", "Temporary", "docx_image_width_limiter", CStr((RichTextBox1.Width / (Form2.dpiMeasure.Width / 100)) * 1.045))
                End If
                If Form2.dpiMeasure.Width > 228 And Form2.dpiMeasure.Width < 238 = True Then
                    SaveSetting("Operation Center x64 Platform", "Temporary", "docx_image_width_limiter", CStr((RichTextBox1.Width / (Form2.dpiMeasure.Width / 100)) * 1.033))
                End If
                If Form2.dpiMeasure.Width > 262 And Form2.dpiMeasure.Width < 272 = True Then
                    SaveSetting("Operation Center x64 Platform", "Temporary", "docx_image_width_limiter", CStr((RichTextBox1.Width / (Form2.dpiMeasure.Width / 100)) * 1.065))
                End If
            Else
                SaveSetting("Operation Center x64 Platform", "Temporary", "docx_image_width_limiter", CStr(RichTextBox1.Width))
            End If

            Shell(My.Application.Info.DirectoryPath & "\OCPreviewExt.exe /xmldoc_preview", AppWinStyle.Hide)

            Dim milliseconds As Double = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds

            Do Until GetSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview", "") = ""
                If GetSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview", "") = "no" Then GoTo SkipDocxPreview
                ' After 10000 ms without an answer, the panel and quick task links are hidden and
                ' d = 1, which later keeps Panel27 from being shown again.
                If (milliseconds + 10000) <= (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
                    Panel27.Visible = False
                    qTaskSel0.Visible = False
                    qTaskSel1.Visible = False
                    d = 1
                    GoTo SkipDocxPreview
                End If
            Loop

            DeleteSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview")

            If quickviewOn2ndScreen = 1 Then
                Form23.RichTextBox1.ReadOnly = False
                Form23.RichTextBox1.Clear()
                Form23.RichTextBox1.Rtf = My.Computer.FileSystem.ReadAllText(Form2.WorkDir.Text & "~preview.tmp", System.Text.Encoding.ASCII)
                Form23.RichTextBox1.ReadOnly = True
                Form23.RichTextBox1.Visible = True

                SecondMonitorSymbolDisplay.Visible = True

                Me.Activate()
            Else
                RichTextBox1.ReadOnly = False
                RichTextBox1.Clear()
                RichTextBox1.Rtf = My.Computer.FileSystem.ReadAllText(Form2.WorkDir.Text & "~preview.tmp", System.Text.Encoding.ASCII)
                RichTextBox1.ReadOnly = True
                RichTextBox1.Visible = True

                Vorschau.Visible = True
                qTaskSel0.Visible = True
            End If
            ' The temporary RTF is deleted once loaded, so the next conversion starts without a
            ' leftover file.
            My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "~preview.tmp")
SkipDocxPreview:

            Cursor = Cursors.Arrow
        End If

        If [pz] = 14 Then
            ' A .pages file is opened as a ZIP archive, and the entry whose full name is
            ' "preview.jpg" in any letter case is extracted to the temp folder, overwriting an
            ' earlier copy.
            Using archive As System.IO.Compression.ZipArchive = System.IO.Compression.ZipFile.OpenRead(dn)
                For Each entry As System.IO.Compression.ZipArchiveEntry In archive.Entries
                    If LCase(entry.FullName.ToString) = "preview.jpg" Then
                        entry.ExtractToFile(FileIO.SpecialDirectories.Temp & "\~pages_preview.jpg", True)
                        Exit For
                    End If
                Next
            End Using

            Dim fs As New FileStream(FileIO.SpecialDirectories.Temp & "\~pages_preview.jpg", FileMode.Open, FileAccess.Read)

            Dim new_width As Integer = Image.FromStream(fs).Width
            Dim new_height As Integer = Image.FromStream(fs).Height

            Dim tempImage As New Bitmap(new_width, new_height)

            Using resizer = Graphics.FromImage(tempImage)
                resizer.DrawImage(Image.FromStream(fs), 0, 0, tempImage.Width, tempImage.Height)
            End Using

            ' The picture is copied into a new bitmap so the stream can be closed and the temp
            ' file's attributes reset to Normal before it is deleted.
            Form2.TempField.Image = tempImage.Clone
            fs.Close()

            SetAttr(FileIO.SpecialDirectories.Temp & "\~pages_preview.jpg", FileAttribute.Normal)
            File.Delete(FileIO.SpecialDirectories.Temp & "\~pages_preview.jpg")

            If quickviewOn2ndScreen = 1 Then
                Form23.PictureBox1.Image = Form2.TempField.Image.Clone
            Else
                PictureBox1.BackColor = Color.Transparent
                PictureBox1.Image = Form2.TempField.Image.Clone
            End If

            If quickviewOn2ndScreen = 1 Then
                Form23.PictureBox1.Visible = True

                SecondMonitorSymbolDisplay.Visible = True

                System.Windows.Forms.Application.DoEvents()
                Me.Activate()
            Else
                PictureBox1.Visible = True
                Vorschau.Visible = True
                qTaskSel0.Visible = True
            End If
        End If

        If [pz] = 6 Then

            Cursor = Cursors.WaitCursor

            Dim text0 As String = ""

            If Form2.lang.Text = "1" Then
                text0 = "Contents of the ZIP archive:" & vbCrLf
            Else
                text0 = "Inhalt des ZIP-Archivs:" & vbCrLf
            End If

            ' The archive path goes into ZIP_Preview and a helper is started hidden; this method
            ' polls until the value reads "done" or 8000 ms pass.
            SaveSetting("Operation Center x64 Platform", "Temporary", "ZIP_Preview", dn)

            Shell(My.Application.Info.DirectoryPath & "\OCCmpr.exe /preview", AppWinStyle.Hide)

            Dim milliseconds As Double = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds

            Do Until GetSetting("Operation Center x64 Platform", "Temporary", "ZIP_Preview", "") = "done"
                If (milliseconds + 8000) < (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then d = 1 : Exit Do
            Loop

            ' On timeout d = 1, no listing is shown and Panel27 stays hidden.
            If d = 1 Then GoTo SkipZipPreview

            ' The listing is read line by line from ~zip_preview.tmp in the user folder under My
            ' Documents and appended after the header line.
            FileOpen(1, FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\~zip_preview.tmp", OpenMode.Input)
            Do While Not EOF(1)
                text0 = text0 & LineInput(1) & vbCrLf
            Loop
            FileClose(1)

            If quickviewOn2ndScreen = 1 Then
                Form23.RichTextBox1.Text = text0
                Form23.RichTextBox1.Font = New Font(RichTextBox1.Font.Name, Label8.Font.Size + 1)
                Form23.RichTextBox1.Visible = True

                SecondMonitorSymbolDisplay.Visible = True

                Me.Activate()
            Else
                RichTextBox1.Text = text0
                RichTextBox1.Font = New Font(RichTextBox1.Font.Name, Label8.Font.Size + 1)
                RichTextBox1.Visible = True

                Vorschau.Visible = True
                qTaskSel0.Visible = True
            End If
SkipZipPreview:

            Cursor = Cursors.Arrow
        End If

        If [pz] = 7 Then

            Cursor = Cursors.AppStarting

            Dim autor As String = ""
            Dim title As String = ""
            Dim filenfo As String = ""
            Dim fileSize As Long = FileLen(dn)

            ' The file's bytes are decoded with the system default code page so PDF dictionary
            ' keys can be searched as text.
            Dim fs1 As New FileStream(dn, FileMode.Open, FileAccess.Read)
            Dim data(CInt(fs1.Length)) As Byte
            fs1.Read(data, 1, FileLen(dn) - 2)
            fs1.Close()

            Dim pdfText As String = System.Text.Encoding.Default.GetString(data)
            Dim str_pos As Integer = 0

            ' Only the first "/author", found case-insensitively, is used. The window is the 2050
            ' characters ending 2048 past the match: for a match at 100, Left keeps 2148
            ' characters and Right keeps positions 99 to 2148. ren goes from 1 (key seen) to 2
            ' (after "(") to 3 (")" reached); characters are collected in state 2 and the closing
            ' parenthesis is trimmed, so "/Author (ABC)" yields "ABC".
            str_pos = InStr(1, pdfText, "/author", CompareMethod.Text)
            If str_pos > 0 Then
                Dim str_part As String = Strings.Right(Strings.Left(pdfText, str_pos + 2048), 2050)
                Dim ren As Integer = 0

                For i As Integer = 1 To Len(str_part)
                    If LCase(Strings.Right(Strings.Left(str_part, i + 6), 7)) = "/author" Then ren = 1

                    If ren = 2 Then
                        If Strings.Right(Strings.Left(str_part, i), 1) = ")" Then ren = 3

                        autor = autor & Strings.Right(Strings.Left(str_part, i), 1)
                    End If

                    If ren = 1 Then
                        If Strings.Right(Strings.Left(str_part, i), 1) = "(" Then ren = 2
                    End If

                    If ren = 3 Then
                        autor = Strings.Left(autor, Len(autor) - 1)
                        Exit For
                    End If
                Next
            End If

            str_pos = 0

            ' The title is extracted the same way using the six-character key "/title".
            str_pos = InStr(1, pdfText, "/title", CompareMethod.Text)
            If str_pos > 0 Then
                Dim str_part As String = Strings.Right(Strings.Left(pdfText, str_pos + 2048), 2050)
                Dim ren As Integer = 0

                For i As Integer = 1 To Len(str_part)
                    If LCase(Strings.Right(Strings.Left(str_part, i + 5), 6)) = "/title" Then ren = 1

                    If ren = 2 Then
                        If Strings.Right(Strings.Left(str_part, i), 1) = ")" Then ren = 3

                        title = title & Strings.Right(Strings.Left(str_part, i), 1)
                    End If

                    If ren = 1 Then
                        If Strings.Right(Strings.Left(str_part, i), 1) = "(" Then ren = 2
                    End If

                    If ren = 3 Then
                        title = Strings.Left(title, Len(title) - 1)
                        Exit For
                    End If
                Next
            End If

            filenfo = ""
            ' A single space counts as empty. Only non-empty fields produce lines, labelled
            ' "Titel:" and "Autor:" in either language, so a PDF without both shows an empty box.
            If title = " " Then title = ""
            If autor = " " Then autor = ""

            If Len(title) > 0 Then filenfo = "Titel: " & title
            If Len(autor) > 0 Then
                If Len(filenfo) > 0 Then filenfo = filenfo & vbCrLf
                filenfo = filenfo & "Autor: " & autor
            End If

            If quickviewOn2ndScreen = 1 Then
                Form23.RichTextBox1.Text = filenfo
                Form23.RichTextBox1.Font = New Font(RichTextBox1.Font.Name, Label8.Font.Size + 1)
                Form23.RichTextBox1.Visible = True

                SecondMonitorSymbolDisplay.Visible = True

                Me.Activate()
            Else
                RichTextBox1.Text = filenfo
                RichTextBox1.Font = New Font(RichTextBox1.Font.Name, Label8.Font.Size + 1)
                RichTextBox1.Visible = True

                Vorschau.Visible = True
                qTaskSel0.Visible = True
            End If

            Cursor = Cursors.Arrow
        End If

        If [pz] = 8 Then
            ' Only the path is handed to Form2.openFileWav and the wave panel is shown; its
            ' background is RGB 78,77,85 when the Color_Gradient setting is 1, its default, and
            ' Panel27's color otherwise.
            Form2.openFileWav.Text = dn

            If GetSetting("Operation Center x64 Platform", "Settings", "Color_Gradient", CStr(1)) = 1 Then
                wavePanel.BackColor = Color.FromArgb(78, 77, 85)
            Else
                wavePanel.BackColor = Panel27.BackColor
            End If

            wavePanel.Visible = True
        End If

        ' The text box is made visible before readVCF receives the path.
        If [pz] = 10 Then
            If quickviewOn2ndScreen = 1 Then
                Form23.RichTextBox1.Visible = True

                SecondMonitorSymbolDisplay.Visible = True

                Me.Activate()
            Else
                RichTextBox1.Visible = True
                Vorschau.Visible = True
                qTaskSel0.Visible = True
            End If

            readVCF(dn)
        End If

        ' Kinds 0 and 5 have no preview content, so the quick task links are hidden. Any other
        ' kind shows Panel27 and calls showColorGradientAgain unless a helper timed out (d = 1).
        If [pz] = 0 Or [pz] = 5 Then
            qTaskSel0.Visible = False
            qTaskSel1.Visible = False
        Else
            If d = 0 Then
                Panel27.Visible = True

                showColorGradientAgain()
            End If
        End If

        ' A multiple selection gets copy and move to the other window, only while the second file
        ' window menu item is checked, plus space calculation, and the method ends. When the
        ' selection emptied during the call, resetTasksel is called and the method ends.
        If Form2.Fenster.Text = "2" Then
            If Form2.lang.Text = "1" Then
                If ListView2.SelectedItems.Count > 1 Then
                    If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                        taskSel0.Text = "Copy to Other File Window"
                        taskSel1.Text = "Move to Other File Window"
                        taskSel2.Text = "Calculate Occupied Space"
                        taskSel3.Text = ""
                        taskSel4.Text = ""
                        taskSel5.Text = ""
                    Else
                        taskSel0.Text = "Calculate Occupied Space"
                        taskSel1.Text = ""
                        taskSel2.Text = ""
                        taskSel3.Text = ""
                        taskSel4.Text = ""
                        taskSel5.Text = ""
                    End If

                    ' centerTaskSel runs only when the Layout setting is 1; the default is 2.
                    If GetSetting("Operation Center x64 Platform", "Settings", "Layout", CStr(2)) = 1 Then centerTaskSel()

                    Exit Sub
                End If

                If viDeletedAfterQuickviewStart = 1 Then
                    resetTasksel()

                    Exit Sub
                End If
            Else
                If ListView2.SelectedItems.Count > 1 Then
                    If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                        taskSel0.Text = "In anderes Fenster kopieren"
                        taskSel1.Text = "In anderes Fenster verschieben"
                        taskSel2.Text = "Speicherbedarf berechnen"
                        taskSel3.Text = ""
                        taskSel4.Text = ""
                        taskSel5.Text = ""
                    Else
                        taskSel0.Text = "Speicherbedarf berechnen"
                        taskSel1.Text = ""
                        taskSel2.Text = ""
                        taskSel3.Text = ""
                        taskSel4.Text = ""
                        taskSel5.Text = ""
                    End If

                    If GetSetting("Operation Center x64 Platform", "Settings", "Layout", CStr(2)) = 1 Then centerTaskSel()

                    Exit Sub
                End If

                If viDeletedAfterQuickviewStart = 1 Then
                    resetTasksel()

                    Exit Sub
                End If
            End If
        Else
            If Form2.lang.Text = "1" Then
                If ListView1.SelectedItems.Count > 1 Then
                    If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                        taskSel0.Text = "Copy to Other File Window"
                        taskSel1.Text = "Move to Other File Window"
                        taskSel2.Text = "Calculate Occupied Space"
                        taskSel3.Text = ""
                        taskSel4.Text = ""
                        taskSel5.Text = ""
                    Else
                        taskSel0.Text = "Calculate Occupied Space"
                        taskSel1.Text = ""
                        taskSel2.Text = ""
                        taskSel3.Text = ""
                        taskSel4.Text = ""
                        taskSel5.Text = ""
                    End If

                    If GetSetting("Operation Center x64 Platform", "Settings", "Layout", CStr(2)) = 1 Then centerTaskSel()

                    Exit Sub
                End If

                If viDeletedAfterQuickviewStart = 1 Then
                    resetTasksel()

                    Exit Sub
                End If
            Else
                If ListView1.SelectedItems.Count > 1 Then
                    If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                        taskSel0.Text = "In anderes Fenster kopieren"
                        taskSel1.Text = "In anderes Fenster verschieben"
                        taskSel2.Text = "Speicherbedarf berechnen"
                        taskSel3.Text = ""
                        taskSel4.Text = ""
                        taskSel5.Text = ""
                    Else
                        taskSel0.Text = "Speicherbedarf berechnen"
                        taskSel1.Text = ""
                        taskSel2.Text = ""
                        taskSel3.Text = ""
                        taskSel4.Text = ""
                        taskSel5.Text = ""
                    End If

                    If GetSetting("Operation Center x64 Platform", "Settings", "Layout", CStr(2)) = 1 Then centerTaskSel()

                    Exit Sub
                End If

                If viDeletedAfterQuickviewStart = 1 Then
                    resetTasksel()

                    Exit Sub
                End If
            End If
        End If

OthersTasksel:

        ' From here the labels depend on pz_backup, the kind by extension, so an oversized file
        ' (kind 9) still gets its type's tasks. Kinds 0, 7, 8 and 14 get copy and move only, and
        ' only with the second file window.
        If pz_backup = 0 Or pz_backup = 7 Or pz_backup = 8 Or pz_backup = 14 Then
            If Form2.lang.Text = "1" Then
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "Copy to Other File Window"
                    taskSel1.Text = "Move to Other File Window"
                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                Else
                    taskSel0.Text = ""
                    taskSel1.Text = ""
                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                End If
            Else
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "In anderes Fenster kopieren"
                    taskSel1.Text = "In anderes Fenster verschieben"
                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                Else
                    taskSel0.Text = ""
                    taskSel1.Text = ""
                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                End If
            End If

            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", CStr(2)) = 1 Then centerTaskSel()
        End If

        ' Images, text and documents get edit and print; images add the wallpaper task, and names
        ' ending in JPEG or TIFF suffixes add EXIF data. Without the second window, edit and print
        ' move up to the first two slots.
        If pz_backup = 1 Or pz_backup = 2 Or pz_backup = 4 Then
            If Form2.lang.Text = "1" Then
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "Copy to Other File Window"
                    taskSel1.Text = "Move to Other File Window"
                    taskSel2.Text = "Edit this File"
                    taskSel3.Text = "Print this File"

                    If pz_backup = 1 Then
                        taskSel4.Text = "As Desktop Wallpaper"
                    Else
                        taskSel4.Text = ""
                    End If

                    If LCase(Strings.Right(dn, 4)) = ".jpg" Or LCase(Strings.Right(dn, 4)) = ".jpe" Or LCase(Strings.Right(dn, 5)) = ".jpeg" _
                     Or LCase(Strings.Right(dn, 5)) = ".jfif" Or LCase(Strings.Right(dn, 4)) = ".tif" Or LCase(Strings.Right(dn, 5)) = ".tiff" = True Then
                        taskSel5.Text = "Show EXIF Data"
                    Else
                        taskSel5.Text = ""
                    End If
                Else
                    taskSel0.Text = "Edit this file"
                    taskSel1.Text = "Print this file"

                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                End If

                If GetSetting("Operation Center x64 Platform", "Settings", "Layout", CStr(2)) = 1 Then centerTaskSel()
            Else
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "In anderes Fenster kopieren"
                    taskSel1.Text = "In anderes Fenster verschieben"
                    taskSel2.Text = "Diese Datei bearbeiten"
                    taskSel3.Text = "Diese Datei drucken"

                    If pz_backup = 1 Then
                        taskSel4.Text = "Als Desktophintergrund"
                    Else
                        taskSel4.Text = ""
                    End If

                    If LCase(Strings.Right(dn, 4)) = ".jpg" Or LCase(Strings.Right(dn, 4)) = ".jpe" Or LCase(Strings.Right(dn, 5)) = ".jpeg" _
                     Or LCase(Strings.Right(dn, 5)) = ".jfif" Or LCase(Strings.Right(dn, 4)) = ".tif" Or LCase(Strings.Right(dn, 5)) = ".tiff" = True Then
                        taskSel5.Text = "EXIF-Daten zeigen"
                    Else
                        taskSel5.Text = ""
                    End If
                Else
                    taskSel0.Text = "Diese Datei bearbeiten"
                    taskSel1.Text = "Diese Datei drucken"

                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                End If

                If GetSetting("Operation Center x64 Platform", "Settings", "Layout", CStr(2)) = 1 Then centerTaskSel()
            End If
        End If

        ' CSV gets the same copy, move, edit and print layout without the image-only tasks.
        If pz_backup = 3 Then
            If Form2.lang.Text = "1" Then
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "Copy to Other File Window"
                    taskSel1.Text = "Move to Other File Window"
                    taskSel2.Text = "Edit this File"
                    taskSel3.Text = "Print this File"
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                Else
                    taskSel0.Text = "Edit this File"
                    taskSel1.Text = "Print this File"

                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                End If
            Else
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "In anderes Fenster kopieren"
                    taskSel1.Text = "In anderes Fenster verschieben"
                    taskSel2.Text = "Diese Datei bearbeiten"
                    taskSel3.Text = "Diese Datei drucken"
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                Else
                    taskSel0.Text = "Diese Datei bearbeiten"
                    taskSel1.Text = "Diese Datei drucken"

                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                End If
            End If

            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", CStr(2)) = 1 Then centerTaskSel()
        End If

        ' The mount task is left out when the OS version string starts with "6.0" or "6.1", and
        ' the burn task then takes its slot. With the second window, version "6.1..." gives
        ' taskSel2 "Burn Image on Disc" and an empty taskSel3; any other version puts mount in
        ' taskSel2 and burn in taskSel3.
        If pz_backup = 5 Then
            If Form2.lang.Text = "1" Then
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "Copy to Other File Window"
                    taskSel1.Text = "Move to Other File Window"

                    If Strings.Left(My.Computer.Info.OSVersion.ToString(), 3) = "6.0" Or Strings.Left(My.Computer.Info.OSVersion.ToString(), 3) = "6.1" Then
                        taskSel2.Text = ""
                    Else
                        taskSel2.Text = "Open Image as Drive"
                    End If

                    taskSel3.Text = ""

                    If taskSel2.Text = "" Then
                        taskSel2.Text = "Burn Image on Disc"
                    Else
                        taskSel3.Text = "Burn Image on Disc"
                    End If

                    taskSel4.Text = ""
                    taskSel5.Text = ""
                Else
                    If Strings.Left(My.Computer.Info.OSVersion.ToString(), 3) = "6.0" Or Strings.Left(My.Computer.Info.OSVersion.ToString(), 3) = "6.1" Then
                        taskSel0.Text = ""
                    Else
                        taskSel0.Text = "Open Image as Drive"
                    End If

                    taskSel1.Text = ""

                    If taskSel0.Text = "" Then
                        taskSel0.Text = "Burn Image on Disc"
                    Else
                        taskSel1.Text = "Burn Image on Disc"
                    End If

                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                End If

                If GetSetting("Operation Center x64 Platform", "Settings", "Layout", CStr(2)) = 1 Then centerTaskSel()
            Else
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "In anderes Fenster kopieren"
                    taskSel1.Text = "In anderes Fenster verschieben"

                    If Strings.Left(My.Computer.Info.OSVersion.ToString(), 3) = "6.0" Or Strings.Left(My.Computer.Info.OSVersion.ToString(), 3) = "6.1" Then
                        taskSel2.Text = ""
                    Else
                        taskSel2.Text = "Abbild als Laufwerk öffnen"
                    End If

                    taskSel3.Text = ""

                    If taskSel2.Text = "" Then
                        taskSel2.Text = "Abbild auf Medium brennen"
                    Else
                        taskSel3.Text = "Abbild auf Medium brennen"
                    End If

                    taskSel4.Text = ""
                    taskSel5.Text = ""
                Else
                    If Strings.Left(My.Computer.Info.OSVersion.ToString(), 3) = "6.0" Or Strings.Left(My.Computer.Info.OSVersion.ToString(), 3) = "6.1" Then
                        taskSel0.Text = ""
                    Else
                        taskSel0.Text = "Abbild als Laufwerk öffnen"
                    End If

                    taskSel1.Text = ""

                    If taskSel0.Text = "" Then
                        taskSel0.Text = "Abbild auf Medium brennen"
                    Else
                        taskSel1.Text = "Abbild auf Medium brennen"
                    End If

                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                End If

                If GetSetting("Operation Center x64 Platform", "Settings", "Layout", CStr(2)) = 1 Then centerTaskSel()
            End If
        End If

        ' ZIP archives get extract and test tasks after copy and move.
        If pz_backup = 6 Then
            If Form2.lang.Text = "1" Then
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "Copy to Other File Window"
                    taskSel1.Text = "Move to Other File Window"
                    taskSel2.Text = "Extract ZIP Archive"
                    taskSel3.Text = "Test ZIP Archive"
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                Else
                    taskSel0.Text = "Extract ZIP Archive"
                    taskSel1.Text = "Test ZIP Archive"

                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                End If
            Else
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "In anderes Fenster kopieren"
                    taskSel1.Text = "In anderes Fenster verschieben"
                    taskSel2.Text = "ZIP-Archiv extrahieren"
                    taskSel3.Text = "ZIP-Archiv testen"
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                Else
                    taskSel0.Text = "ZIP-Archiv extrahieren"
                    taskSel1.Text = "ZIP-Archiv testen"

                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                End If
            End If

            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", CStr(2)) = 1 Then centerTaskSel()
        End If

        If pz_backup = 11 Then
            If Form2.lang.Text = "1" Then
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "Copy to Other File Window"
                    taskSel1.Text = "Move to Other File Window"
                    ' The archive type name is the configured extension without its first
                    ' character, upper-cased: ".abc" gives "Extract ABC Archive" and "Test ABC
                    ' Archive".
                    taskSel2.Text = "Extract " & UCase(Strings.Right(packer0(0), Len(packer0(0)) - 1)) & " Archive"
                    taskSel3.Text = "Test " & UCase(Strings.Right(packer0(0), Len(packer0(0)) - 1)) & " Archive"
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                Else
                    taskSel0.Text = "Extract " & UCase(Strings.Right(packer0(0), Len(packer0(0)) - 1)) & " Archive"
                    taskSel1.Text = "Test " & UCase(Strings.Right(packer0(0), Len(packer0(0)) - 1)) & " Archive"

                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                End If
            Else
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "In anderes Fenster kopieren"
                    taskSel1.Text = "In anderes Fenster verschieben"
                    taskSel2.Text = UCase(Strings.Right(packer0(0), Len(packer0(0)) - 1)) & "-Archiv extrahieren"
                    taskSel3.Text = UCase(Strings.Right(packer0(0), Len(packer0(0)) - 1)) & "-Archiv testen"
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                Else
                    taskSel0.Text = UCase(Strings.Right(packer0(0), Len(packer0(0)) - 1)) & "-Archiv extrahieren"
                    taskSel1.Text = UCase(Strings.Right(packer0(0), Len(packer0(0)) - 1)) & "-Archiv testen"

                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                End If
            End If

            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", CStr(2)) = 1 Then centerTaskSel()
        End If

        If pz_backup = 12 Then
            If Form2.lang.Text = "1" Then
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "Copy to Other File Window"
                    taskSel1.Text = "Move to Other File Window"
                    taskSel2.Text = "Extract " & UCase(Strings.Right(packer1(0), Len(packer1(0)) - 1)) & " Archive"
                    taskSel3.Text = "Test " & UCase(Strings.Right(packer1(0), Len(packer1(0)) - 1)) & " Archive"
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                Else
                    taskSel0.Text = "Extract " & UCase(Strings.Right(packer1(0), Len(packer1(0)) - 1)) & " Archive"
                    taskSel1.Text = "Test " & UCase(Strings.Right(packer1(0), Len(packer1(0)) - 1)) & " Archive"

                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                End If
            Else
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "In anderes Fenster kopieren"
                    taskSel1.Text = "In anderes Fenster verschieben"
                    taskSel2.Text = UCase(Strings.Right(packer1(0), Len(packer1(0)) - 1)) & "-Archiv extrahieren"
                    taskSel3.Text = UCase(Strings.Right(packer1(0), Len(packer1(0)) - 1)) & "-Archiv testen"
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                Else
                    taskSel0.Text = UCase(Strings.Right(packer1(0), Len(packer1(0)) - 1)) & "-Archiv extrahieren"
                    taskSel1.Text = UCase(Strings.Right(packer1(0), Len(packer1(0)) - 1)) & "-Archiv testen"

                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                    taskSel5.Text = ""
                End If
            End If

            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", CStr(2)) = 1 Then centerTaskSel()
        End If

        ' Kind 9 hides every main-panel preview and shows the size notice with its two labels
        ' instead.
        If [pz] = 9 Then
            RichTextBox1.Visible = False
            PictureBox1.Visible = False
            DataGridView1.Visible = False

            qTaskSel0.Visible = False

            sizeNotice.Visible = True
            Label9.Visible = True
            Label11.Visible = True
        End If

        If Form2.Fenster.Text = "2" Then
            ' A single selected folder, tested as the pane location plus the item text, gets the
            ' same tasks as a multiple selection, replacing what the kind blocks set.
            If ListView2.SelectedItems.Count = 1 And My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & ListView2.SelectedItems(0).Text) = True Then
                If Form2.lang.Text = "1" Then
                    If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                        taskSel0.Text = "Copy to Other File Window"
                        taskSel1.Text = "Move to Other File Window"
                        taskSel2.Text = "Calculate Occupied Space"
                        taskSel3.Text = ""
                        taskSel4.Text = ""
                        taskSel5.Text = ""
                    Else
                        taskSel0.Text = "Calculate Occupied Space"
                        taskSel1.Text = ""
                        taskSel2.Text = ""
                        taskSel3.Text = ""
                        taskSel4.Text = ""
                        taskSel5.Text = ""
                    End If

                    If GetSetting("Operation Center x64 Platform", "Settings", "Layout", CStr(2)) = 1 Then centerTaskSel()
                Else
                    If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                        taskSel0.Text = "In anderes Fenster kopieren"
                        taskSel1.Text = "In anderes Fenster verschieben"
                        taskSel2.Text = "Speicherbedarf berechnen"
                        taskSel3.Text = ""
                        taskSel4.Text = ""
                        taskSel5.Text = ""
                    Else
                        taskSel0.Text = "Speicherbedarf berechnen"
                        taskSel1.Text = ""
                        taskSel2.Text = ""
                        taskSel3.Text = ""
                        taskSel4.Text = ""
                        taskSel5.Text = ""
                    End If

                    If GetSetting("Operation Center x64 Platform", "Settings", "Layout", CStr(2)) = 1 Then centerTaskSel()
                    Exit Sub
                End If
            End If
        Else
            If ListView1.SelectedItems.Count = 1 And My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & ListView1.SelectedItems(0).Text) = True Then
                If Form2.lang.Text = "1" Then
                    If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                        taskSel0.Text = "Copy to Other File Window"
                        taskSel1.Text = "Move to Other File Window"
                        taskSel2.Text = "Calculate Occupied Space"
                        taskSel3.Text = ""
                        taskSel4.Text = ""
                        taskSel5.Text = ""
                    Else
                        taskSel0.Text = "Calculate Occupied Space"
                        taskSel1.Text = ""
                        taskSel2.Text = ""
                        taskSel3.Text = ""
                        taskSel4.Text = ""
                        taskSel5.Text = ""
                    End If

                    If GetSetting("Operation Center x64 Platform", "Settings", "Layout", CStr(2)) = 1 Then centerTaskSel()
                Else
                    If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                        taskSel0.Text = "In anderes Fenster kopieren"
                        taskSel1.Text = "In anderes Fenster verschieben"
                        taskSel2.Text = "Speicherbedarf berechnen"
                        taskSel3.Text = ""
                        taskSel4.Text = ""
                        taskSel5.Text = ""
                    Else
                        taskSel0.Text = "Speicherbedarf berechnen"
                        taskSel1.Text = ""
                        taskSel2.Text = ""
                        taskSel3.Text = ""
                        taskSel4.Text = ""
                        taskSel5.Text = ""
                    End If

                    If GetSetting("Operation Center x64 Platform", "Settings", "Layout", CStr(2)) = 1 Then centerTaskSel()
                    Exit Sub
                End If
            End If
        End If

SkipDi:

        ' When the battery menu item is checked, pending messages are processed and this window is
        ' activated again.
        If BatteriestandToolStripMenuItem.Checked = True Then
            System.Windows.Forms.Application.DoEvents()
            Me.Activate()
        End If
    End Sub
End Class
