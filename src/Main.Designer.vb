Partial Class Main
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Sum", "0", "0", "0", "0", "0", "0", "0"}, -1, System.Drawing.Color.Blue, System.Drawing.Color.Empty, Nothing)
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Average", "0", "0", "0", "0", "0", "0", "0"}, -1, System.Drawing.Color.Green, System.Drawing.Color.Empty, Nothing)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.t = New System.Windows.Forms.Timer(Me.components)
        Me.chWork = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chStatus = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chBegan = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chFinished = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chYears = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chMonths = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chWeeks = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chDays = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chHours = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chMinutes = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chSeconds = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.tlv = New TSSIFL.UIControl.TListView()
        Me.cms = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiRename = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiDel = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiPause = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiContinue = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiStop = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCWork = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCBegan = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCFinished = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiCYears = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCMonths = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCWeeks = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCDays = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCHours = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCMinutes = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCSeconds = New System.Windows.Forms.ToolStripMenuItem()
        Me.ts = New System.Windows.Forms.ToolStrip()
        Me.tsbNew = New System.Windows.Forms.ToolStripButton()
        Me.tsbRename = New System.Windows.Forms.ToolStripButton()
        Me.tsbDel = New System.Windows.Forms.ToolStripButton()
        Me.tss3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbContinue = New System.Windows.Forms.ToolStripButton()
        Me.tsbPause = New System.Windows.Forms.ToolStripButton()
        Me.tsbStop = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsddbCopy = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsmiWork = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiBegan = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFinished = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiYears = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiMonths = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiWeeks = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiDays = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHours = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiMinutes = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSeconds = New System.Windows.Forms.ToolStripMenuItem()
        Me.tss5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbBR = New System.Windows.Forms.ToolStripButton()
        Me.tsddbLicense = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsmiPurchase = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiInput = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiRetrieve = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsddbHelp = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsmiHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSupport = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiHome = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCHome = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiRecommend = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCheckVersion = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiHFB = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHTwitter = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHGP = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.lProgress = New System.Windows.Forms.Label()
        Me.pFilter = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bGo = New System.Windows.Forms.Button()
        Me.rbCustom = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpTo = New System.Windows.Forms.DateTimePicker()
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.rbWeek = New System.Windows.Forms.RadioButton()
        Me.rbYesAndToday = New System.Windows.Forms.RadioButton()
        Me.cbFinished = New System.Windows.Forms.CheckBox()
        Me.cbPaused = New System.Windows.Forms.CheckBox()
        Me.cbStarted = New System.Windows.Forms.CheckBox()
        Me.tbName = New System.Windows.Forms.TextBox()
        Me.bMore = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pOpt = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.bFinished = New System.Windows.Forms.Button()
        Me.bPaused = New System.Windows.Forms.Button()
        Me.bStarted = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.nudSize = New System.Windows.Forms.NumericUpDown()
        Me.cbFontName = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.nudMi = New System.Windows.Forms.NumericUpDown()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.nudH = New System.Windows.Forms.NumericUpDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.nudD = New System.Windows.Forms.NumericUpDown()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.nudW = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.nudM = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.nudY = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.nudRef = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lToday = New System.Windows.Forms.Label()
        Me.lNow = New System.Windows.Forms.Label()
        Me.ni = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.pStatistics = New System.Windows.Forms.Panel()
        Me.tlvS = New TSSIFL.UIControl.TListView()
        Me.chItem = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chSYears = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chSMonths = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chSWeeks = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chSDays = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chSHours = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chSMinutes = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chSSeconds = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmsS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiSCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.lStatistics = New System.Windows.Forms.Label()
        Me.tBg = New System.Windows.Forms.Timer(Me.components)
        Me.cms.SuspendLayout()
        Me.ts.SuspendLayout()
        Me.pFilter.SuspendLayout()
        Me.pOpt.SuspendLayout()
        CType(Me.nudSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRef, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pStatistics.SuspendLayout()
        Me.cmsS.SuspendLayout()
        Me.SuspendLayout()
        '
        't
        '
        Me.t.Enabled = True
        Me.t.Interval = 1000
        '
        'chWork
        '
        Me.chWork.Name = "chWork"
        Me.chWork.Tag = "170"
        Me.chWork.Text = "Work"
        Me.chWork.Width = 170
        '
        'chStatus
        '
        Me.chStatus.Name = "chStatus"
        Me.chStatus.Tag = "59"
        Me.chStatus.Text = "Status"
        Me.chStatus.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chStatus.Width = 59
        '
        'chBegan
        '
        Me.chBegan.Name = "chBegan"
        Me.chBegan.Tag = "172"
        Me.chBegan.Text = "Began"
        Me.chBegan.Width = 172
        '
        'chFinished
        '
        Me.chFinished.Name = "chFinished"
        Me.chFinished.Tag = "172"
        Me.chFinished.Text = "Finished"
        Me.chFinished.Width = 172
        '
        'chYears
        '
        Me.chYears.Name = "chYears"
        Me.chYears.Tag = "45"
        Me.chYears.Text = "Years"
        Me.chYears.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chYears.Width = 45
        '
        'chMonths
        '
        Me.chMonths.Name = "chMonths"
        Me.chMonths.Tag = "55"
        Me.chMonths.Text = "Months"
        Me.chMonths.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chMonths.Width = 55
        '
        'chWeeks
        '
        Me.chWeeks.Name = "chWeeks"
        Me.chWeeks.Tag = "50"
        Me.chWeeks.Text = "Weeks"
        Me.chWeeks.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chWeeks.Width = 50
        '
        'chDays
        '
        Me.chDays.Name = "chDays"
        Me.chDays.Tag = "42"
        Me.chDays.Text = "Days"
        Me.chDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chDays.Width = 42
        '
        'chHours
        '
        Me.chHours.Name = "chHours"
        Me.chHours.Tag = "45"
        Me.chHours.Text = "Hours"
        Me.chHours.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chHours.Width = 45
        '
        'chMinutes
        '
        Me.chMinutes.Name = "chMinutes"
        Me.chMinutes.Tag = "59"
        Me.chMinutes.Text = "Minutes"
        Me.chMinutes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chMinutes.Width = 59
        '
        'chSeconds
        '
        Me.chSeconds.Name = "chSeconds"
        Me.chSeconds.Tag = "68"
        Me.chSeconds.Text = "Seconds"
        Me.chSeconds.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chSeconds.Width = 68
        '
        'tlv
        '
        Me.tlv.AllowColumnReorder = True
        Me.tlv.BackColor = System.Drawing.SystemColors.Window
        Me.tlv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tlv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chWork, Me.chStatus, Me.chBegan, Me.chFinished, Me.chYears, Me.chMonths, Me.chWeeks, Me.chDays, Me.chHours, Me.chMinutes, Me.chSeconds})
        Me.tlv.ContextMenuStrip = Me.cms
        Me.tlv.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tlv.FullRowSelect = True
        Me.tlv.GridLines = True
        Me.tlv.HideSelection = False
        Me.tlv.Location = New System.Drawing.Point(9, 100)
        Me.tlv.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tlv.Name = "tlv"
        Me.tlv.ShowItemToolTips = True
        Me.tlv.Size = New System.Drawing.Size(962, 378)
        Me.tlv.TabIndex = 117
        Me.tlv.UseCompatibleStateImageBehavior = False
        Me.tlv.View = System.Windows.Forms.View.Details
        '
        'cms
        '
        Me.cms.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cms.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiNew, Me.tsmiRename, Me.tsmiDel, Me.ToolStripMenuItem2, Me.tsmiPause, Me.tsmiContinue, Me.tsmiStop, Me.tsmiCopy})
        Me.cms.Name = "cms"
        Me.cms.Size = New System.Drawing.Size(179, 220)
        '
        'tsmiNew
        '
        Me.tsmiNew.Image = My.Resources.Resources.new_24
        Me.tsmiNew.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiNew.Name = "tsmiNew"
        Me.tsmiNew.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.tsmiNew.Size = New System.Drawing.Size(178, 30)
        Me.tsmiNew.Text = "New..."
        '
        'tsmiRename
        '
        Me.tsmiRename.Image = My.Resources.Resources.rename_24
        Me.tsmiRename.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiRename.Name = "tsmiRename"
        Me.tsmiRename.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.tsmiRename.Size = New System.Drawing.Size(178, 30)
        Me.tsmiRename.Text = "Rename..."
        '
        'tsmiDel
        '
        Me.tsmiDel.Image = My.Resources.Resources.del_24
        Me.tsmiDel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiDel.Name = "tsmiDel"
        Me.tsmiDel.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.tsmiDel.Size = New System.Drawing.Size(178, 30)
        Me.tsmiDel.Text = "Delete"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(175, 6)
        '
        'tsmiPause
        '
        Me.tsmiPause.Image = My.Resources.Resources.pause_24
        Me.tsmiPause.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiPause.Name = "tsmiPause"
        Me.tsmiPause.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.tsmiPause.Size = New System.Drawing.Size(178, 30)
        Me.tsmiPause.Text = "Pause"
        '
        'tsmiContinue
        '
        Me.tsmiContinue.Image = My.Resources.Resources.continue_24
        Me.tsmiContinue.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiContinue.Name = "tsmiContinue"
        Me.tsmiContinue.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.tsmiContinue.Size = New System.Drawing.Size(178, 30)
        Me.tsmiContinue.Text = "Continue"
        '
        'tsmiStop
        '
        Me.tsmiStop.Image = My.Resources.Resources.stop_24
        Me.tsmiStop.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiStop.Name = "tsmiStop"
        Me.tsmiStop.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.tsmiStop.Size = New System.Drawing.Size(178, 30)
        Me.tsmiStop.Text = "Stop"
        '
        'tsmiCopy
        '
        Me.tsmiCopy.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCWork, Me.tsmiCBegan, Me.tsmiCFinished, Me.ToolStripSeparator1, Me.tsmiCYears, Me.tsmiCMonths, Me.tsmiCWeeks, Me.tsmiCDays, Me.tsmiCHours, Me.tsmiCMinutes, Me.tsmiCSeconds})
        Me.tsmiCopy.Image = My.Resources.Resources.copy_24
        Me.tsmiCopy.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiCopy.Name = "tsmiCopy"
        Me.tsmiCopy.Size = New System.Drawing.Size(178, 30)
        Me.tsmiCopy.Text = "Copy"
        '
        'tsmiCWork
        '
        Me.tsmiCWork.Name = "tsmiCWork"
        Me.tsmiCWork.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys)
        Me.tsmiCWork.Size = New System.Drawing.Size(187, 22)
        Me.tsmiCWork.Text = "Work"
        '
        'tsmiCBegan
        '
        Me.tsmiCBegan.Name = "tsmiCBegan"
        Me.tsmiCBegan.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
        Me.tsmiCBegan.Size = New System.Drawing.Size(187, 22)
        Me.tsmiCBegan.Text = "Began"
        '
        'tsmiCFinished
        '
        Me.tsmiCFinished.Name = "tsmiCFinished"
        Me.tsmiCFinished.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.tsmiCFinished.Size = New System.Drawing.Size(187, 22)
        Me.tsmiCFinished.Text = "Finished"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(184, 6)
        '
        'tsmiCYears
        '
        Me.tsmiCYears.Name = "tsmiCYears"
        Me.tsmiCYears.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.tsmiCYears.Size = New System.Drawing.Size(187, 22)
        Me.tsmiCYears.Text = "Years"
        '
        'tsmiCMonths
        '
        Me.tsmiCMonths.Name = "tsmiCMonths"
        Me.tsmiCMonths.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.tsmiCMonths.Size = New System.Drawing.Size(187, 22)
        Me.tsmiCMonths.Text = "Months"
        '
        'tsmiCWeeks
        '
        Me.tsmiCWeeks.Name = "tsmiCWeeks"
        Me.tsmiCWeeks.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F7), System.Windows.Forms.Keys)
        Me.tsmiCWeeks.Size = New System.Drawing.Size(187, 22)
        Me.tsmiCWeeks.Text = "Weeks"
        '
        'tsmiCDays
        '
        Me.tsmiCDays.Name = "tsmiCDays"
        Me.tsmiCDays.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.tsmiCDays.Size = New System.Drawing.Size(187, 22)
        Me.tsmiCDays.Text = "Days"
        '
        'tsmiCHours
        '
        Me.tsmiCHours.Name = "tsmiCHours"
        Me.tsmiCHours.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F9), System.Windows.Forms.Keys)
        Me.tsmiCHours.Size = New System.Drawing.Size(187, 22)
        Me.tsmiCHours.Text = "Hours"
        '
        'tsmiCMinutes
        '
        Me.tsmiCMinutes.Name = "tsmiCMinutes"
        Me.tsmiCMinutes.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F11), System.Windows.Forms.Keys)
        Me.tsmiCMinutes.Size = New System.Drawing.Size(187, 22)
        Me.tsmiCMinutes.Text = "Minutes"
        '
        'tsmiCSeconds
        '
        Me.tsmiCSeconds.Name = "tsmiCSeconds"
        Me.tsmiCSeconds.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F12), System.Windows.Forms.Keys)
        Me.tsmiCSeconds.Size = New System.Drawing.Size(187, 22)
        Me.tsmiCSeconds.Text = "Seconds"
        '
        'ts
        '
        Me.ts.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ts.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tsbRename, Me.tsbDel, Me.tss3, Me.tsbContinue, Me.tsbPause, Me.tsbStop, Me.ToolStripSeparator2, Me.tsddbCopy, Me.tss5, Me.tsbBR, Me.tsddbLicense, Me.tsddbHelp})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.Name = "ts"
        Me.ts.Size = New System.Drawing.Size(980, 55)
        Me.ts.TabIndex = 0
        '
        'tsbNew
        '
        Me.tsbNew.Image = My.Resources.Resources.new_48
        Me.tsbNew.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNew.Name = "tsbNew"
        Me.tsbNew.Size = New System.Drawing.Size(85, 52)
        Me.tsbNew.Text = "New"
        Me.tsbNew.ToolTipText = "Starts a new work from now on <Ctrl+N>."
        '
        'tsbRename
        '
        Me.tsbRename.Image = My.Resources.Resources.rename_48
        Me.tsbRename.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbRename.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRename.Name = "tsbRename"
        Me.tsbRename.Size = New System.Drawing.Size(107, 52)
        Me.tsbRename.Text = "Rename"
        Me.tsbRename.ToolTipText = "Renames the selected work <F2 or double-click>."
        '
        'tsbDel
        '
        Me.tsbDel.Image = My.Resources.Resources.del_48
        Me.tsbDel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbDel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDel.Name = "tsbDel"
        Me.tsbDel.Size = New System.Drawing.Size(96, 52)
        Me.tsbDel.Text = "Delete"
        Me.tsbDel.ToolTipText = "Deletes the selected work(s) <Del>."
        '
        'tss3
        '
        Me.tss3.Name = "tss3"
        Me.tss3.Size = New System.Drawing.Size(6, 55)
        '
        'tsbContinue
        '
        Me.tsbContinue.Image = My.Resources.Resources.continue_48
        Me.tsbContinue.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbContinue.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbContinue.Name = "tsbContinue"
        Me.tsbContinue.Size = New System.Drawing.Size(110, 52)
        Me.tsbContinue.Text = "Continue"
        Me.tsbContinue.ToolTipText = "Continues to do the selected 'Paused' work(s) and continues to count time <Ctrl+C" & _
            ">."
        '
        'tsbPause
        '
        Me.tsbPause.Image = My.Resources.Resources.pause_48
        Me.tsbPause.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbPause.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPause.Name = "tsbPause"
        Me.tsbPause.Size = New System.Drawing.Size(94, 52)
        Me.tsbPause.Text = "Pause"
        Me.tsbPause.ToolTipText = "Pauses the selected 'Started' work(s) and stops counting time temporarily <Ctrl+P" & _
            ">."
        '
        'tsbStop
        '
        Me.tsbStop.Image = My.Resources.Resources.stop_48
        Me.tsbStop.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbStop.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbStop.Name = "tsbStop"
        Me.tsbStop.Size = New System.Drawing.Size(86, 52)
        Me.tsbStop.Text = "Stop"
        Me.tsbStop.ToolTipText = "Stops the selected 'Started' work(s) and stops counting time forever <Ctrl+S>."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 55)
        '
        'tsddbCopy
        '
        Me.tsddbCopy.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiWork, Me.tsmiBegan, Me.tsmiFinished, Me.ToolStripMenuItem3, Me.tsmiYears, Me.tsmiMonths, Me.tsmiWeeks, Me.tsmiDays, Me.tsmiHours, Me.tsmiMinutes, Me.tsmiSeconds})
        Me.tsddbCopy.Image = My.Resources.Resources.copy_48
        Me.tsddbCopy.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsddbCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsddbCopy.Name = "tsddbCopy"
        Me.tsddbCopy.Size = New System.Drawing.Size(97, 52)
        Me.tsddbCopy.Text = "Copy"
        Me.tsddbCopy.ToolTipText = "Copies the element value of the selected work."
        '
        'tsmiWork
        '
        Me.tsmiWork.Name = "tsmiWork"
        Me.tsmiWork.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys)
        Me.tsmiWork.Size = New System.Drawing.Size(187, 22)
        Me.tsmiWork.Text = "Work"
        '
        'tsmiBegan
        '
        Me.tsmiBegan.Name = "tsmiBegan"
        Me.tsmiBegan.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
        Me.tsmiBegan.Size = New System.Drawing.Size(187, 22)
        Me.tsmiBegan.Text = "Began"
        '
        'tsmiFinished
        '
        Me.tsmiFinished.Name = "tsmiFinished"
        Me.tsmiFinished.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.tsmiFinished.Size = New System.Drawing.Size(187, 22)
        Me.tsmiFinished.Text = "Finished"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(184, 6)
        '
        'tsmiYears
        '
        Me.tsmiYears.Name = "tsmiYears"
        Me.tsmiYears.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.tsmiYears.Size = New System.Drawing.Size(187, 22)
        Me.tsmiYears.Text = "Years"
        '
        'tsmiMonths
        '
        Me.tsmiMonths.Name = "tsmiMonths"
        Me.tsmiMonths.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.tsmiMonths.Size = New System.Drawing.Size(187, 22)
        Me.tsmiMonths.Text = "Months"
        '
        'tsmiWeeks
        '
        Me.tsmiWeeks.Name = "tsmiWeeks"
        Me.tsmiWeeks.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F7), System.Windows.Forms.Keys)
        Me.tsmiWeeks.Size = New System.Drawing.Size(187, 22)
        Me.tsmiWeeks.Text = "Weeks"
        '
        'tsmiDays
        '
        Me.tsmiDays.Name = "tsmiDays"
        Me.tsmiDays.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.tsmiDays.Size = New System.Drawing.Size(187, 22)
        Me.tsmiDays.Text = "Days"
        '
        'tsmiHours
        '
        Me.tsmiHours.Name = "tsmiHours"
        Me.tsmiHours.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F9), System.Windows.Forms.Keys)
        Me.tsmiHours.Size = New System.Drawing.Size(187, 22)
        Me.tsmiHours.Text = "Hours"
        '
        'tsmiMinutes
        '
        Me.tsmiMinutes.Name = "tsmiMinutes"
        Me.tsmiMinutes.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F11), System.Windows.Forms.Keys)
        Me.tsmiMinutes.Size = New System.Drawing.Size(187, 22)
        Me.tsmiMinutes.Text = "Minutes"
        '
        'tsmiSeconds
        '
        Me.tsmiSeconds.Name = "tsmiSeconds"
        Me.tsmiSeconds.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F12), System.Windows.Forms.Keys)
        Me.tsmiSeconds.Size = New System.Drawing.Size(187, 22)
        Me.tsmiSeconds.Text = "Seconds"
        '
        'tss5
        '
        Me.tss5.Name = "tss5"
        Me.tss5.Size = New System.Drawing.Size(6, 55)
        '
        'tsbBR
        '
        Me.tsbBR.Image = My.Resources.Resources.backup_48
        Me.tsbBR.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbBR.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbBR.Name = "tsbBR"
        Me.tsbBR.Size = New System.Drawing.Size(52, 52)
        Me.tsbBR.ToolTipText = "Back up/restore data."
        '
        'tsddbLicense
        '
        Me.tsddbLicense.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsddbLicense.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiPurchase, Me.tsmiInput, Me.tsmiRetrieve})
        Me.tsddbLicense.Image = My.Resources.Resources.license_48
        Me.tsddbLicense.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsddbLicense.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsddbLicense.Name = "tsddbLicense"
        Me.tsddbLicense.Size = New System.Drawing.Size(61, 52)
        Me.tsddbLicense.ToolTipText = "Gets your license."
        '
        'tsmiPurchase
        '
        Me.tsmiPurchase.Name = "tsmiPurchase"
        Me.tsmiPurchase.Size = New System.Drawing.Size(193, 22)
        Me.tsmiPurchase.Text = "Purchase License"
        '
        'tsmiInput
        '
        Me.tsmiInput.Name = "tsmiInput"
        Me.tsmiInput.Size = New System.Drawing.Size(193, 22)
        Me.tsmiInput.Text = "Input License Key..."
        '
        'tsmiRetrieve
        '
        Me.tsmiRetrieve.Name = "tsmiRetrieve"
        Me.tsmiRetrieve.Size = New System.Drawing.Size(193, 22)
        Me.tsmiRetrieve.Text = "Retrieve License Key"
        '
        'tsddbHelp
        '
        Me.tsddbHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsddbHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiHelp, Me.tsmiSupport, Me.ToolStripSeparator3, Me.tsmiHome, Me.tsmiCHome, Me.ToolStripSeparator6, Me.tsmiRecommend, Me.tsmiCheckVersion, Me.ToolStripSeparator4, Me.tsmiHFB, Me.tsmiHTwitter, Me.tsmiHGP, Me.ToolStripSeparator5, Me.tsmiAbout})
        Me.tsddbHelp.Image = My.Resources.Resources.help_48
        Me.tsddbHelp.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsddbHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsddbHelp.Name = "tsddbHelp"
        Me.tsddbHelp.Size = New System.Drawing.Size(61, 52)
        Me.tsddbHelp.ToolTipText = "Help."
        '
        'tsmiHelp
        '
        Me.tsmiHelp.Name = "tsmiHelp"
        Me.tsmiHelp.ShortcutKeyDisplayString = "F1"
        Me.tsmiHelp.Size = New System.Drawing.Size(250, 22)
        Me.tsmiHelp.Text = "Online Help"
        '
        'tsmiSupport
        '
        Me.tsmiSupport.Name = "tsmiSupport"
        Me.tsmiSupport.Size = New System.Drawing.Size(250, 22)
        Me.tsmiSupport.Text = "Request Email Support (Free)"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(247, 6)
        '
        'tsmiHome
        '
        Me.tsmiHome.Name = "tsmiHome"
        Me.tsmiHome.Size = New System.Drawing.Size(250, 22)
        Me.tsmiHome.Text = "Product Homepage"
        '
        'tsmiCHome
        '
        Me.tsmiCHome.Name = "tsmiCHome"
        Me.tsmiCHome.Size = New System.Drawing.Size(250, 22)
        Me.tsmiCHome.Text = "Company Homepage"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(247, 6)
        '
        'tsmiRecommend
        '
        Me.tsmiRecommend.Name = "tsmiRecommend"
        Me.tsmiRecommend.Size = New System.Drawing.Size(250, 22)
        Me.tsmiRecommend.Text = "Recommend to Friends"
        '
        'tsmiCheckVersion
        '
        Me.tsmiCheckVersion.Name = "tsmiCheckVersion"
        Me.tsmiCheckVersion.Size = New System.Drawing.Size(250, 22)
        Me.tsmiCheckVersion.Text = "Check Latest Version"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(247, 6)
        '
        'tsmiHFB
        '
        Me.tsmiHFB.Name = "tsmiHFB"
        Me.tsmiHFB.Size = New System.Drawing.Size(250, 22)
        Me.tsmiHFB.Text = "Find Us on facebook"
        '
        'tsmiHTwitter
        '
        Me.tsmiHTwitter.Name = "tsmiHTwitter"
        Me.tsmiHTwitter.Size = New System.Drawing.Size(250, 22)
        Me.tsmiHTwitter.Text = "Find Us on Twitter"
        '
        'tsmiHGP
        '
        Me.tsmiHGP.Name = "tsmiHGP"
        Me.tsmiHGP.Size = New System.Drawing.Size(250, 22)
        Me.tsmiHGP.Text = "Find Us on Google+"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(247, 6)
        '
        'tsmiAbout
        '
        Me.tsmiAbout.Name = "tsmiAbout"
        Me.tsmiAbout.Size = New System.Drawing.Size(250, 22)
        Me.tsmiAbout.Text = "About SytaVex Work Time Tracker"
        '
        'lProgress
        '
        Me.lProgress.AutoSize = True
        Me.lProgress.BackColor = System.Drawing.Color.Maroon
        Me.lProgress.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lProgress.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lProgress.ForeColor = System.Drawing.Color.Lime
        Me.lProgress.Location = New System.Drawing.Point(393, 248)
        Me.lProgress.Name = "lProgress"
        Me.lProgress.Size = New System.Drawing.Size(311, 35)
        Me.lProgress.TabIndex = 6001
        Me.lProgress.Text = "Testing, please wait..."
        Me.lProgress.Visible = False
        '
        'pFilter
        '
        Me.pFilter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pFilter.Controls.Add(Me.Label7)
        Me.pFilter.Controls.Add(Me.Label5)
        Me.pFilter.Controls.Add(Me.Label1)
        Me.pFilter.Controls.Add(Me.bGo)
        Me.pFilter.Controls.Add(Me.rbCustom)
        Me.pFilter.Controls.Add(Me.Label2)
        Me.pFilter.Controls.Add(Me.dtpTo)
        Me.pFilter.Controls.Add(Me.dtpFrom)
        Me.pFilter.Controls.Add(Me.rbWeek)
        Me.pFilter.Controls.Add(Me.rbYesAndToday)
        Me.pFilter.Controls.Add(Me.cbFinished)
        Me.pFilter.Controls.Add(Me.cbPaused)
        Me.pFilter.Controls.Add(Me.cbStarted)
        Me.pFilter.Controls.Add(Me.tbName)
        Me.pFilter.Controls.Add(Me.bMore)
        Me.pFilter.Controls.Add(Me.Label6)
        Me.pFilter.Controls.Add(Me.Label3)
        Me.pFilter.Controls.Add(Me.Label4)
        Me.pFilter.Location = New System.Drawing.Point(9, 56)
        Me.pFilter.Name = "pFilter"
        Me.pFilter.Size = New System.Drawing.Size(962, 91)
        Me.pFilter.TabIndex = 100
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(9, 60)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 16)
        Me.Label7.TabIndex = 110
        Me.Label7.Text = "Advanced"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(-1, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(2500, 1)
        Me.Label5.TabIndex = 2026
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(9, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(244, 16)
        Me.Label1.TabIndex = 101
        Me.Label1.Text = "Quick Filter (Shows Result Instantly)"
        '
        'bGo
        '
        Me.bGo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bGo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bGo.Location = New System.Drawing.Point(899, 55)
        Me.bGo.Name = "bGo"
        Me.bGo.Size = New System.Drawing.Size(54, 27)
        Me.bGo.TabIndex = 116
        Me.bGo.Text = "&Go ->"
        Me.bGo.UseVisualStyleBackColor = True
        '
        'rbCustom
        '
        Me.rbCustom.AutoSize = True
        Me.rbCustom.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCustom.Location = New System.Drawing.Point(287, 58)
        Me.rbCustom.Name = "rbCustom"
        Me.rbCustom.Size = New System.Drawing.Size(141, 20)
        Me.rbCustom.TabIndex = 113
        Me.rbCustom.Text = "Custom &Began Time"
        Me.rbCustom.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(657, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(13, 16)
        Me.Label2.TabIndex = 2022
        Me.Label2.Text = "-"
        '
        'dtpTo
        '
        Me.dtpTo.CustomFormat = ""
        Me.dtpTo.Enabled = False
        Me.dtpTo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.Location = New System.Drawing.Point(670, 57)
        Me.dtpTo.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(220, 23)
        Me.dtpTo.TabIndex = 115
        '
        'dtpFrom
        '
        Me.dtpFrom.CustomFormat = ""
        Me.dtpFrom.Enabled = False
        Me.dtpFrom.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.Location = New System.Drawing.Point(437, 57)
        Me.dtpFrom.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(220, 23)
        Me.dtpFrom.TabIndex = 114
        '
        'rbWeek
        '
        Me.rbWeek.AutoSize = True
        Me.rbWeek.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbWeek.Location = New System.Drawing.Point(805, 12)
        Me.rbWeek.Name = "rbWeek"
        Me.rbWeek.Size = New System.Drawing.Size(85, 20)
        Me.rbWeek.TabIndex = 108
        Me.rbWeek.Text = "&Last Week"
        Me.rbWeek.UseVisualStyleBackColor = True
        '
        'rbYesAndToday
        '
        Me.rbYesAndToday.AutoSize = True
        Me.rbYesAndToday.Checked = True
        Me.rbYesAndToday.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbYesAndToday.Location = New System.Drawing.Point(650, 12)
        Me.rbYesAndToday.Name = "rbYesAndToday"
        Me.rbYesAndToday.Size = New System.Drawing.Size(146, 20)
        Me.rbYesAndToday.TabIndex = 107
        Me.rbYesAndToday.TabStop = True
        Me.rbYesAndToday.Text = "&Yesterday and Today"
        Me.rbYesAndToday.UseVisualStyleBackColor = True
        '
        'cbFinished
        '
        Me.cbFinished.AutoSize = True
        Me.cbFinished.Checked = True
        Me.cbFinished.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbFinished.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFinished.Location = New System.Drawing.Point(477, 12)
        Me.cbFinished.Name = "cbFinished"
        Me.cbFinished.Size = New System.Drawing.Size(74, 20)
        Me.cbFinished.TabIndex = 105
        Me.cbFinished.Text = "&Finished"
        Me.cbFinished.UseVisualStyleBackColor = True
        '
        'cbPaused
        '
        Me.cbPaused.AutoSize = True
        Me.cbPaused.Checked = True
        Me.cbPaused.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbPaused.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbPaused.Location = New System.Drawing.Point(400, 12)
        Me.cbPaused.Name = "cbPaused"
        Me.cbPaused.Size = New System.Drawing.Size(68, 20)
        Me.cbPaused.TabIndex = 104
        Me.cbPaused.Text = "&Paused"
        Me.cbPaused.UseVisualStyleBackColor = True
        '
        'cbStarted
        '
        Me.cbStarted.AutoSize = True
        Me.cbStarted.Checked = True
        Me.cbStarted.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbStarted.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbStarted.Location = New System.Drawing.Point(322, 12)
        Me.cbStarted.Name = "cbStarted"
        Me.cbStarted.Size = New System.Drawing.Size(69, 20)
        Me.cbStarted.TabIndex = 103
        Me.cbStarted.Text = "&Started"
        Me.cbStarted.UseVisualStyleBackColor = True
        '
        'tbName
        '
        Me.tbName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbName.Location = New System.Drawing.Point(181, 57)
        Me.tbName.Name = "tbName"
        Me.tbName.Size = New System.Drawing.Size(97, 23)
        Me.tbName.TabIndex = 112
        '
        'bMore
        '
        Me.bMore.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bMore.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bMore.Location = New System.Drawing.Point(899, 9)
        Me.bMore.Name = "bMore"
        Me.bMore.Size = New System.Drawing.Size(54, 27)
        Me.bMore.TabIndex = 109
        Me.bMore.Text = "&More..."
        Me.bMore.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(560, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(81, 16)
        Me.Label6.TabIndex = 106
        Me.Label6.Text = "Began Time"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(91, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 16)
        Me.Label3.TabIndex = 111
        Me.Label3.Text = "Wo&rk Name"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(262, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 16)
        Me.Label4.TabIndex = 102
        Me.Label4.Text = "Status"
        '
        'pOpt
        '
        Me.pOpt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pOpt.Controls.Add(Me.Label8)
        Me.pOpt.Controls.Add(Me.bFinished)
        Me.pOpt.Controls.Add(Me.bPaused)
        Me.pOpt.Controls.Add(Me.bStarted)
        Me.pOpt.Controls.Add(Me.Label21)
        Me.pOpt.Controls.Add(Me.nudSize)
        Me.pOpt.Controls.Add(Me.cbFontName)
        Me.pOpt.Controls.Add(Me.Label20)
        Me.pOpt.Controls.Add(Me.Label19)
        Me.pOpt.Controls.Add(Me.nudMi)
        Me.pOpt.Controls.Add(Me.Label17)
        Me.pOpt.Controls.Add(Me.nudH)
        Me.pOpt.Controls.Add(Me.Label16)
        Me.pOpt.Controls.Add(Me.nudD)
        Me.pOpt.Controls.Add(Me.Label15)
        Me.pOpt.Controls.Add(Me.nudW)
        Me.pOpt.Controls.Add(Me.Label14)
        Me.pOpt.Controls.Add(Me.nudM)
        Me.pOpt.Controls.Add(Me.Label13)
        Me.pOpt.Controls.Add(Me.nudY)
        Me.pOpt.Controls.Add(Me.Label12)
        Me.pOpt.Controls.Add(Me.Label11)
        Me.pOpt.Controls.Add(Me.nudRef)
        Me.pOpt.Controls.Add(Me.Label9)
        Me.pOpt.Location = New System.Drawing.Point(9, 584)
        Me.pOpt.Name = "pOpt"
        Me.pOpt.Size = New System.Drawing.Size(962, 77)
        Me.pOpt.TabIndex = 200
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(9, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(57, 16)
        Me.Label8.TabIndex = 201
        Me.Label8.Text = "Options"
        '
        'bFinished
        '
        Me.bFinished.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlText
        Me.bFinished.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bFinished.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bFinished.ForeColor = System.Drawing.Color.Red
        Me.bFinished.Location = New System.Drawing.Point(828, 41)
        Me.bFinished.Name = "bFinished"
        Me.bFinished.Size = New System.Drawing.Size(125, 27)
        Me.bFinished.TabIndex = 224
        Me.bFinished.Text = "Finished Wor&ks"
        Me.bFinished.UseVisualStyleBackColor = True
        '
        'bPaused
        '
        Me.bPaused.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlText
        Me.bPaused.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bPaused.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bPaused.ForeColor = System.Drawing.Color.Blue
        Me.bPaused.Location = New System.Drawing.Point(704, 41)
        Me.bPaused.Name = "bPaused"
        Me.bPaused.Size = New System.Drawing.Size(125, 27)
        Me.bPaused.TabIndex = 223
        Me.bPaused.Text = "Pa&used Works"
        Me.bPaused.UseVisualStyleBackColor = True
        '
        'bStarted
        '
        Me.bStarted.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlText
        Me.bStarted.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bStarted.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bStarted.Location = New System.Drawing.Point(581, 41)
        Me.bStarted.Name = "bStarted"
        Me.bStarted.Size = New System.Drawing.Size(124, 27)
        Me.bStarted.TabIndex = 222
        Me.bStarted.Text = "S&tarted Works"
        Me.bStarted.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(446, 46)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(126, 16)
        Me.Label21.TabIndex = 221
        Me.Label21.Text = "Foreground Colors"
        '
        'nudSize
        '
        Me.nudSize.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudSize.Location = New System.Drawing.Point(400, 43)
        Me.nudSize.Maximum = New Decimal(New Integer() {72, 0, 0, 0})
        Me.nudSize.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSize.Name = "nudSize"
        Me.nudSize.Size = New System.Drawing.Size(37, 23)
        Me.nudSize.TabIndex = 220
        Me.nudSize.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'cbFontName
        '
        Me.cbFontName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFontName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cbFontName.FormattingEnabled = True
        Me.cbFontName.Location = New System.Drawing.Point(93, 42)
        Me.cbFontName.Name = "cbFontName"
        Me.cbFontName.Size = New System.Drawing.Size(223, 24)
        Me.cbFontName.TabIndex = 218
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label20.Location = New System.Drawing.Point(325, 46)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(66, 16)
        Me.Label20.TabIndex = 219
        Me.Label20.Text = "Font Si&ze"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(9, 46)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(75, 16)
        Me.Label19.TabIndex = 217
        Me.Label19.Text = "F&ont Name"
        '
        'nudMi
        '
        Me.nudMi.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudMi.Location = New System.Drawing.Point(922, 9)
        Me.nudMi.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudMi.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudMi.Name = "nudMi"
        Me.nudMi.Size = New System.Drawing.Size(31, 23)
        Me.nudMi.TabIndex = 216
        Me.nudMi.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(861, 12)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(52, 16)
        Me.Label17.TabIndex = 215
        Me.Label17.Text = "M&inutes"
        '
        'nudH
        '
        Me.nudH.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudH.Location = New System.Drawing.Point(821, 9)
        Me.nudH.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudH.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudH.Name = "nudH"
        Me.nudH.Size = New System.Drawing.Size(31, 23)
        Me.nudH.TabIndex = 214
        Me.nudH.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(771, 12)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(41, 16)
        Me.Label16.TabIndex = 213
        Me.Label16.Text = "&Hours"
        '
        'nudD
        '
        Me.nudD.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudD.Location = New System.Drawing.Point(731, 9)
        Me.nudD.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudD.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudD.Name = "nudD"
        Me.nudD.Size = New System.Drawing.Size(31, 23)
        Me.nudD.TabIndex = 212
        Me.nudD.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(687, 12)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(35, 16)
        Me.Label15.TabIndex = 211
        Me.Label15.Text = "&Days"
        '
        'nudW
        '
        Me.nudW.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudW.Location = New System.Drawing.Point(647, 9)
        Me.nudW.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudW.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudW.Name = "nudW"
        Me.nudW.Size = New System.Drawing.Size(31, 23)
        Me.nudW.TabIndex = 210
        Me.nudW.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(592, 12)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(46, 16)
        Me.Label14.TabIndex = 209
        Me.Label14.Text = "&Weeks"
        '
        'nudM
        '
        Me.nudM.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudM.Location = New System.Drawing.Point(552, 9)
        Me.nudM.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudM.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudM.Name = "nudM"
        Me.nudM.Size = New System.Drawing.Size(31, 23)
        Me.nudM.TabIndex = 208
        Me.nudM.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(494, 12)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(49, 16)
        Me.Label13.TabIndex = 207
        Me.Label13.Text = "Mo&nths"
        '
        'nudY
        '
        Me.nudY.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudY.Location = New System.Drawing.Point(453, 9)
        Me.nudY.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudY.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudY.Name = "nudY"
        Me.nudY.Size = New System.Drawing.Size(32, 23)
        Me.nudY.TabIndex = 206
        Me.nudY.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(404, 12)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 16)
        Me.Label12.TabIndex = 205
        Me.Label12.Text = "Ye&ars"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(329, 12)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(66, 16)
        Me.Label11.TabIndex = 204
        Me.Label11.Text = "Precision"
        '
        'nudRef
        '
        Me.nudRef.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudRef.Location = New System.Drawing.Point(227, 9)
        Me.nudRef.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nudRef.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudRef.Name = "nudRef"
        Me.nudRef.Size = New System.Drawing.Size(36, 23)
        Me.nudRef.TabIndex = 203
        Me.nudRef.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(75, 12)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(245, 16)
        Me.Label9.TabIndex = 202
        Me.Label9.Text = "Refreshes the &counts per            seconds"
        '
        'lToday
        '
        Me.lToday.BackColor = System.Drawing.Color.Green
        Me.lToday.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lToday.ForeColor = System.Drawing.Color.White
        Me.lToday.Location = New System.Drawing.Point(867, 10)
        Me.lToday.Name = "lToday"
        Me.lToday.Size = New System.Drawing.Size(102, 18)
        Me.lToday.TabIndex = 6004
        Me.lToday.Text = "Label10"
        '
        'lNow
        '
        Me.lNow.BackColor = System.Drawing.Color.Green
        Me.lNow.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lNow.ForeColor = System.Drawing.Color.White
        Me.lNow.Location = New System.Drawing.Point(867, 29)
        Me.lNow.Name = "lNow"
        Me.lNow.Size = New System.Drawing.Size(102, 18)
        Me.lNow.TabIndex = 6005
        Me.lNow.Text = "Label18"
        '
        'ni
        '
        Me.ni.Icon = CType(resources.GetObject("ni.Icon"), System.Drawing.Icon)
        Me.ni.Text = "SytaVex Work Time Tracker"
        Me.ni.Visible = True
        '
        'pStatistics
        '
        Me.pStatistics.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pStatistics.Controls.Add(Me.tlvS)
        Me.pStatistics.Controls.Add(Me.lStatistics)
        Me.pStatistics.Location = New System.Drawing.Point(9, 477)
        Me.pStatistics.Name = "pStatistics"
        Me.pStatistics.Size = New System.Drawing.Size(962, 108)
        Me.pStatistics.TabIndex = 6006
        '
        'tlvS
        '
        Me.tlvS.BackColor = System.Drawing.SystemColors.Window
        Me.tlvS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tlvS.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chItem, Me.chSYears, Me.chSMonths, Me.chSWeeks, Me.chSDays, Me.chSHours, Me.chSMinutes, Me.chSSeconds})
        Me.tlvS.ContextMenuStrip = Me.cmsS
        Me.tlvS.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tlvS.FullRowSelect = True
        Me.tlvS.GridLines = True
        Me.tlvS.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.tlvS.HideSelection = False
        Me.tlvS.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem7, ListViewItem8})
        Me.tlvS.Location = New System.Drawing.Point(-1, 34)
        Me.tlvS.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tlvS.Name = "tlvS"
        Me.tlvS.ShowItemToolTips = True
        Me.tlvS.Size = New System.Drawing.Size(963, 74)
        Me.tlvS.TabIndex = 202
        Me.tlvS.UseCompatibleStateImageBehavior = False
        Me.tlvS.View = System.Windows.Forms.View.Details
        '
        'chItem
        '
        Me.chItem.Name = "chItem"
        Me.chItem.Tag = "67"
        Me.chItem.Text = ""
        Me.chItem.Width = 67
        '
        'chSYears
        '
        Me.chSYears.Name = "chSYears"
        Me.chSYears.Tag = "113"
        Me.chSYears.Text = "Years"
        Me.chSYears.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chSYears.Width = 113
        '
        'chSMonths
        '
        Me.chSMonths.Name = "chSMonths"
        Me.chSMonths.Tag = "114"
        Me.chSMonths.Text = "Months"
        Me.chSMonths.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chSMonths.Width = 114
        '
        'chSWeeks
        '
        Me.chSWeeks.Name = "chSWeeks"
        Me.chSWeeks.Tag = "122"
        Me.chSWeeks.Text = "Weeks"
        Me.chSWeeks.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chSWeeks.Width = 122
        '
        'chSDays
        '
        Me.chSDays.Name = "chSDays"
        Me.chSDays.Tag = "105"
        Me.chSDays.Text = "Days"
        Me.chSDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chSDays.Width = 105
        '
        'chSHours
        '
        Me.chSHours.Name = "chSHours"
        Me.chSHours.Tag = "111"
        Me.chSHours.Text = "Hours"
        Me.chSHours.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chSHours.Width = 111
        '
        'chSMinutes
        '
        Me.chSMinutes.Name = "chSMinutes"
        Me.chSMinutes.Tag = "113"
        Me.chSMinutes.Text = "Minutes"
        Me.chSMinutes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chSMinutes.Width = 113
        '
        'chSSeconds
        '
        Me.chSSeconds.Name = "chSSeconds"
        Me.chSSeconds.Tag = "113"
        Me.chSSeconds.Text = "Seconds"
        Me.chSSeconds.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chSSeconds.Width = 113
        '
        'cmsS
        '
        Me.cmsS.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmsS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiSCopy})
        Me.cmsS.Name = "cms"
        Me.cmsS.Size = New System.Drawing.Size(235, 34)
        '
        'tsmiSCopy
        '
        Me.tsmiSCopy.Image = My.Resources.Resources.copy_24
        Me.tsmiSCopy.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiSCopy.Name = "tsmiSCopy"
        Me.tsmiSCopy.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.tsmiSCopy.Size = New System.Drawing.Size(234, 30)
        Me.tsmiSCopy.Text = "Copy Statistics"
        '
        'lStatistics
        '
        Me.lStatistics.AutoSize = True
        Me.lStatistics.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lStatistics.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lStatistics.Location = New System.Drawing.Point(9, 9)
        Me.lStatistics.Name = "lStatistics"
        Me.lStatistics.Size = New System.Drawing.Size(358, 16)
        Me.lStatistics.TabIndex = 201
        Me.lStatistics.Text = "Statistics for ? Work(s): ? Started ? Paused ? Finished"
        '
        'tBg
        '
        Me.tBg.Enabled = True
        Me.tBg.Interval = 1000
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(980, 668)
        Me.Controls.Add(Me.pStatistics)
        Me.Controls.Add(Me.lNow)
        Me.Controls.Add(Me.lToday)
        Me.Controls.Add(Me.pFilter)
        Me.Controls.Add(Me.lProgress)
        Me.Controls.Add(Me.pOpt)
        Me.Controls.Add(Me.tlv)
        Me.Controls.Add(Me.ts)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "SytaVex Work Time Tracker"
        Me.cms.ResumeLayout(False)
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        Me.pFilter.ResumeLayout(False)
        Me.pFilter.PerformLayout()
        Me.pOpt.ResumeLayout(False)
        Me.pOpt.PerformLayout()
        CType(Me.nudSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRef, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pStatistics.ResumeLayout(False)
        Me.pStatistics.PerformLayout()
        Me.cmsS.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
