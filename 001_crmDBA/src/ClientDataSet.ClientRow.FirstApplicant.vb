' Gives typed access to the fields of two kinds of rows in a DataSet. ClientProductsRow gets
' paired null tests and null setters for its nullable columns, plus a lookup of its child
' commission rows. ClientRow gets typed properties over the columns of its ClientDataTable,
' reached through a table reference that the constructor caches before any property can run.
' String getters other than ClientRef turn a null field into an empty string. Date, Byte and
' Integer getters turn the failed cast of DBNull into a StrongTypingException, so callers should
' run the matching Is...Null test before reading them.
Option Strict Off
Option Explicit On

Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ClientProductsRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' DataRow.IsNull with a DataColumn argument is True only when the field holds DBNull.
        ''' Callers use it to tell a missing value from a real one before reading the field through
        ''' a typed accessor.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsApplicationData_ProductIDNull() As Boolean
            ' The column is passed as an object from the owning table rather than as a name
            ' string, so there is no lookup by name and no chance of a misspelt column name at run
            ' time.
            Return Me.IsNull(Me.tableClientProducts.ApplicationData_ProductIDColumn)
        End Function
        
        ''' <summary>
        ''' Writing Convert.DBNull is how this class stores a null, because the typed properties
        ''' cannot carry one. If the column has AllowDBNull set to False, the assignment throws
        ''' NoNullAllowedException and the field keeps its old value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetApplicationData_ProductIDNull()
            Me(Me.tableClientProducts.ApplicationData_ProductIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsApplicationData_QuoteRefNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.ApplicationData_QuoteRefColumn)
        End Function
        
        ''' <summary>
        ''' Like any DataRow field assignment, this raises the table's ColumnChanging and
        ''' ColumnChanged events. Outside BeginEdit it takes effect at once, so an Unchanged row
        ''' becomes Modified.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetApplicationData_QuoteRefNull()
            Me(Me.tableClientProducts.ApplicationData_QuoteRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' An empty string or a zero is not null. For a field holding either, this returns False;
        ''' it returns True only for DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsApplicationData_TheirServiceIdNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.ApplicationData_TheirServiceIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetApplicationData_TheirServiceIdNull()
            Me(Me.tableClientProducts.ApplicationData_TheirServiceIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsApplicationData_ComparisonProductIDNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.ApplicationData_ComparisonProductIDColumn)
        End Function
        
        ''' <summary>
        ''' Clearing this field does not touch ApplicationData_ComparisonAdviceProcessID or any
        ''' other column of the row. Each Set...Null method in this class writes exactly one field.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetApplicationData_ComparisonProductIDNull()
            Me(Me.tableClientProducts.ApplicationData_ComparisonProductIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProviderIdNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.ProviderIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProviderIdNull()
            Me(Me.tableClientProducts.ProviderIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReplaceWithNewNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.ReplaceWithNewColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReplaceWithNewNull()
            Me(Me.tableClientProducts.ReplaceWithNewColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSourcingSystemIDNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.SourcingSystemIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSourcingSystemIDNull()
            Me(Me.tableClientProducts.SourcingSystemIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSesameSaleIDNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.SesameSaleIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSesameSaleIDNull()
            Me(Me.tableClientProducts.SesameSaleIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCorporateSubmissionStatusCodeNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.CorporateSubmissionStatusCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCorporateSubmissionStatusCodeNull()
            Me(Me.tableClientProducts.CorporateSubmissionStatusCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCorporateReferenceNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.CorporateReferenceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCorporateReferenceNull()
            Me(Me.tableClientProducts.CorporateReferenceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsApplicationData_ComparisonAdviceProcessIDNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.ApplicationData_ComparisonAdviceProcessIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetApplicationData_ComparisonAdviceProcessIDNull()
            Me(Me.tableClientProducts.ApplicationData_ComparisonAdviceProcessIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescription_ShortNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.Description_ShortColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescription_ShortNull()
            Me(Me.tableClientProducts.Description_ShortColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSalesInfoUIDNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.SalesInfoUIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSalesInfoUIDNull()
            Me(Me.tableClientProducts.SalesInfoUIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' The sent and created fields are separate columns with separate null tests. Nothing in
        ''' this class keeps them in step, so one can be null while the other holds a value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVExValuationInstructionSentNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.VExValuationInstructionSentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVExValuationInstructionSentNull()
            Me(Me.tableClientProducts.VExValuationInstructionSentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVExValuationInstructionCreatedNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.VExValuationInstructionCreatedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVExValuationInstructionCreatedNull()
            Me(Me.tableClientProducts.VExValuationInstructionCreatedColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' A stored payment of 0 gives False here. Only DBNull counts as missing, so a zero payment
        ''' and a missing payment can be told apart only through this test.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAdvisor1_PaymentNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.Advisor1_PaymentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAdvisor1_PaymentNull()
            Me(Me.tableClientProducts.Advisor1_PaymentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAdvisor2_PaymentNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.Advisor2_PaymentColumn)
        End Function
        
        ''' <summary>
        ''' Clearing the second advisor's payment leaves Advisor1_Payment and GrossCommission as
        ''' they were. This class derives none of these values from the others.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAdvisor2_PaymentNull()
            Me(Me.tableClientProducts.Advisor2_PaymentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGrossCommissionNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.GrossCommissionColumn)
        End Function
        
        ''' <summary>
        ''' Nulling GrossCommission does not change the child rows returned by GetCommissionsRows.
        ''' Those rows sit in a separate table reached through the named relation.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGrossCommissionNull()
            Me(Me.tableClientProducts.GrossCommissionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNotTakenUpDateNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.NotTakenUpDateColumn)
        End Function
        
        ''' <summary>
        ''' Nulling the date writes DBNull into just this column. ReasonForClosing and any status
        ''' column stay as they were unless their own setters are called.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNotTakenUpDateNull()
            Me(Me.tableClientProducts.NotTakenUpDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReasonForClosingNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.ReasonForClosingColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReasonForClosingNull()
            Me(Me.tableClientProducts.ReasonForClosingColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCorporateProductCodeNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.CorporateProductCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCorporateProductCodeNull()
            Me(Me.tableClientProducts.CorporateProductCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Returns the commission rows linked to this product row. If the table has no child
        ''' relation named "ClientProducts_Commissions", it returns an empty array instead of
        ''' Nothing, so callers can loop over the result without a null check.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetCommissionsRows() As CommissionsRow()
            ' The string indexer of DataRelationCollection returns Nothing for an unknown name
            ' rather than throwing. That is what makes this test a valid guard.
            If (Me.Table.ChildRelations("ClientProducts_Commissions") Is Nothing) Then
                ' An upper bound of -1 makes a zero-length array. For example, a product with the
                ' relation missing yields Length 0, exactly like a product that has no
                ' commissions.
                Return New CommissionsRow(-1) {}
            Else
                ' GetChildRows returns a DataRow array built by the child table. The CType to
                ' CommissionsRow() succeeds only because that array's element type is
                ' CommissionsRow; any other element type would raise InvalidCastException here.
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("ClientProducts_Commissions")),CommissionsRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ClientRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Friend access means code outside this assembly cannot build a ClientRow directly. Rows
        ''' come from the table through a DataRowBuilder.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Caches the owning table as ClientDataTable so that every property below can reach
            ' its column objects without casting again. If the row's table were not a
            ' ClientDataTable, this cast would throw and no row would be created.
            Me.tableClient = CType(Me.Table,ClientDataTable)
        End Sub
        
        ''' <summary>
        ''' ClientRef has no null guard, unlike the other string properties. Reading it when the
        ''' field holds DBNull makes the CType throw InvalidCastException, and that exception is not
        ''' wrapped in a StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientRef() As String
            Get
                Return CType(Me(Me.tableClient.ClientRefColumn),String)
            End Get
            Set
                Me(Me.tableClient.ClientRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UID() As String
            Get
                ' A null UID reads as "". The getter alone therefore cannot tell a null field from
                ' one holding an empty string; the null test has to be used for that.
                If Me.IsUIDNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.UIDColumn),String)
                End If
            End Get
            Set
                ' Assigning "" stores an empty string, not DBNull. The field then counts as
                ' non-null even though the getter shows the same "" it shows for a null.
                Me(Me.tableClient.UIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_Date() As Date
            Get
                ' Reading DBNull as a Date fails the cast. The Try turns that InvalidCastException
                ' into a StrongTypingException that names the column and the table.
                Try 
                    Return CType(Me(Me.tableClient.Created_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    ' The original InvalidCastException is kept as the inner exception, so the
                    ' failing conversion is still visible when the error is examined.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_Date' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                ' A Date argument cannot be DBNull, so this setter cannot clear the field. Passing
                ' Nothing from VB stores Date.MinValue, 1 January of year 1, instead of a null.
                Me(Me.tableClient.Created_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_By() As String
            Get
                If Me.IsCreated_ByNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Created_ByColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Created_ByColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing in this class updates Last_Modified_Date or Last_Modified_By when other fields
        ''' change. Callers must set both themselves.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClient.Last_Modified_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    ' Only InvalidCastException is translated here. Any other exception raised
                    ' while reading the field passes through unchanged.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_Date' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient.Last_Modified_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_By() As String
            Get
                If Me.IsLast_Modified_ByNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Last_Modified_ByColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Last_Modified_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Salutation() As String
            Get
                If Me.IsSalutationNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.SalutationColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClient.SalutationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Status() As String
            Get
                ' Any string is accepted and returned as stored. No list of allowed status values
                ' is checked in this property.
                If Me.IsStatusNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.StatusColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClient.StatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Source() As String
            Get
                If Me.IsSourceNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.SourceColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClient.SourceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Source_code() As String
            Get
                ' Source_code is a separate column from Source. Setting one never fills in or
                ' checks the other.
                If Me.IsSource_codeNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Source_codeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Source_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Introducer() As String
            Get
                If Me.IsIntroducerNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.IntroducerColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClient.IntroducerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Advisor() As String
            Get
                If Me.IsAdvisorNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.AdvisorColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClient.AdvisorColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' CustRef returns "" when null, while ClientRef throws. Code that switches between the two
        ''' references has to allow for that difference.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CustRef() As String
            Get
                If Me.IsCustRefNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.CustRefColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClient.CustRefColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A client whose review date was never set makes this getter throw StrongTypingException.
        ''' Scheduling code should test the null state first and not rely on a default date.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Next_Review_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClient.Next_Review_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Next_Review_Date' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                ' Storing a date here is the only way to give the field a value through this
                ' class. There is no range check, so past dates are accepted as given.
                Me(Me.tableClient.Next_Review_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DPA_optout() As String
            Get
                ' The opt-out flag is held as text, not as a Boolean. An empty result means the
                ' field is null or holds "", and any other text is returned as stored.
                If Me.IsDPA_optoutNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.DPA_optoutColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClient.DPA_optoutColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Notes() As String
            Get
                If Me.IsNotesNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.NotesColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClient.NotesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Online_username() As String
            Get
                If Me.IsOnline_usernameNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Online_usernameColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Online_usernameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Online_password() As String
            Get
                ' The stored text is returned exactly as held in the column, with no conversion
                ' applied by the getter.
                If Me.IsOnline_passwordNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Online_passwordColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Online_passwordColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Title_1() As String
            Get
                ' The _1 columns form one group of personal fields. Each has its own property and
                ' null test, so the group can be partly filled.
                If Me.IsTitle_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Title_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Title_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FirstName_1() As String
            Get
                If Me.IsFirstName_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.FirstName_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.FirstName_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Surname_1() As String
            Get
                If Me.IsSurname_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Surname_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Surname_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PreviousSurname_1() As String
            Get
                If Me.IsPreviousSurname_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.PreviousSurname_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.PreviousSurname_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DOB_1() As Date
            Get
                ' A missing date of birth throws StrongTypingException on read instead of
                ' returning a default. This stops a null from being taken as a real date in age
                ' calculations.
                Try 
                    Return CType(Me(Me.tableClient.DOB_1Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DOB_1' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient.DOB_1Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' AgeNext_1 is a column of its own and is not worked out from DOB_1 anywhere in this
        ''' class. The two can disagree if only one is updated.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AgeNext_1() As Byte
            Get
                Try 
                    ' Only InvalidCastException is caught. If the stored value were a wider number
                    ' such as 300, converting it to Byte would raise an OverflowException that
                    ' reaches the caller unwrapped.
                    Return CType(Me(Me.tableClient.AgeNext_1Column),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgeNext_1' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                ' The Byte parameter limits callers to 0–255. For example, passing an Integer 256
                ' fails in the conversion to Byte before this setter runs.
                Me(Me.tableClient.AgeNext_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MaritalStatus_1() As String
            Get
                If Me.IsMaritalStatus_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.MaritalStatus_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.MaritalStatus_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sex_1() As String
            Get
                If Me.IsSex_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Sex_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Sex_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Smoker_1() As String
            Get
                If Me.IsSmoker_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Smoker_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Smoker_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Nationality_1() As String
            Get
                If Me.IsNationality_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Nationality_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Nationality_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PresentAddress_Line1_1() As String
            Get
                If Me.IsPresentAddress_Line1_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.PresentAddress_Line1_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.PresentAddress_Line1_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PresentAddress_Line2_1() As String
            Get
                If Me.IsPresentAddress_Line2_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.PresentAddress_Line2_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.PresentAddress_Line2_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PresentAddress_Line3_1() As String
            Get
                If Me.IsPresentAddress_Line3_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.PresentAddress_Line3_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.PresentAddress_Line3_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PresentAddress_Line4_1() As String
            Get
                If Me.IsPresentAddress_Line4_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.PresentAddress_Line4_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.PresentAddress_Line4_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PresentAddress_PostCode_1() As String
            Get
                If Me.IsPresentAddress_PostCode_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.PresentAddress_PostCode_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.PresentAddress_PostCode_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PresentAddress_Years_1() As Integer
            Get
                Try 
                    ' Years and months are held in separate Integer columns. For example, 2 years
                    ' 6 months is stored as 2 and 6, and no total in months is kept here.
                    Return CType(Me(Me.tableClient.PresentAddress_Years_1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PresentAddress_Years_1' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClient.PresentAddress_Years_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PresentAddress_Months_1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClient.PresentAddress_Months_1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PresentAddress_Months_1' in table 'Client' is DBNull.", e)
                End Try
            End Get
            Set
                ' No range is enforced: a value such as 14 or -1 is stored as given. Keeping
                ' months within 0–11 is up to the caller.
                Me(Me.tableClient.PresentAddress_Months_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Home_Tel_No_1() As String
            Get
                ' Each phone number is plain text with its own null state. A blank number reads as
                ' "" and is not stripped or reformatted here.
                If Me.IsHome_Tel_No_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Home_Tel_No_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Home_Tel_No_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Work_Tel_No_1() As String
            Get
                If Me.IsWork_Tel_No_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Work_Tel_No_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Work_Tel_No_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Mobile_Tel_No_1() As String
            Get
                If Me.IsMobile_Tel_No_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Mobile_Tel_No_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Mobile_Tel_No_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Fax_1() As String
            Get
                If Me.IsFax_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Fax_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Fax_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Email_1() As String
            Get
                ' The address is returned as stored. No format check is made when it is set or
                ' read.
                If Me.IsEmail_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Email_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Email_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Best_Time_To_Contact_1() As String
            Get
                If Me.IsBest_Time_To_Contact_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Best_Time_To_Contact_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Best_Time_To_Contact_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property National_InsuranceNo_1() As String
            Get
                ' The getter returns the stored text unchanged, with no normalising of spaces or
                ' case. Matching on this field must allow for differences in how it was entered.
                If Me.IsNational_InsuranceNo_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.National_InsuranceNo_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.National_InsuranceNo_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Employment_Status_1() As String
            Get
                ' Employment_Status_1 and Occupation_1 are independent columns. Setting one does
                ' not clear or check the other.
                If Me.IsEmployment_Status_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Employment_Status_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Employment_Status_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Occupation_1() As String
            Get
                If Me.IsOccupation_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.Occupation_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.Occupation_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PreviousAddress_Line1_1() As String
            Get
                ' The previous-address lines are separate columns from the present-address lines.
                ' Nothing here copies the present address across when it changes, so callers must
                ' do that themselves.
                If Me.IsPreviousAddress_Line1_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.PreviousAddress_Line1_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.PreviousAddress_Line1_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PreviousAddress_Line2_1() As String
            Get
                If Me.IsPreviousAddress_Line2_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.PreviousAddress_Line2_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableClient.PreviousAddress_Line2_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PreviousAddress_Line3_1() As String
            Get
                If Me.IsPreviousAddress_Line3_1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClient.PreviousAddress_Line3_1Column),String)
                End If
            End Get
            Set
                ' Like the other address setters, this stores the given string as is. Only the
                ' matching Set...Null path can make the field null again.
                Me(Me.tableClient.PreviousAddress_Line3_1Column) = value
            End Set
        End Property
        
    End Class
    
End Class
