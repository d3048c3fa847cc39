Option Strict Off
Option Explicit On

Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ComplaintRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ComplaintAgainst_UserRef() As String
            Get
                If Me.IsComplaintAgainst_UserRefNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableComplaint.ComplaintAgainst_UserRefColumn),String)
                End If
            End Get
            Set
                Me(Me.tableComplaint.ComplaintAgainst_UserRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Withdrawn() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.WithdrawnColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Withdrawn' in table 'Complaint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.WithdrawnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FOSReferral() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.FOSReferralColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FOSReferral' in table 'Complaint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.FOSReferralColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PIINotified() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.PIINotifiedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PIINotified' in table 'Complaint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.PIINotifiedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OutCome() As String
            Get
                If Me.IsOutComeNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableComplaint.OutComeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableComplaint.OutComeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DateLetterSent() As String
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.DateLetterSentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateLetterSent' in table 'Complaint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.DateLetterSentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DateFinalResponseSent() As Date
            Get
                Try 
                    Return CType(Me(Me.tableComplaint.DateFinalResponseSentColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateFinalResponseSent' in table 'Complaint' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComplaint.DateFinalResponseSentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_DateNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.Created_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_DateNull()
            Me(Me.tableComplaint.Created_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_ByNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.Created_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_ByNull()
            Me(Me.tableComplaint.Created_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_DateNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.Last_Modified_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_DateNull()
            Me(Me.tableComplaint.Last_Modified_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_ByNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.Last_Modified_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_ByNull()
            Me(Me.tableComplaint.Last_Modified_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompliaint_TypeNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.Compliaint_TypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompliaint_TypeNull()
            Me(Me.tableComplaint.Compliaint_TypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRedress_PaidNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.Redress_PaidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRedress_PaidNull()
            Me(Me.tableComplaint.Redress_PaidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStatusNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.StatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStatusNull()
            Me(Me.tableComplaint.StatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDetailsNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.DetailsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDetailsNull()
            Me(Me.tableComplaint.DetailsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRefferedToFOSNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.RefferedToFOSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRefferedToFOSNull()
            Me(Me.tableComplaint.RefferedToFOSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMade_DateNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.Made_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMade_DateNull()
            Me(Me.tableComplaint.Made_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClosed_DateNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.Closed_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClosed_DateNull()
            Me(Me.tableComplaint.Closed_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUpheld_DateNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.Upheld_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUpheld_DateNull()
            Me(Me.tableComplaint.Upheld_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRedress_Paid_DateNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.Redress_Paid_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRedress_Paid_DateNull()
            Me(Me.tableComplaint.Redress_Paid_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRefer_FOS_DateNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.Refer_FOS_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRefer_FOS_DateNull()
            Me(Me.tableComplaint.Refer_FOS_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomer_TypeNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.Customer_TypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomer_TypeNull()
            Me(Me.tableComplaint.Customer_TypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBusiness_TypeNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.Business_TypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBusiness_TypeNull()
            Me(Me.tableComplaint.Business_TypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsComplaint_TypeNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.Complaint_TypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetComplaint_TypeNull()
            Me(Me.tableComplaint.Complaint_TypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsComplaintAgainstNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.ComplaintAgainstColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetComplaintAgainstNull()
            Me(Me.tableComplaint.ComplaintAgainstColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDateOfSaleNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.DateOfSaleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDateOfSaleNull()
            Me(Me.tableComplaint.DateOfSaleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCASStatusAtSaleNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.CASStatusAtSaleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCASStatusAtSaleNull()
            Me(Me.tableComplaint.CASStatusAtSaleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsComplianceOfficer_UserRefNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.ComplianceOfficer_UserRefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetComplianceOfficer_UserRefNull()
            Me(Me.tableComplaint.ComplianceOfficer_UserRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSupervisorNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.SupervisorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSupervisorNull()
            Me(Me.tableComplaint.SupervisorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFOSDecisionDateNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.FOSDecisionDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFOSDecisionDateNull()
            Me(Me.tableComplaint.FOSDecisionDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFOSUpheldNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.FOSUpheldColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFOSUpheldNull()
            Me(Me.tableComplaint.FOSUpheldColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFOSFeeNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.FOSFeeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFOSFeeNull()
            Me(Me.tableComplaint.FOSFeeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFOSAmountPayOutNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.FOSAmountPayOutColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFOSAmountPayOutNull()
            Me(Me.tableComplaint.FOSAmountPayOutColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsThirdPartyReferralNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.ThirdPartyReferralColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetThirdPartyReferralNull()
            Me(Me.tableComplaint.ThirdPartyReferralColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsThirdPartyNameNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.ThirdPartyNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetThirdPartyNameNull()
            Me(Me.tableComplaint.ThirdPartyNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsThirdPartyPartialOrFullReferralNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.ThirdPartyPartialOrFullReferralColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetThirdPartyPartialOrFullReferralNull()
            Me(Me.tableComplaint.ThirdPartyPartialOrFullReferralColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsThirdPartyReferralDateNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.ThirdPartyReferralDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetThirdPartyReferralDateNull()
            Me(Me.tableComplaint.ThirdPartyReferralDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsThirdPartyCompliantantNotifiedDateNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.ThirdPartyCompliantantNotifiedDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetThirdPartyCompliantantNotifiedDateNull()
            Me(Me.tableComplaint.ThirdPartyCompliantantNotifiedDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPIINotifiedDateNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.PIINotifiedDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPIINotifiedDateNull()
            Me(Me.tableComplaint.PIINotifiedDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPIIApprovedDateNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.PIIApprovedDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPIIApprovedDateNull()
            Me(Me.tableComplaint.PIIApprovedDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaymentOfferedToClientNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.PaymentOfferedToClientColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPaymentOfferedToClientNull()
            Me(Me.tableComplaint.PaymentOfferedToClientColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaymentSentNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.PaymentSentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPaymentSentNull()
            Me(Me.tableComplaint.PaymentSentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReason_ManagingNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.Reason_ManagingColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReason_ManagingNull()
            Me(Me.tableComplaint.Reason_ManagingColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReason_CallsNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.Reason_CallsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReason_CallsNull()
            Me(Me.tableComplaint.Reason_CallsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReason_LenderNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.Reason_LenderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReason_LenderNull()
            Me(Me.tableComplaint.Reason_LenderColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReason_ProductNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.Reason_ProductColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReason_ProductNull()
            Me(Me.tableComplaint.Reason_ProductColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReason_UpdatesNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.Reason_UpdatesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReason_UpdatesNull()
            Me(Me.tableComplaint.Reason_UpdatesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReason_MisleadNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.Reason_MisleadColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReason_MisleadNull()
            Me(Me.tableComplaint.Reason_MisleadColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReason_DocumentationNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.Reason_DocumentationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReason_DocumentationNull()
            Me(Me.tableComplaint.Reason_DocumentationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReason_DelayedNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.Reason_DelayedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReason_DelayedNull()
            Me(Me.tableComplaint.Reason_DelayedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReason_LostDocumentsNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.Reason_LostDocumentsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReason_LostDocumentsNull()
            Me(Me.tableComplaint.Reason_LostDocumentsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReason_BehaviourNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.Reason_BehaviourColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReason_BehaviourNull()
            Me(Me.tableComplaint.Reason_BehaviourColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReason_NoClearReasonNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.Reason_NoClearReasonColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReason_NoClearReasonNull()
            Me(Me.tableComplaint.Reason_NoClearReasonColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsComplaintAgainst_UserRefNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.ComplaintAgainst_UserRefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetComplaintAgainst_UserRefNull()
            Me(Me.tableComplaint.ComplaintAgainst_UserRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWithdrawnNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.WithdrawnColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWithdrawnNull()
            Me(Me.tableComplaint.WithdrawnColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFOSReferralNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.FOSReferralColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFOSReferralNull()
            Me(Me.tableComplaint.FOSReferralColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPIINotifiedNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.PIINotifiedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPIINotifiedNull()
            Me(Me.tableComplaint.PIINotifiedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOutComeNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.OutComeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOutComeNull()
            Me(Me.tableComplaint.OutComeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDateLetterSentNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.DateLetterSentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDateLetterSentNull()
            Me(Me.tableComplaint.DateLetterSentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDateFinalResponseSentNull() As Boolean
            Return Me.IsNull(Me.tableComplaint.DateFinalResponseSentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDateFinalResponseSentNull()
            Me(Me.tableComplaint.DateFinalResponseSentColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ClientProductAccRow
        Inherits Global.System.Data.DataRow
        
        Private tableClientProductAcc As ClientProductAccDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableClientProductAcc = CType(Me.Table,ClientProductAccDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientRef() As String
            Get
                Return CType(Me(Me.tableClientProductAcc.ClientRefColumn),String)
            End Get
            Set
                Me(Me.tableClientProductAcc.ClientRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProductID() As String
            Get
                Return CType(Me(Me.tableClientProductAcc.ProductIDColumn),String)
            End Get
            Set
                Me(Me.tableClientProductAcc.ProductIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UID() As String
            Get
                Return CType(Me(Me.tableClientProductAcc.UIDColumn),String)
            End Get
            Set
                Me(Me.tableClientProductAcc.UIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClientProductAcc.Last_Modified_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_Date' in table 'ClientProductAcc' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProductAcc.Last_Modified_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableClientProductAcc.Last_Modified_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_By' in table 'ClientProductAcc' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProductAcc.Last_Modified_ByColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
