''' <summary>
''' Drives the filter and configuration windows as a user would, then checks the globals, the
''' settings files and the main storm table. ApplyFilter resets the filter window to a known base,
''' lets a test tick its boxes and applies them. It then runs one report from the shipped products,
''' so the table's first column shows which cells passed. Further tests cover the quick-select
''' buttons, saving and loading a filter file and choosing a site from the NEXRAD list. They also
''' cover the alternate reference point, windows that hide on a user close, settings written at exit
''' and town names that hold a comma.
''' </summary>
Public Class FilterAndConfigurationTests

    ''' <summary>
    ''' Clears every box, sets the range to 128, turns CPA and Cell ID off and picks OR, so each
    ''' call differs only in what setUp changes. Button2 applies the filter, and the passing IDs
    ''' come back sorted.
    ''' </summary>
    Private Shared Function ApplyFilter(setUp As Action(Of FilterForm)) As List(Of String)
        Dim window As FilterForm = Forms.FilterForm
        window.Show()
        window.CLEARALLButton.PerformClick()
        window.MaxRangeTextBox.Text = "128"
        window.CPACheckBox.Checked = False
        window.ORRadioButton.Checked = True
        window.CellIDCheckBox.Checked = False
        setUp(window)
        window.Button2.PerformClick()
        window.Hide()
        RunReport()
        Return PassedFilter()
    End Function

    <Fact>
    Public Sub FilterWindowAppliesAndOrCpaRangeAndCellId()
        StartBehindLicence()
        ' With OR, a cell passes by a TVS or by its hail against the 0.75 value; H4 and R5 pass.
        Assert.Equal({"H4", "R5"}, ApplyFilter(Sub(w)
                                                   w.TVSCheck.Checked = True
                                                   w.HAILCheck.Checked = True
                                                   w.FilterValuesHAILText.Text = "0.75"
                                               End Sub))
        ' An active filter is expected to show FILTERS in the third status label, padded, hence
        ' the Trim.
        Assert.Equal("FILTERS", Forms.ScitForm.ToolStripStatusLabel3.Text.Trim())
        ' AND narrows the same two conditions to R5 alone, the only cell meeting both.
        Assert.Equal({"R5"}, ApplyFilter(Sub(w)
                                             w.TVSCheck.Checked = True
                                             w.HAILCheck.Checked = True
                                             w.FilterValuesHAILText.Text = "0.75"
                                             w.AndRadioButton.Checked = True
                                         End Sub))
        ' Of the cells passing the 40 dBZ value, the CPA limit of 5 keeps only R5.
        Assert.Equal({"R5"}, ApplyFilter(Sub(w)
                                             w.DBZCheck.Checked = True
                                             w.FilterValuesDBZText.Text = "40"
                                             w.CPACheckBox.Checked = True
                                             w.CPATextBox.Text = "5"
                                         End Sub))
        ' With CPA off and the range cut to 50, B7 and R5 are the cells that pass the same dBZ
        ' value.
        Assert.Equal({"B7", "R5"}, ApplyFilter(Sub(w)
                                                   w.DBZCheck.Checked = True
                                                   w.FilterValuesDBZText.Text = "40"
                                                   w.MaxRangeTextBox.Text = "50"
                                               End Sub))
        ' Raise calls the protected OnKeyPress as a real Enter keystroke would. Enter upper-cases
        ' the typed IDs, and the Cell ID filter then passes just those cells.
        Assert.Equal({"H4", "K2"}, ApplyFilter(Sub(w)
                                                   w.CellIDCheckBox.Checked = True
                                                   w.CellIDTextBox.Text = "h4 k2"
                                                   Raise(w.CellIDTextBox, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
                                                   Assert.Equal("H4 K2", w.CellIDTextBox.Text)
                                               End Sub))
    End Sub

    <Fact>
    Public Sub QuickButtonsSetTheBoxesAsTheirCodeSays()
        StartBehindLicence()
        Dim window As FilterForm = Forms.FilterForm
        window.Show()
        ' SELECTALL comes first, so SEVERE must clear the boxes it does not want, not merely tick
        ' its own.
        window.SELECTALLButton.PerformClick()
        window.SEVEREButton.PerformClick()
        ' Names are sorted so the comparison does not depend on the order of the controls.
        Dim ticked = window.GroupBox4.Controls.OfType(Of CheckBox)().Where(Function(c) c.Checked).Select(Function(c) c.Name).OrderBy(Function(n) n)
        Assert.Equal({"GUSTCheck", "HAILCheck", "TVSCheck"}, ticked)
        ' SEVERE is expected to set hail to 1.0, gust to 58 and the dBZ value to 0.
        Assert.Equal({"1.0", "58", "0"}, {window.FilterValuesHAILText.Text, window.FilterValuesGUSTText.Text, window.FilterValuesDBZText.Text})
        window.MESOOnlyButton.PerformClick()
        Assert.Equal({"MESOCheck"}, window.GroupBox4.Controls.OfType(Of CheckBox)().Where(Function(c) c.Checked).Select(Function(c) c.Name))
        window.Hide()
    End Sub

    <Fact>
    Public Sub FilterFileSavedIsLoadedBack()
        StartBehindLicence()
        ' The full path is used because ConfigurationSettings.FilterFileName is expected to hold
        ' the full path after saving.
        Dim fileName As String = Path.GetFullPath("storms.fil")
        Dim window As FilterForm = Forms.FilterForm
        window.Show()
        window.TVSOnlyButton.PerformClick()
        window.MaxRangeTextBox.Text = "90"
        window.AndRadioButton.Checked = True
        window.Declutter10RadioButton.Checked = True
        window.SaveFileDialog1.FileName = fileName
        ' The timer presses the accept button of the first modal form that Save opens, keeping the
        ' file name set above.
        AnswerDialog(Sub(f) f.AcceptButton.PerformClick())
        window.SaveButton.PerformClick()
        ' This holds what Save left, for comparison after the reload.
        Dim saved As Filter_settings_type = FilterSettings
        Assert.Equal(fileName, ConfigurationSettings.FilterFileName)

        ' The settings are reset, so only Button1's load can bring the values back.
        FilterSettings = New Filter_settings_type
        window.OpenFileDialog1.FileName = fileName
        AnswerDialog(Sub(f) f.AcceptButton.PerformClick())
        window.Button1.PerformClick()
        window.Hide()
        Assert.Equal(saved, FilterSettings)
        ' The AND choice reads back as filter_operation 1, and the declutter choice reads back as
        ' clutter_limit 10.
        Assert.Equal({90, 1, 10}, {FilterSettings.max_track_range, FilterSettings.filter_operation, FilterSettings.clutter_limit})
        Assert.True(FilterSettings.tvs_check)
    End Sub

    <Fact>
    Public Sub NexradListSortsShowsASiteAndSelectRelocates()
        StartBehindLicence()
        ' A report is run first, so the storm table has rows that the site change must clear.
        RunReport()
        Dim window As ConfigurationForm = Forms.ConfigurationForm
        window.Show()
        ' Clicking header column 1 sorts by state, with DE first; column 0 then sorts by ICAO,
        ' with KAKQ first.
        Raise(window.NEXRADGridView, "OnColumnHeaderMouseClick", New DataGridViewCellMouseEventArgs(1, -1, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)))
        Assert.Equal("DE", window.NEXRADGridView.Rows(0).Cells(1).Value)
        Raise(window.NEXRADGridView, "OnColumnHeaderMouseClick", New DataGridViewCellMouseEventArgs(0, -1, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)))
        Assert.Equal("KAKQ", window.NEXRADGridView.Rows(0).Cells(0).Value)
        ' The row is found by its ICAO because sorting has reordered the rows.
        Dim row As Integer = window.NEXRADGridView.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(0).Value) = "KTLX").Index
        Raise(window.NEXRADGridView, "OnCellContentClick", New DataGridViewCellEventArgs(0, row))
        Assert.Equal("OKLAHOMA CITY, OK", window.CityLabel.Text)

        ' Button1 commits the site and its latitude, and rewrites cities.gis with only the new
        ' site's towns. It also empties the storm table and resets the trend index.
        window.Button1.PerformClick()
        window.Hide()
        Assert.Equal("KTLX", ConfigurationSettings.ICAO)
        Assert.Equal(35.33306, RDR_LATITUDE, 5)
        Dim towns() As String = File.ReadAllLines("cities.gis").Select(Function(l) l.Split(","c)(0)).ToArray()
        Assert.Equal({"Moore", "Norman", "Oklahoma City"}, towns.OrderBy(Function(t) t))
        Assert.Empty(StormTableIds())
        Assert.Equal(0, CellTrendIndex)
    End Sub

    <Fact>
    Public Sub AlternateReferencePointIsCommittedWithEnterAndRefusedWhileZero()
        StartBehindLicence()
        Dim window As ConfigurationForm = Forms.ConfigurationForm
        window.Show()
        ' Ticking the box while the point is still zero is refused, and the box unticks itself.
        window.UseAltRefPointCheckBox.Checked = True
        Assert.False(window.UseAltRefPointCheckBox.Checked)
        window.AltRefLatitudeTextBox.Text = "39.5"
        Raise(window.AltRefLatitudeTextBox, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
        window.AltRefLongitudeTextBox.Text = "-77.25"
        ' The longitude is typed but not yet committed with Enter, so the tick is still refused
        ' and UseAltRefPoint stays off.
        window.UseAltRefPointCheckBox.Checked = True
        Assert.False(ConfigurationSettings.UseAltRefPoint)
        Raise(window.AltRefLongitudeTextBox, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
        window.UseAltRefPointCheckBox.Checked = True
        ' Text that is not a plain number is also sent with Enter, yet the point keeps the values
        ' committed before.
        window.AltRefLatitudeTextBox.Text = "39,5 N"
        Raise(window.AltRefLatitudeTextBox, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
        window.AltRefLongitudeTextBox.Text = "W"
        Raise(window.AltRefLongitudeTextBox, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
        window.Hide()
        Assert.True(ConfigurationSettings.UseAltRefPoint)
        Assert.Equal({39.5, -77.25}, {Ref_Point_Latitude, Ref_Point_Longitude})
    End Sub

    <Fact>
    Public Sub WindowsThatTheUserClosesOnlyHideYetLetTheSystemCloseThem()
        ' Each of these windows cancels a user's close so that it only hides, but lets a shutdown
        ' close go through.
        For Each window As Form In {Forms.FilterForm, Forms.AlarmForm, Forms.StatusForm, Forms.CellAttributeForm, Forms.FTPForm, Forms.MessageForm}
            Dim byUser As New FormClosingEventArgs(CloseReason.UserClosing, False)
            Raise(window, "OnFormClosing", byUser)
            Dim bySystem As New FormClosingEventArgs(CloseReason.WindowsShutDown, False)
            Raise(window, "OnFormClosing", bySystem)
            Assert.Equal({True, False}, {byUser.Cancel, bySystem.Cancel})
        Next
    End Sub

    <Fact>
    Public Sub SettingsWrittenAtExitAreReadBack()
        StartBehindLicence()
        Dim window As ConfigurationForm = Forms.ConfigurationForm
        window.Show()
        window.ConfirmExitCheckBox.Checked = True
        window.ShowConeCheckBox.Checked = False
        window.Hide()
        ' The font and colours are set directly to check that they round-trip through the file by
        ' value.
        ConfigurationSettings.CellIDFont = New Font("DejaVu Sans", 12, FontStyle.Bold)
        ConfigurationSettings.CellIDColor = Color.Yellow
        ConfigurationSettings.WedgeColor = Color.FromArgb(10, 20, 30)
        WriteConfigFile(ConfigurationSettings)

        Dim read As Config_settings_type = ReadConfigFile()
        ' The ICAO stays at the default site that StartBehindLicence sets.
        Assert.Equal("KLWX", read.ICAO)
        Assert.True(read.bConfirnOnExit)
        Assert.False(read.ShowCone)
        Assert.Equal(ConfigurationSettings.CellIDFont, read.CellIDFont)
        Assert.Equal(Color.Yellow, read.CellIDColor)
        Assert.Equal(Color.FromArgb(10, 20, 30), read.WedgeColor)
    End Sub

    <Fact>
    Public Sub TestMenuPrintsTheTownsWhoseNameHoldsAComma()
        StartBehindLicence()
        ' The list is pipe-separated with the town name last, and only the second town's name
        ' holds a comma.
        File.WriteAllLines("MasterCitiesList.gis", {"1|VA|Populated Place|Loudoun|US|39.0062|-77.4286|Sterling", "2|DC|Populated Place|District|US|38.9072|-77.0369|Washington, D.C."})
        Dim output As New StringWriter()
        Dim console As TextWriter = System.Console.Out
        ' Output is captured for the click only, and restored in Finally so that a failure cannot
        ' leave later tests writing into this buffer.
        System.Console.SetOut(output)
        Try
            Raise(Forms.ScitForm.TestToolStripMenuItem, "OnClick", EventArgs.Empty)
        Finally
            System.Console.SetOut(console)
        End Try
        ' The menu is expected to print just the comma-holding name, followed by a closing line.
        Assert.Equal({"Washington, D.C.", "Done Test...."}, output.ToString().Split({Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries))
    End Sub
End Class
