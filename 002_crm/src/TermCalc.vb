''' <summary>
''' Works out the life cover a client needs: the mortgage to be repaid plus the other debts and
''' lump sums to be met on death. The total is read from txtTotal once the dialog closes with OK.
''' </summary>
Public Class TermCalc

    Public Sub SetMortgageAmount(ByVal plngAmount As Long)
        numMortgage.Value = plngAmount
    End Sub

    Private Sub Amount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numMortgage.TextChanged, numDebts.TextChanged, numLumpSum.TextChanged
        txtTotal.Text = Format(numMortgage.ValueAsDouble + numDebts.ValueAsDouble + numLumpSum.ValueAsDouble, "#,##0")
    End Sub

End Class
