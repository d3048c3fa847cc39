''' <summary>
''' Keeps a read-only switch and a computed annual income total for an applicant's income form. Nine
''' income boxes trigger a recalculation when they change, but only six of them are added into the
''' total.
''' </summary>
Public Class IncomeOfApplicant

    Private mReadOnly As Boolean = False


    <System.ComponentModel.DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal value As Boolean)
            mReadOnly = value
            ' Each time the flag is set, it is applied to the field panel and to the total box.
            crm.ScreenUtils.SetReadOnly(mReadOnly, pnlFields, numTotalAnnualIncome)
        End Set
    End Property

    Private Sub num_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles numOtherEarnedIncome.ValueChanged, numNetMonthlyTakeHomePay.ValueChanged, numAnyOtherIncome.ValueChanged, numNetProfitPrevPrevYear.ValueChanged, numNetProfitPrevYear.ValueChanged, numNetProfitLastYear.ValueChanged, numRegularAdditional.ValueChanged, numGuaranteedAdditional.ValueChanged, numBasicSalary.ValueChanged

        ' The total is left blank rather than zero when none of the six summed boxes holds a
        ' value.
        If numBasicSalary.HasValue OrElse numGuaranteedAdditional.HasValue OrElse numRegularAdditional.HasValue OrElse numAnyOtherIncome.HasValue OrElse numNetProfitLastYear.HasValue OrElse numOtherEarnedIncome.HasValue Then

            ' For example, basic 30000, guaranteed 2000 and regular 1000, with the other three at
            ' 0, gives 33000.
            numTotalAnnualIncome.Value = numBasicSalary.ValueAsDouble + numGuaranteedAdditional.ValueAsDouble + numRegularAdditional.ValueAsDouble + numAnyOtherIncome.ValueAsDouble + numNetProfitLastYear.ValueAsDouble + numOtherEarnedIncome.ValueAsDouble
        Else
            numTotalAnnualIncome.Value = Nothing
        End If

    End Sub

End Class
