' Applicant income entry: editing an income field recomputes the total annual income box, and one
' ReadOnly switch locks the fields and the total together.
Imports System.ComponentModel

Public Class IncomeOfApplicant

#Region "Constructor"

    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

#Region " Readonly "

    Private mReadOnly As Boolean = False

    ''' <summary>
    ''' DefaultValue(False) matches the field's starting value, so the designer leaves the property
    ''' out of generated code when it stays False.
    ''' </summary>
    <DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mReadOnly = Value
            ' Pushes the flag to both the field panel and the total box on every set.
            ScreenUtils.SetReadOnly(mReadOnly, pnlFields, numTotalAnnualIncome)
        End Set
    End Property

#End Region

#Region " Event Procs "

    ''' <summary>
    ''' The two earlier-year profit fields and take-home pay also trigger this, but never enter the
    ''' check or the sum.
    ''' </summary>
    Private Sub num_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numBasicSalary.ValueChanged, numGuaranteedAdditional.ValueChanged, numRegularAdditional.ValueChanged, numAnyOtherIncome.ValueChanged, numOtherEarnedIncome.ValueChanged, numNetProfitLastYear.ValueChanged, numNetProfitPrevYear.ValueChanged, numNetProfitPrevPrevYear.ValueChanged, numNetMonthlyTakeHomePay.ValueChanged
        If numBasicSalary.HasValue Or _
        numGuaranteedAdditional.HasValue Or _
        numRegularAdditional.HasValue Or _
        numAnyOtherIncome.HasValue Or _
        numNetProfitLastYear.HasValue Or _
        numOtherEarnedIncome.HasValue Then
            ' For example, basic salary 30000 plus regular additional 2000, with the other four at
            ' 0, gives 32000.
            numTotalAnnualIncome.Value = numBasicSalary.ValueAsDouble + _
            numGuaranteedAdditional.ValueAsDouble + _
            numRegularAdditional.ValueAsDouble + _
            numAnyOtherIncome.ValueAsDouble + _
            numNetProfitLastYear.ValueAsDouble + _
            numOtherEarnedIncome.ValueAsDouble
        Else
            ' When all six summed fields are empty, the total is cleared rather than shown as
            ' zero.
            numTotalAnnualIncome.Value = Nothing
        End If
    End Sub

#End Region

End Class
