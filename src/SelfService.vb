Imports TSSIFL.Utility
Imports System.Net

Module SelfService
    ''' <summary>
    ''' Downloads a short version string and compares it with the built-in "3.1". If they differ and
    ''' the user picks OK, it opens the update page and the archive in the browser, then exits the
    ''' application. When silent is True, the "no new version" and connection-failure messages are
    ''' suppressed, but the update prompt is still shown.
    ''' </summary>
    Public Sub CheckLatestVer(Optional silent As Boolean = False)
        Dim latestVer As String = String.Empty
        Dim client As New WebClient
        ' Used both when the download throws and when the reply is not 3 to 9 characters long,
        ' such as an empty body or an HTML page.
        Dim UNABLE As String = "Cannot connect to MIBEVIK server to check the new version, please check the Internet connection and try again." & vbCrLf & vbCrLf & _
            "Please note that if you get the Internet connection through a proxy server, you must set the proxy in Microsoft Internet Explorer."

        Try
            latestVer = client.DownloadString("http://vendor.example/v/xxwtt.txt")
            ' Only a reply of 3 to 9 characters is treated as a version string; anything else is
            ' handled like a failed connection.
            If latestVer.Length > 2 And latestVer.Length < 10 Then
                ' This is plain string inequality, so any reply other than "3.1", including a
                ' lower number, is reported as a new version.
                If latestVer <> "3.1" Then
                    If MsgBox("New version found, please click <OK> to exit SytaVex Work Time Tracker, " & _
                              "view the update and download the latest version, to abandon upgrading, please click <Cancel>.", _
                              MsgBoxStyle.OkCancel Or MsgBoxStyle.Question Or MsgBoxStyle.MsgBoxSetForeground) = MsgBoxResult.Ok Then
                        ' Shell returns without waiting, so both browser requests are started
                        ' before the application exits.
                        Shell("explorer ""http://vendor.example/p/work-time-tracker/#update""", AppWinStyle.NormalFocus)
                        Shell("explorer ""http://vendor.example/f/work-time-tracker.zip""")
                        Application.Exit()
                    End If
                Else
                    If Not silent Then MsgBox("No available new version for upgrading.", MsgBoxStyle.Information)
                End If
            Else
                If Not silent Then MsgBox(UNABLE, MsgBoxStyle.Exclamation)
            End If
        Catch ex As Exception
            If Not silent Then MsgBox(UNABLE, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Accepts a trimmed 19-character key made of the "XWTT" prefix, hyphens at offsets 4, 9 and
    ''' 14, and two-letter groups. Letter2Num decodes each group and the result is range checked:
    ''' offset 5 must be 1..31, offsets 7 and 10 must be 0..59, offset 15 must be 0..23 and offset
    ''' 17 must be 1..12. Offset 12 is a raw license code. The type argument is set only when every
    ''' check passes, so a rejected key leaves the caller's value untouched.
    ''' </summary>
    Public Function VerifyKey(key As String, ByRef [type] As String) As Boolean
        ' Any runtime error jumps to L1 and gives False. This includes Trim on a Nothing key and
        ' CInt on a group that decodes to text containing "ERROR!".
        On Error GoTo L1

        Dim response As String = String.Empty

        key = key.Trim

        If key.Length <> 19 Then
            Return False
        End If

        If key.Substring(0, 4) <> "XWTT" Then
            Return False
        End If

        If key.Substring(4, 1) <> "-" Then
            Return False
        End If

        ' Example: "RT" decodes to "12", which passes 1..31; "RX" decodes to "1ERROR!", so CInt
        ' throws and the key is rejected through L1.
        response = Letter2Num(key.Substring(5, 2))
        If CInt(response) > 31 Or CInt(response) < 1 Then
            Return False
        End If

        response = Letter2Num(key.Substring(7, 2))
        If CInt(response) > 59 Or CInt(response) < 0 Then
            Return False
        End If

        If key.Substring(9, 1) <> "-" Then
            Return False
        End If

        response = Letter2Num(key.Substring(10, 2))
        If CInt(response) > 59 Or CInt(response) < 0 Then
            Return False
        End If

        response = key.Substring(12, 2)
        ' The license code is compared undecoded against the five codes that DisplayLicense also
        ' recognises.
        If Not General.InStrings(response, "SG", "PS", "HM", "TM", "EP") Then
            Return False
        End If

        If key.Substring(14, 1) <> "-" Then
            Return False
        End If

        response = Letter2Num(key.Substring(15, 2))
        If CInt(response) > 23 Or CInt(response) < 0 Then
            Return False
        End If

        response = Letter2Num(key.Substring(17, 2))
        If CInt(response) > 12 Or CInt(response) < 1 Then
            Return False
        End If

        ' The same two characters that passed the code check are returned, for callers to store as
        ' the license type.
        [type] = key.Substring(12, 2)
        Return True

L1:
        Return False
    End Function

    ''' <summary>
    ''' Replaces each character with one digit from a fixed ten-letter table and concatenates the
    ''' digits, so "RT" gives "12". The match is case sensitive: lowercase or other characters
    ''' append "ERROR!", which makes any later CInt on the result fail.
    ''' </summary>
    Private Function Letter2Num(letters As String) As String
        ' When startPath ends with "Debug", runtime errors are raised; otherwise On Error Resume
        ' Next skips the failing statement and carries on. The same switch appears in the other
        ' methods here.
        If Not startPath Like "*Debug" Then
            On Error Resume Next
        End If

        Dim chrs As Char()
        Dim chr As Char
        Dim result As String = String.Empty

        chrs = letters.ToCharArray()

        For Each chr In chrs
            Select Case chr
                Case "B"c
                    result = result & "0"

                Case "R"c
                    result = result & "1"

                Case "T"c
                    result = result & "2"

                Case "D"c
                    result = result & "3"

                Case "Y"c
                    result = result & "4"

                Case "G"c
                    result = result & "5"

                Case "C"c
                    result = result & "6"

                Case "P"c
                    result = result & "7"

                Case "W"c
                    result = result & "8"

                Case "H"c
                    result = result & "9"

                Case Else
                    result = result & "ERROR!"

            End Select
        Next

        Return result
    End Function

    ''' <summary>
    ''' Computes a row's worked seconds and writes them to columns 10 down to 4 as seconds, minutes,
    ''' hours, days, weeks, months and years. The seconds are the absolute span from the "began" tag
    ''' to an end point, minus the paused seconds held in the item Tag. The end point is the
    ''' last-paused time for Paused rows, the ended time for Finished rows and Now otherwise. The
    ''' row must already have the 11 subitems that LoadWorks creates.
    ''' </summary>
    Public Sub SetCounter(ByRef l As ListViewItem)
        If Not startPath Like "*Debug" Then
            On Error Resume Next
        End If

        Main.tlv.BeginUpdate()

        Dim seconds As Long

        If l.SubItems(1).Text = "Paused" Then
            ' Example: began 09:00, last-paused 10:30 and Tag "600" give 5400 - 600 = 4800
            ' seconds. Math.Abs makes the order of the two dates irrelevant.
            seconds = Math.Abs(DateDiff(DateInterval.Second, l.SubItems(2).Tag, l.SubItems(1).Tag)) - CLng(l.Tag)
        ElseIf l.SubItems(1).Text = "Finished" Then
            seconds = Math.Abs(DateDiff(DateInterval.Second, l.SubItems(2).Tag, l.SubItems(3).Tag)) - CLng(l.Tag)
        Else
            seconds = Math.Abs(DateDiff(DateInterval.Second, l.SubItems(2).Tag, Now)) - CLng(l.Tag)
        End If

        l.SubItems(10).Text = Format(seconds, "#,0").ToString
        ' The pattern gets one "#" per decimal place from settings. With minutes = 2 the pattern
        ' is "#,0.##", so 4800 seconds shows as "80".
        l.SubItems(9).Text = Format(seconds / 60, "#,0." & StrDup(My.Settings.minutes, "#")).ToString
        l.SubItems(8).Text = Format(seconds / 3600, "#,0." & StrDup(My.Settings.hours, "#")).ToString
        l.SubItems(7).Text = Format(seconds / 3600 / 24, "#,0." & StrDup(My.Settings.days, "#")).ToString
        l.SubItems(6).Text = Format(seconds / 3600 / 24 / 7, "#,0." & StrDup(My.Settings.weeks, "#")).ToString
        ' A month is taken as 30.4375 days (365.25 / 12) and a year as 365.25 days.
        l.SubItems(5).Text = Format(seconds / 3600 / 24 / 30.4375, "#,0." & StrDup(My.Settings.months, "#")).ToString
        l.SubItems(4).Text = Format(seconds / 3600 / 24 / 365.25, "#,0." & StrDup(My.Settings.years, "#")).ToString

        Main.tlv.EndUpdate()

    End Sub

    ''' <summary>
    ''' Clears the main list, then walks month by month, loading data\yyyyMM.xml and reading its day
    ''' elements from the start day to the month's last day. It adds one row for each child that
    ''' passes the status and name filters. Months without a file are skipped. Reaching a date after
    ''' ended stops the whole load. Any exception shows a message and leaves whatever rows were
    ''' already added.
    ''' </summary>
    Public Sub LoadWorks(began As Date, ended As Date, Optional inStatus As String = "", Optional name As String = "")
        Dim doc As New Xml.XmlDocument
        Dim path As String = String.Empty
        Dim endDay As Integer = 0
        Dim eNode As Xml.XmlElement
        Dim tlvi As ListViewItem
        Dim eDay As Xml.XmlNode
        Dim dt As Date
        Dim status As String = String.Empty

        Try
            Main.tlv.Items.Clear()

            ' yyyyMM compared as integers keeps year boundaries in order, for example 202312 <
            ' 202401.
            While CInt(Format(began, "yyyyMM")) <= CInt(Format(ended, "yyyyMM"))
                path = startPath & "\data\" & Format(began, "yyyyMM") & ".xml"
                If Not IO.File.Exists(path) Then
                    ' AddMonths clamps the day and subtracting Day - 1 moves to the 1st, so Jan 31
                    ' becomes Feb 29 and then Feb 1. Later months therefore start at day 1.
                    began = began.AddMonths(1)
                    began = began.AddDays(-began.Day + 1)
                    Continue While
                End If

                doc.Load(path)

                ' First day of the next month minus one day gives the month's length, for example
                ' 29 for February 2024.
                dt = began.AddMonths(1)
                dt = New Date(dt.Year, dt.Month, 1)
                dt = dt.AddDays(-1)
                endDay = dt.Day

                For i As Integer = began.Day To endDay
                    dt = New Date(began.Year, began.Month, i)

                    ' dt is midnight, so when ended carries a time of day, such as Now, that final
                    ' day is still included.
                    If dt > ended Then
                        Exit Sub
                    End If

                    ' Day elements are named D plus the unpadded day number, for example D5.
                    eDay = doc.SelectSingleNode("/EWTC_DATA/D" & i)

                    If Not eDay Is Nothing Then
                        For Each eNode In eDay.ChildNodes

                            status = eNode.GetAttribute("status")
                            ' inStatus is a string such as "S|P|F" tested with Contains. An
                            ' element with no status attribute gives an empty string, which
                            ' Contains always matches.
                            If inStatus.Length > 0 AndAlso Not inStatus.Contains(status) Then Continue For
                            ' The name filter is a case-insensitive substring match.
                            If name.Length > 0 AndAlso eNode.GetAttribute("name").ToLower.Contains(name.ToLower) = False Then Continue For

                            ' "S" maps to Started and "F" to Finished; every other letter,
                            ' including an empty one, shows as Paused.
                            status = IIf(status = "S", "Started", IIf(status = "F", "Finished", "Paused")).ToString
                            tlvi = Main.tlv.Items.Add(eNode.GetAttribute("name"))
                            With tlvi
                                .SubItems.Add(status)
                                ' The tags keep the raw attribute strings that SetCounter reads
                                ' back, while the visible text is reformatted only when it parses
                                ' as a date.
                                .SubItems(1).Tag = eNode.GetAttribute("last-paused")
                                If IsDate(eNode.GetAttribute("began")) Then
                                    .SubItems.Add(Format(CDate(eNode.GetAttribute("began")), "yyyy-MM-dd HH:mm:ss (ddd)"))
                                Else
                                    .SubItems.Add(eNode.GetAttribute("began"))
                                End If

                                .SubItems(2).Tag = eNode.GetAttribute("began")
                                If IsDate(eNode.GetAttribute("ended")) Then
                                    .SubItems.Add(Format(CDate(eNode.GetAttribute("ended")), "yyyy-MM-dd HH:mm:ss (ddd)"))
                                Else
                                    .SubItems.Add(eNode.GetAttribute("ended"))
                                End If

                                .SubItems(3).Tag = eNode.GetAttribute("ended")
                                .Tag = eNode.GetAttribute("paused")
                                ' These seven empty subitems create columns 4 to 10 so that
                                ' SetCounter can write to them.
                                .SubItems.Add("")
                                .SubItems.Add("")
                                .SubItems.Add("")
                                .SubItems.Add("")
                                .SubItems.Add("")
                                .SubItems.Add("")
                                .SubItems.Add("")

                                ' Started rows are left with empty duration columns here.
                                If .SubItems(1).Text <> "Started" Then
                                    Call SetCounter(tlvi)
                                End If

                                If .SubItems(1).Text = "Paused" Then
                                    .ForeColor = Color.FromArgb(My.Settings.paused)
                                ElseIf .SubItems(1).Text = "Finished" Then
                                    .ForeColor = Color.FromArgb(My.Settings.finished)
                                Else
                                    .ForeColor = Color.FromArgb(My.Settings.started)
                                End If
                            End With
                        Next
                    End If
                Next

                began = began.AddMonths(1)
                began = began.AddDays(-began.Day + 1)
            End While

        Catch ex As Exception
            MsgBox("Internal error:" & vbCrLf & ex.Message & vbCrLf & "Please check the data files.")
        End Try

    End Sub

    ''' <summary>
    ''' Builds a status filter from the check boxes, for example "S|F" for Started and Finished. It
    ''' then reloads over the chosen range: the last seven calendar days including today, yesterday
    ''' and today, or the picker dates. If no box is checked, it tells the user, checks Started and
    ''' returns without loading.
    ''' </summary>
    Public Sub FilterWorks()
        If Not startPath Like "*Debug" Then
            On Error Resume Next
        End If
        Dim status As String = ""

        If Not (Main.cbFinished.Checked Or Main.cbStarted.Checked Or Main.cbPaused.Checked) Then
            MsgBox("Please specify work status(es) to filter.", MsgBoxStyle.Information)
            Main.cbStarted.Checked = True
            Exit Sub
        End If

        If Main.cbStarted.Checked Then
            status = status & "S|"
        End If

        If Main.cbPaused.Checked Then
            status = status & "P|"
        End If

        If Main.cbFinished.Checked Then
            status = status & "F"
        End If

        If Main.rbWeek.Checked Then
            LoadWorks(Now.AddDays(-6), Now, status, Main.tbName.Text.Trim)
        ElseIf Main.rbYesAndToday.Checked Then
            LoadWorks(Now.AddDays(-1), Now, status, Main.tbName.Text.Trim)
        Else
            LoadWorks(Main.dtpFrom.Value, Main.dtpTo.Value, status, Main.tbName.Text.Trim)
        End If

    End Sub

    ''' <summary>
    ''' Quotes a value for an XPath comparison, because XPath 1.0 has no escape character. Double
    ''' quotes are used when the value has none, single quotes otherwise, and concat when it has
    ''' both. Example: a"b'c becomes concat("a", '"', "b'c"). Nothing is treated as empty.
    ''' </summary>
    Private Function XPathLiteral(value As String) As String
        If value Is Nothing Then value = String.Empty
        If Not value.Contains("""") Then Return """" & value & """"
        If Not value.Contains("'") Then Return "'" & value & "'"
        Return "concat(""" & value.Replace("""", """, '""', """) & """)"
    End Function

    ''' <summary>
    ''' Removes the first element under that day whose name attribute equals name exactly, then
    ''' saves the month file. Every failure is ignored, such as a missing file, missing day element
    ''' or no match, and the file is then not rewritten.
    ''' </summary>
    Public Sub DeleteWork(dat As Date, name As String)
        Dim doc As New Xml.XmlDocument
        Dim eNode As Xml.XmlNode

        Try
            doc.Load(startPath & "\data\" & Format(dat, "yyyyMM") & ".xml")

            eNode = doc.SelectSingleNode("/EWTC_DATA/D" & dat.Day & "/*[@name = " & XPathLiteral(name) & "]")
            doc("EWTC_DATA")("D" & dat.Day).RemoveChild(eNode)

            doc.Save(startPath & "\data\" & Format(dat, "yyyyMM") & ".xml")

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Uses the same lookup as DeleteWork, sets or creates the attribute on the first match and
    ''' saves. A failed lookup or load is reported in a message instead.
    ''' </summary>
    Public Sub ChangeAttribute(dat As Date, name As String, attr As String, newValue As String)
        Dim doc As New Xml.XmlDocument
        Dim eNode As Xml.XmlElement

        Try
            doc.Load(startPath & "\data\" & Format(dat, "yyyyMM") & ".xml")

            eNode = CType(doc.SelectSingleNode("/EWTC_DATA/D" & dat.Day & "/*[@name = " & XPathLiteral(name) & "]"), Xml.XmlElement)
            eNode.SetAttribute(attr, newValue)

            doc.Save(startPath & "\data\" & Format(dat, "yyyyMM") & ".xml")

        Catch ex As Exception
            MsgBox("Internal error:" & vbCrLf & ex.Message & vbCrLf & "Please check the data files.")

        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the month file loads and that day holds an element with exactly this
    ''' name; a missing or unreadable file counts as not existing.
    ''' </summary>
    Public Function CheckWorkExists(dat As Date, name As String) As Boolean
        Dim doc As New Xml.XmlDocument

        Try
            doc.Load(startPath & "\data\" & Format(dat, "yyyyMM") & ".xml")

            If doc.SelectSingleNode("/EWTC_DATA/D" & dat.Day & "/*[@name = " & XPathLiteral(name) & "]") Is Nothing Then
                Return False
            End If

            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Adds up column 10 over every row, skipping non-numeric text such as the empty columns of
    ''' Started rows, and counts rows per status. Totals go to row 0 of tlvS and per-work averages
    ''' to row 1. tlvS columns run from years to seconds, the reverse of tlv.
    ''' </summary>
    Public Sub UpdateStatistics()
        If Not startPath Like "*Debug" Then
            On Error Resume Next
        End If

        With Main

            Dim allWorks As Integer
            Dim finished As Integer
            Dim paused As Integer
            Dim started As Integer
            Dim seconds As Long

            Dim sItem As ListViewItem
            Dim tlvs = .tlvS

            allWorks = .tlv.Items.Count

            For Each sItem In .tlv.Items
                If IsNumeric(sItem.SubItems(10).Text) Then seconds += CLng(sItem.SubItems(10).Text)

                Select Case sItem.SubItems(1).Text
                    Case "Started"
                        started += 1

                    Case "Paused"
                        paused += 1

                    Case "Finished"
                        finished += 1
                End Select
            Next

            .lStatistics.Text = "Statistics for " & allWorks & " Work(s): " & _
                                started & " Started " & paused & " Paused " & finished & " Finished"

            tlvs.Items(0).SubItems(1).Text = Format(seconds / 3600 / 24 / 365.25, "#,0." & StrDup(My.Settings.years, "#")).ToString
            tlvs.Items(0).SubItems(2).Text = Format(seconds / 3600 / 24 / 30.4375, "#,0." & StrDup(My.Settings.months, "#")).ToString
            tlvs.Items(0).SubItems(3).Text = Format(seconds / 3600 / 24 / 7, "#,0." & StrDup(My.Settings.weeks, "#")).ToString
            tlvs.Items(0).SubItems(4).Text = Format(seconds / 3600 / 24, "#,0." & StrDup(My.Settings.days, "#")).ToString
            tlvs.Items(0).SubItems(5).Text = Format(seconds / 3600, "#,0." & StrDup(My.Settings.hours, "#")).ToString
            tlvs.Items(0).SubItems(6).Text = Format(seconds / 60, "#,0." & StrDup(My.Settings.minutes, "#")).ToString
            tlvs.Items(0).SubItems(7).Text = Format(seconds, "#,0").ToString

            ' An empty list writes zeros instead of dividing by allWorks = 0.
            If .tlv.Items.Count < 1 Then
                tlvs.Items(1).SubItems(1).Text = "0"
                tlvs.Items(1).SubItems(2).Text = "0"
                tlvs.Items(1).SubItems(3).Text = "0"
                tlvs.Items(1).SubItems(4).Text = "0"
                tlvs.Items(1).SubItems(5).Text = "0"
                tlvs.Items(1).SubItems(6).Text = "0"
                tlvs.Items(1).SubItems(7).Text = "0"
            Else
                ' The average divides by every row, including rows with no numeric seconds.
                ' Example: 9000 seconds over 3 rows gives 3000 seconds, or 50 minutes.
                tlvs.Items(1).SubItems(1).Text = Format(seconds / 3600 / 24 / 365.25 / allWorks, "#,0." & StrDup(My.Settings.years, "#")).ToString
                tlvs.Items(1).SubItems(2).Text = Format(seconds / 3600 / 24 / 30.4375 / allWorks, "#,0." & StrDup(My.Settings.months, "#")).ToString
                tlvs.Items(1).SubItems(3).Text = Format(seconds / 3600 / 24 / 7 / allWorks, "#,0." & StrDup(My.Settings.weeks, "#")).ToString
                tlvs.Items(1).SubItems(4).Text = Format(seconds / 3600 / 24 / allWorks, "#,0." & StrDup(My.Settings.days, "#")).ToString
                tlvs.Items(1).SubItems(5).Text = Format(seconds / 3600 / allWorks, "#,0." & StrDup(My.Settings.hours, "#")).ToString
                tlvs.Items(1).SubItems(6).Text = Format(seconds / 60 / allWorks, "#,0." & StrDup(My.Settings.minutes, "#")).ToString
                tlvs.Items(1).SubItems(7).Text = Format(seconds / allWorks, "#,0").ToString
            End If

            tlvs = Nothing

        End With

    End Sub

    ''' <summary>
    ''' Runs once per settings version: while upgraded is False, values are copied from the previous
    ''' version's settings. upgraded and install_date are assigned after Upgrade, so copied values
    ''' do not replace them, and install_date becomes today.
    ''' </summary>
    Public Sub UpgradeSettings()
        If Not startPath Like "*Debug" Then
            On Error Resume Next
        End If
        If My.Settings.upgraded = False Then
            My.Settings.Upgrade()
            My.Settings.upgraded = True
            My.Settings.install_date = Today
            My.Settings.Save()
        End If
    End Sub

    ''' <summary>
    ''' Turns licenseType into a description. The form named "Main" gets it in its caption; any
    ''' other form sends it to the About label.
    ''' </summary>
    Public Sub DisplayLicense(inter As Form)
        If Not startPath Like "*Debug" Then
            On Error Resume Next
        End If
        Dim l As String = String.Empty

        Select Case licenseType
            Case "SG"
                l = "Single License (1 PC)"

            Case "PS"
                l = "Personal License (3 PCs)"

            Case "HM"
                l = "Home License (10 PCs)"

            Case "TM"
                l = "Team License (100 PCs)"

            Case "EP"
                l = "Enterprise License (Unlimited PCs)"

            Case Else
                l = "Trial Version"

        End Select

        If inter.Name = "Main" Then
            If licenseType.Length > 0 Then
                Main.Text = "SytaVex Work Time Tracker - " & l
            Else
                ' An empty license type shows the remaining trial days, for example 18 when
                ' usedDays is 12. An unknown non-empty code shows "Trial Version" instead.
                Main.Text = "SytaVex Work Time Tracker - " & "30 Days Trial Version, " & CStr(30 - usedDays) & " Day(s) Left"
            End If
        Else
            About.lLicenseType.Text = l
        End If
    End Sub

End Module
