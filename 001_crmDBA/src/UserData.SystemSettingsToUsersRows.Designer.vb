Partial Public Class UserData
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SystemSettingsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDPAmainTextNull()
            Me(Me.tableSystemSettings.DPAmainTextColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDPAfooterTextNull() As Boolean
            Return Me.IsNull(Me.tableSystemSettings.DPAfooterTextColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDPAfooterTextNull()
            Me(Me.tableSystemSettings.DPAfooterTextColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class AdvisorTCRow
        Inherits Global.System.Data.DataRow
        
        Private tableAdvisorTC As AdvisorTCDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAdvisorTC = CType(Me.Table,AdvisorTCDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property UserRef() As String
            Get
                Return CType(Me(Me.tableAdvisorTC.UserRefColumn),String)
            End Get
            Set
                Me(Me.tableAdvisorTC.UserRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property UID() As String
            Get
                Return CType(Me(Me.tableAdvisorTC.UIDColumn),String)
            End Get
            Set
                Me(Me.tableAdvisorTC.UIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Last_Modified_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableAdvisorTC.Last_Modified_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_Date' in table 'AdvisorTC' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdvisorTC.Last_Modified_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Created_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableAdvisorTC.Created_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_Date' in table 'AdvisorTC' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdvisorTC.Created_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Event_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableAdvisorTC.Event_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Event_Date' in table 'AdvisorTC' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdvisorTC.Event_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Created_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableAdvisorTC.Created_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_By' in table 'AdvisorTC' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdvisorTC.Created_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Last_Modified_By() As String
            Get
                If Me.IsLast_Modified_ByNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableAdvisorTC.Last_Modified_ByColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAdvisorTC.Last_Modified_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Event_Type() As String
            Get
                If Me.IsEvent_TypeNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableAdvisorTC.Event_TypeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAdvisorTC.Event_TypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Notes() As String
            Get
                If Me.IsNotesNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableAdvisorTC.NotesColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAdvisorTC.NotesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CPD_hours() As Long
            Get
                If Me.IsCPD_hoursNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tableAdvisorTC.CPD_hoursColumn),Long)
                End If
            End Get
            Set
                Me(Me.tableAdvisorTC.CPD_hoursColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLast_Modified_DateNull() As Boolean
            Return Me.IsNull(Me.tableAdvisorTC.Last_Modified_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLast_Modified_DateNull()
            Me(Me.tableAdvisorTC.Last_Modified_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCreated_DateNull() As Boolean
            Return Me.IsNull(Me.tableAdvisorTC.Created_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCreated_DateNull()
            Me(Me.tableAdvisorTC.Created_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsEvent_DateNull() As Boolean
            Return Me.IsNull(Me.tableAdvisorTC.Event_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetEvent_DateNull()
            Me(Me.tableAdvisorTC.Event_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCreated_ByNull() As Boolean
            Return Me.IsNull(Me.tableAdvisorTC.Created_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCreated_ByNull()
            Me(Me.tableAdvisorTC.Created_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLast_Modified_ByNull() As Boolean
            Return Me.IsNull(Me.tableAdvisorTC.Last_Modified_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLast_Modified_ByNull()
            Me(Me.tableAdvisorTC.Last_Modified_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsEvent_TypeNull() As Boolean
            Return Me.IsNull(Me.tableAdvisorTC.Event_TypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetEvent_TypeNull()
            Me(Me.tableAdvisorTC.Event_TypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableAdvisorTC.NotesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetNotesNull()
            Me(Me.tableAdvisorTC.NotesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCPD_hoursNull() As Boolean
            Return Me.IsNull(Me.tableAdvisorTC.CPD_hoursColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCPD_hoursNull()
            Me(Me.tableAdvisorTC.CPD_hoursColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class UsersRow
        Inherits Global.System.Data.DataRow
        
        Private tableUsers As UsersDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableUsers = CType(Me.Table,UsersDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property UserRef() As String
            Get
                Return CType(Me(Me.tableUsers.UserRefColumn),String)
            End Get
            Set
                Me(Me.tableUsers.UserRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property User_Name() As String
            Get
                If Me.IsUser_NameNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableUsers.User_NameColumn),String)
                End If
            End Get
            Set
                Me(Me.tableUsers.User_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property EYP_Password() As String
            Get
                If Me.IsEYP_PasswordNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableUsers.EYP_PasswordColumn),String)
                End If
            End Get
            Set
                Me(Me.tableUsers.EYP_PasswordColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Title() As String
            Get
                If Me.IsTitleNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableUsers.TitleColumn),String)
                End If
            End Get
            Set
                Me(Me.tableUsers.TitleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Initial() As String
            Get
                If Me.IsInitialNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableUsers.InitialColumn),String)
                End If
            End Get
            Set
                Me(Me.tableUsers.InitialColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Surname() As String
            Get
                If Me.IsSurnameNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableUsers.SurnameColumn),String)
                End If
            End Get
            Set
                Me(Me.tableUsers.SurnameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Firstname() As String
            Get
                If Me.IsFirstnameNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableUsers.FirstnameColumn),String)
                End If
            End Get
            Set
                Me(Me.tableUsers.FirstnameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Hourly_Charge() As Single
            Get
                Try 
                    Return CType(Me(Me.tableUsers.Hourly_ChargeColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Hourly_Charge' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.Hourly_ChargeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Job_Title() As String
            Get
                If Me.IsJob_TitleNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableUsers.Job_TitleColumn),String)
                End If
            End Get
            Set
                Me(Me.tableUsers.Job_TitleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Team() As String
            Get
                If Me.IsTeamNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableUsers.TeamColumn),String)
                End If
            End Get
            Set
                Me(Me.tableUsers.TeamColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Branch() As String
            Get
                If Me.IsBranchNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableUsers.BranchColumn),String)
                End If
            End Get
            Set
                Me(Me.tableUsers.BranchColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property _Region() As String
            Get
                If Me.Is_RegionNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableUsers.RegionColumn),String)
                End If
            End Get
            Set
                Me(Me.tableUsers.RegionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Company_Name() As String
            Get
                If Me.IsCompany_NameNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableUsers.Company_NameColumn),String)
                End If
            End Get
            Set
                Me(Me.tableUsers.Company_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Address_Line1() As String
            Get
                If Me.IsAddress_Line1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableUsers.Address_Line1Column),String)
                End If
            End Get
            Set
                Me(Me.tableUsers.Address_Line1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Address_Line2() As String
            Get
                If Me.IsAddress_Line2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableUsers.Address_Line2Column),String)
                End If
            End Get
            Set
                Me(Me.tableUsers.Address_Line2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Address_Line3() As String
            Get
                If Me.IsAddress_Line3Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableUsers.Address_Line3Column),String)
                End If
            End Get
            Set
                Me(Me.tableUsers.Address_Line3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Address_Line4() As String
            Get
                If Me.IsAddress_Line4Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableUsers.Address_Line4Column),String)
                End If
            End Get
            Set
                Me(Me.tableUsers.Address_Line4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Post_Code() As String
            Get
                If Me.IsPost_CodeNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableUsers.Post_CodeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableUsers.Post_CodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Fax() As String
            Get
                If Me.IsFaxNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableUsers.FaxColumn),String)
                End If
            End Get
            Set
                Me(Me.tableUsers.FaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Email() As String
            Get
                If Me.IsEmailNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableUsers.EmailColumn),String)
                End If
            End Get
            Set
                Me(Me.tableUsers.EmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Work_Tel() As String
            Get
                If Me.IsWork_TelNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableUsers.Work_TelColumn),String)
                End If
            End Get
            Set
                Me(Me.tableUsers.Work_TelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Mobile_Tel() As String
            Get
                If Me.IsMobile_TelNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableUsers.Mobile_TelColumn),String)
                End If
            End Get
            Set
                Me(Me.tableUsers.Mobile_TelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Disable_Login() As Boolean
            Get
                If Me.IsDisable_LoginNull Then
                    Return False
                Else
                    Return CType(Me(Me.tableUsers.Disable_LoginColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tableUsers.Disable_LoginColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Start_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableUsers.Start_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Start_Date' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.Start_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Leaving_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableUsers.Leaving_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Leaving_Date' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.Leaving_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Advisor() As Boolean
            Get
                If Me.IsAdvisorNull Then
                    Return False
                Else
                    Return CType(Me(Me.tableUsers.AdvisorColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tableUsers.AdvisorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Advisor_Notes() As String
            Get
                If Me.IsAdvisor_NotesNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableUsers.Advisor_NotesColumn),String)
                End If
            End Get
            Set
                Me(Me.tableUsers.Advisor_NotesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Advisor_Supervisor() As String
            Get
                If Me.IsAdvisor_SupervisorNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableUsers.Advisor_SupervisorColumn),String)
                End If
            End Get
            Set
                Me(Me.tableUsers.Advisor_SupervisorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Advisor_Target() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableUsers.Advisor_TargetColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Advisor_Target' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.Advisor_TargetColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Commission_Split() As Single
            Get
                If Me.IsCommission_SplitNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tableUsers.Commission_SplitColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableUsers.Commission_SplitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Notes() As String
            Get
                If Me.IsNotesNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableUsers.NotesColumn),String)
                End If
            End Get
            Set
                Me(Me.tableUsers.NotesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Edit_Settings() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableUsers.Edit_SettingsColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Edit_Settings' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.Edit_SettingsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Edit_Users() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableUsers.Edit_UsersColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Edit_Users' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.Edit_UsersColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property View_Complance() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableUsers.View_ComplanceColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'View_Complance' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.View_ComplanceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property View_Commissions() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableUsers.View_CommissionsColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'View_Commissions' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.View_CommissionsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property View_OwnWorkOnly() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableUsers.View_OwnWorkOnlyColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'View_OwnWorkOnly' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.View_OwnWorkOnlyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property View_BranchWorkOnly() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableUsers.View_BranchWorkOnlyColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'View_BranchWorkOnly' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.View_BranchWorkOnlyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Delete_Data() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableUsers.Delete_DataColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Delete_Data' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.Delete_DataColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property UID() As String
            Get
                Try 
                    Return CType(Me(Me.tableUsers.UIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UID' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.UIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Created_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableUsers.Created_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_Date' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.Created_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Created_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableUsers.Created_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_By' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.Created_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Last_Modified_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableUsers.Last_Modified_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_Date' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.Last_Modified_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Last_Modified_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableUsers.Last_Modified_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_By' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.Last_Modified_ByColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
