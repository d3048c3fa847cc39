Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ClientRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHealthDetailsNull()
            Me(Me.tableClient.HealthDetailsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSmokerDetailsNull() As Boolean
            Return Me.IsNull(Me.tableClient.SmokerDetailsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSmokerDetailsNull()
            Me(Me.tableClient.SmokerDetailsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPassport_Number_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.Passport_Number_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPassport_Number_1Null()
            Me(Me.tableClient.Passport_Number_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPassport_Number_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.Passport_Number_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPassport_Number_2Null()
            Me(Me.tableClient.Passport_Number_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOccupation_1_CodeNull() As Boolean
            Return Me.IsNull(Me.tableClient.Occupation_1_CodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOccupation_1_CodeNull()
            Me(Me.tableClient.Occupation_1_CodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOccupation_1_ClassNull() As Boolean
            Return Me.IsNull(Me.tableClient.Occupation_1_ClassColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOccupation_1_ClassNull()
            Me(Me.tableClient.Occupation_1_ClassColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOccupation_2_CodeNull() As Boolean
            Return Me.IsNull(Me.tableClient.Occupation_2_CodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOccupation_2_CodeNull()
            Me(Me.tableClient.Occupation_2_CodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOccupation_2_ClassNull() As Boolean
            Return Me.IsNull(Me.tableClient.Occupation_2_ClassColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOccupation_2_ClassNull()
            Me(Me.tableClient.Occupation_2_ClassColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUKRights_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.UKRights_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUKRights_1Null()
            Me(Me.tableClient.UKRights_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUKRights_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.UKRights_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUKRights_2Null()
            Me(Me.tableClient.UKRights_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVisaMonths_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.VisaMonths_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVisaMonths_1Null()
            Me(Me.tableClient.VisaMonths_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVisaMonths_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.VisaMonths_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVisaMonths_2Null()
            Me(Me.tableClient.VisaMonths_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExternalSubmissionRefNull() As Boolean
            Return Me.IsNull(Me.tableClient.ExternalSubmissionRefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExternalSubmissionRefNull()
            Me(Me.tableClient.ExternalSubmissionRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCurrentSalesInfoUIDNull() As Boolean
            Return Me.IsNull(Me.tableClient.CurrentSalesInfoUIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCurrentSalesInfoUIDNull()
            Me(Me.tableClient.CurrentSalesInfoUIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIsProspectNull() As Boolean
            Return Me.IsNull(Me.tableClient.IsProspectColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsProspectNull()
            Me(Me.tableClient.IsProspectColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDoctorTel1Null() As Boolean
            Return Me.IsNull(Me.tableClient.DoctorTel1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDoctorTel1Null()
            Me(Me.tableClient.DoctorTel1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDoctorTel2Null() As Boolean
            Return Me.IsNull(Me.tableClient.DoctorTel2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDoctorTel2Null()
            Me(Me.tableClient.DoctorTel2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAllow_Contact_Via_Email_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.Allow_Contact_Via_Email_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAllow_Contact_Via_Email_1Null()
            Me(Me.tableClient.Allow_Contact_Via_Email_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAllow_Contact_Via_Email_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.Allow_Contact_Via_Email_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAllow_Contact_Via_Email_2Null()
            Me(Me.tableClient.Allow_Contact_Via_Email_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAllow_Contact_Via_Mail_1Null() As Boolean
            Return Me.IsNull(Me.tableClient.Allow_Contact_Via_Mail_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAllow_Contact_Via_Mail_1Null()
            Me(Me.tableClient.Allow_Contact_Via_Mail_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAllow_Contact_Via_Mail_2Null() As Boolean
            Return Me.IsNull(Me.tableClient.Allow_Contact_Via_Mail_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAllow_Contact_Via_Mail_2Null()
            Me(Me.tableClient.Allow_Contact_Via_Mail_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBranchCodeNull() As Boolean
            Return Me.IsNull(Me.tableClient.BranchCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBranchCodeNull()
            Me(Me.tableClient.BranchCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStaffCaseNull() As Boolean
            Return Me.IsNull(Me.tableClient.StaffCaseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStaffCaseNull()
            Me(Me.tableClient.StaffCaseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNegotiatorNull() As Boolean
            Return Me.IsNull(Me.tableClient.NegotiatorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNegotiatorNull()
            Me(Me.tableClient.NegotiatorColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class HistoryRow
        Inherits Global.System.Data.DataRow
        
        Private tableHistory As HistoryDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableHistory = CType(Me.Table,HistoryDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientRef() As String
            Get
                Return CType(Me(Me.tableHistory.ClientRefColumn),String)
            End Get
            Set
                Me(Me.tableHistory.ClientRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UID() As String
            Get
                Return CType(Me(Me.tableHistory.UIDColumn),String)
            End Get
            Set
                Me(Me.tableHistory.UIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableHistory.Created_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_Date' in table 'History' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHistory.Created_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableHistory.Created_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_By' in table 'History' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHistory.Created_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableHistory.Last_Modified_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_Date' in table 'History' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHistory.Last_Modified_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableHistory.Last_Modified_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_By' in table 'History' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHistory.Last_Modified_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property History_Text() As String
            Get
                Try 
                    Return CType(Me(Me.tableHistory.History_TextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'History_Text' in table 'History' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHistory.History_TextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property History_Type() As Short
            Get
                Try 
                    Return CType(Me(Me.tableHistory.History_TypeColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'History_Type' in table 'History' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHistory.History_TypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Prev_Pipeline() As String
            Get
                Try 
                    Return CType(Me(Me.tableHistory.Prev_PipelineColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Prev_Pipeline' in table 'History' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHistory.Prev_PipelineColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property New_Pipeline() As String
            Get
                Try 
                    Return CType(Me(Me.tableHistory.New_PipelineColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'New_Pipeline' in table 'History' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHistory.New_PipelineColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_DateNull() As Boolean
            Return Me.IsNull(Me.tableHistory.Created_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_DateNull()
            Me(Me.tableHistory.Created_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_ByNull() As Boolean
            Return Me.IsNull(Me.tableHistory.Created_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_ByNull()
            Me(Me.tableHistory.Created_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_DateNull() As Boolean
            Return Me.IsNull(Me.tableHistory.Last_Modified_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_DateNull()
            Me(Me.tableHistory.Last_Modified_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_ByNull() As Boolean
            Return Me.IsNull(Me.tableHistory.Last_Modified_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_ByNull()
            Me(Me.tableHistory.Last_Modified_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHistory_TextNull() As Boolean
            Return Me.IsNull(Me.tableHistory.History_TextColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHistory_TextNull()
            Me(Me.tableHistory.History_TextColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHistory_TypeNull() As Boolean
            Return Me.IsNull(Me.tableHistory.History_TypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHistory_TypeNull()
            Me(Me.tableHistory.History_TypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPrev_PipelineNull() As Boolean
            Return Me.IsNull(Me.tableHistory.Prev_PipelineColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPrev_PipelineNull()
            Me(Me.tableHistory.Prev_PipelineColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNew_PipelineNull() As Boolean
            Return Me.IsNull(Me.tableHistory.New_PipelineColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNew_PipelineNull()
            Me(Me.tableHistory.New_PipelineColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class InsuranceDetailsRow
        Inherits Global.System.Data.DataRow
        
        Private tableInsuranceDetails As InsuranceDetailsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableInsuranceDetails = CType(Me.Table,InsuranceDetailsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientRef() As String
            Get
                Return CType(Me(Me.tableInsuranceDetails.ClientRefColumn),String)
            End Get
            Set
                Me(Me.tableInsuranceDetails.ClientRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As String
            Get
                Return CType(Me(Me.tableInsuranceDetails.IDColumn),String)
            End Get
            Set
                Me(Me.tableInsuranceDetails.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Payable_First_Second_Death() As String
            Get
                If Me.IsPayable_First_Second_DeathNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableInsuranceDetails.Payable_First_Second_DeathColumn),String)
                End If
            End Get
            Set
                Me(Me.tableInsuranceDetails.Payable_First_Second_DeathColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Term() As Single
            Get
                Try 
                    Return CType(Me(Me.tableInsuranceDetails.TermColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Term' in table 'InsuranceDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInsuranceDetails.TermColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SumAssured() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInsuranceDetails.SumAssuredColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SumAssured' in table 'InsuranceDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInsuranceDetails.SumAssuredColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BuildingsCover() As Boolean
            Get
                If Me.IsBuildingsCoverNull Then
                    Return False
                Else
                    Return CType(Me(Me.tableInsuranceDetails.BuildingsCoverColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tableInsuranceDetails.BuildingsCoverColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BuildingsRebuildCost() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInsuranceDetails.BuildingsRebuildCostColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BuildingsRebuildCost' in table 'InsuranceDetails' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableInsuranceDetails.BuildingsRebuildCostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BuildingsAcD() As Boolean
            Get
                If Me.IsBuildingsAcDNull Then
                    Return False
                Else
                    Return CType(Me(Me.tableInsuranceDetails.BuildingsAcDColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tableInsuranceDetails.BuildingsAcDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContentsCover() As Boolean
            Get
                If Me.IsContentsCoverNull Then
                    Return False
                Else
                    Return CType(Me(Me.tableInsuranceDetails.ContentsCoverColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tableInsuranceDetails.ContentsCoverColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContentsValue() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInsuranceDetails.ContentsValueColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContentsValue' in table 'InsuranceDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInsuranceDetails.ContentsValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContentsAcD() As Boolean
            Get
                If Me.IsContentsAcDNull Then
                    Return False
                Else
                    Return CType(Me(Me.tableInsuranceDetails.ContentsAcDColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tableInsuranceDetails.ContentsAcDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UID() As String
            Get
                Try 
                    Return CType(Me(Me.tableInsuranceDetails.UIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UID' in table 'InsuranceDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInsuranceDetails.UIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableInsuranceDetails.Created_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_Date' in table 'InsuranceDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInsuranceDetails.Created_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableInsuranceDetails.Created_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_By' in table 'InsuranceDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInsuranceDetails.Created_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableInsuranceDetails.Last_Modified_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_Date' in table 'InsuranceDetails' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableInsuranceDetails.Last_Modified_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableInsuranceDetails.Last_Modified_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_By' in table 'InsuranceDetails' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableInsuranceDetails.Last_Modified_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address_Line1() As String
            Get
                If Me.IsAddress_Line1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableInsuranceDetails.Address_Line1Column),String)
                End If
            End Get
            Set
                Me(Me.tableInsuranceDetails.Address_Line1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address_Line2() As String
            Get
                If Me.IsAddress_Line2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableInsuranceDetails.Address_Line2Column),String)
                End If
            End Get
            Set
                Me(Me.tableInsuranceDetails.Address_Line2Column) = value
            End Set
        End Property
        
    End Class
    
End Class
