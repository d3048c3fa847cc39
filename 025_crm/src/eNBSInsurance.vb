' Edits the insurance details of one client product: premium, payment frequency, basis of advice,
' country of advice, and the procuration and client fees. LoadData fills the controls from a
' ClientProductsRow and its matching InsuranceDetails row, and SaveData writes the edited values
' back to both rows. ReadOnlyLoadData is a separate display-only path that locks the controls and
' fills them from a dsSesame row. Every control change marks the form dirty, runs isValid and
' raises DataChanged.
Imports crmDBA

Public Class eNBSInsurance
    Implements IDetailInterface(Of ClientDataSet.ClientProductsRow)

    ''' <summary>
    ''' Raised after each edit to a fee, premium or combo box, once the dirty flag is set and
    ''' validation has run.
    ''' </summary>
    Event DataChanged()

    ''' <summary>
    ''' Set by ControlValue_Changed; only LoadData clears it.
    ''' </summary>
    Private _isdirty As Boolean
    Public ReadOnly Property isDirty() As Boolean Implements IDetailInterface(Of ClientDataSet.ClientProductsRow).isDirty
        Get
            Return _isdirty
        End Get
    End Property


    ''' <summary>
    ''' A Nothing row leaves the controls and the dirty flag untouched. The fees are not columns of
    ''' the row; they are summed commission amounts looked up by the product ID.
    ''' </summary>
    Public Sub LoadData(ByVal Data As crmDBA.ClientDataSet.ClientProductsRow) Implements IDetailInterface(Of ClientDataSet.ClientProductsRow).LoadData
        If Not Data Is Nothing Then
            Me.NumberBoxProcfeeAmount.Text = GlobalApp.ClientData.GetCommissionGrossAmount(Data.ID, crmDBA.Client.CommissionBasis.Proc_Fee).ToString
            Me.NumberBoxClientFee.Text = GlobalApp.ClientData.GetCommissionGrossAmount(Data.ID, crmDBA.Client.CommissionBasis.Client_Fee).ToString


            If Not Data.IsPaymentNull Then Me.NumberBoxPremium.Text = Data.Payment.ToString


            ' The stored "Yes"/"No" becomes the combo text "Advised"/"Non Advised". Any other
            ' value searches for an empty item; FindStringExact returns -1 when there is none,
            ' which clears the selection.
            If Data.Advised_Sale = "Yes" Then
                ComboBoxBasisOfAdvice.SelectedIndex = ComboBoxBasisOfAdvice.FindStringExact("Advised")
            ElseIf Data.Advised_Sale.Equals("No") Then
                ComboBoxBasisOfAdvice.SelectedIndex = ComboBoxBasisOfAdvice.FindStringExact("Non Advised")
            Else
                ComboBoxBasisOfAdvice.SelectedIndex = ComboBoxBasisOfAdvice.FindStringExact("")
            End If

            ComboBoxFrequency.Text = GetFrequencyStringFromLetter(Data.Payment_Feq)

            Dim lists As UserData.ListsRow() = GlobalApp.User.GetListRowsByGroupName("CAGI")
            ' The passporting list is rebound only when the "CAGI" group has rows. Otherwise the
            ' combo keeps its existing items.
            If lists.Length > 0 Then
                ComboBoxPassporting.DataSource = lists

            End If

            ' The country of advice is kept on the InsuranceDetails row matched by client
            ' reference and product ID, not on the product row.
            Dim ldt As ClientDataSet.InsuranceDetailsRow = GlobalApp.ClientData.DB.InsuranceDetails.FindByClientRefID(Data.ClientRef, Data.ID)
            Me.ComboBoxPassporting.SelectedIndex = Me.ComboBoxPassporting.FindStringExact(ldt.Country_Advice_Given_In)
            _isdirty = False
        End If
    End Sub

    ''' <summary>
    ''' Sets ReadOnly first, so every input is disabled before the values arrive. The basis of
    ''' advice text in the row is matched directly against the combo items, with no Yes/No mapping.
    ''' </summary>
    Public Sub ReadOnlyLoadData(ByVal Data As crmDBA.dsSesame.InsuranceDetailsRow)
        Me.ReadOnly = True

        Me.NumberBoxProcfeeAmount.Text = Data.InitCommission.ToString
        Me.NumberBoxClientFee.Text = Data.ClientFee.ToString
        Me.NumberBoxPremium.Text = Data.PremAmt.ToString
        Me.ComboBoxBasisOfAdvice.SelectedIndex = Me.ComboBoxBasisOfAdvice.FindStringExact(Data.BOA)
        Me.ComboBoxFrequency.Text = GetFrequencyStringFromLetter(Data.PremFreq)
        Dim lists As UserData.ListsRow() = GlobalApp.User.GetListRowsByGroupName("CAGI")
        If lists.Length > 0 Then
            ' Items are cleared before the list is bound to the combo.
            Me.ComboBoxPassporting.Items.Clear()
            Me.ComboBoxPassporting.DataSource = lists
        End If
        Me.ComboBoxPassporting.SelectedIndex = Me.ComboBoxPassporting.FindStringExact(Data.Passporting)
    End Sub

    Private _ReadOnly As Boolean
    ''' <summary>
    ''' Setting this enables or disables all six inputs together through SetEnabled.
    ''' </summary>
    Public Property [ReadOnly]() As Boolean Implements IDetailInterface(Of ClientDataSet.ClientProductsRow).ReadOnly
        Get
            Return _ReadOnly

        End Get
        Set(ByVal value As Boolean)
            _ReadOnly = value
            Me.SetEnabled(Not value)
        End Set
    End Property

    ''' <summary>
    ''' Any basis of advice other than exactly "Advised" is saved as "No", and that includes a blank
    ''' selection. The frequency is stored as its first letter, the same letter form that LoadData
    ''' passes to GetFrequencyStringFromLetter.
    ''' </summary>
    Public Sub SaveData(ByVal Data As crmDBA.ClientDataSet.ClientProductsRow) Implements IDetailInterface(Of ClientDataSet.ClientProductsRow).SaveData
        Data.Payment = Convert.ToDouble(Me.NumberBoxPremium.GetDecimal)
        If Me.ComboBoxBasisOfAdvice.Text.Equals("Advised") Then
            Data.Advised_Sale = "Yes"
        Else
            Data.Advised_Sale = "No"
        End If
        Data.Payment_Feq = Me.ComboBoxFrequency.Text.Substring(0, 1)

        ' Writes to the same InsuranceDetails row that LoadData read the country from.
        Dim ldt As ClientDataSet.InsuranceDetailsRow = GlobalApp.ClientData.DB.InsuranceDetails.FindByClientRefID(Data.ClientRef, Data.ID)
        ldt.Country_Advice_Given_In = Me.ComboBoxPassporting.Text
    End Sub

    Private Sub SetEnabled(ByVal isEnabled As Boolean)
        With Me
            .NumberBoxClientFee.Enabled = isEnabled
            .NumberBoxPremium.Enabled = isEnabled
            .NumberBoxProcfeeAmount.Enabled = isEnabled
            .ComboBoxBasisOfAdvice.Enabled = isEnabled
            .ComboBoxFrequency.Enabled = isEnabled
            .ComboBoxPassporting.Enabled = isEnabled
        End With
    End Sub

    ''' <summary>
    ''' LoadData's SelectedIndex assignments also run this handler; LoadData clears the dirty flag
    ''' afterwards. Validation runs on every change so the error icons stay current.
    ''' </summary>
    Private Sub ControlValue_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumberBoxClientFee.TextChanged, NumberBoxPremium.TextChanged, NumberBoxProcfeeAmount.TextChanged, ComboBoxBasisOfAdvice.SelectedIndexChanged, ComboBoxFrequency.SelectedIndexChanged, ComboBoxPassporting.SelectedIndexChanged
        _isdirty = True
        isValid()
        RaiseEvent DataChanged()
    End Sub

    ''' <summary>
    ''' Clears every error icon and then runs each check on its own, so all the failing fields show
    ''' errors at once. The two fees pass together if either one is above zero: a client fee of 0
    ''' with a procuration fee of 150 is accepted.
    ''' </summary>
    Public Function isValid() As Boolean
        Dim ReturnBack As Boolean = True
        Me.ErrorProvider.Clear()
        If Me.NumberBoxClientFee.GetDecimal <= 0 And Me.NumberBoxProcfeeAmount.GetDecimal <= 0 Then
            ReturnBack = False
            Me.ErrorProvider.SetError(Me.NumberBoxClientFee, "A value greater than 0 is required.")
            Me.ErrorProvider.SetError(Me.NumberBoxProcfeeAmount, "A value greater than 0 is required.")
        End If
        ' Counts only the digits, so "1,234,567.89" counts as 9 and passes the limit of 10.
        If DeTokenedLength(NumberBoxClientFee.Text) > 10D Then
            ReturnBack = False
            Me.ErrorProvider.SetError(Me.NumberBoxClientFee, "A value cant be greater than 8 didgets and 2 decimal places long")
        End If
        If Me.NumberBoxPremium.GetDecimal <= 0 Then
            ReturnBack = False
            Me.ErrorProvider.SetError(Me.NumberBoxPremium, "A value greater than 0 is required.")
        End If
        ' The premium allows at most 7 digits, counted the same way.
        If DeTokenedLength(NumberBoxPremium.Text) > 7 Then ' MaxLength - MaxDecimals
            ReturnBack = False
            Me.ErrorProvider.SetError(Me.NumberBoxPremium, String.Format("A value cant be greater than {0} didgets and 2 decimal places long", 7))
        End If
        If DeTokenedLength(NumberBoxProcfeeAmount.Text) > 10D Then
            ReturnBack = False
            Me.ErrorProvider.SetError(Me.NumberBoxProcfeeAmount, "A value cant be greater than 8 didgets and 2 decimal places long")
        End If
        If Me.ComboBoxBasisOfAdvice.Text.Trim.Equals("") Then
            ReturnBack = False
            Me.ErrorProvider.SetError(Me.ComboBoxBasisOfAdvice, "A value is required.")
        End If
        If Me.ComboBoxFrequency.Text.Trim.Equals("") Then
            ReturnBack = False
            Me.ErrorProvider.SetError(Me.ComboBoxFrequency, "A value is required.")
        End If
        If Me.ComboBoxPassporting.Text.Trim.Equals("") Then
            ReturnBack = False
            Me.ErrorProvider.SetError(Me.ComboBoxPassporting, "A value is required.")
        End If

        If Me.ComboBoxBasisOfAdvice.Text.Trim.Equals("") Then
            ReturnBack = False
            Me.ErrorProvider.SetError(Me.ComboBoxBasisOfAdvice, "A value is required.")
        End If

        Return ReturnBack
    End Function

    ''' <summary>
    ''' Nothing here resets this flag once it is set, so the high-premium message appears at most
    ''' once for each instance of the control.
    ''' </summary>
    Private PremiumWarningOk As Boolean = False
    Private Sub WarnUserIfPremiumIsAboveWarningAmount()
        If PremiumWarningOk Then Exit Sub
        ' check for clietn enbs field first
        Dim clientenbsPersonalMaxValue As String = GlobalApp.User.GetValue("MaxENBSPremiumAmount", "25000")
        Dim MaxClientENBSAmount As Decimal = 25000
        If Not Decimal.TryParse(clientenbsPersonalMaxValue, MaxClientENBSAmount) Then MaxClientENBSAmount = 25000
        If Me.NumberBoxPremium.GetDecimal() > MaxClientENBSAmount Then
            MessageBox.Show("Your premium amount is " & ChrW(163) & Me.NumberBoxPremium.Text & " please check this is ok ?", "High Premium Warning [greater than " & ChrW(163) & MaxClientENBSAmount.ToString & "]", MessageBoxButtons.OK, MessageBoxIcon.Information)
            PremiumWarningOk = True
            ' Puts focus back on the premium box so the user can correct the amount straight away.
            Me.NumberBoxPremium.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Runs after the premium box has lost focus and passed its validation, not on each keystroke.
    ''' </summary>
    Private Sub NumberBoxPremium_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumberBoxPremium.Validated
        WarnUserIfPremiumIsAboveWarningAmount()
    End Sub
    ''' <summary>
    ''' The number of digits in an amount as typed, without the separators, currency sign or decimal
    ''' point: "12,345.67" gives 7. The eNBS amount fields allow 8 digits and 2 decimal places.
    ''' </summary>
    Private Shared Function DeTokenedLength(ByVal text As String) As Integer
        If text Is Nothing Then Return 0
        Dim count As Integer = 0
        For Each c As Char In text
            If Char.IsDigit(c) Then count += 1
        Next
        Return count
    End Function

End Class
