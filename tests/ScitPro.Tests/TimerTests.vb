Public Class TimerTests

    <Fact>
    Public Sub TimerFetchesTheProductsAndFillsTheTableAndFiles()
        StartBehindLicence()
        FilterSettings.tvs_check = True
        FilterSettings.dbz_check = True
        FilterSettings.dbz_value = 50
        TimeElapsedSinceLastRadarStatusCheck = (Date.Now.TimeOfDay.TotalSeconds + 43200) Mod 86400
        SCITDataReportTime = CInt(Date.UtcNow.AddHours(12).ToString("ddHHmm"))
        TimeElapsedSinceLastProcess = DATA_RETRY_TIME

        TickTimer()

        Assert.Equal(New List(Of String) From {"R5", "H4", "K2", "B7", "Q9"}.OrderBy(Function(s) s), StormTableIds().OrderBy(Function(s) s))
        Assert.Equal(151432, SCITDataReportTime)
        Assert.Equal("REPORT TIME: 14:32 UTC", Forms.ScitForm.ToolStripStatusLabel1.Text)
        Assert.Equal("ACTIVE CELLS - KLWX - STERLING, VA (UP)", Forms.ScitForm.Label1.Text)
        Assert.Equal("Online", Forms.StatusForm.RDAStatus.Text)
        Dim placeFile As String = File.ReadAllText("SCIT_PF.txt")
        Assert.Contains("Title: SCIT Place File For KLWX", placeFile)
        Assert.Contains("""R5""", placeFile)
        Assert.Contains("Sterling", File.ReadAllText("eta.txt"))
        Assert.True(File.Exists("ScitTable.png"))
    End Sub
End Class
