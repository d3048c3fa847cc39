Imports crmDBA

''' <summary>
''' The mortgage part of a Sesame eNBS submission: loan, term, fees, basis of advice and the
''' yes/no declarations. It loads from the product and its mortgage and commission records, or
''' read-only from what was submitted, and is checked as it changes.
''' </summary>
Public Class eNbsMortgage
    Implements IDetailInterface(Of ClientDataSet.ClientProductsRow)

    Event DataChanged()

    ''' <summary>
    ''' Set by any user edit through OnValueChanged and cleared only at the end of LoadData;
    ''' ReadonlyLoad and SaveData leave it as it is.
    ''' </summary>
    Private _isdirty As Boolean
    ''' <summary>
    ''' While True, OnValueChanged does nothing, so controls filled by the loaders neither mark the
    ''' data dirty nor raise DataChanged.
    ''' </summary>
    Private _isLoading As Boolean
    Private _ReadOnly As Boolean

    Public ReadOnly Property isDirty() As Boolean Implements IDetailInterface(Of ClientDataSet.ClientProductsRow).isDirty
        Get
            Return _isdirty
        End Get
    End Property

    Public Sub LoadData(ByVal Data As ClientDataSet.ClientProductsRow) Implements IDetailInterface(Of ClientDataSet.ClientProductsRow).LoadData
        ' A missing row leaves the controls and both flags untouched.
        If Data Is Nothing Then Exit Sub
        _isLoading = True
        ' The fees come from the product's commission records, one per basis, not from the product
        ' row, and SaveData does not write them back.
        NumberBoxProcFee.Text = GlobalApp.ClientData.GetCommissionGrossAmount(Data.ID, Client.CommissionBasis.Proc_Fee).ToString
        NumberBoxClientFee.Text = GlobalApp.ClientData.GetCommissionGrossAmount(Data.ID, Client.CommissionBasis.Client_Fee).ToString
        ' "Yes" and "No" pick "Advised" and "Non Advised"; any other value selects the first item.
        ' SaveData writes "Yes" only when the text is exactly "Advised" and "No" for everything
        ' else.
        Select Case DataAccess.dbnonull(Data("Advised_Sale"))
            Case "Yes" : ComboBoxBasisOfAdvice.SelectedIndex = ComboBoxBasisOfAdvice.FindStringExact("Advised")
            Case "No" : ComboBoxBasisOfAdvice.SelectedIndex = ComboBoxBasisOfAdvice.FindStringExact("Non Advised")
            Case Else : ComboBoxBasisOfAdvice.SelectedIndex = 0
        End Select

        ' The record is found by client reference and product id. When there is none, or a column
        ' is DBNull, the control keeps whatever it held before. Self certification is the only
        ' declaration read from or saved to this record.
        Dim mortgage As ClientDataSet.MortgageDetailsRow = GlobalApp.ClientData.DB.MortgageDetails.FindByClientRefID(Data.ClientRef, Data.ID)
        If mortgage IsNot Nothing Then
            If Not IsDBNull(mortgage("Loan_Amount")) Then NumberBoxLoanAmount.Text = mortgage("Loan_Amount").ToString
            If Not IsDBNull(mortgage("Term")) Then NumberBoxMortgageTerm.Text = mortgage("Term").ToString
            If Not IsDBNull(mortgage("SelfCert")) Then OptionYesNoSelfCertification.SetValue(CBool(mortgage("SelfCert")))
        End If
        ' The flags are reset only after every control is filled, so the change events raised
        ' above were ignored.
        _isLoading = False
        _isdirty = False
        ' Run so the error marks show as soon as the data is loaded; its result is not used here.
        isValid()
    End Sub

    ''' <summary>
    ''' Shows what was submitted, read-only.
    ''' </summary>
    Public Sub ReadonlyLoad(ByVal Data As dsSesame.MortgageDetailsRow)
        ' The dirty flag is not reset and isValid is not run, so error marks from an earlier check
        ' stay as they were.
        _isLoading = True
        ' Going through the property also passes this control to ScreenUtils.SetReadOnly.
        Me.ReadOnly = True
        NumberBoxProcFee.Text = DataAccess.dbnonull(Data("ProcFee"))
        NumberBoxClientFee.Text = DataAccess.dbnonull(Data("ClientFee"))
        NumberBoxLoanAmount.Text = DataAccess.dbnonull(Data("AmtBorrowed"))
        NumberBoxMortgageTerm.Text = DataAccess.dbnonull(Data("MTerm"))
        ' FindStringExact gives -1 when no item matches, which leaves nothing selected.
        ComboBoxBasisOfAdvice.SelectedIndex = ComboBoxBasisOfAdvice.FindStringExact(DataAccess.dbnonull(Data("BOA")))
        If Not IsDBNull(Data("SelfCert")) Then OptionYesNoSelfCertification.SetValue(Data.SelfCert)
        If Not IsDBNull(Data("HLTV")) Then OptionYesNoLTV.SetValue(Data.HLTV)
        If Not IsDBNull(Data("ForeignCurrencyInd")) Then OptionYesNoForeignCurrencyLoan.SetValue(Data.ForeignCurrencyInd)
        If Not IsDBNull(Data("ConsDebtInd")) Then OptionYesNoConsolidateExistDebt.SetValue(Data.ConsDebtInd)
        If Not IsDBNull(Data("RTB")) Then OptionYesNoRTB.SetValue(Data.RTB)
        _isLoading = False
    End Sub

    Public Property [ReadOnly]() As Boolean Implements IDetailInterface(Of ClientDataSet.ClientProductsRow).ReadOnly
        Get
            Return _ReadOnly
        End Get
        Set(ByVal value As Boolean)
            _ReadOnly = value
            ScreenUtils.SetReadOnly(value, Me)
        End Set
    End Property

    ''' <summary>
    ''' Writes the basis of advice to the product and the loan, term and self certification to its
    ''' mortgage record.
    ''' </summary>
    Public Sub SaveData(ByVal Data As ClientDataSet.ClientProductsRow) Implements IDetailInterface(Of ClientDataSet.ClientProductsRow).SaveData
        Data.Advised_Sale = IIf(ComboBoxBasisOfAdvice.Text = "Advised", "Yes", "No")
        Dim mortgage As ClientDataSet.MortgageDetailsRow = GlobalApp.ClientData.DB.MortgageDetails.FindByClientRefID(Data.ClientRef, Data.ID)
        ' With no mortgage record, only the basis of advice is saved.
        If mortgage IsNot Nothing Then
            DataAccess.updateNumeric(mortgage, "Loan_Amount", NumberBoxLoanAmount.Text)
            DataAccess.updateNumeric(mortgage, "Term", NumberBoxMortgageTerm.Text)
            mortgage("SelfCert") = OptionYesNoSelfCertification.GetValue
        End If
    End Sub

    ''' <summary>
    ''' Every text or selection change goes through OnValueChanged, where the loading guard applies.
    ''' </summary>
    Private Sub ControlValue_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumberBoxClientFee.TextChanged, NumberBoxProcFee.TextChanged, NumberBoxLoanAmount.TextChanged, NumberBoxMortgageTerm.TextChanged, ComboBoxBasisOfAdvice.SelectedIndexChanged
        OnValueChanged()
    End Sub

    Private Sub Option_ValueChanged(ByVal sender As Object, ByVal value As Boolean) Handles OptionYesNoSelfCertification.ValueChanged, OptionYesNoLTV.ValueChanged, OptionYesNoForeignCurrencyLoan.ValueChanged, OptionYesNoConsolidateExistDebt.ValueChanged, OptionYesNoRTB.ValueChanged
        OnValueChanged()
    End Sub

    Private Sub OnValueChanged()
        ' This skips changes made during LoadData or ReadonlyLoad.
        If _isLoading Then Exit Sub
        _isdirty = True
        isValid()
        ' Raised after isValid, so a handler sees the error marks already updated.
        RaiseEvent DataChanged()
    End Sub

    ''' <summary>
    ''' A fee (procuration or client), the loan and term, the basis of advice and every
    ''' declaration are needed.
    ''' </summary>
    Public Function isValid() As Boolean
        Dim ReturnBack As Boolean = True
        ' Cleared first so that marks from the previous check do not linger; each failing rule
        ' then sets its own.
        ErrorProvider.Clear()
        ' Only one fee has to be above 0. For example, a client fee of 0 with a procuration fee of
        ' 250 passes; both at 0 mark both boxes.
        If NumberBoxClientFee.GetDecimal <= 0 And NumberBoxProcFee.GetDecimal <= 0 Then
            ReturnBack = False
            ErrorProvider.SetError(NumberBoxClientFee, "A value greater than 0 is required.")
            ErrorProvider.SetError(NumberBoxProcFee, "A value greater than 0 is required.")
        End If
        If NumberBoxLoanAmount.GetDecimal <= 0 Then
            ReturnBack = False
            ErrorProvider.SetError(NumberBoxLoanAmount, "A value greater than 0 is required.")
        End If
        ' The term is read as an integer, unlike the decimal amounts above.
        If NumberBoxMortgageTerm.GetInteger <= 0 Then
            ReturnBack = False
            ErrorProvider.SetError(NumberBoxMortgageTerm, "A value greater than 0 is required.")
        End If
        If ComboBoxBasisOfAdvice.Text.Trim = "" Then
            ReturnBack = False
            ErrorProvider.SetError(ComboBoxBasisOfAdvice, "A value is required.")
        End If
        ' Each of the five declarations needs an answer; an empty GetValueString counts as
        ' unanswered.
        For Each opt As OptionYesNo In New OptionYesNo() {OptionYesNoSelfCertification, OptionYesNoLTV, OptionYesNoForeignCurrencyLoan, OptionYesNoConsolidateExistDebt, OptionYesNoRTB}
            If opt.GetValueString = "" Then
                ReturnBack = False
                ErrorProvider.SetError(opt, "Please answer Yes or No.")
            End If
        Next
        ' Every rule is checked without stopping at the first failure, so all failing controls are
        ' marked together.
        Return ReturnBack
    End Function

End Class
