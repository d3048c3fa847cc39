Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Client2Row
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBudget_Food_ClothingNull()
            Me(Me.tableClient2.Budget_Food_ClothingColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBudget_Travel_MotorNull() As Boolean
            Return Me.IsNull(Me.tableClient2.Budget_Travel_MotorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBudget_Travel_MotorNull()
            Me(Me.tableClient2.Budget_Travel_MotorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBudget_Contributions_PensionsNull() As Boolean
            Return Me.IsNull(Me.tableClient2.Budget_Contributions_PensionsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBudget_Contributions_PensionsNull()
            Me(Me.tableClient2.Budget_Contributions_PensionsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBudget_Educational_FeesNull() As Boolean
            Return Me.IsNull(Me.tableClient2.Budget_Educational_FeesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBudget_Educational_FeesNull()
            Me(Me.tableClient2.Budget_Educational_FeesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBudget_OtherNull() As Boolean
            Return Me.IsNull(Me.tableClient2.Budget_OtherColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBudget_OtherNull()
            Me(Me.tableClient2.Budget_OtherColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBudget_TotalOutgoingsNull() As Boolean
            Return Me.IsNull(Me.tableClient2.Budget_TotalOutgoingsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBudget_TotalOutgoingsNull()
            Me(Me.tableClient2.Budget_TotalOutgoingsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBudget_NewMortgageNull() As Boolean
            Return Me.IsNull(Me.tableClient2.Budget_NewMortgageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBudget_NewMortgageNull()
            Me(Me.tableClient2.Budget_NewMortgageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIDDProducedNull() As Boolean
            Return Me.IsNull(Me.tableClient2.IDDProducedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIDDProducedNull()
            Me(Me.tableClient2.IDDProducedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFactFindTypeNull() As Boolean
            Return Me.IsNull(Me.tableClient2.FactFindTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFactFindTypeNull()
            Me(Me.tableClient2.FactFindTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFactFindCompleteNull() As Boolean
            Return Me.IsNull(Me.tableClient2.FactFindCompleteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFactFindCompleteNull()
            Me(Me.tableClient2.FactFindCompleteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRWLcompletedNull() As Boolean
            Return Me.IsNull(Me.tableClient2.RWLcompletedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRWLcompletedNull()
            Me(Me.tableClient2.RWLcompletedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTaxRate_1Null() As Boolean
            Return Me.IsNull(Me.tableClient2.TaxRate_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTaxRate_1Null()
            Me(Me.tableClient2.TaxRate_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTaxRate_2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.TaxRate_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTaxRate_2Null()
            Me(Me.tableClient2.TaxRate_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDependants_1Null() As Boolean
            Return Me.IsNull(Me.tableClient2.Dependants_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDependants_1Null()
            Me(Me.tableClient2.Dependants_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDependants_2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.Dependants_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDependants_2Null()
            Me(Me.tableClient2.Dependants_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDependantsDetail_1Null() As Boolean
            Return Me.IsNull(Me.tableClient2.DependantsDetail_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDependantsDetail_1Null()
            Me(Me.tableClient2.DependantsDetail_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDependantsDetail_2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.DependantsDetail_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDependantsDetail_2Null()
            Me(Me.tableClient2.DependantsDetail_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsResidentialStatus_1Null() As Boolean
            Return Me.IsNull(Me.tableClient2.ResidentialStatus_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetResidentialStatus_1Null()
            Me(Me.tableClient2.ResidentialStatus_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsResidentialStatus_2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.ResidentialStatus_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetResidentialStatus_2Null()
            Me(Me.tableClient2.ResidentialStatus_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRentAmount_1Null() As Boolean
            Return Me.IsNull(Me.tableClient2.RentAmount_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRentAmount_1Null()
            Me(Me.tableClient2.RentAmount_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRentAmount_2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.RentAmount_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRentAmount_2Null()
            Me(Me.tableClient2.RentAmount_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRentFeq_2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.RentFeq_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRentFeq_2Null()
            Me(Me.tableClient2.RentFeq_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsElectoralRoll_1Null() As Boolean
            Return Me.IsNull(Me.tableClient2.ElectoralRoll_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetElectoralRoll_1Null()
            Me(Me.tableClient2.ElectoralRoll_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsElectoralRoll_2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.ElectoralRoll_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetElectoralRoll_2Null()
            Me(Me.tableClient2.ElectoralRoll_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployerStartDate_1Null() As Boolean
            Return Me.IsNull(Me.tableClient2.EmployerStartDate_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployerStartDate_1Null()
            Me(Me.tableClient2.EmployerStartDate_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployerStartDate_2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.EmployerStartDate_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployerStartDate_2Null()
            Me(Me.tableClient2.EmployerStartDate_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployedBasis_1Null() As Boolean
            Return Me.IsNull(Me.tableClient2.EmployedBasis_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployedBasis_1Null()
            Me(Me.tableClient2.EmployedBasis_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployedBasis_2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.EmployedBasis_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployedBasis_2Null()
            Me(Me.tableClient2.EmployedBasis_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployedProbation_1Null() As Boolean
            Return Me.IsNull(Me.tableClient2.EmployedProbation_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployedProbation_1Null()
            Me(Me.tableClient2.EmployedProbation_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployedProbation_2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.EmployedProbation_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployedProbation_2Null()
            Me(Me.tableClient2.EmployedProbation_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRetirementAge1Null() As Boolean
            Return Me.IsNull(Me.tableClient2.RetirementAge1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRetirementAge1Null()
            Me(Me.tableClient2.RetirementAge1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRetirementAge2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.RetirementAge2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRetirementAge2Null()
            Me(Me.tableClient2.RetirementAge2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPreviousOccupation_1Null() As Boolean
            Return Me.IsNull(Me.tableClient2.PreviousOccupation_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPreviousOccupation_1Null()
            Me(Me.tableClient2.PreviousOccupation_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPreviousOccupation_2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.PreviousOccupation_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPreviousOccupation_2Null()
            Me(Me.tableClient2.PreviousOccupation_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPreviousEmployerName_1Null() As Boolean
            Return Me.IsNull(Me.tableClient2.PreviousEmployerName_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPreviousEmployerName_1Null()
            Me(Me.tableClient2.PreviousEmployerName_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPreviousEmployerName_2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.PreviousEmployerName_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPreviousEmployerName_2Null()
            Me(Me.tableClient2.PreviousEmployerName_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPreviousEmployerStartDate_1Null() As Boolean
            Return Me.IsNull(Me.tableClient2.PreviousEmployerStartDate_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPreviousEmployerStartDate_1Null()
            Me(Me.tableClient2.PreviousEmployerStartDate_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPreviousEmployerStartDate_2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.PreviousEmployerStartDate_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPreviousEmployerStartDate_2Null()
            Me(Me.tableClient2.PreviousEmployerStartDate_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPreviousEmployerEndDate_1Null() As Boolean
            Return Me.IsNull(Me.tableClient2.PreviousEmployerEndDate_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPreviousEmployerEndDate_1Null()
            Me(Me.tableClient2.PreviousEmployerEndDate_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPreviousEmployerEndDate_2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.PreviousEmployerEndDate_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPreviousEmployerEndDate_2Null()
            Me(Me.tableClient2.PreviousEmployerEndDate_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRentFeq_1Null() As Boolean
            Return Me.IsNull(Me.tableClient2.RentFeq_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRentFeq_1Null()
            Me(Me.tableClient2.RentFeq_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPresentAddress_DateMoved_1Null() As Boolean
            Return Me.IsNull(Me.tableClient2.PresentAddress_DateMoved_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPresentAddress_DateMoved_1Null()
            Me(Me.tableClient2.PresentAddress_DateMoved_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPresentAddress_DateMoved_2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.PresentAddress_DateMoved_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPresentAddress_DateMoved_2Null()
            Me(Me.tableClient2.PresentAddress_DateMoved_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployed_ContractEnds_1Null() As Boolean
            Return Me.IsNull(Me.tableClient2.Employed_ContractEnds_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployed_ContractEnds_1Null()
            Me(Me.tableClient2.Employed_ContractEnds_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmployed_ContractEnds_2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.Employed_ContractEnds_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmployed_ContractEnds_2Null()
            Me(Me.tableClient2.Employed_ContractEnds_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContactAddedNull() As Boolean
            Return Me.IsNull(Me.tableClient2.ContactAddedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContactAddedNull()
            Me(Me.tableClient2.ContactAddedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSourceSelectNull() As Boolean
            Return Me.IsNull(Me.tableClient2.SourceSelectColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSourceSelectNull()
            Me(Me.tableClient2.SourceSelectColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAppCompletedNull() As Boolean
            Return Me.IsNull(Me.tableClient2.AppCompletedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAppCompletedNull()
            Me(Me.tableClient2.AppCompletedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKFICompletedNull() As Boolean
            Return Me.IsNull(Me.tableClient2.KFICompletedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKFICompletedNull()
            Me(Me.tableClient2.KFICompletedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPipelineCodeNull() As Boolean
            Return Me.IsNull(Me.tableClient2.PipelineCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPipelineCodeNull()
            Me(Me.tableClient2.PipelineCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsID_Verified_DateNull() As Boolean
            Return Me.IsNull(Me.tableClient2.ID_Verified_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetID_Verified_DateNull()
            Me(Me.tableClient2.ID_Verified_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsID_Verified_NotesNull() As Boolean
            Return Me.IsNull(Me.tableClient2.ID_Verified_NotesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetID_Verified_NotesNull()
            Me(Me.tableClient2.ID_Verified_NotesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddress_Verified_DateNull() As Boolean
            Return Me.IsNull(Me.tableClient2.Address_Verified_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddress_Verified_DateNull()
            Me(Me.tableClient2.Address_Verified_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddress_Verified_NotesNull() As Boolean
            Return Me.IsNull(Me.tableClient2.Address_Verified_NotesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddress_Verified_NotesNull()
            Me(Me.tableClient2.Address_Verified_NotesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsID_Verified_Date_2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.ID_Verified_Date_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetID_Verified_Date_2Null()
            Me(Me.tableClient2.ID_Verified_Date_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsID_Verified_Notes_2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.ID_Verified_Notes_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetID_Verified_Notes_2Null()
            Me(Me.tableClient2.ID_Verified_Notes_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddress_Verified_Date_2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.Address_Verified_Date_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddress_Verified_Date_2Null()
            Me(Me.tableClient2.Address_Verified_Date_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddress_Verified_Notes_2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.Address_Verified_Notes_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddress_Verified_Notes_2Null()
            Me(Me.tableClient2.Address_Verified_Notes_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVerified_On_FileNull() As Boolean
            Return Me.IsNull(Me.tableClient2.Verified_On_FileColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVerified_On_FileNull()
            Me(Me.tableClient2.Verified_On_FileColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVerified_On_File_2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.Verified_On_File_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVerified_On_File_2Null()
            Me(Me.tableClient2.Verified_On_File_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCloseRelationToAdvisorNull() As Boolean
            Return Me.IsNull(Me.tableClient2.CloseRelationToAdvisorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCloseRelationToAdvisorNull()
            Me(Me.tableClient2.CloseRelationToAdvisorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOther_IncomeFrom_1Null() As Boolean
            Return Me.IsNull(Me.tableClient2.Other_IncomeFrom_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOther_IncomeFrom_1Null()
            Me(Me.tableClient2.Other_IncomeFrom_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOther_IncomeFrom_2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.Other_IncomeFrom_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOther_IncomeFrom_2Null()
            Me(Me.tableClient2.Other_IncomeFrom_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSecondIncome1Null() As Boolean
            Return Me.IsNull(Me.tableClient2.SecondIncome1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSecondIncome1Null()
            Me(Me.tableClient2.SecondIncome1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSecondIncome2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.SecondIncome2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSecondIncome2Null()
            Me(Me.tableClient2.SecondIncome2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInitialPropertyStatusNull() As Boolean
            Return Me.IsNull(Me.tableClient2.InitialPropertyStatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInitialPropertyStatusNull()
            Me(Me.tableClient2.InitialPropertyStatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInitialClientPositionNull() As Boolean
            Return Me.IsNull(Me.tableClient2.InitialClientPositionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInitialClientPositionNull()
            Me(Me.tableClient2.InitialClientPositionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInitialClientStatusNull() As Boolean
            Return Me.IsNull(Me.tableClient2.InitialClientStatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInitialClientStatusNull()
            Me(Me.tableClient2.InitialClientStatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumberOfDependants_1Null() As Boolean
            Return Me.IsNull(Me.tableClient2.NumberOfDependants_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumberOfDependants_1Null()
            Me(Me.tableClient2.NumberOfDependants_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumberOfDependants_2Null() As Boolean
            Return Me.IsNull(Me.tableClient2.NumberOfDependants_2Column)
        End Function
        
    End Class
    
End Class
