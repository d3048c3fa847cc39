Option Strict Off
Option Explicit On

Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class NotesRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetShowBranchOnlyNull()
            Me(Me.tableNotes.ShowBranchOnlyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSalesInfoUIDNull() As Boolean
            Return Me.IsNull(Me.tableNotes.SalesInfoUIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSalesInfoUIDNull()
            Me(Me.tableNotes.SalesInfoUIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNotesRefNull() As Boolean
            Return Me.IsNull(Me.tableNotes.NotesRefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNotesRefNull()
            Me(Me.tableNotes.NotesRefColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ComplaintRow
        Inherits Global.System.Data.DataRow
        
        Private tableComplaint As ComplaintDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableComplaint = CType(Me.Table,ComplaintDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientRef() As String
            Get
                Return CType(Me(Me.tableComplaint.ClientRefColumn),String)
            End Get
            Set
                Me(Me.tableComplaint.ClientRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UID() As String
            Get
                Return CType(Me(Me.tableComplaint.UIDColumn),String)
            End Get
            Set
                Me(Me.tableComplaint.UIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.Created_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_Date' in table 'Complaint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.Created_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.Created_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_By' in table 'Complaint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.Created_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.Last_Modified_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_Date' in table 'Complaint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.Last_Modified_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.Last_Modified_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_By' in table 'Complaint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.Last_Modified_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Compliaint_Type() As String
            Get
                If Me.IsCompliaint_TypeNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableComplaint.Compliaint_TypeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableComplaint.Compliaint_TypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Redress_Paid() As Double
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.Redress_PaidColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Redress_Paid' in table 'Complaint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.Redress_PaidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Status() As String
            Get
                If Me.IsStatusNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableComplaint.StatusColumn),String)
                End If
            End Get
            Set
                Me(Me.tableComplaint.StatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Details() As String
            Get
                If Me.IsDetailsNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableComplaint.DetailsColumn),String)
                End If
            End Get
            Set
                Me(Me.tableComplaint.DetailsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RefferedToFOS() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.RefferedToFOSColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RefferedToFOS' in table 'Complaint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.RefferedToFOSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Made_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.Made_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Made_Date' in table 'Complaint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.Made_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Closed_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.Closed_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Closed_Date' in table 'Complaint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.Closed_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Upheld_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.Upheld_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Upheld_Date' in table 'Complaint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.Upheld_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Redress_Paid_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.Redress_Paid_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Redress_Paid_Date' in table 'Complaint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.Redress_Paid_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Refer_FOS_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.Refer_FOS_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Refer_FOS_Date' in table 'Complaint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.Refer_FOS_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Customer_Type() As String
            Get
                If Me.IsCustomer_TypeNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableComplaint.Customer_TypeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableComplaint.Customer_TypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Business_Type() As String
            Get
                If Me.IsBusiness_TypeNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableComplaint.Business_TypeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableComplaint.Business_TypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Complaint_Type() As String
            Get
                If Me.IsComplaint_TypeNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableComplaint.Complaint_TypeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableComplaint.Complaint_TypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ComplaintAgainst() As String
            Get
                If Me.IsComplaintAgainstNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableComplaint.ComplaintAgainstColumn),String)
                End If
            End Get
            Set
                Me(Me.tableComplaint.ComplaintAgainstColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DateOfSale() As Date
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.DateOfSaleColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateOfSale' in table 'Complaint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.DateOfSaleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CASStatusAtSale() As String
            Get
                If Me.IsCASStatusAtSaleNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableComplaint.CASStatusAtSaleColumn),String)
                End If
            End Get
            Set
                Me(Me.tableComplaint.CASStatusAtSaleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ComplianceOfficer_UserRef() As String
            Get
                If Me.IsComplianceOfficer_UserRefNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableComplaint.ComplianceOfficer_UserRefColumn),String)
                End If
            End Get
            Set
                Me(Me.tableComplaint.ComplianceOfficer_UserRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Supervisor() As String
            Get
                If Me.IsSupervisorNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableComplaint.SupervisorColumn),String)
                End If
            End Get
            Set
                Me(Me.tableComplaint.SupervisorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FOSDecisionDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.FOSDecisionDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FOSDecisionDate' in table 'Complaint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.FOSDecisionDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FOSUpheld() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.FOSUpheldColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FOSUpheld' in table 'Complaint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.FOSUpheldColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FOSFee() As Double
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.FOSFeeColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FOSFee' in table 'Complaint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.FOSFeeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FOSAmountPayOut() As Double
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.FOSAmountPayOutColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FOSAmountPayOut' in table 'Complaint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.FOSAmountPayOutColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ThirdPartyReferral() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.ThirdPartyReferralColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ThirdPartyReferral' in table 'Complaint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.ThirdPartyReferralColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ThirdPartyName() As String
            Get
                If Me.IsThirdPartyNameNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableComplaint.ThirdPartyNameColumn),String)
                End If
            End Get
            Set
                Me(Me.tableComplaint.ThirdPartyNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ThirdPartyPartialOrFullReferral() As String
            Get
                If Me.IsThirdPartyPartialOrFullReferralNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableComplaint.ThirdPartyPartialOrFullReferralColumn),String)
                End If
            End Get
            Set
                Me(Me.tableComplaint.ThirdPartyPartialOrFullReferralColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ThirdPartyReferralDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.ThirdPartyReferralDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ThirdPartyReferralDate' in table 'Complaint' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.ThirdPartyReferralDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ThirdPartyCompliantantNotifiedDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.ThirdPartyCompliantantNotifiedDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ThirdPartyCompliantantNotifiedDate' in table 'Complain"& _ 
                            "t' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.ThirdPartyCompliantantNotifiedDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PIINotifiedDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.PIINotifiedDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PIINotifiedDate' in table 'Complaint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.PIINotifiedDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PIIApprovedDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.PIIApprovedDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PIIApprovedDate' in table 'Complaint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.PIIApprovedDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaymentOfferedToClient() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.PaymentOfferedToClientColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentOfferedToClient' in table 'Complaint' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.PaymentOfferedToClientColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaymentSent() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.PaymentSentColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentSent' in table 'Complaint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.PaymentSentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Reason_Managing() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.Reason_ManagingColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Reason_Managing' in table 'Complaint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.Reason_ManagingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Reason_Calls() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.Reason_CallsColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Reason_Calls' in table 'Complaint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.Reason_CallsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Reason_Lender() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.Reason_LenderColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Reason_Lender' in table 'Complaint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.Reason_LenderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Reason_Product() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.Reason_ProductColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Reason_Product' in table 'Complaint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.Reason_ProductColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Reason_Updates() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.Reason_UpdatesColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Reason_Updates' in table 'Complaint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.Reason_UpdatesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Reason_Mislead() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.Reason_MisleadColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Reason_Mislead' in table 'Complaint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.Reason_MisleadColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Reason_Documentation() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.Reason_DocumentationColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Reason_Documentation' in table 'Complaint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.Reason_DocumentationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Reason_Delayed() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.Reason_DelayedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Reason_Delayed' in table 'Complaint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.Reason_DelayedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Reason_LostDocuments() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.Reason_LostDocumentsColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Reason_LostDocuments' in table 'Complaint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.Reason_LostDocumentsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Reason_Behaviour() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.Reason_BehaviourColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Reason_Behaviour' in table 'Complaint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.Reason_BehaviourColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Reason_NoClearReason() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.Reason_NoClearReasonColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Reason_NoClearReason' in table 'Complaint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.Reason_NoClearReasonColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
