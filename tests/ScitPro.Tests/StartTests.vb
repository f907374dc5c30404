Public Class StartTests

    ''' <summary>
    ''' The program in an application domain of its own, so that its globals hold what a new process
    ''' gives them, and not what the other tests left.
    ''' </summary>
    Public Class FreshStart
        Inherits MarshalByRefObject

        ''' <summary>Ticks Timer1 from a fresh start; returns the elapsed time of each tick and the cells then in the table.</summary>
        Public Function TickUntilTheFirstReport() As String()
            StartBehindLicence()
            Dim elapsed As New List(Of String)
            For tick As Integer = 1 To 6
                If tick = 2 Then Threading.Thread.Sleep(1000)
                TickTimer()
                elapsed.Add(Forms.StatusForm.ElapsedTime.Text)
            Next
            Return elapsed.Concat(StormTableIds()).ToArray()
        End Function
    End Class

    <Fact>
    Public Sub StartFindsTheDefaultSiteAndTheTownsInRange()
        StartBehindLicence()

        Assert.Equal("STERLING, VA", ICAO_CITY)
        Assert.Equal(38.97628, RDR_LATITUDE, 5)
        Assert.Equal(-77.48751, RDR_LONGITUDE, 5)
        Dim towns() As String = File.ReadAllLines("cities.gis").Select(Function(l) l.Split(","c)(0)).ToArray()
        Assert.Contains("Leesburg", towns)
        Assert.Contains("Washington", towns)
        Assert.DoesNotContain("Oklahoma City", towns)
    End Sub

    <Fact>
    Public Sub TimerCountsTheElapsedTimeFromTheStartUntilTheFirstReport()
        Dim domain As AppDomain = AppDomain.CreateDomain("fresh start", Nothing, AppDomain.CurrentDomain.SetupInformation)
        Try
            Dim start As FreshStart = CType(domain.CreateInstanceAndUnwrap(GetType(FreshStart).Assembly.FullName, GetType(FreshStart).FullName), FreshStart)
            Dim result() As String = start.TickUntilTheFirstReport()

            ' The start leaves five ticks short of DATA_RETRY_TIME; the sixth fetches the report.
            Assert.InRange(CInt(result(0)), 0, 1)
            Assert.InRange(CInt(result(1)), CInt(result(0)) + 1, 5)
            Assert.Equal({"0", "R5", "H4", "Q9", "K2", "B7"}, result.Skip(5))
        Finally
            AppDomain.Unload(domain)
        End Try
    End Sub
End Class
