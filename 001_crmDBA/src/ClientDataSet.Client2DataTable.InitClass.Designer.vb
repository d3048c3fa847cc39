Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Client2DataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnClientRef = New Global.System.Data.DataColumn("ClientRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientRef)
            Me.columnUID = New Global.System.Data.DataColumn("UID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUID)
            Me.columnLast_Modified_Date = New Global.System.Data.DataColumn("Last_Modified_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_Date)
            Me.columnLast_Modified_By = New Global.System.Data.DataColumn("Last_Modified_By", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_By)
            Me.columnCreated_Date = New Global.System.Data.DataColumn("Created_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_Date)
            Me.columnCreated_By = New Global.System.Data.DataColumn("Created_By", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_By)
            Me.columnAccountantRef = New Global.System.Data.DataColumn("AccountantRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountantRef)
            Me.columnIncome_Guaranteed = New Global.System.Data.DataColumn("Income_Guaranteed", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIncome_Guaranteed)
            Me.columnIncome_Regular = New Global.System.Data.DataColumn("Income_Regular", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIncome_Regular)
            Me.columnseYearsAccounts = New Global.System.Data.DataColumn("seYearsAccounts", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseYearsAccounts)
            Me.columnseYearLastNet = New Global.System.Data.DataColumn("seYearLastNet", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseYearLastNet)
            Me.columnseYear2Net = New Global.System.Data.DataColumn("seYear2Net", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseYear2Net)
            Me.columnseYear3Net = New Global.System.Data.DataColumn("seYear3Net", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseYear3Net)
            Me.columnOther_Income = New Global.System.Data.DataColumn("Other_Income", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOther_Income)
            Me.columnTotalIncomePA = New Global.System.Data.DataColumn("TotalIncomePA", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalIncomePA)
            Me.columnTotalNetIncomePerMonth = New Global.System.Data.DataColumn("TotalNetIncomePerMonth", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalNetIncomePerMonth)
            Me.columnIncome_Guaranteed_2 = New Global.System.Data.DataColumn("Income_Guaranteed_2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIncome_Guaranteed_2)
            Me.columnIncome_Regular_2 = New Global.System.Data.DataColumn("Income_Regular_2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIncome_Regular_2)
            Me.columnseYearsAccounts_2 = New Global.System.Data.DataColumn("seYearsAccounts_2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseYearsAccounts_2)
            Me.columnseYearLastNet_2 = New Global.System.Data.DataColumn("seYearLastNet_2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseYearLastNet_2)
            Me.columnseYear2Net_2 = New Global.System.Data.DataColumn("seYear2Net_2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseYear2Net_2)
            Me.columnseYear3Net_2 = New Global.System.Data.DataColumn("seYear3Net_2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseYear3Net_2)
            Me.columnOther_Income_2 = New Global.System.Data.DataColumn("Other_Income_2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOther_Income_2)
            Me.columnTotalIncomePA_2 = New Global.System.Data.DataColumn("TotalIncomePA_2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalIncomePA_2)
            Me.columnTotalNetIncomePerMonth_2 = New Global.System.Data.DataColumn("TotalNetIncomePerMonth_2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalNetIncomePerMonth_2)
            Me.columnBudget_HP = New Global.System.Data.DataColumn("Budget_HP", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBudget_HP)
            Me.columnBudget_Other_Loan = New Global.System.Data.DataColumn("Budget_Other_Loan", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBudget_Other_Loan)
            Me.columnBudget_Credit_Card = New Global.System.Data.DataColumn("Budget_Credit_Card", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBudget_Credit_Card)
            Me.columnBudget_Maintenance = New Global.System.Data.DataColumn("Budget_Maintenance", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBudget_Maintenance)
            Me.columnBudget_Utility_Bills = New Global.System.Data.DataColumn("Budget_Utility_Bills", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBudget_Utility_Bills)
            Me.columnBudget_Council_Tax = New Global.System.Data.DataColumn("Budget_Council_Tax", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBudget_Council_Tax)
            Me.columnBudget_Telephone_Mobile = New Global.System.Data.DataColumn("Budget_Telephone_Mobile", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBudget_Telephone_Mobile)
            Me.columnBudget_Food_Clothing = New Global.System.Data.DataColumn("Budget_Food_Clothing", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBudget_Food_Clothing)
            Me.columnBudget_Travel_Motor = New Global.System.Data.DataColumn("Budget_Travel_Motor", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBudget_Travel_Motor)
            Me.columnBudget_Contributions_Pensions = New Global.System.Data.DataColumn("Budget_Contributions_Pensions", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBudget_Contributions_Pensions)
            Me.columnBudget_Educational_Fees = New Global.System.Data.DataColumn("Budget_Educational_Fees", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBudget_Educational_Fees)
            Me.columnBudget_Other = New Global.System.Data.DataColumn("Budget_Other", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBudget_Other)
            Me.columnBudget_TotalOutgoings = New Global.System.Data.DataColumn("Budget_TotalOutgoings", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBudget_TotalOutgoings)
            Me.columnBudget_NewMortgage = New Global.System.Data.DataColumn("Budget_NewMortgage", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBudget_NewMortgage)
            Me.columnIDDProduced = New Global.System.Data.DataColumn("IDDProduced", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDDProduced)
            Me.columnFactFindType = New Global.System.Data.DataColumn("FactFindType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFactFindType)
            Me.columnFactFindComplete = New Global.System.Data.DataColumn("FactFindComplete", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFactFindComplete)
            Me.columnRWLcompleted = New Global.System.Data.DataColumn("RWLcompleted", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRWLcompleted)
            Me.columnTaxRate_1 = New Global.System.Data.DataColumn("TaxRate_1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxRate_1)
            Me.columnTaxRate_2 = New Global.System.Data.DataColumn("TaxRate_2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxRate_2)
            Me.columnDependants_1 = New Global.System.Data.DataColumn("Dependants_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDependants_1)
            Me.columnDependants_2 = New Global.System.Data.DataColumn("Dependants_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDependants_2)
            Me.columnDependantsDetail_1 = New Global.System.Data.DataColumn("DependantsDetail_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDependantsDetail_1)
            Me.columnDependantsDetail_2 = New Global.System.Data.DataColumn("DependantsDetail_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDependantsDetail_2)
            Me.columnResidentialStatus_1 = New Global.System.Data.DataColumn("ResidentialStatus_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnResidentialStatus_1)
            Me.columnResidentialStatus_2 = New Global.System.Data.DataColumn("ResidentialStatus_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnResidentialStatus_2)
            Me.columnRentAmount_1 = New Global.System.Data.DataColumn("RentAmount_1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRentAmount_1)
            Me.columnRentAmount_2 = New Global.System.Data.DataColumn("RentAmount_2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRentAmount_2)
            Me.columnRentFeq_2 = New Global.System.Data.DataColumn("RentFeq_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRentFeq_2)
            Me.columnElectoralRoll_1 = New Global.System.Data.DataColumn("ElectoralRoll_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnElectoralRoll_1)
            Me.columnElectoralRoll_2 = New Global.System.Data.DataColumn("ElectoralRoll_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnElectoralRoll_2)
            Me.columnEmployerStartDate_1 = New Global.System.Data.DataColumn("EmployerStartDate_1", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployerStartDate_1)
            Me.columnEmployerStartDate_2 = New Global.System.Data.DataColumn("EmployerStartDate_2", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployerStartDate_2)
            Me.columnEmployedBasis_1 = New Global.System.Data.DataColumn("EmployedBasis_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployedBasis_1)
            Me.columnEmployedBasis_2 = New Global.System.Data.DataColumn("EmployedBasis_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployedBasis_2)
            Me.columnEmployedProbation_1 = New Global.System.Data.DataColumn("EmployedProbation_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployedProbation_1)
            Me.columnEmployedProbation_2 = New Global.System.Data.DataColumn("EmployedProbation_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployedProbation_2)
            Me.columnRetirementAge1 = New Global.System.Data.DataColumn("RetirementAge1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRetirementAge1)
            Me.columnRetirementAge2 = New Global.System.Data.DataColumn("RetirementAge2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRetirementAge2)
            Me.columnPreviousOccupation_1 = New Global.System.Data.DataColumn("PreviousOccupation_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreviousOccupation_1)
            Me.columnPreviousOccupation_2 = New Global.System.Data.DataColumn("PreviousOccupation_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreviousOccupation_2)
            Me.columnPreviousEmployerName_1 = New Global.System.Data.DataColumn("PreviousEmployerName_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreviousEmployerName_1)
            Me.columnPreviousEmployerName_2 = New Global.System.Data.DataColumn("PreviousEmployerName_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreviousEmployerName_2)
            Me.columnPreviousEmployerStartDate_1 = New Global.System.Data.DataColumn("PreviousEmployerStartDate_1", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreviousEmployerStartDate_1)
            Me.columnPreviousEmployerStartDate_2 = New Global.System.Data.DataColumn("PreviousEmployerStartDate_2", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreviousEmployerStartDate_2)
            Me.columnPreviousEmployerEndDate_1 = New Global.System.Data.DataColumn("PreviousEmployerEndDate_1", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreviousEmployerEndDate_1)
            Me.columnPreviousEmployerEndDate_2 = New Global.System.Data.DataColumn("PreviousEmployerEndDate_2", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreviousEmployerEndDate_2)
            Me.columnRentFeq_1 = New Global.System.Data.DataColumn("RentFeq_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRentFeq_1)
            Me.columnPresentAddress_DateMoved_1 = New Global.System.Data.DataColumn("PresentAddress_DateMoved_1", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPresentAddress_DateMoved_1)
            Me.columnPresentAddress_DateMoved_2 = New Global.System.Data.DataColumn("PresentAddress_DateMoved_2", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPresentAddress_DateMoved_2)
            Me.columnEmployed_ContractEnds_1 = New Global.System.Data.DataColumn("Employed_ContractEnds_1", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployed_ContractEnds_1)
            Me.columnEmployed_ContractEnds_2 = New Global.System.Data.DataColumn("Employed_ContractEnds_2", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployed_ContractEnds_2)
            Me.columnContactAdded = New Global.System.Data.DataColumn("ContactAdded", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactAdded)
            Me.columnSourceSelect = New Global.System.Data.DataColumn("SourceSelect", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSourceSelect)
            Me.columnAppCompleted = New Global.System.Data.DataColumn("AppCompleted", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAppCompleted)
            Me.columnKFICompleted = New Global.System.Data.DataColumn("KFICompleted", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKFICompleted)
            Me.columnPipelineCode = New Global.System.Data.DataColumn("PipelineCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPipelineCode)
            Me.columnID_Verified_Date = New Global.System.Data.DataColumn("ID_Verified_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_Verified_Date)
            Me.columnID_Verified_Notes = New Global.System.Data.DataColumn("ID_Verified_Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_Verified_Notes)
            Me.columnAddress_Verified_Date = New Global.System.Data.DataColumn("Address_Verified_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress_Verified_Date)
            Me.columnAddress_Verified_Notes = New Global.System.Data.DataColumn("Address_Verified_Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress_Verified_Notes)
            Me.columnID_Verified_Date_2 = New Global.System.Data.DataColumn("ID_Verified_Date_2", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_Verified_Date_2)
            Me.columnID_Verified_Notes_2 = New Global.System.Data.DataColumn("ID_Verified_Notes_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID_Verified_Notes_2)
            Me.columnAddress_Verified_Date_2 = New Global.System.Data.DataColumn("Address_Verified_Date_2", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress_Verified_Date_2)
            Me.columnAddress_Verified_Notes_2 = New Global.System.Data.DataColumn("Address_Verified_Notes_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress_Verified_Notes_2)
            Me.columnVerified_On_File = New Global.System.Data.DataColumn("Verified_On_File", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVerified_On_File)
            Me.columnVerified_On_File_2 = New Global.System.Data.DataColumn("Verified_On_File_2", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVerified_On_File_2)
            Me.columnCloseRelationToAdvisor = New Global.System.Data.DataColumn("CloseRelationToAdvisor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCloseRelationToAdvisor)
            Me.columnOther_IncomeFrom_1 = New Global.System.Data.DataColumn("Other_IncomeFrom_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOther_IncomeFrom_1)
            Me.columnOther_IncomeFrom_2 = New Global.System.Data.DataColumn("Other_IncomeFrom_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOther_IncomeFrom_2)
            Me.columnSecondIncome1 = New Global.System.Data.DataColumn("SecondIncome1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSecondIncome1)
            Me.columnSecondIncome2 = New Global.System.Data.DataColumn("SecondIncome2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSecondIncome2)
            Me.columnInitialPropertyStatus = New Global.System.Data.DataColumn("InitialPropertyStatus", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInitialPropertyStatus)
            Me.columnInitialClientPosition = New Global.System.Data.DataColumn("InitialClientPosition", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInitialClientPosition)
            Me.columnInitialClientStatus = New Global.System.Data.DataColumn("InitialClientStatus", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInitialClientStatus)
            Me.columnNumberOfDependants_1 = New Global.System.Data.DataColumn("NumberOfDependants_1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumberOfDependants_1)
            Me.columnNumberOfDependants_2 = New Global.System.Data.DataColumn("NumberOfDependants_2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumberOfDependants_2)
            Me.columnFactFindReviewed = New Global.System.Data.DataColumn("FactFindReviewed", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFactFindReviewed)
            Me.columnPrev_Credit_issues_1 = New Global.System.Data.DataColumn("Prev_Credit_issues_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrev_Credit_issues_1)
            Me.columnPrev_Credit_issues_2 = New Global.System.Data.DataColumn("Prev_Credit_issues_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrev_Credit_issues_2)
            Me.columnPrev_Mortgage_Refused_1 = New Global.System.Data.DataColumn("Prev_Mortgage_Refused_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrev_Mortgage_Refused_1)
            Me.columnPrev_Mortgage_Refused_2 = New Global.System.Data.DataColumn("Prev_Mortgage_Refused_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrev_Mortgage_Refused_2)
            Me.columnPrev_CCJ_1 = New Global.System.Data.DataColumn("Prev_CCJ_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrev_CCJ_1)
            Me.columnPrev_CCJ_2 = New Global.System.Data.DataColumn("Prev_CCJ_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrev_CCJ_2)
            Me.columnPrev_Bankrupt_1 = New Global.System.Data.DataColumn("Prev_Bankrupt_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrev_Bankrupt_1)
            Me.columnPrev_Bankrupt_2 = New Global.System.Data.DataColumn("Prev_Bankrupt_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrev_Bankrupt_2)
            Me.columnPrev_Arrears_1 = New Global.System.Data.DataColumn("Prev_Arrears_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrev_Arrears_1)
            Me.columnPrev_Arrears_2 = New Global.System.Data.DataColumn("Prev_Arrears_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrev_Arrears_2)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("ClientDataSetKey17", New Global.System.Data.DataColumn() {Me.columnClientRef}, true))
            Me.columnClientRef.AllowDBNull = false
            Me.columnClientRef.Unique = true
            Me.columnInitialPropertyStatus.MaxLength = 50
            Me.columnInitialClientPosition.MaxLength = 50
            Me.columnInitialClientStatus.MaxLength = 50
            Me.columnPrev_Credit_issues_1.DefaultValue = CType("",String)
            Me.columnPrev_Credit_issues_2.DefaultValue = CType("",String)
            Me.columnPrev_Mortgage_Refused_1.DefaultValue = CType("",String)
            Me.columnPrev_Mortgage_Refused_2.DefaultValue = CType("",String)
            Me.columnPrev_CCJ_1.DefaultValue = CType("",String)
            Me.columnPrev_CCJ_2.DefaultValue = CType("",String)
            Me.columnPrev_Bankrupt_1.DefaultValue = CType("",String)
            Me.columnPrev_Bankrupt_2.DefaultValue = CType("",String)
            Me.columnPrev_Arrears_1.DefaultValue = CType("",String)
            Me.columnPrev_Arrears_2.DefaultValue = CType("",String)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewClient2Row() As Client2Row
            Return CType(Me.NewRow,Client2Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Client2Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Client2Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Client2RowChangedEvent) Is Nothing) Then
                RaiseEvent Client2RowChanged(Me, New Client2RowChangeEvent(CType(e.Row,Client2Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Client2RowChangingEvent) Is Nothing) Then
                RaiseEvent Client2RowChanging(Me, New Client2RowChangeEvent(CType(e.Row,Client2Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Client2RowDeletedEvent) Is Nothing) Then
                RaiseEvent Client2RowDeleted(Me, New Client2RowChangeEvent(CType(e.Row,Client2Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Client2RowDeletingEvent) Is Nothing) Then
                RaiseEvent Client2RowDeleting(Me, New Client2RowChangeEvent(CType(e.Row,Client2Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveClient2Row(ByVal row As Client2Row)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As ClientDataSet = New ClientDataSet
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "Client2DataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
End Class
