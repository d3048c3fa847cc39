' Two strongly typed tables inside the UserData DataSet: one for status actions keyed by UID and
' one for firms keyed by Branch. InitClass builds each table's columns and a primary-key unique
' constraint, and InitVars re-reads the cached column fields by name after cloning or
' deserialization. Rows are created through NewRow, which calls NewRowFromBuilder, so every row is
' a typed row that the Add, Find and indexer casts rely on. The row event overrides let the base
' table do its work first and then raise a typed event. GetTypedTableSchema supplies the XML
' schema type used when a table is serialized on its own, adding the DataSet schema to the
' caller's set only when no byte-identical copy is already there.
Option Explicit On

Partial Public Class UserData
    Inherits DataSet

    Partial Public Class StatusActionsDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

#Region "START NEW"

        ''' <summary>
        ''' Builds a detached typed row, fills every column in one assignment and appends it. The
        ''' array order must match the column order set up in InitClass, because ItemArray assigns
        ''' by position. For example, DueDays is the eleventh value, so it lands in column index 10,
        ''' the Int32 column. A duplicate UID, or a row whose UID, ActionFor or ActionType ends up
        ''' as DBNull, makes Rows.Add throw, and the row is then not added.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddStatusActionsRow(ByVal UID As String, ByVal ProductType As String, ByVal Status As String, ByVal ActionFor As String, ByVal Description As String, ByVal EmailText As String, ByVal Created_Date As Date, ByVal Last_Modified_By As String, ByVal Last_Modified_Date As Date, ByVal Created_By As String, ByVal DueDays As Integer, ByVal ActionType As String, ByVal DocRef As String, ByVal ActionOccurance As String, ByVal DueDaysFrom As String, ByVal TaskStatus As String, ByVal EmailAddress As String) As StatusActionsRow
            ' NewRow goes through NewRowFromBuilder, so this cast to the typed row always succeeds
            ' for rows created by this table.
            Dim rowStatusActionsRow As StatusActionsRow = CType(Me.NewRow, StatusActionsRow)
            Dim columnValuesArray() As Object = New Object() {UID, ProductType, Status, ActionFor, Description, EmailText, Created_Date, Last_Modified_By, Last_Modified_Date, Created_By, DueDays, ActionType, DocRef, ActionOccurance, DueDaysFrom, TaskStatus, EmailAddress}
            ' Setting ItemArray once validates and stores all seventeen values together, rather
            ' than column by column.
            rowStatusActionsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowStatusActionsRow)
            Return rowStatusActionsRow
        End Function

        ''' <summary>
        ''' Looks up a row by the primary key that InitClass declares on UID. Returns Nothing when
        ''' no row has that UID, for example FindByUID("A1") on an empty table. Find only works
        ''' because that constraint is marked as the primary key.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function FindByUID(ByVal UID As String) As StatusActionsRow
            Return CType(Me.Rows.Find(New Object() {UID}), StatusActionsRow)
        End Function

        ''' <summary>
        ''' Enumerates the underlying Rows collection. Each item is a DataRow that can be cast to
        ''' StatusActionsRow, because this table only creates typed rows.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' The base Clone copies the schema into a new instance obtained from CreateInstance.
        ''' InitVars then points the clone's cached column fields at the clone's own columns, so its
        ''' column properties do not refer to columns from before the schema was copied.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As DataTable
            Dim cln As StatusActionsDataTable = CType(MyBase.Clone, StatusActionsDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' The base DataTable calls this when it needs a fresh table during Clone, so the copy is a
        ''' StatusActionsDataTable and not a plain DataTable.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As DataTable
            Return New StatusActionsDataTable()
        End Function

        ''' <summary>
        ''' Rebinds each cached column field by name from the existing Columns collection, without
        ''' creating columns. This is needed whenever the columns were built by someone other than
        ''' InitClass, as with Clone or the serialization constructor. A column missing from the
        ''' collection leaves its field as Nothing.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnUID = MyBase.Columns("UID")
            Me.columnProductType = MyBase.Columns("ProductType")
            Me.columnStatus = MyBase.Columns("Status")
            Me.columnActionFor = MyBase.Columns("ActionFor")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnEmailText = MyBase.Columns("EmailText")
            Me.columnCreated_Date = MyBase.Columns("Created_Date")
            Me.columnLast_Modified_By = MyBase.Columns("Last_Modified_By")
            Me.columnLast_Modified_Date = MyBase.Columns("Last_Modified_Date")
            Me.columnCreated_By = MyBase.Columns("Created_By")
            Me.columnDueDays = MyBase.Columns("DueDays")
            Me.columnActionType = MyBase.Columns("ActionType")
            Me.columnDocRef = MyBase.Columns("DocRef")
            Me.columnActionOccurance = MyBase.Columns("ActionOccurance")
            Me.columnDueDaysFrom = MyBase.Columns("DueDaysFrom")
            Me.columnTaskStatus = MyBase.Columns("TaskStatus")
            Me.columnEmailAddress = MyBase.Columns("EmailAddress")
        End Sub

        ''' <summary>
        ''' Creates all columns in the fixed order that AddStatusActionsRow depends on, then applies
        ''' the key and null rules. Reordering or inserting columns here requires the same change to
        ''' the value array in AddStatusActionsRow and to the names in InitVars.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnUID = New DataColumn("UID", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUID)
            Me.columnProductType = New DataColumn("ProductType", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProductType)
            Me.columnStatus = New DataColumn("Status", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatus)
            Me.columnActionFor = New DataColumn("ActionFor", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActionFor)
            Me.columnDescription = New DataColumn("Description", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnEmailText = New DataColumn("EmailText", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmailText)
            Me.columnCreated_Date = New DataColumn("Created_Date", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_Date)
            Me.columnLast_Modified_By = New DataColumn("Last_Modified_By", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_By)
            Me.columnLast_Modified_Date = New DataColumn("Last_Modified_Date", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_Date)
            Me.columnCreated_By = New DataColumn("Created_By", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_By)
            Me.columnDueDays = New DataColumn("DueDays", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDueDays)
            Me.columnActionType = New DataColumn("ActionType", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActionType)
            Me.columnDocRef = New DataColumn("DocRef", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocRef)
            Me.columnActionOccurance = New DataColumn("ActionOccurance", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActionOccurance)
            Me.columnDueDaysFrom = New DataColumn("DueDaysFrom", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDueDaysFrom)
            Me.columnTaskStatus = New DataColumn("TaskStatus", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaskStatus)
            Me.columnEmailAddress = New DataColumn("EmailAddress", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmailAddress)
            ' The True argument makes this constraint the table's primary key on UID, which
            ' Rows.Find in FindByUID needs. Adding a second row with the same UID throws a
            ' ConstraintException.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnUID}, True))
            Me.columnUID.AllowDBNull = False
            Me.columnUID.Unique = True
            ' ActionFor and ActionType must hold a value in every row. Rows where either is DBNull
            ' are rejected when added or changed.
            Me.columnActionFor.AllowDBNull = False
            Me.columnActionType.AllowDBNull = False
        End Sub

        ''' <summary>
        ''' Returns a detached typed row with default column values. It joins the table only when it
        ''' is added to Rows, so it can be filled in first.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewStatusActionsRow() As StatusActionsRow
            Return CType(Me.NewRow, StatusActionsRow)
        End Function

        ''' <summary>
        ''' NewRow calls this override, so every row this table creates is a StatusActionsRow
        ''' wrapping the base builder.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New StatusActionsRow(builder)
        End Function

        ''' <summary>
        ''' Reports the typed row class to the base DataTable, keeping rows it creates itself
        ''' consistent with NewRowFromBuilder.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(StatusActionsRow)
        End Function

        ''' <summary>
        ''' Calls the base first so standard RowChanged subscribers run, then raises the typed event
        ''' with the row cast to StatusActionsRow and the same action.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent StatusActionsRowChanged(Me, New StatusActionsRowChangeEvent(CType(e.Row, StatusActionsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Fires before a change is committed. The base handler runs first, then the typed
        ''' StatusActionsRowChanging event gets the typed row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent StatusActionsRowChanging(Me, New StatusActionsRowChangeEvent(CType(e.Row, StatusActionsRow), e.Action))
        End Sub

        ''' <summary>
        ''' After a row is deleted, the base event runs, then the typed StatusActionsRowDeleted
        ''' event is raised for the same row and action.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent StatusActionsRowDeleted(Me, New StatusActionsRowChangeEvent(CType(e.Row, StatusActionsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Runs before a deletion takes effect. It raises the base event first, then the typed
        ''' StatusActionsRowDeleting event.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent StatusActionsRowDeleting(Me, New StatusActionsRowChangeEvent(CType(e.Row, StatusActionsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Rows.Remove takes the row out of the collection at once, rather than marking it Deleted
        ''' as row.Delete does. The removal is therefore not kept as a pending change.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveStatusActionsRow(ByVal row As StatusActionsRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Builds the complex type that describes this table when it is serialized on its own. It
        ''' allows any number of XML Schema elements, then one required diffgram element, both
        ''' processed laxly, and fixes two attributes: the DataSet namespace and the table type
        ''' name. It also ensures the full UserData schema is in the caller's set.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As New System.Xml.Schema.XmlSchemaSequence()
            ' A throwaway UserData instance supplies the namespace and serializable schema used
            ' below.
            Dim ds As New UserData()
            Dim any1 As New System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As New System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As New System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' Fixing the namespace attribute to the DataSet's namespace ties this table type to
            ' the UserData schema that is added to xs further down.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As New System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "StatusActionsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' The set may already hold a schema for this target namespace, for example when
            ' several tables of the same DataSet are described. The schemas are then compared as
            ' bytes so an identical schema is not added twice.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As New System.IO.MemoryStream()
                Dim s2 As New System.IO.MemoryStream()
                Try
                    Dim schema As System.Xml.Schema.XmlSchema = Nothing
                    ' s1 holds the DataSet schema once, and each candidate schema under the same
                    ' namespace is written into s2 in turn.
                    dsSchema.Write(s1)
                    Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current, System.Xml.Schema.XmlSchema)
                        ' Truncating s2 before each write stops bytes from a longer earlier
                        ' candidate from lingering after a shorter one.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' A length mismatch rules out identity without reading any bytes.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0

                            ' Reads both streams in step and stops at the first differing byte or
                            ' at the end of s1. With two 10-byte streams that differ at the fourth
                            ' byte, s1 stops at position 4, short of 10, so the candidate is
                            ' skipped.
                            Do While ((s1.Position <> s1.Length) AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            ' Reaching the end of s1 means the candidate matched, so the type is
                            ' returned and the schema is not added again. The Finally block still
                            ' closes both streams.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If

                    Loop
                Finally
                    ' Runs on every exit path, including the early Return, so neither memory
                    ' stream is left open.
                    If (Not (s1) Is Nothing) Then
                        s1.Close()
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close()
                    End If
                End Try
            End If
            ' No identical schema was found, or the namespace was absent, so the DataSet schema is
            ' added to the caller's set before the type is returned.
            xs.Add(dsSchema)
            Return type
        End Function
#End Region

    End Class

    ''' <summary>
    ''' Typed table for firms keyed by Branch. It follows the same create, find, clone and event
    ''' pattern as StatusActionsDataTable, and the schema attribute points serializers at
    ''' GetTypedTableSchema.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), System.Serializable(), System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Public Class FirmsDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Cached references to this table's columns, set by InitClass when the table is built and
        ''' by InitVars after cloning or deserialization. The Column properties return them
        ''' directly.
        ''' </summary>
        Private columnBranch As DataColumn
        Private columnUID As DataColumn
        Private columnLast_Modified_Date As DataColumn
        Private columnLast_Modified_By As DataColumn
        Private columnCreated_Date As DataColumn
        Private columnCreated_By As DataColumn
        Private columnReference As DataColumn
        Private columnLastAuditDate As DataColumn
        Private columnContactName As DataColumn
        Private columnCompanyName As DataColumn
        Private columnTelephone As DataColumn
        Private columnFSANumber As DataColumn
        Private columnNetworkSplit As DataColumn

        ''' <summary>
        ''' Names the table and builds its schema between BeginInit and EndInit, so the columns and
        ''' the constraint are finished before they take effect.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "Firms"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Copies a source table's name, prefix and capacity. CaseSensitive, Locale and Namespace
        ''' are copied only when they differ from the source's DataSet, so otherwise the values
        ''' follow the owning DataSet. The source table must belong to a DataSet, or reading
        ''' table.DataSet here throws. No columns are created, and InitVars is not called here.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared through their string form, so two culture objects with the same
            ' name count as equal.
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
        ''' The base constructor restores the columns from the serialized data, and InitVars then
        ''' binds the cached fields to them. InitClass is not run, so no columns are duplicated.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property BranchColumn() As DataColumn
            Get
                Return Me.columnBranch
            End Get
        End Property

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
        Public ReadOnly Property ReferenceColumn() As DataColumn
            Get
                Return Me.columnReference
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property LastAuditDateColumn() As DataColumn
            Get
                Return Me.columnLastAuditDate
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ContactNameColumn() As DataColumn
            Get
                Return Me.columnContactName
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property CompanyNameColumn() As DataColumn
            Get
                Return Me.columnCompanyName
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property TelephoneColumn() As DataColumn
            Get
                Return Me.columnTelephone
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FSANumberColumn() As DataColumn
            Get
                Return Me.columnFSANumber
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property NetworkSplitColumn() As DataColumn
            Get
                Return Me.columnNetworkSplit
            End Get
        End Property

        ''' <summary>
        ''' Rows.Count includes rows marked Deleted until changes are accepted, so it can exceed the
        ''' number of live rows.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Casts the row at a position in Rows. An index outside 0 to Count - 1 throws, as with
        ''' Rows itself.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As FirmsRow
            Get
                Return CType(Me.Rows(index), FirmsRow)
            End Get
        End Property

        ''' <summary>
        ''' Typed counterparts of the base row events, raised by the On overrides below after the
        ''' base handlers run.
        ''' </summary>
        Public Event FirmsRowChanging As FirmsRowChangeEventHandler

        Public Event FirmsRowChanged As FirmsRowChangeEventHandler

        Public Event FirmsRowDeleting As FirmsRowChangeEventHandler

        Public Event FirmsRowDeleted As FirmsRowChangeEventHandler

        ''' <summary>
        ''' Adds a row that was already created, usually from NewFirmsRow. The row must come from
        ''' this table and satisfy the Branch key rules, or Rows.Add throws.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddFirmsRow(ByVal row As FirmsRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Fills a new typed row by position, in the order set up in InitClass, and appends it. For
        ''' example, NetworkSplit is the thirteenth value and fills the Decimal column at index 12.
        ''' A duplicate or DBNull Branch makes Rows.Add throw, and the row is then not added.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddFirmsRow(ByVal Branch As String, ByVal UID As String, ByVal Last_Modified_Date As Date, ByVal Last_Modified_By As String, ByVal Created_Date As Date, ByVal Created_By As String, ByVal Reference As String, ByVal LastAuditDate As Date, ByVal ContactName As String, ByVal CompanyName As String, ByVal Telephone As String, ByVal FSANumber As String, ByVal NetworkSplit As Decimal) As FirmsRow
            Dim rowFirmsRow As FirmsRow = CType(Me.NewRow, FirmsRow)
            Dim columnValuesArray() As Object = New Object() {Branch, UID, Last_Modified_Date, Last_Modified_By, Created_Date, Created_By, Reference, LastAuditDate, ContactName, CompanyName, Telephone, FSANumber, NetworkSplit}
            rowFirmsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowFirmsRow)
            Return rowFirmsRow
        End Function

        ''' <summary>
        ''' Finds a row by the Branch primary key declared in InitClass, returning Nothing when no
        ''' row matches.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function FindByBranch(ByVal Branch As String) As FirmsRow
            Return CType(Me.Rows.Find(New Object() {Branch}), FirmsRow)
        End Function

        ''' <summary>
        ''' Enumerates Rows directly. Items can be cast to FirmsRow because NewRowFromBuilder
        ''' creates every row of this table.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' After the base copies the schema into an instance from CreateInstance, InitVars points
        ''' the copy's cached fields at its own columns.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As DataTable
            Dim cln As FirmsDataTable = CType(MyBase.Clone, FirmsDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Lets the base Clone produce a FirmsDataTable instead of a plain DataTable.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As DataTable
            Return New FirmsDataTable()
        End Function

        ''' <summary>
        ''' Looks up each existing column by name and stores it in its field, creating nothing. A
        ''' renamed column would leave its field as Nothing.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnBranch = MyBase.Columns("Branch")
            Me.columnUID = MyBase.Columns("UID")
            Me.columnLast_Modified_Date = MyBase.Columns("Last_Modified_Date")
            Me.columnLast_Modified_By = MyBase.Columns("Last_Modified_By")
            Me.columnCreated_Date = MyBase.Columns("Created_Date")
            Me.columnCreated_By = MyBase.Columns("Created_By")
            Me.columnReference = MyBase.Columns("Reference")
            Me.columnLastAuditDate = MyBase.Columns("LastAuditDate")
            Me.columnContactName = MyBase.Columns("ContactName")
            Me.columnCompanyName = MyBase.Columns("CompanyName")
            Me.columnTelephone = MyBase.Columns("Telephone")
            Me.columnFSANumber = MyBase.Columns("FSANumber")
            Me.columnNetworkSplit = MyBase.Columns("NetworkSplit")
        End Sub

        ''' <summary>
        ''' Creates the thirteen columns in the order that AddFirmsRow and InitVars rely on, then
        ''' makes Branch the required, unique primary key. NetworkSplit is the only Decimal column,
        ''' and the three date columns are DateTime.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnBranch = New DataColumn("Branch", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBranch)
            Me.columnUID = New DataColumn("UID", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUID)
            Me.columnLast_Modified_Date = New DataColumn("Last_Modified_Date", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_Date)
            Me.columnLast_Modified_By = New DataColumn("Last_Modified_By", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_By)
            Me.columnCreated_Date = New DataColumn("Created_Date", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_Date)
            Me.columnCreated_By = New DataColumn("Created_By", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_By)
            Me.columnReference = New DataColumn("Reference", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReference)
            Me.columnLastAuditDate = New DataColumn("LastAuditDate", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastAuditDate)
            Me.columnContactName = New DataColumn("ContactName", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactName)
            Me.columnCompanyName = New DataColumn("CompanyName", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompanyName)
            Me.columnTelephone = New DataColumn("Telephone", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTelephone)
            Me.columnFSANumber = New DataColumn("FSANumber", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFSANumber)
            Me.columnNetworkSplit = New DataColumn("NetworkSplit", GetType(System.Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNetworkSplit)
            ' The True argument makes Branch the primary key, which FindByBranch needs. A second
            ' row with an existing Branch raises a ConstraintException.
            Me.Constraints.Add(New UniqueConstraint("ComplianceDataKey2", New DataColumn() {Me.columnBranch}, True))
            Me.columnBranch.AllowDBNull = False
            Me.columnBranch.Unique = True
        End Sub

        ''' <summary>
        ''' Returns a detached FirmsRow for the caller to fill before passing it to
        ''' AddFirmsRow(row).
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewFirmsRow() As FirmsRow
            Return CType(Me.NewRow, FirmsRow)
        End Function

        ''' <summary>
        ''' NewRow calls this override, so every row created here is a FirmsRow.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New FirmsRow(builder)
        End Function

        ''' <summary>
        ''' Gives the base DataTable the typed row class, matching what NewRowFromBuilder produces.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(FirmsRow)
        End Function

        ''' <summary>
        ''' Base RowChanged handlers run first, then FirmsRowChanged is raised with the row cast to
        ''' FirmsRow.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent FirmsRowChanged(Me, New FirmsRowChangeEvent(CType(e.Row, FirmsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before a change is committed, after the base RowChanging handlers.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent FirmsRowChanging(Me, New FirmsRowChangeEvent(CType(e.Row, FirmsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Runs the base RowDeleted handlers, then raises FirmsRowDeleted for the same row and
        ''' action.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent FirmsRowDeleted(Me, New FirmsRowChangeEvent(CType(e.Row, FirmsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Runs the base RowDeleting handlers before the deletion completes, then raises
        ''' FirmsRowDeleting.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent FirmsRowDeleting(Me, New FirmsRowChangeEvent(CType(e.Row, FirmsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Rows.Remove drops the row at once instead of marking it Deleted, so no pending delete is
        ''' kept for it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveFirmsRow(ByVal row As FirmsRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Describes this table for standalone XML serialization in the same way as
        ''' StatusActionsDataTable, except that the fixed table type name is FirmsDataTable. The
        ''' UserData schema is added to xs unless a byte-identical schema already exists under its
        ''' target namespace.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As New System.Xml.Schema.XmlSchemaSequence()
            Dim ds As New UserData()
            Dim any1 As New System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As New System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As New System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As New System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "FirmsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Only schemas already present under the same target namespace are compared, first by
            ' length and then byte by byte.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As New System.IO.MemoryStream()
                Dim s2 As New System.IO.MemoryStream()
                Try
                    Dim schema As System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current, System.Xml.Schema.XmlSchema)
                        ' Each candidate is written into an emptied s2, so leftover bytes from an
                        ' earlier schema cannot affect the comparison.
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0

                            ' Stops at the first differing byte. Only a full pass, with s1 at its
                            ' end, counts as a match.
                            Do While ((s1.Position <> s1.Length) AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            ' An identical schema is already in the set, so the type is returned
                            ' without adding a duplicate. The Finally block closes both streams.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If

                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close()
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close()
                    End If
                End Try
            End If
            ' Adds the DataSet schema when the namespace was absent or no existing schema matched
            ' it byte for byte.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class

End Class
