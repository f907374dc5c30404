''' <summary>
''' Settings, record types and globals shared by the forms and CommonRoutines.
''' </summary>
Module Common

    ''' <summary>
    ''' The settings structures are value types, so assigning one copies its fields. The forms
    ''' therefore change the module fields below in place, as FTPForm does field by field with
    ''' FTPSettings. CellIDFont is a reference, so every copy of the structure shares the same Font
    ''' object.
    ''' </summary>
    <Serializable()> Public Structure Config_settings_type
        Public ICAO As String
        Public RDRLat As Double
        Public RDRLong As Double
        ''' <summary>
        ''' These two are separate from the module-level LicensedUserName and LicensedOrderNumber,
        ''' which are the ones LicenseKey's OK sets.
        ''' </summary>
        Public LicensedUserName As String
        Public LicensedOrderNumber As String
        Public CurrentLicenseFileNumberInUse As String
        Public FilterFileName As String
        Public strImageSavePath As String
        Public AutoStart As Boolean
        Public StartMinimized As Boolean
        Public EnableLogging As Boolean
        Public bPlayAlerts As Boolean
        Public UpdateLocation As Boolean
        Public DisplayETA As Boolean
        Public ShowCellID As Boolean
        Public ShowCone As Boolean
        Public ShowLeader As Boolean
        Public ShowLeaderDots As Boolean
        Public ShowInfoPopup As Boolean
        Public ShowIcons As Boolean
        Public ShowRangeRinge As Boolean
        Public DefaultColors As Boolean
        Public bKeepOnTop As Boolean
        Public bConfirnOnExit As Boolean
        Public AutoSizeWindow As Boolean
        Public UseAltRefPoint As Boolean
        Public AltRefLatitude As Double
        Public AltRefLongitude As Double
        Public ArcWidth As Integer
        Public LineWidth As Integer
        Public TransParent As Integer
        Public Shading As Integer
        Public NEXRADSortMethod As Integer
        Public WedgeColor As Color
        Public CellIDColor As Color
        Public CellIDFont As Font
    End Structure

    ''' <summary>
    ''' The check and value pairs follow the storm table's attribute order from meso to gust.
    ''' tvs_check has no value partner, just as TVS has no threshold row in CellAttributeForm.
    ''' </summary>
    <Serializable()> Public Structure Filter_settings_type
        Public max_track_range As Integer
        Public cpa_check As Boolean
        Public cpa_value As Single
        Public filter_operation As Integer
        Public clutter_limit As Integer
        Public tvs_check As Boolean
        Public meso_check As Boolean
        Public posh_check As Boolean
        Public poh_check As Boolean
        Public hail_check As Boolean
        Public vil_check As Boolean
        Public dbz_check As Boolean
        Public tops_check As Boolean
        Public dbzheight_check As Boolean
        Public gust_check As Boolean
        Public meso_value As Single
        Public posh_value As Single
        Public poh_value As Single
        Public hail_value As Single
        Public vil_value As Single
        Public dbz_value As Single
        Public tops_value As Single
        Public dbzheight_value As Single
        Public gust_value As Single
    End Structure

    <Serializable()> Public Structure Email_settings_type
        Public email_address As String
        Public email_password As String
        Public email_recipients As String
        Public smtp_server As String
        Public smtp_port As Integer
        Public bSSL As Boolean
        Public cell_alerts As Boolean
        Public nexrad_alerts As Boolean
        Public cell_activity As Boolean
    End Structure

    ''' <summary>
    ''' The thresholds, the voice index and the volume are Bytes, so each holds only 0 to 255.
    ''' AlarmTests expects a hail value of 256 to be refused on save.
    ''' </summary>
    <Serializable()> Public Structure Alarm_settings_type
        Public tvs_check As Boolean
        Public meso_check As Boolean
        Public severeHail_check As Boolean
        Public Hail_check As Boolean
        Public alarm_activity As Boolean
        Public meso_value As Byte
        Public severeHail_value As Byte
        Public Hail_value As Byte
        Public voiceIndex As Byte
        Public voiceVol As Byte
    End Structure

    <Serializable()> Public Structure Ftp_settings_type
        Public enableFTP As Boolean
        Public ftp_server As String
        Public ftp_folder As String
        Public ftp_user As String
        ''' <summary>
        ''' This holds the Base64 cipher text from Simple3Des, not the password itself. FTPForm
        ''' decrypts it on load and for each upload. A value that does not decrypt raises
        ''' CryptographicException there, which Load turns into a request for a new password.
        ''' </summary>
        Public ftp_password As String
    End Structure

    ''' <summary>
    ''' This is one row of the storm table. meso, posh, poh, hail_size, vil, dbz, echo_tops,
    ''' max_dbz_ht and gust run in the same order as the nine threshold rows of CellAttributeTable,
    ''' from MESO to GUST.
    ''' </summary>
    Public Structure Storm_cell_db_type
        Public id As String
        Public az As Integer
        Public rng As Integer
        Public direction As Integer
        Public speed As Integer
        Public tvs As String
        Public meso As Integer
        Public posh As Integer
        Public poh As Integer
        Public hail_size As Single
        Public vil As Integer
        Public dbz As Integer
        Public echo_tops As Single
        Public max_dbz_ht As Single
        Public gust As Single
        Public cell_lat As Double
        Public cell_long As Double
        Public cpa As Single
        Public rank As Long
        Public passedFilterCheck As Boolean
    End Structure

    Public Structure Nexrad_db_type
        Public id As String
        Public ICAO_CODE As String
        Public wban As String
        Public city_name As String
        Public country As String
        Public state As String
        Public county_name As String
        Public latitude As Double
        Public longitude As Double
        Public elev As String
        Public time_offset As String
    End Structure

    Public Structure Cell_trend_db_struct
        Public cell_id As String
        Public dbz As Integer
        Public vil As Integer
        Public top As Single
        Public cell_time As Long
        Public active As Boolean
    End Structure

    Public Structure Meso_db_type
        Public meso_id As String
        Public az As Integer
        Public rng As Integer
        Public strength_rank As Integer
        Public cell_id As String
        Public LL_RV As String
        Public LL_DV As String
        Public ll_base As String
        Public depth_hgt As String
        Public DEPTH_PERCENT As String
        Public max_rv_hgt As String
        Public MAX_RV_SPD As String
        Public tvs As Boolean
        Public direction As Integer
        Public speed As Integer
        Public msi As String
    End Structure

    Public Structure Meso_trend_db_type
        Public meso_id As Integer
        Public cell_id As String
        Public LL_RV As String
        Public LL_DV As String
        Public ll_base As String
        Public depth_hgt As String
        Public max_rv_hgt As String
        Public MAX_RV_SPD As String
        Public msi As String
        Public tvs As Boolean
        Public cell_time As Long
        Public active As Boolean
    End Structure

    Public Structure Tvs_db_type
        Public feat_type As String
        Public cell_id As String
        Public az As Integer
        Public rng As Integer
        Public AVG_DV As Single
        Public LL_DV As Single
        Public MAX_DV_SPD As Single
        Public MAX_DV_HGT As Single
        Public depth_hgt As String
        Public base As String
        Public Top As String
        Public MAXSHR As Single
        Public MAXSHR_HGT As Single
    End Structure

    ''' <summary>
    ''' These are three thresholds per attribute. CellAttributeForm shows them as the low, middle
    ''' and high columns and converts each edited cell back with CSng, so a cell that is not a
    ''' number throws when Save is pressed.
    ''' </summary>
    Public Structure Cell_attribute_type
        Public low_value As Single
        Public middle_value As Single
        Public high_value As Single
    End Structure

    ''' <summary>
    ''' These are per-cell flags recording that a kind of alert was already given for that id.
    ''' AlarmTests clears STORM_CELL_ALERTS between reports to get the same cell spoken again, and
    ''' expects a TVS cell seen in two reports to be spoken only once.
    ''' </summary>
    Public Structure Cell_alert_type
        Public id As String
        Public hail_alerted As Boolean
        Public severe_hail_alerted As Boolean
        Public meso_alerted As Boolean
        Public tvs_alerted As Boolean
    End Structure

    Public Structure Poly_point_type
        Public latitude As Double
        Public longitude As Double
    End Structure

    ' Columns of the storm table; the colour attributes start at the TVS column.
    Public Enum FilterTypes
        ''' <summary>
        ''' TVS sits at column 4. The attributes after it take the following indices, so MESO is 5
        ''' and GUST is 5 + 8 = 13, which matches CellAttributeForm's loop over rows 5 to 13.
        ''' </summary>
        tvs_filter = 4
    End Enum

    Public Const DATA_RETRY_TIME As Integer = 60
    ''' <summary>
    ''' FtpWebRequest.Timeout is in milliseconds, so each upload request waits up to 10 seconds.
    ''' </summary>
    Public Const FTPTimeoutValue As Integer = 10000
    ''' <summary>
    ''' This is the key text for Simple3Des. Its SHA1 hash, cut to the key length, becomes the
    ''' Triple DES key, so after a change any password saved under the old text no longer decrypts.
    ''' </summary>
    Public Const Simple3DESPassword As String = "SCIT PRO"

    Public ConfigurationSettings As Config_settings_type
    Public FilterSettings As Filter_settings_type
    Public EmailSettings As Email_settings_type
    Public AlarmSettings As Alarm_settings_type
    Public FTPSettings As Ftp_settings_type

    ''' <summary>
    ''' VB array declarations give the upper bound, so Storm_Cells(100) has 101 entries, 0 to 100.
    ''' The arrays below are sized the same way: CellAttributeTable(13) has 14 entries and
    ''' PolyPoints(4) has 5.
    ''' </summary>
    Public Storm_Cells(100) As Storm_cell_db_type
    ''' <summary>
    ''' This is declared without bounds, so it stays Nothing until it is sized with ReDim or
    ''' assigned.
    ''' </summary>
    Public NEXRAD_DB() As Nexrad_db_type
    Public CellTrendData(1000) As Cell_trend_db_struct
    Public MESO_TRENDS(512) As Meso_trend_db_type
    Public MESO_Cells(50) As Meso_db_type
    Public TVS_Cells(50) As Tvs_db_type
    ''' <summary>
    ''' CellAttributeForm reads and writes only indices 5 to 13, one per attribute from MESO to
    ''' GUST. It leaves indices 0 to 4 untouched.
    ''' </summary>
    Public CellAttributeTable(13) As Cell_attribute_type
    Public STORM_CELL_ALERTS(40) As Cell_alert_type
    Public TEMP_STORM_CELL_ALERTS(40) As Cell_alert_type
    Public PolyPoints(4) As Poly_point_type

    Public ICAO_CODE As String
    Public ICAO_CITY As String
    Public RDR_LATITUDE As Double
    Public RDR_LONGITUDE As Double
    Public Ref_Point_Latitude As Double
    Public Ref_Point_Longitude As Double
    Public t_latitude As Double
    Public t_longitude As Double
    Public Cell_latitude As Double
    Public Cell_longitude As Double
    Public cell_id As String

    ''' <summary>
    ''' LicenseKey's OK stores the dialog's two entries in this pair of fields.
    ''' </summary>
    Public LicensedUserName As String
    Public LicensedOrderNumber As String
    Public ActiveLicensesAvailable As Integer
    Public UserLicenseInfo As String
    Public SoftwareVersion As String
    ''' <summary>
    ''' AboutForm prints this with " UTC" appended, so it is expected to hold a UTC time.
    ''' </summary>
    Public SoftwareBuildDate As Date

    Public SCITDataReportTime As Integer
    Public LastSCITDataReportTime As Integer
    Public MESODataReportTime As Integer
    Public LastMESODataReportTime As Integer
    ''' <summary>
    ''' This is set to the local time (Now) when the module is first used, not when any report
    ''' arrives.
    ''' </summary>
    Public TimeSinceLastUpdate As Date = Now
    Public TimeElapsedSinceLastProcess As Integer
    Public TimeElapsedSinceLastRadarStatusCheck As Double
    Public TimeElapsedSinceLastLicenseFileUpload As Long
    Public TimeLastAutoLocationCheck As Double
    Public RadarUpdateRateInSeconds As Integer
    Public RadarSiteStatus As Byte
    Public PreviousRadarSiteStatus As Integer
    Public CurrentRadarSiteStatus As Integer
    Public bDataDownloadActive As Boolean
    Public bEmailSent As Boolean
    Public IsActivity As Integer

    Public CellBeingTracked As String
    Public MesoBeingTracked As String
    Public CellTrendIndex As Integer
    Public MesoTrendIndex As Integer
    Public iDeclutterLimit As Integer
    Public iDeclutterCounter As Integer

    Public Counter_Cells As Integer
    Public Counter_TVS As Integer
    Public Counter_MESO As Integer
    Public Counter_Hail As Integer
    Public Counter_Severe_Hail As Integer
    Public Max_Tops As Single
    Public Max_DBZ As Integer
    Public Max_Hail As Single
    Public Max_MESO As Integer
    Public Max_Tops_Cell As String
    Public Max_DBZ_Cell As String
    Public Max_Hail_Cell As String
    Public Max_MESO_Cell As String

End Module
