Option Strict Off
Option Explicit On

Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ClientRow
        Inherits Global.System.Data.DataRow
        
        Private tableClient As ClientDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_DateNull()
            Me(Me.tableClient.Last_Modified_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_ByNull() As Boolean
            Return Me.IsNull(Me.tableClient.Last_Modified_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_ByNull()
            Me(Me.tableClient.Last_Modified_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSalutationNull() As Boolean
            Return Me.IsNull(Me.tableClient.SalutationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSalutationNull()
            Me(Me.tableClient.SalutationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStatusNull() As Boolean
            Return Me.IsNull(Me.tableClient.StatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStatusNull()
            Me(Me.tableClient.StatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSourceNull() As Boolean
            Return Me.IsNull(Me.tableClient.SourceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSourceNull()
            Me(Me.tableClient.SourceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSource_codeNull() As Boolean
            Return Me.IsNull(Me.tableClient.Source_codeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSource_codeNull()
            Me(Me.tableClient.Source_codeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIntroducerNull() As Boolean
            Return Me.IsNull(Me.tableClient.IntroducerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIntroducerNull()
            Me(Me.tableClient.IntroducerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAdvisorNull() As Boolean
            Return Me.IsNull(Me.tableClient.AdvisorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAdvisorNull()
            Me(Me.tableClient.AdvisorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustRefNull() As Boolean
            Return Me.IsNull(Me.tableClient.CustRefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustRefNull()
            Me(Me.tableClient.CustRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNext_Review_DateNull() As Boolean
            Return Me.IsNull(Me.tableClient.Next_Review_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNext_Review_DateNull()
            Me(Me.tableClient.Next_Review_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDPA_optoutNull() As Boolean
            Return Me.IsNull(Me.tableClient.DPA_optoutColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDPA_optoutNull()
            Me(Me.tableClient.DPA_optoutColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableClient.NotesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNotesNull()
            Me(Me.tableClient.NotesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOnline_usernameNull() As Boolean
            Return Me.IsNull(Me.tableClient.Online_usernameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOnline_usernameNull()
            Me(Me.tableClient.Online_usernameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOnline_passwordNull() As Boolean
            Return Me.IsNull(Me.tableClient.Online_passwordColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOnline_passwordNull()
            Me(Me.tableClient.Online_passwordColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTitle_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.Title_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTitle_1Null()
            Me(Me.tableClient.Title_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFirstName_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.FirstName_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFirstName_1Null()
            Me(Me.tableClient.FirstName_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSurname_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.Surname_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSurname_1Null()
            Me(Me.tableClient.Surname_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPreviousSurname_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.PreviousSurname_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPreviousSurname_1Null()
            Me(Me.tableClient.PreviousSurname_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDOB_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.DOB_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDOB_1Null()
            Me(Me.tableClient.DOB_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAgeNext_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.AgeNext_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAgeNext_1Null()
            Me(Me.tableClient.AgeNext_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMaritalStatus_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.MaritalStatus_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMaritalStatus_1Null()
            Me(Me.tableClient.MaritalStatus_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSex_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.Sex_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSex_1Null()
            Me(Me.tableClient.Sex_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSmoker_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.Smoker_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSmoker_1Null()
            Me(Me.tableClient.Smoker_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNationality_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.Nationality_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNationality_1Null()
            Me(Me.tableClient.Nationality_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPresentAddress_Line1_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.PresentAddress_Line1_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPresentAddress_Line1_1Null()
            Me(Me.tableClient.PresentAddress_Line1_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPresentAddress_Line2_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.PresentAddress_Line2_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPresentAddress_Line2_1Null()
            Me(Me.tableClient.PresentAddress_Line2_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPresentAddress_Line3_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.PresentAddress_Line3_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPresentAddress_Line3_1Null()
            Me(Me.tableClient.PresentAddress_Line3_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPresentAddress_Line4_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.PresentAddress_Line4_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPresentAddress_Line4_1Null()
            Me(Me.tableClient.PresentAddress_Line4_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPresentAddress_PostCode_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.PresentAddress_PostCode_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPresentAddress_PostCode_1Null()
            Me(Me.tableClient.PresentAddress_PostCode_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPresentAddress_Years_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.PresentAddress_Years_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPresentAddress_Years_1Null()
            Me(Me.tableClient.PresentAddress_Years_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPresentAddress_Months_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.PresentAddress_Months_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPresentAddress_Months_1Null()
            Me(Me.tableClient.PresentAddress_Months_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHome_Tel_No_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.Home_Tel_No_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHome_Tel_No_1Null()
            Me(Me.tableClient.Home_Tel_No_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWork_Tel_No_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.Work_Tel_No_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWork_Tel_No_1Null()
            Me(Me.tableClient.Work_Tel_No_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMobile_Tel_No_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.Mobile_Tel_No_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMobile_Tel_No_1Null()
            Me(Me.tableClient.Mobile_Tel_No_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFax_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.Fax_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFax_1Null()
            Me(Me.tableClient.Fax_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmail_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.Email_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmail_1Null()
            Me(Me.tableClient.Email_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBest_Time_To_Contact_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.Best_Time_To_Contact_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBest_Time_To_Contact_1Null()
            Me(Me.tableClient.Best_Time_To_Contact_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNational_InsuranceNo_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.National_InsuranceNo_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNational_InsuranceNo_1Null()
            Me(Me.tableClient.National_InsuranceNo_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployment_Status_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.Employment_Status_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployment_Status_1Null()
            Me(Me.tableClient.Employment_Status_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOccupation_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.Occupation_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOccupation_1Null()
            Me(Me.tableClient.Occupation_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPreviousAddress_Line1_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.PreviousAddress_Line1_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPreviousAddress_Line1_1Null()
            Me(Me.tableClient.PreviousAddress_Line1_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPreviousAddress_Line2_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.PreviousAddress_Line2_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPreviousAddress_Line2_1Null()
            Me(Me.tableClient.PreviousAddress_Line2_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPreviousAddress_Line3_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.PreviousAddress_Line3_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPreviousAddress_Line3_1Null()
            Me(Me.tableClient.PreviousAddress_Line3_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPreviousAddress_Line4_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.PreviousAddress_Line4_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPreviousAddress_Line4_1Null()
            Me(Me.tableClient.PreviousAddress_Line4_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPreviousAddress_PostCode_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.PreviousAddress_PostCode_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPreviousAddress_PostCode_1Null()
            Me(Me.tableClient.PreviousAddress_PostCode_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPreviousAddress_Years_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.PreviousAddress_Years_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPreviousAddress_Years_1Null()
            Me(Me.tableClient.PreviousAddress_Years_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPreviousAddress_Months_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.PreviousAddress_Months_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPreviousAddress_Months_1Null()
            Me(Me.tableClient.PreviousAddress_Months_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRelationship_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.Relationship_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRelationship_1Null()
            Me(Me.tableClient.Relationship_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBasic_Income_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.Basic_Income_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBasic_Income_1Null()
            Me(Me.tableClient.Basic_Income_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDoctorAddress_Line1_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.DoctorAddress_Line1_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDoctorAddress_Line1_1Null()
            Me(Me.tableClient.DoctorAddress_Line1_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDoctorAddress_Line2_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.DoctorAddress_Line2_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDoctorAddress_Line2_1Null()
            Me(Me.tableClient.DoctorAddress_Line2_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDoctorAddress_Line3_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.DoctorAddress_Line3_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDoctorAddress_Line3_1Null()
            Me(Me.tableClient.DoctorAddress_Line3_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDoctorAddress_Line4_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.DoctorAddress_Line4_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDoctorAddress_Line4_1Null()
            Me(Me.tableClient.DoctorAddress_Line4_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDoctorAddress_PostCode_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.DoctorAddress_PostCode_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDoctorAddress_PostCode_1Null()
            Me(Me.tableClient.DoctorAddress_PostCode_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployerAddress_Line1_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.EmployerAddress_Line1_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployerAddress_Line1_1Null()
            Me(Me.tableClient.EmployerAddress_Line1_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployerAddress_Line2_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.EmployerAddress_Line2_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployerAddress_Line2_1Null()
            Me(Me.tableClient.EmployerAddress_Line2_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployerAddress_Line3_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.EmployerAddress_Line3_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployerAddress_Line3_1Null()
            Me(Me.tableClient.EmployerAddress_Line3_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployerAddress_Line4_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.EmployerAddress_Line4_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployerAddress_Line4_1Null()
            Me(Me.tableClient.EmployerAddress_Line4_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployerAddress_PostCode_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.EmployerAddress_PostCode_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployerAddress_PostCode_1Null()
            Me(Me.tableClient.EmployerAddress_PostCode_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployedTime_Years_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.EmployedTime_Years_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployedTime_Years_1Null()
            Me(Me.tableClient.EmployedTime_Years_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployedTime_Months_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.EmployedTime_Months_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployedTime_Months_1Null()
            Me(Me.tableClient.EmployedTime_Months_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTitle_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.Title_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTitle_2Null()
            Me(Me.tableClient.Title_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFirstName_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.FirstName_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFirstName_2Null()
            Me(Me.tableClient.FirstName_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSurname_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.Surname_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSurname_2Null()
            Me(Me.tableClient.Surname_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPreviousSurname_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.PreviousSurname_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPreviousSurname_2Null()
            Me(Me.tableClient.PreviousSurname_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDOB_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.DOB_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDOB_2Null()
            Me(Me.tableClient.DOB_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAgeNext_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.AgeNext_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAgeNext_2Null()
            Me(Me.tableClient.AgeNext_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMaritalStatus_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.MaritalStatus_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMaritalStatus_2Null()
            Me(Me.tableClient.MaritalStatus_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSex_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.Sex_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSex_2Null()
            Me(Me.tableClient.Sex_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSmoker_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.Smoker_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSmoker_2Null()
            Me(Me.tableClient.Smoker_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNationality_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.Nationality_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNationality_2Null()
            Me(Me.tableClient.Nationality_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPresentAddress_Line1_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.PresentAddress_Line1_2Column)
        End Function
        
    End Class
    
End Class
