Public Class JobTests

    <Fact>
    Public Sub MainWindowListsTodaysWorkWithCounters()
        Ui.Run(Sub()
                   Dim began = Now.AddMinutes(-90)
                   Dim m = Ui.Open(Month(began), Works(began, "Write report", "S", Stamp(began), "-", "0", "-"))
                   Assert.Equal(1, m.tlv.Items.Count)
                   Assert.Equal("Write report", m.tlv.Items(0).Text)
                   Assert.Equal("1.5", m.tlv.Items(0).SubItems(8).Text)
                   Assert.StartsWith("SytaVex Work Time Tracker - 30 Days Trial Version, 30 Day(s) Left", m.Text)
               End Sub)
    End Sub

End Class
