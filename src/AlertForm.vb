''' <summary>
''' Keeps the form 50 pixels wider and taller than its alert label.
''' </summary>
Public Class AlertForm


    Private Sub AlertLabel_Resize(sender As Object, e As EventArgs) Handles AlertLabel.Resize

        Me.Size = New Size(AlertLabel.Size.Width + 50, AlertLabel.Size.Height + 50)
    End Sub
End Class
