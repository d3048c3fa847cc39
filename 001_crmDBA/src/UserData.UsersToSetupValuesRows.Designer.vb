Option Strict Off
Option Explicit On

Partial Public Class UserData
    Inherits Global.System.Data.DataSet
    
    Partial Public Class UsersRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetView_OwnWorkOnlyNull()
            Me(Me.tableUsers.View_OwnWorkOnlyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsView_BranchWorkOnlyNull() As Boolean
            Return Me.IsNull(Me.tableUsers.View_BranchWorkOnlyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetView_BranchWorkOnlyNull()
            Me(Me.tableUsers.View_BranchWorkOnlyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDelete_DataNull() As Boolean
            Return Me.IsNull(Me.tableUsers.Delete_DataColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDelete_DataNull()
            Me(Me.tableUsers.Delete_DataColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUIDNull() As Boolean
            Return Me.IsNull(Me.tableUsers.UIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUIDNull()
            Me(Me.tableUsers.UIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_DateNull() As Boolean
            Return Me.IsNull(Me.tableUsers.Created_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_DateNull()
            Me(Me.tableUsers.Created_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_ByNull() As Boolean
            Return Me.IsNull(Me.tableUsers.Created_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_ByNull()
            Me(Me.tableUsers.Created_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_DateNull() As Boolean
            Return Me.IsNull(Me.tableUsers.Last_Modified_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_DateNull()
            Me(Me.tableUsers.Last_Modified_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_ByNull() As Boolean
            Return Me.IsNull(Me.tableUsers.Last_Modified_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_ByNull()
            Me(Me.tableUsers.Last_Modified_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLastAuditNull() As Boolean
            Return Me.IsNull(Me.tableUsers.LastAuditColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLastAuditNull()
            Me(Me.tableUsers.LastAuditColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAdvisor_LevelNull() As Boolean
            Return Me.IsNull(Me.tableUsers.Advisor_LevelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAdvisor_LevelNull()
            Me(Me.tableUsers.Advisor_LevelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsActivitiesNull() As Boolean
            Return Me.IsNull(Me.tableUsers.ActivitiesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetActivitiesNull()
            Me(Me.tableUsers.ActivitiesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSupervisorRiskWeightNull() As Boolean
            Return Me.IsNull(Me.tableUsers.SupervisorRiskWeightColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSupervisorRiskWeightNull()
            Me(Me.tableUsers.SupervisorRiskWeightColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSupervision_TypesNull() As Boolean
            Return Me.IsNull(Me.tableUsers.Supervision_TypesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSupervision_TypesNull()
            Me(Me.tableUsers.Supervision_TypesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAdministratorRefNull() As Boolean
            Return Me.IsNull(Me.tableUsers.AdministratorRefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAdministratorRefNull()
            Me(Me.tableUsers.AdministratorRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompliance_OfficerRefNull() As Boolean
            Return Me.IsNull(Me.tableUsers.Compliance_OfficerRefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompliance_OfficerRefNull()
            Me(Me.tableUsers.Compliance_OfficerRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsView_ClosedClientsNull() As Boolean
            Return Me.IsNull(Me.tableUsers.View_ClosedClientsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetView_ClosedClientsNull()
            Me(Me.tableUsers.View_ClosedClientsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMortCheckPercentNull() As Boolean
            Return Me.IsNull(Me.tableUsers.MortCheckPercentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMortCheckPercentNull()
            Me(Me.tableUsers.MortCheckPercentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMortCheckNextNull() As Boolean
            Return Me.IsNull(Me.tableUsers.MortCheckNextColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMortCheckNextNull()
            Me(Me.tableUsers.MortCheckNextColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCanAssignIntroducerNull() As Boolean
            Return Me.IsNull(Me.tableUsers.CanAssignIntroducerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCanAssignIntroducerNull()
            Me(Me.tableUsers.CanAssignIntroducerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCanUserEditProductDetailsAfterApplicationDateEnteredNull() As Boolean
            Return Me.IsNull(Me.tableUsers.CanUserEditProductDetailsAfterApplicationDateEnteredColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCanUserEditProductDetailsAfterApplicationDateEnteredNull()
            Me(Me.tableUsers.CanUserEditProductDetailsAfterApplicationDateEnteredColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNationalInsuranceNumberNull() As Boolean
            Return Me.IsNull(Me.tableUsers.NationalInsuranceNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNationalInsuranceNumberNull()
            Me(Me.tableUsers.NationalInsuranceNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPrimary_RoleNull() As Boolean
            Return Me.IsNull(Me.tableUsers.Primary_RoleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPrimary_RoleNull()
            Me(Me.tableUsers.Primary_RoleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsisSystemAdministratorNull() As Boolean
            Return Me.IsNull(Me.tableUsers.isSystemAdministratorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetisSystemAdministratorNull()
            Me(Me.tableUsers.isSystemAdministratorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsisComplianceOfficerNull() As Boolean
            Return Me.IsNull(Me.tableUsers.isComplianceOfficerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetisComplianceOfficerNull()
            Me(Me.tableUsers.isComplianceOfficerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscanEditNetworkControlTemplatesNull() As Boolean
            Return Me.IsNull(Me.tableUsers.canEditNetworkControlTemplatesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcanEditNetworkControlTemplatesNull()
            Me(Me.tableUsers.canEditNetworkControlTemplatesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsViewable_by_listNull() As Boolean
            Return Me.IsNull(Me.tableUsers.Viewable_by_listColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetViewable_by_listNull()
            Me(Me.tableUsers.Viewable_by_listColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReadOnly_Access_To_Client_DataNull() As Boolean
            Return Me.IsNull(Me.tableUsers.ReadOnly_Access_To_Client_DataColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReadOnly_Access_To_Client_DataNull()
            Me(Me.tableUsers.ReadOnly_Access_To_Client_DataColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ishas_Template_ControlNull() As Boolean
            Return Me.IsNull(Me.tableUsers.has_Template_ControlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Sethas_Template_ControlNull()
            Me(Me.tableUsers.has_Template_ControlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCanEditContactsAfterCreationNull() As Boolean
            Return Me.IsNull(Me.tableUsers.CanEditContactsAfterCreationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCanEditContactsAfterCreationNull()
            Me(Me.tableUsers.CanEditContactsAfterCreationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCanEditCaseAccountsNull() As Boolean
            Return Me.IsNull(Me.tableUsers.CanEditCaseAccountsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCanEditCaseAccountsNull()
            Me(Me.tableUsers.CanEditCaseAccountsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCanReassignWorkNull() As Boolean
            Return Me.IsNull(Me.tableUsers.CanReassignWorkColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCanReassignWorkNull()
            Me(Me.tableUsers.CanReassignWorkColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCanAttachDocsWhenReadOnlyNull() As Boolean
            Return Me.IsNull(Me.tableUsers.CanAttachDocsWhenReadOnlyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCanAttachDocsWhenReadOnlyNull()
            Me(Me.tableUsers.CanAttachDocsWhenReadOnlyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCommission_SplitFlatFeeNull() As Boolean
            Return Me.IsNull(Me.tableUsers.Commission_SplitFlatFeeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCommission_SplitFlatFeeNull()
            Me(Me.tableUsers.Commission_SplitFlatFeeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCommission_SplitBasisNull() As Boolean
            Return Me.IsNull(Me.tableUsers.Commission_SplitBasisColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCommission_SplitBasisNull()
            Me(Me.tableUsers.Commission_SplitBasisColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCanViewAdHocReportsNull() As Boolean
            Return Me.IsNull(Me.tableUsers.CanViewAdHocReportsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCanViewAdHocReportsNull()
            Me(Me.tableUsers.CanViewAdHocReportsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCanViewReportsNull() As Boolean
            Return Me.IsNull(Me.tableUsers.CanViewReportsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCanViewReportsNull()
            Me(Me.tableUsers.CanViewReportsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBranchCodeNull() As Boolean
            Return Me.IsNull(Me.tableUsers.BranchCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBranchCodeNull()
            Me(Me.tableUsers.BranchCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Overrides Function ToString() As String
            Dim str As New system.text.StringBuilder
            If Not(Me.IsTitleNull) Then
                str.Append(Title).Append(" ")
            End If
            If Not(Me.IsFirstnameNull) Then
                str.Append(Firstname).Append(" ")
            End If
            If Not(Me.IsSurnameNull) Then
                str.Append(Surname)
            ElseIf str.Length > 0 Then
                str.Remove(str.Length - 1, 1)
            End If
            Return str.ToString
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class StatusFlagRow
        Inherits Global.System.Data.DataRow
        
        Private tableStatusFlag As StatusFlagDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableStatusFlag = CType(Me.Table,StatusFlagDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UID As String
            Get
                Try 
                    Return CType(Me(Me.tableStatusFlag.UIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UID' in table 'StatusFlag' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStatusFlag.UIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_Date As Date
            Get
                Try 
                    Return CType(Me(Me.tableStatusFlag.Last_Modified_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_Date' in table 'StatusFlag' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStatusFlag.Last_Modified_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_By As String
            Get
                Try 
                    Return CType(Me(Me.tableStatusFlag.Last_Modified_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_By' in table 'StatusFlag' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStatusFlag.Last_Modified_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_Date As Date
            Get
                Try 
                    Return CType(Me(Me.tableStatusFlag.Created_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_Date' in table 'StatusFlag' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStatusFlag.Created_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_By As String
            Get
                Try 
                    Return CType(Me(Me.tableStatusFlag.Created_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_By' in table 'StatusFlag' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStatusFlag.Created_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OptionText As String
            Get
                If Me.IsOptionTextNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableStatusFlag.OptionTextColumn),String)
                End If
            End Get
            Set
                Me(Me.tableStatusFlag.OptionTextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NotifyUserRef As String
            Get
                If Me.IsNotifyUserRefNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableStatusFlag.NotifyUserRefColumn),String)
                End If
            End Get
            Set
                Me(Me.tableStatusFlag.NotifyUserRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DisplayColour As String
            Get
                If Me.IsDisplayColourNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableStatusFlag.DisplayColourColumn),String)
                End If
            End Get
            Set
                Me(Me.tableStatusFlag.DisplayColourColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ConfirmMsg As String
            Get
                If Me.IsConfirmMsgNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableStatusFlag.ConfirmMsgColumn),String)
                End If
            End Get
            Set
                Me(Me.tableStatusFlag.ConfirmMsgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValidateProduct As Boolean
            Get
                If Me.IsValidateProductNull Then
                    Return false
                Else
                    Return CType(Me(Me.tableStatusFlag.ValidateProductColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tableStatusFlag.ValidateProductColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUIDNull() As Boolean
            Return Me.IsNull(Me.tableStatusFlag.UIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUIDNull()
            Me(Me.tableStatusFlag.UIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_DateNull() As Boolean
            Return Me.IsNull(Me.tableStatusFlag.Last_Modified_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_DateNull()
            Me(Me.tableStatusFlag.Last_Modified_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_ByNull() As Boolean
            Return Me.IsNull(Me.tableStatusFlag.Last_Modified_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_ByNull()
            Me(Me.tableStatusFlag.Last_Modified_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_DateNull() As Boolean
            Return Me.IsNull(Me.tableStatusFlag.Created_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_DateNull()
            Me(Me.tableStatusFlag.Created_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_ByNull() As Boolean
            Return Me.IsNull(Me.tableStatusFlag.Created_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_ByNull()
            Me(Me.tableStatusFlag.Created_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOptionTextNull() As Boolean
            Return Me.IsNull(Me.tableStatusFlag.OptionTextColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOptionTextNull()
            Me(Me.tableStatusFlag.OptionTextColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNotifyUserRefNull() As Boolean
            Return Me.IsNull(Me.tableStatusFlag.NotifyUserRefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNotifyUserRefNull()
            Me(Me.tableStatusFlag.NotifyUserRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDisplayColourNull() As Boolean
            Return Me.IsNull(Me.tableStatusFlag.DisplayColourColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDisplayColourNull()
            Me(Me.tableStatusFlag.DisplayColourColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsConfirmMsgNull() As Boolean
            Return Me.IsNull(Me.tableStatusFlag.ConfirmMsgColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetConfirmMsgNull()
            Me(Me.tableStatusFlag.ConfirmMsgColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValidateProductNull() As Boolean
            Return Me.IsNull(Me.tableStatusFlag.ValidateProductColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValidateProductNull()
            Me(Me.tableStatusFlag.ValidateProductColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class SetupValuesRow
        Inherits Global.System.Data.DataRow
        
        Private tableSetupValues As SetupValuesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSetupValues = CType(Me.Table,SetupValuesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UID As String
            Get
                Return CType(Me(Me.tableSetupValues.UIDColumn),String)
            End Get
            Set
                Me(Me.tableSetupValues.UIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FieldName As String
            Get
                Return CType(Me(Me.tableSetupValues.FieldNameColumn),String)
            End Get
            Set
                Me(Me.tableSetupValues.FieldNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FieldValue As String
            Get
                If Me.IsFieldValueNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableSetupValues.FieldValueColumn),String)
                End If
            End Get
            Set
                Me(Me.tableSetupValues.FieldValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_Date As Date
            Get
                Try 
                    Return CType(Me(Me.tableSetupValues.Last_Modified_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_Date' in table 'SetupValues' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSetupValues.Last_Modified_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_By As String
            Get
                Try 
                    Return CType(Me(Me.tableSetupValues.Last_Modified_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_By' in table 'SetupValues' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSetupValues.Last_Modified_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_Date As Date
            Get
                Try 
                    Return CType(Me(Me.tableSetupValues.Created_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_Date' in table 'SetupValues' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSetupValues.Created_DateColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
