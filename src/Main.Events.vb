' Event handlers for the main work-tracking window. On load, the form fills the font list, shows
' the license, loads settings, lists works from the past day and refreshes counters once.
' Afterwards two timers keep running counters, statistics and the clock up to date. Toolbar,
' context-menu and filter controls route through shared dispatchers such as ts_ItemClicked,
' ToolbarClicked and FilterWorks. The _loading flag stops filter events from firing while the
' designer builds the controls.
Imports System.Drawing.Text
Imports TSSIFL.Utility
Imports TSSIFL.FileMethod
Imports TSSIFL.Hash
Imports TSSIFL.NetMethod
Imports TSSIFL.Other
Imports TSSIFL.Xml
Imports TSSIFL.UIControl

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Private Sub Me_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        ' When startPath does not end in "Debug", any error here is skipped so the form still
        ' closes; in a Debug folder errors surface, and every handler below follows the same
        ' pattern.
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' Saves the list's order and size on close so the next session can restore them.
        SaveOrderSize()
    End Sub

    Private Sub Me_Load(sender As Object, e As EventArgs) Handles Me.Load

        If Not startPath Like "*Debug" Then On Error Resume Next
        '--------------------------------------------------------------------------------
        Dim ifc As New InstalledFontCollection
        ' Every installed font family name is added to the font picker before settings load, so a
        ' saved font name can be matched against the list.
        Dim family As FontFamily
        For Each family In ifc.Families
            cbFontName.Items.Add(family.Name)
        Next
        '--------------------------------------------------------------------------------
        DisplayLicense(Me)
        '--------------------------------------------------------------------------------
        LoadSettings()
        '--------------------------------------------------------------------------------
        dtpFrom.Value = Now.AddDays(-1D) : dtpTo.Value = Now
        ' Starts with the filter panel collapsed, so its bottom edge sits 9 pixels below bMore;
        ' for example, bMore.Top 40 and Height 23 give 72.
        pFilter.Height = bMore.Top + bMore.Height + 9
        ' The initial list covers the last 24 hours with both text filters empty, matching the
        ' range just put into the date pickers.
        LoadWorks(Now.AddDays(-1D), Now, "", "")
        '--------------------------------------------------------------------------------
        t_Tick(Me, New System.EventArgs)
        '--------------------------------------------------------------------------------
        If licenseType.Length < 1 Then
            ' An empty licenseType means an unlicensed trial; once usedDays reaches 30 the user is
            ' offered the purchase page, and any answer other than Yes simply leaves the form
            ' open.
            If usedDays >= 30 Then
                If MsgBox("Dear user:" & vbNewLine & vbNewLine & "You are currently using the 30 days trial version, and it has expired!" & vbNewLine & vbNewLine & "Do you want to purchase a license now?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel) = MsgBoxResult.Yes Then
                    ' Opens the purchase page by passing the quoted address to explorer.
                    Shell("explorer " & """" & "http://vendor.example/p/work-time-tracker/#purchase" & """", AppWinStyle.NormalFocus)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fires on each interval of timer t and refreshes the elapsed time of every running work.
    ''' </summary>
    Private Sub t_Tick(sender As Object, e As EventArgs) Handles t.Tick

        If Not startPath Like "*Debug" Then On Error Resume Next
        '--------------------------------------------------------------------------------
        If licenseType.Length < 1 And usedDays >= 30 Then Exit Sub
        '--------------------------------------------------------------------------------
        For Each lvItem As ListViewItem In tlv.Items
            ' Only rows whose status column (sub-item 1) reads "Started" get a new counter value;
            ' paused and finished rows keep theirs.
            If lvItem.SubItems(1).Text = "Started" Then SetCounter(lvItem)
        Next
        UpdateStatistics()

    End Sub

    ''' <summary>
    ''' Background clock timer: unlike t_Tick it has no license check, so the date, time and
    ''' statistics keep updating in an expired trial.
    ''' </summary>
    Private Sub tBg_Tick(sender As Object, e As EventArgs) Handles tBg.Tick

        If Not startPath Like "*Debug" Then On Error Resume Next
        '--------------------------------------------------------------------------------
        lToday.Text = Format(Today, "d")
        lNow.Text = Format(Now, "T")
        UpdateStatistics()

    End Sub

    ''' <summary>
    ''' A double-click on empty space acts like the New toolbar button and on a selected work like
    ''' Rename, both reusing ts_ItemClicked.
    ''' </summary>
    Private Sub tlv_DoubleClick(sender As Object, e As EventArgs) Handles tlv.DoubleClick

        If Not startPath Like "*Debug" Then On Error Resume Next
        '--------------------------------------------------------------------------------
        If tlv.SelectedItems.Count < 1 Then
            ts_ItemClicked(Me, New ToolStripItemClickedEventArgs(tsbNew))
        Else
            ts_ItemClicked(Me, New ToolStripItemClickedEventArgs(tsbRename))
        End If

    End Sub

    ''' <summary>
    ''' Each header click flips the order between ascending and descending, whichever column was
    ''' clicked last time.
    ''' </summary>
    Private Sub tlv_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles tlv.ColumnClick

        If Not startPath Like "*Debug" Then On Error Resume Next
        '--------------------------------------------------------------------------------
        If tlv.Sorting = SortOrder.Ascending Then
            tlv.Sorting = SortOrder.Descending
        Else
            tlv.Sorting = SortOrder.Ascending
        End If
        ' A new comparer built for the clicked column and the new order is assigned, which makes
        ' the list sort again by that column.
        tlv.ListViewItemSorter = New ListViewItemComparer(e.Column, tlv.Sorting)

    End Sub

    ''' <summary>
    ''' The context menu is hidden before the shared toolbar dispatcher runs, so it doesn't stay
    ''' open over any dialog the command opens.
    ''' </summary>
    Private Sub cms_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles cms.ItemClicked

        If Not startPath Like "*Debug" Then On Error Resume Next
        '--------------------------------------------------------------------------------
        cms.Visible = False : ToolbarClicked(e.ClickedItem)

    End Sub

    ''' <summary>
    ''' Handles items of the License, Help and Copy drop-downs; all three menus are closed first,
    ''' whichever one raised the event.
    ''' </summary>
    Private Sub tsddb_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles tsddbLicense.DropDownItemClicked, tsddbHelp.DropDownItemClicked, tsddbCopy.DropDownItemClicked

        If Not startPath Like "*Debug" Then On Error Resume Next
        '--------------------------------------------------------------------------------
        tsddbLicense.HideDropDown() : tsddbHelp.HideDropDown() : tsddbCopy.HideDropDown()
        '--------------------------------------------------------------------------------
        If e.ClickedItem.OwnerItem.Name = "tsddbCopy" Then
            ' Copy commands need at least one work and a selected one; each case shows a message
            ' and exits before the clipboard is touched.
            If tlv.Items.Count < 1 Then
                MsgBox("No available work for this operation, please create some works first.", MsgBoxStyle.Information) : Exit Sub
            ElseIf tlv.SelectedItems.Count < 1 Then
                MsgBox("Please select a work before do this.", MsgBoxStyle.Information) : Exit Sub
            End If
        End If
        '--------------------------------------------------------------------------------
        If e.ClickedItem.OwnerItem.Name = "tsddbCopy" Then Clipboard.Clear()
        ' Copy items map to list columns: 0 is the name, 2 and 3 the begin and finish, and 4
        ' through 10 years down to seconds. Copies always come from the first selected row.
        Select Case e.ClickedItem.Name
            Case "tsmiWork" : Clipboard.SetText(tlv.SelectedItems(0).Text)
            Case "tsmiBegan" : Clipboard.SetText(tlv.SelectedItems(0).SubItems(2).Text)
            Case "tsmiFinished" : Clipboard.SetText(tlv.SelectedItems(0).SubItems(3).Text)
            Case "tsmiYears" : Clipboard.SetText(tlv.SelectedItems(0).SubItems(4).Text)
            Case "tsmiMonths" : Clipboard.SetText(tlv.SelectedItems(0).SubItems(5).Text)
            Case "tsmiWeeks" : Clipboard.SetText(tlv.SelectedItems(0).SubItems(6).Text)
            Case "tsmiDays" : Clipboard.SetText(tlv.SelectedItems(0).SubItems(7).Text)
            Case "tsmiHours" : Clipboard.SetText(tlv.SelectedItems(0).SubItems(8).Text)
            Case "tsmiMinutes" : Clipboard.SetText(tlv.SelectedItems(0).SubItems(9).Text)
            Case "tsmiSeconds" : Clipboard.SetText(tlv.SelectedItems(0).SubItems(10).Text)
            Case "tsmiHelp" : Shell("explorer " & """" & "http://vendor.example/p/work-time-tracker/help.htm" & """", AppWinStyle.NormalFocus)
            Case "tsmiSupport" : Shell("explorer " & """" & "http://vendor.example/support.htm#email" & """", AppWinStyle.NormalFocus)
            Case "tsmiHome" : Shell("explorer " & """" & "http://vendor.example/p/work-time-tracker/" & """", AppWinStyle.NormalFocus)
            Case "tsmiCHome" : Shell("explorer " & """" & "http://vendor.example/" & """", AppWinStyle.NormalFocus)
            Case "tsmiCheckVersion"
                ' The wait prompt is shown before the version check and removed after it.
                WaitPrompt("Checking the latest version, please wait...") : CheckLatestVer(False) : AfterPrompt()
            Case "tsmiRecommend" : Shell("explorer " & """" & "http://vendor.example/p/work-time-tracker/#recommend" & """", AppWinStyle.NormalFocus)
            Case "tsmiHFB" : Shell("explorer " & """" & "http://facebook.example/work-time-tracker" & """", AppWinStyle.NormalFocus)
            Case "tsmiHTwitter" : Shell("explorer " & """" & "https://twitter.example/work-time-tracker" & """", AppWinStyle.NormalFocus)
            Case "tsmiHGP" : Shell("explorer " & """" & "https://plus.example/work-time-tracker" & """", AppWinStyle.NormalFocus)
            Case "tsmiAbout" : About.ShowDialog()
            Case "tsmiPurchase" : Shell("explorer " & """" & "http://vendor.example/p/work-time-tracker/#purchase" & """", AppWinStyle.NormalFocus)
            Case "tsmiRetrieve" : Shell("explorer " & """" & "http://vendor.example/support.htm#key" & """", AppWinStyle.NormalFocus)
            Case "tsmiInput"
                Dim strKey As String = ""
                ' Asks for a key until VerifyKey accepts it; an empty or cancelled input leaves
                ' the handler with nothing saved.
                Do
                    strKey = String.Empty
                    strKey = InputBox("If you have purchased a license, please input or paste the license key EXACTLY as shown in the license email.").Trim
                    If strKey.Length < 1 Then Exit Sub
                    If Not VerifyKey(strKey, licenseType) Then MsgBox("Please input the correct license key.", MsgBoxStyle.Exclamation) Else Exit Do
                Loop
                '------------------------------------------------------
                Do
                    My.Settings.key = strKey
                    ' The licenseType value held after VerifyKey picks the prompt: SG, PS and HM
                    ' ask for a personal name, any other type for an organization or team name.
                    If InStrings(licenseType, {"SG", "PS", "HM"}) Then
                        My.Settings.user = InputBox("Please input your name:").Trim
                    Else
                        My.Settings.user = InputBox("Please input your organization/team name:").Trim
                    End If
                    If My.Settings.user.Length < 1 Then Continue Do
                    If My.Settings.user <> InputBox("Please input the name again (for confirmation):").Trim Then MsgBox("Names do not match.", MsgBoxStyle.Information) : Continue Do
                    Exit Do
                Loop

                ' Settings are saved only after both loops finish, and the license display is then
                ' refreshed from them.
                My.Settings.Save() : DisplayLicense(Me)
                MsgBox("Congratulation! Registered license successfully, thank you for your support!", MsgBoxStyle.Information)
        End Select

    End Sub

    ''' <summary>
    ''' Copy items in the context menu forward to their toolbar counterparts, so the selection
    ''' checks and clipboard handling in tsddb_DropDownItemClicked run for both menus.
    ''' </summary>
    Private Sub tsmiCopy_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles tsmiCopy.DropDownItemClicked

        If Not startPath Like "*Debug" Then On Error Resume Next
        '--------------------------------------------------------------------------------
        cms.Visible = False
        Select Case e.ClickedItem.Name
            Case "tsmiCWork" : tsddb_DropDownItemClicked(Me, New ToolStripItemClickedEventArgs(tsmiWork))
            Case "tsmiCBegan" : tsddb_DropDownItemClicked(Me, New ToolStripItemClickedEventArgs(tsmiBegan))
            Case "tsmiCFinished" : tsddb_DropDownItemClicked(Me, New ToolStripItemClickedEventArgs(tsmiFinished))
            Case "tsmiCYears" : tsddb_DropDownItemClicked(Me, New ToolStripItemClickedEventArgs(tsmiYears))
            Case "tsmiCMonths" : tsddb_DropDownItemClicked(Me, New ToolStripItemClickedEventArgs(tsmiMonths))
            Case "tsmiCWeeks" : tsddb_DropDownItemClicked(Me, New ToolStripItemClickedEventArgs(tsmiWeeks))
            Case "tsmiCDays" : tsddb_DropDownItemClicked(Me, New ToolStripItemClickedEventArgs(tsmiDays))
            Case "tsmiCHours" : tsddb_DropDownItemClicked(Me, New ToolStripItemClickedEventArgs(tsmiHours))
            Case "tsmiCMinutes" : tsddb_DropDownItemClicked(Me, New ToolStripItemClickedEventArgs(tsmiMinutes))
            Case "tsmiCSeconds" : tsddb_DropDownItemClicked(Me, New ToolStripItemClickedEventArgs(tsmiSeconds))
        End Select

    End Sub

    ''' <summary>
    ''' Only the Week and Yesterday-and-Today radios are wired here; choosing another option
    ''' unchecks these, which raises this event with both false.
    ''' </summary>
    Private Sub rbBegan_CheckedChanged(sender As Object, e As EventArgs) Handles rbWeek.CheckedChanged, rbYesAndToday.CheckedChanged

        If Not startPath Like "*Debug" Then On Error Resume Next
        '--------------------------------------------------------------------------------
        If _loading Then Exit Sub
        ' Preset ranges filter at once and lock the date pickers; otherwise the pickers are
        ' enabled and focused, and filtering waits for bGo.
        If rbWeek.Checked Or rbYesAndToday.Checked Then
            FilterWorks()
            dtpFrom.Enabled = False : dtpTo.Enabled = False
        Else
            dtpFrom.Enabled = True : dtpTo.Enabled = True
            dtpFrom.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Any change to the Started, Paused or Finished boxes filters the list again right away.
    ''' </summary>
    Private Sub Status_CheckedChanged(sender As Object, e As EventArgs) Handles cbStarted.CheckedChanged, cbPaused.CheckedChanged, cbFinished.CheckedChanged

        If Not startPath Like "*Debug" Then On Error Resume Next
        '--------------------------------------------------------------------------------
        If _loading Then Exit Sub
        FilterWorks()

    End Sub

    ''' <summary>
    ''' The _loading flag is raised while InitializeComponent sets the controls' first values, so
    ''' their CheckedChanged handlers exit early instead of filtering an unfinished form.
    ''' </summary>
    Public Sub New()

        If Not startPath Like "*Debug" Then On Error Resume Next
        '--------------------------------------------------------------------------------
        _loading = True
        InitializeComponent()
        _loading = False

    End Sub

    Private Sub bMore_Click(sender As Object, e As EventArgs) Handles bMore.Click

        If Not startPath Like "*Debug" Then On Error Resume Next
        '--------------------------------------------------------------------------------
        If bMore.Text Like "&More*" Then
            pFilter.Height = bGo.Top + bGo.Height + 9 : bMore.Text = "L&ess ^"
        Else
            pFilter.Height = bMore.Top + bMore.Height + 9 : bMore.Text = "&More..."
        End If
        ' The list is moved so it overlaps the panel by one pixel and stretched to meet the
        ' statistics panel, with the same one-pixel overlap, whichever way the panel changed.
        tlv.Top = pFilter.Top + pFilter.Height - 1
        tlv.Height = pStatistics.Top - tlv.Top + 1

    End Sub

    Private Sub bGo_Click(sender As Object, e As EventArgs) Handles bGo.Click

        If Not startPath Like "*Debug" Then On Error Resume Next
        '--------------------------------------------------------------------------------
        If dtpFrom.Value > dtpTo.Value Then
            MsgBox("The begin date cannot be greater than end date.", MsgBoxStyle.Information)
        Else
            ' Toggling through bMore_Click collapses the expanded panel before the list is
            ' filtered with the chosen range.
            bMore_Click(sender, e) : FilterWorks()
        End If

    End Sub

End Class
