''' <summary>
''' A user control that edits one commission split row, where a split is a fixed fee plus a
''' percentage of a chosen base. The base is the loan amount, the gross fee, or LastAmount, which
''' the caller sets for the "After above deduction" choice. LoadData fills the controls from the
''' row, and SaveData writes them and the computed total back. Changes to the fee, percentage, split
''' type or GrossAmount all go through UpdateTotal, which refreshes the label and raises
''' ValueChanged.
''' </summary>
Public Class CommissionSplitDetail
    Implements crm.IDetailInterface(Of crmDBA.ClientDataSet.CommissionSplitRow)

#Region "Param"

    ''' <summary>
    ''' Raised by UpdateTotal with the current TotalAmount, so listeners can keep later splits or
    ''' running totals in step.
    ''' </summary>
    Public Event ValueChanged(ByVal sender As Object, ByVal Amount As Decimal)

    Public Property LoanAmount As Integer
    Public Property GrossAmount As Decimal
        Get
            Return _GrossAmount
        End Get
        Set(ByVal value As Decimal)
            ' Setting the gross recomputes straight away, because a Gross-based percentage depends
            ' on it.
            _GrossAmount = value
            UpdateTotal()
        End Set
    End Property
    ''' <summary>
    ''' The base for the AboveValue choice, supplied by the caller; setting it does not call
    ''' UpdateTotal.
    ''' </summary>
    Public Property LastAmount As Decimal
    Public ReadOnly Property TotalAmount As Decimal
        Get
            ' Each part counts only if entered, for example a fee of 500 plus 10% of a 20000 gross
            ' gives 500 + 2000 = 2500.
            Dim d As Decimal
            If TextboxFee.HasValue Then d = TextboxFee.GetDecimal()
            d += PercentageAmount
            Return d
        End Get
    End Property
    Public ReadOnly Property Percentage As Decimal
        Get
            Return TextboxPercentage.GetDecimal
        End Get
    End Property
    Public ReadOnly Property PercentageAmount As Decimal
        Get
            If TextboxPercentage.HasValue Then
                ' The text box holds a whole percent, so 10 becomes 0.1 before it is applied to
                ' the chosen base.
                Dim d As Decimal = TextboxPercentage.GetDecimal / 100

                ' When PercentageOf is None, the Select matches no case and the property returns
                ' the Decimal default of zero.
                Select Case PercentageOf
                    Case crmDBA.ClientDataSet.CommissionSplitRow.eSplitPercentageOf.Gross
                        Return d * GrossAmount
                    Case crmDBA.ClientDataSet.CommissionSplitRow.eSplitPercentageOf.loanAmount
                        Return d * LoanAmount
                    Case crmDBA.ClientDataSet.CommissionSplitRow.eSplitPercentageOf.AboveValue
                        Return d * LastAmount
                End Select
            Else
                Return 0
            End If
        End Get
    End Property

    Public Property PercentageOf As crmDBA.ClientDataSet.CommissionSplitRow.eSplitPercentageOf
        Get
            ' Maps the combo's display text to the enum; an empty combo means no percentage basis.
            Select Case ComboBoxSplitType.Text
                Case "Loan Amount"
                    Return crmDBA.ClientDataSet.CommissionSplitRow.eSplitPercentageOf.loanAmount
                Case "Gross Fee"
                    Return crmDBA.ClientDataSet.CommissionSplitRow.eSplitPercentageOf.Gross
                Case ""
                    Return crmDBA.ClientDataSet.CommissionSplitRow.eSplitPercentageOf.None
                Case "After above deduction"
                    Return crmDBA.ClientDataSet.CommissionSplitRow.eSplitPercentageOf.AboveValue
            End Select
        End Get
        Set(ByVal value As crmDBA.ClientDataSet.CommissionSplitRow.eSplitPercentageOf)
            ' None has no case here, so setting it leaves the combo text unchanged.
            Select Case value
                Case crmDBA.ClientDataSet.CommissionSplitRow.eSplitPercentageOf.loanAmount
                    ComboBoxSplitType.Text = "Loan Amount"
                Case crmDBA.ClientDataSet.CommissionSplitRow.eSplitPercentageOf.AboveValue
                    ComboBoxSplitType.Text = "After above deduction"
                Case crmDBA.ClientDataSet.CommissionSplitRow.eSplitPercentageOf.Gross
                    ComboBoxSplitType.Text = "Gross Fee"
            End Select
        End Set
    End Property

