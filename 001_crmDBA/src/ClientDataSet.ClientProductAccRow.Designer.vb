Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ClientProductAccRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClientProductAcc.Created_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_Date' in table 'ClientProductAcc' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProductAcc.Created_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableClientProductAcc.Created_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_By' in table 'ClientProductAcc' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProductAcc.Created_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransType() As String
            Get
                Try 
                    Return CType(Me(Me.tableClientProductAcc.TransTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransType' in table 'ClientProductAcc' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProductAcc.TransTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CreditAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableClientProductAcc.CreditAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreditAmount' in table 'ClientProductAcc' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProductAcc.CreditAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DebitAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableClientProductAcc.DebitAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DebitAmount' in table 'ClientProductAcc' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProductAcc.DebitAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Recieved() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableClientProductAcc.RecievedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Recieved' in table 'ClientProductAcc' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProductAcc.RecievedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaymentMethod() As String
            Get
                Try 
                    Return CType(Me(Me.tableClientProductAcc.PaymentMethodColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentMethod' in table 'ClientProductAcc' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProductAcc.PaymentMethodColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChequeNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableClientProductAcc.ChequeNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChequeNo' in table 'ClientProductAcc' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProductAcc.ChequeNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Notes() As String
            Get
                Try 
                    Return CType(Me(Me.tableClientProductAcc.NotesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Notes' in table 'ClientProductAcc' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProductAcc.NotesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransactionDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClientProductAcc.TransactionDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransactionDate' in table 'ClientProductAcc' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProductAcc.TransactionDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_DateNull() As Boolean
            Return Me.IsNull(Me.tableClientProductAcc.Last_Modified_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_DateNull()
            Me(Me.tableClientProductAcc.Last_Modified_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_ByNull() As Boolean
            Return Me.IsNull(Me.tableClientProductAcc.Last_Modified_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_ByNull()
            Me(Me.tableClientProductAcc.Last_Modified_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_DateNull() As Boolean
            Return Me.IsNull(Me.tableClientProductAcc.Created_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_DateNull()
            Me(Me.tableClientProductAcc.Created_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_ByNull() As Boolean
            Return Me.IsNull(Me.tableClientProductAcc.Created_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_ByNull()
            Me(Me.tableClientProductAcc.Created_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransTypeNull() As Boolean
            Return Me.IsNull(Me.tableClientProductAcc.TransTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransTypeNull()
            Me(Me.tableClientProductAcc.TransTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreditAmountNull() As Boolean
            Return Me.IsNull(Me.tableClientProductAcc.CreditAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreditAmountNull()
            Me(Me.tableClientProductAcc.CreditAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDebitAmountNull() As Boolean
            Return Me.IsNull(Me.tableClientProductAcc.DebitAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDebitAmountNull()
            Me(Me.tableClientProductAcc.DebitAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRecievedNull() As Boolean
            Return Me.IsNull(Me.tableClientProductAcc.RecievedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRecievedNull()
            Me(Me.tableClientProductAcc.RecievedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaymentMethodNull() As Boolean
            Return Me.IsNull(Me.tableClientProductAcc.PaymentMethodColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPaymentMethodNull()
            Me(Me.tableClientProductAcc.PaymentMethodColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChequeNoNull() As Boolean
            Return Me.IsNull(Me.tableClientProductAcc.ChequeNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChequeNoNull()
            Me(Me.tableClientProductAcc.ChequeNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableClientProductAcc.NotesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNotesNull()
            Me(Me.tableClientProductAcc.NotesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransactionDateNull() As Boolean
            Return Me.IsNull(Me.tableClientProductAcc.TransactionDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransactionDateNull()
            Me(Me.tableClientProductAcc.TransactionDateColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class Client2Row
        Inherits Global.System.Data.DataRow
        
        Private tableClient2 As Client2DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableClient2 = CType(Me.Table,Client2DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientRef() As String
            Get
                Return CType(Me(Me.tableClient2.ClientRefColumn),String)
            End Get
            Set
                Me(Me.tableClient2.ClientRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UID() As String
            Get
                Try 
                    Return CType(Me(Me.tableClient2.UIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UID' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.UIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClient2.Last_Modified_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_Date' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.Last_Modified_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableClient2.Last_Modified_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_By' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.Last_Modified_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClient2.Created_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_Date' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.Created_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableClient2.Created_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_By' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.Created_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AccountantRef() As String
            Get
                If Me.IsAccountantRefNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient2.AccountantRefColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.AccountantRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Income_Guaranteed() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.Income_GuaranteedColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Income_Guaranteed' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.Income_GuaranteedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Income_Regular() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.Income_RegularColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Income_Regular' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.Income_RegularColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seYearsAccounts() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.seYearsAccountsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'seYearsAccounts' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.seYearsAccountsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seYearLastNet() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.seYearLastNetColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'seYearLastNet' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.seYearLastNetColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seYear2Net() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.seYear2NetColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'seYear2Net' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.seYear2NetColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seYear3Net() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.seYear3NetColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'seYear3Net' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.seYear3NetColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Other_Income() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.Other_IncomeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Other_Income' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.Other_IncomeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalIncomePA() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.TotalIncomePAColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalIncomePA' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.TotalIncomePAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalNetIncomePerMonth() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.TotalNetIncomePerMonthColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalNetIncomePerMonth' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.TotalNetIncomePerMonthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Income_Guaranteed_2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.Income_Guaranteed_2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Income_Guaranteed_2' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.Income_Guaranteed_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Income_Regular_2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.Income_Regular_2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Income_Regular_2' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.Income_Regular_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seYearsAccounts_2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.seYearsAccounts_2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'seYearsAccounts_2' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.seYearsAccounts_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seYearLastNet_2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.seYearLastNet_2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'seYearLastNet_2' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.seYearLastNet_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seYear2Net_2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.seYear2Net_2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'seYear2Net_2' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.seYear2Net_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seYear3Net_2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.seYear3Net_2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'seYear3Net_2' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.seYear3Net_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Other_Income_2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.Other_Income_2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Other_Income_2' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.Other_Income_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalIncomePA_2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.TotalIncomePA_2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalIncomePA_2' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.TotalIncomePA_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalNetIncomePerMonth_2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.TotalNetIncomePerMonth_2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalNetIncomePerMonth_2' in table 'Client2' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.TotalNetIncomePerMonth_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Budget_HP() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.Budget_HPColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Budget_HP' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.Budget_HPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Budget_Other_Loan() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.Budget_Other_LoanColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Budget_Other_Loan' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.Budget_Other_LoanColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Budget_Credit_Card() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.Budget_Credit_CardColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Budget_Credit_Card' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.Budget_Credit_CardColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
