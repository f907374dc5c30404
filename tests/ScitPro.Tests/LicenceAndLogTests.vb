''' <summary>
''' Checks two things: the licence dialog hands the typed name and order number to the globals and
''' returns OK or Cancel, and the message window lists every logged line but writes only those
''' logged while logging is on to the log file.
''' </summary>
Public Class LicenceAndLogTests

    <Fact>
    Public Sub LicenceDialogHandsOnTheTypedDetailsAndCancelReturnsCancel()
        StartBehindLicence()
        Dim dialog As LicenseKey = Forms.LicenseKey
        ' The answer is armed before ShowDialog, which blocks until the timer's action presses OK.
        AnswerDialog(Sub(f)
                         dialog.UserNameTextBox.Text = "Jane Doe"
                         dialog.OrderNumberTextBox.Text = "12345"
                         dialog.OKButton.PerformClick()
                     End Sub)
        Assert.Equal(DialogResult.OK, dialog.ShowDialog())
        Assert.Equal("Jane Doe", LicensedUserName)
        Assert.Equal("12345", LicensedOrderNumber)

        AnswerDialog(Sub(f) dialog.CancelButton1.PerformClick())
        Assert.Equal(DialogResult.Cancel, dialog.ShowDialog())
    End Sub

    <Fact>
    Public Sub LogListsEachMessageAndWritesTheFileOnlyWhileLoggingIsOn()
        StartBehindLicence()
        ConfigurationSettings.EnableLogging = False
        ' This message is logged with logging off, so it is listed but must not reach the file.
        Forms.MessageForm.LogMsg("first message")
        ConfigurationSettings.EnableLogging = True
        Forms.MessageForm.LogMsg("second message")

        Forms.MessageForm.Show()
        ' Close only hides the window, so its list can still be read afterwards.
        Forms.MessageForm.Close()
        Assert.False(Forms.MessageForm.IsDisposed)
        Dim listed = Forms.MessageForm.MessageList.Items.Cast(Of String)().ToList()
        ' Each entry ends in " - " and its message, and the two messages are the last entries, in
        ' order.
        Assert.EndsWith(" - first message", listed(listed.Count - 2))
        Assert.EndsWith(" - second message", listed.Last())
        Dim logged As String = File.ReadAllText("ScitPro.log")
        Assert.DoesNotContain("first message", logged)
        Assert.Contains("second message", logged)
    End Sub
End Class
