' Fills the form from the shared Common.EmailSettings on load, decrypting the stored password with
' Simple3Des. On save, it checks the port, encrypts a non-empty password, copies every field back
' into Common.EmailSettings and passes them to CommonRoutines.WriteEmailFile. The test button
' passes only a message text to CommonRoutines.SendEmailAlerts.
Option Compare Text
Public Class EmailForm
    Private Sub EmailForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        emailaddress.Text = Common.EmailSettings.email_address
        Try
            Dim simple As New Simple3Des(Common.Simple3DESPassword)
            emailpassword.Text = simple.DecryptData(Common.EmailSettings.email_password)
        Catch ex As Security.Cryptography.CryptographicException
            MsgBox("You must enter a new / valid password.")
        End Try


        emailrecipients.Text = Common.EmailSettings.email_recipients
        serverurl.Text = Common.EmailSettings.smtp_server
        serverport.Text = Common.EmailSettings.smtp_port.ToString
        SecureCheckBox.Checked = Common.EmailSettings.bSSL
        CellCheckBox.Checked = Common.EmailSettings.cell_alerts
        NEXRADCheckBox.Checked = Common.EmailSettings.nexrad_alerts
        StormActivityCheckBox.Checked = Common.EmailSettings.cell_activity
    End Sub

   Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
      ' The confirmation appears only when SendEmailAlerts returns True; a False result shows
      ' nothing here.
      If CommonRoutines.SendEmailAlerts("This is a Test Message Fro SCIT PRO") Then MessageBox.Show("Test Message Successfully Sent!", "SCIT PRO - EMAIL TEST MESSAGE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
   End Sub

   Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
      Dim port As Integer
      ' Empty or non-numeric port text stores nothing.
      If Not Integer.TryParse(serverport.Text, port) Then
         MessageBox.Show("The port must be a number.", "SCIT PRO - EMAIL SETTINGS", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
         Exit Sub
      End If
      Common.EmailSettings.email_address = emailaddress.Text
      Dim simple As New Simple3Des(Common.Simple3DESPassword)
      ' VB treats Nothing as an empty string in this comparison, so an empty box stores the empty
      ' text unencrypted rather than an encrypted empty value.
      If emailpassword.Text <> Nothing Then
         Common.EmailSettings.email_password = simple.EncryptData(emailpassword.Text)
      Else
         Common.EmailSettings.email_password = emailpassword.Text
      End If

      Common.EmailSettings.email_recipients = emailrecipients.Text
      Common.EmailSettings.smtp_server = serverurl.Text
      Common.EmailSettings.smtp_port = port
      ' CBool maps CheckState Unchecked (0) to False, and both Checked (1) and Indeterminate (2)
      ' to True.
      Common.EmailSettings.bSSL = CBool(SecureCheckBox.CheckState)
      Common.EmailSettings.cell_alerts = CBool(CellCheckBox.CheckState)
      Common.EmailSettings.nexrad_alerts = CBool(NEXRADCheckBox.CheckState)
      Common.EmailSettings.cell_activity = CBool(StormActivityCheckBox.CheckState)
      CommonRoutines.WriteEmailFile(Common.EmailSettings)
   End Sub

End Class
