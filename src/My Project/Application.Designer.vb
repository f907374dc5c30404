Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.ScitPro.ScitForm
        End Sub

    End Class

End Namespace