#End Region

    Private Sub NetworkSplit_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextboxPercentage.Validating

        UpdateTotal()
    End Sub

    Private Sub TextboxNetworkFee_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextboxFee.Validating
        UpdateTotal()
    End Sub
    Private Sub ComboBoxSplitType_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxSplitType.Validating
        UpdateTotal()
    End Sub


    Public Sub LoadData(ByVal Data As crmDBA.ClientDataSet.CommissionSplitRow) Implements crm.IDetailInterface(Of crmDBA.ClientDataSet.CommissionSplitRow).LoadData
        ComboBoxType.Text = Data.Who

        ' Null columns leave the text boxes as they are rather than clearing them.
        If Not Data.IsAmountNull Then TextboxFee.Text = Data.Amount.ToString
        If Not Data.IsPercentageNull Then TextboxPercentage.Text = Data.Percentage.ToString
        Try
            ' Any exception here is caught and ignored, so the rest of the row still loads.
            If Not Data.IsPercentageOfNull Then PercentageOf = Data.SplitPercentageOf
        Catch ex As Exception

        End Try

        ' Runs after every field is set, so the label and ValueChanged reflect the loaded row.
        UpdateTotal()
    End Sub

    Dim _Readonly As Boolean
    Public Property [ReadOnly] As Boolean Implements crm.IDetailInterface(Of crmDBA.ClientDataSet.CommissionSplitRow).ReadOnly
        Get
            Return _Readonly
        End Get
        Set(ByVal value As Boolean)
            _Readonly = value
            ' The stored flag also stops TextboxPercentage_TextChanged from re-enabling the
            ' split-type combo.
            ScreenUtils.SetReadOnly(value, Me)
        End Set
    End Property


    Public Sub SaveData(ByVal Data As crmDBA.ClientDataSet.CommissionSplitRow) Implements crm.IDetailInterface(Of crmDBA.ClientDataSet.CommissionSplitRow).SaveData
        crmDBA.DataAccess.updateString(Data, "Who", ComboBoxType.Text)
        crmDBA.DataAccess.updateNumeric(Data, "Amount", TextboxFee.Text)
        crmDBA.DataAccess.updateNumeric(Data, "Percentage", TextboxPercentage.Text)
        ' CStr on the enum writes its numeric value, which LoadData reads back through
        ' SplitPercentageOf.
        crmDBA.DataAccess.updateNumeric(Data, "PercentageOf", CStr(PercentageOf))
        ' The total is recomputed when saving and stored, so it matches the fields written just
        ' above.
        crmDBA.DataAccess.updateNumeric(Data, "TotalAmount", TotalAmount.ToString)
    End Sub

  
#Region "Total"

    Dim _GrossAmount As Decimal

    Public Sub UpdateTotal()
        ' Shown in parentheses in current-culture currency, e.g. "($2,500.00)" under an en-US
        ' culture.
        LabelAmount.Text = String.Format("({0})", TotalAmount.ToString("c"))
        RaiseEvent ValueChanged(Me, TotalAmount)
    End Sub


#End Region

    Public ReadOnly Property isDirty As Boolean Implements crm.IDetailInterface(Of crmDBA.ClientDataSet.CommissionSplitRow).isDirty
        Get

        End Get
    End Property

    
    Private Sub TextboxPercentage_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextboxPercentage.TextChanged
        If Not _Readonly Then
            ' Val reads the leading number, so empty or non-numeric text gives 0 and disables the
            ' split-type choice.
            ComboBoxSplitType.Enabled = Val(TextboxPercentage.Text) > 0
        End If
    End Sub
End Class
