Option Strict Off
Option Explicit On

Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Client2Row
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Budget_Maintenance() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.Budget_MaintenanceColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Budget_Maintenance' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.Budget_MaintenanceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Budget_Utility_Bills() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.Budget_Utility_BillsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Budget_Utility_Bills' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.Budget_Utility_BillsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Budget_Council_Tax() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.Budget_Council_TaxColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Budget_Council_Tax' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.Budget_Council_TaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Budget_Telephone_Mobile() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.Budget_Telephone_MobileColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Budget_Telephone_Mobile' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.Budget_Telephone_MobileColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Budget_Food_Clothing() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.Budget_Food_ClothingColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Budget_Food_Clothing' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.Budget_Food_ClothingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Budget_Travel_Motor() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.Budget_Travel_MotorColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Budget_Travel_Motor' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.Budget_Travel_MotorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Budget_Contributions_Pensions() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.Budget_Contributions_PensionsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Budget_Contributions_Pensions' in table 'Client2' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.Budget_Contributions_PensionsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Budget_Educational_Fees() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.Budget_Educational_FeesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Budget_Educational_Fees' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.Budget_Educational_FeesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Budget_Other() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.Budget_OtherColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Budget_Other' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.Budget_OtherColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Budget_TotalOutgoings() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.Budget_TotalOutgoingsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Budget_TotalOutgoings' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.Budget_TotalOutgoingsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Budget_NewMortgage() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.Budget_NewMortgageColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Budget_NewMortgage' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.Budget_NewMortgageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IDDProduced() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClient2.IDDProducedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IDDProduced' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.IDDProducedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FactFindType() As String
            Get
                If Me.IsFactFindTypeNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient2.FactFindTypeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.FactFindTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FactFindComplete() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClient2.FactFindCompleteColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FactFindComplete' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.FactFindCompleteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RWLcompleted() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClient2.RWLcompletedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RWLcompleted' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.RWLcompletedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TaxRate_1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.TaxRate_1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TaxRate_1' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.TaxRate_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TaxRate_2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.TaxRate_2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TaxRate_2' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.TaxRate_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dependants_1() As String
            Get
                If Me.IsDependants_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient2.Dependants_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.Dependants_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dependants_2() As String
            Get
                If Me.IsDependants_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient2.Dependants_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.Dependants_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DependantsDetail_1() As String
            Get
                If Me.IsDependantsDetail_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient2.DependantsDetail_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.DependantsDetail_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DependantsDetail_2() As String
            Get
                If Me.IsDependantsDetail_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient2.DependantsDetail_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.DependantsDetail_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ResidentialStatus_1() As String
            Get
                If Me.IsResidentialStatus_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient2.ResidentialStatus_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.ResidentialStatus_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ResidentialStatus_2() As String
            Get
                If Me.IsResidentialStatus_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient2.ResidentialStatus_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.ResidentialStatus_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RentAmount_1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.RentAmount_1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RentAmount_1' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.RentAmount_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RentAmount_2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.RentAmount_2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RentAmount_2' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.RentAmount_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RentFeq_2() As String
            Get
                If Me.IsRentFeq_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient2.RentFeq_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.RentFeq_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ElectoralRoll_1() As String
            Get
                If Me.IsElectoralRoll_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient2.ElectoralRoll_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.ElectoralRoll_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ElectoralRoll_2() As String
            Get
                If Me.IsElectoralRoll_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient2.ElectoralRoll_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.ElectoralRoll_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmployerStartDate_1() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClient2.EmployerStartDate_1Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployerStartDate_1' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.EmployerStartDate_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmployerStartDate_2() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClient2.EmployerStartDate_2Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployerStartDate_2' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.EmployerStartDate_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmployedBasis_1() As String
            Get
                If Me.IsEmployedBasis_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient2.EmployedBasis_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.EmployedBasis_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmployedBasis_2() As String
            Get
                If Me.IsEmployedBasis_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient2.EmployedBasis_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.EmployedBasis_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmployedProbation_1() As String
            Get
                If Me.IsEmployedProbation_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient2.EmployedProbation_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.EmployedProbation_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmployedProbation_2() As String
            Get
                If Me.IsEmployedProbation_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient2.EmployedProbation_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.EmployedProbation_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RetirementAge1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.RetirementAge1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RetirementAge1' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.RetirementAge1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RetirementAge2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient2.RetirementAge2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RetirementAge2' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.RetirementAge2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PreviousOccupation_1() As String
            Get
                If Me.IsPreviousOccupation_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient2.PreviousOccupation_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.PreviousOccupation_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PreviousOccupation_2() As String
            Get
                If Me.IsPreviousOccupation_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient2.PreviousOccupation_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.PreviousOccupation_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PreviousEmployerName_1() As String
            Get
                If Me.IsPreviousEmployerName_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient2.PreviousEmployerName_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.PreviousEmployerName_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PreviousEmployerName_2() As String
            Get
                If Me.IsPreviousEmployerName_2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient2.PreviousEmployerName_2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.PreviousEmployerName_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PreviousEmployerStartDate_1() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClient2.PreviousEmployerStartDate_1Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PreviousEmployerStartDate_1' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.PreviousEmployerStartDate_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PreviousEmployerStartDate_2() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClient2.PreviousEmployerStartDate_2Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PreviousEmployerStartDate_2' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.PreviousEmployerStartDate_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PreviousEmployerEndDate_1() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClient2.PreviousEmployerEndDate_1Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PreviousEmployerEndDate_1' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.PreviousEmployerEndDate_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PreviousEmployerEndDate_2() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClient2.PreviousEmployerEndDate_2Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PreviousEmployerEndDate_2' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.PreviousEmployerEndDate_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RentFeq_1() As String
            Get
                If Me.IsRentFeq_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient2.RentFeq_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient2.RentFeq_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PresentAddress_DateMoved_1() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClient2.PresentAddress_DateMoved_1Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PresentAddress_DateMoved_1' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.PresentAddress_DateMoved_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PresentAddress_DateMoved_2() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClient2.PresentAddress_DateMoved_2Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PresentAddress_DateMoved_2' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.PresentAddress_DateMoved_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Employed_ContractEnds_1() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClient2.Employed_ContractEnds_1Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Employed_ContractEnds_1' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.Employed_ContractEnds_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Employed_ContractEnds_2() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClient2.Employed_ContractEnds_2Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Employed_ContractEnds_2' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.Employed_ContractEnds_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContactAdded() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClient2.ContactAddedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContactAdded' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.ContactAddedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SourceSelect() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClient2.SourceSelectColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SourceSelect' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.SourceSelectColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AppCompleted() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClient2.AppCompletedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AppCompleted' in table 'Client2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient2.AppCompletedColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
