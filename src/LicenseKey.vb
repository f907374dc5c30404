''' <summary>
''' Asks for the licensed user name and the order number. OK hands them on to ScitForm's Load,
''' which checks them with the licence server; Cancel ends the program there.
''' </summary>
Public Class LicenseKey

    Private Sub OKButton_Click(sender As Object, e As EventArgs) Handles OKButton.Click
        LicensedUserName = UserNameTextBox.Text
        LicensedOrderNumber = OrderNumberTextBox.Text
    End Sub
End Class
