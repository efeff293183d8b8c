Imports System.IO

''' <summary>The rules, branches and error paths that the jobs rest on.</summary>
Public Class RuleTests

    ''' <summary>
    ''' An empty answer and a cancelled InputBox ("?" makes the Ui helper press Cancel) must each
    ''' leave the list unchanged. Then one click runs through both refusal messages before it
    ''' accepts a name.
    ''' </summary>
    <Fact>
    Public Sub NewWorkAsksAgainForAQuoteOrAnExistingNameAndSkipsAnEmptyOne()
        Ui.Run(Sub()
                   Dim m = Ui.Open(Ui.Day(Now, Ui.W("Review", "S", Now)))
                   Ui.Answer("") : Ui.Click(m.tsbNew)
                   Ui.Answer("?") : Ui.Click(m.tsbNew)
                   Assert.Equal({"Review"}, Ui.Names(m))
                   ' The five answers are used in turn by one click: the quoted name, OK on its
                   ' message, the existing name, OK on its message, then "Plan". Seen therefore
                   ' holds prompt, quote message, prompt, duplicate message, prompt, which is why
                   ' indexes 1 and 3 are checked.
                   Ui.Answer("Say ""hi""", "OK", "Review", "OK", "Plan") : Ui.Click(m.tsbNew)
                   Assert.Equal("[Work Name] cannot contain quotes (""), please input another name.", Ui.Seen(1))
                   Assert.Equal("'Review' already exists, please input another.", Ui.Seen(3))
                   Assert.Equal({"Review", "Plan"}, Ui.Names(m))
                   ' Day stored "Review" as W1, so the new work is expected as the next element,
                   ' W2.
                   Assert.Equal("W2", Ui.Stored(Now, "Plan").Name)
               End Sub)
    End Sub

    <Fact>
    Public Sub RenameCancelsOnAnUnchangedNameAndAsksAgainForAQuoteOrAnExistingName()
        Ui.Run(Sub()
                   Dim began = Now.AddHours(-1)
                   Dim m = Ui.Open(Ui.Day(began, Ui.W("A", "S", began), Ui.W("B", "S", began)))
                   m.tlv.Items(0).Selected = True
                   ' Giving back the current name must end the rename silently: Seen holds only
                   ' the prompt's own label.
                   Ui.Answer("A") : Ui.Click(m.tsbRename)
                   Assert.Equal(1, Ui.Seen.Count)
                   Ui.Answer("A""x", "OK", "B", "OK", "C") : Ui.Click(m.tsbRename)
                   Assert.Equal("[Work Name] cannot contain quotes (""), please input another name.", Ui.Seen(1))
                   Assert.Equal("'B' already exists, please input another.", Ui.Seen(3))
                   ' The renamed row keeps its place in the list, and the old name no longer
                   ' matches any stored element.
                   Assert.Equal({"C", "B"}, Ui.Names(m))
                   Assert.Null(Ui.Stored(began, "A"))
               End Sub)
    End Sub

    <Fact>
    Public Sub PauseContinueAndStopActOnlyOnTheirStatus()
        Ui.Run(Sub()
                   Dim began = Now.AddHours(-1)
                   ' P was paused a minute ago, F has ended, and S is still running; all three
                   ' began an hour earlier.
                   Dim m = Ui.Open(Ui.Day(began, Ui.W("P", "P", began, "-", 0, Ui.Stamp(Now.AddMinutes(-1))), Ui.W("F", "F", began, Ui.Stamp(Now)), Ui.W("S", "S", began)))
                   ' Answer() with no values makes the helper press OK on this one-button message.
                   Ui.Answer() : Ui.Click(m.tsbPause)
                   Assert.Equal({"Please select some works before do this."}, Ui.Seen)
                   ' P and F are selected and neither is Started, so both Pause and Stop must
                   ' refuse.
                   m.tlv.Items(0).Selected = True : m.tlv.Items(1).Selected = True
                   Ui.Answer() : Ui.Click(m.tsbPause)
                   Assert.Equal({"Only the ""Started"" works can be paused."}, Ui.Seen)
                   Ui.Answer() : Ui.Click(m.tsbStop)
                   Assert.Equal({"Only the ""Started"" works can be stopped."}, Ui.Seen)
                   ' F and S are now selected and neither is Paused, so Continue must refuse.
                   m.tlv.Items(0).Selected = False : m.tlv.Items(2).Selected = True
                   Ui.Answer() : Ui.Click(m.tsbContinue)
                   Assert.Equal({"Only the ""Paused"" works can be continued."}, Ui.Seen)
                   ' The refusals must change neither the Status column nor the stored status
                   ' attributes.
                   Assert.Equal({"Paused", "Finished", "Started"}, m.tlv.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text))
                   Assert.Equal({"P", "F", "S"}, {"P", "F", "S"}.Select(Function(n) Ui.Stored(began, n).GetAttribute("status")))
                   ' With P, F and S selected, Pause shows no message, and only S becomes Paused.
                   m.tlv.Items(0).Selected = True
                   Ui.Answer() : Ui.Click(m.tsbPause)
                   Assert.Empty(Ui.Seen)
                   Assert.Equal({"Paused", "Finished", "Paused"}, m.tlv.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text))
               End Sub)
    End Sub

    ''' <summary>
    ''' The expected counters fit this reading. P runs from began to last-paused, 3,600 - 600 =
    ''' 3,000 s, less 600 s paused = 2,400 s = 40 min = 0.7 h. F runs from began to ended, 7,200 -
    ''' 3,600 = 3,600 s.
    ''' </summary>
    <Fact>
    Public Sub CountersAndStatisticsComeFromBeganEndedAndPausedTime()
        Ui.Run(Sub()
                   Dim t = Now
                   Dim m = Ui.Open(Ui.Day(t, Ui.W("P", "P", t.AddSeconds(-3600), "-", 600, Ui.Stamp(t.AddSeconds(-600))),
                                             Ui.W("F", "F", t.AddSeconds(-7200), Ui.Stamp(t.AddSeconds(-3600)))))
                   Dim p = m.tlv.Items(0).SubItems, f = m.tlv.Items(1).SubItems
                   Assert.Equal({"2,400", "40", "0.7"}, {p(10).Text, p(9).Text, p(8).Text})
                   Assert.Equal({"3,600", "60", "1"}, {f(10).Text, f(9).Text, f(8).Text})
                   ' The first statistics row holds the totals, 2,400 + 3,600 = 6,000 s. The
                   ' second holds the averages over the two works, 3,000 s, 50 min and 0.8 h.
                   Assert.Equal({"6,000", "100", "1.7"}, {m.tlvS.Items(0).SubItems(7).Text, m.tlvS.Items(0).SubItems(6).Text, m.tlvS.Items(0).SubItems(5).Text})
                   Assert.Equal({"3,000", "50", "0.8"}, {m.tlvS.Items(1).SubItems(7).Text, m.tlvS.Items(1).SubItems(6).Text, m.tlvS.Items(1).SubItems(5).Text})
                   ' The statistics label counts the works by status.
                   Assert.Equal("Statistics for 2 Work(s): 0 Started 1 Paused 1 Finished", m.lStatistics.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub LoadWorksCrossesTheMonthEndAndFiltersByStatusAndName()
        Ui.Run(Sub()
                   ' Nov lands in the 202611 file, and Dec and Late land in the 202612 file.
                   Dim nov = #11/30/2026 9:00:00 AM#, dec = #12/1/2026 9:00:00 AM#, late = #12/2/2026 9:00:00 AM#
                   Dim m = Ui.Open(Ui.Day(nov, Ui.W("Nov", "F", nov, Ui.Stamp(nov.AddHours(1)))),
                                   Ui.Day(dec, Ui.W("Dec", "P", dec, "-", 0, Ui.Stamp(dec.AddHours(1))), Ui.W("Dec two", "S", dec)),
                                   Ui.Day(late, Ui.W("Late", "S", late)))
                   Dim upTo = #12/1/2026 11:00:00 PM#
                   ' Nov began at 9 AM, before the 6 PM start of the range, and is still listed,
                   ' so the range is matched by day. Late falls on the next day and is left out.
                   LoadWorks(#11/30/2026 6:00:00 PM#, upTo)
                   Assert.Equal({"Nov", "Dec", "Dec two"}, Ui.Names(m))
                   ' The range begins in October, which has no month file, and loading must still
                   ' succeed.
                   LoadWorks(#10/15/2026#, #11/30/2026 11:00:00 PM#)
                   Assert.Equal({"Nov"}, Ui.Names(m))
                   ' "P|F" keeps the Paused and Finished works and drops the Started "Dec two".
                   LoadWorks(nov, upTo, "P|F")
                   Assert.Equal({"Nov", "Dec"}, Ui.Names(m))
                   ' An empty status string with the name "DEC" is expected to match "Dec" and
                   ' "Dec two" regardless of case.
                   LoadWorks(nov, upTo, "", "DEC")
                   Assert.Equal({"Dec", "Dec two"}, Ui.Names(m))
               End Sub)
    End Sub

    <Fact>
    Public Sub FilterNeedsAStatusAndARangeInOrder()
        Ui.Run(Sub()
                   Dim m = Ui.Open(Ui.Day(Now, Ui.W("A", "S", Now), Ui.W("B", "F", Now, Ui.Stamp(Now))))
                   m.cbStarted.Checked = False : m.cbFinished.Checked = False
                   ' The answer is queued before the last box is cleared, because clearing it
                   ' raises the message; Pump lets the handlers run.
                   Ui.Answer() : m.cbPaused.Checked = False : Ui.Pump()
                   Assert.Equal({"Please specify work status(es) to filter."}, Ui.Seen)
                   ' Clearing every status is refused by checking Started again, and the list then
                   ' shows only the Started work.
                   Assert.True(m.cbStarted.Checked)
                   Assert.Equal({"A"}, Ui.Names(m))
                   m.bMore.PerformClick()
                   m.rbCustom.Checked = True
                   m.cbFinished.Checked = True
                   ' From is set later than To.
                   m.dtpFrom.Value = Now : m.dtpTo.Value = Now.AddDays(-2)
                   Ui.Answer() : m.bGo.PerformClick() : Ui.Pump()
                   Assert.Equal({"The begin date cannot be greater than end date."}, Ui.Seen)
                   ' The bad range leaves the list that the Started and Finished boxes had already
                   ' loaded.
                   Assert.Equal({"A", "B"}, Ui.Names(m))
               End Sub)
    End Sub

    <Fact>
    Public Sub CopyNeedsAWorkAndASelection()
        Ui.Run(Sub()
                   ' No days are given, so there are no month files and no works.
                   Dim m = Ui.Open()
                   Ui.Answer() : Ui.Click(m.tsmiWork)
                   Assert.Equal({"No available work for this operation, please create some works first."}, Ui.Seen)
                   m = Ui.Open(Ui.Day(Now, Ui.W("A", "S", Now)))
                   Ui.Answer() : Ui.Click(m.tsmiCBegan)
                   Assert.Equal({"Please select a work before do this."}, Ui.Seen)
               End Sub)
    End Sub

    <Fact>
    Public Sub VerifyKeyRefusesMalformedKeys()
        Dim type = "unchanged"
        For Each key In {"", "XWTT-SHORT", "ABCD-RRBB-BBSG-ZZZZ", "XWTT-0000-ZZZZ-ZZZZ", "XWTT-DTZZ-ZZZZ-ZZZZ", "XWTT-RRBB-BBXX-ZZZZ"}
            ' Each malformed key must be refused, and none of them may write to the ByRef type.
            Assert.False(VerifyKey(key, type), key)
        Next
        Assert.Equal("unchanged", type)
    End Sub

    <Fact>
    Public Sub StartCountsTrialDaysAsThirtyWhenOverOrBeforeTheInstallDate()
        Ui.Run(Sub()
                   My.Settings.Reset()
                   My.Settings.upgraded = True
                   ' Installs 12 days ago count 12 used days. Installs 45 days ago and 3 days
                   ' ahead both count 30.
                   For Each installed In {New With {.Days = -12, .Used = 12L}, New With {.Days = -45, .Used = 30L}, New With {.Days = 3, .Used = 30L}}
                       My.Settings.install_date = Today.AddDays(installed.Days)
                       Ui.Start()
                       Assert.Equal(installed.Used, usedDays)
                   Next
                   ' Start left the future install date as it was.
                   Assert.Equal(Today.AddDays(3), My.Settings.install_date)
               End Sub)
    End Sub

    <Fact>
    Public Sub CheckLatestVersionOffersTheUpdateOrSaysItCannotConnect()
        Ui.Run(Sub()
                   Dim m = Ui.Open()
                   Ui.RecordExplorer()
                   ' The server exists only for the first check. The answer "OK" accepts the
                   ' offered update, which opens two addresses through the recording explorer and
                   ' closes the main form.
                   Using server As New UpdateServer("3.2")
                       Ui.Answer("OK") : Ui.Click(m.tsmiCheckVersion)
                   End Using
                   Assert.StartsWith("New version found", Ui.Seen.Single())
                   Assert.Equal({"http://vendor.example/f/work-time-tracker.zip", "http://vendor.example/p/work-time-tracker/#update"}, Ui.Opened(2).OrderBy(Function(u) u))
                   Assert.True(m.IsDisposed)

                   m = Ui.Open()
                   ' The server is gone by now, so the check must report that it cannot connect.
                   Ui.Answer() : Ui.Click(m.tsmiCheckVersion)
                   Assert.StartsWith("Cannot connect to MIBEVIK server", Ui.Seen.Single())
               End Sub)
    End Sub

End Class
