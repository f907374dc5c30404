Public Class StartTests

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
End Class
