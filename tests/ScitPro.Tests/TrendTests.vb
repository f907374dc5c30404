Imports System.Windows.Forms.DataVisualization.Charting

''' <summary>
''' Tests that double-clicking a storm table cell opens its cell trend, meso trend and ETA windows,
''' and that the trend window closes once that cell leaves the data. Each test starts behind the
''' licence, runs reports on stored products changed by text substitution, and then reads the forms
''' held in Forms.
''' </summary>
Public Class TrendTests

    ''' <summary>A double-click on the cell's ID, through the event that a double-click raises under Mono.</summary>
    Private Shared Sub DoubleClickCell(id As String)
        Dim grid As DataGridView = Forms.ScitForm.StormTableGrid
        ' Matches the ID against column 1; First throws if no row carries it.
        Dim row As Integer = grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(1).Value) = id).Index
        Raise(grid, "OnCellDoubleClick", New DataGridViewCellEventArgs(1, row))
    End Sub

    <Fact>
    Public Sub DoubleClickOnACellWithAMesoShowsItsTrendsAndETA()
        StartBehindLicence()
        FilterSettings.tvs_check = True
        RunReport()
        Threading.Thread.Sleep(1100)
        ' The second report moves both product times on five minutes and changes R5's pair 55/63
        ' to 57/65, so each trend gets a second point.
        RunReport(scit:=Changed(Changed(Product("DS.p37cr"), "151432", "151437"), "   55    63  14.2", "   57    65  14.2"),
                  meso:=Changed(Product("DS.141md"), "TIME: 14:32", "TIME: 14:37"))

        DoubleClickCell("R5")

        Dim cellTable As DataTable = CType(Forms.CellTrendForm.CellTrendChart.DataSource, DataTable)
        ' Rows follow report order, so DBZ goes 63 then 65 and VIL goes 55 then 57, while tops
        ' stay at 42.
        Assert.Equal({63, 65}, cellTable.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("DBZ"))))
        Assert.Equal({55, 57}, cellTable.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("VIL"))))
        Assert.Equal({42, 42}, cellTable.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("Tops"))))
        Assert.Equal({"DBZ", "VIL", "Tops"}, Forms.CellTrendForm.CellTrendChart.Series.Select(Function(s) s.YValueMembers))
        Assert.True(Forms.CellTrendForm.Visible)

        Dim meso As Series = Forms.MesoTrendForm.MesoTrendChart.Series.Single()
        Assert.Equal(SeriesChartType.RangeColumn, meso.ChartType)
        Assert.Equal(2, meso.Points.Count)
        Assert.All(meso.Points, Sub(p) Assert.Equal({1.0, 10.5}, p.YValues))
        Dim times = MESO_TRENDS.Where(Function(m) m.cell_id = "R5").Select(Function(m) m.cell_time).ToList()
        ' One meso entry per report, each at its own time.
        Assert.Equal(2, times.Distinct().Count())

        Assert.True(Forms.ETAForm.Visible)
        ' The second field of each item, split on five spaces, is the place name.
        Assert.Equal({"Herndon", "Reston", "Sterling"}, Forms.ETAForm.ETAList.Items.Cast(Of String)().Select(Function(i) i.Split({"     "}, StringSplitOptions.None)(1).Trim()).OrderBy(Function(t) t))
        Raise(Forms.ETAForm.ETAList, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.C))
        ' Ctrl+C copies one line per ETA item.
        Assert.Equal(3, Clipboard.GetText().Split({Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries).Length)
        Forms.CellTrendForm.Hide()
        Forms.MesoTrendForm.Hide()
        Forms.ETAForm.Hide()
    End Sub

    <Fact>
    Public Sub TrendWindowClosesWhenItsCellLeavesTheData()
        StartBehindLicence()
        RunReport()
        DoubleClickCell("R5")
        Assert.True(Forms.CellTrendForm.Visible)

        ' Spaces of the same length blank R5's line, so the rest of the product keeps its byte
        ' positions.
        Dim withoutR5 As Byte() = Changed(Product("DS.p37cr"), "R5    260/ 20   TVS     7      60/ 90/  1.75", New String(" "c, 44))
        RunReport(scit:=Changed(withoutR5, "151432", "151437"))
        Assert.Equal(4, StormTableIds().Count)

        ' Losing R5 hides the window and clears the tracked cell.
        Assert.False(Forms.CellTrendForm.Visible)
        Assert.Null(CellBeingTracked)
        Forms.MesoTrendForm.Hide()
        Forms.ETAForm.Hide()
    End Sub
End Class
