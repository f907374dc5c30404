''' <summary>
''' Ctrl+C in the list copies each item's text, one per line, to the clipboard.
''' </summary>
Public Class ETAForm
    Private Sub ETAList_KeyDown(sender As Object, e As KeyEventArgs) Handles ETAList.KeyDown
        If e.Control AndAlso e.KeyCode = Keys.C Then
            Dim sb As New System.Text.StringBuilder()
            For Each item In ETAList.Items
                sb.AppendLine(item.ToString())
            Next
            ' An empty list leaves the clipboard unchanged, since SetText rejects empty text.
            If sb.Length > 0 Then
                Clipboard.SetText(sb.ToString())
            End If
        End If
    End Sub
End Class
