Option Strict Off
Option Explicit On

Partial Public Class UserData
    Inherits Global.System.Data.DataSet
    
    Partial Public Class UsersRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastAudit() As Date
            Get
                Try 
                    Return CType(Me(Me.tableUsers.LastAuditColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastAudit' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.LastAuditColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Advisor_Level() As String
            Get
                If Me.IsAdvisor_LevelNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableUsers.Advisor_LevelColumn),String)
                End If
            End Get
            Set
                Me(Me.tableUsers.Advisor_LevelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Activities() As String
            Get
                If Me.IsActivitiesNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableUsers.ActivitiesColumn),String)
                End If
            End Get
            Set
                Me(Me.tableUsers.ActivitiesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SupervisorRiskWeight() As Long
            Get
                If Me.IsSupervisorRiskWeightNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tableUsers.SupervisorRiskWeightColumn),Long)
                End If
            End Get
            Set
                Me(Me.tableUsers.SupervisorRiskWeightColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Supervision_Types() As String
            Get
                If Me.IsSupervision_TypesNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableUsers.Supervision_TypesColumn),String)
                End If
            End Get
            Set
                Me(Me.tableUsers.Supervision_TypesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AdministratorRef() As String
            Get
                If Me.IsAdministratorRefNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableUsers.AdministratorRefColumn),String)
                End If
            End Get
            Set
                Me(Me.tableUsers.AdministratorRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Compliance_OfficerRef() As String
            Get
                If Me.IsCompliance_OfficerRefNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableUsers.Compliance_OfficerRefColumn),String)
                End If
            End Get
            Set
                Me(Me.tableUsers.Compliance_OfficerRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property View_ClosedClients() As Boolean
            Get
                If Me.IsView_ClosedClientsNull Then
                    Return False
                Else
                    Return CType(Me(Me.tableUsers.View_ClosedClientsColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tableUsers.View_ClosedClientsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MortCheckPercent() As Long
            Get
                If Me.IsMortCheckPercentNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tableUsers.MortCheckPercentColumn),Long)
                End If
            End Get
            Set
                Me(Me.tableUsers.MortCheckPercentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MortCheckNext() As Long
            Get
                If Me.IsMortCheckNextNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tableUsers.MortCheckNextColumn),Long)
                End If
            End Get
            Set
                Me(Me.tableUsers.MortCheckNextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CanAssignIntroducer() As Boolean
            Get
                If Me.IsCanAssignIntroducerNull Then
                    Return False
                Else
                    Return CType(Me(Me.tableUsers.CanAssignIntroducerColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tableUsers.CanAssignIntroducerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CanUserEditProductDetailsAfterApplicationDateEntered() As Boolean
            Get
                If Me.IsCanUserEditProductDetailsAfterApplicationDateEnteredNull Then
                    Return False
                Else
                    Return CType(Me(Me.tableUsers.CanUserEditProductDetailsAfterApplicationDateEnteredColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tableUsers.CanUserEditProductDetailsAfterApplicationDateEnteredColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NationalInsuranceNumber() As String
            Get
                If Me.IsNationalInsuranceNumberNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableUsers.NationalInsuranceNumberColumn),String)
                End If
            End Get
            Set
                Me(Me.tableUsers.NationalInsuranceNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Primary_Role() As String
            Get
                If Me.IsPrimary_RoleNull Then
                    Return Nothing
                Else
                    Return CType(Me(Me.tableUsers.Primary_RoleColumn),String)
                End If
            End Get
            Set
                Me(Me.tableUsers.Primary_RoleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property isSystemAdministrator() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableUsers.isSystemAdministratorColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'isSystemAdministrator' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.isSystemAdministratorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property isComplianceOfficer() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableUsers.isComplianceOfficerColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'isComplianceOfficer' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.isComplianceOfficerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property canEditNetworkControlTemplates() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableUsers.canEditNetworkControlTemplatesColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'canEditNetworkControlTemplates' in table 'Users' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.canEditNetworkControlTemplatesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Viewable_by_list() As String
            Get
                If Me.IsViewable_by_listNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableUsers.Viewable_by_listColumn),String)
                End If
            End Get
            Set
                Me(Me.tableUsers.Viewable_by_listColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReadOnly_Access_To_Client_Data() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableUsers.ReadOnly_Access_To_Client_DataColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReadOnly_Access_To_Client_Data' in table 'Users' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.ReadOnly_Access_To_Client_DataColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property has_Template_Control() As String
            Get
                Try 
                    Return CType(Me(Me.tableUsers.has_Template_ControlColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'has_Template_Control' in table 'Users' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.has_Template_ControlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CanEditContactsAfterCreation() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableUsers.CanEditContactsAfterCreationColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CanEditContactsAfterCreation' in table 'Users' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.CanEditContactsAfterCreationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CanEditCaseAccounts() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableUsers.CanEditCaseAccountsColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CanEditCaseAccounts' in table 'Users' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.CanEditCaseAccountsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CanReassignWork() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableUsers.CanReassignWorkColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CanReassignWork' in table 'Users' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.CanReassignWorkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property isUserLockedOut() As Boolean
            Get
                Return CType(Me(Me.tableUsers.isUserLockedOutColumn),Boolean)
            End Get
            Set
                Me(Me.tableUsers.isUserLockedOutColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Password_Counter() As Integer
            Get
                Return CType(Me(Me.tableUsers.Password_CounterColumn),Integer)
            End Get
            Set
                Me(Me.tableUsers.Password_CounterColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CanAttachDocsWhenReadOnly() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableUsers.CanAttachDocsWhenReadOnlyColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CanAttachDocsWhenReadOnly' in table 'Users' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.CanAttachDocsWhenReadOnlyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Commission_SplitFlatFee() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableUsers.Commission_SplitFlatFeeColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Commission_SplitFlatFee' in table 'Users' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.Commission_SplitFlatFeeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Commission_SplitBasis() As String
            Get
                If Me.IsCommission_SplitBasisNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableUsers.Commission_SplitBasisColumn),String)
                End If
            End Get
            Set
                Me(Me.tableUsers.Commission_SplitBasisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CanViewAdHocReports() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableUsers.CanViewAdHocReportsColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CanViewAdHocReports' in table 'Users' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.CanViewAdHocReportsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CanViewReports() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableUsers.CanViewReportsColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CanViewReports' in table 'Users' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.CanViewReportsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BranchCode() As String
            Get
                If Me.IsBranchCodeNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableUsers.BranchCodeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableUsers.BranchCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUser_NameNull() As Boolean
            Return Me.IsNull(Me.tableUsers.User_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUser_NameNull()
            Me(Me.tableUsers.User_NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEYP_PasswordNull() As Boolean
            Return Me.IsNull(Me.tableUsers.EYP_PasswordColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEYP_PasswordNull()
            Me(Me.tableUsers.EYP_PasswordColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTitleNull() As Boolean
            Return Me.IsNull(Me.tableUsers.TitleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTitleNull()
            Me(Me.tableUsers.TitleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInitialNull() As Boolean
            Return Me.IsNull(Me.tableUsers.InitialColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInitialNull()
            Me(Me.tableUsers.InitialColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSurnameNull() As Boolean
            Return Me.IsNull(Me.tableUsers.SurnameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSurnameNull()
            Me(Me.tableUsers.SurnameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFirstnameNull() As Boolean
            Return Me.IsNull(Me.tableUsers.FirstnameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFirstnameNull()
            Me(Me.tableUsers.FirstnameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHourly_ChargeNull() As Boolean
            Return Me.IsNull(Me.tableUsers.Hourly_ChargeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHourly_ChargeNull()
            Me(Me.tableUsers.Hourly_ChargeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJob_TitleNull() As Boolean
            Return Me.IsNull(Me.tableUsers.Job_TitleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJob_TitleNull()
            Me(Me.tableUsers.Job_TitleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTeamNull() As Boolean
            Return Me.IsNull(Me.tableUsers.TeamColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTeamNull()
            Me(Me.tableUsers.TeamColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBranchNull() As Boolean
            Return Me.IsNull(Me.tableUsers.BranchColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBranchNull()
            Me(Me.tableUsers.BranchColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_RegionNull() As Boolean
            Return Me.IsNull(Me.tableUsers.RegionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_RegionNull()
            Me(Me.tableUsers.RegionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompany_NameNull() As Boolean
            Return Me.IsNull(Me.tableUsers.Company_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompany_NameNull()
            Me(Me.tableUsers.Company_NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddress_Line1Null() As Boolean
            Return Me.IsNull(Me.tableUsers.Address_Line1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddress_Line1Null()
            Me(Me.tableUsers.Address_Line1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddress_Line2Null() As Boolean
            Return Me.IsNull(Me.tableUsers.Address_Line2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddress_Line2Null()
            Me(Me.tableUsers.Address_Line2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddress_Line3Null() As Boolean
            Return Me.IsNull(Me.tableUsers.Address_Line3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddress_Line3Null()
            Me(Me.tableUsers.Address_Line3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddress_Line4Null() As Boolean
            Return Me.IsNull(Me.tableUsers.Address_Line4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddress_Line4Null()
            Me(Me.tableUsers.Address_Line4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPost_CodeNull() As Boolean
            Return Me.IsNull(Me.tableUsers.Post_CodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPost_CodeNull()
            Me(Me.tableUsers.Post_CodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFaxNull() As Boolean
            Return Me.IsNull(Me.tableUsers.FaxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFaxNull()
            Me(Me.tableUsers.FaxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tableUsers.EmailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmailNull()
            Me(Me.tableUsers.EmailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWork_TelNull() As Boolean
            Return Me.IsNull(Me.tableUsers.Work_TelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWork_TelNull()
            Me(Me.tableUsers.Work_TelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMobile_TelNull() As Boolean
            Return Me.IsNull(Me.tableUsers.Mobile_TelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMobile_TelNull()
            Me(Me.tableUsers.Mobile_TelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDisable_LoginNull() As Boolean
            Return Me.IsNull(Me.tableUsers.Disable_LoginColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDisable_LoginNull()
            Me(Me.tableUsers.Disable_LoginColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStart_DateNull() As Boolean
            Return Me.IsNull(Me.tableUsers.Start_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStart_DateNull()
            Me(Me.tableUsers.Start_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLeaving_DateNull() As Boolean
            Return Me.IsNull(Me.tableUsers.Leaving_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLeaving_DateNull()
            Me(Me.tableUsers.Leaving_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAdvisorNull() As Boolean
            Return Me.IsNull(Me.tableUsers.AdvisorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAdvisorNull()
            Me(Me.tableUsers.AdvisorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAdvisor_NotesNull() As Boolean
            Return Me.IsNull(Me.tableUsers.Advisor_NotesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAdvisor_NotesNull()
            Me(Me.tableUsers.Advisor_NotesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAdvisor_SupervisorNull() As Boolean
            Return Me.IsNull(Me.tableUsers.Advisor_SupervisorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAdvisor_SupervisorNull()
            Me(Me.tableUsers.Advisor_SupervisorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAdvisor_TargetNull() As Boolean
            Return Me.IsNull(Me.tableUsers.Advisor_TargetColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAdvisor_TargetNull()
            Me(Me.tableUsers.Advisor_TargetColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCommission_SplitNull() As Boolean
            Return Me.IsNull(Me.tableUsers.Commission_SplitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCommission_SplitNull()
            Me(Me.tableUsers.Commission_SplitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableUsers.NotesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNotesNull()
            Me(Me.tableUsers.NotesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEdit_SettingsNull() As Boolean
            Return Me.IsNull(Me.tableUsers.Edit_SettingsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEdit_SettingsNull()
            Me(Me.tableUsers.Edit_SettingsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEdit_UsersNull() As Boolean
            Return Me.IsNull(Me.tableUsers.Edit_UsersColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEdit_UsersNull()
            Me(Me.tableUsers.Edit_UsersColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsView_ComplanceNull() As Boolean
            Return Me.IsNull(Me.tableUsers.View_ComplanceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetView_ComplanceNull()
            Me(Me.tableUsers.View_ComplanceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsView_CommissionsNull() As Boolean
            Return Me.IsNull(Me.tableUsers.View_CommissionsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetView_CommissionsNull()
            Me(Me.tableUsers.View_CommissionsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsView_OwnWorkOnlyNull() As Boolean
            Return Me.IsNull(Me.tableUsers.View_OwnWorkOnlyColumn)
        End Function
        
    End Class
    
End Class
