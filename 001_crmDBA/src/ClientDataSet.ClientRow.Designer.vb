Option Strict Off
Option Explicit On

' The ClientRow members of the Client columns from EmployedTime_Months_2 to Negotiator, and the null
' tests of UID, Created_Date, Created_By and Last_Modified_Date, as InitClass
' (ClientDataSet.ClientDataTable.InitClass.Designer.vb) defines the columns.
Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ClientRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmployedTime_Months_2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient.EmployedTime_Months_2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployedTime_Months_2' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient.EmployedTime_Months_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmployerName_1() As String
            Get
                If Me.IsEmployerName_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.EmployerName_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.EmployerName_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmployerName_2() As String
            Get
                If Me.IsEmployerName_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.EmployerName_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.EmployerName_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Admin1Ref() As String
            Get
                If Me.IsAdmin1RefNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Admin1RefColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Admin1RefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Admin2Ref() As String
            Get
                If Me.IsAdmin2RefNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Admin2RefColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Admin2RefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LockDateTime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClient.LockDateTimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LockDateTime' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient.LockDateTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LockedBy() As String
            Get
                If Me.IsLockedByNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.LockedByColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClient.LockedByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MiddleName_1() As String
            Get
                If Me.IsMiddleName_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.MiddleName_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.MiddleName_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MiddleName_2() As String
            Get
                If Me.IsMiddleName_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.MiddleName_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.MiddleName_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DPA_OthercompaniesCanContactBy_Telephone() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableClient.DPA_OthercompaniesCanContactBy_TelephoneColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DPA_OthercompaniesCanContactBy_Telephone' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient.DPA_OthercompaniesCanContactBy_TelephoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DPA_OthercompaniesCanContactBy_Mail() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableClient.DPA_OthercompaniesCanContactBy_MailColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DPA_OthercompaniesCanContactBy_Mail' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient.DPA_OthercompaniesCanContactBy_MailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DPA_OthercompaniesCanContactBy_Email() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableClient.DPA_OthercompaniesCanContactBy_EmailColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DPA_OthercompaniesCanContactBy_Email' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient.DPA_OthercompaniesCanContactBy_EmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DPA_OthercompaniesCanContactBy_Sms() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableClient.DPA_OthercompaniesCanContactBy_SmsColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DPA_OthercompaniesCanContactBy_Sms' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient.DPA_OthercompaniesCanContactBy_SmsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DPA_CanContactBy_Telephone() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableClient.DPA_CanContactBy_TelephoneColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DPA_CanContactBy_Telephone' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient.DPA_CanContactBy_TelephoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DPA_CanContactBy_Mail() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableClient.DPA_CanContactBy_MailColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DPA_CanContactBy_Mail' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient.DPA_CanContactBy_MailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DPA_CanContactBy_Email() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableClient.DPA_CanContactBy_EmailColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DPA_CanContactBy_Email' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient.DPA_CanContactBy_EmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DPA_CanContactBy_Sms() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableClient.DPA_CanContactBy_SmsColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DPA_CanContactBy_Sms' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient.DPA_CanContactBy_SmsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lead_Received() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClient.Lead_ReceivedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Lead_Received' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient.Lead_ReceivedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Initial_Contact_Made() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClient.Initial_Contact_MadeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Initial_Contact_Made' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient.Initial_Contact_MadeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LeadCost() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableClient.LeadCostColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LeadCost' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient.LeadCostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LeadCostRefundAmount() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableClient.LeadCostRefundAmountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LeadCostRefundAmount' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient.LeadCostRefundAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DateLeadCostRefundRequested() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClient.DateLeadCostRefundRequestedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateLeadCostRefundRequested' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient.DateLeadCostRefundRequestedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LeadCostRecieved() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableClient.LeadCostRecievedColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LeadCostRecieved' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient.LeadCostRecievedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DateLeadCostRecieved() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClient.DateLeadCostRecievedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateLeadCostRecieved' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient.DateLeadCostRecievedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReasonForLeadCostRefund() As String
            Get
                If Me.IsReasonForLeadCostRefundNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.ReasonForLeadCostRefundColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClient.ReasonForLeadCostRefundColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OtherReasonForLeadCostRefund() As String
            Get
                If Me.IsOtherReasonForLeadCostRefundNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.OtherReasonForLeadCostRefundColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClient.OtherReasonForLeadCostRefundColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Religious_1() As String
            Get
                If Me.IsReligious_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Religious_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Religious_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Religious_2() As String
            Get
                If Me.IsReligious_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Religious_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Religious_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReligiousDetails() As String
            Get
                If Me.IsReligiousDetailsNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.ReligiousDetailsColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClient.ReligiousDetailsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GoodHealth_1() As String
            Get
                If Me.IsGoodHealth_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.GoodHealth_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.GoodHealth_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GoodHealth_2() As String
            Get
                If Me.IsGoodHealth_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.GoodHealth_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.GoodHealth_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HealthDetails() As String
            Get
                If Me.IsHealthDetailsNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.HealthDetailsColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClient.HealthDetailsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SmokerDetails() As String
            Get
                If Me.IsSmokerDetailsNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.SmokerDetailsColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClient.SmokerDetailsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Passport_Number_1() As String
            Get
                If Me.IsPassport_Number_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Passport_Number_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Passport_Number_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Passport_Number_2() As String
            Get
                If Me.IsPassport_Number_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Passport_Number_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Passport_Number_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Occupation_1_Code() As String
            Get
                If Me.IsOccupation_1_CodeNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Occupation_1_CodeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Occupation_1_CodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Occupation_1_Class() As String
            Get
                If Me.IsOccupation_1_ClassNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Occupation_1_ClassColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Occupation_1_ClassColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Occupation_2_Code() As String
            Get
                If Me.IsOccupation_2_CodeNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Occupation_2_CodeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Occupation_2_CodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Occupation_2_Class() As String
            Get
                If Me.IsOccupation_2_ClassNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Occupation_2_ClassColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Occupation_2_ClassColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UKRights_1() As String
            Get
                If Me.IsUKRights_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.UKRights_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.UKRights_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UKRights_2() As String
            Get
                If Me.IsUKRights_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.UKRights_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.UKRights_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VisaMonths_1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient.VisaMonths_1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VisaMonths_1' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient.VisaMonths_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VisaMonths_2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient.VisaMonths_2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VisaMonths_2' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient.VisaMonths_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExternalSubmissionRef() As String
            Get
                If Me.IsExternalSubmissionRefNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.ExternalSubmissionRefColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClient.ExternalSubmissionRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CurrentSalesInfoUID() As String
            Get
                If Me.IsCurrentSalesInfoUIDNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.CurrentSalesInfoUIDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClient.CurrentSalesInfoUIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsProspect() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableClient.IsProspectColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsProspect' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient.IsProspectColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LockedOffline() As Boolean
            Get
                Return CType(Me(Me.tableClient.LockedOfflineColumn),Boolean)
            End Get
            Set
                Me(Me.tableClient.LockedOfflineColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DoctorTel1() As String
            Get
                If Me.IsDoctorTel1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.DoctorTel1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.DoctorTel1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DoctorTel2() As String
            Get
                If Me.IsDoctorTel2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.DoctorTel2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.DoctorTel2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Allow_Contact_Via_Email_1() As String
            Get
                If Me.IsAllow_Contact_Via_Email_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Allow_Contact_Via_Email_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Allow_Contact_Via_Email_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Allow_Contact_Via_Email_2() As String
            Get
                If Me.IsAllow_Contact_Via_Email_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Allow_Contact_Via_Email_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Allow_Contact_Via_Email_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Allow_Contact_Via_Mail_1() As String
            Get
                If Me.IsAllow_Contact_Via_Mail_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Allow_Contact_Via_Mail_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Allow_Contact_Via_Mail_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Allow_Contact_Via_Mail_2() As String
            Get
                If Me.IsAllow_Contact_Via_Mail_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Allow_Contact_Via_Mail_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Allow_Contact_Via_Mail_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BranchCode() As String
            Get
                If Me.IsBranchCodeNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.BranchCodeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClient.BranchCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StaffCase() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableClient.StaffCaseColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StaffCase' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient.StaffCaseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Negotiator() As String
            Get
                If Me.IsNegotiatorNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.NegotiatorColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClient.NegotiatorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUIDNull() As Boolean
            Return Me.IsNull(Me.tableClient.UIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUIDNull()
            Me(Me.tableClient.UIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_DateNull() As Boolean
            Return Me.IsNull(Me.tableClient.Created_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_DateNull()
            Me(Me.tableClient.Created_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_ByNull() As Boolean
            Return Me.IsNull(Me.tableClient.Created_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_ByNull()
            Me(Me.tableClient.Created_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_DateNull() As Boolean
            Return Me.IsNull(Me.tableClient.Last_Modified_DateColumn)
        End Function
        
    End Class
    
End Class
