Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class ffMortgageDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnClientRef As Global.System.Data.DataColumn
        
        Private columnUID As Global.System.Data.DataColumn
        
        Private columnLast_Modified_Date As Global.System.Data.DataColumn
        
        Private columnLast_Modified_By As Global.System.Data.DataColumn
        
        Private columnCreated_Date As Global.System.Data.DataColumn
        
        Private columnCreated_By As Global.System.Data.DataColumn
        
        Private columnPref_UpperLimitOnCosts As Global.System.Data.DataColumn
        
        Private columnPref_UpperLimitOnCostsText As Global.System.Data.DataColumn
        
        Private columnPref_FixCosts As Global.System.Data.DataColumn
        
        Private columnPref_FixCostsText As Global.System.Data.DataColumn
        
        Private columnPref_Cashback As Global.System.Data.DataColumn
        
        Private columnPref_CashbackText As Global.System.Data.DataColumn
        
        Private columnPref_No_ERC As Global.System.Data.DataColumn
        
        Private columnPref_No_ERCText As Global.System.Data.DataColumn
        
        Private columnPref_No_ERC_TieIn As Global.System.Data.DataColumn
        
        Private columnPref_No_ERC_TieInText As Global.System.Data.DataColumn
        
        Private columnPref_No_HLC As Global.System.Data.DataColumn
        
        Private columnPref_No_HLCText As Global.System.Data.DataColumn
        
        Private columnPref_Speed As Global.System.Data.DataColumn
        
        Private columnPref_SpeedText As Global.System.Data.DataColumn
        
        Private columnPref_AddFees As Global.System.Data.DataColumn
        
        Private columnPref_AddFeeText As Global.System.Data.DataColumn
        
        Private columnPref_VaryPayment As Global.System.Data.DataColumn
        
        Private columnPref_VaryPaymentText As Global.System.Data.DataColumn
        
        Private columnPref_LinkSavings As Global.System.Data.DataColumn
        
        Private columnPref_LinkSavingsText As Global.System.Data.DataColumn
        
        Private columnPref_IncomeChange As Global.System.Data.DataColumn
        
        Private columnPref_IncomeChangeText As Global.System.Data.DataColumn
        
        Private columnPref_ExpendChange As Global.System.Data.DataColumn
        
        Private columnPref_ExpendChangeText As Global.System.Data.DataColumn
        
        Private columnPref_PayOff As Global.System.Data.DataColumn
        
        Private columnPref_PayOffText As Global.System.Data.DataColumn
        
        Private columnPref_MoveHome As Global.System.Data.DataColumn
        
        Private columnPref_MoveHomeText As Global.System.Data.DataColumn
        
        Private columnPref_ConcernedAboutRatesMovements As Global.System.Data.DataColumn
        
        Private columnPref_ConcernedAboutRatesMovementsText As Global.System.Data.DataColumn
        
        Private columnAttitude_InterestOnly As Global.System.Data.DataColumn
        
        Private columnAttitude_NoRepaymentMethod As Global.System.Data.DataColumn
        
        Private columnAttitude_Repayment As Global.System.Data.DataColumn
        
        Private columnLoan_Purpose As Global.System.Data.DataColumn
        
        Private columnValuation As Global.System.Data.DataColumn
        
        Private columnPurchase_Price As Global.System.Data.DataColumn
        
        Private columnLoan_Amount As Global.System.Data.DataColumn
        
        Private columnInterestOnly_Amount As Global.System.Data.DataColumn
        
        Private columnTerm As Global.System.Data.DataColumn
        
        Private columnDeposit As Global.System.Data.DataColumn
        
        Private columnDeposit_Source As Global.System.Data.DataColumn
        
        Private columnProve_Income_1 As Global.System.Data.DataColumn
        
        Private columnProve_Income_2 As Global.System.Data.DataColumn
        
        Private columnExist_Lender As Global.System.Data.DataColumn
        
        Private columnBTL_ExpectedRentalIncome As Global.System.Data.DataColumn
        
        Private columnBTL_TenantType As Global.System.Data.DataColumn
        
        Private columnAdditionalBorrowingAmount As Global.System.Data.DataColumn
        
        Private columnAdditionalBorrowingReason As Global.System.Data.DataColumn
        
        Private columnPref_Discount As Global.System.Data.DataColumn
        
        Private columnPref_DiscountText As Global.System.Data.DataColumn
        
        Private columnPref_No_ERC_OnOverPay As Global.System.Data.DataColumn
        
        Private columnPref_No_ERC_OnOverPayText As Global.System.Data.DataColumn
        
        Private columnEquityAvailable As Global.System.Data.DataColumn
        
        Private columnCostOfMoving As Global.System.Data.DataColumn
        
        Private columnSalesInfoUID As Global.System.Data.DataColumn
        
        Private columnAdditionalBorrowing As Global.System.Data.DataColumn
        
        Private columnEst_Monthly_Repayment As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ffMortgage"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClientRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClientRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Last_Modified_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLast_Modified_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Last_Modified_ByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLast_Modified_By
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Created_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreated_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Created_ByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreated_By
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Pref_UpperLimitOnCostsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPref_UpperLimitOnCosts
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Pref_UpperLimitOnCostsTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPref_UpperLimitOnCostsText
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Pref_FixCostsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPref_FixCosts
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Pref_FixCostsTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPref_FixCostsText
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Pref_CashbackColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPref_Cashback
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Pref_CashbackTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPref_CashbackText
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Pref_No_ERCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPref_No_ERC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Pref_No_ERCTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPref_No_ERCText
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Pref_No_ERC_TieInColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPref_No_ERC_TieIn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Pref_No_ERC_TieInTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPref_No_ERC_TieInText
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Pref_No_HLCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPref_No_HLC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Pref_No_HLCTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPref_No_HLCText
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Pref_SpeedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPref_Speed
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Pref_SpeedTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPref_SpeedText
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Pref_AddFeesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPref_AddFees
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Pref_AddFeeTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPref_AddFeeText
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Pref_VaryPaymentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPref_VaryPayment
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Pref_VaryPaymentTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPref_VaryPaymentText
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Pref_LinkSavingsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPref_LinkSavings
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Pref_LinkSavingsTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPref_LinkSavingsText
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Pref_IncomeChangeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPref_IncomeChange
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Pref_IncomeChangeTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPref_IncomeChangeText
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Pref_ExpendChangeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPref_ExpendChange
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Pref_ExpendChangeTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPref_ExpendChangeText
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Pref_PayOffColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPref_PayOff
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Pref_PayOffTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPref_PayOffText
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Pref_MoveHomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPref_MoveHome
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Pref_MoveHomeTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPref_MoveHomeText
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Pref_ConcernedAboutRatesMovementsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPref_ConcernedAboutRatesMovements
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Pref_ConcernedAboutRatesMovementsTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPref_ConcernedAboutRatesMovementsText
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Attitude_InterestOnlyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAttitude_InterestOnly
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Attitude_NoRepaymentMethodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAttitude_NoRepaymentMethod
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Attitude_RepaymentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAttitude_Repayment
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Loan_PurposeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan_Purpose
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ValuationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValuation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Purchase_PriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPurchase_Price
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Loan_AmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoan_Amount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InterestOnly_AmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInterestOnly_Amount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TermColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTerm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DepositColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDeposit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Deposit_SourceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDeposit_Source
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Prove_Income_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnProve_Income_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Prove_Income_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnProve_Income_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Exist_LenderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExist_Lender
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BTL_ExpectedRentalIncomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBTL_ExpectedRentalIncome
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BTL_TenantTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBTL_TenantType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AdditionalBorrowingAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdditionalBorrowingAmount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AdditionalBorrowingReasonColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdditionalBorrowingReason
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Pref_DiscountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPref_Discount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Pref_DiscountTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPref_DiscountText
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Pref_No_ERC_OnOverPayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPref_No_ERC_OnOverPay
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Pref_No_ERC_OnOverPayTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPref_No_ERC_OnOverPayText
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EquityAvailableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEquityAvailable
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CostOfMovingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCostOfMoving
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SalesInfoUIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalesInfoUID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AdditionalBorrowingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdditionalBorrowing
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Est_Monthly_RepaymentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEst_Monthly_Repayment
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As ffMortgageRow
            Get
                Return CType(Me.Rows(index),ffMortgageRow)
            End Get
        End Property
        
        Public Event ffMortgageRowChanging As ffMortgageRowChangeEventHandler
        
        Public Event ffMortgageRowChanged As ffMortgageRowChangeEventHandler
        
        Public Event ffMortgageRowDeleting As ffMortgageRowChangeEventHandler
        
        Public Event ffMortgageRowDeleted As ffMortgageRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddffMortgageRow(ByVal row As ffMortgageRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddffMortgageRow(ByVal ClientRef As String, ByVal UID As String, ByVal Last_Modified_Date As Date, ByVal Last_Modified_By As String, ByVal Created_Date As Date, ByVal Created_By As String, ByVal Pref_UpperLimitOnCosts As String, ByVal Pref_UpperLimitOnCostsText As String, ByVal Pref_FixCosts As String, ByVal Pref_FixCostsText As String, ByVal Pref_Cashback As String, ByVal Pref_CashbackText As String, ByVal Pref_No_ERC As String, ByVal Pref_No_ERCText As String, ByVal Pref_No_ERC_TieIn As String, ByVal Pref_No_ERC_TieInText As String, ByVal Pref_No_HLC As String, ByVal Pref_No_HLCText As String, ByVal Pref_Speed As String, ByVal Pref_SpeedText As String, ByVal Pref_AddFees As String, ByVal Pref_AddFeeText As String, ByVal Pref_VaryPayment As String, ByVal Pref_VaryPaymentText As String, ByVal Pref_LinkSavings As String, ByVal Pref_LinkSavingsText As String, ByVal Pref_IncomeChange As String, ByVal Pref_IncomeChangeText As String, ByVal Pref_ExpendChange As String, ByVal Pref_ExpendChangeText As String, ByVal Pref_PayOff As String, ByVal Pref_PayOffText As String, ByVal Pref_MoveHome As String, ByVal Pref_MoveHomeText As String, ByVal Pref_ConcernedAboutRatesMovements As String, ByVal Pref_ConcernedAboutRatesMovementsText As String, ByVal Attitude_InterestOnly As Integer, ByVal Attitude_NoRepaymentMethod As String, ByVal Attitude_Repayment As Integer, ByVal Loan_Purpose As String, ByVal Valuation As Integer, ByVal Purchase_Price As Integer, ByVal Loan_Amount As Integer, ByVal InterestOnly_Amount As Integer, ByVal Term As Integer, ByVal Deposit As Integer, ByVal Deposit_Source As String, ByVal Prove_Income_1 As String, ByVal Prove_Income_2 As String, ByVal Exist_Lender As String, ByVal BTL_ExpectedRentalIncome As Integer, ByVal BTL_TenantType As String, ByVal AdditionalBorrowingAmount As Integer, ByVal AdditionalBorrowingReason As String, ByVal Pref_Discount As String, ByVal Pref_DiscountText As String, ByVal Pref_No_ERC_OnOverPay As String, ByVal Pref_No_ERC_OnOverPayText As String, ByVal EquityAvailable As Integer, ByVal CostOfMoving As Integer, ByVal SalesInfoUID As String, ByVal AdditionalBorrowing As String, ByVal Est_Monthly_Repayment As Integer) As ffMortgageRow
            Dim rowffMortgageRow As ffMortgageRow = CType(Me.NewRow,ffMortgageRow)
            Dim columnValuesArray() As Object = New Object() {ClientRef, UID, Last_Modified_Date, Last_Modified_By, Created_Date, Created_By, Pref_UpperLimitOnCosts, Pref_UpperLimitOnCostsText, Pref_FixCosts, Pref_FixCostsText, Pref_Cashback, Pref_CashbackText, Pref_No_ERC, Pref_No_ERCText, Pref_No_ERC_TieIn, Pref_No_ERC_TieInText, Pref_No_HLC, Pref_No_HLCText, Pref_Speed, Pref_SpeedText, Pref_AddFees, Pref_AddFeeText, Pref_VaryPayment, Pref_VaryPaymentText, Pref_LinkSavings, Pref_LinkSavingsText, Pref_IncomeChange, Pref_IncomeChangeText, Pref_ExpendChange, Pref_ExpendChangeText, Pref_PayOff, Pref_PayOffText, Pref_MoveHome, Pref_MoveHomeText, Pref_ConcernedAboutRatesMovements, Pref_ConcernedAboutRatesMovementsText, Attitude_InterestOnly, Attitude_NoRepaymentMethod, Attitude_Repayment, Loan_Purpose, Valuation, Purchase_Price, Loan_Amount, InterestOnly_Amount, Term, Deposit, Deposit_Source, Prove_Income_1, Prove_Income_2, Exist_Lender, BTL_ExpectedRentalIncome, BTL_TenantType, AdditionalBorrowingAmount, AdditionalBorrowingReason, Pref_Discount, Pref_DiscountText, Pref_No_ERC_OnOverPay, Pref_No_ERC_OnOverPayText, EquityAvailable, CostOfMoving, SalesInfoUID, AdditionalBorrowing, Est_Monthly_Repayment}
            rowffMortgageRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowffMortgageRow)
            Return rowffMortgageRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByClientRefUID(ByVal ClientRef As String, ByVal UID As String) As ffMortgageRow
            Return CType(Me.Rows.Find(New Object() {ClientRef, UID}),ffMortgageRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ffMortgageDataTable = CType(MyBase.Clone,ffMortgageDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ffMortgageDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnClientRef = MyBase.Columns("ClientRef")
            Me.columnUID = MyBase.Columns("UID")
            Me.columnLast_Modified_Date = MyBase.Columns("Last_Modified_Date")
            Me.columnLast_Modified_By = MyBase.Columns("Last_Modified_By")
            Me.columnCreated_Date = MyBase.Columns("Created_Date")
            Me.columnCreated_By = MyBase.Columns("Created_By")
            Me.columnPref_UpperLimitOnCosts = MyBase.Columns("Pref_UpperLimitOnCosts")
            Me.columnPref_UpperLimitOnCostsText = MyBase.Columns("Pref_UpperLimitOnCostsText")
            Me.columnPref_FixCosts = MyBase.Columns("Pref_FixCosts")
            Me.columnPref_FixCostsText = MyBase.Columns("Pref_FixCostsText")
            Me.columnPref_Cashback = MyBase.Columns("Pref_Cashback")
            Me.columnPref_CashbackText = MyBase.Columns("Pref_CashbackText")
            Me.columnPref_No_ERC = MyBase.Columns("Pref_No_ERC")
            Me.columnPref_No_ERCText = MyBase.Columns("Pref_No_ERCText")
            Me.columnPref_No_ERC_TieIn = MyBase.Columns("Pref_No_ERC_TieIn")
            Me.columnPref_No_ERC_TieInText = MyBase.Columns("Pref_No_ERC_TieInText")
            Me.columnPref_No_HLC = MyBase.Columns("Pref_No_HLC")
            Me.columnPref_No_HLCText = MyBase.Columns("Pref_No_HLCText")
            Me.columnPref_Speed = MyBase.Columns("Pref_Speed")
            Me.columnPref_SpeedText = MyBase.Columns("Pref_SpeedText")
            Me.columnPref_AddFees = MyBase.Columns("Pref_AddFees")
            Me.columnPref_AddFeeText = MyBase.Columns("Pref_AddFeeText")
            Me.columnPref_VaryPayment = MyBase.Columns("Pref_VaryPayment")
            Me.columnPref_VaryPaymentText = MyBase.Columns("Pref_VaryPaymentText")
            Me.columnPref_LinkSavings = MyBase.Columns("Pref_LinkSavings")
            Me.columnPref_LinkSavingsText = MyBase.Columns("Pref_LinkSavingsText")
            Me.columnPref_IncomeChange = MyBase.Columns("Pref_IncomeChange")
            Me.columnPref_IncomeChangeText = MyBase.Columns("Pref_IncomeChangeText")
            Me.columnPref_ExpendChange = MyBase.Columns("Pref_ExpendChange")
            Me.columnPref_ExpendChangeText = MyBase.Columns("Pref_ExpendChangeText")
            Me.columnPref_PayOff = MyBase.Columns("Pref_PayOff")
            Me.columnPref_PayOffText = MyBase.Columns("Pref_PayOffText")
            Me.columnPref_MoveHome = MyBase.Columns("Pref_MoveHome")
            Me.columnPref_MoveHomeText = MyBase.Columns("Pref_MoveHomeText")
            Me.columnPref_ConcernedAboutRatesMovements = MyBase.Columns("Pref_ConcernedAboutRatesMovements")
            Me.columnPref_ConcernedAboutRatesMovementsText = MyBase.Columns("Pref_ConcernedAboutRatesMovementsText")
            Me.columnAttitude_InterestOnly = MyBase.Columns("Attitude_InterestOnly")
            Me.columnAttitude_NoRepaymentMethod = MyBase.Columns("Attitude_NoRepaymentMethod")
            Me.columnAttitude_Repayment = MyBase.Columns("Attitude_Repayment")
            Me.columnLoan_Purpose = MyBase.Columns("Loan_Purpose")
            Me.columnValuation = MyBase.Columns("Valuation")
            Me.columnPurchase_Price = MyBase.Columns("Purchase_Price")
            Me.columnLoan_Amount = MyBase.Columns("Loan_Amount")
            Me.columnInterestOnly_Amount = MyBase.Columns("InterestOnly_Amount")
            Me.columnTerm = MyBase.Columns("Term")
            Me.columnDeposit = MyBase.Columns("Deposit")
            Me.columnDeposit_Source = MyBase.Columns("Deposit_Source")
            Me.columnProve_Income_1 = MyBase.Columns("Prove_Income_1")
            Me.columnProve_Income_2 = MyBase.Columns("Prove_Income_2")
            Me.columnExist_Lender = MyBase.Columns("Exist_Lender")
            Me.columnBTL_ExpectedRentalIncome = MyBase.Columns("BTL_ExpectedRentalIncome")
            Me.columnBTL_TenantType = MyBase.Columns("BTL_TenantType")
            Me.columnAdditionalBorrowingAmount = MyBase.Columns("AdditionalBorrowingAmount")
            Me.columnAdditionalBorrowingReason = MyBase.Columns("AdditionalBorrowingReason")
            Me.columnPref_Discount = MyBase.Columns("Pref_Discount")
            Me.columnPref_DiscountText = MyBase.Columns("Pref_DiscountText")
            Me.columnPref_No_ERC_OnOverPay = MyBase.Columns("Pref_No_ERC_OnOverPay")
            Me.columnPref_No_ERC_OnOverPayText = MyBase.Columns("Pref_No_ERC_OnOverPayText")
            Me.columnEquityAvailable = MyBase.Columns("EquityAvailable")
            Me.columnCostOfMoving = MyBase.Columns("CostOfMoving")
            Me.columnSalesInfoUID = MyBase.Columns("SalesInfoUID")
            Me.columnAdditionalBorrowing = MyBase.Columns("AdditionalBorrowing")
            Me.columnEst_Monthly_Repayment = MyBase.Columns("Est_Monthly_Repayment")
        End Sub
        
    End Class
    
End Class
