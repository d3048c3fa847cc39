Option Strict Off
Option Explicit On

Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SalesInfoRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sale_Complete() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSalesInfo.Sale_CompleteColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sale_Complete' in table 'SalesInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesInfo.Sale_CompleteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Mortgage() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSalesInfo.MortgageColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Mortgage' in table 'SalesInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesInfo.MortgageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Home() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSalesInfo.HomeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Home' in table 'SalesInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesInfo.HomeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Term() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSalesInfo.TermColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Term' in table 'SalesInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesInfo.TermColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ASU() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSalesInfo.ASUColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ASU' in table 'SalesInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesInfo.ASUColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientFee() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSalesInfo.ClientFeeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClientFee' in table 'SalesInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesInfo.ClientFeeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lender() As String
            Get
                If Me.IsLenderNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableSalesInfo.LenderColumn),String)
                End If
            End Get
            Set
                Me(Me.tableSalesInfo.LenderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Closed_NPW() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSalesInfo.Closed_NPWColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Closed_NPW' in table 'SalesInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesInfo.Closed_NPWColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UID() As String
            Get
                Return CType(Me(Me.tableSalesInfo.UIDColumn),String)
            End Get
            Set
                Me(Me.tableSalesInfo.UIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MortgagePayment() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSalesInfo.MortgagePaymentColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MortgagePayment' in table 'SalesInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesInfo.MortgagePaymentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermAssurance_1() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSalesInfo.TermAssurance_1Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TermAssurance_1' in table 'SalesInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesInfo.TermAssurance_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermAssurance_2() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSalesInfo.TermAssurance_2Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TermAssurance_2' in table 'SalesInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesInfo.TermAssurance_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ASUPremium() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSalesInfo.ASUPremiumColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ASUPremium' in table 'SalesInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesInfo.ASUPremiumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BCPremium() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSalesInfo.BCPremiumColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BCPremium' in table 'SalesInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesInfo.BCPremiumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Status() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesInfo.StatusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Status' in table 'SalesInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesInfo.StatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FactFindType() As String
            Get
                If Me.IsFactFindTypeNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableSalesInfo.FactFindTypeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableSalesInfo.FactFindTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                If Me.IsDescriptionNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableSalesInfo.DescriptionColumn),String)
                End If
            End Get
            Set
                Me(Me.tableSalesInfo.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CIDProduced() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSalesInfo.CIDProducedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CIDProduced' in table 'SalesInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesInfo.CIDProducedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IDDProduced() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSalesInfo.IDDProducedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IDDProduced' in table 'SalesInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesInfo.IDDProducedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FactFindComplete() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSalesInfo.FactFindCompleteColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FactFindComplete' in table 'SalesInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesInfo.FactFindCompleteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SourceSelect() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSalesInfo.SourceSelectColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SourceSelect' in table 'SalesInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesInfo.SourceSelectColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KFICompleted() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSalesInfo.KFICompletedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KFICompleted' in table 'SalesInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesInfo.KFICompletedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RWLcompleted() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSalesInfo.RWLcompletedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RWLcompleted' in table 'SalesInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesInfo.RWLcompletedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AppCompleted() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSalesInfo.AppCompletedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AppCompleted' in table 'SalesInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesInfo.AppCompletedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WhenClosed() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSalesInfo.WhenClosedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WhenClosed' in table 'SalesInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesInfo.WhenClosedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FactFindReviewed() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSalesInfo.FactFindReviewedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FactFindReviewed' in table 'SalesInfo' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesInfo.FactFindReviewedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InitialContactMade() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSalesInfo.InitialContactMadeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InitialContactMade' in table 'SalesInfo' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesInfo.InitialContactMadeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FactFindTypeDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesInfo.FactFindTypeDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FactFindTypeDescription' in table 'SalesInfo' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesInfo.FactFindTypeDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_DateNull() As Boolean
            Return Me.IsNull(Me.tableSalesInfo.Last_Modified_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_DateNull()
            Me(Me.tableSalesInfo.Last_Modified_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_DateNull() As Boolean
            Return Me.IsNull(Me.tableSalesInfo.Created_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_DateNull()
            Me(Me.tableSalesInfo.Created_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_ByNull() As Boolean
            Return Me.IsNull(Me.tableSalesInfo.Created_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_ByNull()
            Me(Me.tableSalesInfo.Created_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_ByNull() As Boolean
            Return Me.IsNull(Me.tableSalesInfo.Last_Modified_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_ByNull()
            Me(Me.tableSalesInfo.Last_Modified_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSale_CompleteNull() As Boolean
            Return Me.IsNull(Me.tableSalesInfo.Sale_CompleteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSale_CompleteNull()
            Me(Me.tableSalesInfo.Sale_CompleteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMortgageNull() As Boolean
            Return Me.IsNull(Me.tableSalesInfo.MortgageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMortgageNull()
            Me(Me.tableSalesInfo.MortgageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHomeNull() As Boolean
            Return Me.IsNull(Me.tableSalesInfo.HomeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHomeNull()
            Me(Me.tableSalesInfo.HomeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTermNull() As Boolean
            Return Me.IsNull(Me.tableSalesInfo.TermColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTermNull()
            Me(Me.tableSalesInfo.TermColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsASUNull() As Boolean
            Return Me.IsNull(Me.tableSalesInfo.ASUColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetASUNull()
            Me(Me.tableSalesInfo.ASUColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClientFeeNull() As Boolean
            Return Me.IsNull(Me.tableSalesInfo.ClientFeeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClientFeeNull()
            Me(Me.tableSalesInfo.ClientFeeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLenderNull() As Boolean
            Return Me.IsNull(Me.tableSalesInfo.LenderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLenderNull()
            Me(Me.tableSalesInfo.LenderColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClosed_NPWNull() As Boolean
            Return Me.IsNull(Me.tableSalesInfo.Closed_NPWColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClosed_NPWNull()
            Me(Me.tableSalesInfo.Closed_NPWColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMortgagePaymentNull() As Boolean
            Return Me.IsNull(Me.tableSalesInfo.MortgagePaymentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMortgagePaymentNull()
            Me(Me.tableSalesInfo.MortgagePaymentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTermAssurance_1Null() As Boolean
            Return Me.IsNull(Me.tableSalesInfo.TermAssurance_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTermAssurance_1Null()
            Me(Me.tableSalesInfo.TermAssurance_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTermAssurance_2Null() As Boolean
            Return Me.IsNull(Me.tableSalesInfo.TermAssurance_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTermAssurance_2Null()
            Me(Me.tableSalesInfo.TermAssurance_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsASUPremiumNull() As Boolean
            Return Me.IsNull(Me.tableSalesInfo.ASUPremiumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetASUPremiumNull()
            Me(Me.tableSalesInfo.ASUPremiumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBCPremiumNull() As Boolean
            Return Me.IsNull(Me.tableSalesInfo.BCPremiumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBCPremiumNull()
            Me(Me.tableSalesInfo.BCPremiumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStatusNull() As Boolean
            Return Me.IsNull(Me.tableSalesInfo.StatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStatusNull()
            Me(Me.tableSalesInfo.StatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFactFindTypeNull() As Boolean
            Return Me.IsNull(Me.tableSalesInfo.FactFindTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFactFindTypeNull()
            Me(Me.tableSalesInfo.FactFindTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableSalesInfo.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescriptionNull()
            Me(Me.tableSalesInfo.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCIDProducedNull() As Boolean
            Return Me.IsNull(Me.tableSalesInfo.CIDProducedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCIDProducedNull()
            Me(Me.tableSalesInfo.CIDProducedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIDDProducedNull() As Boolean
            Return Me.IsNull(Me.tableSalesInfo.IDDProducedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIDDProducedNull()
            Me(Me.tableSalesInfo.IDDProducedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFactFindCompleteNull() As Boolean
            Return Me.IsNull(Me.tableSalesInfo.FactFindCompleteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFactFindCompleteNull()
            Me(Me.tableSalesInfo.FactFindCompleteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSourceSelectNull() As Boolean
            Return Me.IsNull(Me.tableSalesInfo.SourceSelectColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSourceSelectNull()
            Me(Me.tableSalesInfo.SourceSelectColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKFICompletedNull() As Boolean
            Return Me.IsNull(Me.tableSalesInfo.KFICompletedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKFICompletedNull()
            Me(Me.tableSalesInfo.KFICompletedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRWLcompletedNull() As Boolean
            Return Me.IsNull(Me.tableSalesInfo.RWLcompletedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRWLcompletedNull()
            Me(Me.tableSalesInfo.RWLcompletedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAppCompletedNull() As Boolean
            Return Me.IsNull(Me.tableSalesInfo.AppCompletedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAppCompletedNull()
            Me(Me.tableSalesInfo.AppCompletedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWhenClosedNull() As Boolean
            Return Me.IsNull(Me.tableSalesInfo.WhenClosedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWhenClosedNull()
            Me(Me.tableSalesInfo.WhenClosedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFactFindReviewedNull() As Boolean
            Return Me.IsNull(Me.tableSalesInfo.FactFindReviewedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFactFindReviewedNull()
            Me(Me.tableSalesInfo.FactFindReviewedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInitialContactMadeNull() As Boolean
            Return Me.IsNull(Me.tableSalesInfo.InitialContactMadeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInitialContactMadeNull()
            Me(Me.tableSalesInfo.InitialContactMadeColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
