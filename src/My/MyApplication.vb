' Runs at startup: sets startPath, seeds a data folder with one sample entry on first run,
' upgrades settings, caps days since install, verifies the stored key, then checks for a newer
' version on another thread.
Namespace My
    Partial Class MyApplication
        Private Sub Me_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup

            On Error Resume Next

            startPath = AppDomain.CurrentDomain.BaseDirectory
            ' Drops the trailing backslash so later paths can append "\data".
            startPath = startPath.Substring(0, startPath.Length - 1)

            If System.IO.Directory.Exists(startPath & "\data") = False Then
                System.IO.Directory.CreateDirectory(startPath & "\data")
                Dim sampleDate = Now.AddHours(-5)
                ' The sample file is named by year and month, and its day element by day number.
                Dim sampleDataFile = startPath & "\data\" & Format(sampleDate, "yyyyMM") & ".xml"
                Dim sampleDataDoc = New System.Xml.XmlDocument()
                sampleDataDoc.LoadXml("<?xml version=""1.0"" encoding=""utf-8""?><EWTC_DATA><D" & sampleDate.Day & "><W1 name=""Sample Work"" status=""S"" began=""" & Format(sampleDate, "yyyy-MM-dd HH:mm:ss") & """ ended=""-"" paused=""0"" last-paused=""-"" /></D" & sampleDate.Day & "></EWTC_DATA>")
                sampleDataDoc.Save(sampleDataFile)
            End If

            UpgradeSettings()

            usedDays = DateDiff(DateInterval.DayOfYear, My.Settings.install_date, Today)
            ' Any count outside 0 to 30 is treated as 30.
            If usedDays < 0 Or usedDays > 30 Then usedDays = 30

            VerifyKey(My.Settings.key, licenseType)

            ' Runs on its own thread so startup need not wait for the check.
            Dim verChkThread = New Threading.Thread(AddressOf CheckLatestVerOnStartup)
            verChkThread.Start()

        End Sub

        Private Sub CheckLatestVerOnStartup()
            ' Errors stop the check only when startPath ends in Debug.
            If startPath Like "*Debug" = False Then
                On Error Resume Next
            End If
            CheckLatestVer(True)
        End Sub
    End Class
End Namespace
