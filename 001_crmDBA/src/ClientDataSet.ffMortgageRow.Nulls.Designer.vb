Option Strict Off
Option Explicit On

Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ffMortgageRow
        Inherits Global.System.Data.DataRow
        
        Private tableffMortgage As ffMortgageDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BTL_ExpectedRentalIncome() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableffMortgage.BTL_ExpectedRentalIncomeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BTL_ExpectedRentalIncome' in table 'ffMortgage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableffMortgage.BTL_ExpectedRentalIncomeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BTL_TenantType() As String
            Get
                If Me.IsBTL_TenantTypeNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.BTL_TenantTypeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableffMortgage.BTL_TenantTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AdditionalBorrowingAmount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableffMortgage.AdditionalBorrowingAmountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AdditionalBorrowingAmount' in table 'ffMortgage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableffMortgage.AdditionalBorrowingAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AdditionalBorrowingReason() As String
            Get
                If Me.IsAdditionalBorrowingReasonNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.AdditionalBorrowingReasonColumn),String)
                End If
            End Get
            Set
                Me(Me.tableffMortgage.AdditionalBorrowingReasonColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Pref_Discount() As String
            Get
                If Me.IsPref_DiscountNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Pref_DiscountColumn),String)
                End If
            End Get
            Set
                Me(Me.tableffMortgage.Pref_DiscountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Pref_DiscountText() As String
            Get
                If Me.IsPref_DiscountTextNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffMortgage.Pref_DiscountTextColumn),String)
                End If
            End Get
            Set
                Me(Me.tableffMortgage.Pref_DiscountTextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Pref_No_ERC_OnOverPay() As String
            Get
                If Me.IsPref_No_ERC_OnOverPayNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableffMortgage.Pref_No_ERC_OnOverPayColumn),String)
                End If
            End Get
            Set
                Me(Me.tableffMortgage.Pref_No_ERC_OnOverPayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Pref_No_ERC_OnOverPayText() As String
            Get
                If Me.IsPref_No_ERC_OnOverPayTextNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableffMortgage.Pref_No_ERC_OnOverPayTextColumn),String)
                End If
            End Get
            Set
                Me(Me.tableffMortgage.Pref_No_ERC_OnOverPayTextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EquityAvailable() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableffMortgage.EquityAvailableColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EquityAvailable' in table 'ffMortgage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableffMortgage.EquityAvailableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CostOfMoving() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableffMortgage.CostOfMovingColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CostOfMoving' in table 'ffMortgage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableffMortgage.CostOfMovingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SalesInfoUID() As String
            Get
                If Me.IsSalesInfoUIDNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableffMortgage.SalesInfoUIDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableffMortgage.SalesInfoUIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AdditionalBorrowing() As String
            Get
                If Me.IsAdditionalBorrowingNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableffMortgage.AdditionalBorrowingColumn),String)
                End If
            End Get
            Set
                Me(Me.tableffMortgage.AdditionalBorrowingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Est_Monthly_Repayment() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableffMortgage.Est_Monthly_RepaymentColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Est_Monthly_Repayment' in table 'ffMortgage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableffMortgage.Est_Monthly_RepaymentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_DateNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Last_Modified_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_DateNull()
            Me(Me.tableffMortgage.Last_Modified_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_ByNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Last_Modified_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_ByNull()
            Me(Me.tableffMortgage.Last_Modified_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_DateNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Created_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_DateNull()
            Me(Me.tableffMortgage.Created_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_ByNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Created_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_ByNull()
            Me(Me.tableffMortgage.Created_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPref_UpperLimitOnCostsNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Pref_UpperLimitOnCostsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPref_UpperLimitOnCostsNull()
            Me(Me.tableffMortgage.Pref_UpperLimitOnCostsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPref_UpperLimitOnCostsTextNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Pref_UpperLimitOnCostsTextColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPref_UpperLimitOnCostsTextNull()
            Me(Me.tableffMortgage.Pref_UpperLimitOnCostsTextColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPref_FixCostsNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Pref_FixCostsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPref_FixCostsNull()
            Me(Me.tableffMortgage.Pref_FixCostsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPref_FixCostsTextNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Pref_FixCostsTextColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPref_FixCostsTextNull()
            Me(Me.tableffMortgage.Pref_FixCostsTextColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPref_CashbackNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Pref_CashbackColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPref_CashbackNull()
            Me(Me.tableffMortgage.Pref_CashbackColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPref_CashbackTextNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Pref_CashbackTextColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPref_CashbackTextNull()
            Me(Me.tableffMortgage.Pref_CashbackTextColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPref_No_ERCNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Pref_No_ERCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPref_No_ERCNull()
            Me(Me.tableffMortgage.Pref_No_ERCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPref_No_ERCTextNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Pref_No_ERCTextColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPref_No_ERCTextNull()
            Me(Me.tableffMortgage.Pref_No_ERCTextColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPref_No_ERC_TieInNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Pref_No_ERC_TieInColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPref_No_ERC_TieInNull()
            Me(Me.tableffMortgage.Pref_No_ERC_TieInColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPref_No_ERC_TieInTextNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Pref_No_ERC_TieInTextColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPref_No_ERC_TieInTextNull()
            Me(Me.tableffMortgage.Pref_No_ERC_TieInTextColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPref_No_HLCNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Pref_No_HLCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPref_No_HLCNull()
            Me(Me.tableffMortgage.Pref_No_HLCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPref_No_HLCTextNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Pref_No_HLCTextColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPref_No_HLCTextNull()
            Me(Me.tableffMortgage.Pref_No_HLCTextColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPref_SpeedNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Pref_SpeedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPref_SpeedNull()
            Me(Me.tableffMortgage.Pref_SpeedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPref_SpeedTextNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Pref_SpeedTextColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPref_SpeedTextNull()
            Me(Me.tableffMortgage.Pref_SpeedTextColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPref_AddFeesNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Pref_AddFeesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPref_AddFeesNull()
            Me(Me.tableffMortgage.Pref_AddFeesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPref_AddFeeTextNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Pref_AddFeeTextColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPref_AddFeeTextNull()
            Me(Me.tableffMortgage.Pref_AddFeeTextColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPref_VaryPaymentNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Pref_VaryPaymentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPref_VaryPaymentNull()
            Me(Me.tableffMortgage.Pref_VaryPaymentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPref_VaryPaymentTextNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Pref_VaryPaymentTextColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPref_VaryPaymentTextNull()
            Me(Me.tableffMortgage.Pref_VaryPaymentTextColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPref_LinkSavingsNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Pref_LinkSavingsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPref_LinkSavingsNull()
            Me(Me.tableffMortgage.Pref_LinkSavingsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPref_LinkSavingsTextNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Pref_LinkSavingsTextColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPref_LinkSavingsTextNull()
            Me(Me.tableffMortgage.Pref_LinkSavingsTextColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPref_IncomeChangeNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Pref_IncomeChangeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPref_IncomeChangeNull()
            Me(Me.tableffMortgage.Pref_IncomeChangeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPref_IncomeChangeTextNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Pref_IncomeChangeTextColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPref_IncomeChangeTextNull()
            Me(Me.tableffMortgage.Pref_IncomeChangeTextColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPref_ExpendChangeNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Pref_ExpendChangeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPref_ExpendChangeNull()
            Me(Me.tableffMortgage.Pref_ExpendChangeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPref_ExpendChangeTextNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Pref_ExpendChangeTextColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPref_ExpendChangeTextNull()
            Me(Me.tableffMortgage.Pref_ExpendChangeTextColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPref_PayOffNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Pref_PayOffColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPref_PayOffNull()
            Me(Me.tableffMortgage.Pref_PayOffColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPref_PayOffTextNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Pref_PayOffTextColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPref_PayOffTextNull()
            Me(Me.tableffMortgage.Pref_PayOffTextColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPref_MoveHomeNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Pref_MoveHomeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPref_MoveHomeNull()
            Me(Me.tableffMortgage.Pref_MoveHomeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPref_MoveHomeTextNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Pref_MoveHomeTextColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPref_MoveHomeTextNull()
            Me(Me.tableffMortgage.Pref_MoveHomeTextColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPref_ConcernedAboutRatesMovementsNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Pref_ConcernedAboutRatesMovementsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPref_ConcernedAboutRatesMovementsNull()
            Me(Me.tableffMortgage.Pref_ConcernedAboutRatesMovementsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPref_ConcernedAboutRatesMovementsTextNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Pref_ConcernedAboutRatesMovementsTextColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPref_ConcernedAboutRatesMovementsTextNull()
            Me(Me.tableffMortgage.Pref_ConcernedAboutRatesMovementsTextColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAttitude_InterestOnlyNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Attitude_InterestOnlyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAttitude_InterestOnlyNull()
            Me(Me.tableffMortgage.Attitude_InterestOnlyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAttitude_NoRepaymentMethodNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Attitude_NoRepaymentMethodColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAttitude_NoRepaymentMethodNull()
            Me(Me.tableffMortgage.Attitude_NoRepaymentMethodColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAttitude_RepaymentNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Attitude_RepaymentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAttitude_RepaymentNull()
            Me(Me.tableffMortgage.Attitude_RepaymentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLoan_PurposeNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Loan_PurposeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLoan_PurposeNull()
            Me(Me.tableffMortgage.Loan_PurposeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValuationNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.ValuationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValuationNull()
            Me(Me.tableffMortgage.ValuationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPurchase_PriceNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Purchase_PriceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPurchase_PriceNull()
            Me(Me.tableffMortgage.Purchase_PriceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLoan_AmountNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Loan_AmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLoan_AmountNull()
            Me(Me.tableffMortgage.Loan_AmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInterestOnly_AmountNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.InterestOnly_AmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInterestOnly_AmountNull()
            Me(Me.tableffMortgage.InterestOnly_AmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTermNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.TermColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTermNull()
            Me(Me.tableffMortgage.TermColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDepositNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.DepositColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDepositNull()
            Me(Me.tableffMortgage.DepositColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDeposit_SourceNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Deposit_SourceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDeposit_SourceNull()
            Me(Me.tableffMortgage.Deposit_SourceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProve_Income_1Null() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Prove_Income_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProve_Income_1Null()
            Me(Me.tableffMortgage.Prove_Income_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProve_Income_2Null() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Prove_Income_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProve_Income_2Null()
            Me(Me.tableffMortgage.Prove_Income_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExist_LenderNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Exist_LenderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExist_LenderNull()
            Me(Me.tableffMortgage.Exist_LenderColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBTL_ExpectedRentalIncomeNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.BTL_ExpectedRentalIncomeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBTL_ExpectedRentalIncomeNull()
            Me(Me.tableffMortgage.BTL_ExpectedRentalIncomeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBTL_TenantTypeNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.BTL_TenantTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBTL_TenantTypeNull()
            Me(Me.tableffMortgage.BTL_TenantTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAdditionalBorrowingAmountNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.AdditionalBorrowingAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAdditionalBorrowingAmountNull()
            Me(Me.tableffMortgage.AdditionalBorrowingAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
