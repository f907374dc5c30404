Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Puts the program where ScitForm's Load leaves it once the licence check has passed, which
''' it never does here: a working folder with the shipped data files, the default site and its
''' towns, the cell attributes and the alarm settings. The forms are the program's own default
''' instances.
''' </summary>
Friend Module TestHost
    Friend ReadOnly StubState As String = If(Environment.GetEnvironmentVariable("SCITPRO_STUBS"), "/tmp/scitpro-stubs")
    Private ReadOnly ProgramFolder As String = Path.GetDirectoryName(GetType(ScitForm).Assembly.Location)
    Friend ReadOnly TestFolder As String = Path.GetFullPath(Path.Combine(ProgramFolder, "..", "..", ".."))

    Friend ReadOnly Property Forms As Global.ScitPro.My.MyProject.MyForms
        Get
            Return Global.ScitPro.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>A fresh working folder and the state of a fresh start behind the licence.</summary>
    Friend Sub StartBehindLicence()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "scitpro-test-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        For Each name As String In {"NexradSites.txt", "MasterCitiesList.gis", "CellAttibutes.txt", "AlarmSettings.bin"}
            File.Copy(Path.Combine(ProgramFolder, name), Path.Combine(folder, name))
        Next
        Directory.SetCurrentDirectory(folder)

        ConfigurationSettings = New Config_settings_type With {.ShowIcons = True, .ShowCone = True, .ShowLeader = True, .ShowLeaderDots = True,
            .ShowRangeRinge = True, .ShowCellID = True, .DefaultColors = True, .DisplayETA = True, .AutoStart = True, .ArcWidth = 30, .LineWidth = 1,
            .TransParent = 175, .Shading = 60, .CellIDFont = New Font("Arial", 16, FontStyle.Regular, GraphicsUnit.Pixel), .CellIDColor = Color.White}
        FilterSettings = New Filter_settings_type With {.max_track_range = 128, .filter_operation = 2}
        EmailSettings = New Email_settings_type
        FTPSettings = New Ftp_settings_type
        iDeclutterLimit = 32
        ICAO_CODE = "KLWX"
        GetNEXRADData()
        Dim site As Nexrad_db_type = NEXRAD_DB.First(Function(s) s.ICAO_CODE = ICAO_CODE)
        RDR_LATITUDE = site.latitude
        RDR_LONGITUDE = site.longitude
        RadarSiteStatus = 0
        ReadCellAttribFile()
        AlarmSettings = ReadAlarmFile()
        ReLocateRadarSite(ICAO_CODE)
        Array.Clear(MESO_Cells, 0, MESO_Cells.Length)
        IsActivity = 0
        LastMESODataReportTime = 0
        bEmailSent = False
        CellBeingTracked = Nothing
        Forms.FilterForm.CellIDCheckBox.Checked = False
    End Sub

    ''' <summary>One tick of ScitForm's Timer1, through the handler that the timer raises.</summary>
    Friend Sub TickTimer()
        Raise(Forms.ScitForm.Timer1, "OnTick", EventArgs.Empty)
    End Sub

    ''' <summary>Raises a control's event as a user's action does, through its protected On method.</summary>
    Friend Sub Raise(control As Object, method As String, args As EventArgs)
        control.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {args.GetType()}, Nothing).Invoke(control, {args})
    End Sub

    ''' <summary>A report as GetSCITFilesFromServer processes it, from products the test writes.</summary>
    Friend Sub RunReport(Optional scit As Byte() = Nothing, Optional meso As Byte() = Nothing, Optional tvs As Byte() = Nothing)
        File.WriteAllBytes("meso.last", If(meso, Product("DS.141md")))
        ProcessMESO()
        File.WriteAllBytes("tvs.last", If(tvs, Product("DS.61tvs")))
        ProcessTVS()
        File.WriteAllBytes("scit.last", If(scit, Product("DS.p37cr")))
        ProcessSCIT()
        LastSCITDataReportTime = SCITDataReportTime
    End Sub

    ''' <summary>The stand-in's product, as the program downloads it.</summary>
    Friend Function Product(name As String) As Byte()
        Return File.ReadAllBytes(Path.Combine(TestFolder, "..", "..", "stubs", "noaa", "SL.us008001", "DF.of", "DC.radar", name, "SI.klwx", "sn.last"))
    End Function

    ''' <summary>A product with a piece of its text replaced by one of the same length.</summary>
    Friend Function Changed(data As Byte(), oldText As String, newText As String) As Byte()
        Dim latin1 As System.Text.Encoding = System.Text.Encoding.GetEncoding(28591)
        Dim text As String = latin1.GetString(data)
        Assert.Contains(oldText, text)
        Return latin1.GetBytes(text.Replace(oldText, newText))
    End Function

    Friend Function StormTableIds() As List(Of String)
        Return Forms.ScitForm.StormTableGrid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(1).Value)).ToList()
    End Function

    Friend Function PassedFilter() As List(Of String)
        Return Forms.ScitForm.StormTableGrid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow AndAlso CStr(r.Cells(0).Value) = "True").Select(Function(r) CStr(r.Cells(1).Value)).OrderBy(Function(id) id).ToList()
    End Function

    ''' <summary>Closes the modal dialog that the next action opens; the box says whether one came.</summary>
    Friend Function CloseNextDialog() As Runtime.CompilerServices.StrongBox(Of Boolean)
        Dim shown As New Runtime.CompilerServices.StrongBox(Of Boolean)
        AnswerDialog(Sub(f)
                         shown.Value = True
                         f.Close()
                     End Sub)
        Return shown
    End Function

    ''' <summary>Answers the modal dialog that the next action opens, once it is shown.</summary>
    Friend Sub AnswerDialog(answer As Action(Of Form))
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal)
                               If dialog IsNot Nothing Then
                                   t.Stop()
                                   answer(dialog)
                               End If
                           End Sub
        t.Start()
    End Sub
End Module
