Imports System.IO

''' <summary>One test a feature, through the main form as the program shows it.</summary>
Public Class FeatureTests

    <Fact>
    Public Sub StartMakesSampleDataAndStartsTheTrial()
        Dim dir = Path.Combine(Path.GetTempPath(), "wtt-start-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        ' Copies the application, its library and the System assemblies into a fresh temporary
        ' folder, so the program runs on its own and writes its data and settings there, away from
        ' other tests.
        For Each f In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory).Where(Function(n) n.EndsWith("App.exe") OrElse n.EndsWith("TSSIFL.dll") OrElse Path.GetFileName(n).StartsWith("System."))
            File.Copy(f, Path.Combine(dir, Path.GetFileName(f)))
        Next
        Dim start As New Diagnostics.ProcessStartInfo("mono", Path.Combine(dir, "App.exe")) With {.UseShellExecute = False}
        ' Mono keeps user.config under XDG_DATA_HOME, so pointing it into the folder lets the loop
        ' below find the saved settings file.
        start.EnvironmentVariables("XDG_DATA_HOME") = Path.Combine(dir, "share")
        start.EnvironmentVariables("http_proxy") = "http://127.0.0.1:9"
        ' The sample file is named after the month of the time five hours ago, and the day node
        ' below uses the same shift. Both must agree: at 02:00 on the 1st, this resolves to the
        ' previous month and to node D of the previous day's number.
        Dim sample = Path.Combine(dir, "data", Format(Now.AddHours(-5), "yyyyMM") & ".xml")
        Dim settings As String() = {}
        Using app = Diagnostics.Process.Start(start)
            Dim until = Now.AddSeconds(30)
            ' Polls every 200 ms for up to 30 seconds, stopping only once both the sample data
            ' file and a user.config have appeared.
            Do Until Now > until OrElse (File.Exists(sample) AndAlso settings.Length > 0)
                Threading.Thread.Sleep(200)
                If Directory.Exists(Path.Combine(dir, "share")) Then settings = Directory.GetFiles(Path.Combine(dir, "share"), "user.config", SearchOption.AllDirectories)
            Loop
            ' Waits another half second before killing the process, so a file that has just
            ' appeared has time to be fully written before it is read.
            Threading.Thread.Sleep(500)
            app.Kill()
        End Using
        Dim doc As New Xml.XmlDocument
        doc.Load(sample)
        ' Selects the first work of that day, W1, under the EWTC_DATA root.
        Dim work = CType(doc.SelectSingleNode("/EWTC_DATA/D" & Now.AddHours(-5).Day & "/W1"), Xml.XmlElement)
        Assert.Equal("Sample Work", work.GetAttribute("name"))
        Assert.Equal("S", work.GetAttribute("status"))
        Dim config = File.ReadAllText(settings.Single())
        ' The pattern [^/]* cannot cross a closing tag, so the value True must belong to the same
        ' upgraded setting element.
        Assert.Matches("name=""upgraded""[^/]*<value>True</value>", config)
        ' The install date must be today, which shows that the first start records it.
        Assert.Matches("name=""install_date""[^/]*<value>" & Format(Today, "yyyy-MM-dd"), config)
    End Sub

    <Fact>
    Public Sub MainWindowListsYesterdayAndToday()
        Ui.Run(Sub()
                   Dim began = Now.AddMinutes(-90)
                   Dim yesterday = Now.AddDays(-1)
                   Dim m = Ui.Open(Ui.Day(began, Ui.W("Write report", "S", began)),
                                   Ui.Day(yesterday, Ui.W("Call", "F", yesterday, Ui.Stamp(yesterday.AddHours(2)))),
                                   Ui.Day(Now.AddDays(-3), Ui.W("Old", "F", Now.AddDays(-3), Ui.Stamp(Now.AddDays(-3)))))
                   ' The work from three days ago is left out, so the list on opening covers only
                   ' yesterday and today.
                   Assert.Equal({"Call", "Write report"}, Ui.Names(m).OrderBy(Function(n) n))
                   Dim report = m.tlv.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Write report")
                   ' The work began 90 minutes ago and is still started, so SubItems(8), the hours
                   ' column, shows 90 / 60 = 1.5.
                   Assert.Equal("1.5", report.SubItems(8).Text)
                   Assert.Equal("Statistics for 2 Work(s): 1 Started 0 Paused 1 Finished", m.lStatistics.Text)
                   ' A trial with no used days shows all 30 days left in the title.
                   Assert.Equal("SytaVex Work Time Tracker - 30 Days Trial Version, 30 Day(s) Left", m.Text)
                   Assert.True(m.cbFontName.Items.Count > 0)

                   Ui.Prepare()
                   ' Setting the used days to the full 30 and answering No makes the next Show
                   ' report the trial as expired.
                   usedDays = 30
                   Ui.Answer("No")
                   Ui.Show()
                   Assert.Contains("it has expired", Ui.Seen.Single())
               End Sub)
    End Sub

    <Fact>
    Public Sub NewWorkFromToolbarMenuKeyAndDoubleClick()
        Ui.Run(Sub()
                   Dim m = Ui.Open()
                   ' Each route answers the name prompt in advance. The toolbar button and the
                   ' menu item are clicked, the key and the double-click are raised on the list,
                   ' and all four must add a work.
                   Ui.Answer("Review") : Ui.Click(m.tsbNew) : Ui.Pump()
                   Ui.Answer("Plan") : Ui.Click(m.tsmiNew) : Ui.Pump()
                   Ui.Answer("Mail") : Ui.Raise(m.tlv, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.N))
                   ' Clearing the selection makes the double-click add a new work. With a row
                   ' selected, the same double-click renames it, as the rename test shows.
                   m.tlv.SelectedItems.Clear()
                   Ui.Answer("Call") : Ui.Raise(m.tlv, "OnDoubleClick", EventArgs.Empty)
                   Assert.Equal({"Review", "Plan", "Mail", "Call"}, Ui.Names(m))
                   Assert.Equal("Started", m.tlv.Items(3).SubItems(1).Text)
                   Dim stored = Ui.Stored(Now, "Call")
                   ' The fourth work added that day is stored as node W4, with status S and zero
                   ' paused seconds.
                   Assert.Equal("W4", stored.Name)
                   Assert.Equal("S", stored.GetAttribute("status"))
                   Assert.Equal("0", stored.GetAttribute("paused"))
               End Sub)
    End Sub

    <Fact>
    Public Sub RenameWorkFromToolbarKeyAndDoubleClick()
        Ui.Run(Sub()
                   Dim began = Now.AddMinutes(-5)
                   Dim m = Ui.Open(Ui.Day(began, Ui.W("Draft", "S", began)))
                   m.tlv.Items(0).Selected = True
                   ' Rename is reached through the toolbar, F2 and a double-click on the selected
                   ' row. Each answer replaces the name shown.
                   Ui.Answer("Final") : Ui.Click(m.tsbRename) : Ui.Pump()
                   Assert.Equal("Final", m.tlv.Items(0).Text)
                   Ui.Answer("Final 2") : Ui.Raise(m.tlv, "OnKeyDown", New KeyEventArgs(Keys.F2))
                   Ui.Answer("Final 3") : Ui.Raise(m.tlv, "OnDoubleClick", EventArgs.Empty)
                   Assert.Equal("Final 3", m.tlv.Items(0).Text)
                   Assert.NotNull(Ui.Stored(began, "Final 3"))
                   ' The stored node is renamed in place, so no node keeps the old name.
                   Assert.Null(Ui.Stored(began, "Draft"))
               End Sub)
    End Sub

    <Fact>
    Public Sub DeleteSelectedWorksAfterYes()
        Ui.Run(Sub()
                   Dim began = Now.AddMinutes(-5)
                   Dim m = Ui.Open(Ui.Day(began, Ui.W("A", "S", began), Ui.W("B", "S", began), Ui.W("C", "S", began)))
                   m.tlv.Items(0).Selected = True : m.tlv.Items(2).Selected = True
                   ' Answering No to the confirmation leaves all three works in place.
                   Ui.Answer("No") : Ui.Click(m.tsbDel) : Ui.Pump()
                   Assert.Equal(3, m.tlv.Items.Count)
                   Ui.Answer("Yes") : Ui.Click(m.tsbDel) : Ui.Pump()
                   ' Rows 0 and 2 were selected, so A and C go from both the list and the data
                   ' file, and B stays.
                   Assert.Equal({"B"}, Ui.Names(m))
                   Assert.Null(Ui.Stored(began, "A"))
                   Assert.Null(Ui.Stored(began, "C"))
                   Assert.NotNull(Ui.Stored(began, "B"))
               End Sub)
    End Sub

    <Fact>
    Public Sub PauseStartedWork()
        Ui.Run(Sub()
                   Dim began = Now.AddMinutes(-5)
                   Dim m = Ui.Open(Ui.Day(began, Ui.W("A", "S", began)))
                   m.tlv.Items(0).Selected = True
                   Ui.Click(m.tsbPause) : Ui.Pump()
                   Assert.Equal("Paused", m.tlv.Items(0).SubItems(1).Text)
                   Dim stored = Ui.Stored(began, "A")
                   Assert.Equal("P", stored.GetAttribute("status"))
                   ' Pausing writes status P and a last-paused time taken within the last five
                   ' seconds.
                   Assert.InRange(CDate(stored.GetAttribute("last-paused")), Now.AddSeconds(-5), Now)
               End Sub)
    End Sub

    <Fact>
    Public Sub ContinuePausedWorkAddsUpPausedTime()
        Ui.Run(Sub()
                   Dim began = Now.AddMinutes(-30)
                   ' The work was already paused for 120 seconds and was paused again 60 seconds
                   ' ago.
                   Dim m = Ui.Open(Ui.Day(began, Ui.W("A", "P", began, "-", 120, Ui.Stamp(Now.AddSeconds(-60)))))
                   m.tlv.Items(0).Selected = True
                   Ui.Click(m.tsbContinue) : Ui.Pump()
                   Assert.Equal("Started", m.tlv.Items(0).SubItems(1).Text)
                   Dim stored = Ui.Stored(began, "A")
                   Assert.Equal("S", stored.GetAttribute("status"))
                   Assert.Equal("-", stored.GetAttribute("last-paused"))
                   ' Continuing adds the current pause to the total: 120 + 60 = 180. The range
                   ' allows up to 3 seconds for the test to run, and last-paused goes back to "-".
                   Assert.InRange(CLng(stored.GetAttribute("paused")), 180, 183)
               End Sub)
    End Sub

    <Fact>
    Public Sub StopStartedWorkSetsFinishTime()
        Ui.Run(Sub()
                   Dim began = Now.AddMinutes(-5)
                   Dim m = Ui.Open(Ui.Day(began, Ui.W("A", "S", began)))
                   m.tlv.Items(0).Selected = True
                   Ui.Click(m.tsbStop) : Ui.Pump()
                   Assert.Equal("Finished", m.tlv.Items(0).SubItems(1).Text)
                   Dim stored = Ui.Stored(began, "A")
                   Assert.Equal("F", stored.GetAttribute("status"))
                   ' Stopping writes status F and an ended time taken within the last five
                   ' seconds.
                   Assert.InRange(CDate(stored.GetAttribute("ended")), Now.AddSeconds(-5), Now)
               End Sub)
    End Sub

    <Fact>
    Public Sub CopyOneValueFromToolbarAndContextMenu()
        Ui.Run(Sub()
                   Dim began = Now.AddSeconds(-3600)
                   ' The work ran 1234 seconds, from began to its end stamp.
                   Dim m = Ui.Open(Ui.Day(began, Ui.W("Draft", "F", began, Ui.Stamp(began.AddSeconds(1234)))))
                   m.tlv.Items(0).Selected = True
                   Ui.Click(m.tsmiWork) : Ui.Pump()
                   Assert.Equal("Draft", Clipboard.GetText())
                   Ui.Click(m.tsmiCSeconds) : Ui.Pump()
                   ' The seconds value is copied with its group separator, so 1234 becomes
                   ' "1,234".
                   Assert.Equal("1,234", Clipboard.GetText())
               End Sub)
    End Sub

    <Fact>
    Public Sub CopyStatistics()
        Ui.Run(Sub()
                   Dim began = Now.AddSeconds(-3600)
                   ' Two finished works lasting 100 and 300 seconds.
                   Dim m = Ui.Open(Ui.Day(began, Ui.W("A", "F", began, Ui.Stamp(began.AddSeconds(100))), Ui.W("B", "F", began, Ui.Stamp(began.AddSeconds(300)))))
                   m.tsmiSCopy.PerformClick() : Ui.Pump()
                   Dim lines = Clipboard.GetText().Split({vbNewLine}, StringSplitOptions.None)
                   Assert.Equal("Statistics for 2 Work(s): 0 Started 0 Paused 2 Finished:", lines(0))
                   ' The sum line ends with 100 + 300 = 400 seconds, and the next line ends with
                   ' their average, 400 / 2 = 200.
                   Assert.EndsWith(" Minutes, 400 Seconds", lines(1))
                   Assert.StartsWith("Sum: ", lines(1))
                   Assert.EndsWith(" Minutes, 200 Seconds", lines(2))
                   Dim menuText = Clipboard.GetText()
                   Clipboard.Clear()
                   ' Ctrl+Alt+C on the statistics list must put the same text on the clipboard as
                   ' the menu item.
                   Ui.Raise(m.tlvS, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.Alt Or Keys.C)) : Ui.Pump()
                   Assert.Equal(menuText, Clipboard.GetText())
               End Sub)
    End Sub

    <Fact>
    Public Sub BackUpAndRestoreData()
        Ui.Run(Sub()
                   Dim began = Now.AddMinutes(-5)
                   Dim m = Ui.Open(Ui.Day(began, Ui.W("Draft", "S", began)))
                   Dim backup = Path.Combine(startPath, "backup")
                   Directory.CreateDirectory(backup)
                   ' The answers are, in order: Yes to choose backing up, the backup folder, and
                   ' OK to the result message. The backed-up month file must match the data file
                   ' byte for byte.
                   Ui.Answer("Yes", backup, "OK") : Ui.Click(m.tsbBR) : Ui.Pump()
                   Assert.Equal("Backed up the data successfully.", Ui.Seen.Last())
                   Assert.Equal(File.ReadAllText(Ui.DataFile(Ui.Month(began))), File.ReadAllText(Path.Combine(backup, Ui.Month(began) & ".xml")))

                   Dim other = Path.Combine(startPath, "other")
                   Directory.CreateDirectory(other)
                   ' Builds a month file that holds the second "|"-separated field of what Ui.Day
                   ' returns, wrapped in an EWTC_DATA root.
                   File.WriteAllText(Path.Combine(other, Ui.Month(began) & ".xml"), "<EWTC_DATA>" & Ui.Day(began, Ui.W("Restored", "S", began)).Split("|"c)(1) & "</EWTC_DATA>")
                   ' An unrelated file placed next to the month file must not be restored into the
                   ' data folder.
                   File.WriteAllText(Path.Combine(other, "notes.txt"), "")
                   ' The answers are No, so the choice is restore rather than back up, then the
                   ' source folder, Yes to confirm and OK to the result message.
                   Ui.Answer("No", other, "Yes", "OK") : Ui.Click(m.tsbBR) : Ui.Pump()
                   Assert.Equal("Restored data successfully.", Ui.Seen.Last())
                   Assert.Equal({"Restored"}, Ui.Names(m))
                   Assert.False(File.Exists(Path.Combine(startPath, "data", "notes.txt")))
               End Sub)
    End Sub

    <Fact>
    Public Sub FilterByStatusRangeAndName()
        Ui.Run(Sub()
                   Dim began = Now.AddMinutes(-5)
                   Dim old = Now.AddDays(-5)
                   Dim m = Ui.Open(Ui.Day(began, Ui.W("Alpha", "S", began), Ui.W("Beta", "F", began, Ui.Stamp(Now)), Ui.W("Gamma", "P", began, "-", 0, Ui.Stamp(Now))),
                                   Ui.Day(old, Ui.W("Old alpha", "F", old, Ui.Stamp(old))))
                   ' Unchecking Finished hides Beta, leaving the started and paused works.
                   m.cbFinished.Checked = False
                   Assert.Equal({"Alpha", "Gamma"}, Ui.Names(m))
                   m.cbFinished.Checked = True
                   ' The week range also takes in the five-day-old work, giving four rows.
                   m.rbWeek.Checked = True
                   Assert.Equal(4, m.tlv.Items.Count)
                   ' The name filter ignores case, so "ALPHA" matches both "Alpha" and "Old
                   ' alpha".
                   m.tbName.Text = "ALPHA"
                   m.cbPaused.Checked = False
                   Assert.Equal({"Old alpha", "Alpha"}, Ui.Names(m))
                   m.tbName.Text = ""
                   m.bMore.PerformClick()
                   m.rbCustom.Checked = True
                   ' A custom range from six to four days ago, applied by Go, leaves only the old
                   ' work.
                   m.dtpFrom.Value = Now.AddDays(-6) : m.dtpTo.Value = Now.AddDays(-4)
                   m.bGo.PerformClick() : Ui.Pump()
                   Assert.Equal({"Old alpha"}, Ui.Names(m))
               End Sub)
    End Sub

    <Fact>
    Public Sub SortByColumnInTurn()
        Ui.Run(Sub()
                   Dim began = Now.AddHours(-2)
                   Dim m = Ui.Open(Ui.Day(began, Ui.W("A", "F", began, Ui.Stamp(began.AddSeconds(100))),
                                              Ui.W("B", "F", began, Ui.Stamp(began.AddSeconds(20))),
                                              Ui.W("C", "F", began, Ui.Stamp(began.AddSeconds(3000)))))
                   ' Column 10 is the seconds column, holding 100, 20 and 3000. The first click
                   ' sorts these ascending to B, A, C, and a second click on the same column
                   ' reverses the order.
                   Ui.Raise(m.tlv, "OnColumnClick", New ColumnClickEventArgs(10))
                   Assert.Equal({"B", "A", "C"}, Ui.Names(m))
                   Ui.Raise(m.tlv, "OnColumnClick", New ColumnClickEventArgs(10))
                   Assert.Equal({"C", "A", "B"}, Ui.Names(m))
               End Sub)
    End Sub

    <Fact>
    Public Sub StartedWorksCountLive()
        Ui.Run(Sub()
                   Dim began = Now.AddSeconds(-10)
                   Dim m = Ui.Open(Ui.Day(began, Ui.W("A", "S", began)))
                   Dim first = CLng(m.tlv.Items(0).SubItems(10).Text)
                   ' With the default refresh of 1 second, pumping for 2.2 seconds lets the timer
                   ' fire about twice. The range of 1 to 4 more seconds allows for timing jitter.
                   Ui.Pump(2200)
                   Dim later = CLng(m.tlv.Items(0).SubItems(10).Text)
                   Assert.InRange(later, first + 1, first + 4)
                   ' The statistics row repeats the live seconds value with the "#,0" format.
                   Assert.Equal(later.ToString("#,0"), m.tlvS.Items(0).SubItems(7).Text)
                   Assert.Equal(Format(Today, "d"), m.lToday.Text)
                   Assert.InRange(CDate(m.lNow.Text).TimeOfDay, Now.AddSeconds(-2).TimeOfDay, Now.TimeOfDay)
               End Sub)
    End Sub

    <Fact>
    Public Sub OptionsAreAppliedAndKept()
        Ui.Run(Sub()
                   Dim began = Now.AddHours(-2)
                   Dim m = Ui.Open(Ui.Day(began, Ui.W("A", "P", began, "-", 0, Ui.Stamp(began.AddSeconds(3600)))))
                   ' The work was paused one hour after it began. With 3 years decimals, about
                   ' 0.000114 of a year shows as 0.
                   Assert.Equal("0", m.tlv.Items(0).SubItems(4).Text)
                   ' Options_ValueChanged stores 5 and recomputes the counters of rows not
                   ' "Started". The paused row therefore shows 0.00011 at five decimals.
                   m.nudY.Value = 5
                   Assert.Equal(5, My.Settings.years)
                   Assert.Equal("0.00011", m.tlv.Items(0).SubItems(4).Text)
                   m.nudRef.Value = 7
                   ' The refresh setting is in seconds and the timer works in milliseconds, so 7
                   ' becomes 7000.
                   Assert.Equal(7000, m.t.Interval)
                   Dim family = m.cbFontName.Items(0).ToString()
                   m.cbFontName.SelectedIndex = 0
                   ' The font is rebuilt from both controls whichever one changed, so the list
                   ' takes the new family and size 14.
                   m.nudSize.Value = 14
                   Assert.Equal(family, My.Settings.font_name)
                   Assert.Equal(14, My.Settings.font_size)
                   Assert.Equal(14, CInt(m.tlv.Font.Size))
                   ' Answering Green to the colour dialog stores it as the paused colour. The
                   ' handler repaints every row, and this paused row takes the new colour.
                   Ui.Answer("Green") : m.bPaused.PerformClick() : Ui.Pump()
                   Assert.Equal(Color.Green.ToArgb(), My.Settings.paused)
                   Assert.Equal(Color.Green.ToArgb(), m.tlv.Items(0).ForeColor.ToArgb())
                   ' Reload reads back the saved store, which shows that the handler saved the
                   ' year setting and did not only keep it in memory.
                   My.Settings.Reload()
                   Assert.Equal(5, My.Settings.years)
               End Sub)
    End Sub

    <Fact>
    Public Sub LayoutIsKeptForTheNextStart()
        Ui.Run(Sub()
                   Dim m = Ui.Open()
                   m.tlv.Columns("chWork").Width = 250
                   m.tlv.Columns("chSeconds").DisplayIndex = 0
                   ' Left 30 and top 40 are both at least 1, and 900 by 650 is at least 200 on
                   ' each side. LoadSettings therefore keeps these bounds and neither re-centres
                   ' the window nor resets its size.
                   m.Bounds = New Rectangle(30, 40, 900, 650)
                   m.Close()
                   My.Settings.Reload()
                   m = Ui.Show()
                   Assert.Equal(250, m.tlv.Columns("chWork").Width)
                   ' LoadSettings applies the stored display order in two passes, so the seconds
                   ' column ends up first even though each assignment shifts the other columns.
                   Assert.Equal(0, m.tlv.Columns("chSeconds").DisplayIndex)
                   Assert.Equal(New Rectangle(30, 40, 900, 650), m.Bounds)
               End Sub)
    End Sub

    <Fact>
    Public Sub MinimiseHidesAndTheIconShowsResizeLaysOut()
        Ui.Run(Sub()
                   Dim m = Ui.Open()
                   ' Xvfb has no window manager to minimise the window: Mono is told that it was
                   ' minimised, and the form resized, and then that its state is unknown again, as a
                   ' window manager would do.
                   Dim hwnd = GetType(Form).Assembly.GetType("System.Windows.Forms.Hwnd")
                   Dim state = hwnd.GetField("cached_window_state", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                   ' Uses reflection to set the cached window state on Mono's internal window
                   ' object, so the form reads as minimised when OnResize runs.
                   state.SetValue(hwnd.GetMethod("ObjectFromHandle").Invoke(Nothing, {m.Handle}), FormWindowState.Minimized)
                   Ui.Raise(m, "OnResize", EventArgs.Empty)
                   Assert.False(m.Visible)
                   ' A state of -1 marks the window state as unknown again, so the tray icon click
                   ' has a state to restore from.
                   state.SetValue(hwnd.GetMethod("ObjectFromHandle").Invoke(Nothing, {m.Handle}), CType(-1, FormWindowState))
                   Ui.Raise(m.ni, "OnClick", EventArgs.Empty)
                   Assert.True(m.Visible)
                   Assert.Equal(FormWindowState.Normal, m.WindowState)
                   m.ClientSize = New Size(800, 600) : Ui.Pump()
                   ' At a client size of 800 by 600, the layout gives the filter panel a width of
                   ' 782. It also places the options panel 9 pixels above the bottom and has the
                   ' list reach down to the statistics panel.
                   Assert.Equal(782, m.pFilter.Width)
                   Assert.Equal(600 - m.pOpt.Height - 9, m.pOpt.Top)
                   Assert.Equal(m.pStatistics.Top - m.tlv.Top + 1, m.tlv.Height)
               End Sub)
    End Sub

    <Fact>
    Public Sub WebPagesOpenThroughExplorer()
        Ui.Run(Sub()
                   Dim m = Ui.Open()
                   Ui.RecordExplorer()
                   ' Ten menu items and F1 make 11 pages in all. Ordinal sorting makes the
                   ' comparison independent of the order in which they were opened.
                   For Each item In {m.tsmiHelp, m.tsmiSupport, m.tsmiHome, m.tsmiCHome, m.tsmiRecommend, m.tsmiHFB, m.tsmiHTwitter, m.tsmiHGP, m.tsmiPurchase, m.tsmiRetrieve}
                       Ui.Click(item)
                   Next
                   Ui.Raise(m, "OnKeyDown", New KeyEventArgs(Keys.F1))
                   Assert.Equal({"http://facebook.example/work-time-tracker",
                                 "http://vendor.example/",
                                 "http://vendor.example/help.htm",
                                 "http://vendor.example/p/work-time-tracker/",
                                 "http://vendor.example/p/work-time-tracker/#purchase",
                                 "http://vendor.example/p/work-time-tracker/#recommend",
                                 "http://vendor.example/p/work-time-tracker/help.htm",
                                 "http://vendor.example/support.htm#email",
                                 "http://vendor.example/support.htm#key",
                                 "https://plus.example/work-time-tracker",
                                 "https://twitter.example/work-time-tracker"}, Ui.Opened(11).OrderBy(Function(u) u, StringComparer.Ordinal))
               End Sub)
    End Sub

    <Fact>
    Public Sub CheckLatestVersionFindsNoNewVersion()
        Ui.Run(Sub()
                   Dim m = Ui.Open()
                   ' The local server answers the version request with 3.1 and is disposed once
                   ' the check has run.
                   Using server As New UpdateServer("3.1")
                       Ui.Answer("OK") : Ui.Click(m.tsmiCheckVersion) : Ui.Pump()
                   End Using
                   Assert.Equal({"No available new version for upgrading."}, Ui.Seen)
                   Assert.Equal("Checking the latest version, please wait...", m.lProgress.Text)
                   ' When the check ends, the progress label keeps its text but is hidden, and the
                   ' form is enabled again.
                   Assert.False(m.lProgress.Visible)
                   Assert.True(m.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTheLicenceType()
        Ui.Run(Sub()
                   Dim m = Ui.Open()
                   Ui.Click(m.tsmiAbout) : Ui.Pump()
                   ' The About message shows only the licence type, which is "Trial Version" here.
                   Assert.Equal({"Trial Version"}, Ui.Seen)
               End Sub)
    End Sub

    <Fact>
    Public Sub WrongKeyIsRefusedAndTheExpiredTrialStopsCounting()
        Ui.Run(Sub()
                   Dim m = Ui.Open()
                   ' The answers are, in order: a key that is refused, OK to the error message,
                   ' and an empty answer to the second prompt.
                   Ui.Answer("XWTT-0000-0000-0000", "OK", "")
                   Ui.Click(m.tsmiInput) : Ui.Pump()
                   Assert.Equal("Please input the correct license key.", Ui.Seen(1))
                   ' Three messages are seen, the second being the refusal. The licence type and
                   ' the stored key both stay empty.
                   Assert.Equal(3, Ui.Seen.Count)
                   Assert.Equal("", licenseType)
                   Assert.Equal("", My.Settings.key.Trim())

                   Dim began = Now.AddMinutes(-5)
                   Ui.Prepare(Ui.Day(began, Ui.W("A", "S", began)))
                   ' With the trial used up, answering Yes opens only the purchase page.
                   usedDays = 30
                   Ui.RecordExplorer()
                   Ui.Answer("Yes")
                   m = Ui.Show()
                   Assert.Equal({"http://vendor.example/p/work-time-tracker/#purchase"}, Ui.Opened(1))
                   ' After expiry, the started work's seconds column is left blank, and the title
                   ' shows 0 days left.
                   Assert.Equal("", m.tlv.Items(0).SubItems(10).Text)
                   Assert.Equal("SytaVex Work Time Tracker - 30 Days Trial Version, 0 Day(s) Left", m.Text)
               End Sub)
    End Sub

End Class
