''' <summary>
''' Mail goes to the SMTP stand-in started by stubs/start.sh, which stores each message it takes
''' as a file.
''' </summary>
Public Class EmailTests
    ''' <summary>
    ''' Each received message appears in this folder as its own file, and Messages reads them all as
    ''' text.
    ''' </summary>
    Private ReadOnly MailFolder As String = Path.Combine(StubState, "mail")

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts behind the licence with an
    ''' empty mail folder.
    ''' </summary>
    Public Sub New()
        StartBehindLicence()
        For Each message As String In Directory.GetFiles(MailFolder)
            File.Delete(message)
        Next
    End Sub

    Private Function Messages() As String()
        Return Directory.GetFiles(MailFolder).Select(Function(f) File.ReadAllText(f)).ToArray()
    End Function

    ''' <summary>
    ''' Encrypts the password as the program stores it, writes the file, then reads it back into
    ''' EmailSettings, so sends use exactly what is on disk.
    ''' </summary>
    Private Shared Sub SaveSettings(password As String, Optional cellAlerts As Boolean = False, Optional nexradAlerts As Boolean = False)
        WriteEmailFile(New Email_settings_type With {.email_address = "scit@localhost", .email_recipients = "spotter@example.test",
            .email_password = New Simple3Des(Simple3DESPassword).EncryptData(password), .smtp_server = "localhost", .smtp_port = 2525,
            .cell_alerts = cellAlerts, .nexrad_alerts = nexradAlerts})
        EmailSettings = ReadEmailFile()
    End Sub

    <Fact>
    Public Sub TestButtonSendsTheTestMessageToEachRecipient()
        Dim window As EmailForm = Forms.EmailForm
        AnswerDialog(Sub(f) f.Close())
        window.Show()
        window.emailaddress.Text = "scit@localhost"
        window.emailpassword.Text = "scitpass"
        window.emailrecipients.Text = "first@example.test,second@example.test"
        window.serverurl.Text = "localhost"
        ' A port with a space in it is expected to be refused with a box, and nothing is saved, so
        ' EmailSettings.email_address stays Nothing.
        window.serverport.Text = "25 25"
        window.SecureCheckBox.Checked = False
        ' The dialog closer must be armed before the click, because the click blocks in the modal
        ' box until the timer closes it.
        Dim refused = CloseNextDialog()
        window.Button2.PerformClick()
        Assert.True(refused.Value)
        Assert.Null(EmailSettings.email_address)
        window.serverport.Text = "2525"
        window.Button2.PerformClick()
        ' With a valid port, Button2 saves; Button1 then sends the test message and opens a box
        ' that the armed timer closes.
        Dim answered = CloseNextDialog()
        window.Button1.PerformClick()
        window.Hide()

        Assert.True(answered.Value)
        Assert.NotEqual("scitpass", ReadEmailFile().email_password)
        Dim sent() As String = Messages()
        ' One message is sent per comma-separated recipient, so two are expected here.
        Assert.Equal(2, sent.Length)
        Assert.Single(sent, Function(m) m.Contains("To: first@example.test"))
        Assert.Single(sent, Function(m) m.Contains("To: second@example.test"))
        Assert.All(sent, Sub(m)
                             Assert.Contains("Subject: Scit Pro Alert", m)
                             Assert.Contains("This is a Test Message Fro SCIT PRO", m)
                         End Sub)
    End Sub

    <Fact>
    Public Sub ReportSendsTheClosestCellAlertOnceWithTheStoredPassword()
        SaveSettings("scitpass", cellAlerts:=True)
        FilterSettings.tvs_check = True
        ' The second report replaces one timestamp text with another of the same length, so it
        ' counts as a new report. Still only one message is expected across both runs.
        RunReport()
        RunReport(scit:=Changed(Product("DS.p37cr"), "151432", "151437"))
        Dim sent As String = Messages().Single()
        Assert.Contains("ID: R5", sent)
        Assert.Contains("MESO/TVS: 7 / TVS", sent)
    End Sub

    <Fact>
    Public Sub RadarGoingDownSendsTheNexradAlertOnlyWhenItIsOn()
        ' Availability 4 at byte 117 is the value that StormDataTests shows turning the radar
        ' status down.
        Dim status() As Byte = Product("DS.p2gsm")
        status(117) = 4
        File.WriteAllBytes("nexrad_status.last", status)
        SaveSettings("scitpass", nexradAlerts:=False)
        Forms.StatusForm.ProcessRadarStatusMsg()
        Assert.Empty(Messages())

        ' The second run starts from a previous status of 1 with alerts on, and exactly one
        ' message naming the site as offline is expected.
        PreviousRadarSiteStatus = 1
        SaveSettings("scitpass", nexradAlerts:=True)
        Forms.StatusForm.ProcessRadarStatusMsg()
        Assert.Contains("KLWX IS OFFLINE", Messages().Single())
    End Sub

    <Fact>
    Public Sub WrongPasswordSendsNothing()
        SaveSettings("wrong")
        ' With a refused login, SendEmailAlerts returns False and no file appears.
        Assert.False(SendEmailAlerts("ATTENTION! There are storm cells presently in your area."))
        Assert.Empty(Messages())
    End Sub
End Class
