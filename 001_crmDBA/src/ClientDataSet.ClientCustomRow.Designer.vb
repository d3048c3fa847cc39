Option Strict Off
Option Explicit On

Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ContactsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIntroducer_CategoryNull()
            Me(Me.tableContacts.Introducer_CategoryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContact_BranchNull() As Boolean
            Return Me.IsNull(Me.tableContacts.Contact_BranchColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContact_BranchNull()
            Me(Me.tableContacts.Contact_BranchColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContactReferenceNull() As Boolean
            Return Me.IsNull(Me.tableContacts.ContactReferenceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContactReferenceNull()
            Me(Me.tableContacts.ContactReferenceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStatusNull() As Boolean
            Return Me.IsNull(Me.tableContacts.StatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStatusNull()
            Me(Me.tableContacts.StatusColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ClientCustomRow
        Inherits Global.System.Data.DataRow
        
        Private tableClientCustom As ClientCustomDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableClientCustom = CType(Me.Table,ClientCustomDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientRef() As String
            Get
                Return CType(Me(Me.tableClientCustom.ClientRefColumn),String)
            End Get
            Set
                Me(Me.tableClientCustom.ClientRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FieldData1() As String
            Get
                If Me.IsFieldData1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientCustom.FieldData1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClientCustom.FieldData1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FieldData2() As String
            Get
                If Me.IsFieldData2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientCustom.FieldData2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClientCustom.FieldData2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FieldData3() As String
            Get
                If Me.IsFieldData3Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientCustom.FieldData3Column),String)
                End If
            End Get
            Set
                Me(Me.tableClientCustom.FieldData3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FieldData4() As String
            Get
                If Me.IsFieldData4Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientCustom.FieldData4Column),String)
                End If
            End Get
            Set
                Me(Me.tableClientCustom.FieldData4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FieldData5() As String
            Get
                If Me.IsFieldData5Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientCustom.FieldData5Column),String)
                End If
            End Get
            Set
                Me(Me.tableClientCustom.FieldData5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FieldData6() As String
            Get
                If Me.IsFieldData6Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientCustom.FieldData6Column),String)
                End If
            End Get
            Set
                Me(Me.tableClientCustom.FieldData6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FieldData7() As String
            Get
                If Me.IsFieldData7Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientCustom.FieldData7Column),String)
                End If
            End Get
            Set
                Me(Me.tableClientCustom.FieldData7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FieldData8() As String
            Get
                If Me.IsFieldData8Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientCustom.FieldData8Column),String)
                End If
            End Get
            Set
                Me(Me.tableClientCustom.FieldData8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FieldData9() As String
            Get
                If Me.IsFieldData9Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientCustom.FieldData9Column),String)
                End If
            End Get
            Set
                Me(Me.tableClientCustom.FieldData9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FieldData10() As String
            Get
                If Me.IsFieldData10Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientCustom.FieldData10Column),String)
                End If
            End Get
            Set
                Me(Me.tableClientCustom.FieldData10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FieldData11() As String
            Get
                If Me.IsFieldData11Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientCustom.FieldData11Column),String)
                End If
            End Get
            Set
                Me(Me.tableClientCustom.FieldData11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FieldData12() As String
            Get
                If Me.IsFieldData12Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientCustom.FieldData12Column),String)
                End If
            End Get
            Set
                Me(Me.tableClientCustom.FieldData12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FieldData13() As String
            Get
                If Me.IsFieldData13Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientCustom.FieldData13Column),String)
                End If
            End Get
            Set
                Me(Me.tableClientCustom.FieldData13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FieldData14() As String
            Get
                If Me.IsFieldData14Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientCustom.FieldData14Column),String)
                End If
            End Get
            Set
                Me(Me.tableClientCustom.FieldData14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FieldData15() As String
            Get
                If Me.IsFieldData15Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientCustom.FieldData15Column),String)
                End If
            End Get
            Set
                Me(Me.tableClientCustom.FieldData15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UID() As String
            Get
                If Me.IsUIDNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientCustom.UIDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientCustom.UIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClientCustom.Created_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_Date' in table 'ClientCustom' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientCustom.Created_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableClientCustom.Created_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_By' in table 'ClientCustom' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientCustom.Created_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClientCustom.Last_Modified_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_Date' in table 'ClientCustom' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientCustom.Last_Modified_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableClientCustom.Last_Modified_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_By' in table 'ClientCustom' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientCustom.Last_Modified_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFieldData1Null() As Boolean
            Return Me.IsNull(Me.tableClientCustom.FieldData1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFieldData1Null()
            Me(Me.tableClientCustom.FieldData1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFieldData2Null() As Boolean
            Return Me.IsNull(Me.tableClientCustom.FieldData2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFieldData2Null()
            Me(Me.tableClientCustom.FieldData2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFieldData3Null() As Boolean
            Return Me.IsNull(Me.tableClientCustom.FieldData3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFieldData3Null()
            Me(Me.tableClientCustom.FieldData3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFieldData4Null() As Boolean
            Return Me.IsNull(Me.tableClientCustom.FieldData4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFieldData4Null()
            Me(Me.tableClientCustom.FieldData4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFieldData5Null() As Boolean
            Return Me.IsNull(Me.tableClientCustom.FieldData5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFieldData5Null()
            Me(Me.tableClientCustom.FieldData5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFieldData6Null() As Boolean
            Return Me.IsNull(Me.tableClientCustom.FieldData6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFieldData6Null()
            Me(Me.tableClientCustom.FieldData6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFieldData7Null() As Boolean
            Return Me.IsNull(Me.tableClientCustom.FieldData7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFieldData7Null()
            Me(Me.tableClientCustom.FieldData7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFieldData8Null() As Boolean
            Return Me.IsNull(Me.tableClientCustom.FieldData8Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFieldData8Null()
            Me(Me.tableClientCustom.FieldData8Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFieldData9Null() As Boolean
            Return Me.IsNull(Me.tableClientCustom.FieldData9Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFieldData9Null()
            Me(Me.tableClientCustom.FieldData9Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFieldData10Null() As Boolean
            Return Me.IsNull(Me.tableClientCustom.FieldData10Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFieldData10Null()
            Me(Me.tableClientCustom.FieldData10Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFieldData11Null() As Boolean
            Return Me.IsNull(Me.tableClientCustom.FieldData11Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFieldData11Null()
            Me(Me.tableClientCustom.FieldData11Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFieldData12Null() As Boolean
            Return Me.IsNull(Me.tableClientCustom.FieldData12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFieldData12Null()
            Me(Me.tableClientCustom.FieldData12Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFieldData13Null() As Boolean
            Return Me.IsNull(Me.tableClientCustom.FieldData13Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFieldData13Null()
            Me(Me.tableClientCustom.FieldData13Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFieldData14Null() As Boolean
            Return Me.IsNull(Me.tableClientCustom.FieldData14Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFieldData14Null()
            Me(Me.tableClientCustom.FieldData14Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFieldData15Null() As Boolean
            Return Me.IsNull(Me.tableClientCustom.FieldData15Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFieldData15Null()
            Me(Me.tableClientCustom.FieldData15Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUIDNull() As Boolean
            Return Me.IsNull(Me.tableClientCustom.UIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUIDNull()
            Me(Me.tableClientCustom.UIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_DateNull() As Boolean
            Return Me.IsNull(Me.tableClientCustom.Created_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_DateNull()
            Me(Me.tableClientCustom.Created_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_ByNull() As Boolean
            Return Me.IsNull(Me.tableClientCustom.Created_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_ByNull()
            Me(Me.tableClientCustom.Created_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_DateNull() As Boolean
            Return Me.IsNull(Me.tableClientCustom.Last_Modified_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_DateNull()
            Me(Me.tableClientCustom.Last_Modified_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_ByNull() As Boolean
            Return Me.IsNull(Me.tableClientCustom.Last_Modified_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_ByNull()
            Me(Me.tableClientCustom.Last_Modified_ByColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class Custom_FieldsRow
        Inherits Global.System.Data.DataRow
        
        Private tableCustom_Fields As Custom_FieldsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCustom_Fields = CType(Me.Table,Custom_FieldsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Key() As String
            Get
                Return CType(Me(Me.tableCustom_Fields.KeyColumn),String)
            End Get
            Set
                Me(Me.tableCustom_Fields.KeyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Field1() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustom_Fields.Field1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Field1' in table 'Custom_Fields' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCustom_Fields.Field1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Field2() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustom_Fields.Field2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Field2' in table 'Custom_Fields' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCustom_Fields.Field2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Field3() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustom_Fields.Field3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Field3' in table 'Custom_Fields' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCustom_Fields.Field3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Field4() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustom_Fields.Field4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Field4' in table 'Custom_Fields' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCustom_Fields.Field4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Field5() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustom_Fields.Field5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Field5' in table 'Custom_Fields' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCustom_Fields.Field5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Field6() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustom_Fields.Field6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Field6' in table 'Custom_Fields' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCustom_Fields.Field6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Field7() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustom_Fields.Field7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Field7' in table 'Custom_Fields' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCustom_Fields.Field7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Field8() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustom_Fields.Field8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Field8' in table 'Custom_Fields' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCustom_Fields.Field8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Field9() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustom_Fields.Field9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Field9' in table 'Custom_Fields' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCustom_Fields.Field9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Field10() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustom_Fields.Field10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Field10' in table 'Custom_Fields' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCustom_Fields.Field10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Field11() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustom_Fields.Field11Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Field11' in table 'Custom_Fields' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCustom_Fields.Field11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Field12() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustom_Fields.Field12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Field12' in table 'Custom_Fields' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCustom_Fields.Field12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Field13() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustom_Fields.Field13Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Field13' in table 'Custom_Fields' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCustom_Fields.Field13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Field14() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustom_Fields.Field14Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Field14' in table 'Custom_Fields' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCustom_Fields.Field14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Field15() As String
            Get
                Try 
                    Return CType(Me(Me.tableCustom_Fields.Field15Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Field15' in table 'Custom_Fields' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCustom_Fields.Field15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UID() As String
            Get
                If Me.IsUIDNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableCustom_Fields.UIDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableCustom_Fields.UIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsField1Null() As Boolean
            Return Me.IsNull(Me.tableCustom_Fields.Field1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetField1Null()
            Me(Me.tableCustom_Fields.Field1Column) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
