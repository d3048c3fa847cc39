''' <summary>
''' Clicking any cell in the quotes grid selects its whole row and focuses the OK button.
''' </summary>
Public Class SelectQuote

    Private Sub Quotes_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Quotes.CurrentCellChanged
        If Quotes.VisibleRowCount > 0 Then
            Quotes.Select(Quotes.CurrentCell.RowNumber)
            Me.cmdOK.Focus()

        End If
    End Sub
End Class
