''' <summary>
''' Shows the low, middle and high thresholds of the storm table's colour attributes, rows 5 to 13
''' of CellAttributeTable, in the order of the table's columns.
''' </summary>
Public Class CellAttributeForm
    Private ReadOnly AttributeNames() As String = {"MESO", "POSH", "POH", "HAIL", "VIL", "DBZ", "TOPS", "HEIGHT", "GUST"}

    Private Sub CellAttributeForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AttributeGrid.Rows.Clear()
        For index As Integer = 5 To 13
            AttributeGrid.Rows.Add(AttributeNames(index - 5), CellAttributeTable(index).low_value, CellAttributeTable(index).middle_value, CellAttributeTable(index).high_value)
        Next
    End Sub

    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click
        For index As Integer = 5 To 13
            With AttributeGrid.Rows(index - 5)
                CellAttributeTable(index).low_value = CSng(.Cells(1).Value)
                CellAttributeTable(index).middle_value = CSng(.Cells(2).Value)
                CellAttributeTable(index).high_value = CSng(.Cells(3).Value)
            End With
        Next
        WriteCellAttribFile()
        ResetToZero()
    End Sub

    Private Sub CellAttributeForm_Closing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The user's close only hides the form, so the same instance is shown again later.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub
End Class
