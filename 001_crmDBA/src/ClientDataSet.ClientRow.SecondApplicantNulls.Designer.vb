Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ClientRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPresentAddress_Line1_2Null()
            Me(Me.tableClient.PresentAddress_Line1_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPresentAddress_Line2_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.PresentAddress_Line2_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPresentAddress_Line2_2Null()
            Me(Me.tableClient.PresentAddress_Line2_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPresentAddress_Line3_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.PresentAddress_Line3_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPresentAddress_Line3_2Null()
            Me(Me.tableClient.PresentAddress_Line3_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPresentAddress_Line4_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.PresentAddress_Line4_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPresentAddress_Line4_2Null()
            Me(Me.tableClient.PresentAddress_Line4_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPresentAddress_PostCode_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.PresentAddress_PostCode_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPresentAddress_PostCode_2Null()
            Me(Me.tableClient.PresentAddress_PostCode_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPresentAddress_Years_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.PresentAddress_Years_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPresentAddress_Years_2Null()
            Me(Me.tableClient.PresentAddress_Years_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPresentAddress_Months_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.PresentAddress_Months_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPresentAddress_Months_2Null()
            Me(Me.tableClient.PresentAddress_Months_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHome_Tel_No_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.Home_Tel_No_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHome_Tel_No_2Null()
            Me(Me.tableClient.Home_Tel_No_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWork_Tel_No_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.Work_Tel_No_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWork_Tel_No_2Null()
            Me(Me.tableClient.Work_Tel_No_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMobile_Tel_No_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.Mobile_Tel_No_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMobile_Tel_No_2Null()
            Me(Me.tableClient.Mobile_Tel_No_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFax_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.Fax_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFax_2Null()
            Me(Me.tableClient.Fax_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmail_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.Email_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmail_2Null()
            Me(Me.tableClient.Email_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBest_Time_To_Contact_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.Best_Time_To_Contact_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBest_Time_To_Contact_2Null()
            Me(Me.tableClient.Best_Time_To_Contact_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNational_InsuranceNo_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.National_InsuranceNo_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNational_InsuranceNo_2Null()
            Me(Me.tableClient.National_InsuranceNo_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployment_Status_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.Employment_Status_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployment_Status_2Null()
            Me(Me.tableClient.Employment_Status_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOccupation_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.Occupation_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOccupation_2Null()
            Me(Me.tableClient.Occupation_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPreviousAddress_Line1_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.PreviousAddress_Line1_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPreviousAddress_Line1_2Null()
            Me(Me.tableClient.PreviousAddress_Line1_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPreviousAddress_Line2_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.PreviousAddress_Line2_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPreviousAddress_Line2_2Null()
            Me(Me.tableClient.PreviousAddress_Line2_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPreviousAddress_Line3_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.PreviousAddress_Line3_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPreviousAddress_Line3_2Null()
            Me(Me.tableClient.PreviousAddress_Line3_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPreviousAddress_Line4_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.PreviousAddress_Line4_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPreviousAddress_Line4_2Null()
            Me(Me.tableClient.PreviousAddress_Line4_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPreviousAddress_PostCode_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.PreviousAddress_PostCode_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPreviousAddress_PostCode_2Null()
            Me(Me.tableClient.PreviousAddress_PostCode_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPreviousAddress_Years_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.PreviousAddress_Years_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPreviousAddress_Years_2Null()
            Me(Me.tableClient.PreviousAddress_Years_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPreviousAddress_Months_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.PreviousAddress_Months_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPreviousAddress_Months_2Null()
            Me(Me.tableClient.PreviousAddress_Months_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRelationship_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.Relationship_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRelationship_2Null()
            Me(Me.tableClient.Relationship_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBasic_Income_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.Basic_Income_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBasic_Income_2Null()
            Me(Me.tableClient.Basic_Income_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDoctorAddress_Line1_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.DoctorAddress_Line1_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDoctorAddress_Line1_2Null()
            Me(Me.tableClient.DoctorAddress_Line1_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDoctorAddress_Line2_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.DoctorAddress_Line2_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDoctorAddress_Line2_2Null()
            Me(Me.tableClient.DoctorAddress_Line2_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDoctorAddress_Line3_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.DoctorAddress_Line3_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDoctorAddress_Line3_2Null()
            Me(Me.tableClient.DoctorAddress_Line3_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDoctorAddress_Line4_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.DoctorAddress_Line4_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDoctorAddress_Line4_2Null()
            Me(Me.tableClient.DoctorAddress_Line4_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDoctorAddress_PostCode_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.DoctorAddress_PostCode_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDoctorAddress_PostCode_2Null()
            Me(Me.tableClient.DoctorAddress_PostCode_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployerAddress_Line1_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.EmployerAddress_Line1_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployerAddress_Line1_2Null()
            Me(Me.tableClient.EmployerAddress_Line1_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployerAddress_Line2_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.EmployerAddress_Line2_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployerAddress_Line2_2Null()
            Me(Me.tableClient.EmployerAddress_Line2_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployerAddress_Line3_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.EmployerAddress_Line3_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployerAddress_Line3_2Null()
            Me(Me.tableClient.EmployerAddress_Line3_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployerAddress_Line4_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.EmployerAddress_Line4_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployerAddress_Line4_2Null()
            Me(Me.tableClient.EmployerAddress_Line4_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployerAddress_PostCode_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.EmployerAddress_PostCode_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployerAddress_PostCode_2Null()
            Me(Me.tableClient.EmployerAddress_PostCode_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployedTime_Years_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.EmployedTime_Years_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployedTime_Years_2Null()
            Me(Me.tableClient.EmployedTime_Years_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployedTime_Months_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.EmployedTime_Months_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployedTime_Months_2Null()
            Me(Me.tableClient.EmployedTime_Months_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployerName_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.EmployerName_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployerName_1Null()
            Me(Me.tableClient.EmployerName_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployerName_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.EmployerName_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployerName_2Null()
            Me(Me.tableClient.EmployerName_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAdmin1RefNull() As Boolean
            Return Me.IsNull(Me.tableClient.Admin1RefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAdmin1RefNull()
            Me(Me.tableClient.Admin1RefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAdmin2RefNull() As Boolean
            Return Me.IsNull(Me.tableClient.Admin2RefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAdmin2RefNull()
            Me(Me.tableClient.Admin2RefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLockDateTimeNull() As Boolean
            Return Me.IsNull(Me.tableClient.LockDateTimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLockDateTimeNull()
            Me(Me.tableClient.LockDateTimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLockedByNull() As Boolean
            Return Me.IsNull(Me.tableClient.LockedByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLockedByNull()
            Me(Me.tableClient.LockedByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMiddleName_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.MiddleName_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMiddleName_1Null()
            Me(Me.tableClient.MiddleName_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMiddleName_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.MiddleName_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMiddleName_2Null()
            Me(Me.tableClient.MiddleName_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDPA_OthercompaniesCanContactBy_TelephoneNull() As Boolean
            Return Me.IsNull(Me.tableClient.DPA_OthercompaniesCanContactBy_TelephoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDPA_OthercompaniesCanContactBy_TelephoneNull()
            Me(Me.tableClient.DPA_OthercompaniesCanContactBy_TelephoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDPA_OthercompaniesCanContactBy_MailNull() As Boolean
            Return Me.IsNull(Me.tableClient.DPA_OthercompaniesCanContactBy_MailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDPA_OthercompaniesCanContactBy_MailNull()
            Me(Me.tableClient.DPA_OthercompaniesCanContactBy_MailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDPA_OthercompaniesCanContactBy_EmailNull() As Boolean
            Return Me.IsNull(Me.tableClient.DPA_OthercompaniesCanContactBy_EmailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDPA_OthercompaniesCanContactBy_EmailNull()
            Me(Me.tableClient.DPA_OthercompaniesCanContactBy_EmailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDPA_OthercompaniesCanContactBy_SmsNull() As Boolean
            Return Me.IsNull(Me.tableClient.DPA_OthercompaniesCanContactBy_SmsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDPA_OthercompaniesCanContactBy_SmsNull()
            Me(Me.tableClient.DPA_OthercompaniesCanContactBy_SmsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDPA_CanContactBy_TelephoneNull() As Boolean
            Return Me.IsNull(Me.tableClient.DPA_CanContactBy_TelephoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDPA_CanContactBy_TelephoneNull()
            Me(Me.tableClient.DPA_CanContactBy_TelephoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDPA_CanContactBy_MailNull() As Boolean
            Return Me.IsNull(Me.tableClient.DPA_CanContactBy_MailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDPA_CanContactBy_MailNull()
            Me(Me.tableClient.DPA_CanContactBy_MailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDPA_CanContactBy_EmailNull() As Boolean
            Return Me.IsNull(Me.tableClient.DPA_CanContactBy_EmailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDPA_CanContactBy_EmailNull()
            Me(Me.tableClient.DPA_CanContactBy_EmailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDPA_CanContactBy_SmsNull() As Boolean
            Return Me.IsNull(Me.tableClient.DPA_CanContactBy_SmsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDPA_CanContactBy_SmsNull()
            Me(Me.tableClient.DPA_CanContactBy_SmsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLead_ReceivedNull() As Boolean
            Return Me.IsNull(Me.tableClient.Lead_ReceivedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLead_ReceivedNull()
            Me(Me.tableClient.Lead_ReceivedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInitial_Contact_MadeNull() As Boolean
            Return Me.IsNull(Me.tableClient.Initial_Contact_MadeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInitial_Contact_MadeNull()
            Me(Me.tableClient.Initial_Contact_MadeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLeadCostNull() As Boolean
            Return Me.IsNull(Me.tableClient.LeadCostColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLeadCostNull()
            Me(Me.tableClient.LeadCostColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLeadCostRefundAmountNull() As Boolean
            Return Me.IsNull(Me.tableClient.LeadCostRefundAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLeadCostRefundAmountNull()
            Me(Me.tableClient.LeadCostRefundAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDateLeadCostRefundRequestedNull() As Boolean
            Return Me.IsNull(Me.tableClient.DateLeadCostRefundRequestedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDateLeadCostRefundRequestedNull()
            Me(Me.tableClient.DateLeadCostRefundRequestedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLeadCostRecievedNull() As Boolean
            Return Me.IsNull(Me.tableClient.LeadCostRecievedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLeadCostRecievedNull()
            Me(Me.tableClient.LeadCostRecievedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDateLeadCostRecievedNull() As Boolean
            Return Me.IsNull(Me.tableClient.DateLeadCostRecievedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDateLeadCostRecievedNull()
            Me(Me.tableClient.DateLeadCostRecievedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReasonForLeadCostRefundNull() As Boolean
            Return Me.IsNull(Me.tableClient.ReasonForLeadCostRefundColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReasonForLeadCostRefundNull()
            Me(Me.tableClient.ReasonForLeadCostRefundColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOtherReasonForLeadCostRefundNull() As Boolean
            Return Me.IsNull(Me.tableClient.OtherReasonForLeadCostRefundColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOtherReasonForLeadCostRefundNull()
            Me(Me.tableClient.OtherReasonForLeadCostRefundColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReligious_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.Religious_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReligious_1Null()
            Me(Me.tableClient.Religious_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReligious_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.Religious_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReligious_2Null()
            Me(Me.tableClient.Religious_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReligiousDetailsNull() As Boolean
            Return Me.IsNull(Me.tableClient.ReligiousDetailsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReligiousDetailsNull()
            Me(Me.tableClient.ReligiousDetailsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGoodHealth_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.GoodHealth_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGoodHealth_1Null()
            Me(Me.tableClient.GoodHealth_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGoodHealth_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.GoodHealth_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGoodHealth_2Null()
            Me(Me.tableClient.GoodHealth_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHealthDetailsNull() As Boolean
            Return Me.IsNull(Me.tableClient.HealthDetailsColumn)
        End Function
        
    End Class
    
End Class
