''' <summary>
''' Checks the storm data path: timer ticks that fetch and process products, the status parser that
''' sets the radar up or down, and the report parsers. StatusMessage builds a status product from
''' the shipped one with a chosen length, block length and availability byte. RadarStatus writes
''' that product where the program reads the last status and returns what ProcessRadarStatusMsg
''' computes. Further tests cover declutter ranking and the range ring around an alternate reference
''' point.
''' </summary>
Public Class StormDataTests

    ''' <summary>
    ''' Byte 51 takes the block length and byte 117 the availability. ReDim Preserve cuts the
    ''' message to the given length, or pads it with zeros. The defaults form a message the parser
    ''' accepts.
    ''' </summary>
    Private Shared Function StatusMessage(productAvailability As Integer, Optional length As Integer = 256, Optional blockLength As Integer = 178) As Byte()
        Dim data() As Byte = Product("DS.p2gsm")
        data(51) = CByte(blockLength)
        data(117) = CByte(productAvailability)
        ReDim Preserve data(length - 1)
        Return data
    End Function

    Private Shared Function RadarStatus(data As Byte()) As Byte
        File.WriteAllBytes("nexrad_status.last", data)
        Return Forms.StatusForm.ProcessRadarStatusMsg()
    End Function

    <Fact>
    Public Sub TimerFetchesTheProductsAndFillsTheTableStatusAndFiles()
        StartBehindLicence()
        FilterSettings.tvs_check = True
        ' The check counters are set twelve hours from now, so every check is due on this tick.
        ' For example, at 21600 seconds into the day the value becomes 64800.
        TimeElapsedSinceLastRadarStatusCheck = (Date.Now.TimeOfDay.TotalSeconds + 43200) Mod 86400
        SCITDataReportTime = CInt(Date.UtcNow.AddHours(12).ToString("ddHHmm"))
        ' At DATA_RETRY_TIME the data fetch interval counts as already elapsed.
        TimeElapsedSinceLastProcess = DATA_RETRY_TIME
        ConfigurationSettings.UpdateLocation = True
        TimeLastAutoLocationCheck = TimeElapsedSinceLastRadarStatusCheck
        ' The image is saved into this folder, and the FTP settings below make the same tick
        ' upload it.
        ConfigurationSettings.strImageSavePath = Directory.CreateDirectory("images").FullName
        Dim uploaded As String = Path.Combine(Directory.CreateDirectory(Path.Combine(StubState, "upload", "scit")).FullName, "ScitTable.png")
        File.Delete(uploaded)
        FTPSettings = New Ftp_settings_type With {.enableFTP = True, .ftp_server = "localhost:2121", .ftp_folder = "scit", .ftp_user = "scit",
            .ftp_password = New Simple3Des(Simple3DESPassword).EncryptData("scitpass")}

        TickTimer()

        Assert.Equal({"R5", "H4", "Q9", "K2", "B7"}, StormTableIds())
        Assert.Equal(Color.LimeGreen, Forms.ScitForm.StormTableGrid.Rows(0).Cells(1).Style.BackColor)
        Assert.Equal("REPORT TIME: 14:32 UTC", Forms.ScitForm.ToolStripStatusLabel1.Text)
        Assert.Equal("ACTIVE CELLS - KLWX - STERLING, VA (UP)", Forms.ScitForm.Label1.Text)
        With Forms.StatusForm
            .Show()
            .Close()
            Assert.False(.IsDisposed)
            Assert.Equal("14:32", .ReportTime.Text)
            Assert.Equal("STERLING, VA", .City.Text)
            Assert.Equal("Online", .RDAStatus.Text)
            Assert.Equal("Online", .RPGStatus.Text)
            Assert.Equal(" 212 : AVSET SAILS", .VCP.Text)
            Assert.Equal("270", .UpdateRate.Text)
            Assert.Equal(" 5", .NumberOfCells.Text)
            Assert.Equal(" 1", .TVS.Text)
            Assert.Equal("(R5) -  1.75", .MaxHail.Text)
        End With
        Dim placeFile As String = File.ReadAllText("SCIT_PF.txt")
        Assert.Contains("Title: SCIT Place File For KLWX", placeFile)
        ' VB strings do not escape, so "\n" here is a literal backslash-n written into the place
        ' file.
        Assert.Contains(",1,""R5"",""       ID: R5\n", placeFile)
        Assert.Contains("Hail Size: 0.50 In\n", placeFile)
        Assert.Contains("Polygon:", placeFile)
        ' eta.txt is tab-separated, with the town in field 3.
        Assert.Equal({"Herndon", "Reston", "Sterling"}, File.ReadAllLines("eta.txt").Select(Function(l) l.Split(ControlChars.Tab)(3)).OrderBy(Function(t) t))
        Assert.Equal(File.ReadAllBytes(Path.Combine("images", "ScitTable.png")), File.ReadAllBytes(uploaded))

        ' The second tick gets the same report, and the trend index staying at 5 shows that an
        ' unchanged report time is not added again.
        Assert.Equal(5, CellTrendIndex)
        TimeElapsedSinceLastProcess = DATA_RETRY_TIME
        TickTimer()
        Assert.Equal(5, CellTrendIndex)
    End Sub

    <Fact>
    Public Sub StatusMessageSetsTheRadarUpOrDownAndIgnoresBadMessages()
        StartBehindLicence()
        ' Availability 1 gives status 2 (up) and availability 4 gives status 1 (down).
        Assert.Equal(2, RadarStatus(StatusMessage(1)))
        Assert.Equal(1, RadarStatus(StatusMessage(4)))
        Assert.EndsWith("(DOWN)", Forms.ScitForm.Label1.Text)
        ' A 200-byte message or a block length of 170 is ignored, so the status stays at 1.
        Assert.Equal(1, RadarStatus(StatusMessage(1, length:=200)))
        Assert.Equal(1, RadarStatus(StatusMessage(1, blockLength:=170)))
        Assert.EndsWith("(DOWN)", Forms.ScitForm.Label1.Text)
        Assert.Equal(2, RadarStatus(StatusMessage(2)))
        Assert.EndsWith("(UP)", Forms.ScitForm.Label1.Text)
        ' After the final change to up, the previous status holds the down value from before.
        Assert.Equal(1, PreviousRadarSiteStatus)
    End Sub

    <Fact>
    Public Sub DownRadarStopsTheStormDataFetches()
        StartBehindLicence()
        RadarSiteStatus = RadarStatus(StatusMessage(4))
        ' Setting the status check to now means no new status is fetched. The radar therefore
        ' stays down, and even with data due, no scit.last is written.
        TimeElapsedSinceLastRadarStatusCheck = Date.Now.TimeOfDay.TotalSeconds
        TimeElapsedSinceLastProcess = DATA_RETRY_TIME
        SCITDataReportTime = CInt(Date.UtcNow.AddHours(12).ToString("ddHHmm"))
        TickTimer()
        Assert.False(File.Exists("scit.last"))
    End Sub

    <Fact>
    Public Sub ParsersReadUnknownHailNewCellsMesoRanksAndTvsTypes()
        StartBehindLicence()
        FilterSettings.dbz_check = True
        FilterSettings.dbz_value = 40
        RunReport()

        ' Finds a table row by the cell ID in column 1.
        Dim row = Function(id As String) Forms.ScitForm.StormTableGrid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(1).Value) = id)
        ' K2's three hail columns read 0.
        Assert.Equal({"0", "0", "0"}, {row("K2").Cells(6).Value, row("K2").Cells(7).Value, row("K2").Cells(8).Value})
        ' B7's column 3 reads 0/0 on a light grey background.
        Assert.Equal("0/0", row("B7").Cells(3).Value)
        Assert.Equal(Color.LightGray, row("B7").Cells(3).Style.BackColor)
        Assert.Equal(Color.Magenta, row("R5").Cells(4).Style.BackColor)
        Assert.Equal(7, MESO_Cells(0).strength_rank)
        Assert.True(MESO_Cells(0).tvs)
        Assert.False(MESO_Cells(1).tvs)
        ' Feature types keep their four-character width, so TVS has a leading space.
        Assert.Equal({" TVS", "ETVS"}, {TVS_Cells(1).feat_type, TVS_Cells(2).feat_type})
        Dim placeFile As String = File.ReadAllText("SCIT_PF.txt")
        Assert.Contains(",0,4, 9,Meso ID: 186", placeFile)
        Assert.Contains(",0,4, 2,Meso ID: 211", placeFile)
        Assert.Contains(",0,5,7,       Type:  TVS", placeFile)
        Assert.Contains(",0,6,1,       Type: ETVS", placeFile)

        ' Reverse, Skip(4), Reverse drops the last four bytes, so the product ends on the line
        ' feed closing its table. All five cells must still be found.
        Dim endingWithItsTable() As Byte = Product("DS.p37cr").Reverse().Skip(4).Reverse().ToArray()
        Assert.Equal(10, endingWithItsTable.Last())
        RunReport(scit:=endingWithItsTable)
        Assert.Equal(5, StormTableIds().Count)
    End Sub

    <Fact>
    Public Sub DeclutterKeepsTheHighestRankedPassingCells()
        StartBehindLicence()
        FilterSettings.dbz_check = True
        FilterSettings.dbz_value = 40
        ' A declutter limit of 2 keeps the two highest-ranked cells of those passing 40 dBZ.
        iDeclutterLimit = 2
        RunReport()
        Assert.Equal({"H4", "R5"}, PassedFilter())
        ' K2's POSH of 1 outranks B7's 0, however many digits their hail sizes have.
        iDeclutterLimit = 3
        ' Each replacement keeps the same text length, so fixed column positions in the product
        ' stay valid.
        RunReport(scit:=Changed(Changed(Product("DS.p37cr"), "   UNKNOWN   ", " 1/  0/ 0.00 "), "0/  0/  0.00", "0/  0/  0.25"))
        Assert.Equal({"H4", "K2", "R5"}, PassedFilter())
    End Sub

    <Fact>
    Public Sub RangeRingIsDrawnAroundTheAlternateReferencePoint()
        StartBehindLicence()
        ConfigurationSettings.UseAltRefPoint = True
        Ref_Point_Latitude = 39.0
        Ref_Point_Longitude = -77.0
        ' With the point at 39,-77 and a range of 60, the ring's first point lies 60 nautical
        ' miles due north: 60/60 gives one degree, so latitude 40.0.
        FilterSettings.max_track_range = 60
        RunReport()
        ' The ring is the 360 lines after "Line: 1,0", starting at north.
        Dim ring() As String = File.ReadAllLines("SCIT_PF.txt").SkipWhile(Function(l) l <> "Line: 1,0").Skip(1).Take(360).ToArray()
        Dim north() As String = ring(0).Split(","c)
        Assert.Equal(40.0, CDbl(north(0)), 3)
        Assert.Equal(-77.0, CDbl(north(1)), 3)
        ' B7's bearing and range are measured from the alternate point, not from the radar.
        Assert.Equal("189/32", Forms.ScitForm.StormTableGrid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(1).Value) = "B7").Cells(2).Value)
    End Sub
End Class
