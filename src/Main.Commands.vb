' Drives a work-time tracker's main window. Toolbar and context-menu commands, routed by item
' name, create, rename, delete, pause, continue and stop works, and back up or restore their data.
' Each work exists twice: as a row in tlv and as a W element under a per-day D element in a
' monthly XML file under startPath\data. New works are written to XML directly here, while later
' changes go through SelfService, which finds a record by its began text (SubItems(2).Tag) and its
' current name, so both must still match the file when a call is made. The remaining handlers
' manage layout, tray restore, help, keyboard shortcuts, persisted column and window settings, and
' copying the statistics.
Imports System.Xml
Imports TSSIFL.Utility

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the command named by tsi.Name and keeps tlv and the XML files in step, with any
    ''' exception reported in one message at the end. Row layout relied on throughout: SubItems(1)
    ''' is status (Tag holds the pause start, or "-"), SubItems(2) shows the began time (Tag holds
    ''' the raw began text used as the record key), SubItems(3) is the finish time, and the item Tag
    ''' holds the accumulated paused seconds as text.
    ''' </summary>
    Private Sub ToolbarClicked(ByRef tsi As ToolStripItem)
        Dim xd As XmlDocument = New XmlDocument
        Dim ef As String = String.Empty
        Dim wName As String = String.Empty
        Dim wID As String = String.Empty
        Dim dataTime As String = String.Empty
        Dim eElement As XmlElement
        Dim eBox As XmlNode
        Dim workItem, item As ListViewItem
        Dim selectedSomthing As Boolean

        Try
            ' Only commands that need no existing work (new, copy, backup/restore, license, help)
            ' may run on an empty list. The same exemption applies to the selection check below.
            If tlv.Items.Count < 1 AndAlso Not InStrings(tsi.Name, "tsddbLicense", "tsddbHelp", "tsbNew", "tsddbCopy", "tsmiNew", "tsmiCopy", "tsbBR") Then MsgBox("No available work for this operation, please create some works first.", MsgBoxStyle.Information) : Exit Sub

            If tlv.SelectedItems.Count < 1 AndAlso Not InStrings(tsi.Name, "tsddbLicense", "tsddbHelp", "tsbNew", "tsddbCopy", "tsmiNew", "tsmiCopy", "tsbBR") Then MsgBox("Please select some works before do this.", MsgBoxStyle.Information) : Exit Sub

            Select Case tsi.Name
                Case "tsbNew", "tsmiNew"
AskName:
                    ' An empty or cancelled InputBox returns an empty string, which ends the
                    ' command without writing anything.
                    wName = InputBox("Please input the name of your new work, then press <Enter> to count time instantly:", ).Trim
                    If wName.Length < 1 Then Exit Sub

                    ' Names are placed inside a double-quoted XPath literal in the duplicate check
                    ' below, so a quote in the name would break that query.
                    If wName.Contains("""") Then MsgBox("[Work Name] cannot contain quotes (""), please input another name.", MsgBoxStyle.Information) : GoTo AskName

                    ' There is one file per month, named by four-digit year and two-digit month. A
                    ' missing file is started from a bare root instead of being loaded.
                    ef = startPath + "\data\" + Format(Now, "yyyyMM") + ".xml"
                    If Not IO.File.Exists(ef) Then
                        ' Add root element - <EWTC_DATA/>
                        xd.LoadXml("<?xml version=""1.0"" encoding=""utf-8""?><EWTC_DATA></EWTC_DATA>")
                    Else
                        xd.Load(ef)
                    End If
                    ' The day element is named by the day of the month without padding, so D1
                    ' through D31.
                    eBox = xd.SelectSingleNode("/EWTC_DATA/D" & Now.Day)
                    If eBox Is Nothing Then
                        ' date element - <D21 />
                        eBox = xd("EWTC_DATA").AppendChild(xd.CreateElement("D" & Now.Day))
                    End If
                    ' The first work of a day is always W1. The duplicate-name check applies only
                    ' when the day already has works, and only within today's element.
                    If Not eBox.HasChildNodes Then
                        ' Add a child element '<W1 />' to it
                        eBox.AppendChild(xd.CreateElement("W1"))
                        eElement = eBox("W1")
                    Else
                        ' If there's a same one, give a warning
                        If xd.SelectSingleNode("/EWTC_DATA/D" & Now.Day & "/*[@name = """ & wName & """]") Is Nothing Then
                            ' The next ID is one more than the number in the last child's name.
                            ' For example, a last child W3 gives Substring(1) = "3", then 3 + 1 =
                            ' 4, so the new element is W4.
                            wID = "W" & CType(eBox.LastChild.Name.Substring(1), Integer) + 1
                            eBox.AppendChild(xd.CreateElement(wID))
                            eElement = eBox(wID)
                        Else
                            MsgBox("'" & wName & "' already exists, please input another.", MsgBoxStyle.Information)
                            GoTo AskName
                        End If
                    End If

                    ' Add the attributes for the element '<W1 />'
                    eElement.SetAttribute("name", wName)
                    ' Status codes are S (started), P (paused) and F (finished). Paused holds
                    ' accumulated seconds, and "-" marks an unset ended time.
                    eElement.SetAttribute("status", "S")
                    ' The same text goes into the file and into SubItems(2).Tag, so later
                    ' SelfService lookups by began time match the stored attribute exactly.
                    dataTime = Format(Now, "yyyy-MM-dd HH:mm:ss")
                    eElement.SetAttribute("began", dataTime)
                    eElement.SetAttribute("ended", "-")
                    eElement.SetAttribute("paused", "0")
                    ' For later use
                    eElement.SetAttribute("last-paused", "-")

                    ' The file is saved before the row is added, so a save failure leaves no row
                    ' for a work that was never stored.
                    xd.Save(ef)

                    workItem = tlv.Items.Add(wName)
                    workItem.SubItems.Add("Started")
                    workItem.SubItems(1).Tag = "-"
                    ' The began text is parsed back to a Date only to add the weekday name for
                    ' display.
                    workItem.SubItems.Add(Format(CType(dataTime, Date), "yyyy-MM-dd HH:mm:ss (ddd)"))
                    workItem.SubItems(2).Tag = dataTime
                    workItem.SubItems.Add("-")
                    workItem.Tag = "0"
                    ' These seven empty subitems are the years-to-seconds duration columns, giving
                    ' eleven columns in all.
                    workItem.SubItems.Add("")
                    workItem.SubItems.Add("")
                    workItem.SubItems.Add("")
                    workItem.SubItems.Add("")
                    workItem.SubItems.Add("")
                    workItem.SubItems.Add("")
                    workItem.SubItems.Add("")

                    ' Clears the existing selection so the new work ends up as the only selected
                    ' row.
                    For Each item In tlv.SelectedItems
                        item.Selected = False
                    Next
                    workItem.Selected = True
                    tlv.Focus()
                Case "tsbRename", "tsmiRename"
                    ' Only the first selected work is renamed, even when several are selected.
                    workItem = tlv.SelectedItems(0)
AskNewName:
                    wName = InputBox("Please input the new name for  '" & workItem.Text & "', then press <Enter> to rename it:", "", workItem.Text).Trim
                    ' An empty name or an unchanged name cancels the rename without touching the
                    ' file.
                    If wName.Length < 1 Or wName = workItem.Text Then Exit Sub

                    If wName.Contains("""") Then MsgBox("[Work Name] cannot contain quotes (""), please input another name.", MsgBoxStyle.Information) : GoTo AskNewName
                    ' Records are found by began time and current name, so the file must be
                    ' renamed while workItem.Text still holds the old name.
                    If SelfService.CheckWorkExists(workItem.SubItems(2).Tag, wName) Then MsgBox("'" + wName + "' already exists, please input another.", MsgBoxStyle.Information) : GoTo AskNewName

                    ' Rename it in XML file
                    SelfService.ChangeAttribute(workItem.SubItems(2).Tag, workItem.Text, "name", wName)
                    ' Rename it in LIST control
                    workItem.Text = wName
                ' Deletes every selected work from the file and the list, after one confirmation
                ' for the whole selection.
                Case "tsbDel", "tsmiDel"
                    ' Both No and Cancel abort the deletion.
                    If MsgBox("The deleted work(s) can not be recovered, are you sure?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub

                    For Each workItem In tlv.SelectedItems
                        ' The record is located by its began text and the name shown in the row,
                        ' which must still equal the stored name.
                        SelfService.DeleteWork(workItem.SubItems(2).Tag, workItem.Text)
                        ' Delete it in LIST control
                        workItem.Remove()
                    Next
                ' Only rows showing "Started" are paused; other selected rows are skipped without
                ' comment unless none qualified.
                Case "tsbPause", "tsmiPause"
                    selectedSomthing = False
                    For Each workItem In tlv.SelectedItems
                        If workItem.SubItems(1).Text = "Started" Then
                            workItem.SubItems(1).Text = "Paused"
                            ' The pause start is kept in the status subitem's Tag so that Continue
                            ' can measure the pause length. It is also written to the file as
                            ' last-paused.
                            workItem.SubItems(1).Tag = Format(Now, "yyyy-MM-dd HH:mm:ss")
                            workItem.ForeColor = Color.FromArgb(My.Settings.paused)
                            SelfService.ChangeAttribute(workItem.SubItems(2).Tag, workItem.Text, "status", "P")
                            SelfService.ChangeAttribute(workItem.SubItems(2).Tag, workItem.Text, "last-paused", workItem.SubItems(1).Tag.ToString)
                            selectedSomthing = True
                        End If
                    Next
                    If Not selectedSomthing Then MsgBox("Only the ""Started"" works can be paused.", MsgBoxStyle.Information) : Exit Sub
                ' Resumes paused works and adds the length of the pause to the running paused
                ' total.
                Case "tsbContinue", "tsmiContinue"
                    selectedSomthing = False
                    For Each workItem In tlv.SelectedItems
                        If workItem.SubItems(1).Text = "Paused" Then
                            workItem.SubItems(1).Text = "Started"
                            ' Adds the seconds between the pause start and now to the paused
                            ' total. For example, paused at 10:00:00 and continued at 10:05:30
                            ' adds 330, so a total of "120" becomes 450.
                            workItem.Tag = CType(workItem.Tag, Long) + Math.Abs(DateDiff(DateInterval.Second, CType(workItem.SubItems(1).Tag, Date), Now))
                            workItem.SubItems(1).Tag = "-"
                            workItem.ForeColor = Color.FromArgb(My.Settings.started)
                            SelfService.ChangeAttribute(workItem.SubItems(2).Tag, workItem.Text, "status", "S")
                            SelfService.ChangeAttribute(workItem.SubItems(2).Tag, workItem.Text, "paused", workItem.Tag.ToString)
                            SelfService.ChangeAttribute(workItem.SubItems(2).Tag, workItem.Text, "last-paused", "-")
                            selectedSomthing = True
                        End If
                    Next
                    If Not selectedSomthing Then MsgBox("Only the ""Paused"" works can be continued.", MsgBoxStyle.Information) : Exit Sub
                ' Only started works can be finished, so a paused work has to be continued before
                ' it can be stopped.
                Case "tsbStop", "tsmiStop"
                    selectedSomthing = False
                    For Each workItem In tlv.SelectedItems
                        If workItem.SubItems(1).Text = "Started" Then
                            workItem.SubItems(1).Text = "Finished"
                            workItem.SubItems(3).Text = Format(Now, "yyyy-MM-dd HH:mm:ss (ddd)")
                            ' The display text carries the weekday, while the Tag keeps the plain
                            ' format that is written to the ended attribute.
                            workItem.SubItems(3).Tag = Format(Now, "yyyy-MM-dd HH:mm:ss")
                            workItem.ForeColor = Color.FromArgb(My.Settings.finished)
                            SelfService.ChangeAttribute(workItem.SubItems(2).Tag, workItem.Text, "status", "F")
                            SelfService.ChangeAttribute(workItem.SubItems(2).Tag, workItem.Text, "ended", workItem.SubItems(3).Tag.ToString)
                            selectedSomthing = True
                        End If
                    Next
                    If Not selectedSomthing Then MsgBox("Only the ""Started"" works can be stopped.", MsgBoxStyle.Information) : Exit Sub
                Case "tsbBR"
                    ' A single three-way prompt chooses the action: Yes backs up, No restores and
                    ' Cancel aborts.
                    Dim ans0 As MsgBoxResult = MsgBox("Here you can back up or restore work data (.xml files)." & vbNewLine & vbNewLine & _
                                     "Now, please click <Yes> to back up data. " & vbNewLine & vbNewLine & _
                                    "Or click <No> to restore your works by using the backed up data.", _
                                    MsgBoxStyle.YesNoCancel + MsgBoxStyle.Information)
                    If ans0 = MsgBoxResult.Cancel Then Exit Sub

                    Dim fbd As New FolderBrowserDialog
                    If ans0 = MsgBoxResult.Yes Then
                        ' Back up
                        fbd.Description = "Please select a folder to back up your works"
                        fbd.ShowNewFolderButton = True
                        ' The dialog result is not checked. An empty SelectedPath is what ends the
                        ' operation.
                        fbd.ShowDialog()
                        If fbd.SelectedPath.Length < 1 Then Exit Sub

                        Dim di As IO.DirectoryInfo = New IO.DirectoryInfo(startPath + "\data")
                        ' Backup copies every file in the data folder regardless of extension, and
                        ' it copies without the overwrite flag.
                        For Each fi As IO.FileInfo In di.GetFiles
                            fi.CopyTo(fbd.SelectedPath & "\" & fi.Name)
                        Next
                        MsgBox("Backed up the data successfully.", MsgBoxStyle.Information)
                    Else
                        ' Restore
                        fbd.Description = "Please select a backup data folder to restore your works"
                        fbd.ShowDialog()
                        If fbd.SelectedPath.Length < 1 Then Exit Sub
                        If MsgBox("The same files (YYYYMM.xml) will be overridden, are you sure?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub

                        Dim di As IO.DirectoryInfo = New IO.DirectoryInfo(fbd.SelectedPath)
                        Dim hasRestored As Boolean = False
                        ' Restore copies only files whose extension is .xml, compared
                        ' case-insensitively. Each one overwrites the data file of the same name.
                        For Each fi As IO.FileInfo In di.GetFiles
                            If fi.Extension.ToLower = ".xml" Then
                                fi.CopyTo(startPath + "\data\" + fi.Name, True)
                                hasRestored = True
                            End If
                        Next
                        ' hasRestored tells an empty or unrelated folder apart from a real
                        ' restore; only a real restore triggers the list reload.
                        If Not hasRestored Then
                            MsgBox("No work data found in the selected path.", MsgBoxStyle.Information)
                            Exit Sub
                        Else
                            MsgBox("Restored data successfully.", MsgBoxStyle.Information)
                            ' Refresh the list
                            rbBegan_CheckedChanged(Me, New EventArgs)
                            Exit Sub
                        End If
                    End If
            End Select
        Catch ex As Exception
            ' Catches failures from every branch, such as XML load errors, bad Tag conversions or
            ' file copy errors, and shows them in one message.
            MsgBox("Internal error:" + vbNewLine + ex.Message + vbNewLine & "Please check the data files.")
        End Try
    End Sub

    ''' <summary>
    ''' Shows lProgress centred over a disabled form until AfterPrompt is called; the two are meant
    ''' to be used as a pair around a long task.
    ''' </summary>
    Private Sub WaitPrompt(ByVal prompt As String)
        ' Errors are skipped unless startPath ends in "Debug", in which case they propagate. The
        ' same guard opens each handler below.
        If Not startPath Like "*Debug" Then On Error Resume Next
        With Me
            .Enabled = False
            .lProgress.Visible = True
            .lProgress.Text = prompt
            .lProgress.Location = New Point( _
                                        (.ClientSize.Width - .lProgress.Width) / 2, _
                                        (.ClientSize.Height - .lProgress.Height) / 2 _
                                        )
            .lProgress.BringToFront()
            ' Refresh paints the prompt immediately rather than waiting for the next message-loop
            ' pass.
            .Refresh()
        End With
    End Sub
    Private Sub AfterPrompt()
        If Not startPath Like "*Debug" Then On Error Resume Next
        With Me
            .lProgress.Visible = False
            .Enabled = True
        End With
    End Sub

    ''' <summary>
    ''' Clicking the tray icon brings the window back. Minimizing hides it, as done in Me_Resize.
    ''' </summary>
    Private Sub ni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ni.Click
        If Not startPath Like "*Debug" Then On Error Resume Next
        Me.Show()
        Me.WindowState = FormWindowState.Normal
        Me.Activate()
    End Sub

    Private Sub Me_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' A minimized window is hidden from the taskbar, and the layout below is skipped because
        ' the client area is empty.
        If Me.WindowState = FormWindowState.Minimized Then
            Me.Hide()
            Exit Sub
        End If

        ' The panels and tlv keep a fixed margin from the client edges, and tlvS is one pixel
        ' wider than its panel.
        Me.pFilter.Width = Me.ClientSize.Width - 18
        Me.tlv.Width = Me.pFilter.Width
        Me.pStatistics.Width = Me.pFilter.Width
        Me.pOpt.Width = Me.pFilter.Width
        Me.tlvS.Width = Me.pStatistics.Width + 1

        ' The layout stacks from the bottom up: pOpt sits 9 px above the client bottom,
        ' pStatistics sits directly above it with a 1 px overlap, and tlv stretches down to
        ' pStatistics. For example, with a client height of 600, pOpt height 40, pStatistics
        ' height 100 and tlv.Top 30, the tops are 551 and 452 and tlv's height is 423.
        Me.pOpt.Top = Me.ClientSize.Height - Me.pOpt.Height - 9
        Me.pStatistics.Top = Me.pOpt.Top - Me.pStatistics.Height + 1
        Me.tlv.Height = Me.pStatistics.Top - Me.tlv.Top + 1
    End Sub

    Private Sub Me_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' Opens the help page through explorer in a normal, focused window.
        Shell("explorer ""http://vendor.example/help.htm""", AppWinStyle.NormalFocus)
    End Sub

    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' Mono raises no HelpRequested for F1, so the key raises it here; Handled keeps Windows
        ' from raising it a second time.
        If e.KeyCode = Keys.F1 Then e.Handled = True : Me.OnHelpRequested(New HelpEventArgs(MousePosition))
    End Sub

    ''' <summary>
    ''' Shared by both lists, so sender tells which list's context menu to search.
    ''' </summary>
    Private Sub Lists_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tlv.KeyDown, tlvS.KeyDown
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' Mono runs no shortcut of a closed context menu, so each list runs its menu's shortcuts
        ' here. On Windows a shortcut is run before KeyDown and never reaches it. cms handles its
        ' items in ItemClicked, cmsS in each item's Click.
        For Each tsmi As ToolStripMenuItem In CType(sender, Control).ContextMenuStrip.Items.OfType(Of ToolStripMenuItem)()
            ' KeyData includes the modifiers, so a Ctrl+Del shortcut matches only when Ctrl is
            ' held.
            If tsmi.ShortcutKeys <> e.KeyData Then Continue For
            e.Handled = True
            ' tlv's menu acts in its ItemClicked handler, so that handler is called directly,
            ' whereas tlvS's items act through PerformClick.
            If sender Is tlv Then cms_ItemClicked(cms, New ToolStripItemClickedEventArgs(tsmi)) Else tsmi.PerformClick()
        Next
    End Sub

    Private Sub tbName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbName.GotFocus
        If Not startPath Like "*Debug" Then On Error Resume Next
        ' Selecting all the text on focus lets typing replace the current filter text.
        Me.tbName.SelectAll()
    End Sub

    ''' <summary>
    ''' Saves tlv column order and widths, tlvS column widths, and the window bounds to My.Settings,
    ''' then writes them out with Save. Columns are found by name, so a renamed column would make
    ''' its lookup fail.
    ''' </summary>
    Private Sub SaveOrderSize()
        If Not startPath Like "*Debug" Then On Error Resume Next

        ' DisplayIndex is the on-screen position after the user drags columns, not the position in
        ' the Columns collection.
        My.Settings.order_work = Me.tlv.Columns.Item("chWork").DisplayIndex
        My.Settings.order_status = Me.tlv.Columns.Item("chStatus").DisplayIndex
        My.Settings.order_began = Me.tlv.Columns.Item("chBegan").DisplayIndex
        My.Settings.order_finished = Me.tlv.Columns.Item("chFinished").DisplayIndex

        My.Settings.order_years = Me.tlv.Columns.Item("chYears").DisplayIndex
        My.Settings.order_months = Me.tlv.Columns.Item("chMonths").DisplayIndex
        My.Settings.order_weeks = Me.tlv.Columns.Item("chWeeks").DisplayIndex
        My.Settings.order_days = Me.tlv.Columns.Item("chDays").DisplayIndex
        My.Settings.order_hours = Me.tlv.Columns.Item("chHours").DisplayIndex
        My.Settings.order_minutes = Me.tlv.Columns.Item("chMinutes").DisplayIndex
        My.Settings.order_seconds = Me.tlv.Columns.Item("chSeconds").DisplayIndex

        My.Settings.width_work = Me.tlv.Columns.Item("chWork").Width
        My.Settings.width_status = Me.tlv.Columns.Item("chStatus").Width
        My.Settings.width_began = Me.tlv.Columns.Item("chBegan").Width
        My.Settings.width_finished = Me.tlv.Columns.Item("chFinished").Width

        My.Settings.width_years = Me.tlv.Columns.Item("chYears").Width
        My.Settings.width_months = Me.tlv.Columns.Item("chMonths").Width
        My.Settings.width_weeks = Me.tlv.Columns.Item("chWeeks").Width
        My.Settings.width_days = Me.tlv.Columns.Item("chDays").Width
        My.Settings.width_hours = Me.tlv.Columns.Item("chHours").Width
        My.Settings.width_minutes = Me.tlv.Columns.Item("chMinutes").Width
        My.Settings.width_seconds = Me.tlv.Columns.Item("chSeconds").Width

        My.Settings.width_s_item = Me.tlvS.Columns.Item("chItem").Width
        My.Settings.width_s_years = Me.tlvS.Columns.Item("chSYears").Width
        My.Settings.width_s_months = Me.tlvS.Columns.Item("chSMonths").Width
        My.Settings.width_s_weeks = Me.tlvS.Columns.Item("chSWeeks").Width
        My.Settings.width_s_days = Me.tlvS.Columns.Item("chSDays").Width
        My.Settings.width_s_hours = Me.tlvS.Columns.Item("chSHours").Width
        My.Settings.width_s_minutes = Me.tlvS.Columns.Item("chSMinutes").Width
        My.Settings.width_s_seconds = Me.tlvS.Columns.Item("chSSeconds").Width

        ' The bounds are read as they are now, so a call made while the window is hidden or
        ' minimized stores those values.
        My.Settings.window_width = Me.Width
        My.Settings.window_height = Me.Height
        My.Settings.window_left = Me.Left
        My.Settings.window_top = Me.Top

        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Copies the statistics to the clipboard as two text lines: row 0 of tlvS is the sum and row 1
    ''' is the average, with subitems 1 to 7 holding years to seconds.
    ''' </summary>
    Private Sub tsmiSCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSCopy.Click
        If Not startPath Like "*Debug" Then On Error Resume Next
        Clipboard.Clear()
        Dim allItems As String = String.Empty

        ' The heading comes from the statistics label, so the copied text names the same range the
        ' panel shows.
        allItems = Me.lStatistics.Text & ":" & vbNewLine
        With Me.tlvS.Items(0)
            allItems &= "Sum: " & .SubItems(1).Text & " Years, " & .SubItems(2).Text & " Months, " & _
                        .SubItems(3).Text & " Weeks, " & .SubItems(4).Text & " Days, " & .SubItems(5).Text & " Hours, " & _
                        .SubItems(6).Text & " Minutes, " & .SubItems(7).Text & " Seconds" & vbNewLine
        End With

        With Me.tlvS.Items(1)
            allItems &= "Average: " & .SubItems(1).Text & " Years, " & .SubItems(2).Text & " Months, " & _
                        .SubItems(3).Text & " Weeks, " & .SubItems(4).Text & " Days, " & .SubItems(5).Text & " Hours, " & _
                        .SubItems(6).Text & " Minutes, " & .SubItems(7).Text & " Seconds"
        End With
        ' Clipboard.Clear has already run, so if building the text fails and the error is skipped,
        ' the clipboard is left empty.
        Clipboard.SetText(allItems)
    End Sub

End Class
