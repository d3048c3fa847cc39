Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class ClientDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Builds a new, empty Client table. The DebuggerNonUserCode attribute on this and the
        ''' other members makes a debugger using Just My Code step over them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            ' The parameterless base constructor gives an empty table with no columns, no rows and
            ' default table-level settings. Every setting made after this line overrides those
            ' defaults for this instance only.
            MyBase.New
            ' The name is set before InitClass, so everything added during initialisation belongs
            ' to a table already called "Client". The DataSet's Tables collection finds the table
            ' under this name, and DataSet XML uses it as the element name. Changing it breaks
            ' lookups by name and makes previously written XML no longer match.
            Me.TableName = "Client"
            ' BeginInit and EndInit hold the table in its initialisation state for the whole of
            ' InitClass. EndInit must stay after InitClass, or the table leaves that state before
            ' its setup is complete.
            Me.BeginInit
            ' Of the three constructors here, only this one calls InitClass. The copy constructor
            ' and the deserialization constructor skip it, so whatever InitClass does happens only
            ' for tables built with New().
            Me.InitClass
            ' If InitClass throws, EndInit is never reached and the exception leaves the
            ' constructor. The caller then gets no reference, so a half-initialised instance is
            ' never handed out.
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies only table-level settings from another table. No columns, rows or constraints
        ''' come across, and none of the column fields are assigned here. So on an instance built
        ''' this way the ...Column properties return Nothing until the fields are set by other code.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            ' At this point the new table belongs to no DataSet, so Me.DataSet is Nothing. That is
            ' why every comparison below reads table.DataSet from the source. This constructor
            ' also opens no BeginInit/EndInit block, unlike New().
            MyBase.New
            ' TableName is copied first, so the new table answers to the same name as the source.
            Me.TableName = table.TableName
            ' Each setting is copied only where the source table differs from its DataSet. Setting
            ' CaseSensitive, Locale or Namespace on a DataTable explicitly stops it following
            ' later changes to the DataSet's value, so copying an equal value would detach the new
            ' table from the DataSet's default. The source table must belong to a DataSet: for a
            ' standalone table, table.DataSet is Nothing and this line throws
            ' NullReferenceException.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                ' CaseSensitive governs string comparison inside the table, for example in Select,
                ' sorting and unique constraints. Example: the source is False while its DataSet
                ' is True, so the values differ and the new table is set to False. "Smith" and
                ' "SMITH" then compare equal here.
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by culture name, not by reference, because two CultureInfo
            ' objects for the same culture can be separate instances. For example, "en-GB" against
            ' "en-GB" counts as equal, and the locale is left inherited.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                ' Example: the source table uses "fr-FR" and its DataSet uses "en-GB". The names
                ' differ, so the new table takes the source's locale, and text in it sorts and
                ' compares by French rules rather than by the DataSet's culture.
                Me.Locale = table.Locale
            End If
            ' The namespaces are compared as strings. Example: a source namespace of "urn:a"
            ' against a DataSet namespace of "urn:b" differs, so the source's value is copied. If
            ' both are "urn:a", the new table keeps following the DataSet.
            If (table.Namespace <> table.DataSet.Namespace) Then
                ' Namespace is the XML namespace the table's elements use when written or read as
                ' XML. A copy that took a different namespace would write elements that a reader
                ' expecting the source's namespace does not match.
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied without comparing them to the DataSet.
            ' MinimumCapacity only sets how many rows are allocated up front. It is not a limit on
            ' row count, and zero is a valid value.
            Me.Prefix = table.Prefix
            ' The new table starts empty, so this value only affects how storage is reserved when
            ' rows are added later. None of the source's current rows are copied or reserved by
            ' it.
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' Restores a table from serialized data, which is why the class carries the Serializable
        ''' attribute. InitClass is not called on this path; the base constructor rebuilds the table
        ''' from info first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            ' The context argument is passed through unchanged. No BeginInit/EndInit pair wraps
            ' this path, unlike the parameterless constructor.
            MyBase.New(info, context)
            ' InitVars runs only after the base constructor has returned, so this class sets up
            ' its own state against the fully restored table rather than an empty one.
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Each ...Column property returns its cached field as it is, with no lookup and no check.
        ''' After the Friend constructor it therefore returns Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClientRefColumn() As Global.System.Data.DataColumn
            Get
                ' The value returned is the DataColumn object itself, not a value from any row.
                ' Reading a row as row(table.ClientRefColumn) skips the by-name search that row
                ' with a column-name string performs.
                Return Me.columnClientRef
            End Get
        End Property
        
        ''' <summary>
        ''' The column returned belongs to whichever table the field was set from. Passing it to the
        ''' indexer of a row from a different table throws ArgumentException, and passing Nothing
        ''' throws rather than returning a value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUID
            End Get
        End Property
        
        ''' <summary>
        ''' ReadOnly stops callers from replacing the column through this property, but the
        ''' DataColumn returned is itself mutable. Changing one of its settings, such as AllowDBNull
        ''' or DefaultValue, changes that column for every user of the table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Created_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreated_Date
            End Get
        End Property
        
        ''' <summary>
        ''' Two calls return the same object as long as the field is not reassigned. A caller may
        ''' therefore hold the result in a local variable for the length of a loop instead of
        ''' reading the property once per row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Created_ByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreated_By
            End Get
        End Property
        
        ''' <summary>
        ''' Nothing in this getter ties the property name to the column's ColumnName. Build Select,
        ''' RowFilter or Compute expressions from the returned column's ColumnName, not from the
        ''' property name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Last_Modified_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLast_Modified_Date
            End Get
        End Property
        
        ''' <summary>
        ''' Each getter here returns its field with no side effect. Reading these properties never
        ''' changes the table, its rows or its schema, and the order in which they are read does not
        ''' matter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Last_Modified_ByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLast_Modified_By
            End Get
        End Property
        
        ''' <summary>
        ''' The declaration order of these properties does not define column positions. A column's
        ''' place in the Columns collection comes from the Ordinal of the object returned here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SalutationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalutation
            End Get
        End Property
        
        ''' <summary>
        ''' The property is typed only as DataColumn, so it gives no hint of the column's data type.
        ''' Check the returned column's DataType before casting a row's value, and note that an
        ''' empty field holds DBNull.Value rather than Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatus
            End Get
        End Property
        
        ''' <summary>
        ''' Source and Source_code are separate fields with separate properties. Each getter returns
        ''' only its own field, so neither one stands in for the other when it is Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SourceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSource
            End Get
        End Property
        
        ''' <summary>
        ''' SetColumnError and GetColumnError on a row accept the column returned here. A message
        ''' can therefore be attached to this one field of a row without naming the column as a
        ''' string.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Source_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSource_code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IntroducerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIntroducer
            End Get
        End Property
        
        ''' <summary>
        ''' row(column, DataRowVersion.Original) with the returned column reads the value as last
        ''' accepted, so it can be compared with the current value before saving. For a newly added
        ''' row there is no original version, and that read throws VersionNotFoundException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AdvisorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdvisor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CustRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustRef
            End Get
        End Property
        
        ''' <summary>
        ''' Columns.IndexOf given the returned column gives -1 when that column is not in this
        ''' table's collection. This is a quick way to confirm that a field refers to a column of
        ''' this table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Next_Review_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNext_Review_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DPA_optoutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPA_optout
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property
        
        ''' <summary>
        ''' Assigning through the returned column, as row(column) = value, raises the table's
        ''' ColumnChanging and ColumnChanged events, and the event arguments carry this same column
        ''' object.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Online_usernameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOnline_username
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Online_passwordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOnline_password
            End Get
        End Property
        
        ''' <summary>
        ''' From Title_1 through EmployedTime_Months_1 the property names all end in _1. The block
        ''' with the suffix _2 further down repeats the same names in the same order.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Title_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTitle_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FirstName_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFirstName_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Surname_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSurname_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PreviousSurname_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreviousSurname_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DOB_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOB_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AgeNext_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAgeNext_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MaritalStatus_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMaritalStatus_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Sex_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSex_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Smoker_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSmoker_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Nationality_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNationality_1
            End Get
        End Property
        
        ''' <summary>
        ''' PresentAddress Line1 to Line4, PostCode, Years and Months are seven separate columns
        ''' with seven properties. No property combines them, so code that needs the whole address
        ''' reads each column in turn.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PresentAddress_Line1_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPresentAddress_Line1_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PresentAddress_Line2_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPresentAddress_Line2_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PresentAddress_Line3_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPresentAddress_Line3_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PresentAddress_Line4_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPresentAddress_Line4_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PresentAddress_PostCode_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPresentAddress_PostCode_1
            End Get
        End Property
        
        ''' <summary>
        ''' Years and Months come from separate columns. Nothing here converts one into the other or
        ''' holds Months to a range, so any such check falls to the code that reads or writes the
        ''' values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PresentAddress_Years_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPresentAddress_Years_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PresentAddress_Months_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPresentAddress_Months_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Home_Tel_No_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnHome_Tel_No_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Work_Tel_No_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnWork_Tel_No_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Mobile_Tel_No_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMobile_Tel_No_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Fax_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFax_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Email_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmail_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Best_Time_To_Contact_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBest_Time_To_Contact_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property National_InsuranceNo_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNational_InsuranceNo_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Employment_Status_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployment_Status_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Occupation_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOccupation_1
            End Get
        End Property
        
        ''' <summary>
        ''' The PreviousAddress properties have the same seven parts, in the same order, as the
        ''' PresentAddress ones. They return different fields, so a value read from one group never
        ''' comes from the other.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PreviousAddress_Line1_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreviousAddress_Line1_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PreviousAddress_Line2_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreviousAddress_Line2_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PreviousAddress_Line3_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreviousAddress_Line3_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PreviousAddress_Line4_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreviousAddress_Line4_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PreviousAddress_PostCode_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreviousAddress_PostCode_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PreviousAddress_Years_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreviousAddress_Years_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PreviousAddress_Months_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreviousAddress_Months_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Relationship_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRelationship_1
            End Get
        End Property
        
        ''' <summary>
        ''' When a field may be empty, test row.IsNull(table.Basic_Income_1Column) first. CType on
        ''' DBNull.Value to a numeric type throws InvalidCastException, and IsNull accepts the
        ''' column object directly.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Basic_Income_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBasic_Income_1
            End Get
        End Property
        
        ''' <summary>
        ''' DoctorAddress has five parts, Line1 to Line4 and PostCode, with no Years or Months
        ''' columns beside them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DoctorAddress_Line1_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDoctorAddress_Line1_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DoctorAddress_Line2_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDoctorAddress_Line2_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DoctorAddress_Line3_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDoctorAddress_Line3_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DoctorAddress_Line4_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDoctorAddress_Line4_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DoctorAddress_PostCode_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDoctorAddress_PostCode_1
            End Get
        End Property
        
        ''' <summary>
        ''' EmployerAddress has the same five parts as DoctorAddress. The two EmployedTime
        ''' properties after it are separate columns that return their own fields.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmployerAddress_Line1_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployerAddress_Line1_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmployerAddress_Line2_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployerAddress_Line2_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmployerAddress_Line3_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployerAddress_Line3_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmployerAddress_Line4_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployerAddress_Line4_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmployerAddress_PostCode_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployerAddress_PostCode_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmployedTime_Years_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployedTime_Years_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmployedTime_Months_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployedTime_Months_1
            End Get
        End Property
        
        ''' <summary>
        ''' The _2 block starts here. Each of its properties returns a field that differs from the
        ''' field of its _1 counterpart, so reading one property never reads the other.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Title_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTitle_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FirstName_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFirstName_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Surname_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSurname_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PreviousSurname_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreviousSurname_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DOB_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOB_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AgeNext_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAgeNext_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MaritalStatus_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMaritalStatus_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Sex_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSex_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Smoker_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSmoker_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Nationality_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNationality_2
            End Get
        End Property
        
        ''' <summary>
        ''' The _2 PresentAddress group repeats the seven parts of the _1 group in the same order,
        ''' from Line1 to Months.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PresentAddress_Line1_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPresentAddress_Line1_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PresentAddress_Line2_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPresentAddress_Line2_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PresentAddress_Line3_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPresentAddress_Line3_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PresentAddress_Line4_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPresentAddress_Line4_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PresentAddress_PostCode_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPresentAddress_PostCode_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PresentAddress_Years_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPresentAddress_Years_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PresentAddress_Months_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPresentAddress_Months_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Home_Tel_No_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnHome_Tel_No_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Work_Tel_No_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnWork_Tel_No_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Mobile_Tel_No_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMobile_Tel_No_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Fax_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFax_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Email_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmail_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Best_Time_To_Contact_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBest_Time_To_Contact_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property National_InsuranceNo_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNational_InsuranceNo_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Employment_Status_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployment_Status_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Occupation_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOccupation_2
            End Get
        End Property
        
        ''' <summary>
        ''' The _2 PreviousAddress group, like its _1 counterpart, has the same seven parts as the
        ''' PresentAddress group just above it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PreviousAddress_Line1_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreviousAddress_Line1_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PreviousAddress_Line2_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreviousAddress_Line2_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PreviousAddress_Line3_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreviousAddress_Line3_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PreviousAddress_Line4_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreviousAddress_Line4_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PreviousAddress_PostCode_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreviousAddress_PostCode_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PreviousAddress_Years_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreviousAddress_Years_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PreviousAddress_Months_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreviousAddress_Months_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Relationship_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRelationship_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Basic_Income_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBasic_Income_2
            End Get
        End Property
        
        ''' <summary>
        ''' The _2 DoctorAddress group has the same five parts as the _1 group, Line1 to Line4 and
        ''' PostCode.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DoctorAddress_Line1_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDoctorAddress_Line1_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DoctorAddress_Line2_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDoctorAddress_Line2_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DoctorAddress_Line3_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDoctorAddress_Line3_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DoctorAddress_Line4_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDoctorAddress_Line4_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DoctorAddress_PostCode_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDoctorAddress_PostCode_2
            End Get
        End Property
        
        ''' <summary>
        ''' Like every getter above, this one returns its field as it stands, with no lookup or
        ''' check. It is a different field from the one EmployerAddress_Line1_1Column returns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmployerAddress_Line1_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmployerAddress_Line1_2
            End Get
        End Property
        
    End Class
    
End Class
