Option Strict Off
Option Explicit On

Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ContactHistoryRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContactType() As String
            Get
                Return CType(Me(Me.tableContactHistory.ContactTypeColumn),String)
            End Get
            Set
                Me(Me.tableContactHistory.ContactTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Purpose() As String
            Get
                Try 
                    Return CType(Me(Me.tableContactHistory.PurposeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Purpose' in table 'ContactHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContactHistory.PurposeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MeetingOutcome() As String
            Get
                Try 
                    Return CType(Me(Me.tableContactHistory.MeetingOutcomeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MeetingOutcome' in table 'ContactHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContactHistory.MeetingOutcomeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NextMeetingDateTime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableContactHistory.NextMeetingDateTimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NextMeetingDateTime' in table 'ContactHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContactHistory.NextMeetingDateTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HasNextMeetingTime() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableContactHistory.HasNextMeetingTimeColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HasNextMeetingTime' in table 'ContactHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContactHistory.HasNextMeetingTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_DateNull() As Boolean
            Return Me.IsNull(Me.tableContactHistory.Created_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_DateNull()
            Me(Me.tableContactHistory.Created_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_ByNull() As Boolean
            Return Me.IsNull(Me.tableContactHistory.Created_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_ByNull()
            Me(Me.tableContactHistory.Created_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_DateNull() As Boolean
            Return Me.IsNull(Me.tableContactHistory.Last_Modified_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_DateNull()
            Me(Me.tableContactHistory.Last_Modified_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_ByNull() As Boolean
            Return Me.IsNull(Me.tableContactHistory.Last_Modified_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_ByNull()
            Me(Me.tableContactHistory.Last_Modified_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPurposeNull() As Boolean
            Return Me.IsNull(Me.tableContactHistory.PurposeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPurposeNull()
            Me(Me.tableContactHistory.PurposeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMeetingOutcomeNull() As Boolean
            Return Me.IsNull(Me.tableContactHistory.MeetingOutcomeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMeetingOutcomeNull()
            Me(Me.tableContactHistory.MeetingOutcomeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNextMeetingDateTimeNull() As Boolean
            Return Me.IsNull(Me.tableContactHistory.NextMeetingDateTimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNextMeetingDateTimeNull()
            Me(Me.tableContactHistory.NextMeetingDateTimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHasNextMeetingTimeNull() As Boolean
            Return Me.IsNull(Me.tableContactHistory.HasNextMeetingTimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHasNextMeetingTimeNull()
            Me(Me.tableContactHistory.HasNextMeetingTimeColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LanvalorContactHistoryRow
        Inherits Global.System.Data.DataRow
        
        Private tableLanvalorContactHistory As LanvalorContactHistoryDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLanvalorContactHistory = CType(Me.Table,LanvalorContactHistoryDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientRef() As String
            Get
                Return CType(Me(Me.tableLanvalorContactHistory.ClientRefColumn),String)
            End Get
            Set
                Me(Me.tableLanvalorContactHistory.ClientRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UID() As String
            Get
                Return CType(Me(Me.tableLanvalorContactHistory.UIDColumn),String)
            End Get
            Set
                Me(Me.tableLanvalorContactHistory.UIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableLanvalorContactHistory.Created_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_Date' in table 'LanvalorContactHistory' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableLanvalorContactHistory.Created_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableLanvalorContactHistory.Created_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_By' in table 'LanvalorContactHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLanvalorContactHistory.Created_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableLanvalorContactHistory.Last_Modified_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_Date' in table 'LanvalorContactHistory' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLanvalorContactHistory.Last_Modified_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableLanvalorContactHistory.Last_Modified_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_By' in table 'LanvalorContactHistory' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableLanvalorContactHistory.Last_Modified_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LoanAmount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableLanvalorContactHistory.LoanAmountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LoanAmount' in table 'LanvalorContactHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLanvalorContactHistory.LoanAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lender() As String
            Get
                Try 
                    Return CType(Me(Me.tableLanvalorContactHistory.LenderColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Lender' in table 'LanvalorContactHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLanvalorContactHistory.LenderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SUNPtype() As String
            Get
                Try 
                    Return CType(Me(Me.tableLanvalorContactHistory.SUNPtypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SUNPtype' in table 'LanvalorContactHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLanvalorContactHistory.SUNPtypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_DateNull() As Boolean
            Return Me.IsNull(Me.tableLanvalorContactHistory.Created_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_DateNull()
            Me(Me.tableLanvalorContactHistory.Created_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_ByNull() As Boolean
            Return Me.IsNull(Me.tableLanvalorContactHistory.Created_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_ByNull()
            Me(Me.tableLanvalorContactHistory.Created_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_DateNull() As Boolean
            Return Me.IsNull(Me.tableLanvalorContactHistory.Last_Modified_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_DateNull()
            Me(Me.tableLanvalorContactHistory.Last_Modified_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_ByNull() As Boolean
            Return Me.IsNull(Me.tableLanvalorContactHistory.Last_Modified_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_ByNull()
            Me(Me.tableLanvalorContactHistory.Last_Modified_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLoanAmountNull() As Boolean
            Return Me.IsNull(Me.tableLanvalorContactHistory.LoanAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLoanAmountNull()
            Me(Me.tableLanvalorContactHistory.LoanAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLenderNull() As Boolean
            Return Me.IsNull(Me.tableLanvalorContactHistory.LenderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLenderNull()
            Me(Me.tableLanvalorContactHistory.LenderColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSUNPtypeNull() As Boolean
            Return Me.IsNull(Me.tableLanvalorContactHistory.SUNPtypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSUNPtypeNull()
            Me(Me.tableLanvalorContactHistory.SUNPtypeColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class FactFindChangeHistoryRow
        Inherits Global.System.Data.DataRow
        
        Private tableFactFindChangeHistory As FactFindChangeHistoryDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFactFindChangeHistory = CType(Me.Table,FactFindChangeHistoryDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientRef() As String
            Get
                Return CType(Me(Me.tableFactFindChangeHistory.ClientRefColumn),String)
            End Get
            Set
                Me(Me.tableFactFindChangeHistory.ClientRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SalesUID() As String
            Get
                Return CType(Me(Me.tableFactFindChangeHistory.SalesUIDColumn),String)
            End Get
            Set
                Me(Me.tableFactFindChangeHistory.SalesUIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UID() As String
            Get
                Return CType(Me(Me.tableFactFindChangeHistory.UIDColumn),String)
            End Get
            Set
                Me(Me.tableFactFindChangeHistory.UIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableFactFindChangeHistory.Last_Modified_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_By' in table 'FactFindChangeHistory' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableFactFindChangeHistory.Last_Modified_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableFactFindChangeHistory.Created_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_Date' in table 'FactFindChangeHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFactFindChangeHistory.Created_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableFactFindChangeHistory.Created_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_By' in table 'FactFindChangeHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFactFindChangeHistory.Created_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableFactFindChangeHistory.Last_Modified_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_Date' in table 'FactFindChangeHistory' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableFactFindChangeHistory.Last_Modified_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Area() As String
            Get
                If Me.IsAreaNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableFactFindChangeHistory.AreaColumn),String)
                End If
            End Get
            Set
                Me(Me.tableFactFindChangeHistory.AreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Question() As String
            Get
                If Me.IsQuestionNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableFactFindChangeHistory.QuestionColumn),String)
                End If
            End Get
            Set
                Me(Me.tableFactFindChangeHistory.QuestionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Applicant() As String
            Get
                If Me.IsApplicantNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableFactFindChangeHistory.ApplicantColumn),String)
                End If
            End Get
            Set
                Me(Me.tableFactFindChangeHistory.ApplicantColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PreviousValue() As String
            Get
                If Me.IsPreviousValueNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableFactFindChangeHistory.PreviousValueColumn),String)
                End If
            End Get
            Set
                Me(Me.tableFactFindChangeHistory.PreviousValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NewValue() As String
            Get
                If Me.IsNewValueNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableFactFindChangeHistory.NewValueColumn),String)
                End If
            End Get
            Set
                Me(Me.tableFactFindChangeHistory.NewValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_ByNull() As Boolean
            Return Me.IsNull(Me.tableFactFindChangeHistory.Last_Modified_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_ByNull()
            Me(Me.tableFactFindChangeHistory.Last_Modified_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_DateNull() As Boolean
            Return Me.IsNull(Me.tableFactFindChangeHistory.Created_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_DateNull()
            Me(Me.tableFactFindChangeHistory.Created_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_ByNull() As Boolean
            Return Me.IsNull(Me.tableFactFindChangeHistory.Created_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_ByNull()
            Me(Me.tableFactFindChangeHistory.Created_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_DateNull() As Boolean
            Return Me.IsNull(Me.tableFactFindChangeHistory.Last_Modified_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_DateNull()
            Me(Me.tableFactFindChangeHistory.Last_Modified_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAreaNull() As Boolean
            Return Me.IsNull(Me.tableFactFindChangeHistory.AreaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAreaNull()
            Me(Me.tableFactFindChangeHistory.AreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQuestionNull() As Boolean
            Return Me.IsNull(Me.tableFactFindChangeHistory.QuestionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQuestionNull()
            Me(Me.tableFactFindChangeHistory.QuestionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsApplicantNull() As Boolean
            Return Me.IsNull(Me.tableFactFindChangeHistory.ApplicantColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetApplicantNull()
            Me(Me.tableFactFindChangeHistory.ApplicantColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPreviousValueNull() As Boolean
            Return Me.IsNull(Me.tableFactFindChangeHistory.PreviousValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPreviousValueNull()
            Me(Me.tableFactFindChangeHistory.PreviousValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNewValueNull() As Boolean
            Return Me.IsNull(Me.tableFactFindChangeHistory.NewValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNewValueNull()
            Me(Me.tableFactFindChangeHistory.NewValueColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ClientIncomeExpenditureMonitorRow
        Inherits Global.System.Data.DataRow
        
        Private tableClientIncomeExpenditureMonitor As ClientIncomeExpenditureMonitorDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableClientIncomeExpenditureMonitor = CType(Me.Table,ClientIncomeExpenditureMonitorDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientRef() As String
            Get
                Return CType(Me(Me.tableClientIncomeExpenditureMonitor.ClientRefColumn),String)
            End Get
            Set
                Me(Me.tableClientIncomeExpenditureMonitor.ClientRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Client() As Integer
            Get
                Return CType(Me(Me.tableClientIncomeExpenditureMonitor.ClientColumn),Integer)
            End Get
            Set
                Me(Me.tableClientIncomeExpenditureMonitor.ClientColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TypeID() As Integer
            Get
                Return CType(Me(Me.tableClientIncomeExpenditureMonitor.TypeIDColumn),Integer)
            End Get
            Set
                Me(Me.tableClientIncomeExpenditureMonitor.TypeIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalValue() As Integer
            Get
                Return CType(Me(Me.tableClientIncomeExpenditureMonitor.TotalValueColumn),Integer)
            End Get
            Set
                Me(Me.tableClientIncomeExpenditureMonitor.TotalValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReportValue() As Boolean
            Get
                Return CType(Me(Me.tableClientIncomeExpenditureMonitor.ReportValueColumn),Boolean)
            End Get
            Set
                Me(Me.tableClientIncomeExpenditureMonitor.ReportValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UID() As String
            Get
                Return CType(Me(Me.tableClientIncomeExpenditureMonitor.UIDColumn),String)
            End Get
            Set
                Me(Me.tableClientIncomeExpenditureMonitor.UIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableClientIncomeExpenditureMonitor.Created_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_By' in table 'ClientIncomeExpenditureMonitor' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientIncomeExpenditureMonitor.Created_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClientIncomeExpenditureMonitor.Created_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_Date' in table 'ClientIncomeExpenditureMonitor' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientIncomeExpenditureMonitor.Created_DateColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
