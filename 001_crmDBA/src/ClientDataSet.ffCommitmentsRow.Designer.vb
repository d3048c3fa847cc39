Option Strict Off
Option Explicit On

Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ffMortgageRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAdditionalBorrowingReasonNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.AdditionalBorrowingReasonColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAdditionalBorrowingReasonNull()
            Me(Me.tableffMortgage.AdditionalBorrowingReasonColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPref_DiscountNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Pref_DiscountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPref_DiscountNull()
            Me(Me.tableffMortgage.Pref_DiscountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPref_DiscountTextNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Pref_DiscountTextColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPref_DiscountTextNull()
            Me(Me.tableffMortgage.Pref_DiscountTextColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPref_No_ERC_OnOverPayNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Pref_No_ERC_OnOverPayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPref_No_ERC_OnOverPayNull()
            Me(Me.tableffMortgage.Pref_No_ERC_OnOverPayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPref_No_ERC_OnOverPayTextNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Pref_No_ERC_OnOverPayTextColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPref_No_ERC_OnOverPayTextNull()
            Me(Me.tableffMortgage.Pref_No_ERC_OnOverPayTextColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEquityAvailableNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.EquityAvailableColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEquityAvailableNull()
            Me(Me.tableffMortgage.EquityAvailableColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCostOfMovingNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.CostOfMovingColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCostOfMovingNull()
            Me(Me.tableffMortgage.CostOfMovingColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSalesInfoUIDNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.SalesInfoUIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSalesInfoUIDNull()
            Me(Me.tableffMortgage.SalesInfoUIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAdditionalBorrowingNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.AdditionalBorrowingColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAdditionalBorrowingNull()
            Me(Me.tableffMortgage.AdditionalBorrowingColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEst_Monthly_RepaymentNull() As Boolean
            Return Me.IsNull(Me.tableffMortgage.Est_Monthly_RepaymentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEst_Monthly_RepaymentNull()
            Me(Me.tableffMortgage.Est_Monthly_RepaymentColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ffCommitmentsRow
        Inherits Global.System.Data.DataRow
        
        Private tableffCommitments As ffCommitmentsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableffCommitments = CType(Me.Table,ffCommitmentsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientRef() As String
            Get
                Return CType(Me(Me.tableffCommitments.ClientRefColumn),String)
            End Get
            Set
                Me(Me.tableffCommitments.ClientRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UID() As String
            Get
                Return CType(Me(Me.tableffCommitments.UIDColumn),String)
            End Get
            Set
                Me(Me.tableffCommitments.UIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableffCommitments.Last_Modified_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_Date' in table 'ffCommitments' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableffCommitments.Last_Modified_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableffCommitments.Last_Modified_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_By' in table 'ffCommitments' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableffCommitments.Last_Modified_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableffCommitments.Created_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_Date' in table 'ffCommitments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableffCommitments.Created_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableffCommitments.Created_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_By' in table 'ffCommitments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableffCommitments.Created_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                If Me.IsDescriptionNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffCommitments.DescriptionColumn),String)
                End If
            End Get
            Set
                Me(Me.tableffCommitments.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Client() As String
            Get
                If Me.IsClientNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffCommitments.ClientColumn),String)
                End If
            End Get
            Set
                Me(Me.tableffCommitments.ClientColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Payment() As Double
            Get
                Try 
                    Return CType(Me(Me.tableffCommitments.PaymentColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Payment' in table 'ffCommitments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableffCommitments.PaymentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Amount_Outstanding() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableffCommitments.Amount_OutstandingColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Amount_Outstanding' in table 'ffCommitments' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableffCommitments.Amount_OutstandingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Months_remaining() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableffCommitments.Months_remainingColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Months_remaining' in table 'ffCommitments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableffCommitments.Months_remainingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CC_Repaid_Each_Month() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableffCommitments.CC_Repaid_Each_MonthColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CC_Repaid_Each_Month' in table 'ffCommitments' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableffCommitments.CC_Repaid_Each_MonthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ToBeRepaidWithMortgage() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableffCommitments.ToBeRepaidWithMortgageColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ToBeRepaidWithMortgage' in table 'ffCommitments' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableffCommitments.ToBeRepaidWithMortgageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Company() As String
            Get
                If Me.IsCompanyNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffCommitments.CompanyColumn),String)
                End If
            End Get
            Set
                Me(Me.tableffCommitments.CompanyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ToBeRepaidBeforeCompletion() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableffCommitments.ToBeRepaidBeforeCompletionColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ToBeRepaidBeforeCompletion' in table 'ffCommitments' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableffCommitments.ToBeRepaidBeforeCompletionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_DateNull() As Boolean
            Return Me.IsNull(Me.tableffCommitments.Last_Modified_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_DateNull()
            Me(Me.tableffCommitments.Last_Modified_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_ByNull() As Boolean
            Return Me.IsNull(Me.tableffCommitments.Last_Modified_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_ByNull()
            Me(Me.tableffCommitments.Last_Modified_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_DateNull() As Boolean
            Return Me.IsNull(Me.tableffCommitments.Created_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_DateNull()
            Me(Me.tableffCommitments.Created_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_ByNull() As Boolean
            Return Me.IsNull(Me.tableffCommitments.Created_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_ByNull()
            Me(Me.tableffCommitments.Created_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableffCommitments.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescriptionNull()
            Me(Me.tableffCommitments.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClientNull() As Boolean
            Return Me.IsNull(Me.tableffCommitments.ClientColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClientNull()
            Me(Me.tableffCommitments.ClientColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaymentNull() As Boolean
            Return Me.IsNull(Me.tableffCommitments.PaymentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPaymentNull()
            Me(Me.tableffCommitments.PaymentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAmount_OutstandingNull() As Boolean
            Return Me.IsNull(Me.tableffCommitments.Amount_OutstandingColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAmount_OutstandingNull()
            Me(Me.tableffCommitments.Amount_OutstandingColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMonths_remainingNull() As Boolean
            Return Me.IsNull(Me.tableffCommitments.Months_remainingColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMonths_remainingNull()
            Me(Me.tableffCommitments.Months_remainingColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCC_Repaid_Each_MonthNull() As Boolean
            Return Me.IsNull(Me.tableffCommitments.CC_Repaid_Each_MonthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCC_Repaid_Each_MonthNull()
            Me(Me.tableffCommitments.CC_Repaid_Each_MonthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsToBeRepaidWithMortgageNull() As Boolean
            Return Me.IsNull(Me.tableffCommitments.ToBeRepaidWithMortgageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetToBeRepaidWithMortgageNull()
            Me(Me.tableffCommitments.ToBeRepaidWithMortgageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompanyNull() As Boolean
            Return Me.IsNull(Me.tableffCommitments.CompanyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompanyNull()
            Me(Me.tableffCommitments.CompanyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsToBeRepaidBeforeCompletionNull() As Boolean
            Return Me.IsNull(Me.tableffCommitments.ToBeRepaidBeforeCompletionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetToBeRepaidBeforeCompletionNull()
            Me(Me.tableffCommitments.ToBeRepaidBeforeCompletionColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ffPropertyRow
        Inherits Global.System.Data.DataRow
        
        Private tableffProperty As ffPropertyDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableffProperty = CType(Me.Table,ffPropertyDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientRef() As String
            Get
                Return CType(Me(Me.tableffProperty.ClientRefColumn),String)
            End Get
            Set
                Me(Me.tableffProperty.ClientRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UID() As String
            Get
                Return CType(Me(Me.tableffProperty.UIDColumn),String)
            End Get
            Set
                Me(Me.tableffProperty.UIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableffProperty.Last_Modified_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_Date' in table 'ffProperty' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableffProperty.Last_Modified_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableffProperty.Last_Modified_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_By' in table 'ffProperty' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableffProperty.Last_Modified_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableffProperty.Created_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_Date' in table 'ffProperty' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableffProperty.Created_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableffProperty.Created_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_By' in table 'ffProperty' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableffProperty.Created_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tenure() As String
            Get
                If Me.IsTenureNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffProperty.TenureColumn),String)
                End If
            End Get
            Set
                Me(Me.tableffProperty.TenureColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LeaseYears() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableffProperty.LeaseYearsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LeaseYears' in table 'ffProperty' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableffProperty.LeaseYearsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NonStandard() As String
            Get
                If Me.IsNonStandardNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffProperty.NonStandardColumn),String)
                End If
            End Get
            Set
                Me(Me.tableffProperty.NonStandardColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Shared_Ownership() As String
            Get
                If Me.IsShared_OwnershipNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffProperty.Shared_OwnershipColumn),String)
                End If
            End Get
            Set
                Me(Me.tableffProperty.Shared_OwnershipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Shared_Ownership_Percent() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableffProperty.Shared_Ownership_PercentColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Shared_Ownership_Percent' in table 'ffProperty' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableffProperty.Shared_Ownership_PercentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Shared_Ownership_Body() As String
            Get
                If Me.IsShared_Ownership_BodyNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffProperty.Shared_Ownership_BodyColumn),String)
                End If
            End Get
            Set
                Me(Me.tableffProperty.Shared_Ownership_BodyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Shared_Ownership_Rent() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableffProperty.Shared_Ownership_RentColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Shared_Ownership_Rent' in table 'ffProperty' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableffProperty.Shared_Ownership_RentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Shared_Ownership_Improve() As String
            Get
                If Me.IsShared_Ownership_ImproveNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffProperty.Shared_Ownership_ImproveColumn),String)
                End If
            End Get
            Set
                Me(Me.tableffProperty.Shared_Ownership_ImproveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Only_Property_1() As String
            Get
                If Me.IsOnly_Property_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffProperty.Only_Property_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableffProperty.Only_Property_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Main_Residence_1() As String
            Get
                If Me.IsMain_Residence_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffProperty.Main_Residence_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableffProperty.Main_Residence_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Other_Mortgages_1() As String
            Get
                If Me.IsOther_Mortgages_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffProperty.Other_Mortgages_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableffProperty.Other_Mortgages_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Clear_Other_Mortgages_1() As String
            Get
                If Me.IsClear_Other_Mortgages_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffProperty.Clear_Other_Mortgages_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableffProperty.Clear_Other_Mortgages_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address_Line1() As String
            Get
                If Me.IsAddress_Line1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffProperty.Address_Line1Column),String)
                End If
            End Get
            Set
                Me(Me.tableffProperty.Address_Line1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address_Line2() As String
            Get
                If Me.IsAddress_Line2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffProperty.Address_Line2Column),String)
                End If
            End Get
            Set
                Me(Me.tableffProperty.Address_Line2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address_Line3() As String
            Get
                If Me.IsAddress_Line3Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffProperty.Address_Line3Column),String)
                End If
            End Get
            Set
                Me(Me.tableffProperty.Address_Line3Column) = value
            End Set
        End Property
        
    End Class
    
    
End Class
