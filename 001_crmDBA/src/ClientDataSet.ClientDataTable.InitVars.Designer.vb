Option Strict Off
Option Explicit On

Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ClientDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnClientRef As Global.System.Data.DataColumn
        
        Private columnUID As Global.System.Data.DataColumn
        
        Private columnCreated_Date As Global.System.Data.DataColumn
        
        Private columnCreated_By As Global.System.Data.DataColumn
        
        Private columnLast_Modified_Date As Global.System.Data.DataColumn
        
        Private columnLast_Modified_By As Global.System.Data.DataColumn
        
        Private columnSalutation As Global.System.Data.DataColumn
        
        Private columnStatus As Global.System.Data.DataColumn
        
        Private columnSource As Global.System.Data.DataColumn
        
        Private columnSource_code As Global.System.Data.DataColumn
        
        Private columnIntroducer As Global.System.Data.DataColumn
        
        Private columnAdvisor As Global.System.Data.DataColumn
        
        Private columnCustRef As Global.System.Data.DataColumn
        
        Private columnNext_Review_Date As Global.System.Data.DataColumn
        
        Private columnDPA_optout As Global.System.Data.DataColumn
        
        Private columnNotes As Global.System.Data.DataColumn
        
        Private columnOnline_username As Global.System.Data.DataColumn
        
        Private columnOnline_password As Global.System.Data.DataColumn
        
        Private columnTitle_1 As Global.System.Data.DataColumn
        
        Private columnFirstName_1 As Global.System.Data.DataColumn
        
        Private columnSurname_1 As Global.System.Data.DataColumn
        
        Private columnPreviousSurname_1 As Global.System.Data.DataColumn
        
        Private columnDOB_1 As Global.System.Data.DataColumn
        
        Private columnAgeNext_1 As Global.System.Data.DataColumn
        
        Private columnMaritalStatus_1 As Global.System.Data.DataColumn
        
        Private columnSex_1 As Global.System.Data.DataColumn
        
        Private columnSmoker_1 As Global.System.Data.DataColumn
        
        Private columnNationality_1 As Global.System.Data.DataColumn
        
        Private columnPresentAddress_Line1_1 As Global.System.Data.DataColumn
        
        Private columnPresentAddress_Line2_1 As Global.System.Data.DataColumn
        
        Private columnPresentAddress_Line3_1 As Global.System.Data.DataColumn
        
        Private columnPresentAddress_Line4_1 As Global.System.Data.DataColumn
        
        Private columnPresentAddress_PostCode_1 As Global.System.Data.DataColumn
        
        Private columnPresentAddress_Years_1 As Global.System.Data.DataColumn
        
        Private columnPresentAddress_Months_1 As Global.System.Data.DataColumn
        
        Private columnHome_Tel_No_1 As Global.System.Data.DataColumn
        
        Private columnWork_Tel_No_1 As Global.System.Data.DataColumn
        
        Private columnMobile_Tel_No_1 As Global.System.Data.DataColumn
        
        Private columnFax_1 As Global.System.Data.DataColumn
        
        Private columnEmail_1 As Global.System.Data.DataColumn
        
        Private columnBest_Time_To_Contact_1 As Global.System.Data.DataColumn
        
        Private columnNational_InsuranceNo_1 As Global.System.Data.DataColumn
        
        Private columnEmployment_Status_1 As Global.System.Data.DataColumn
        
        Private columnOccupation_1 As Global.System.Data.DataColumn
        
        Private columnPreviousAddress_Line1_1 As Global.System.Data.DataColumn
        
        Private columnPreviousAddress_Line2_1 As Global.System.Data.DataColumn
        
        Private columnPreviousAddress_Line3_1 As Global.System.Data.DataColumn
        
        Private columnPreviousAddress_Line4_1 As Global.System.Data.DataColumn
        
        Private columnPreviousAddress_PostCode_1 As Global.System.Data.DataColumn
        
        Private columnPreviousAddress_Years_1 As Global.System.Data.DataColumn
        
        Private columnPreviousAddress_Months_1 As Global.System.Data.DataColumn
        
        Private columnRelationship_1 As Global.System.Data.DataColumn
        
        Private columnBasic_Income_1 As Global.System.Data.DataColumn
        
        Private columnDoctorAddress_Line1_1 As Global.System.Data.DataColumn
        
        Private columnDoctorAddress_Line2_1 As Global.System.Data.DataColumn
        
        Private columnDoctorAddress_Line3_1 As Global.System.Data.DataColumn
        
        Private columnDoctorAddress_Line4_1 As Global.System.Data.DataColumn
        
        Private columnDoctorAddress_PostCode_1 As Global.System.Data.DataColumn
        
        Private columnEmployerAddress_Line1_1 As Global.System.Data.DataColumn
        
        Private columnEmployerAddress_Line2_1 As Global.System.Data.DataColumn
        
        Private columnEmployerAddress_Line3_1 As Global.System.Data.DataColumn
        
        Private columnEmployerAddress_Line4_1 As Global.System.Data.DataColumn
        
        Private columnEmployerAddress_PostCode_1 As Global.System.Data.DataColumn
        
        Private columnEmployedTime_Years_1 As Global.System.Data.DataColumn
        
        Private columnEmployedTime_Months_1 As Global.System.Data.DataColumn
        
        Private columnTitle_2 As Global.System.Data.DataColumn
        
        Private columnFirstName_2 As Global.System.Data.DataColumn
        
        Private columnSurname_2 As Global.System.Data.DataColumn
        
        Private columnPreviousSurname_2 As Global.System.Data.DataColumn
        
        Private columnDOB_2 As Global.System.Data.DataColumn
        
        Private columnAgeNext_2 As Global.System.Data.DataColumn
        
        Private columnMaritalStatus_2 As Global.System.Data.DataColumn
        
        Private columnSex_2 As Global.System.Data.DataColumn
        
        Private columnSmoker_2 As Global.System.Data.DataColumn
        
        Private columnNationality_2 As Global.System.Data.DataColumn
        
        Private columnPresentAddress_Line1_2 As Global.System.Data.DataColumn
        
        Private columnPresentAddress_Line2_2 As Global.System.Data.DataColumn
        
        Private columnPresentAddress_Line3_2 As Global.System.Data.DataColumn
        
        Private columnPresentAddress_Line4_2 As Global.System.Data.DataColumn
        
        Private columnPresentAddress_PostCode_2 As Global.System.Data.DataColumn
        
        Private columnPresentAddress_Years_2 As Global.System.Data.DataColumn
        
        Private columnPresentAddress_Months_2 As Global.System.Data.DataColumn
        
        Private columnHome_Tel_No_2 As Global.System.Data.DataColumn
        
        Private columnWork_Tel_No_2 As Global.System.Data.DataColumn
        
        Private columnMobile_Tel_No_2 As Global.System.Data.DataColumn
        
        Private columnFax_2 As Global.System.Data.DataColumn
        
        Private columnEmail_2 As Global.System.Data.DataColumn
        
        Private columnBest_Time_To_Contact_2 As Global.System.Data.DataColumn
        
        Private columnNational_InsuranceNo_2 As Global.System.Data.DataColumn
        
        Private columnEmployment_Status_2 As Global.System.Data.DataColumn
        
        Private columnOccupation_2 As Global.System.Data.DataColumn
        
        Private columnPreviousAddress_Line1_2 As Global.System.Data.DataColumn
        
        Private columnPreviousAddress_Line2_2 As Global.System.Data.DataColumn
        
        Private columnPreviousAddress_Line3_2 As Global.System.Data.DataColumn
        
        Private columnPreviousAddress_Line4_2 As Global.System.Data.DataColumn
        
        Private columnPreviousAddress_PostCode_2 As Global.System.Data.DataColumn
        
        Private columnPreviousAddress_Years_2 As Global.System.Data.DataColumn
        
        Private columnPreviousAddress_Months_2 As Global.System.Data.DataColumn
        
        Private columnRelationship_2 As Global.System.Data.DataColumn
        
        Private columnBasic_Income_2 As Global.System.Data.DataColumn
        
        Private columnDoctorAddress_Line1_2 As Global.System.Data.DataColumn
        
        Private columnDoctorAddress_Line2_2 As Global.System.Data.DataColumn
        
        Private columnDoctorAddress_Line3_2 As Global.System.Data.DataColumn
        
        Private columnDoctorAddress_Line4_2 As Global.System.Data.DataColumn
        
        Private columnDoctorAddress_PostCode_2 As Global.System.Data.DataColumn
        
        Private columnEmployerAddress_Line1_2 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Overloads Sub InitVars()
            Me.columnClientRef = MyBase.Columns("ClientRef")
            Me.columnUID = MyBase.Columns("UID")
            Me.columnCreated_Date = MyBase.Columns("Created_Date")
            Me.columnCreated_By = MyBase.Columns("Created_By")
            Me.columnLast_Modified_Date = MyBase.Columns("Last_Modified_Date")
            Me.columnLast_Modified_By = MyBase.Columns("Last_Modified_By")
            Me.columnSalutation = MyBase.Columns("Salutation")
            Me.columnStatus = MyBase.Columns("Status")
            Me.columnSource = MyBase.Columns("Source")
            Me.columnSource_code = MyBase.Columns("Source_code")
            Me.columnIntroducer = MyBase.Columns("Introducer")
            Me.columnAdvisor = MyBase.Columns("Advisor")
            Me.columnCustRef = MyBase.Columns("CustRef")
            Me.columnNext_Review_Date = MyBase.Columns("Next_Review_Date")
            Me.columnDPA_optout = MyBase.Columns("DPA_optout")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnOnline_username = MyBase.Columns("Online_username")
            Me.columnOnline_password = MyBase.Columns("Online_password")
            Me.columnTitle_1 = MyBase.Columns("Title_1")
            Me.columnFirstName_1 = MyBase.Columns("FirstName_1")
            Me.columnSurname_1 = MyBase.Columns("Surname_1")
            Me.columnPreviousSurname_1 = MyBase.Columns("PreviousSurname_1")
            Me.columnDOB_1 = MyBase.Columns("DOB_1")
            Me.columnAgeNext_1 = MyBase.Columns("AgeNext_1")
            Me.columnMaritalStatus_1 = MyBase.Columns("MaritalStatus_1")
            Me.columnSex_1 = MyBase.Columns("Sex_1")
            Me.columnSmoker_1 = MyBase.Columns("Smoker_1")
            Me.columnNationality_1 = MyBase.Columns("Nationality_1")
            Me.columnPresentAddress_Line1_1 = MyBase.Columns("PresentAddress_Line1_1")
            Me.columnPresentAddress_Line2_1 = MyBase.Columns("PresentAddress_Line2_1")
            Me.columnPresentAddress_Line3_1 = MyBase.Columns("PresentAddress_Line3_1")
            Me.columnPresentAddress_Line4_1 = MyBase.Columns("PresentAddress_Line4_1")
            Me.columnPresentAddress_PostCode_1 = MyBase.Columns("PresentAddress_PostCode_1")
            Me.columnPresentAddress_Years_1 = MyBase.Columns("PresentAddress_Years_1")
            Me.columnPresentAddress_Months_1 = MyBase.Columns("PresentAddress_Months_1")
            Me.columnHome_Tel_No_1 = MyBase.Columns("Home_Tel_No_1")
            Me.columnWork_Tel_No_1 = MyBase.Columns("Work_Tel_No_1")
            Me.columnMobile_Tel_No_1 = MyBase.Columns("Mobile_Tel_No_1")
            Me.columnFax_1 = MyBase.Columns("Fax_1")
            Me.columnEmail_1 = MyBase.Columns("Email_1")
            Me.columnBest_Time_To_Contact_1 = MyBase.Columns("Best_Time_To_Contact_1")
            Me.columnNational_InsuranceNo_1 = MyBase.Columns("National_InsuranceNo_1")
            Me.columnEmployment_Status_1 = MyBase.Columns("Employment_Status_1")
            Me.columnOccupation_1 = MyBase.Columns("Occupation_1")
            Me.columnPreviousAddress_Line1_1 = MyBase.Columns("PreviousAddress_Line1_1")
            Me.columnPreviousAddress_Line2_1 = MyBase.Columns("PreviousAddress_Line2_1")
            Me.columnPreviousAddress_Line3_1 = MyBase.Columns("PreviousAddress_Line3_1")
            Me.columnPreviousAddress_Line4_1 = MyBase.Columns("PreviousAddress_Line4_1")
            Me.columnPreviousAddress_PostCode_1 = MyBase.Columns("PreviousAddress_PostCode_1")
            Me.columnPreviousAddress_Years_1 = MyBase.Columns("PreviousAddress_Years_1")
            Me.columnPreviousAddress_Months_1 = MyBase.Columns("PreviousAddress_Months_1")
            Me.columnRelationship_1 = MyBase.Columns("Relationship_1")
            Me.columnBasic_Income_1 = MyBase.Columns("Basic_Income_1")
            Me.columnDoctorAddress_Line1_1 = MyBase.Columns("DoctorAddress_Line1_1")
            Me.columnDoctorAddress_Line2_1 = MyBase.Columns("DoctorAddress_Line2_1")
            Me.columnDoctorAddress_Line3_1 = MyBase.Columns("DoctorAddress_Line3_1")
            Me.columnDoctorAddress_Line4_1 = MyBase.Columns("DoctorAddress_Line4_1")
            Me.columnDoctorAddress_PostCode_1 = MyBase.Columns("DoctorAddress_PostCode_1")
            Me.columnEmployerAddress_Line1_1 = MyBase.Columns("EmployerAddress_Line1_1")
            Me.columnEmployerAddress_Line2_1 = MyBase.Columns("EmployerAddress_Line2_1")
            Me.columnEmployerAddress_Line3_1 = MyBase.Columns("EmployerAddress_Line3_1")
            Me.columnEmployerAddress_Line4_1 = MyBase.Columns("EmployerAddress_Line4_1")
            Me.columnEmployerAddress_PostCode_1 = MyBase.Columns("EmployerAddress_PostCode_1")
            Me.columnEmployedTime_Years_1 = MyBase.Columns("EmployedTime_Years_1")
            Me.columnEmployedTime_Months_1 = MyBase.Columns("EmployedTime_Months_1")
            Me.columnTitle_2 = MyBase.Columns("Title_2")
            Me.columnFirstName_2 = MyBase.Columns("FirstName_2")
            Me.columnSurname_2 = MyBase.Columns("Surname_2")
            Me.columnPreviousSurname_2 = MyBase.Columns("PreviousSurname_2")
            Me.columnDOB_2 = MyBase.Columns("DOB_2")
            Me.columnAgeNext_2 = MyBase.Columns("AgeNext_2")
            Me.columnMaritalStatus_2 = MyBase.Columns("MaritalStatus_2")
            Me.columnSex_2 = MyBase.Columns("Sex_2")
            Me.columnSmoker_2 = MyBase.Columns("Smoker_2")
            Me.columnNationality_2 = MyBase.Columns("Nationality_2")
            Me.columnPresentAddress_Line1_2 = MyBase.Columns("PresentAddress_Line1_2")
            Me.columnPresentAddress_Line2_2 = MyBase.Columns("PresentAddress_Line2_2")
            Me.columnPresentAddress_Line3_2 = MyBase.Columns("PresentAddress_Line3_2")
            Me.columnPresentAddress_Line4_2 = MyBase.Columns("PresentAddress_Line4_2")
            Me.columnPresentAddress_PostCode_2 = MyBase.Columns("PresentAddress_PostCode_2")
            Me.columnPresentAddress_Years_2 = MyBase.Columns("PresentAddress_Years_2")
            Me.columnPresentAddress_Months_2 = MyBase.Columns("PresentAddress_Months_2")
            Me.columnHome_Tel_No_2 = MyBase.Columns("Home_Tel_No_2")
            Me.columnWork_Tel_No_2 = MyBase.Columns("Work_Tel_No_2")
            Me.columnMobile_Tel_No_2 = MyBase.Columns("Mobile_Tel_No_2")
            Me.columnFax_2 = MyBase.Columns("Fax_2")
            Me.columnEmail_2 = MyBase.Columns("Email_2")
            Me.columnBest_Time_To_Contact_2 = MyBase.Columns("Best_Time_To_Contact_2")
            Me.columnNational_InsuranceNo_2 = MyBase.Columns("National_InsuranceNo_2")
            Me.columnEmployment_Status_2 = MyBase.Columns("Employment_Status_2")
            Me.columnOccupation_2 = MyBase.Columns("Occupation_2")
            Me.columnPreviousAddress_Line1_2 = MyBase.Columns("PreviousAddress_Line1_2")
            Me.columnPreviousAddress_Line2_2 = MyBase.Columns("PreviousAddress_Line2_2")
            Me.columnPreviousAddress_Line3_2 = MyBase.Columns("PreviousAddress_Line3_2")
            Me.columnPreviousAddress_Line4_2 = MyBase.Columns("PreviousAddress_Line4_2")
            Me.columnPreviousAddress_PostCode_2 = MyBase.Columns("PreviousAddress_PostCode_2")
            Me.columnPreviousAddress_Years_2 = MyBase.Columns("PreviousAddress_Years_2")
            Me.columnPreviousAddress_Months_2 = MyBase.Columns("PreviousAddress_Months_2")
            Me.columnRelationship_2 = MyBase.Columns("Relationship_2")
            Me.columnBasic_Income_2 = MyBase.Columns("Basic_Income_2")
            Me.columnDoctorAddress_Line1_2 = MyBase.Columns("DoctorAddress_Line1_2")
            Me.columnDoctorAddress_Line2_2 = MyBase.Columns("DoctorAddress_Line2_2")
            Me.columnDoctorAddress_Line3_2 = MyBase.Columns("DoctorAddress_Line3_2")
            Me.columnDoctorAddress_Line4_2 = MyBase.Columns("DoctorAddress_Line4_2")
            Me.columnDoctorAddress_PostCode_2 = MyBase.Columns("DoctorAddress_PostCode_2")
            Me.columnEmployerAddress_Line1_2 = MyBase.Columns("EmployerAddress_Line1_2")
            Me.columnEmployerAddress_Line2_2 = MyBase.Columns("EmployerAddress_Line2_2")
            Me.columnEmployerAddress_Line3_2 = MyBase.Columns("EmployerAddress_Line3_2")
            Me.columnEmployerAddress_Line4_2 = MyBase.Columns("EmployerAddress_Line4_2")
            Me.columnEmployerAddress_PostCode_2 = MyBase.Columns("EmployerAddress_PostCode_2")
            Me.columnEmployedTime_Years_2 = MyBase.Columns("EmployedTime_Years_2")
            Me.columnEmployedTime_Months_2 = MyBase.Columns("EmployedTime_Months_2")
            Me.columnEmployerName_1 = MyBase.Columns("EmployerName_1")
            Me.columnEmployerName_2 = MyBase.Columns("EmployerName_2")
            Me.columnAdmin1Ref = MyBase.Columns("Admin1Ref")
            Me.columnAdmin2Ref = MyBase.Columns("Admin2Ref")
            Me.columnLockDateTime = MyBase.Columns("LockDateTime")
            Me.columnLockedBy = MyBase.Columns("LockedBy")
            Me.columnMiddleName_1 = MyBase.Columns("MiddleName_1")
            Me.columnMiddleName_2 = MyBase.Columns("MiddleName_2")
            Me.columnDPA_OthercompaniesCanContactBy_Telephone = MyBase.Columns("DPA_OthercompaniesCanContactBy_Telephone")
            Me.columnDPA_OthercompaniesCanContactBy_Mail = MyBase.Columns("DPA_OthercompaniesCanContactBy_Mail")
            Me.columnDPA_OthercompaniesCanContactBy_Email = MyBase.Columns("DPA_OthercompaniesCanContactBy_Email")
            Me.columnDPA_OthercompaniesCanContactBy_Sms = MyBase.Columns("DPA_OthercompaniesCanContactBy_Sms")
            Me.columnDPA_CanContactBy_Telephone = MyBase.Columns("DPA_CanContactBy_Telephone")
            Me.columnDPA_CanContactBy_Mail = MyBase.Columns("DPA_CanContactBy_Mail")
            Me.columnDPA_CanContactBy_Email = MyBase.Columns("DPA_CanContactBy_Email")
            Me.columnDPA_CanContactBy_Sms = MyBase.Columns("DPA_CanContactBy_Sms")
            Me.columnLead_Received = MyBase.Columns("Lead_Received")
            Me.columnInitial_Contact_Made = MyBase.Columns("Initial_Contact_Made")
            Me.columnLeadCost = MyBase.Columns("LeadCost")
            Me.columnLeadCostRefundAmount = MyBase.Columns("LeadCostRefundAmount")
            Me.columnDateLeadCostRefundRequested = MyBase.Columns("DateLeadCostRefundRequested")
            Me.columnLeadCostRecieved = MyBase.Columns("LeadCostRecieved")
            Me.columnDateLeadCostRecieved = MyBase.Columns("DateLeadCostRecieved")
            Me.columnReasonForLeadCostRefund = MyBase.Columns("ReasonForLeadCostRefund")
            Me.columnOtherReasonForLeadCostRefund = MyBase.Columns("OtherReasonForLeadCostRefund")
            Me.columnReligious_1 = MyBase.Columns("Religious_1")
            Me.columnReligious_2 = MyBase.Columns("Religious_2")
            Me.columnReligiousDetails = MyBase.Columns("ReligiousDetails")
            Me.columnGoodHealth_1 = MyBase.Columns("GoodHealth_1")
            Me.columnGoodHealth_2 = MyBase.Columns("GoodHealth_2")
            Me.columnHealthDetails = MyBase.Columns("HealthDetails")
            Me.columnSmokerDetails = MyBase.Columns("SmokerDetails")
            Me.columnPassport_Number_1 = MyBase.Columns("Passport_Number_1")
            Me.columnPassport_Number_2 = MyBase.Columns("Passport_Number_2")
            Me.columnOccupation_1_Code = MyBase.Columns("Occupation_1_Code")
            Me.columnOccupation_1_Class = MyBase.Columns("Occupation_1_Class")
            Me.columnOccupation_2_Code = MyBase.Columns("Occupation_2_Code")
            Me.columnOccupation_2_Class = MyBase.Columns("Occupation_2_Class")
            Me.columnUKRights_1 = MyBase.Columns("UKRights_1")
            Me.columnUKRights_2 = MyBase.Columns("UKRights_2")
            Me.columnVisaMonths_1 = MyBase.Columns("VisaMonths_1")
            Me.columnVisaMonths_2 = MyBase.Columns("VisaMonths_2")
            Me.columnExternalSubmissionRef = MyBase.Columns("ExternalSubmissionRef")
            Me.columnCurrentSalesInfoUID = MyBase.Columns("CurrentSalesInfoUID")
            Me.columnIsProspect = MyBase.Columns("IsProspect")
            Me.columnLockedOffline = MyBase.Columns("LockedOffline")
            Me.columnDoctorTel1 = MyBase.Columns("DoctorTel1")
            Me.columnDoctorTel2 = MyBase.Columns("DoctorTel2")
            Me.columnAllow_Contact_Via_Email_1 = MyBase.Columns("Allow_Contact_Via_Email_1")
            Me.columnAllow_Contact_Via_Email_2 = MyBase.Columns("Allow_Contact_Via_Email_2")
            Me.columnAllow_Contact_Via_Mail_1 = MyBase.Columns("Allow_Contact_Via_Mail_1")
            Me.columnAllow_Contact_Via_Mail_2 = MyBase.Columns("Allow_Contact_Via_Mail_2")
            Me.columnBranchCode = MyBase.Columns("BranchCode")
            Me.columnStaffCase = MyBase.Columns("StaffCase")
            Me.columnNegotiator = MyBase.Columns("Negotiator")
        End Sub
        
    End Class
    
End Class
