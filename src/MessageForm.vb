''' <summary>
''' The program's log. Each message is listed with its time and, while logging is on in the
''' configuration, also appended to ScitPro.log in the program's folder, beside Error.log.
''' </summary>
Public Class MessageForm

    Public Sub LogMsg(text As String)
        Dim line As String = Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & " - " & text
        MessageList.Items.Add(line)
        If ConfigurationSettings.EnableLogging Then
            System.IO.File.AppendAllText("ScitPro.log", line & vbCrLf)
        End If
    End Sub

    Private Sub MessageForm_Closing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The user's close only hides the form, so the messages are kept.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub
End Class
