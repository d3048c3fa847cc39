' Defines strongly typed DataTable classes inside a DataSet: a user-logins table keyed on the pair
' UserRef and AccountName, a news table keyed on UID, and a reports table whose columns are
' exposed through properties. Each table builds its columns and primary-key constraint in
' InitClass and caches the DataColumn objects in fields; InitVars looks those fields up again by
' column name whenever the columns came from somewhere else, such as cloning or deserialization.
' New rows come from NewRow, which the base class routes through NewRowFromBuilder so that a typed
' row is returned, and the Add...Row overloads fill those rows by position in column order. Row
' change and delete notifications go through the base handlers first and are then raised again as
' typed events. GetTypedTableSchema gives XML serialization a schema type and adds the containing
' DataSet's schema to the caller's schema set unless a matching one is already there.
Partial Public Class UserData
    Inherits DataSet

    Partial Public Class UserLoginsDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Fills a new typed row by position. The eleven values must stay in the same order as the
        ''' Columns.Add calls in InitClass, because ItemArray assigns by index. Rows.Add then
        ''' enforces the primary key, so a second row with the same UserRef and AccountName makes
        ''' the add throw and the row is not kept. Both date parameters are Date values and so can
        ''' never be null here.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Overloads Function AddUserLoginsRow(ByVal UserRef As String, ByVal AccountName As String, ByVal UID As String, ByVal Last_Modified_Date As Date, ByVal Last_Modified_By As String, ByVal Created_Date As Date, ByVal Created_By As String, ByVal UserName As String, ByVal LoginPassWord As String, ByVal Notes As String, ByVal OtherData As String) As UserLoginsRow
            ' NewRow returns a UserLoginsRow because the base class builds every row through
            ' NewRowFromBuilder, so this cast does not fail.
            Dim rowUserLoginsRow As UserLoginsRow = CType(Me.NewRow, UserLoginsRow)
            Dim columnValuesArray() As Object = New Object() {UserRef, AccountName, UID, Last_Modified_Date, Last_Modified_By, Created_Date, Created_By, UserName, LoginPassWord, Notes, OtherData}
            rowUserLoginsRow.ItemArray = columnValuesArray
            ' The duplicate-key check runs on this add, after the values have been assigned to the
            ' detached row.
            Me.Rows.Add(rowUserLoginsRow)
            Return rowUserLoginsRow
        End Function

        ''' <summary>
        ''' Looks a row up by its primary key. The two values must be given in key order, UserRef
        ''' then AccountName, as declared in the constraint in InitClass. Returns Nothing when no
        ''' row matches.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function FindByUserRefAccountName(ByVal UserRef As String, ByVal AccountName As String) As UserLoginsRow
            Return CType(Me.Rows.Find(New Object() {UserRef, AccountName}), UserLoginsRow)
        End Function

        ''' <summary>
        ''' Enumerates the untyped Rows collection, so items come out as DataRow objects that
        ''' callers must cast to UserLoginsRow.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' The base Clone copies the schema into a fresh instance produced by CreateInstance.
        ''' InitVars then points the cached column fields at the clone's own columns, so that typed
        ''' accessors on the clone do not refer to this table's columns.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As DataTable
            Dim cln As UserLoginsDataTable = CType(MyBase.Clone, UserLoginsDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Lets base-class operations such as Clone create a UserLoginsDataTable rather than a
        ''' plain DataTable, which is what makes the cast in Clone valid.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As DataTable
            Return New UserLoginsDataTable
        End Function

        ''' <summary>
        ''' Binds each cached column field by name to the column already present in Columns; a name
        ''' that is absent from the collection leaves that field Nothing. This is needed whenever
        ''' the columns were created by something other than InitClass.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnUserRef = MyBase.Columns("UserRef")
            Me.columnAccountName = MyBase.Columns("AccountName")
            Me.columnUID = MyBase.Columns("UID")
            Me.columnLast_Modified_Date = MyBase.Columns("Last_Modified_Date")
            Me.columnLast_Modified_By = MyBase.Columns("Last_Modified_By")
            Me.columnCreated_Date = MyBase.Columns("Created_Date")
            Me.columnCreated_By = MyBase.Columns("Created_By")
            Me.columnUserName = MyBase.Columns("UserName")
            Me.columnLoginPassWord = MyBase.Columns("LoginPassWord")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnOtherData = MyBase.Columns("OtherData")
        End Sub

        ''' <summary>
        ''' Creates the columns in the order that fixes their ItemArray positions, then declares
        ''' UserRef plus AccountName as the primary key and forbids DBNull in both key columns.
        ''' Reordering these Add calls would silently shift the values written by AddUserLoginsRow.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnUserRef = New DataColumn("UserRef", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserRef)
            Me.columnAccountName = New DataColumn("AccountName", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountName)
            Me.columnUID = New DataColumn("UID", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUID)
            Me.columnLast_Modified_Date = New DataColumn("Last_Modified_Date", GetType(Date), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_Date)
            Me.columnLast_Modified_By = New DataColumn("Last_Modified_By", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_By)
            Me.columnCreated_Date = New DataColumn("Created_Date", GetType(Date), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_Date)
            Me.columnCreated_By = New DataColumn("Created_By", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_By)
            Me.columnUserName = New DataColumn("UserName", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserName)
            Me.columnLoginPassWord = New DataColumn("LoginPassWord", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoginPassWord)
            Me.columnNotes = New DataColumn("Notes", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
            Me.columnOtherData = New DataColumn("OtherData", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOtherData)
            ' The final True makes this constraint the table's primary key, which is the key that
            ' Rows.Find in FindByUserRefAccountName searches.
            Me.Constraints.Add(New UniqueConstraint("UserDataKey9", New DataColumn() {Me.columnUserRef, Me.columnAccountName}, True))
            Me.columnUserRef.AllowDBNull = False
            Me.columnAccountName.AllowDBNull = False
        End Sub

        ''' <summary>
        ''' Returns a detached typed row; it joins the table only once it is passed to Rows.Add.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewUserLoginsRow() As UserLoginsRow
            Return CType(Me.NewRow, UserLoginsRow)
        End Function

        ''' <summary>
        ''' The base class calls this whenever it builds a row, as NewRow does, so every row created
        ''' by this table is a UserLoginsRow.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New UserLoginsRow(builder)
        End Function

        ''' <summary>
        ''' Tells the base class which row type to use when it creates typed arrays of rows.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(UserLoginsRow)
        End Function

        ''' <summary>
        ''' Lets base-class listeners run first, then raises the notification again with the row
        ''' already cast. The check on the event's backing field skips building the argument object
        ''' when nobody has subscribed.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.UserLoginsRowChangedEvent) Is Nothing) Then
                RaiseEvent UserLoginsRowChanged(Me, New UserLoginsRowChangeEvent(CType(e.Row, UserLoginsRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Uses the same ordering for the before-change notification; a handler that throws here
        ''' stops the pending change.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.UserLoginsRowChangingEvent) Is Nothing) Then
                RaiseEvent UserLoginsRowChanging(Me, New UserLoginsRowChangeEvent(CType(e.Row, UserLoginsRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Raised after a row has been marked deleted, with the row cast to UserLoginsRow.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.UserLoginsRowDeletedEvent) Is Nothing) Then
                RaiseEvent UserLoginsRowDeleted(Me, New UserLoginsRowChangeEvent(CType(e.Row, UserLoginsRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Raised before deletion, after the base handlers, so that typed subscribers see the row
        ''' while it still holds its current values.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.UserLoginsRowDeletingEvent) Is Nothing) Then
                RaiseEvent UserLoginsRowDeleting(Me, New UserLoginsRowChangeEvent(CType(e.Row, UserLoginsRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Removes the row from the collection outright, unlike DataRow.Delete, which only marks it
        ''' until AcceptChanges.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveUserLoginsRow(ByVal row As UserLoginsRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Builds the XML schema type that serializers see for this table: a sequence of any number
        ''' of XML Schema elements followed by one diffgram element, both processed laxly, plus
        ''' fixed namespace and tableTypeName attributes. As a side effect it adds the whole
        ''' UserData schema to xs unless a schema under the same target namespace already compares
        ''' equal.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence
            ' A throwaway UserData instance supplies both the DataSet namespace for the fixed
            ' attribute and the schema registered below.
            Dim ds As UserData = New UserData
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            ' MinOccurs 0 together with MaxOccurs Decimal.MaxValue makes the inline-schema element
            ' optional and unbounded.
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' MinOccurs 1 with the default MaxOccurs of 1 requires exactly one diffgram element.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "UserLoginsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' This schema describes the whole DataSet; comparing it against the schemas already in
            ' xs avoids adding a second copy under the same target namespace.
            Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' A byte comparison is needed only when xs already holds a schema for this namespace;
            ' otherwise the schema is added directly at the end.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream
                Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream
                Try
                    Dim schema As System.Xml.Schema.XmlSchema = Nothing
                    ' s1 holds the serialized form of this DataSet's schema, written once; each
                    ' candidate schema is written into s2 for comparison.
                    dsSchema.Write(s1)
                    Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current, System.Xml.Schema.XmlSchema)
                        ' Clearing s2 before each write keeps bytes left over from the previous
                        ' candidate from inflating its length.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' A candidate of a different length is ruled out without reading any
                        ' bytes.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0

                            ' Reads both streams in step until s1 is used up or a byte differs.
                            ' For example, two 10-byte streams that first differ at zero-based
                            ' byte 3 stop with Position 4, so the test below fails and the next
                            ' candidate is tried.
                            Do While ((s1.Position <> s1.Length) _
                                        AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            ' Reaching the end of s1 counts as a match: the function returns early
                            ' and leaves xs unchanged.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If

                    Loop
                Finally
                    ' Runs whether the loop returned early or ran out of candidates, so both
                    ' memory streams are closed on every path.
                    If (Not (s1) Is Nothing) Then
                        s1.Close()
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close()
                    End If
                End Try
            End If
            ' Reached when the namespace was absent or no candidate compared equal.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Serializable(), _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class NewsDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' These column fields are set by InitClass for a new table and by InitVars after cloning
        ''' or deserialization; the ...Column properties return them unchanged.
        ''' </summary>
        Private columnUID As DataColumn

        Private columnLast_Modified_Date As DataColumn

        Private columnLast_Modified_By As DataColumn

        Private columnCreated_Date As DataColumn

        Private columnCreated_By As DataColumn

        Private columnNewsTitle As DataColumn

        Private columnNewsText As DataColumn

        Private columnBranch As DataColumn

        Private columnURL As DataColumn

        ''' <summary>
        ''' Builds an empty table named News with its full set of columns. BeginInit and EndInit
        ''' bracket InitClass so that the columns and the key constraint are applied as one
        ''' initialization.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "News"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Copies table-level settings from an existing table without creating any columns.
        ''' CaseSensitive, Locale and Namespace are copied only when they differ from the owning
        ''' DataSet's values, so otherwise this table keeps inheriting them. The table must belong
        ''' to a DataSet, because table.DataSet is read without a check.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their names as text rather than as objects.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        ''' <summary>
        ''' The base constructor restores the columns from serialized data. InitVars then binds the
        ''' cached fields to those columns; without it every ...Column property would return
        ''' Nothing.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        ''' <summary>
        ''' Returns the primary-key column, which InitClass makes non-null and unique.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property UIDColumn() As DataColumn
            Get
                Return Me.columnUID
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Last_Modified_DateColumn() As DataColumn
            Get
                Return Me.columnLast_Modified_Date
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Last_Modified_ByColumn() As DataColumn
            Get
                Return Me.columnLast_Modified_By
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Created_DateColumn() As DataColumn
            Get
                Return Me.columnCreated_Date
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Created_ByColumn() As DataColumn
            Get
                Return Me.columnCreated_By
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property NewsTitleColumn() As DataColumn
            Get
                Return Me.columnNewsTitle
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property NewsTextColumn() As DataColumn
            Get
                Return Me.columnNewsText
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property BranchColumn() As DataColumn
            Get
                Return Me.columnBranch
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property URLColumn() As DataColumn
            Get
                Return Me.columnURL
            End Get
        End Property

        ''' <summary>
        ''' Hidden from property browsers. The count covers every entry in Rows, including rows that
        ''' are marked deleted but not yet accepted.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Indexes Rows by position and casts the result; an index outside 0 to Count minus 1
        ''' throws from the Rows collection.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As NewsRow
            Get
                Return CType(Me.Rows(index), NewsRow)
            End Get
        End Property

        ''' <summary>
        ''' These typed events are raised by the OnRow... overrides after the base handlers have
        ''' run, and they carry the row already cast to NewsRow.
        ''' </summary>
        Public Event NewsRowChanging As NewsRowChangeEventHandler

        Public Event NewsRowChanged As NewsRowChangeEventHandler

        Public Event NewsRowDeleting As NewsRowChangeEventHandler

        Public Event NewsRowDeleted As NewsRowChangeEventHandler

        ''' <summary>
        ''' Adds a row built elsewhere, normally by NewNewsRow; the UID key is checked on this add.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddNewsRow(ByVal row As NewsRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' The nine values fill the columns by position in InitClass order, with UID first. If the
        ''' UID duplicates an existing one, Rows.Add throws and the row is not added.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddNewsRow(ByVal UID As String, ByVal Last_Modified_Date As Date, ByVal Last_Modified_By As String, ByVal Created_Date As Date, ByVal Created_By As String, ByVal NewsTitle As String, ByVal NewsText As String, ByVal Branch As String, ByVal URL As String) As NewsRow
            Dim rowNewsRow As NewsRow = CType(Me.NewRow, NewsRow)
            Dim columnValuesArray() As Object = New Object() {UID, Last_Modified_Date, Last_Modified_By, Created_Date, Created_By, NewsTitle, NewsText, Branch, URL}
            rowNewsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowNewsRow)
            Return rowNewsRow
        End Function

        ''' <summary>
        ''' Single-column primary-key lookup that returns Nothing when no row has this UID.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function FindByUID(ByVal UID As String) As NewsRow
            Return CType(Me.Rows.Find(New Object() {UID}), NewsRow)
        End Function

        ''' <summary>
        ''' Yields untyped DataRow items from Rows; callers cast them to NewsRow.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Clones through CreateInstance, then calls InitVars so the clone's cached fields point at
        ''' its own columns.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As DataTable
            Dim cln As NewsDataTable = CType(MyBase.Clone, NewsDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Makes base-class copies such as Clone produce a NewsDataTable, so the cast in Clone
        ''' holds.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As DataTable
            Return New NewsDataTable
        End Function

        ''' <summary>
        ''' Binds the nine cached fields by column name; any name that is missing from Columns
        ''' leaves its field Nothing.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnUID = MyBase.Columns("UID")
            Me.columnLast_Modified_Date = MyBase.Columns("Last_Modified_Date")
            Me.columnLast_Modified_By = MyBase.Columns("Last_Modified_By")
            Me.columnCreated_Date = MyBase.Columns("Created_Date")
            Me.columnCreated_By = MyBase.Columns("Created_By")
            Me.columnNewsTitle = MyBase.Columns("NewsTitle")
            Me.columnNewsText = MyBase.Columns("NewsText")
            Me.columnBranch = MyBase.Columns("Branch")
            Me.columnURL = MyBase.Columns("URL")
        End Sub

        ''' <summary>
        ''' The order of the Add calls fixes the positions used by AddNewsRow. UID becomes the
        ''' primary key through the constraint's True argument and is also marked non-null and
        ''' unique.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnUID = New DataColumn("UID", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUID)
            Me.columnLast_Modified_Date = New DataColumn("Last_Modified_Date", GetType(Date), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_Date)
            Me.columnLast_Modified_By = New DataColumn("Last_Modified_By", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_By)
            Me.columnCreated_Date = New DataColumn("Created_Date", GetType(Date), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_Date)
            Me.columnCreated_By = New DataColumn("Created_By", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_By)
            Me.columnNewsTitle = New DataColumn("NewsTitle", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNewsTitle)
            Me.columnNewsText = New DataColumn("NewsText", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNewsText)
            Me.columnBranch = New DataColumn("Branch", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBranch)
            Me.columnURL = New DataColumn("URL", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnURL)
            Me.Constraints.Add(New UniqueConstraint("UserDataKey10", New DataColumn() {Me.columnUID}, True))
            Me.columnUID.AllowDBNull = False
            Me.columnUID.Unique = True
        End Sub

        ''' <summary>
        ''' Returns a detached NewsRow that has default values until it is filled and added.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewNewsRow() As NewsRow
            Return CType(Me.NewRow, NewsRow)
        End Function

        ''' <summary>
        ''' Makes every row this table builds a NewsRow, which the casts in NewNewsRow and
        ''' AddNewsRow depend on.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New NewsRow(builder)
        End Function

        ''' <summary>
        ''' Reports NewsRow as the row type the base class uses for typed row arrays.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(NewsRow)
        End Function

        ''' <summary>
        ''' Base listeners run before the typed NewsRowChanged event, which is raised only when a
        ''' handler is attached.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.NewsRowChangedEvent) Is Nothing) Then
                RaiseEvent NewsRowChanged(Me, New NewsRowChangeEvent(CType(e.Row, NewsRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' A handler that throws from this before-change event stops the pending change.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.NewsRowChangingEvent) Is Nothing) Then
                RaiseEvent NewsRowChanging(Me, New NewsRowChangeEvent(CType(e.Row, NewsRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Raised once the row has been marked deleted; its original values stay readable through
        ''' the row's version accessors.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.NewsRowDeletedEvent) Is Nothing) Then
                RaiseEvent NewsRowDeleted(Me, New NewsRowChangeEvent(CType(e.Row, NewsRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Raised before deletion, while the row still holds its current values.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.NewsRowDeletingEvent) Is Nothing) Then
                RaiseEvent NewsRowDeleting(Me, New NewsRowChangeEvent(CType(e.Row, NewsRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Takes the row out of the collection immediately instead of marking it deleted.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveNewsRow(ByVal row As NewsRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Builds the same schema type as the user-logins table apart from tableTypeName. It also
        ''' adds the UserData schema to xs unless a same-namespace schema there matches its
        ''' serialized bytes.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence
            Dim ds As UserData = New UserData
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "NewsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' A comparison is needed only when xs already holds schemas under the DataSet's target
            ' namespace.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream
                Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream
                Try
                    Dim schema As System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current, System.Xml.Schema.XmlSchema)
                        ' s2 is emptied before each candidate so that its length reflects only
                        ' that candidate.
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0

                            ' The scan stops at the end of s1 or at the first read where the two
                            ' bytes differ.
                            Do While ((s1.Position <> s1.Length) _
                                        AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            ' Reaching the end of s1 means the schema is treated as present
                            ' already, so xs is left unchanged.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If

                    Loop
                Finally
                    ' Closes both streams on every exit from the try block, including the early
                    ' return.
                    If (Not (s1) Is Nothing) Then
                        s1.Close()
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close()
                    End If
                End Try
            End If
            ' Reached when nothing in xs matched, so the DataSet schema is added before the type
            ' is returned.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Partial Public Class ReportsDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Builds an empty table named Reports, running InitClass between BeginInit and EndInit so
        ''' that its columns are set up together.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "Reports"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Copies only table-level settings from an existing table and creates no columns; the
        ''' table must belong to a DataSet, because table.DataSet is dereferenced.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Compares locales by their names, so two distinct objects for the same culture are
            ' treated as equal and the locale is not copied.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        ''' <summary>
        ''' After the base constructor has restored the columns, InitVars is needed so that the
        ''' ...Column properties return them rather than Nothing.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        ''' <summary>
        ''' Each ...Column property hands back the field cached at construction, cloning or
        ''' deserialization, without looking anything up by name.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property UIDColumn() As DataColumn
            Get
                Return Me.columnUID
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Last_Modified_DateColumn() As DataColumn
            Get
                Return Me.columnLast_Modified_Date
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Last_Modified_ByColumn() As DataColumn
            Get
                Return Me.columnLast_Modified_By
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Created_DateColumn() As DataColumn
            Get
                Return Me.columnCreated_Date
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Created_ByColumn() As DataColumn
            Get
                Return Me.columnCreated_By
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DescriptionColumn() As DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ReportNameColumn() As DataColumn
            Get
                Return Me.columnReportName
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property EmailToColumn() As DataColumn
            Get
                Return Me.columnEmailTo
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FrequencyColumn() As DataColumn
            Get
                Return Me.columnFrequency
            End Get
        End Property
    End Class
End Class
