Option Compare Text

Imports System.Net

''' <summary>
''' Settings of the upload of the storm table image, and the upload itself. The password is kept
''' encrypted with Simple3Des, as the e-mail password is.
''' </summary>
Public Class FTPForm
    Private Sub FTPForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        EnableFTPCheckBox.Checked = FTPSettings.enableFTP
        ftpserver.Text = FTPSettings.ftp_server
        ftpfolder.Text = FTPSettings.ftp_folder
        ftpuser.Text = FTPSettings.ftp_user
        Try
            ftppassword.Text = New Simple3Des(Simple3DESPassword).DecryptData(FTPSettings.ftp_password)
        Catch ex As System.Security.Cryptography.CryptographicException
            MsgBox("You must enter a new / valid password.")
        End Try
    End Sub

    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click
        FTPSettings.enableFTP = EnableFTPCheckBox.Checked
        FTPSettings.ftp_server = ftpserver.Text
        FTPSettings.ftp_folder = ftpfolder.Text
        FTPSettings.ftp_user = ftpuser.Text
        FTPSettings.ftp_password = New Simple3Des(Simple3DESPassword).EncryptData(ftppassword.Text)
        WriteFTPFile(FTPSettings)
    End Sub

    Private Sub FTPForm_Closing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The user's close only hides the form, so the same instance is shown again later.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Uploads a file that ProcessSCIT saved, from the image folder when one is set, to the
    ''' configured server and folder. A failure is logged and marked in the status bar.
    ''' </summary>
    Public Sub UploadFTPFile(fileName As String)
        Dim localFile As String = fileName
        If ConfigurationSettings.strImageSavePath <> Nothing Then localFile = IO.Path.Combine(ConfigurationSettings.strImageSavePath, fileName)
        Dim url As String = "ftp://" & FTPSettings.ftp_server & "/" & FTPSettings.ftp_folder & "/" & fileName
        Try
            Dim request As FtpWebRequest = CType(WebRequest.Create(url), FtpWebRequest)
            request.Credentials = New NetworkCredential(FTPSettings.ftp_user, New Simple3Des(Simple3DESPassword).DecryptData(FTPSettings.ftp_password))
            request.UsePassive = True
            request.KeepAlive = False
            request.UseBinary = True
            request.Timeout = FTPTimeoutValue
            request.Method = WebRequestMethods.Ftp.UploadFile
            Dim data() As Byte = IO.File.ReadAllBytes(localFile)
            Using strm As IO.Stream = request.GetRequestStream()
                strm.Write(data, 0, data.Length)
            End Using
            request.GetResponse().Close()
            MessageForm.LogMsg("UploadFTPFile: Upload of " & url & " Successful")
        Catch ex As Exception
            MessageForm.LogMsg("UploadFTPFile: Error Uploading " & url & vbCrLf & ex.Message)
            DisplayExMsg(ex, "FTP", "UploadFTPFile", "Error Uploading FTP File " & url, False)
        End Try
    End Sub
End Class
