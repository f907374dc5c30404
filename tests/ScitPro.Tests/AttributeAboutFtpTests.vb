''' <summary>
''' Checks three windows through the program's default form instances. The cell attribute grid saves
''' a threshold that is read back from file and changes the colour ApplyCellAttributes picks. The
''' about window fills its labels from the version, build date and licence globals. The FTP window
''' stores its password encrypted, and its upload either copies the file into the server folder or
''' marks a fault in the main window's status bar.
''' </summary>
Public Class AttributeAboutFtpTests

    <Fact>
    Public Sub SavedThresholdIsReadBackAndChangesTheColour()
        StartBehindLicence()
        ' Under the shipped attribute file, table entry 8 with value 1.5 gives red. Once the high
        ' threshold is lowered to 1.25, the same value should give magenta.
        Assert.Equal(Color.Red, ApplyCellAttributes(8, "1.5"))
        Dim window As CellAttributeForm = Forms.CellAttributeForm
        window.Show()
        Assert.Equal("HAIL", window.AttributeGrid.Rows(3).Cells(0).Value)
        ' Grid row 3 and table entry 8 are the same attribute: editing column 3 of this row is
        ' what changes entry 8's high_value.
        window.AttributeGrid.Rows(3).Cells(3).Value = "1.25"
        window.SaveButton.PerformClick()
        window.Close()

        ' Clearing the table first means the asserted 1.25 can only come from the file that Save
        ' wrote, not from values left in memory.
        Array.Clear(CellAttributeTable, 0, CellAttributeTable.Length)
        ReadCellAttribFile()
        Assert.Equal(1.25F, CellAttributeTable(8).high_value)
        Assert.Equal(Color.Magenta, ApplyCellAttributes(8, "1.5"))
        Assert.Equal(0, SCITDataReportTime)
    End Sub

    <Fact>
    Public Sub AboutShowsVersionBuildDateAndLicence()
        ' The globals are set before Show because the labels are expected to be filled from them
        ' as the window loads.
        SoftwareVersion = "1.2.3.4"
        SoftwareBuildDate = New Date(2026, 12, 1, 8, 30, 0)
        UserLicenseInfo = "This Product is Licensed to Jane Doe"
        Dim about As AboutForm = Forms.AboutForm
        about.Show()
        Assert.Equal("Version 1.2.3.4", about.VersionLabel.Text)
        ' The label is expected in year-month-day hour:minute form, followed by UTC.
        Assert.Equal("Build Date 2026-12-01 08:30 UTC", about.BuildDateLabel.Text)
        Assert.Equal(UserLicenseInfo, about.LicenseLabel.Text)
        about.Close()
    End Sub

    <Fact>
    Public Sub UploadPutsTheTableImageOnTheServerAndAWrongPasswordMarksTheFault()
        StartBehindLicence()
        Directory.CreateDirectory(Path.Combine(StubState, "upload", "scit"))
        Dim uploaded As String = Path.Combine(StubState, "upload", "scit", "ScitTable.png")
        File.Delete(uploaded)
        File.WriteAllBytes("ScitTable.png", {137, 80, 78, 71})
        Dim window As FTPForm = Forms.FTPForm
        ' The timer is armed before Save so that a modal box opened by the save cannot block the
        ' test.
        AnswerDialog(Sub(f) f.Close())
        window.Show()
        window.EnableFTPCheckBox.Checked = True
        window.ftpserver.Text = "localhost:2121"
        window.ftpfolder.Text = "scit"
        window.ftpuser.Text = "scit"
        window.ftppassword.Text = "scitpass"
        window.SaveButton.PerformClick()
        window.Close()
        FTPSettings = ReadFTPFile()
        ' The file must not hold the typed password as plain text.
        Assert.NotEqual("scitpass", FTPSettings.ftp_password)

        window.UploadFTPFile("ScitTable.png")
        Assert.Equal(New Byte() {137, 80, 78, 71}, File.ReadAllBytes(uploaded))

        File.Delete(uploaded)
        ' A wrong password, stored with the same encryption, makes the upload leave no file and
        ' sets the main window's fourth status label to FTP FAULT.
        FTPSettings.ftp_password = New Simple3Des(Simple3DESPassword).EncryptData("wrong")
        window.UploadFTPFile("ScitTable.png")
        Assert.False(File.Exists(uploaded))
        Assert.Equal("FTP FAULT", Forms.ScitForm.ToolStripStatusLabel4.Text)
    End Sub
End Class
