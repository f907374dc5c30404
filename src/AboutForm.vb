Public Class AboutForm

    Private Sub AboutForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The values are the ones ScitForm's Load set at the start.
        VersionLabel.Text = "Version " & SoftwareVersion
        BuildDateLabel.Text = "Build Date " & SoftwareBuildDate.ToString("yyyy-MM-dd HH:mm") & " UTC"
        LicenseLabel.Text = UserLicenseInfo
    End Sub
End Class
