Partial Public Class UserData
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class NetworkRow
        Inherits Global.System.Data.DataRow
        
        Private tableNetwork As NetworkDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableNetwork = CType(Me.Table,NetworkDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NetworkRef() As String
            Get
                Return CType(Me(Me.tableNetwork.NetworkRefColumn),String)
            End Get
            Set
                Me(Me.tableNetwork.NetworkRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableNetwork.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'Network' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNetwork.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Split() As Single
            Get
                Try 
                    Return CType(Me(Me.tableNetwork.SplitColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Split' in table 'Network' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNetwork.SplitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tableNetwork.NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNameNull()
            Me(Me.tableNetwork.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSplitNull() As Boolean
            Return Me.IsNull(Me.tableNetwork.SplitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSplitNull()
            Me(Me.tableNetwork.SplitColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class DocTemplatesRow
        Inherits Global.System.Data.DataRow
        
        Private tableDocTemplates As DocTemplatesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDocTemplates = CType(Me.Table,DocTemplatesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DocRef() As String
            Get
                Return CType(Me(Me.tableDocTemplates.DocRefColumn),String)
            End Get
            Set
                Me(Me.tableDocTemplates.DocRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                If Me.IsDescriptionNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableDocTemplates.DescriptionColumn),String)
                End If
            End Get
            Set
                Me(Me.tableDocTemplates.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Type() As Short
            Get
                Try 
                    Return CType(Me(Me.tableDocTemplates.TypeColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Type' in table 'DocTemplates' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocTemplates.TypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Type_Description() As String
            Get
                If Me.IsType_DescriptionNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableDocTemplates.Type_DescriptionColumn),String)
                End If
            End Get
            Set
                Me(Me.tableDocTemplates.Type_DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ext() As String
            Get
                If Me.IsExtNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableDocTemplates.ExtColumn),String)
                End If
            End Get
            Set
                Me(Me.tableDocTemplates.ExtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Expires() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDocTemplates.ExpiresColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Expires' in table 'DocTemplates' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocTemplates.ExpiresColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Advert() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDocTemplates.AdvertColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Advert' in table 'DocTemplates' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocTemplates.AdvertColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Compliance() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDocTemplates.ComplianceColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Compliance' in table 'DocTemplates' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocTemplates.ComplianceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Compliance_signedoffUserRef() As String
            Get
                If Me.IsCompliance_signedoffUserRefNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableDocTemplates.Compliance_signedoffUserRefColumn),String)
                End If
            End Get
            Set
                Me(Me.tableDocTemplates.Compliance_signedoffUserRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Compliance_signedoffDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDocTemplates.Compliance_signedoffDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Compliance_signedoffDate' in table 'DocTemplates' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableDocTemplates.Compliance_signedoffDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UID() As String
            Get
                If Me.IsUIDNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableDocTemplates.UIDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableDocTemplates.UIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDocTemplates.Created_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_Date' in table 'DocTemplates' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocTemplates.Created_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_By() As String
            Get
                If Me.IsCreated_ByNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableDocTemplates.Created_ByColumn),String)
                End If
            End Get
            Set
                Me(Me.tableDocTemplates.Created_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDocTemplates.Last_Modified_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_Date' in table 'DocTemplates' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocTemplates.Last_Modified_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_By() As String
            Get
                If Me.IsLast_Modified_ByNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableDocTemplates.Last_Modified_ByColumn),String)
                End If
            End Get
            Set
                Me(Me.tableDocTemplates.Last_Modified_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Branch() As String
            Get
                If Me.IsBranchNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableDocTemplates.BranchColumn),String)
                End If
            End Get
            Set
                Me(Me.tableDocTemplates.BranchColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Custom_Status() As String
            Get
                If Me.IsCustom_StatusNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableDocTemplates.Custom_StatusColumn),String)
                End If
            End Get
            Set
                Me(Me.tableDocTemplates.Custom_StatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RestrictToUserRef() As String
            Get
                If Me.IsRestrictToUserRefNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableDocTemplates.RestrictToUserRefColumn),String)
                End If
            End Get
            Set
                Me(Me.tableDocTemplates.RestrictToUserRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Compliance_RequestedByUserRef() As String
            Get
                If Me.IsCompliance_RequestedByUserRefNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableDocTemplates.Compliance_RequestedByUserRefColumn),String)
                End If
            End Get
            Set
                Me(Me.tableDocTemplates.Compliance_RequestedByUserRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Compliance_Action_Requested() As String
            Get
                If Me.IsCompliance_Action_RequestedNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableDocTemplates.Compliance_Action_RequestedColumn),String)
                End If
            End Get
            Set
                Me(Me.tableDocTemplates.Compliance_Action_RequestedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Compliance_Action_Complete() As String
            Get
                If Me.IsCompliance_Action_CompleteNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableDocTemplates.Compliance_Action_CompleteColumn),String)
                End If
            End Get
            Set
                Me(Me.tableDocTemplates.Compliance_Action_CompleteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Compliance_Action() As String
            Get
                If Me.IsCompliance_ActionNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableDocTemplates.Compliance_ActionColumn),String)
                End If
            End Get
            Set
                Me(Me.tableDocTemplates.Compliance_ActionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _ReadOnly() As Boolean
            Get
                If Me.Is_ReadOnlyNull Then
                    Return false
                Else
                    Return CType(Me(Me.tableDocTemplates.ReadOnlyColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tableDocTemplates.ReadOnlyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Network_Control() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDocTemplates.Network_ControlColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Network_Control' in table 'DocTemplates' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocTemplates.Network_ControlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableDocTemplates.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescriptionNull()
            Me(Me.tableDocTemplates.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTypeNull() As Boolean
            Return Me.IsNull(Me.tableDocTemplates.TypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTypeNull()
            Me(Me.tableDocTemplates.TypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsType_DescriptionNull() As Boolean
            Return Me.IsNull(Me.tableDocTemplates.Type_DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetType_DescriptionNull()
            Me(Me.tableDocTemplates.Type_DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExtNull() As Boolean
            Return Me.IsNull(Me.tableDocTemplates.ExtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExtNull()
            Me(Me.tableDocTemplates.ExtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExpiresNull() As Boolean
            Return Me.IsNull(Me.tableDocTemplates.ExpiresColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExpiresNull()
            Me(Me.tableDocTemplates.ExpiresColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAdvertNull() As Boolean
            Return Me.IsNull(Me.tableDocTemplates.AdvertColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAdvertNull()
            Me(Me.tableDocTemplates.AdvertColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsComplianceNull() As Boolean
            Return Me.IsNull(Me.tableDocTemplates.ComplianceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetComplianceNull()
            Me(Me.tableDocTemplates.ComplianceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompliance_signedoffUserRefNull() As Boolean
            Return Me.IsNull(Me.tableDocTemplates.Compliance_signedoffUserRefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompliance_signedoffUserRefNull()
            Me(Me.tableDocTemplates.Compliance_signedoffUserRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompliance_signedoffDateNull() As Boolean
            Return Me.IsNull(Me.tableDocTemplates.Compliance_signedoffDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompliance_signedoffDateNull()
            Me(Me.tableDocTemplates.Compliance_signedoffDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUIDNull() As Boolean
            Return Me.IsNull(Me.tableDocTemplates.UIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUIDNull()
            Me(Me.tableDocTemplates.UIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_DateNull() As Boolean
            Return Me.IsNull(Me.tableDocTemplates.Created_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_DateNull()
            Me(Me.tableDocTemplates.Created_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_ByNull() As Boolean
            Return Me.IsNull(Me.tableDocTemplates.Created_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_ByNull()
            Me(Me.tableDocTemplates.Created_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_DateNull() As Boolean
            Return Me.IsNull(Me.tableDocTemplates.Last_Modified_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_DateNull()
            Me(Me.tableDocTemplates.Last_Modified_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_ByNull() As Boolean
            Return Me.IsNull(Me.tableDocTemplates.Last_Modified_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_ByNull()
            Me(Me.tableDocTemplates.Last_Modified_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBranchNull() As Boolean
            Return Me.IsNull(Me.tableDocTemplates.BranchColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBranchNull()
            Me(Me.tableDocTemplates.BranchColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustom_StatusNull() As Boolean
            Return Me.IsNull(Me.tableDocTemplates.Custom_StatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustom_StatusNull()
            Me(Me.tableDocTemplates.Custom_StatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRestrictToUserRefNull() As Boolean
            Return Me.IsNull(Me.tableDocTemplates.RestrictToUserRefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRestrictToUserRefNull()
            Me(Me.tableDocTemplates.RestrictToUserRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompliance_RequestedByUserRefNull() As Boolean
            Return Me.IsNull(Me.tableDocTemplates.Compliance_RequestedByUserRefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompliance_RequestedByUserRefNull()
            Me(Me.tableDocTemplates.Compliance_RequestedByUserRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompliance_Action_RequestedNull() As Boolean
            Return Me.IsNull(Me.tableDocTemplates.Compliance_Action_RequestedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompliance_Action_RequestedNull()
            Me(Me.tableDocTemplates.Compliance_Action_RequestedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompliance_Action_CompleteNull() As Boolean
            Return Me.IsNull(Me.tableDocTemplates.Compliance_Action_CompleteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompliance_Action_CompleteNull()
            Me(Me.tableDocTemplates.Compliance_Action_CompleteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompliance_ActionNull() As Boolean
            Return Me.IsNull(Me.tableDocTemplates.Compliance_ActionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompliance_ActionNull()
            Me(Me.tableDocTemplates.Compliance_ActionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_ReadOnlyNull() As Boolean
            Return Me.IsNull(Me.tableDocTemplates.ReadOnlyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_ReadOnlyNull()
            Me(Me.tableDocTemplates.ReadOnlyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNetwork_ControlNull() As Boolean
            Return Me.IsNull(Me.tableDocTemplates.Network_ControlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNetwork_ControlNull()
            Me(Me.tableDocTemplates.Network_ControlColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class AdminTemplateRow
        Inherits Global.System.Data.DataRow
        
        Private tableAdminTemplate As AdminTemplateDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAdminTemplate = CType(Me.Table,AdminTemplateDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UID() As String
            Get
                Return CType(Me(Me.tableAdminTemplate.UIDColumn),String)
            End Get
            Set
                Me(Me.tableAdminTemplate.UIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableAdminTemplate.Created_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_Date' in table 'AdminTemplate' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdminTemplate.Created_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableAdminTemplate.Created_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_By' in table 'AdminTemplate' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdminTemplate.Created_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableAdminTemplate.Last_Modified_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_Date' in table 'AdminTemplate' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdminTemplate.Last_Modified_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableAdminTemplate.Last_Modified_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_By' in table 'AdminTemplate' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdminTemplate.Last_Modified_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableAdminTemplate.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'AdminTemplate' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdminTemplate.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Product_Type() As String
            Get
                Try 
                    Return CType(Me(Me.tableAdminTemplate.Product_TypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Product_Type' in table 'AdminTemplate' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdminTemplate.Product_TypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Branch() As String
            Get
                If Me.IsBranchNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAdminTemplate.BranchColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAdminTemplate.BranchColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_DateNull() As Boolean
            Return Me.IsNull(Me.tableAdminTemplate.Created_DateColumn)
        End Function
        
    End Class
    
End Class
