' Fills in defaults for user settings that are still unset, saves them, and copies them onto the
' option controls, both list views' font, column order and widths, and the window's size and
' position. Options_ValueChanged does the reverse: it writes one changed option back to
' My.Settings, applies it at once (timer interval, list font, row colours) and saves. It ignores
' events while _loading is set, so values assigned to controls during loading are not written back
' then. Toolbar clicks are passed on to ToolbarClicked.
Imports TSSIFL

Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "Declarations"

#End Region

#Region "Settings"
    Private Sub LoadSettings()
        ' Errors are skipped line by line only when startPath does not end in "Debug"; otherwise
        ' the first failing line raises.
        If Not startPath Like "*Debug" Then On Error Resume Next

        ' Zero means "unset" for every numeric setting, so a stored zero is replaced by its
        ' default on each load.
        If My.Settings.refresh = 0 Then My.Settings.refresh = 1
        If My.Settings.years = 0 Then My.Settings.years = 3
        If My.Settings.months = 0 Then My.Settings.months = 2
        If My.Settings.weeks = 0 Then My.Settings.weeks = 1
        If My.Settings.days = 0 Then My.Settings.days = 1
        If My.Settings.hours = 0 Then My.Settings.hours = 1
        If My.Settings.minutes = 0 Then My.Settings.minutes = 1
        If My.Settings.font_name.Length < 1 Then My.Settings.font_name = "Tahoma"
        If My.Settings.font_size = 0 Then My.Settings.font_size = 10
        ' Colours are stored as ARGB integers; opaque black is nonzero, so only a never-set value
        ' of 0 gets the default.
        If My.Settings.started = 0 Then My.Settings.started = Color.Black.ToArgb
        If My.Settings.paused = 0 Then My.Settings.paused = Color.Blue.ToArgb
        If My.Settings.finished = 0 Then My.Settings.finished = Color.Red.ToArgb
        ' Sizes under 200 pixels count as unset and fall back to 996 by 706.
        If My.Settings.window_width < 200 Then My.Settings.window_width = 996
        If My.Settings.window_height < 200 Then My.Settings.window_height = 706
        ' An unset position centres the window in the working area, e.g. (1920 - 996) / 2 = 462; a
        ' saved left or top of exactly 0 is also treated as unset.
        If My.Settings.window_left < 1 Then My.Settings.window_left = CInt((Screen.GetWorkingArea(Me).Width - My.Settings.window_width) / 2)
        If My.Settings.window_top < 1 Then My.Settings.window_top = CInt((Screen.GetWorkingArea(Me).Height - My.Settings.window_height) / 2)

        ' Column order counts as unset only while work and status orders sum to 0; the defaults
        ' give status 1, so after the first save this block is skipped.
        If My.Settings.order_work + My.Settings.order_status < 1 Then
            My.Settings.order_work = 0
            My.Settings.order_status = 1
            My.Settings.order_began = 2
            My.Settings.order_finished = 3
            My.Settings.order_years = 4
            My.Settings.order_months = 5
            My.Settings.order_weeks = 6
            My.Settings.order_days = 7
            My.Settings.order_hours = 8
            My.Settings.order_minutes = 9
            My.Settings.order_seconds = 10
        End If
        ' Default widths come from each column header's Tag, which must hold an integer; the block
        ' runs only while work, status and hours widths sum to 0.
        If My.Settings.width_work + My.Settings.width_status + My.Settings.width_hours < 1 Then
            My.Settings.width_work = CType(tlv.Columns("chWork").Tag, Integer)
            My.Settings.width_status = CType(tlv.Columns("chStatus").Tag, Integer)
            My.Settings.width_began = CType(tlv.Columns("chBegan").Tag, Integer)
            My.Settings.width_finished = CType(tlv.Columns("chFinished").Tag, Integer)
            My.Settings.width_years = CType(tlv.Columns("chYears").Tag, Integer)
            My.Settings.width_months = CType(tlv.Columns("chMonths").Tag, Integer)
            My.Settings.width_weeks = CType(tlv.Columns("chWeeks").Tag, Integer)
            My.Settings.width_days = CType(tlv.Columns("chDays").Tag, Integer)
            My.Settings.width_hours = CType(tlv.Columns("chHours").Tag, Integer)
            My.Settings.width_minutes = CType(tlv.Columns("chMinutes").Tag, Integer)
            My.Settings.width_seconds = CType(tlv.Columns("chSeconds").Tag, Integer)
        End If
        ' Same rule for the summary list, keyed on its item and hours widths.
        If My.Settings.width_s_item + My.Settings.width_s_hours < 1 Then
            My.Settings.width_s_item = CType(tlvS.Columns("chItem").Tag, Integer)
            My.Settings.width_s_years = CType(tlvS.Columns("chSYears").Tag, Integer)
            My.Settings.width_s_months = CType(tlvS.Columns("chSMonths").Tag, Integer)
            My.Settings.width_s_weeks = CType(tlvS.Columns("chSWeeks").Tag, Integer)
            My.Settings.width_s_days = CType(tlvS.Columns("chSDays").Tag, Integer)
            My.Settings.width_s_hours = CType(tlvS.Columns("chSHours").Tag, Integer)
            My.Settings.width_s_minutes = CType(tlvS.Columns("chSMinutes").Tag, Integer)
            My.Settings.width_s_seconds = CType(tlvS.Columns("chSSeconds").Tag, Integer)
        End If
        ' Saving here keeps the filled-in defaults even if the user never changes an option.
        My.Settings.Save()

        nudRef.Value = My.Settings.refresh
        nudY.Value = My.Settings.years
        nudM.Value = My.Settings.months
        nudW.Value = My.Settings.weeks
        nudD.Value = My.Settings.days
        nudH.Value = My.Settings.hours
        nudMi.Value = My.Settings.minutes
        cbFontName.Text = My.Settings.font_name
        nudSize.Value = My.Settings.font_size
        bStarted.ForeColor = Color.FromArgb(My.Settings.started)
        bPaused.ForeColor = Color.FromArgb(My.Settings.paused)
        bFinished.ForeColor = Color.FromArgb(My.Settings.finished)

        ' Regular style is used when the family supports it, otherwise Italic; the same font
        ' object is then shared by both lists.
        Dim family As New Drawing.FontFamily(cbFontName.Text)
        tlv.Font = New Font(family, Convert.ToSingle(nudSize.Value), CType(IIf(family.IsStyleAvailable(FontStyle.Regular), FontStyle.Regular, FontStyle.Italic), FontStyle))
        tlvS.Font = tlv.Font

        ' Setting one column's DisplayIndex shifts the others to keep indexes unique, so a second
        ' pass re-applies the stored order after the first pass's shifts.
        For i = 1 To 2
            tlv.Columns("chWork").DisplayIndex = My.Settings.order_work
            tlv.Columns("chStatus").DisplayIndex = My.Settings.order_status
            tlv.Columns("chBegan").DisplayIndex = My.Settings.order_began
            tlv.Columns("chFinished").DisplayIndex = My.Settings.order_finished
            tlv.Columns("chYears").DisplayIndex = My.Settings.order_years
            tlv.Columns("chMonths").DisplayIndex = My.Settings.order_months
            tlv.Columns("chWeeks").DisplayIndex = My.Settings.order_weeks
            tlv.Columns("chDays").DisplayIndex = My.Settings.order_days
            tlv.Columns("chHours").DisplayIndex = My.Settings.order_hours
            tlv.Columns("chMinutes").DisplayIndex = My.Settings.order_minutes
            tlv.Columns("chSeconds").DisplayIndex = My.Settings.order_seconds
        Next
        ' Widths are applied after ordering; they are independent of display position.
        tlv.Columns("chWork").Width = My.Settings.width_work
        tlv.Columns("chStatus").Width = My.Settings.width_status
        tlv.Columns("chBegan").Width = My.Settings.width_began
        tlv.Columns("chFinished").Width = My.Settings.width_finished
        tlv.Columns("chYears").Width = My.Settings.width_years
        tlv.Columns("chMonths").Width = My.Settings.width_months
        tlv.Columns("chWeeks").Width = My.Settings.width_weeks
        tlv.Columns("chDays").Width = My.Settings.width_days
        tlv.Columns("chHours").Width = My.Settings.width_hours
        tlv.Columns("chMinutes").Width = My.Settings.width_minutes
        tlv.Columns("chSeconds").Width = My.Settings.width_seconds

        tlvS.Columns("chItem").Width = My.Settings.width_s_item
        tlvS.Columns("chSYears").Width = My.Settings.width_s_years
        tlvS.Columns("chSMonths").Width = My.Settings.width_s_months
        tlvS.Columns("chSWeeks").Width = My.Settings.width_s_weeks
        tlvS.Columns("chSDays").Width = My.Settings.width_s_days
        tlvS.Columns("chSHours").Width = My.Settings.width_s_hours
        tlvS.Columns("chSMinutes").Width = My.Settings.width_s_minutes
        tlvS.Columns("chSSeconds").Width = My.Settings.width_s_seconds

        ' Size is set before location so the stored position applies to the final window size.
        Me.Size = New Size(My.Settings.window_width, My.Settings.window_height)
        Me.Location = New Point(My.Settings.window_left, My.Settings.window_top)
    End Sub

    ''' <summary>
    ''' One handler for every option control; the sender's Name picks which setting changes.
    ''' </summary>
    Private Sub Options_ValueChanged(sender As Object, e As EventArgs) Handles bFinished.Click, bPaused.Click, bStarted.Click, nudSize.ValueChanged, cbFontName.SelectedIndexChanged, nudMi.ValueChanged, nudH.ValueChanged, nudD.ValueChanged, nudW.ValueChanged, nudM.ValueChanged, nudY.ValueChanged, nudRef.ValueChanged
        If Not startPath Like "*Debug" Then On Error Resume Next

        ' Control values assigned while _loading is set must not be written back or saved.
        If _loading Then Exit Sub

        With DirectCast(sender, Control)
            Select Case .Name
                Case "nudRef"
                    My.Settings.refresh = Convert.ToInt32(nudRef.Value)
                    ' The setting is in seconds and the timer in milliseconds, so refresh 5 gives
                    ' an interval of 5000.
                    t.Interval = My.Settings.refresh * 1000

                Case "nudY"
                    My.Settings.years = Convert.ToInt32(nudY.Value)

                Case "nudM"
                    My.Settings.months = Convert.ToInt32(nudM.Value)

                Case "nudW"
                    My.Settings.weeks = Convert.ToInt32(nudW.Value)

                Case "nudD"
                    My.Settings.days = Convert.ToInt32(nudD.Value)

                Case "nudH"
                    My.Settings.hours = Convert.ToInt32(nudH.Value)

                Case "nudMi"
                    My.Settings.minutes = Convert.ToInt32(nudMi.Value)

                ' Either change rebuilds the font from both current control values, so size and
                ' name always stay paired.
                Case "nudSize", "cbFontName"
                    If .Name = "nudSize" Then
                        My.Settings.font_size = Convert.ToInt32(nudSize.Value)
                    Else
                        My.Settings.font_name = cbFontName.Text
                    End If

                    Dim family As New Drawing.FontFamily(cbFontName.Text)
                    tlv.Font = New Font(family, Convert.ToSingle(nudSize.Value), CType(IIf(family.IsStyleAvailable(FontStyle.Regular), FontStyle.Regular, FontStyle.Italic), FontStyle))
                    tlvS.Font = tlv.Font

                Case "bStarted", "bPaused", "bFinished"
                    ' The dialog starts on the button's current colour; Cancel leaves that colour
                    ' unchanged, so the comparison below makes a cancelled dialog a no-op.
                    With New ColorDialog
                        .Color = DirectCast(sender, Control).ForeColor
                        ' Only the basic palette is offered; the custom-colour panel cannot be
                        ' opened.
                        .AllowFullOpen = False
                        .ShowDialog()
                        If .Color <> DirectCast(sender, Control).ForeColor Then
                            DirectCast(sender, Control).ForeColor = .Color
                            ' The button's Name decides which of the three colour settings is
                            ' stored.
                            If DirectCast(sender, Control).Name = "bStarted" Then
                                My.Settings.started = DirectCast(sender, Control).ForeColor.ToArgb
                            ElseIf DirectCast(sender, Control).Name = "bPaused" Then
                                My.Settings.paused = DirectCast(sender, Control).ForeColor.ToArgb
                            Else
                                My.Settings.finished = DirectCast(sender, Control).ForeColor.ToArgb
                            End If
                            ' Every row is recoloured from the status text in sub-item 1: "Paused"
                            ' and "Finished" get their colours, any other text gets the started
                            ' colour.
                            For Each lvi As ListViewItem In tlv.Items
                                If lvi.SubItems.Item(1).Text = "Paused" Then
                                    lvi.ForeColor = Color.FromArgb(My.Settings.paused)
                                ElseIf lvi.SubItems.Item(1).Text = "Finished" Then
                                    lvi.ForeColor = Color.FromArgb(My.Settings.finished)
                                Else
                                    lvi.ForeColor = Color.FromArgb(My.Settings.started)
                                End If
                            Next
                        End If
                        ' The dialog is disposed explicitly because it is created inline in the
                        ' With block.
                        .Dispose()
                    End With
            End Select
        End With

        ' Save runs for every handled event, including a cancelled colour dialog.
        My.Settings.Save()

        ' Only the six unit-count controls trigger a recount; refresh, font and colour changes do
        ' not.
        If TSSIFL.Utility.General.InStrings(CType(sender, Control).Name, New String() {"nudY", "nudM", "nudW", "nudD", "nudH", "nudMi"}) Then
            For Each lvi As ListViewItem In tlv.Items
                ' Rows whose status is "Started" are skipped; every other row has its counter set
                ' again through SelfService.SetCounter.
                If lvi.SubItems.Item(1).Text <> "Started" Then SelfService.SetCounter(lvi)
            Next
        End If
    End Sub

    Private Sub ts_ItemClicked(ByVal sender As Object, ByVal e As ToolStripItemClickedEventArgs) Handles ts.ItemClicked
        If Not startPath Like "*Debug" Then On Error Resume Next

        ' Error handling follows the same startPath rule as the other handlers before the clicked
        ' item is handed to ToolbarClicked.
        ToolbarClicked(e.ClickedItem)
    End Sub
#End Region
End Class
