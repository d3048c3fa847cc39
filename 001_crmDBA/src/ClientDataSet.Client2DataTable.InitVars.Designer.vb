Option Strict Off
Option Explicit On

Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Client2DataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnClientRef As Global.System.Data.DataColumn
        
        Private columnUID As Global.System.Data.DataColumn
        
        Private columnLast_Modified_Date As Global.System.Data.DataColumn
        
        Private columnLast_Modified_By As Global.System.Data.DataColumn
        
        Private columnCreated_Date As Global.System.Data.DataColumn
        
        Private columnCreated_By As Global.System.Data.DataColumn
        
        Private columnAccountantRef As Global.System.Data.DataColumn
        
        Private columnIncome_Guaranteed As Global.System.Data.DataColumn
        
        Private columnIncome_Regular As Global.System.Data.DataColumn
        
        Private columnseYearsAccounts As Global.System.Data.DataColumn
        
        Private columnseYearLastNet As Global.System.Data.DataColumn
        
        Private columnseYear2Net As Global.System.Data.DataColumn
        
        Private columnseYear3Net As Global.System.Data.DataColumn
        
        Private columnOther_Income As Global.System.Data.DataColumn
        
        Private columnTotalIncomePA As Global.System.Data.DataColumn
        
        Private columnTotalNetIncomePerMonth As Global.System.Data.DataColumn
        
        Private columnIncome_Guaranteed_2 As Global.System.Data.DataColumn
        
        Private columnIncome_Regular_2 As Global.System.Data.DataColumn
        
        Private columnseYearsAccounts_2 As Global.System.Data.DataColumn
        
        Private columnseYearLastNet_2 As Global.System.Data.DataColumn
        
        Private columnseYear2Net_2 As Global.System.Data.DataColumn
        
        Private columnseYear3Net_2 As Global.System.Data.DataColumn
        
        Private columnOther_Income_2 As Global.System.Data.DataColumn
        
        Private columnTotalIncomePA_2 As Global.System.Data.DataColumn
        
        Private columnTotalNetIncomePerMonth_2 As Global.System.Data.DataColumn
        
        Private columnBudget_HP As Global.System.Data.DataColumn
        
        Private columnBudget_Other_Loan As Global.System.Data.DataColumn
        
        Private columnBudget_Credit_Card As Global.System.Data.DataColumn
        
        Private columnBudget_Maintenance As Global.System.Data.DataColumn
        
        Private columnBudget_Utility_Bills As Global.System.Data.DataColumn
        
        Private columnBudget_Council_Tax As Global.System.Data.DataColumn
        
        Private columnBudget_Telephone_Mobile As Global.System.Data.DataColumn
        
        Private columnBudget_Food_Clothing As Global.System.Data.DataColumn
        
        Private columnBudget_Travel_Motor As Global.System.Data.DataColumn
        
        Private columnBudget_Contributions_Pensions As Global.System.Data.DataColumn
        
        Private columnBudget_Educational_Fees As Global.System.Data.DataColumn
        
        Private columnBudget_Other As Global.System.Data.DataColumn
        
        Private columnBudget_TotalOutgoings As Global.System.Data.DataColumn
        
        Private columnBudget_NewMortgage As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnClientRef = MyBase.Columns("ClientRef")
            Me.columnUID = MyBase.Columns("UID")
            Me.columnLast_Modified_Date = MyBase.Columns("Last_Modified_Date")
            Me.columnLast_Modified_By = MyBase.Columns("Last_Modified_By")
            Me.columnCreated_Date = MyBase.Columns("Created_Date")
            Me.columnCreated_By = MyBase.Columns("Created_By")
            Me.columnAccountantRef = MyBase.Columns("AccountantRef")
            Me.columnIncome_Guaranteed = MyBase.Columns("Income_Guaranteed")
            Me.columnIncome_Regular = MyBase.Columns("Income_Regular")
            Me.columnseYearsAccounts = MyBase.Columns("seYearsAccounts")
            Me.columnseYearLastNet = MyBase.Columns("seYearLastNet")
            Me.columnseYear2Net = MyBase.Columns("seYear2Net")
            Me.columnseYear3Net = MyBase.Columns("seYear3Net")
            Me.columnOther_Income = MyBase.Columns("Other_Income")
            Me.columnTotalIncomePA = MyBase.Columns("TotalIncomePA")
            Me.columnTotalNetIncomePerMonth = MyBase.Columns("TotalNetIncomePerMonth")
            Me.columnIncome_Guaranteed_2 = MyBase.Columns("Income_Guaranteed_2")
            Me.columnIncome_Regular_2 = MyBase.Columns("Income_Regular_2")
            Me.columnseYearsAccounts_2 = MyBase.Columns("seYearsAccounts_2")
            Me.columnseYearLastNet_2 = MyBase.Columns("seYearLastNet_2")
            Me.columnseYear2Net_2 = MyBase.Columns("seYear2Net_2")
            Me.columnseYear3Net_2 = MyBase.Columns("seYear3Net_2")
            Me.columnOther_Income_2 = MyBase.Columns("Other_Income_2")
            Me.columnTotalIncomePA_2 = MyBase.Columns("TotalIncomePA_2")
            Me.columnTotalNetIncomePerMonth_2 = MyBase.Columns("TotalNetIncomePerMonth_2")
            Me.columnBudget_HP = MyBase.Columns("Budget_HP")
            Me.columnBudget_Other_Loan = MyBase.Columns("Budget_Other_Loan")
            Me.columnBudget_Credit_Card = MyBase.Columns("Budget_Credit_Card")
            Me.columnBudget_Maintenance = MyBase.Columns("Budget_Maintenance")
            Me.columnBudget_Utility_Bills = MyBase.Columns("Budget_Utility_Bills")
            Me.columnBudget_Council_Tax = MyBase.Columns("Budget_Council_Tax")
            Me.columnBudget_Telephone_Mobile = MyBase.Columns("Budget_Telephone_Mobile")
            Me.columnBudget_Food_Clothing = MyBase.Columns("Budget_Food_Clothing")
            Me.columnBudget_Travel_Motor = MyBase.Columns("Budget_Travel_Motor")
            Me.columnBudget_Contributions_Pensions = MyBase.Columns("Budget_Contributions_Pensions")
            Me.columnBudget_Educational_Fees = MyBase.Columns("Budget_Educational_Fees")
            Me.columnBudget_Other = MyBase.Columns("Budget_Other")
            Me.columnBudget_TotalOutgoings = MyBase.Columns("Budget_TotalOutgoings")
            Me.columnBudget_NewMortgage = MyBase.Columns("Budget_NewMortgage")
            Me.columnIDDProduced = MyBase.Columns("IDDProduced")
            Me.columnFactFindType = MyBase.Columns("FactFindType")
            Me.columnFactFindComplete = MyBase.Columns("FactFindComplete")
            Me.columnRWLcompleted = MyBase.Columns("RWLcompleted")
            Me.columnTaxRate_1 = MyBase.Columns("TaxRate_1")
            Me.columnTaxRate_2 = MyBase.Columns("TaxRate_2")
            Me.columnDependants_1 = MyBase.Columns("Dependants_1")
            Me.columnDependants_2 = MyBase.Columns("Dependants_2")
            Me.columnDependantsDetail_1 = MyBase.Columns("DependantsDetail_1")
            Me.columnDependantsDetail_2 = MyBase.Columns("DependantsDetail_2")
            Me.columnResidentialStatus_1 = MyBase.Columns("ResidentialStatus_1")
            Me.columnResidentialStatus_2 = MyBase.Columns("ResidentialStatus_2")
            Me.columnRentAmount_1 = MyBase.Columns("RentAmount_1")
            Me.columnRentAmount_2 = MyBase.Columns("RentAmount_2")
            Me.columnRentFeq_2 = MyBase.Columns("RentFeq_2")
            Me.columnElectoralRoll_1 = MyBase.Columns("ElectoralRoll_1")
            Me.columnElectoralRoll_2 = MyBase.Columns("ElectoralRoll_2")
            Me.columnEmployerStartDate_1 = MyBase.Columns("EmployerStartDate_1")
            Me.columnEmployerStartDate_2 = MyBase.Columns("EmployerStartDate_2")
            Me.columnEmployedBasis_1 = MyBase.Columns("EmployedBasis_1")
            Me.columnEmployedBasis_2 = MyBase.Columns("EmployedBasis_2")
            Me.columnEmployedProbation_1 = MyBase.Columns("EmployedProbation_1")
            Me.columnEmployedProbation_2 = MyBase.Columns("EmployedProbation_2")
            Me.columnRetirementAge1 = MyBase.Columns("RetirementAge1")
            Me.columnRetirementAge2 = MyBase.Columns("RetirementAge2")
            Me.columnPreviousOccupation_1 = MyBase.Columns("PreviousOccupation_1")
            Me.columnPreviousOccupation_2 = MyBase.Columns("PreviousOccupation_2")
            Me.columnPreviousEmployerName_1 = MyBase.Columns("PreviousEmployerName_1")
            Me.columnPreviousEmployerName_2 = MyBase.Columns("PreviousEmployerName_2")
            Me.columnPreviousEmployerStartDate_1 = MyBase.Columns("PreviousEmployerStartDate_1")
            Me.columnPreviousEmployerStartDate_2 = MyBase.Columns("PreviousEmployerStartDate_2")
            Me.columnPreviousEmployerEndDate_1 = MyBase.Columns("PreviousEmployerEndDate_1")
            Me.columnPreviousEmployerEndDate_2 = MyBase.Columns("PreviousEmployerEndDate_2")
            Me.columnRentFeq_1 = MyBase.Columns("RentFeq_1")
            Me.columnPresentAddress_DateMoved_1 = MyBase.Columns("PresentAddress_DateMoved_1")
            Me.columnPresentAddress_DateMoved_2 = MyBase.Columns("PresentAddress_DateMoved_2")
            Me.columnEmployed_ContractEnds_1 = MyBase.Columns("Employed_ContractEnds_1")
            Me.columnEmployed_ContractEnds_2 = MyBase.Columns("Employed_ContractEnds_2")
            Me.columnContactAdded = MyBase.Columns("ContactAdded")
            Me.columnSourceSelect = MyBase.Columns("SourceSelect")
            Me.columnAppCompleted = MyBase.Columns("AppCompleted")
            Me.columnKFICompleted = MyBase.Columns("KFICompleted")
            Me.columnPipelineCode = MyBase.Columns("PipelineCode")
            Me.columnID_Verified_Date = MyBase.Columns("ID_Verified_Date")
            Me.columnID_Verified_Notes = MyBase.Columns("ID_Verified_Notes")
            Me.columnAddress_Verified_Date = MyBase.Columns("Address_Verified_Date")
            Me.columnAddress_Verified_Notes = MyBase.Columns("Address_Verified_Notes")
            Me.columnID_Verified_Date_2 = MyBase.Columns("ID_Verified_Date_2")
            Me.columnID_Verified_Notes_2 = MyBase.Columns("ID_Verified_Notes_2")
            Me.columnAddress_Verified_Date_2 = MyBase.Columns("Address_Verified_Date_2")
            Me.columnAddress_Verified_Notes_2 = MyBase.Columns("Address_Verified_Notes_2")
            Me.columnVerified_On_File = MyBase.Columns("Verified_On_File")
            Me.columnVerified_On_File_2 = MyBase.Columns("Verified_On_File_2")
            Me.columnCloseRelationToAdvisor = MyBase.Columns("CloseRelationToAdvisor")
            Me.columnOther_IncomeFrom_1 = MyBase.Columns("Other_IncomeFrom_1")
            Me.columnOther_IncomeFrom_2 = MyBase.Columns("Other_IncomeFrom_2")
            Me.columnSecondIncome1 = MyBase.Columns("SecondIncome1")
            Me.columnSecondIncome2 = MyBase.Columns("SecondIncome2")
            Me.columnInitialPropertyStatus = MyBase.Columns("InitialPropertyStatus")
            Me.columnInitialClientPosition = MyBase.Columns("InitialClientPosition")
            Me.columnInitialClientStatus = MyBase.Columns("InitialClientStatus")
            Me.columnNumberOfDependants_1 = MyBase.Columns("NumberOfDependants_1")
            Me.columnNumberOfDependants_2 = MyBase.Columns("NumberOfDependants_2")
            Me.columnFactFindReviewed = MyBase.Columns("FactFindReviewed")
            Me.columnPrev_Credit_issues_1 = MyBase.Columns("Prev_Credit_issues_1")
            Me.columnPrev_Credit_issues_2 = MyBase.Columns("Prev_Credit_issues_2")
            Me.columnPrev_Mortgage_Refused_1 = MyBase.Columns("Prev_Mortgage_Refused_1")
            Me.columnPrev_Mortgage_Refused_2 = MyBase.Columns("Prev_Mortgage_Refused_2")
            Me.columnPrev_CCJ_1 = MyBase.Columns("Prev_CCJ_1")
            Me.columnPrev_CCJ_2 = MyBase.Columns("Prev_CCJ_2")
            Me.columnPrev_Bankrupt_1 = MyBase.Columns("Prev_Bankrupt_1")
            Me.columnPrev_Bankrupt_2 = MyBase.Columns("Prev_Bankrupt_2")
            Me.columnPrev_Arrears_1 = MyBase.Columns("Prev_Arrears_1")
            Me.columnPrev_Arrears_2 = MyBase.Columns("Prev_Arrears_2")
        End Sub
        
    End Class
    
End Class
