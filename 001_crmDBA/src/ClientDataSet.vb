' Defines a strongly typed ADO.NET DataSet with two nested typed tables, ClientAdmin and
' Documents, that expose each column as a property and each row as a typed row object. A new table
' builds its columns inside BeginInit/EndInit, while a deserialized or cloned table already has
' its columns and only rebinds its cached column fields by name through InitVars. Rows are made
' through NewRow, which the row-builder override turns into typed rows, then added with the Add
' overloads and looked up by primary key with the Find methods. Base row events are re-raised as
' typed events, and the static schema provider registers the DataSet's XML schema in a schema set
' unless an identical copy is already there.
Option Strict Off
Option Explicit On

Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' Typed table of sixteen columns whose rows are identified by the composite key ClientRef,
    ''' ProductID, ID. XML serializers ask GetTypedTableSchema for this type's schema, as the schema
    ''' provider attribute names it.
    ''' </summary>
    <Global.System.Serializable(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Public Class ClientAdminDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' Each column field caches the DataColumn so the typed properties avoid a lookup by name.
        ''' InitClass sets the fields when it creates the columns, and InitVars sets them again when
        ''' the columns already exist.
        ''' </summary>
        Private columnClientRef As Global.System.Data.DataColumn

        Private columnProductID As Global.System.Data.DataColumn

        Private columnID As Global.System.Data.DataColumn

        Private columnDescription As Global.System.Data.DataColumn

        Private columnDocRef As Global.System.Data.DataColumn

        Private columnFollow_Up_Days As Global.System.Data.DataColumn

        Private columnStatus As Global.System.Data.DataColumn

        Private columnTaskID As Global.System.Data.DataColumn

        Private columnGroupName As Global.System.Data.DataColumn

        Private columnCompliance As Global.System.Data.DataColumn

        Private columnProductStatus As Global.System.Data.DataColumn

        Private columnUID As Global.System.Data.DataColumn

        Private columnLast_Modified_Date As Global.System.Data.DataColumn

        Private columnLast_Modified_By As Global.System.Data.DataColumn

        Private columnCreated_Date As Global.System.Data.DataColumn

        Private columnCreated_By As Global.System.Data.DataColumn

        ''' <summary>
        ''' Builds an empty ClientAdmin table with all its columns and its key constraint.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "ClientAdmin"
            ' BeginInit and EndInit bracket column and constraint creation, so the constraint
            ' defined in InitClass is applied once the whole schema is in place.
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Copies table-level settings from an untyped table but adds no columns, so the column
        ''' fields stay Nothing until columns exist and InitVars runs. The source table must belong
        ''' to a DataSet, because that DataSet's settings are read here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            ' A setting is copied only when the source table overrides its DataSet's value, so a
            ' table that just inherits it keeps inheriting it here.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared through their culture names, not by object reference.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied every time, with no comparison against the
            ' DataSet.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        ''' <summary>
        ''' Deserialization constructor. The base constructor restores the columns and rows from the
        ''' stream, then InitVars binds the cached fields to those restored columns. Without that
        ''' step every column property would return Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        ''' <summary>
        ''' Each column property returns the cached DataColumn. Callers use it for indexing rows,
        ''' expressions or bindings without spelling the column name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ClientRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClientRef
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ProductIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProductID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DocRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocRef
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Follow_Up_DaysColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFollow_Up_Days
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatus
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property TaskIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaskID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property GroupNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroupName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ComplianceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompliance
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ProductStatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProductStatus
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property UIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Last_Modified_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLast_Modified_Date
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Last_Modified_ByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLast_Modified_By
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Created_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreated_Date
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Created_ByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreated_By
            End Get
        End Property

        ''' <summary>
        ''' Reports Rows.Count, which also counts rows marked Deleted until changes are accepted.
        ''' Browsable(False) hides it from designer property grids.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Returns the row at a zero-based position as a typed row. The cast cannot fail because
        ''' NewRowFromBuilder makes every row of this table a ClientAdminRow. An index outside 0 to
        ''' Count-1 throws from the Rows collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As ClientAdminRow
            Get
                Return CType(Me.Rows(index), ClientAdminRow)
            End Get
        End Property

        ''' <summary>
        ''' These four events carry the typed row and the action. The On… overrides below raise them
        ''' after the base DataTable events.
        ''' </summary>
        Public Event ClientAdminRowChanging As ClientAdminRowChangeEventHandler

        Public Event ClientAdminRowChanged As ClientAdminRowChangeEventHandler

        Public Event ClientAdminRowDeleting As ClientAdminRowChangeEventHandler

        Public Event ClientAdminRowDeleted As ClientAdminRowChangeEventHandler

        ''' <summary>
        ''' Adds a row made by NewClientAdminRow. A row whose key duplicates an existing one throws
        ''' ConstraintException, and a row that already belongs to a table is rejected by the Rows
        ''' collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddClientAdminRow(ByVal row As ClientAdminRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Creates, fills and appends a row in a single call, then returns it so the caller can
        ''' read or edit it further.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddClientAdminRow(ByVal ClientRef As String, ByVal ProductID As String, ByVal ID As String, ByVal Description As String, ByVal DocRef As String, ByVal Follow_Up_Days As Short, ByVal Status As String, ByVal TaskID As String, ByVal GroupName As String, ByVal Compliance As Boolean, ByVal ProductStatus As String, ByVal UID As String, ByVal Last_Modified_Date As Date, ByVal Last_Modified_By As String, ByVal Created_Date As Date, ByVal Created_By As String) As ClientAdminRow
            Dim rowClientAdminRow As ClientAdminRow = CType(Me.NewRow, ClientAdminRow)
            ' Values must follow the column order set up in InitClass: the sixth entry goes to
            ' Follow_Up_Days as a Short and the tenth to Compliance as a Boolean. For example,
            ' ("C1","P1","1",…) fills ClientRef, ProductID and ID in that order.
            Dim columnValuesArray() As Object = New Object() {ClientRef, ProductID, ID, Description, DocRef, Follow_Up_Days, Status, TaskID, GroupName, Compliance, ProductStatus, UID, Last_Modified_Date, Last_Modified_By, Created_Date, Created_By}
            ' Assigning ItemArray converts each value to its column's type. A Nothing entry takes
            ' the column default, DBNull, which the three key columns reject when the row is
            ' added.
            rowClientAdminRow.ItemArray = columnValuesArray
            ' Adding the row enforces the unique key. Adding ("C1","P1","1") twice throws on the
            ' second call, while ("C1","P1","2") is accepted because its ID differs.
            Me.Rows.Add(rowClientAdminRow)
            Return rowClientAdminRow
        End Function

        ''' <summary>
        ''' Looks up a row by the primary key, passing the values in the same order as the key
        ''' columns. It returns Nothing when no row matches. Whether "c1" matches "C1" follows the
        ''' table's CaseSensitive setting.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function FindByClientRefProductIDID(ByVal ClientRef As String, ByVal ProductID As String, ByVal ID As String) As ClientAdminRow
            Return CType(Me.Rows.Find(New Object() {ClientRef, ProductID, ID}), ClientAdminRow)
        End Function

        ''' <summary>
        ''' Enumerates the raw DataRow objects as Object, including rows marked Deleted, so callers
        ''' cast each one and check its RowState when that matters.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' The base Clone copies the schema into a new instance obtained from CreateInstance.
        ''' InitVars then points the clone's cached fields at the clone's own columns instead of
        ''' leaving them unset.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ClientAdminDataTable = CType(MyBase.Clone, ClientAdminDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Lets base operations such as Clone and Copy create this typed table instead of a plain
        ''' DataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ClientAdminDataTable
        End Function

        ''' <summary>
        ''' Rebinds every cached column field by name. A name that is not present in Columns yields
        ''' Nothing, so renaming a column in InitClass also requires changing it here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnClientRef = MyBase.Columns("ClientRef")
            Me.columnProductID = MyBase.Columns("ProductID")
            Me.columnID = MyBase.Columns("ID")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnDocRef = MyBase.Columns("DocRef")
            Me.columnFollow_Up_Days = MyBase.Columns("Follow_Up_Days")
            Me.columnStatus = MyBase.Columns("Status")
            Me.columnTaskID = MyBase.Columns("TaskID")
            Me.columnGroupName = MyBase.Columns("GroupName")
            Me.columnCompliance = MyBase.Columns("Compliance")
            Me.columnProductStatus = MyBase.Columns("ProductStatus")
            Me.columnUID = MyBase.Columns("UID")
            Me.columnLast_Modified_Date = MyBase.Columns("Last_Modified_Date")
            Me.columnLast_Modified_By = MyBase.Columns("Last_Modified_By")
            Me.columnCreated_Date = MyBase.Columns("Created_Date")
            Me.columnCreated_By = MyBase.Columns("Created_By")
        End Sub

        ''' <summary>
        ''' Creates the columns in a fixed order, and that order fixes the ordinals the ItemArray in
        ''' AddClientAdminRow relies on. None of the columns has a default expression.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnClientRef = New Global.System.Data.DataColumn("ClientRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientRef)
            Me.columnProductID = New Global.System.Data.DataColumn("ProductID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProductID)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnDocRef = New Global.System.Data.DataColumn("DocRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocRef)
            ' Follow_Up_Days is the only numeric column and is stored as Short, so values must fit
            ' in -32768 to 32767.
            Me.columnFollow_Up_Days = New Global.System.Data.DataColumn("Follow_Up_Days", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFollow_Up_Days)
            Me.columnStatus = New Global.System.Data.DataColumn("Status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatus)
            Me.columnTaskID = New Global.System.Data.DataColumn("TaskID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaskID)
            Me.columnGroupName = New Global.System.Data.DataColumn("GroupName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupName)
            Me.columnCompliance = New Global.System.Data.DataColumn("Compliance", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompliance)
            Me.columnProductStatus = New Global.System.Data.DataColumn("ProductStatus", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProductStatus)
            Me.columnUID = New Global.System.Data.DataColumn("UID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUID)
            Me.columnLast_Modified_Date = New Global.System.Data.DataColumn("Last_Modified_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_Date)
            Me.columnLast_Modified_By = New Global.System.Data.DataColumn("Last_Modified_By", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_By)
            Me.columnCreated_Date = New Global.System.Data.DataColumn("Created_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_Date)
            Me.columnCreated_By = New Global.System.Data.DataColumn("Created_By", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_By)
            ' The last constructor argument marks this unique constraint as the primary key. That
            ' sets the table's PrimaryKey, which Rows.Find and FindByClientRefProductIDID depend
            ' on.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("ClientDataSetKey2", New Global.System.Data.DataColumn() {Me.columnClientRef, Me.columnProductID, Me.columnID}, True))
            ' The three key columns reject DBNull, so a row must have ClientRef, ProductID and ID
            ' before it can be added. All other columns accept DBNull.
            Me.columnClientRef.AllowDBNull = False
            Me.columnProductID.AllowDBNull = False
            Me.columnID.AllowDBNull = False
        End Sub

        ''' <summary>
        ''' Returns a detached row whose columns hold their defaults. It joins the table only when
        ''' passed to AddClientAdminRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewClientAdminRow() As ClientAdminRow
            Return CType(Me.NewRow, ClientAdminRow)
        End Function

        ''' <summary>
        ''' The base NewRow calls this to build every row, which is why each row in this table is a
        ''' ClientAdminRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ClientAdminRow(builder)
        End Function

        ''' <summary>
        ''' Tells the base table which row type it holds, so row arrays it creates are typed as
        ''' ClientAdminRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ClientAdminRow)
        End Function

        ''' <summary>
        ''' The base handling runs first, then the typed event wraps the same row and action (Add,
        ''' Change, Commit and so on). RaiseEvent does nothing when no handler is attached.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ClientAdminRowChanged(Me, New ClientAdminRowChangeEvent(CType(e.Row, ClientAdminRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before a change is applied, with the same row and action as the base event.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ClientAdminRowChanging(Me, New ClientAdminRowChangeEvent(CType(e.Row, ClientAdminRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised after a row is marked Deleted. The row still sits in Rows at this point, in the
        ''' Deleted state.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ClientAdminRowDeleted(Me, New ClientAdminRowChangeEvent(CType(e.Row, ClientAdminRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before a row is marked Deleted, with the row passed as a typed row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ClientAdminRowDeleting(Me, New ClientAdminRowChangeEvent(CType(e.Row, ClientAdminRow), e.Action))
        End Sub

        ''' <summary>
        ''' Rows.Remove deletes the row and accepts that deletion at once. The row leaves the
        ''' collection with no pending Deleted state, so an adapter update has no delete to send for
        ''' it. Use row.Delete when the deletion must reach the database.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveClientAdminRow(ByVal row As ClientAdminRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Schema provider for XML serialization. It returns a complex type made of two wildcard
        ''' elements and two fixed attributes. As a side effect it adds the whole DataSet schema to
        ''' xs, unless a byte-identical schema for the same target namespace is already present.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            ' A throwaway ClientDataSet supplies the namespace and the full schema, so this static
            ' method needs no instance of its own.
            Dim ds As ClientDataSet = New ClientDataSet
            ' The first wildcard allows any number of elements, from zero upward, from the XML
            ' Schema namespace. Decimal.MaxValue is how an unbounded MaxOccurs is expressed. Lax
            ' means elements are validated only when a schema for them is known.
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            ' The second wildcard requires at least one diffgram element, the format a DataSet
            ' uses to write rows together with their change state. MaxOccurs stays at its default
            ' of one.
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            ' Fixed attributes record the DataSet namespace and the table type name, which lets
            ' the consumer map the XML back to this table type.
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "ClientAdminDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' The comparison runs only when a schema with the same target namespace is already
            ' registered, so the schema is not added twice.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Try
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' Our schema is written once into s1, and each candidate is then written into
                    ' s2 for a byte comparison.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                        ' SetLength(0) empties s2 before each candidate is written, so leftover
                        ' bytes from the previous candidate cannot pass the length check.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Schemas of different serialized lengths cannot match, so only candidates
                        ' of equal length reach the byte loop.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0

                            ' Reads both streams in step and stops on the first differing byte or
                            ' at the end of s1.
                            Do While ((s1.Position <> s1.Length) _
                                        AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            ' Reaching the end of s1 counts as a match. The type is returned and
                            ' xs is left as it is.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If

                    Loop
                Finally
                    ' The Finally block closes both streams on every exit, including the early
                    ' return from inside the loop.
                    If (Not (s1) Is Nothing) Then
                        s1.Close()
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close()
                    End If
                End Try
            End If
            ' Reached when the namespace was not registered or no candidate matched. The schema is
            ' added, and any different schema for the same namespace stays alongside it.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
     Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Partial Public Class DocumentsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' Builds the Documents table, with its columns created by InitClass inside
        ''' BeginInit/EndInit as in ClientAdmin.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "Documents"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Copies table settings from an untyped table, taking CaseSensitive, Locale and Namespace
        ''' only when they differ from the source DataSet's. The source table must belong to a
        ''' DataSet, and no columns are created here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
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
        ''' The base constructor restores columns and rows from the stream, then InitVars binds the
        ''' column fields to them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        ''' <summary>
        ''' Each column property returns the cached DataColumn bound by InitVars.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ClientRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClientRef
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DocRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocRef
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ProductIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProductID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property TaskIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaskID
            End Get
        End Property

        ''' <summary>
        ''' Type is the one numeric column in this table and takes a Short in AddDocumentsRow.
        ''' Type_Description is a separate string column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnType
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Type_DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnType_Description
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Created_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreated_Date
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Created_ByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreated_By
            End Get
        End Property

        ''' <summary>
        ''' Returns the ext column as bound by InitVars, with no conversion or checks.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property extColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnext
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property UIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Last_Modified_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLast_Modified_Date
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Last_Modified_ByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLast_Modified_By
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SalesInfoUIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalesInfoUID
            End Get
        End Property

        ''' <summary>
        ''' Counts every row in Rows, including rows marked Deleted that have not yet been accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        <Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Returns the row at a zero-based index, cast to DocumentsRow. An index outside the range
        ''' throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As DocumentsRow
            Get
                Return CType(Me.Rows(index), DocumentsRow)
            End Get
        End Property

        ''' <summary>
        ''' Adds a row created by this table. Key and constraint checks happen during Rows.Add.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddDocumentsRow(ByVal row As DocumentsRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Creates a row, sets all fourteen columns from the arguments, adds it and returns it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddDocumentsRow(ByVal ClientRef As String, ByVal DocRef As String, ByVal ProductID As String, ByVal TaskID As String, ByVal Type As Short, ByVal Type_Description As String, ByVal Description As String, ByVal Created_Date As Date, ByVal Created_By As String, ByVal ext As String, ByVal UID As String, ByVal Last_Modified_Date As Date, ByVal Last_Modified_By As String, ByVal SalesInfoUID As String) As DocumentsRow
            Dim rowDocumentsRow As DocumentsRow = CType(Me.NewRow, DocumentsRow)
            ' Values must follow the column order, with ClientRef first, DocRef second and
            ' SalesInfoUID last, because ItemArray assigns by position.
            Dim columnValuesArray() As Object = New Object() {ClientRef, DocRef, ProductID, TaskID, Type, Type_Description, Description, Created_Date, Created_By, ext, UID, Last_Modified_Date, Last_Modified_By, SalesInfoUID}
            rowDocumentsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDocumentsRow)
            Return rowDocumentsRow
        End Function

        ''' <summary>
        ''' Looks up a row by ClientRef and DocRef, in that order. This relies on the table's
        ''' primary key being those two columns, and it returns Nothing when no row matches.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function FindByClientRefDocRef(ByVal ClientRef As String, ByVal DocRef As String) As DocumentsRow
            Return CType(Me.Rows.Find(New Object() {ClientRef, DocRef}), DocumentsRow)
        End Function

        ''' <summary>
        ''' Yields the untyped DataRow objects, including any marked Deleted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Clones the schema into a new DocumentsDataTable, then rebinds the clone's column fields
        ''' to its own columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DocumentsDataTable = CType(MyBase.Clone, DocumentsDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Lets base Clone and Copy create a DocumentsDataTable instead of a plain DataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DocumentsDataTable
        End Function

        ''' <summary>
        ''' Binds each column field by name. A name that is not found leaves its field Nothing, so
        ''' these names must match the column names exactly.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnClientRef = MyBase.Columns("ClientRef")
            Me.columnDocRef = MyBase.Columns("DocRef")
            Me.columnProductID = MyBase.Columns("ProductID")
            Me.columnTaskID = MyBase.Columns("TaskID")
            Me.columnType = MyBase.Columns("Type")
            Me.columnType_Description = MyBase.Columns("Type_Description")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnCreated_Date = MyBase.Columns("Created_Date")
            Me.columnCreated_By = MyBase.Columns("Created_By")
            Me.columnext = MyBase.Columns("ext")
            Me.columnUID = MyBase.Columns("UID")
            Me.columnLast_Modified_Date = MyBase.Columns("Last_Modified_Date")
            Me.columnLast_Modified_By = MyBase.Columns("Last_Modified_By")
            Me.columnSalesInfoUID = MyBase.Columns("SalesInfoUID")
        End Sub

    End Class

End Class
