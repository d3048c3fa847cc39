Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ClientDataTable
        Inherits Global.System.Data.DataTable
        Implements System.Collections.IEnumerable
        
        Private columnEmployerAddress_Line2_2 As Global.System.Data.DataColumn
        
        Private columnEmployerAddress_Line3_2 As Global.System.Data.DataColumn
        
        Private columnEmployerAddress_Line4_2 As Global.System.Data.DataColumn
        
        Private columnEmployerAddress_PostCode_2 As Global.System.Data.DataColumn
        
        Private columnEmployedTime_Years_2 As Global.System.Data.DataColumn
        
        Private columnEmployedTime_Months_2 As Global.System.Data.DataColumn
        
        Private columnEmployerName_1 As Global.System.Data.DataColumn
        
        Private columnEmployerName_2 As Global.System.Data.DataColumn
        
        Private columnAdmin1Ref As Global.System.Data.DataColumn
        
        Private columnAdmin2Ref As Global.System.Data.DataColumn
        
        Private columnLockDateTime As Global.System.Data.DataColumn
        
        Private columnLockedBy As Global.System.Data.DataColumn
        
        Private columnMiddleName_1 As Global.System.Data.DataColumn
        
        Private columnMiddleName_2 As Global.System.Data.DataColumn
        
        Private columnDPA_OthercompaniesCanContactBy_Telephone As Global.System.Data.DataColumn
        
        Private columnDPA_OthercompaniesCanContactBy_Mail As Global.System.Data.DataColumn
        
        Private columnDPA_OthercompaniesCanContactBy_Email As Global.System.Data.DataColumn
        
        Private columnDPA_OthercompaniesCanContactBy_Sms As Global.System.Data.DataColumn
        
        Private columnDPA_CanContactBy_Telephone As Global.System.Data.DataColumn
        
        Private columnDPA_CanContactBy_Mail As Global.System.Data.DataColumn
        
        Private columnDPA_CanContactBy_Email As Global.System.Data.DataColumn
        
        Private columnDPA_CanContactBy_Sms As Global.System.Data.DataColumn
        
        Private columnLead_Received As Global.System.Data.DataColumn
        
        Private columnInitial_Contact_Made As Global.System.Data.DataColumn
        
        Private columnLeadCost As Global.System.Data.DataColumn
        
        Private columnLeadCostRefundAmount As Global.System.Data.DataColumn
        
        Private columnDateLeadCostRefundRequested As Global.System.Data.DataColumn
        
        Private columnLeadCostRecieved As Global.System.Data.DataColumn
        
        Private columnDateLeadCostRecieved As Global.System.Data.DataColumn
        
        Private columnReasonForLeadCostRefund As Global.System.Data.DataColumn
        
        Private columnOtherReasonForLeadCostRefund As Global.System.Data.DataColumn
        
        Private columnReligious_1 As Global.System.Data.DataColumn
        
        Private columnReligious_2 As Global.System.Data.DataColumn
        
        Private columnReligiousDetails As Global.System.Data.DataColumn
        
        Private columnGoodHealth_1 As Global.System.Data.DataColumn
        
        Private columnGoodHealth_2 As Global.System.Data.DataColumn
        
        Private columnHealthDetails As Global.System.Data.DataColumn
        
        Private columnSmokerDetails As Global.System.Data.DataColumn
        
        Private columnPassport_Number_1 As Global.System.Data.DataColumn
        
        Private columnPassport_Number_2 As Global.System.Data.DataColumn
        
        Private columnOccupation_1_Code As Global.System.Data.DataColumn
        
        Private columnOccupation_1_Class As Global.System.Data.DataColumn
        
        Private columnOccupation_2_Code As Global.System.Data.DataColumn
        
        Private columnOccupation_2_Class As Global.System.Data.DataColumn
        
        Private columnUKRights_1 As Global.System.Data.DataColumn
        
        Private columnUKRights_2 As Global.System.Data.DataColumn
        
        Private columnVisaMonths_1 As Global.System.Data.DataColumn
        
        Private columnVisaMonths_2 As Global.System.Data.DataColumn
        
        Private columnExternalSubmissionRef As Global.System.Data.DataColumn
        
        Private columnCurrentSalesInfoUID As Global.System.Data.DataColumn
        
        Private columnIsProspect As Global.System.Data.DataColumn
        
        Private columnLockedOffline As Global.System.Data.DataColumn
        
        Private columnDoctorTel1 As Global.System.Data.DataColumn
        
        Private columnDoctorTel2 As Global.System.Data.DataColumn
        
        Private columnAllow_Contact_Via_Email_1 As Global.System.Data.DataColumn
        
        Private columnAllow_Contact_Via_Email_2 As Global.System.Data.DataColumn
        
        Private columnAllow_Contact_Via_Mail_1 As Global.System.Data.DataColumn
        
        Private columnAllow_Contact_Via_Mail_2 As Global.System.Data.DataColumn
        
        Private columnBranchCode As Global.System.Data.DataColumn
        
        Private columnStaffCase As Global.System.Data.DataColumn
        
        Private columnNegotiator As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmployerAddress_Line2_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployerAddress_Line2_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmployerAddress_Line3_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployerAddress_Line3_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmployerAddress_Line4_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployerAddress_Line4_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmployerAddress_PostCode_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployerAddress_PostCode_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmployedTime_Years_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployedTime_Years_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmployedTime_Months_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployedTime_Months_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmployerName_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployerName_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmployerName_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployerName_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Admin1RefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdmin1Ref
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Admin2RefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdmin2Ref
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LockDateTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLockDateTime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LockedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLockedBy
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MiddleName_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMiddleName_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MiddleName_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMiddleName_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DPA_OthercompaniesCanContactBy_TelephoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPA_OthercompaniesCanContactBy_Telephone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DPA_OthercompaniesCanContactBy_MailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPA_OthercompaniesCanContactBy_Mail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DPA_OthercompaniesCanContactBy_EmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPA_OthercompaniesCanContactBy_Email
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DPA_OthercompaniesCanContactBy_SmsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPA_OthercompaniesCanContactBy_Sms
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DPA_CanContactBy_TelephoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPA_CanContactBy_Telephone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DPA_CanContactBy_MailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPA_CanContactBy_Mail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DPA_CanContactBy_EmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPA_CanContactBy_Email
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DPA_CanContactBy_SmsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPA_CanContactBy_Sms
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Lead_ReceivedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLead_Received
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Initial_Contact_MadeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInitial_Contact_Made
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LeadCostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLeadCost
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LeadCostRefundAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLeadCostRefundAmount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DateLeadCostRefundRequestedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateLeadCostRefundRequested
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LeadCostRecievedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLeadCostRecieved
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DateLeadCostRecievedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateLeadCostRecieved
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReasonForLeadCostRefundColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReasonForLeadCostRefund
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OtherReasonForLeadCostRefundColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOtherReasonForLeadCostRefund
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Religious_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnReligious_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Religious_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnReligious_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReligiousDetailsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReligiousDetails
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GoodHealth_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnGoodHealth_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GoodHealth_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnGoodHealth_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HealthDetailsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHealthDetails
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SmokerDetailsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSmokerDetails
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Passport_Number_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPassport_Number_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Passport_Number_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPassport_Number_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Occupation_1_CodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOccupation_1_Code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Occupation_1_ClassColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOccupation_1_Class
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Occupation_2_CodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOccupation_2_Code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Occupation_2_ClassColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOccupation_2_Class
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UKRights_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUKRights_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UKRights_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUKRights_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VisaMonths_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVisaMonths_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VisaMonths_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVisaMonths_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ExternalSubmissionRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExternalSubmissionRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CurrentSalesInfoUIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurrentSalesInfoUID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsProspectColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsProspect
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LockedOfflineColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLockedOffline
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DoctorTel1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDoctorTel1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DoctorTel2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDoctorTel2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Allow_Contact_Via_Email_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAllow_Contact_Via_Email_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Allow_Contact_Via_Email_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAllow_Contact_Via_Email_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Allow_Contact_Via_Mail_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAllow_Contact_Via_Mail_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Allow_Contact_Via_Mail_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAllow_Contact_Via_Mail_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BranchCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBranchCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StaffCaseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStaffCase
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NegotiatorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNegotiator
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ClientRow
            Get
                Return CType(Me.Rows(index),ClientRow)
            End Get
        End Property
        
        Public Event ClientRowChanging As ClientRowChangeEventHandler
        
        Public Event ClientRowChanged As ClientRowChangeEventHandler
        
        Public Event ClientRowDeleting As ClientRowChangeEventHandler
        
        Public Event ClientRowDeleted As ClientRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddClientRow(ByVal row As ClientRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddClientRow( _
                    ByVal ClientRef As String,  _
                    ByVal UID As String,  _
                    ByVal Created_Date As Date,  _
                    ByVal Created_By As String,  _
                    ByVal Last_Modified_Date As Date,  _
                    ByVal Last_Modified_By As String,  _
                    ByVal Salutation As String,  _
                    ByVal Status As String,  _
                    ByVal Source As String,  _
                    ByVal Source_code As String,  _
                    ByVal Introducer As String,  _
                    ByVal Advisor As String,  _
                    ByVal CustRef As String,  _
                    ByVal Next_Review_Date As Date,  _
                    ByVal DPA_optout As String,  _
                    ByVal Notes As String,  _
                    ByVal Online_username As String,  _
                    ByVal Online_password As String,  _
                    ByVal Title_1 As String,  _
                    ByVal FirstName_1 As String,  _
                    ByVal Surname_1 As String,  _
                    ByVal PreviousSurname_1 As String,  _
                    ByVal DOB_1 As Date,  _
                    ByVal AgeNext_1 As Byte,  _
                    ByVal MaritalStatus_1 As String,  _
                    ByVal Sex_1 As String,  _
                    ByVal Smoker_1 As String,  _
                    ByVal Nationality_1 As String,  _
                    ByVal PresentAddress_Line1_1 As String,  _
                    ByVal PresentAddress_Line2_1 As String,  _
                    ByVal PresentAddress_Line3_1 As String,  _
                    ByVal PresentAddress_Line4_1 As String,  _
                    ByVal PresentAddress_PostCode_1 As String,  _
                    ByVal PresentAddress_Years_1 As Integer,  _
                    ByVal PresentAddress_Months_1 As Integer,  _
                    ByVal Home_Tel_No_1 As String,  _
                    ByVal Work_Tel_No_1 As String,  _
                    ByVal Mobile_Tel_No_1 As String,  _
                    ByVal Fax_1 As String,  _
                    ByVal Email_1 As String,  _
                    ByVal Best_Time_To_Contact_1 As String,  _
                    ByVal National_InsuranceNo_1 As String,  _
                    ByVal Employment_Status_1 As String,  _
                    ByVal Occupation_1 As String,  _
                    ByVal PreviousAddress_Line1_1 As String,  _
                    ByVal PreviousAddress_Line2_1 As String,  _
                    ByVal PreviousAddress_Line3_1 As String,  _
                    ByVal PreviousAddress_Line4_1 As String,  _
                    ByVal PreviousAddress_PostCode_1 As String,  _
                    ByVal PreviousAddress_Years_1 As Integer,  _
                    ByVal PreviousAddress_Months_1 As Integer,  _
                    ByVal Relationship_1 As String,  _
                    ByVal Basic_Income_1 As Integer,  _
                    ByVal DoctorAddress_Line1_1 As String,  _
                    ByVal DoctorAddress_Line2_1 As String,  _
                    ByVal DoctorAddress_Line3_1 As String,  _
                    ByVal DoctorAddress_Line4_1 As String,  _
                    ByVal DoctorAddress_PostCode_1 As String,  _
                    ByVal EmployerAddress_Line1_1 As String,  _
                    ByVal EmployerAddress_Line2_1 As String,  _
                    ByVal EmployerAddress_Line3_1 As String,  _
                    ByVal EmployerAddress_Line4_1 As String,  _
                    ByVal EmployerAddress_PostCode_1 As String,  _
                    ByVal EmployedTime_Years_1 As Integer,  _
                    ByVal EmployedTime_Months_1 As Integer,  _
                    ByVal Title_2 As String,  _
                    ByVal FirstName_2 As String,  _
                    ByVal Surname_2 As String,  _
                    ByVal PreviousSurname_2 As String,  _
                    ByVal DOB_2 As Date,  _
                    ByVal AgeNext_2 As Byte,  _
                    ByVal MaritalStatus_2 As String,  _
                    ByVal Sex_2 As String,  _
                    ByVal Smoker_2 As String,  _
                    ByVal Nationality_2 As String,  _
                    ByVal PresentAddress_Line1_2 As String,  _
                    ByVal PresentAddress_Line2_2 As String,  _
                    ByVal PresentAddress_Line3_2 As String,  _
                    ByVal PresentAddress_Line4_2 As String,  _
                    ByVal PresentAddress_PostCode_2 As String,  _
                    ByVal PresentAddress_Years_2 As Integer,  _
                    ByVal PresentAddress_Months_2 As Integer,  _
                    ByVal Home_Tel_No_2 As String,  _
                    ByVal Work_Tel_No_2 As String,  _
                    ByVal Mobile_Tel_No_2 As String,  _
                    ByVal Fax_2 As String,  _
                    ByVal Email_2 As String,  _
                    ByVal Best_Time_To_Contact_2 As String,  _
                    ByVal National_InsuranceNo_2 As String,  _
                    ByVal Employment_Status_2 As String,  _
                    ByVal Occupation_2 As String,  _
                    ByVal PreviousAddress_Line1_2 As String,  _
                    ByVal PreviousAddress_Line2_2 As String,  _
                    ByVal PreviousAddress_Line3_2 As String,  _
                    ByVal PreviousAddress_Line4_2 As String,  _
                    ByVal PreviousAddress_PostCode_2 As String,  _
                    ByVal PreviousAddress_Years_2 As Integer,  _
                    ByVal PreviousAddress_Months_2 As Integer,  _
                    ByVal Relationship_2 As String,  _
                    ByVal Basic_Income_2 As Integer,  _
                    ByVal DoctorAddress_Line1_2 As String,  _
                    ByVal DoctorAddress_Line2_2 As String,  _
                    ByVal DoctorAddress_Line3_2 As String,  _
                    ByVal DoctorAddress_Line4_2 As String,  _
                    ByVal DoctorAddress_PostCode_2 As String,  _
                    ByVal EmployerAddress_Line1_2 As String,  _
                    ByVal EmployerAddress_Line2_2 As String,  _
                    ByVal EmployerAddress_Line3_2 As String,  _
                    ByVal EmployerAddress_Line4_2 As String,  _
                    ByVal EmployerAddress_PostCode_2 As String,  _
                    ByVal EmployedTime_Years_2 As Integer,  _
                    ByVal EmployedTime_Months_2 As Integer,  _
                    ByVal EmployerName_1 As String,  _
                    ByVal EmployerName_2 As String,  _
                    ByVal Admin1Ref As String,  _
                    ByVal Admin2Ref As String,  _
                    ByVal LockDateTime As Date,  _
                    ByVal LockedBy As String,  _
                    ByVal MiddleName_1 As String,  _
                    ByVal MiddleName_2 As String,  _
                    ByVal DPA_OthercompaniesCanContactBy_Telephone As Boolean,  _
                    ByVal DPA_OthercompaniesCanContactBy_Mail As Boolean,  _
                    ByVal DPA_OthercompaniesCanContactBy_Email As Boolean,  _
                    ByVal DPA_OthercompaniesCanContactBy_Sms As Boolean,  _
                    ByVal DPA_CanContactBy_Telephone As Boolean,  _
                    ByVal DPA_CanContactBy_Mail As Boolean,  _
                    ByVal DPA_CanContactBy_Email As Boolean,  _
                    ByVal DPA_CanContactBy_Sms As Boolean,  _
                    ByVal Lead_Received As Date,  _
                    ByVal Initial_Contact_Made As Date,  _
                    ByVal LeadCost As Decimal,  _
                    ByVal LeadCostRefundAmount As Decimal,  _
                    ByVal DateLeadCostRefundRequested As Date,  _
                    ByVal LeadCostRecieved As Decimal,  _
                    ByVal DateLeadCostRecieved As Date,  _
                    ByVal ReasonForLeadCostRefund As String,  _
                    ByVal OtherReasonForLeadCostRefund As String,  _
                    ByVal Religious_1 As String,  _
                    ByVal Religious_2 As String,  _
                    ByVal ReligiousDetails As String,  _
                    ByVal GoodHealth_1 As String,  _
                    ByVal GoodHealth_2 As String,  _
                    ByVal HealthDetails As String,  _
                    ByVal SmokerDetails As String,  _
                    ByVal Passport_Number_1 As String,  _
                    ByVal Passport_Number_2 As String,  _
                    ByVal Occupation_1_Code As String,  _
                    ByVal Occupation_1_Class As String,  _
                    ByVal Occupation_2_Code As String,  _
                    ByVal Occupation_2_Class As String,  _
                    ByVal UKRights_1 As String,  _
                    ByVal UKRights_2 As String,  _
                    ByVal VisaMonths_1 As Integer,  _
                    ByVal VisaMonths_2 As Integer,  _
                    ByVal ExternalSubmissionRef As String,  _
                    ByVal CurrentSalesInfoUID As String,  _
                    ByVal IsProspect As Boolean,  _
                    ByVal LockedOffline As Boolean,  _
                    ByVal DoctorTel1 As String,  _
                    ByVal DoctorTel2 As String,  _
                    ByVal Allow_Contact_Via_Email_1 As String,  _
                    ByVal Allow_Contact_Via_Email_2 As String,  _
                    ByVal Allow_Contact_Via_Mail_1 As String,  _
                    ByVal Allow_Contact_Via_Mail_2 As String,  _
                    ByVal BranchCode As String,  _
                    ByVal StaffCase As Boolean,  _
                    ByVal Negotiator As String) As ClientRow
            Dim rowClientRow As ClientRow = CType(Me.NewRow,ClientRow)
            Dim columnValuesArray() As Object = New Object() {ClientRef, UID, Created_Date, Created_By, Last_Modified_Date, Last_Modified_By, Salutation, Status, Source, Source_code, Introducer, Advisor, CustRef, Next_Review_Date, DPA_optout, Notes, Online_username, Online_password, Title_1, FirstName_1, Surname_1, PreviousSurname_1, DOB_1, AgeNext_1, MaritalStatus_1, Sex_1, Smoker_1, Nationality_1, PresentAddress_Line1_1, PresentAddress_Line2_1, PresentAddress_Line3_1, PresentAddress_Line4_1, PresentAddress_PostCode_1, PresentAddress_Years_1, PresentAddress_Months_1, Home_Tel_No_1, Work_Tel_No_1, Mobile_Tel_No_1, Fax_1, Email_1, Best_Time_To_Contact_1, National_InsuranceNo_1, Employment_Status_1, Occupation_1, PreviousAddress_Line1_1, PreviousAddress_Line2_1, PreviousAddress_Line3_1, PreviousAddress_Line4_1, PreviousAddress_PostCode_1, PreviousAddress_Years_1, PreviousAddress_Months_1, Relationship_1, Basic_Income_1, DoctorAddress_Line1_1, DoctorAddress_Line2_1, DoctorAddress_Line3_1, DoctorAddress_Line4_1, DoctorAddress_PostCode_1, EmployerAddress_Line1_1, EmployerAddress_Line2_1, EmployerAddress_Line3_1, EmployerAddress_Line4_1, EmployerAddress_PostCode_1, EmployedTime_Years_1, EmployedTime_Months_1, Title_2, FirstName_2, Surname_2, PreviousSurname_2, DOB_2, AgeNext_2, MaritalStatus_2, Sex_2, Smoker_2, Nationality_2, PresentAddress_Line1_2, PresentAddress_Line2_2, PresentAddress_Line3_2, PresentAddress_Line4_2, PresentAddress_PostCode_2, PresentAddress_Years_2, PresentAddress_Months_2, Home_Tel_No_2, Work_Tel_No_2, Mobile_Tel_No_2, Fax_2, Email_2, Best_Time_To_Contact_2, National_InsuranceNo_2, Employment_Status_2, Occupation_2, PreviousAddress_Line1_2, PreviousAddress_Line2_2, PreviousAddress_Line3_2, PreviousAddress_Line4_2, PreviousAddress_PostCode_2, PreviousAddress_Years_2, PreviousAddress_Months_2, Relationship_2, Basic_Income_2, DoctorAddress_Line1_2, DoctorAddress_Line2_2, DoctorAddress_Line3_2, DoctorAddress_Line4_2, DoctorAddress_PostCode_2, EmployerAddress_Line1_2, EmployerAddress_Line2_2, EmployerAddress_Line3_2, EmployerAddress_Line4_2, EmployerAddress_PostCode_2, EmployedTime_Years_2, EmployedTime_Months_2, EmployerName_1, EmployerName_2, Admin1Ref, Admin2Ref, LockDateTime, LockedBy, MiddleName_1, MiddleName_2, DPA_OthercompaniesCanContactBy_Telephone, DPA_OthercompaniesCanContactBy_Mail, DPA_OthercompaniesCanContactBy_Email, DPA_OthercompaniesCanContactBy_Sms, DPA_CanContactBy_Telephone, DPA_CanContactBy_Mail, DPA_CanContactBy_Email, DPA_CanContactBy_Sms, Lead_Received, Initial_Contact_Made, LeadCost, LeadCostRefundAmount, DateLeadCostRefundRequested, LeadCostRecieved, DateLeadCostRecieved, ReasonForLeadCostRefund, OtherReasonForLeadCostRefund, Religious_1, Religious_2, ReligiousDetails, GoodHealth_1, GoodHealth_2, HealthDetails, SmokerDetails, Passport_Number_1, Passport_Number_2, Occupation_1_Code, Occupation_1_Class, Occupation_2_Code, Occupation_2_Class, UKRights_1, UKRights_2, VisaMonths_1, VisaMonths_2, ExternalSubmissionRef, CurrentSalesInfoUID, IsProspect, LockedOffline, DoctorTel1, DoctorTel2, Allow_Contact_Via_Email_1, Allow_Contact_Via_Email_2, Allow_Contact_Via_Mail_1, Allow_Contact_Via_Mail_2, BranchCode, StaffCase, Negotiator}
            rowClientRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowClientRow)
            Return rowClientRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByClientRef(ByVal ClientRef As String) As ClientRow
            Return CType(Me.Rows.Find(New Object() {ClientRef}),ClientRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ClientDataTable = CType(MyBase.Clone,ClientDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ClientDataTable
        End Function
        
    End Class
    
End Class
