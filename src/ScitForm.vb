' Runs the main window of the storm-cell tracker. On load it reads the saved settings files and
' loops on a license prompt until an order validates. It then resolves the radar site from the
' NEXRAD table and starts Timer1. On each tick it refreshes the license upload and radar status on
' 300-second throttles. When the last SCIT report is stale and the site status is 2, it downloads
' the MESO, TVS and SCIT products by FTP and hands each file to its processing routine.
' bDataDownloadActive is raised around every download so that the closing handler can wait for it.
' A double-click on a cell ID sets CellBeingTracked, which the chart routines read to build their
' DataTables. Option Compare Text makes every string comparison here case-insensitive, including
' site codes, process names and cell IDs.
Option Compare Text

Public Class ScitForm

    ''' <summary>
    ''' Runs once at startup, in a fixed order. Settings are read before the license loop uses the
    ''' stored name and order number. The license must validate before the form is made visible. The
    ''' radar site and filters are resolved before Timer1 starts polling.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim PromptForConfiguration As Boolean = True
        Dim ValidLicense As Boolean = False

        ' The build date comes from the executable file's creation time on disk, converted to UTC,
        ' not from a value built into the program.
        SoftwareBuildDate = System.IO.File.GetCreationTime(Application.ExecutablePath).ToUniversalTime()
        SoftwareVersion = Application.ProductVersion
        Me.Text = "SCIT PRO Version " & SoftwareVersion
        ' Whether the settings file exists decides if this is a first run. Without it,
        ' PromptForConfiguration stays True and the configuration screen opens later with the defaults
        ' below.
        If System.IO.File.Exists("SCITSettings.bin") Then
            ConfigurationSettings = ReadConfigFile()
            PromptForConfiguration = False
        End If

        Dim DefaultCellIDFont As New Font("Arial", 16, FontStyle.Regular, GraphicsUnit.Pixel)
        ' When the settings carry no font, including a first run with no settings file, the cell
        ' ID labels fall back to 16-pixel Arial in white.
        If IsNothing(ConfigurationSettings.CellIDFont) = True Then
            ConfigurationSettings.CellIDFont = DefaultCellIDFont
            ConfigurationSettings.CellIDColor = Color.White
        End If
        LicensedUserName = ConfigurationSettings.LicensedUserName
        LicensedOrderNumber = ConfigurationSettings.LicensedOrderNumber
        Me.TopMost = ConfigurationSettings.bKeepOnTop
        ' Loops until ValidateOrder succeeds. On the first pass, stored credentials skip the
        ' dialog. After a failed validation both values are cleared, so every later pass shows the
        ' dialog again. The only other exits end the process.
        While (ValidLicense = False)
            Dim DialogResult As DialogResult
            ' VB string equality treats an empty string as equal to Nothing, so blank stored
            ' values count as missing. Because Or is used, either value missing brings up the
            ' dialog.
            If (LicensedUserName = Nothing Or LicensedOrderNumber = Nothing) Then
                DialogResult = LicenseKey.ShowDialog()
                If (DialogResult = Windows.Forms.DialogResult.Cancel) Then
                    ' End right after Close terminates the process at once, so none of the setup
                    ' below runs.
                    Me.Close()
                    End
                End If
            Else
                ' Treating stored credentials as an OK result sends them through the same
                ' validation path as freshly entered ones.
                DialogResult = Windows.Forms.DialogResult.OK
            End If
            If (DialogResult = Windows.Forms.DialogResult.OK) Then
                ' The alert is shown and refreshed before the call so its message is painted while
                ' ValidateOrder runs on this thread.
                AlertForm.AlertLabel.Text = "VALIDATING ORDER..."
                AlertForm.Visible = True
                AlertForm.Refresh()
                ValidLicense = ValidateOrder()
                AlertForm.Visible = False
                AlertForm.AlertLabel.Text = Nothing
                If (ValidLicense = True) Then
                    ConfigurationSettings.LicensedUserName = LicensedUserName
                    ConfigurationSettings.LicensedOrderNumber = LicensedOrderNumber
                    UserLicenseInfo = "This Product is Licensed to " & ConfigurationSettings.LicensedUserName
                    ' A validated order still ends the program when CheckActiveLicensesRunning
                    ' returns False.
                    If (CheckActiveLicensesRunning() = True) Then
                        Exit While
                    Else
                        Me.Close()
                        End
                    End If
                Else
                    ' Clearing both values forces the dialog branch on the next pass instead of
                    ' re-validating the rejected credentials.
                    LicensedUserName = Nothing
                    LicensedOrderNumber = Nothing

                End If
            End If
        End While
        Me.Visible = True

        If System.IO.File.Exists("FTPSettings.bin") Then
            FTPSettings = ReadFTPFile()
        End If

        ' SCIT_PF.txt is deleted here and again on closing, so each run starts without a copy left
        ' from an earlier one.
        If System.IO.File.Exists("SCIT_PF.txt") Then
            System.IO.File.Delete("SCIT_PF.txt")
        End If

        ICAO_CODE = ConfigurationSettings.ICAO
        If ICAO_CODE = Nothing Then ICAO_CODE = "KLWX"

        GetNEXRADData()

        ' Scans indices 0 through UBound - 1 of the table filled by GetNEXRADData and stops at the
        ' first match. Because the match is case-insensitive, the next line replaces the
        ' configured code with the table's own spelling. With no match, the city and radar
        ' coordinates are not set here.
        For x As Integer = 0 To UBound(NEXRAD_DB) - 1
            If NEXRAD_DB(x).ICAO_CODE = ICAO_CODE Then
                ICAO_CODE = NEXRAD_DB(x).ICAO_CODE
                ICAO_CITY = NEXRAD_DB(x).city_name.TrimEnd & ", " & NEXRAD_DB(x).state.TrimEnd
                RDR_LATITUDE = NEXRAD_DB(x).latitude
                RDR_LONGITUDE = NEXRAD_DB(x).longitude
                Exit For
            End If
        Next

        Ref_Point_Latitude = ConfigurationSettings.AltRefLatitude
        Ref_Point_Longitude = ConfigurationSettings.AltRefLongitude

        ' Previous and current site status both start at 1, so they compare equal before any
        ' status message is read.
        PreviousRadarSiteStatus = 1
        CurrentRadarSiteStatus = 1

        If System.IO.File.Exists("CellAttibutes.txt") Then
            ReadCellAttribFile()
        End If

        If System.IO.File.Exists("EmailSettings.bin") Then
            EmailSettings = ReadEmailFile()
        End If

        If System.IO.File.Exists(ConfigurationSettings.FilterFileName) Then
            FilterSettings = ReadFilterFile(ConfigurationSettings.FilterFileName)
        End If

        ' A zero in any of these fields counts as unset, whether no filter file exists or the file
        ' stored zero. Each is replaced by a default: track range 128, filter operation 2, clutter
        ' limit 32.
        If FilterSettings.max_track_range = 0 Then FilterSettings.max_track_range = 128
        If FilterSettings.filter_operation = 0 Then FilterSettings.filter_operation = 2 'and conditions
        If FilterSettings.clutter_limit = 0 Then FilterSettings.clutter_limit = 32 'all cells

        ' Copied after the default above, so iDeclutterLimit is never left at zero by this load.
        iDeclutterLimit = FilterSettings.clutter_limit

        TimeElapsedSinceLastProcess = 0
        PopulateNexradCities()
        ' Unlike the other settings, alarm settings are read without checking for a file.
        ' AlarmFilterCheck runs only once both alarm and filter settings are in place.
        AlarmSettings = ReadAlarmFile()
        AlarmFilterCheck()

        If ConfigurationSettings.StartMinimized = True Then WindowState = FormWindowState.Minimized
        ResetToZero()

        Timer1.Enabled = True
        ' On a first run, display defaults are written into ConfigurationSettings and the
        ' configuration form opens with Show rather than as a dialog, so loading finishes while it
        ' is open. Setting AutoStart to True is what enables the periodic downloads in
        ' Timer1_Tick.
        If PromptForConfiguration = True Then
            PlayAlerts("Welcome to the storm cell identification and tracking processor")
            MsgBox("SCIT PRO has not yet been configured." & vbCrLf & "You will now be sent to the CONFIRGURATION screen.",, "SCIT PRO CONFIGURATION")
            ConfigurationSettings.AutoSizeWindow = True
            ConfigurationSettings.UpdateLocation = True
            ConfigurationSettings.DisplayETA = True
            ConfigurationSettings.ShowCellID = True
            ConfigurationSettings.ShowCone = True
            ConfigurationSettings.ShowInfoPopup = True
            ConfigurationSettings.ShowIcons = True
            ConfigurationSettings.DefaultColors = True
            ConfigurationSettings.ShowLeader = True
            ConfigurationSettings.ShowLeaderDots = True
            ConfigurationSettings.ShowRangeRinge = True
            ConfigurationSettings.ArcWidth = 30
            ConfigurationSettings.LineWidth = 1
            ConfigurationSettings.TransParent = 175
            ConfigurationSettings.Shading = 60
            ConfigurationSettings.bKeepOnTop = False
            ConfigurationSettings.bConfirnOnExit = False
            ConfigurationSettings.strImageSavePath = System.AppDomain.CurrentDomain.BaseDirectory
            ' TopMost was already applied from the stored value, and is applied again because
            ' bKeepOnTop was just forced to False.
            Me.TopMost = ConfigurationSettings.bKeepOnTop
            ConfigurationSettings.AutoStart = True
            ConfigurationForm.Show()
        End If
        ' IsNot compares references, so the default font is disposed only when the settings did
        ' not adopt that object.
        If ConfigurationSettings.CellIDFont IsNot DefaultCellIDFont Then DefaultCellIDFont.Dispose()
    End Sub

    ''' <summary>
    ''' Updates the active-cell count and the UTC clock on every tick. The license upload runs only
    ''' when a license file number is set. The radar status check, the stale-data decision and the
    ''' auto-locate check run only when AutoStart is on.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim sReportString As String
        Dim sFilePath As String
        Dim sURL As String
        Dim iPrevReportTime As Integer
        Dim iTimeDifference As Integer
        ' Seconds since midnight UTC. For example, 14:30:15 gives 14*3600 + 30*60 + 15 = 52215.
        Dim ScitSecsSinceMidnightUTC As Integer = DateTime.Now.ToUniversalTime.Hour * 3600 + DateTime.Now.ToUniversalTime.Minute * 60 + DateTime.Now.ToUniversalTime.Second
        Dim iTimeSinceLastUpdate As TimeSpan
        Dim tStartTime As DateTime = Now

        If ConfigurationSettings.CurrentLicenseFileNumberInUse <> Nothing Then
            ' The 300-second throttles compare the time of day in seconds with the value stored at
            ' the last run. Math.Abs lets the check also fire after midnight, when the time of day
            ' falls below the stored value; for example, a stored 86390 and a current 10 differ by
            ' 86380.
            If Math.Abs(tStartTime.TimeOfDay.TotalSeconds - TimeElapsedSinceLastLicenseFileUpload) > 300 Then
                UploadUserLicense(ConfigurationSettings.CurrentLicenseFileNumberInUse)
                TimeElapsedSinceLastLicenseFileUpload = tStartTime.TimeOfDay.TotalSeconds
            End If
        End If
        If ConfigurationSettings.AutoStart = True Then
            If Math.Abs(tStartTime.TimeOfDay.TotalSeconds - TimeElapsedSinceLastRadarStatusCheck) > 300 Then
                ToolStripStatusLabel2.Text = "Retrieving Radar Status..."
                Me.Refresh()
                ' Set before the download and cleared in Finally even when an exception escapes,
                ' because ScitForm_Closing waits for this flag to be False before ending the
                ' process.
                bDataDownloadActive = True
                Try
                    ' The check time is stored before the download, so a failed status fetch is
                    ' not retried until the next 300-second window.
                    TimeElapsedSinceLastRadarStatusCheck = tStartTime.TimeOfDay.TotalSeconds
                    sURL = "ftp://tgftp.nws.noaa.gov/SL.us008001/DF.of/DC.radar/DS.p2gsm/SI." & LCase(ICAO_CODE) & "/sn.last"
                    sFilePath = "nexrad_status.last"
                    ' Deleting the old local copy first means a failed download cannot leave a
                    ' stale status file for the next read.
                    If System.IO.File.Exists(sFilePath) Then System.IO.File.Delete(sFilePath)
                    If FTPDownload(sURL, sFilePath) = True Then
                        RadarSiteStatus = StatusForm.ProcessRadarStatusMsg
                        StatusForm.RadarStatusCounter.Text = CStr(Val(StatusForm.RadarStatusCounter.Text) + 1)
                    End If
                    ToolStripStatusLabel2.Text = Nothing
                    GC.Collect()
                Finally
                    bDataDownloadActive = False
                End Try
            End If
            ' The report time is padded to six digits, and characters 3-4 and 5-6 are read as
            ' hours and minutes; the first two are ignored. For example, 251430 gives 14 h 30 min
            ' = 52200 seconds. With no report yet, the previous time is 0, which counts as
            ' midnight.
            If SCITDataReportTime <> Nothing Then
                sReportString = SCITDataReportTime.ToString("D6")
                iPrevReportTime = CInt(Mid(sReportString, 3, 2)) * 3600 + CInt(Mid(sReportString, 5, 2)) * 60
            Else
                iPrevReportTime = 0
            End If

            ' A report time later than now is taken as belonging to the previous UTC day, so a day
            ' is added. For example, a report at 85800 (23:50) and now at 300 (00:05) give 300 +
            ' 86400 - 85800 = 900 seconds.
            If iPrevReportTime > ScitSecsSinceMidnightUTC Then
                iTimeDifference = Math.Abs(ScitSecsSinceMidnightUTC + 86400 - iPrevReportTime)
            Else
                iTimeDifference = Math.Abs(ScitSecsSinceMidnightUTC - iPrevReportTime)
            End If

            ' Fetches only when all three hold: the last report is at least two radar update
            ' intervals old, the site status is 2, and at least DATA_RETRY_TIME ticks have passed
            ' since the last SCIT file was processed. And does not short-circuit, so all three are
            ' evaluated.
            If iTimeDifference >= RadarUpdateRateInSeconds * 2 And RadarSiteStatus = 2 And TimeElapsedSinceLastProcess >= DATA_RETRY_TIME Then
                GetSCITFilesFromServer()
            Else
                TimeElapsedSinceLastProcess = TimeElapsedSinceLastProcess + 1
                ' The elapsed-time span is computed only on this branch. On a tick that fetches,
                ' it stays zero, so the status form shows 0 for that tick.
                iTimeSinceLastUpdate = Now.Subtract(TimeSinceLastUpdate)
            End If
            StatusForm.ElapsedTime.Text = CInt(iTimeSinceLastUpdate.TotalSeconds).ToString
            ' CheckAutoLocate has its own 15-second throttle, so calling it on every tick scans
            ' processes at most once per 15 seconds.
            CheckAutoLocate()
        End If

        ToolStripStatusLabel2.Text = "ACTIVE CELLS - " & Counter_Cells.ToString

        ToolStripStatusLabel5.Text = "Time: " + DateTime.Now.ToUniversalTime.ToString("HH:mm") & " UTC"

    End Sub
    ''' <summary>
    ''' Fetches three products in a fixed order: MESO, TVS, then SCIT. Each local file is deleted
    ''' first and processed only if a fresh download now exists. Only the SCIT step updates the
    ''' tracking timers and counters.
    ''' </summary>
    Private Sub GetSCITFilesFromServer()
        ToolStripStatusLabel4.Text = Nothing

        Dim sFilePath As String
        Dim sURL As String
        bDataDownloadActive = True
        Try
            ToolStripStatusLabel2.Text = "Retrieving MESO Data..."
            Me.Refresh()
            sURL = "ftp://tgftp.nws.noaa.gov/SL.us008001/DF.of/DC.radar/DS.141md/SI." & LCase(ICAO_CODE) & "/sn.last"
            sFilePath = "meso.last"
            If System.IO.File.Exists(sFilePath) Then System.IO.File.Delete(sFilePath)
            If FTPDownload(sURL, sFilePath) = True Then
                If System.IO.File.Exists(sFilePath) Then ProcessMESO()
            End If

            ToolStripStatusLabel2.Text = "Retrieving TVS Data..."
            Me.Refresh()
            sURL = "ftp://tgftp.nws.noaa.gov/SL.us008001/DF.of/DC.radar/DS.61tvs/SI." & LCase(ICAO_CODE) & "/sn.last"
            sFilePath = "tvs.last"
            If System.IO.File.Exists(sFilePath) Then System.IO.File.Delete(sFilePath)
            If FTPDownload(sURL, sFilePath) = True Then
                If System.IO.File.Exists(sFilePath) Then ProcessTVS()
            End If

            ToolStripStatusLabel2.Text = "Retrieving SCIT Data..."
            Me.Refresh()
            sURL = "ftp://tgftp.nws.noaa.gov/SL.us008001/DF.of/DC.radar/DS.p37cr/SI." & LCase(ICAO_CODE) & "/sn.last"
            sFilePath = "scit.last"

            If System.IO.File.Exists(sFilePath) Then System.IO.File.Delete(sFilePath)
            If FTPDownload(sURL, sFilePath) = True Then
                StatusForm.StormDataCounter.Text = CStr(Val(StatusForm.StormDataCounter.Text) + 1)
                If System.IO.File.Exists(sFilePath) Then
                    ProcessSCIT()
                    ' When the report time after processing equals the previous one, the data
                    ' counts as a repeat. TimeSinceLastUpdate is then left alone, so the
                    ' elapsed-time display keeps growing.
                    If SCITDataReportTime = LastSCITDataReportTime Then
                        ToolStripStatusLabel2.Text = "Duplicate Data - " & Str(SCITDataReportTime)
                    Else
                        TimeSinceLastUpdate = Now
                    End If
                    LastSCITDataReportTime = SCITDataReportTime
                    ' The tick counter is reset even for repeated data, so the next fetch always
                    ' waits another DATA_RETRY_TIME ticks.
                    TimeElapsedSinceLastProcess = 0
                End If
            End If
        Finally
            bDataDownloadActive = False
        End Try

    End Sub

    ''' <summary>
    ''' Runs at most every 15 seconds of time of day, and only with UpdateLocation on. For processes
    ''' with a main window whose name matches one of the two cases, the first four title characters
    ''' are taken as a site code. ReLocateRadarSite is called when that code differs from ICAO_CODE.
    ''' </summary>
    Sub CheckAutoLocate()
        Dim tStartTime As DateTime = Now
        Dim tAllProcesses As Process()
        Dim strProcessName As String
        If Math.Abs(tStartTime.TimeOfDay.TotalSeconds - TimeLastAutoLocationCheck) > 15 Then
            TimeLastAutoLocationCheck = tStartTime.TimeOfDay.TotalSeconds
            If ConfigurationSettings.UpdateLocation = True Then
                tAllProcesses = Process.GetProcesses()
                For Each p As Process In tAllProcesses
                    If p.MainWindowTitle <> String.Empty Then
                        strProcessName = p.ProcessName
                        Select Case strProcessName
                            Case "grlevel3"
                                If p.MainWindowTitle.Substring(0, 4) <> ICAO_CODE Then ReLocateRadarSite(p.MainWindowTitle.Substring(0, 4))
                            Case "gr2analyst"
                                If p.MainWindowTitle.Substring(0, 4) <> ICAO_CODE Then ReLocateRadarSite(p.MainWindowTitle.Substring(0, 4))
                        End Select
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Makes up to five attempts. Each failure is logged, passed to DisplayExMsg and counted. A
    ''' success sets the counter to 5 to leave the loop. The return value reflects the last attempt,
    ''' so True means that attempt read the stream to its end without an exception.
    ''' </summary>
    Private Function FTPDownload(url As String, destFile As String) As Boolean
        Dim iRetryCount As Integer = 0
        FTPDownload = False
        Do While (iRetryCount < 5)
            Try
                Dim request As System.Net.FtpWebRequest = System.Net.WebRequest.Create(url)
                request.Credentials = New System.Net.NetworkCredential("anonymous".Normalize, "admin@stormdesk.example".Normalize)
                request.KeepAlive = True
                request.Timeout = 5000
                request.UseBinary = True
                request.UsePassive = True
                request.ReadWriteTimeout = 500
                request.Method = System.Net.WebRequestMethods.Ftp.DownloadFile

                Using strm As System.IO.Stream = request.GetResponse.GetResponseStream
                    ' File.Create truncates an existing destFile, so a retry after a partial
                    ' transfer starts the file over.
                    Using fs As System.IO.Stream = System.IO.File.Create(destFile)
                        Dim buffer(10239) As Byte
                        Dim read As Integer
                        Do
                            ' Read may return fewer than 10240 bytes, so only the count read is
                            ' written. A return of 0 marks the end of the stream and ends the
                            ' copy.
                            read = strm.Read(buffer, 0, buffer.Length)
                            If (read > 0) Then fs.Write(buffer, 0, read)
                        Loop While read > 0
                    End Using
                End Using
                MessageForm.LogMsg("FTPDownload: Download of " & url & " Successful")
                FTPDownload = True
                ToolStripStatusLabel4.Text = Nothing
                iRetryCount = 5
            Catch e As Exception
                MessageForm.LogMsg("FTPDownload: Error In Downloading of " & url & vbCrLf & e.Message)
                FTPDownload = False
                DisplayExMsg(e, "FTP", "FTPDownload", "Error Downloading FTP File " & url, False)
                iRetryCount = iRetryCount + 1
            End Try
        Loop
    End Function

    Private Sub STATUSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles STATUSToolStripMenuItem.Click

        StatusForm.Visible = True

    End Sub

    Private Sub EMAILToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EMAILToolStripMenuItem.Click
        EmailForm.Visible = True
    End Sub

    Private Sub CELLATTRIBUTESToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CELLATTRIBUTESToolStripMenuItem.Click
        CellAttributeForm.Visible = True
    End Sub

    Private Sub CONFIGURATIONToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CONFIGURATIONToolStripMenuItem.Click
        ConfigurationForm.Visible = True
    End Sub

    Private Sub FILTERSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FILTERSToolStripMenuItem.Click
        FilterForm.Visible = True
    End Sub

    Private Sub ALARMSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ALARMSToolStripMenuItem.Click
        AlarmForm.Visible = True
    End Sub

    Private Sub StormTableGrid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles StormTableGrid.CellDoubleClick
        ' A double-click anywhere in a cell raises this, on .NET and on Mono, which raises no
        ' CellContentDoubleClick, so one double-click runs this once. Only the ID column (index 1)
        ' of a data row responds, because a header row has index -1.
        If e.RowIndex <> -1 And e.ColumnIndex = 1 Then
            ' The three calls below read CellBeingTracked, so it must be set first. The ETA form
            ' is shown only when ProcessETAFile left items in its list.
            CellBeingTracked = StormTableGrid.Rows(e.RowIndex).Cells(1).Value.ToString
            UpdateCellTrend()
            UpdateMesoTrend()
            ProcessETAFile()
            If ConfigurationSettings.DisplayETA = True Then
                If ETAForm.ETAList.Items.Count > 0 Then
                    ETAForm.Show()
                Else
                    ETAForm.Hide()
                End If
            End If
        End If
    End Sub

    Private Sub LOGToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LOGToolStripMenuItem.Click
        MessageForm.Visible = True
    End Sub

    Private Sub ScitForm_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If Me.WindowState <> FormWindowState.Minimized Then
            ' While not minimized, the height can only shrink, capped at grid plus label plus
            ' status strip plus 75 pixels. The width is always reset to the grid width plus 40.
            If Me.Height > StormTableGrid.Height + Label1.Height + StatusStrip1.Height + 75 Then Me.Height = StormTableGrid.Height + Label1.Height + StatusStrip1.Height + 75
            Me.Width = StormTableGrid.Width + 40
        End If
    End Sub

    Private Sub ABOUTToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ABOUTToolStripMenuItem.Click
        AboutForm.Visible = True
    End Sub
    ''' <summary>
    ''' Chart areas and series are cleared and re-added on each call, so indices 0, 1 and 2 below
    ''' always mean DBZ, VIL and Tops. Each series is bound by column name to the table from
    ''' GetCellChartData.
    ''' </summary>
    Public Sub UpdateCellTrend()
        Dim tTrendData As DataTable

        CellTrendForm.Text = "SCIT PRO - CELL TREND - " & CellBeingTracked
        tTrendData = GetCellChartData(CellBeingTracked)
        CellTrendForm.CellTrendChart.DataSource = tTrendData
        CellTrendForm.CellTrendChart.ChartAreas.Clear()
        CellTrendForm.CellTrendChart.Series.Clear()
        CellTrendForm.CellTrendChart.ChartAreas.Add("ChartArea1")
        CellTrendForm.CellTrendChart.Series.Add("DBZ")
        CellTrendForm.CellTrendChart.Series.Add("VIL")
        CellTrendForm.CellTrendChart.Series.Add("Tops")
        CellTrendForm.CellTrendChart.ChartAreas("ChartArea1").AxisX.LabelStyle.Angle = 90
        CellTrendForm.CellTrendChart.ChartAreas("ChartArea1").AxisX.IsStartedFromZero = False

        CellTrendForm.CellTrendChart.Series(0).XValueMember = "Time"
        CellTrendForm.CellTrendChart.Series(0).YValueMembers = "DBZ"
        CellTrendForm.CellTrendChart.Series(0).IsValueShownAsLabel = True
        CellTrendForm.CellTrendChart.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Line
        CellTrendForm.CellTrendChart.Series(0).MarkerStyle = DataVisualization.Charting.MarkerStyle.Circle
        CellTrendForm.CellTrendChart.Series(1).XValueMember = "Time"
        CellTrendForm.CellTrendChart.Series(1).YValueMembers = "VIL"
        CellTrendForm.CellTrendChart.Series(1).IsValueShownAsLabel = True
        CellTrendForm.CellTrendChart.Series(1).ChartType = DataVisualization.Charting.SeriesChartType.Line
        CellTrendForm.CellTrendChart.Series(1).MarkerStyle = DataVisualization.Charting.MarkerStyle.Square
        CellTrendForm.CellTrendChart.Series(2).XValueMember = "Time"
        CellTrendForm.CellTrendChart.Series(2).YValueMembers = "Tops"
        CellTrendForm.CellTrendChart.Series(2).IsValueShownAsLabel = True
        CellTrendForm.CellTrendChart.Series(2).ChartType = DataVisualization.Charting.SeriesChartType.Line
        CellTrendForm.CellTrendChart.Series(2).MarkerStyle = DataVisualization.Charting.MarkerStyle.Diamond
        CellTrendForm.Show()

    End Sub
    ''' <summary>
    ''' Adds one row per CellTrendData entry with a matching cell_id, in array order. A cell with no
    ''' entries yields a table with columns but no rows.
    ''' </summary>
    Public Function GetCellChartData(tCellBeingTracked As String) As DataTable
        Dim table As New DataTable
        Dim NowDBZ(1) As Integer
        Dim NowVIL(1) As Integer
        Dim NowTops(1) As Integer
        Dim NowTime(1) As Integer

        table.Columns.Add("Time", GetType(String))
        table.Columns.Add("DBZ", GetType(Integer))
        table.Columns.Add("VIL", GetType(Integer))
        table.Columns.Add("Tops", GetType(Integer))

        For i = LBound(CellTrendData) To UBound(CellTrendData)
            If CellTrendData(i).cell_id = tCellBeingTracked Then
                NowDBZ(0) = CellTrendData(i).dbz
                NowVIL(0) = CellTrendData(i).vil
                ' Assigning the Double quotient to an Integer rounds half to even: a top of 35500
                ' gives 36 and 34500 gives 34.
                NowTops(0) = CellTrendData(i).top / 1000
                NowTime(0) = CellTrendData(i).cell_time
                ' cell_time is in seconds. TimeSpan.Hours drops whole days, so 90000 seconds shows
                ' as 01:00.
                Dim t2 As TimeSpan = TimeSpan.FromSeconds(NowTime(0))
                Dim t3 As Integer = t2.Hours()
                Dim t4 As Integer = t2.Minutes()
                table.Rows.Add(String.Format("{0}:{1}", t3.ToString("00"), t4.ToString("00")), NowDBZ(0), NowVIL(0), NowTops(0))
            End If
        Next

        Return table
    End Function
    Sub UpdateMesoTrend()
        Dim i As Integer
        Dim iMesoID As Integer = 0
        Dim table As DataTable

        ' Takes the meso_id of the first entry linked to the tracked cell. After Exit For, i still
        ' indexes that entry, so MESO_TRENDS(i).cell_id below is the matched cell.
        For i = LBound(MESO_TRENDS) To UBound(MESO_TRENDS)
            If MESO_TRENDS(i).cell_id = CellBeingTracked Then
                iMesoID = MESO_TRENDS(i).meso_id
                Exit For
            End If
        Next
        ' A meso_id of 0 equals Nothing, so it is treated as no match and the chart is left
        ' unchanged.
        If iMesoID <> Nothing Then
            MesoTrendForm.MesoTrendChart.Series.Clear()
            Dim series1 As New DataVisualization.Charting.Series("MESO DEPTH")
            series1.ChartType = DataVisualization.Charting.SeriesChartType.RangeColumn
            MesoTrendForm.MesoTrendChart.Series.Add(series1)
            table = New DataTable
            table = GetMesoChartData(iMesoID, MESO_TRENDS(i).cell_id)
            ' Each row becomes a range column from y to y2, with its axis label taken from the
            ' time column.
            series1.Points.DataBind(table.DefaultView, "time", "y,y2", "AxisLabel=time")
            MesoTrendForm.Show()
        End If

    End Sub
    ''' <summary>
    ''' Collects every entry with the given meso_id. The name column holds the array index.
    ''' </summary>
    Public Function GetMesoChartData(tCellBeingTracked As Integer, celltracked As String) As DataTable

        Dim table As New DataTable
        Dim iHours As Integer
        Dim iMinutes As Integer
        Dim sDepth As String
        Dim sLLBase As String

        MesoTrendForm.Text = "SCIT PRO - MESO TREND - " & tCellBeingTracked.ToString & "-  CELL " & celltracked

        table.Columns.Add("name", GetType(String))
        table.Columns.Add("time", GetType(String))
        table.Columns.Add("y", GetType(Double))
        table.Columns.Add("y2", GetType(Double))

        For i = LBound(MESO_TRENDS) To UBound(MESO_TRENDS)
            If MESO_TRENDS(i).meso_id = tCellBeingTracked Then
                Dim t2 As TimeSpan = TimeSpan.FromSeconds(MESO_TRENDS(i).cell_time)
                iHours = t2.Hours()
                iMinutes = t2.Minutes()
                sDepth = MESO_TRENDS(i).depth_hgt
                sLLBase = MESO_TRENDS(i).ll_base
                sDepth = Replace(sDepth, ">", "")
                sDepth = Replace(sDepth, "<", "")
                sLLBase = Replace(sLLBase, ">", "")
                sLLBase = Replace(sLLBase, "<", "")
                ' After < and > are stripped, Val reads the leading number, and text with none
                ' reads as 0. y is the low-level base and y2 is base plus depth; for example, base
                ' "<2.5" and depth ">4" give 2.5 and 6.5.
                table.Rows.Add(i, String.Format("{0}:{1}", iHours.ToString("00"), iMinutes.ToString("00")), Val(sLLBase), Val(sDepth) + Val(sLLBase))
            End If
        Next

        Return table

    End Function

    ''' <summary>
    ''' Answering No cancels the close and leaves the program running. Otherwise the license is
    ''' removed, settings are saved and the temp file is deleted before the download wait.
    ''' </summary>
    Private Sub ScitForm_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If ConfigurationSettings.bConfirnOnExit = True Then
            If MessageBox.Show("Do You Wish To Terminate SCIT PRO?", "Exit Application", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
                Exit Sub
            End If

        End If

        AlertForm.AlertLabel.Text = "SHUTTING DOWN SCIT PRO..."
        AlertForm.Visible = True
        AlertForm.Refresh()

        Console.WriteLine("Removing License...")
        RemoveUserLicense()
        Console.WriteLine("Write Config File...")
        WriteConfigFile(ConfigurationSettings)
        Console.WriteLine("Before DeleteFile..")
        If System.IO.File.Exists("SCIT_PF.txt") Then System.IO.File.Delete("SCIT_PF.txt")
        Console.WriteLine("Before Sleep...")
        ' Polls every 100 ms until the running download clears bDataDownloadActive. End then
        ' terminates the process without returning.
        Do While (bDataDownloadActive = True)
            System.Threading.Thread.Sleep(100)
        Loop

        Console.WriteLine("After Sleep...")

        End

    End Sub

    ''' <summary>
    ''' Writes field index 7 of each line of MasterCitiesList.gis to the console when it contains a
    ''' comma. A blank line equals Nothing in VB, so it ends the read just as end of file does.
    ''' Finally closes the reader even when a line has too few fields.
    ''' </summary>
    Private Sub TestToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TestToolStripMenuItem.Click
        Dim tReader As System.IO.StreamReader
        Dim cname As String
        Dim header() As String
        tReader = My.Computer.FileSystem.OpenTextFileReader("MasterCitiesList.gis")
        Try
            Do
                cname = tReader.ReadLine()
                If cname = Nothing Then Exit Do
                header = Split(cname, "|")
                If header(7).IndexOf(",") <> -1 Then Console.WriteLine(header(7))
            Loop
        Finally
            tReader.Close()
        End Try
        Console.WriteLine("Done Test....")

    End Sub

    Private Sub FTPStripMenuItem1_Click(sender As Object, e As EventArgs) Handles FTPStripMenuItem1.Click
        FTPForm.Visible = True
    End Sub

End Class
