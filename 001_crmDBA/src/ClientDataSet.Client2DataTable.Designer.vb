Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Client2DataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnIDDProduced As Global.System.Data.DataColumn
        
        Private columnFactFindType As Global.System.Data.DataColumn
        
        Private columnFactFindComplete As Global.System.Data.DataColumn
        
        Private columnRWLcompleted As Global.System.Data.DataColumn
        
        Private columnTaxRate_1 As Global.System.Data.DataColumn
        
        Private columnTaxRate_2 As Global.System.Data.DataColumn
        
        Private columnDependants_1 As Global.System.Data.DataColumn
        
        Private columnDependants_2 As Global.System.Data.DataColumn
        
        Private columnDependantsDetail_1 As Global.System.Data.DataColumn
        
        Private columnDependantsDetail_2 As Global.System.Data.DataColumn
        
        Private columnResidentialStatus_1 As Global.System.Data.DataColumn
        
        Private columnResidentialStatus_2 As Global.System.Data.DataColumn
        
        Private columnRentAmount_1 As Global.System.Data.DataColumn
        
        Private columnRentAmount_2 As Global.System.Data.DataColumn
        
        Private columnRentFeq_2 As Global.System.Data.DataColumn
        
        Private columnElectoralRoll_1 As Global.System.Data.DataColumn
        
        Private columnElectoralRoll_2 As Global.System.Data.DataColumn
        
        Private columnEmployerStartDate_1 As Global.System.Data.DataColumn
        
        Private columnEmployerStartDate_2 As Global.System.Data.DataColumn
        
        Private columnEmployedBasis_1 As Global.System.Data.DataColumn
        
        Private columnEmployedBasis_2 As Global.System.Data.DataColumn
        
        Private columnEmployedProbation_1 As Global.System.Data.DataColumn
        
        Private columnEmployedProbation_2 As Global.System.Data.DataColumn
        
        Private columnRetirementAge1 As Global.System.Data.DataColumn
        
        Private columnRetirementAge2 As Global.System.Data.DataColumn
        
        Private columnPreviousOccupation_1 As Global.System.Data.DataColumn
        
        Private columnPreviousOccupation_2 As Global.System.Data.DataColumn
        
        Private columnPreviousEmployerName_1 As Global.System.Data.DataColumn
        
        Private columnPreviousEmployerName_2 As Global.System.Data.DataColumn
        
        Private columnPreviousEmployerStartDate_1 As Global.System.Data.DataColumn
        
        Private columnPreviousEmployerStartDate_2 As Global.System.Data.DataColumn
        
        Private columnPreviousEmployerEndDate_1 As Global.System.Data.DataColumn
        
        Private columnPreviousEmployerEndDate_2 As Global.System.Data.DataColumn
        
        Private columnRentFeq_1 As Global.System.Data.DataColumn
        
        Private columnPresentAddress_DateMoved_1 As Global.System.Data.DataColumn
        
        Private columnPresentAddress_DateMoved_2 As Global.System.Data.DataColumn
        
        Private columnEmployed_ContractEnds_1 As Global.System.Data.DataColumn
        
        Private columnEmployed_ContractEnds_2 As Global.System.Data.DataColumn
        
        Private columnContactAdded As Global.System.Data.DataColumn
        
        Private columnSourceSelect As Global.System.Data.DataColumn
        
        Private columnAppCompleted As Global.System.Data.DataColumn
        
        Private columnKFICompleted As Global.System.Data.DataColumn
        
        Private columnPipelineCode As Global.System.Data.DataColumn
        
        Private columnID_Verified_Date As Global.System.Data.DataColumn
        
        Private columnID_Verified_Notes As Global.System.Data.DataColumn
        
        Private columnAddress_Verified_Date As Global.System.Data.DataColumn
        
        Private columnAddress_Verified_Notes As Global.System.Data.DataColumn
        
        Private columnID_Verified_Date_2 As Global.System.Data.DataColumn
        
        Private columnID_Verified_Notes_2 As Global.System.Data.DataColumn
        
        Private columnAddress_Verified_Date_2 As Global.System.Data.DataColumn
        
        Private columnAddress_Verified_Notes_2 As Global.System.Data.DataColumn
        
        Private columnVerified_On_File As Global.System.Data.DataColumn
        
        Private columnVerified_On_File_2 As Global.System.Data.DataColumn
        
        Private columnCloseRelationToAdvisor As Global.System.Data.DataColumn
        
        Private columnOther_IncomeFrom_1 As Global.System.Data.DataColumn
        
        Private columnOther_IncomeFrom_2 As Global.System.Data.DataColumn
        
        Private columnSecondIncome1 As Global.System.Data.DataColumn
        
        Private columnSecondIncome2 As Global.System.Data.DataColumn
        
        Private columnInitialPropertyStatus As Global.System.Data.DataColumn
        
        Private columnInitialClientPosition As Global.System.Data.DataColumn
        
        Private columnInitialClientStatus As Global.System.Data.DataColumn
        
        Private columnNumberOfDependants_1 As Global.System.Data.DataColumn
        
        Private columnNumberOfDependants_2 As Global.System.Data.DataColumn
        
        Private columnFactFindReviewed As Global.System.Data.DataColumn
        
        Private columnPrev_Credit_issues_1 As Global.System.Data.DataColumn
        
        Private columnPrev_Credit_issues_2 As Global.System.Data.DataColumn
        
        Private columnPrev_Mortgage_Refused_1 As Global.System.Data.DataColumn
        
        Private columnPrev_Mortgage_Refused_2 As Global.System.Data.DataColumn
        
        Private columnPrev_CCJ_1 As Global.System.Data.DataColumn
        
        Private columnPrev_CCJ_2 As Global.System.Data.DataColumn
        
        Private columnPrev_Bankrupt_1 As Global.System.Data.DataColumn
        
        Private columnPrev_Bankrupt_2 As Global.System.Data.DataColumn
        
        Private columnPrev_Arrears_1 As Global.System.Data.DataColumn
        
        Private columnPrev_Arrears_2 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDDProducedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIDDProduced
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FactFindTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFactFindType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FactFindCompleteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFactFindComplete
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RWLcompletedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRWLcompleted
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TaxRate_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaxRate_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TaxRate_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaxRate_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Dependants_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDependants_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Dependants_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDependants_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DependantsDetail_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDependantsDetail_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DependantsDetail_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDependantsDetail_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ResidentialStatus_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnResidentialStatus_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ResidentialStatus_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnResidentialStatus_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RentAmount_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRentAmount_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RentAmount_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRentAmount_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RentFeq_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRentFeq_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ElectoralRoll_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnElectoralRoll_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ElectoralRoll_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnElectoralRoll_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmployerStartDate_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployerStartDate_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmployerStartDate_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployerStartDate_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmployedBasis_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployedBasis_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmployedBasis_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployedBasis_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmployedProbation_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployedProbation_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmployedProbation_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployedProbation_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RetirementAge1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRetirementAge1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RetirementAge2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRetirementAge2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PreviousOccupation_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreviousOccupation_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PreviousOccupation_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreviousOccupation_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PreviousEmployerName_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreviousEmployerName_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PreviousEmployerName_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreviousEmployerName_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PreviousEmployerStartDate_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreviousEmployerStartDate_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PreviousEmployerStartDate_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreviousEmployerStartDate_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PreviousEmployerEndDate_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreviousEmployerEndDate_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PreviousEmployerEndDate_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreviousEmployerEndDate_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RentFeq_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRentFeq_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PresentAddress_DateMoved_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPresentAddress_DateMoved_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PresentAddress_DateMoved_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPresentAddress_DateMoved_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Employed_ContractEnds_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployed_ContractEnds_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Employed_ContractEnds_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployed_ContractEnds_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContactAddedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContactAdded
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SourceSelectColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSourceSelect
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AppCompletedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAppCompleted
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KFICompletedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKFICompleted
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PipelineCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPipelineCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ID_Verified_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_Verified_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ID_Verified_NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_Verified_Notes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Address_Verified_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress_Verified_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Address_Verified_NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress_Verified_Notes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ID_Verified_Date_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_Verified_Date_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ID_Verified_Notes_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnID_Verified_Notes_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Address_Verified_Date_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress_Verified_Date_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Address_Verified_Notes_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress_Verified_Notes_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Verified_On_FileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVerified_On_File
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Verified_On_File_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVerified_On_File_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CloseRelationToAdvisorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCloseRelationToAdvisor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Other_IncomeFrom_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOther_IncomeFrom_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Other_IncomeFrom_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOther_IncomeFrom_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SecondIncome1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSecondIncome1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SecondIncome2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSecondIncome2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InitialPropertyStatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInitialPropertyStatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InitialClientPositionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInitialClientPosition
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InitialClientStatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInitialClientStatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NumberOfDependants_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumberOfDependants_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NumberOfDependants_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumberOfDependants_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FactFindReviewedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFactFindReviewed
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Prev_Credit_issues_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrev_Credit_issues_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Prev_Credit_issues_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrev_Credit_issues_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Prev_Mortgage_Refused_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrev_Mortgage_Refused_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Prev_Mortgage_Refused_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrev_Mortgage_Refused_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Prev_CCJ_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrev_CCJ_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Prev_CCJ_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrev_CCJ_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Prev_Bankrupt_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrev_Bankrupt_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Prev_Bankrupt_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrev_Bankrupt_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Prev_Arrears_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrev_Arrears_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Prev_Arrears_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrev_Arrears_2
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
        Default Public ReadOnly Property Item(ByVal index As Integer) As Client2Row
            Get
                Return CType(Me.Rows(index),Client2Row)
            End Get
        End Property
        
        Public Event Client2RowChanging As Client2RowChangeEventHandler
        
        Public Event Client2RowChanged As Client2RowChangeEventHandler
        
        Public Event Client2RowDeleting As Client2RowChangeEventHandler
        
        Public Event Client2RowDeleted As Client2RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddClient2Row(ByVal row As Client2Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddClient2Row( _
                    ByVal ClientRef As String,  _
                    ByVal UID As String,  _
                    ByVal Last_Modified_Date As Date,  _
                    ByVal Last_Modified_By As String,  _
                    ByVal Created_Date As Date,  _
                    ByVal Created_By As String,  _
                    ByVal AccountantRef As String,  _
                    ByVal Income_Guaranteed As Integer,  _
                    ByVal Income_Regular As Integer,  _
                    ByVal seYearsAccounts As Integer,  _
                    ByVal seYearLastNet As Integer,  _
                    ByVal seYear2Net As Integer,  _
                    ByVal seYear3Net As Integer,  _
                    ByVal Other_Income As Integer,  _
                    ByVal TotalIncomePA As Integer,  _
                    ByVal TotalNetIncomePerMonth As Integer,  _
                    ByVal Income_Guaranteed_2 As Integer,  _
                    ByVal Income_Regular_2 As Integer,  _
                    ByVal seYearsAccounts_2 As Integer,  _
                    ByVal seYearLastNet_2 As Integer,  _
                    ByVal seYear2Net_2 As Integer,  _
                    ByVal seYear3Net_2 As Integer,  _
                    ByVal Other_Income_2 As Integer,  _
                    ByVal TotalIncomePA_2 As Integer,  _
                    ByVal TotalNetIncomePerMonth_2 As Integer,  _
                    ByVal Budget_HP As Integer,  _
                    ByVal Budget_Other_Loan As Integer,  _
                    ByVal Budget_Credit_Card As Integer,  _
                    ByVal Budget_Maintenance As Integer,  _
                    ByVal Budget_Utility_Bills As Integer,  _
                    ByVal Budget_Council_Tax As Integer,  _
                    ByVal Budget_Telephone_Mobile As Integer,  _
                    ByVal Budget_Food_Clothing As Integer,  _
                    ByVal Budget_Travel_Motor As Integer,  _
                    ByVal Budget_Contributions_Pensions As Integer,  _
                    ByVal Budget_Educational_Fees As Integer,  _
                    ByVal Budget_Other As Integer,  _
                    ByVal Budget_TotalOutgoings As Integer,  _
                    ByVal Budget_NewMortgage As Integer,  _
                    ByVal IDDProduced As Date,  _
                    ByVal FactFindType As String,  _
                    ByVal FactFindComplete As Date,  _
                    ByVal RWLcompleted As Date,  _
                    ByVal TaxRate_1 As Integer,  _
                    ByVal TaxRate_2 As Integer,  _
                    ByVal Dependants_1 As String,  _
                    ByVal Dependants_2 As String,  _
                    ByVal DependantsDetail_1 As String,  _
                    ByVal DependantsDetail_2 As String,  _
                    ByVal ResidentialStatus_1 As String,  _
                    ByVal ResidentialStatus_2 As String,  _
                    ByVal RentAmount_1 As Integer,  _
                    ByVal RentAmount_2 As Integer,  _
                    ByVal RentFeq_2 As String,  _
                    ByVal ElectoralRoll_1 As String,  _
                    ByVal ElectoralRoll_2 As String,  _
                    ByVal EmployerStartDate_1 As Date,  _
                    ByVal EmployerStartDate_2 As Date,  _
                    ByVal EmployedBasis_1 As String,  _
                    ByVal EmployedBasis_2 As String,  _
                    ByVal EmployedProbation_1 As String,  _
                    ByVal EmployedProbation_2 As String,  _
                    ByVal RetirementAge1 As Integer,  _
                    ByVal RetirementAge2 As Integer,  _
                    ByVal PreviousOccupation_1 As String,  _
                    ByVal PreviousOccupation_2 As String,  _
                    ByVal PreviousEmployerName_1 As String,  _
                    ByVal PreviousEmployerName_2 As String,  _
                    ByVal PreviousEmployerStartDate_1 As Date,  _
                    ByVal PreviousEmployerStartDate_2 As Date,  _
                    ByVal PreviousEmployerEndDate_1 As Date,  _
                    ByVal PreviousEmployerEndDate_2 As Date,  _
                    ByVal RentFeq_1 As String,  _
                    ByVal PresentAddress_DateMoved_1 As Date,  _
                    ByVal PresentAddress_DateMoved_2 As Date,  _
                    ByVal Employed_ContractEnds_1 As Date,  _
                    ByVal Employed_ContractEnds_2 As Date,  _
                    ByVal ContactAdded As Date,  _
                    ByVal SourceSelect As Date,  _
                    ByVal AppCompleted As Date,  _
                    ByVal KFICompleted As Date,  _
                    ByVal PipelineCode As String,  _
                    ByVal ID_Verified_Date As Date,  _
                    ByVal ID_Verified_Notes As String,  _
                    ByVal Address_Verified_Date As Date,  _
                    ByVal Address_Verified_Notes As String,  _
                    ByVal ID_Verified_Date_2 As Date,  _
                    ByVal ID_Verified_Notes_2 As String,  _
                    ByVal Address_Verified_Date_2 As Date,  _
                    ByVal Address_Verified_Notes_2 As String,  _
                    ByVal Verified_On_File As Boolean,  _
                    ByVal Verified_On_File_2 As Boolean,  _
                    ByVal CloseRelationToAdvisor As String,  _
                    ByVal Other_IncomeFrom_1 As String,  _
                    ByVal Other_IncomeFrom_2 As String,  _
                    ByVal SecondIncome1 As Integer,  _
                    ByVal SecondIncome2 As Integer,  _
                    ByVal InitialPropertyStatus As String,  _
                    ByVal InitialClientPosition As String,  _
                    ByVal InitialClientStatus As String,  _
                    ByVal NumberOfDependants_1 As Integer,  _
                    ByVal NumberOfDependants_2 As Integer,  _
                    ByVal FactFindReviewed As Date,  _
                    ByVal Prev_Credit_issues_1 As String,  _
                    ByVal Prev_Credit_issues_2 As String,  _
                    ByVal Prev_Mortgage_Refused_1 As String,  _
                    ByVal Prev_Mortgage_Refused_2 As String,  _
                    ByVal Prev_CCJ_1 As String,  _
                    ByVal Prev_CCJ_2 As String,  _
                    ByVal Prev_Bankrupt_1 As String,  _
                    ByVal Prev_Bankrupt_2 As String,  _
                    ByVal Prev_Arrears_1 As String,  _
                    ByVal Prev_Arrears_2 As String) As Client2Row
            Dim rowClient2Row As Client2Row = CType(Me.NewRow,Client2Row)
            Dim columnValuesArray() As Object = New Object() {ClientRef, UID, Last_Modified_Date, Last_Modified_By, Created_Date, Created_By, AccountantRef, Income_Guaranteed, Income_Regular, seYearsAccounts, seYearLastNet, seYear2Net, seYear3Net, Other_Income, TotalIncomePA, TotalNetIncomePerMonth, Income_Guaranteed_2, Income_Regular_2, seYearsAccounts_2, seYearLastNet_2, seYear2Net_2, seYear3Net_2, Other_Income_2, TotalIncomePA_2, TotalNetIncomePerMonth_2, Budget_HP, Budget_Other_Loan, Budget_Credit_Card, Budget_Maintenance, Budget_Utility_Bills, Budget_Council_Tax, Budget_Telephone_Mobile, Budget_Food_Clothing, Budget_Travel_Motor, Budget_Contributions_Pensions, Budget_Educational_Fees, Budget_Other, Budget_TotalOutgoings, Budget_NewMortgage, IDDProduced, FactFindType, FactFindComplete, RWLcompleted, TaxRate_1, TaxRate_2, Dependants_1, Dependants_2, DependantsDetail_1, DependantsDetail_2, ResidentialStatus_1, ResidentialStatus_2, RentAmount_1, RentAmount_2, RentFeq_2, ElectoralRoll_1, ElectoralRoll_2, EmployerStartDate_1, EmployerStartDate_2, EmployedBasis_1, EmployedBasis_2, EmployedProbation_1, EmployedProbation_2, RetirementAge1, RetirementAge2, PreviousOccupation_1, PreviousOccupation_2, PreviousEmployerName_1, PreviousEmployerName_2, PreviousEmployerStartDate_1, PreviousEmployerStartDate_2, PreviousEmployerEndDate_1, PreviousEmployerEndDate_2, RentFeq_1, PresentAddress_DateMoved_1, PresentAddress_DateMoved_2, Employed_ContractEnds_1, Employed_ContractEnds_2, ContactAdded, SourceSelect, AppCompleted, KFICompleted, PipelineCode, ID_Verified_Date, ID_Verified_Notes, Address_Verified_Date, Address_Verified_Notes, ID_Verified_Date_2, ID_Verified_Notes_2, Address_Verified_Date_2, Address_Verified_Notes_2, Verified_On_File, Verified_On_File_2, CloseRelationToAdvisor, Other_IncomeFrom_1, Other_IncomeFrom_2, SecondIncome1, SecondIncome2, InitialPropertyStatus, InitialClientPosition, InitialClientStatus, NumberOfDependants_1, NumberOfDependants_2, FactFindReviewed, Prev_Credit_issues_1, Prev_Credit_issues_2, Prev_Mortgage_Refused_1, Prev_Mortgage_Refused_2, Prev_CCJ_1, Prev_CCJ_2, Prev_Bankrupt_1, Prev_Bankrupt_2, Prev_Arrears_1, Prev_Arrears_2}
            rowClient2Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowClient2Row)
            Return rowClient2Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByClientRef(ByVal ClientRef As String) As Client2Row
            Return CType(Me.Rows.Find(New Object() {ClientRef}),Client2Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Client2DataTable = CType(MyBase.Clone,Client2DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Client2DataTable
        End Function
        
    End Class
    
End Class
