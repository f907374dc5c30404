''' <summary>
''' Speech is seen through the espeak-ng beside this file, which is put first on PATH: it records
''' each call and hands it on to the real espeak-ng.
''' </summary>
Public Class AlarmTests
    Private ReadOnly SpeechLog As String

    Public Sub New()
        StartBehindLicence()
        SpeechLog = Path.GetFullPath("speech.log")
        Environment.SetEnvironmentVariable("SCITPRO_SPEECH_LOG", SpeechLog)
        Dim searchPath As String = Environment.GetEnvironmentVariable("PATH")
        ' xUnit builds a new instance for each test, so the prefix check stops TestFolder from
        ' being added again each time. ":" is the Unix PATH separator. Putting the folder first
        ' makes Speak's "espeak-ng" resolve to the recording one.
        If Not searchPath.StartsWith(TestFolder & ":") Then Environment.SetEnvironmentVariable("PATH", TestFolder & ":" & searchPath)
        ConfigurationSettings.bPlayAlerts = True
        ' Clearing the alerts means no cell counts as already alerted from an earlier test.
        Array.Clear(STORM_CELL_ALERTS, 0, STORM_CELL_ALERTS.Length)
    End Sub

    ''' <summary>The texts spoken, each recorded as "-s rate -a volume -v voice text".</summary>
    Private Function Spoken() As String()
        ' Splitting into at most 7 parts gives "-s", the rate, "-a", the volume, "-v", the voice,
        ' and then the rest. Part 6 is therefore the whole text with its spaces kept. A missing
        ' log gives no texts.
        Return If(File.Exists(SpeechLog), File.ReadAllLines(SpeechLog), New String() {}).Select(Function(l) l.Split({" "c}, 7)(6)).ToArray()
    End Function

    <Fact>
    Public Sub AlarmWindowListsTheVoicesAndTestSpeaksWithTheSavedVoice()
        Dim window As AlarmForm = Forms.AlarmForm
        window.Show()
        Assert.Contains("ENGLISH_(AMERICA)", window.VoiceListBox.Items.Cast(Of String)())
        window.Button1.PerformClick()
        window.Hide()
        Assert.Equal({"This is a test of the SKIT PRO alarm system."}, Spoken())
        ' The rate in Speak is 175 + 15 × Rate, so 145 comes from a Rate of -2, and the volume of
        ' 100 passes straight through as the amplitude.
        Assert.StartsWith("-s 145 -a 100 -v en-us ", File.ReadAllText(SpeechLog))
        Assert.NotEmpty(Directory.GetFiles(".", "speech.log.*.wav"))
    End Sub

    <Fact>
    Public Sub SavedAlarmSettingsAreReadBackAndShownInTheStatusBar()
        AlarmSettings.voiceIndex = 2
        ' Setting the default instance to Nothing makes the next access build a new AlarmForm,
        ' whose Load then shows voiceIndex 2.
        Forms.AlarmForm = Nothing
        Dim window As AlarmForm = Forms.AlarmForm
        window.Show()
        window.TVSCheckBox.Checked = True
        window.MESOTextBox.Text = "4"
        window.HAILTextBox.Text = "256"
        ' 256 is above the Byte range of 0 to 255, so the save must be refused with a dialog. The
        ' unchanged tvs_check shows that nothing was stored.
        Dim refused = CloseNextDialog()
        window.SaveButton.PerformClick()
        Assert.True(refused.Value)
        Assert.False(AlarmSettings.tvs_check)
        window.HAILTextBox.Text = "2"
        window.SaveButton.PerformClick()
        window.Hide()
        ' Blanking the structure first means the asserts can only pass on values read back from
        ' the file.
        AlarmSettings = New Alarm_settings_type
        AlarmSettings = ReadAlarmFile()
        Assert.True(AlarmSettings.tvs_check)
        Assert.Equal(4, AlarmSettings.meso_value)
        Assert.Equal(2, AlarmSettings.Hail_value)
        Assert.Equal(2, AlarmSettings.voiceIndex)
        Assert.Contains("ALARMS", Forms.ScitForm.ToolStripStatusLabel3.Text)
    End Sub

    <Fact>
    Public Sub NewTvsCellWithinRangeIsSpokenOnce()
        AlarmSettings.tvs_check = True
        RunReport()
        RunReport(scit:=Changed(Product("DS.p37cr"), "151432", "151437"))
        Assert.Equal(1, Spoken().Count(Function(text) text = "T V S cell detected"))
    End Sub

    <Fact>
    Public Sub MesoAlertWordsFollowTheMesoAttributes()
        AlarmSettings.meso_check = True
        AlarmSettings.meso_value = 1
        RunReport()
        ' The alerts are cleared so the same cell alerts again. MESO's high threshold (row 5) is
        ' then raised to 10, which turns "extreme" into "strong".
        Array.Clear(STORM_CELL_ALERTS, 0, STORM_CELL_ALERTS.Length)
        CellAttributeTable(5).high_value = 10
        RunReport()
        Assert.Equal({"extreme meso cell detected", "strong meso cell detected"}, Spoken())
    End Sub

    <Fact>
    Public Sub HailAlertsFollowTheSavedThresholds()
        AlarmSettings.Hail_check = True
        AlarmSettings.severeHail_check = True
        AlarmSettings.Hail_value = 1
        AlarmSettings.severeHail_value = 2
        RunReport()
        Array.Clear(STORM_CELL_ALERTS, 0, STORM_CELL_ALERTS.Length)
        ' The first run crosses only the hail threshold of 1. Lowering the severe threshold to 1
        ' makes the second run speak severe hail.
        AlarmSettings.severeHail_value = 1
        RunReport()
        Assert.Equal({"hail detected", "severe hail detected"}, Spoken())
    End Sub
End Class
