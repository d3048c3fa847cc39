' Defines two typed DataTable classes nested in ClientDataSet that hold records keyed by a client
' reference and a UID. The first also carries contact and next-meeting date/time values, type,
' purpose and outcome; the second carries LoanAmount, Lender and SUNPtype. Each public constructor
' creates the columns through InitClass between BeginInit and EndInit. The deserialization
' constructor and Clone instead call InitVars, which looks existing columns up by name and binds
' the private fields. Typed indexers, Add/Find/Remove helpers and row events wrap the base Rows
' collection and cast each DataRow to the matching typed row class, and GetTypedTableSchema
' supplies the XML schema type used when XmlSerializer handles the first table.
Option Strict On
Option Explicit On

Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Typed table for contact-history rows. InitClass creates its columns once, the Column
    ''' properties expose them, and the base row events are raised again as typed events carrying
    ''' ContactHistoryRow. The Serializable attribute pairs with the protected constructor for
    ''' binary serialization, and XmlSchemaProvider points XmlSerializer at GetTypedTableSchema.
    ''' </summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class ContactHistoryDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Each column field is set by InitClass for a new table, or by InitVars after cloning or
        ''' deserialization. The Column properties return these fields, so the fields must refer to
        ''' columns in this table's own collection.
        ''' </summary>
        Private columnClientRef As Global.System.Data.DataColumn
        
        Private columnUID As Global.System.Data.DataColumn
        
        Private columnCreated_Date As Global.System.Data.DataColumn
        
        Private columnCreated_By As Global.System.Data.DataColumn
        
        Private columnLast_Modified_Date As Global.System.Data.DataColumn
        
        Private columnLast_Modified_By As Global.System.Data.DataColumn
        
        Private columnContactDateTime As Global.System.Data.DataColumn
        
        Private columnHasContactTime As Global.System.Data.DataColumn
        
        Private columnContactType As Global.System.Data.DataColumn
        
        Private columnPurpose As Global.System.Data.DataColumn
        
        Private columnMeetingOutcome As Global.System.Data.DataColumn
        
        Private columnNextMeetingDateTime As Global.System.Data.DataColumn
        
        Private columnHasNextMeetingTime As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Creates an empty table named ContactHistory with its full column set, constraints and
        ''' limits already in place, so rows can be added straight away.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ContactHistory"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies table-level settings from an untyped table but no columns or rows. CaseSensitive,
        ''' Locale and Namespace are set only when they differ from the owning DataSet's values,
        ''' leaving the rest inherited. Because each comparison reads table.DataSet, the source
        ''' table must belong to a DataSet.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by name. For example, a table set to en-GB inside an en-US
            ' DataSet keeps en-GB, while matching names leave the DataSet's locale in effect.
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
        ''' The base constructor restores columns, constraints and rows from info, but InitClass
        ''' does not run on this path. InitVars therefore has to bind the private fields to the
        ''' restored columns by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Column properties only return the bound fields. A field is Nothing only when InitVars
        ''' ran on a table that has no column of that name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClientRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClientRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Created_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreated_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Created_ByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreated_By
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Last_Modified_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLast_Modified_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Last_Modified_ByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLast_Modified_By
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContactDateTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContactDateTime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HasContactTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHasContactTime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContactTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContactType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PurposeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPurpose
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MeetingOutcomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMeetingOutcome
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NextMeetingDateTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNextMeetingDateTime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HasNextMeetingTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHasNextMeetingTime
            End Get
        End Property
        
        ''' <summary>
        ''' Count simply forwards Rows.Count, and Browsable(false) keeps it out of designer property
        ''' grids.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' As the default property, table(i) returns row i cast to ContactHistoryRow. An index
        ''' outside 0 to Count-1 fails inside Rows before the cast is reached.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As ContactHistoryRow
            Get
                Return CType(Me.Rows(index),ContactHistoryRow)
            End Get
        End Property
        
        ''' <summary>
        ''' These four typed events are raised by the On... overrides below, after the base
        ''' DataTable events and with the row already cast.
        ''' </summary>
        Public Event ContactHistoryRowChanging As ContactHistoryRowChangeEventHandler
        
        Public Event ContactHistoryRowChanged As ContactHistoryRowChangeEventHandler
        
        Public Event ContactHistoryRowDeleting As ContactHistoryRowChangeEventHandler
        
        Public Event ContactHistoryRowDeleted As ContactHistoryRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row created by this table. Rows.Add checks the non-null columns, the unique UID
        ''' and the ClientRef/UID key, and throws instead of adding when any check fails; a row that
        ''' already belongs to a table is rejected too.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddContactHistoryRow(ByVal row As ContactHistoryRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Creates, fills and adds a row in one call. Values are assigned by position through
        ''' ItemArray, so this array must follow the order in which InitClass adds the columns.
        ''' Because the Date and Boolean parameters are value types, this overload can never store
        ''' DBNull in those columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddContactHistoryRow(ByVal ClientRef As String, ByVal UID As String, ByVal Created_Date As Date, ByVal Created_By As String, ByVal Last_Modified_Date As Date, ByVal Last_Modified_By As String, ByVal ContactDateTime As Date, ByVal HasContactTime As Boolean, ByVal ContactType As String, ByVal Purpose As String, ByVal MeetingOutcome As String, ByVal NextMeetingDateTime As Date, ByVal HasNextMeetingTime As Boolean) As ContactHistoryRow
            Dim rowContactHistoryRow As ContactHistoryRow = CType(Me.NewRow,ContactHistoryRow)
            Dim columnValuesArray() As Object = New Object() {ClientRef, UID, Created_Date, Created_By, Last_Modified_Date, Last_Modified_By, ContactDateTime, HasContactTime, ContactType, Purpose, MeetingOutcome, NextMeetingDateTime, HasNextMeetingTime}
            ' Values longer than a column's MaxLength are rejected with an exception. For example,
            ' a 51-character ClientRef fails against its limit of 50.
            rowContactHistoryRow.ItemArray = columnValuesArray
            ' A UID already present in the table raises ConstraintException here, and the new row
            ' stays detached.
            Me.Rows.Add(rowContactHistoryRow)
            Return rowContactHistoryRow
        End Function
        
        ''' <summary>
        ''' Searches the primary key from InitClass, whose columns are ClientRef then UID, so the
        ''' arguments must come in that order. String matching follows the table's CaseSensitive
        ''' setting, and Nothing is returned when no row has exactly both values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByClientRefUID(ByVal ClientRef As String, ByVal UID As String) As ContactHistoryRow
            Return CType(Me.Rows.Find(New Object() {ClientRef, UID}),ContactHistoryRow)
        End Function
        
        ''' <summary>
        ''' For Each over the table yields the untyped DataRow objects from Rows, so callers cast
        ''' each one to ContactHistoryRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' The base Clone builds the copy through CreateInstance and then resets it to the cloned
        ''' schema, which replaces the columns InitClass had created. InitVars then rebinds the
        ''' fields to the clone's own columns, so its Column properties do not return discarded
        ''' columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ContactHistoryDataTable = CType(MyBase.Clone,ContactHistoryDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Lets base-class operations such as Clone create this typed table rather than a plain
        ''' DataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ContactHistoryDataTable
        End Function
        
        ''' <summary>
        ''' Binds each field to the existing column with the same name. The names must match the
        ''' literals in InitClass exactly, because a name that is not found leaves its field Nothing
        ''' instead of throwing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnClientRef = MyBase.Columns("ClientRef")
            Me.columnUID = MyBase.Columns("UID")
            Me.columnCreated_Date = MyBase.Columns("Created_Date")
            Me.columnCreated_By = MyBase.Columns("Created_By")
            Me.columnLast_Modified_Date = MyBase.Columns("Last_Modified_Date")
            Me.columnLast_Modified_By = MyBase.Columns("Last_Modified_By")
            Me.columnContactDateTime = MyBase.Columns("ContactDateTime")
            Me.columnHasContactTime = MyBase.Columns("HasContactTime")
            Me.columnContactType = MyBase.Columns("ContactType")
            Me.columnPurpose = MyBase.Columns("Purpose")
            Me.columnMeetingOutcome = MyBase.Columns("MeetingOutcome")
            Me.columnNextMeetingDateTime = MyBase.Columns("NextMeetingDateTime")
            Me.columnHasNextMeetingTime = MyBase.Columns("HasNextMeetingTime")
        End Sub
        
        ''' <summary>
        ''' Creates thirteen columns in a fixed order, and that order sets their ItemArray
        ''' positions. Constraints and per-column limits are applied after the columns exist.
        ''' Columns not marked AllowDBNull = false below, such as Created_Date or
        ''' NextMeetingDateTime, accept DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnClientRef = New Global.System.Data.DataColumn("ClientRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientRef)
            Me.columnUID = New Global.System.Data.DataColumn("UID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUID)
            Me.columnCreated_Date = New Global.System.Data.DataColumn("Created_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_Date)
            Me.columnCreated_By = New Global.System.Data.DataColumn("Created_By", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_By)
            Me.columnLast_Modified_Date = New Global.System.Data.DataColumn("Last_Modified_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_Date)
            Me.columnLast_Modified_By = New Global.System.Data.DataColumn("Last_Modified_By", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_By)
            Me.columnContactDateTime = New Global.System.Data.DataColumn("ContactDateTime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactDateTime)
            Me.columnHasContactTime = New Global.System.Data.DataColumn("HasContactTime", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHasContactTime)
            Me.columnContactType = New Global.System.Data.DataColumn("ContactType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactType)
            Me.columnPurpose = New Global.System.Data.DataColumn("Purpose", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurpose)
            Me.columnMeetingOutcome = New Global.System.Data.DataColumn("MeetingOutcome", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeetingOutcome)
            Me.columnNextMeetingDateTime = New Global.System.Data.DataColumn("NextMeetingDateTime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNextMeetingDateTime)
            Me.columnHasNextMeetingTime = New Global.System.Data.DataColumn("HasNextMeetingTime", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHasNextMeetingTime)
            ' UID must be unique on its own, without being the primary key. Two rows therefore
            ' cannot share a UID even when their ClientRef values differ.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint11", New Global.System.Data.DataColumn() {Me.columnUID}, false))
            ' The final argument true makes the ClientRef/UID pair the primary key that Rows.Find
            ' uses. Because UID is already unique, this key mainly adds the lookup index and the
            ' non-null rule for both columns.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnClientRef, Me.columnUID}, true))
            ' ClientRef, UID, ContactDateTime, HasContactTime and ContactType reject DBNull. Only
            ' HasContactTime and ContactType get defaults, so a row from NewContactHistoryRow
            ' still needs ClientRef, UID and ContactDateTime set before it can be added.
            Me.columnClientRef.AllowDBNull = false
            Me.columnClientRef.MaxLength = 50
            Me.columnUID.AllowDBNull = false
            Me.columnUID.Unique = true
            ' UID is limited to 30 characters, ClientRef and ContactType to 50, Purpose to 256 and
            ' MeetingOutcome to 50. Created_By and Last_Modified_By keep the default MaxLength of
            ' -1, meaning no limit.
            Me.columnUID.MaxLength = 30
            Me.columnContactDateTime.AllowDBNull = false
            Me.columnHasContactTime.AllowDBNull = false
            ' The default of False lets a new row pass the non-null rule without the caller
            ' setting this column.
            Me.columnHasContactTime.DefaultValue = CType(false,Boolean)
            Me.columnContactType.AllowDBNull = false
            ' An empty-string default satisfies AllowDBNull = false, so a type the caller never
            ' sets is stored as empty text rather than rejected.
            Me.columnContactType.DefaultValue = CType("",String)
            Me.columnContactType.MaxLength = 50
            Me.columnPurpose.MaxLength = 256
            Me.columnMeetingOutcome.MaxLength = 50
        End Sub
        
        ''' <summary>
        ''' Returns a detached row with the column defaults applied. It joins Rows only when
        ''' AddContactHistoryRow or Rows.Add is called.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewContactHistoryRow() As ContactHistoryRow
            Return CType(Me.NewRow,ContactHistoryRow)
        End Function
        
        ''' <summary>
        ''' The base NewRow calls this, which makes every row this table creates a
        ''' ContactHistoryRow. The casts in Item, NewContactHistoryRow and the event overrides rely
        ''' on that.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ContactHistoryRow(builder)
        End Function
        
        ''' <summary>
        ''' Reports ContactHistoryRow as the row type, so base methods that build row arrays, such
        ''' as Select, produce arrays of that type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ContactHistoryRow)
        End Function
        
        ''' <summary>
        ''' Each event override calls the base first so handlers of DataTable's own RowChanged run,
        ''' then raises the typed event only when a handler is attached.
        ''' ContactHistoryRowChangedEvent is the backing delegate field VB declares for the event.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ContactHistoryRowChangedEvent) Is Nothing) Then
                ' e.Action passes through unchanged, for example DataRowAction.Add after Rows.Add,
                ' or Change after an edit is committed.
                RaiseEvent ContactHistoryRowChanged(Me, New ContactHistoryRowChangeEvent(CType(e.Row,ContactHistoryRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Changing fires before the change is applied, so a handler that throws here cancels the
        ''' add or edit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ContactHistoryRowChangingEvent) Is Nothing) Then
                RaiseEvent ContactHistoryRowChanging(Me, New ContactHistoryRowChangeEvent(CType(e.Row,ContactHistoryRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Deleted fires after the row is marked deleted. Handlers therefore receive a row whose
        ''' current values can no longer be read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ContactHistoryRowDeletedEvent) Is Nothing) Then
                RaiseEvent ContactHistoryRowDeleted(Me, New ContactHistoryRowChangeEvent(CType(e.Row,ContactHistoryRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Deleting fires while the row still holds readable current values, before it is marked
        ''' deleted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ContactHistoryRowDeletingEvent) Is Nothing) Then
                RaiseEvent ContactHistoryRowDeleting(Me, New ContactHistoryRowChangeEvent(CType(e.Row,ContactHistoryRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Rows.Remove acts like Delete followed by AcceptChanges: the row leaves the table at
        ''' once, and no Deleted-state row remains for a later update.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveContactHistoryRow(ByVal row As ContactHistoryRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Builds the complex type XmlSerializer uses for this table. It is a sequence of zero or
        ''' more elements from the XML Schema namespace, followed by one required element from the
        ''' diffgram namespace, with fixed attributes naming the DataSet namespace and this table
        ''' type. As a side effect it makes sure the DataSet's own schema is added to xs, unless an
        ''' identical one is already there.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            ' A new ClientDataSet is created only to supply the namespace value and the full
            ' schema; none of its tables is filled.
            Dim ds As ClientDataSet = New ClientDataSet
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            ' Lax processing validates the wildcard content only where a matching schema is known;
            ' other content passes without strict checks.
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "ContactHistoryDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' When xs already holds schemas for the DataSet's target namespace, each one is
            ' written to bytes and compared with this schema. A match returns early, so the same
            ' schema is not added twice.
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' dsSchema is serialized into s1 once. s2 is emptied with SetLength(0) and
                    ' refilled for each candidate, so bytes left over from a longer earlier schema
                    ' cannot remain.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Equal length serves as a cheap first filter; only schemas of the same
                        ' size are compared byte by byte from position 0.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' The comparison stops at the first pair of unequal bytes or when s1
                            ' runs out. Reaching the end of s1 is treated as a match.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The Finally block closes both streams, including when the early Return
                    ' leaves the loop.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when no equal schema was found, including the case where xs held nothing for
            ' that namespace.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class LanvalorContactHistoryDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Creates the second table under its own table name and builds its columns through
        ''' InitClass between BeginInit and EndInit, the same way the first table's constructor
        ''' does.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "LanvalorContactHistory"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Applies the same settings copy as the first table. CaseSensitive, Locale and Namespace
        ''' are copied only when they differ from the DataSet, while Prefix and MinimumCapacity are
        ''' always copied; the source table must belong to a DataSet.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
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
        ''' Restores the table from serialized data, then rebinds the nine column fields by name
        ''' through InitVars.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClientRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClientRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Created_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreated_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Created_ByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreated_By
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Last_Modified_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLast_Modified_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Last_Modified_ByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLast_Modified_By
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the field InitVars binds to the LoanAmount column. The value-taking Add overload
        ''' fills this column from an Integer, so only whole numbers reach it through that overload.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LoanAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoanAmount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LenderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLender
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SUNPtypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUNPtype
            End Get
        End Property
        
        ''' <summary>
        ''' Forwards Rows.Count and is hidden from designer property grids.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Default indexer that casts Rows(index) to LanvalorContactHistoryRow. An out-of-range
        ''' index fails in Rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As LanvalorContactHistoryRow
            Get
                Return CType(Me.Rows(index),LanvalorContactHistoryRow)
            End Get
        End Property
        
        ''' <summary>
        ''' These events give handlers typed rows for changes to this table, alongside the base
        ''' DataTable events.
        ''' </summary>
        Public Event LanvalorContactHistoryRowChanging As LanvalorContactHistoryRowChangeEventHandler
        
        Public Event LanvalorContactHistoryRowChanged As LanvalorContactHistoryRowChangeEventHandler
        
        Public Event LanvalorContactHistoryRowDeleting As LanvalorContactHistoryRowChangeEventHandler
        
        Public Event LanvalorContactHistoryRowDeleted As LanvalorContactHistoryRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row created by this table. Rows.Add applies whatever constraints the table holds
        ''' and throws on a violation.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddLanvalorContactHistoryRow(ByVal row As LanvalorContactHistoryRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Values go in by position: ClientRef, UID, Created_Date, Created_By, Last_Modified_Date,
        ''' Last_Modified_By, LoanAmount, Lender, SUNPtype. This order must match the table's column
        ''' order. A LoanAmount such as 250000 is assigned through ItemArray, which converts it to
        ''' the column's type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddLanvalorContactHistoryRow(ByVal ClientRef As String, ByVal UID As String, ByVal Created_Date As Date, ByVal Created_By As String, ByVal Last_Modified_Date As Date, ByVal Last_Modified_By As String, ByVal LoanAmount As Integer, ByVal Lender As String, ByVal SUNPtype As String) As LanvalorContactHistoryRow
            Dim rowLanvalorContactHistoryRow As LanvalorContactHistoryRow = CType(Me.NewRow,LanvalorContactHistoryRow)
            Dim columnValuesArray() As Object = New Object() {ClientRef, UID, Created_Date, Created_By, Last_Modified_Date, Last_Modified_By, LoanAmount, Lender, SUNPtype}
            rowLanvalorContactHistoryRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowLanvalorContactHistoryRow)
            Return rowLanvalorContactHistoryRow
        End Function
        
        ''' <summary>
        ''' Rows.Find searches the table's primary key with ClientRef first and UID second, and
        ''' returns Nothing when no row matches. It throws MissingPrimaryKeyException when the table
        ''' has no primary key.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByClientRefUID(ByVal ClientRef As String, ByVal UID As String) As LanvalorContactHistoryRow
            Return CType(Me.Rows.Find(New Object() {ClientRef, UID}),LanvalorContactHistoryRow)
        End Function
        
        ''' <summary>
        ''' Enumerates Rows, so each item is an untyped DataRow that callers cast to
        ''' LanvalorContactHistoryRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' The base Clone replaces the columns that the constructor created. InitVars must then
        ''' rebind the fields so the clone's Column properties return its own columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As LanvalorContactHistoryDataTable = CType(MyBase.Clone,LanvalorContactHistoryDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Makes base operations such as Clone produce this typed table instead of a plain
        ''' DataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New LanvalorContactHistoryDataTable
        End Function
        
        ''' <summary>
        ''' Binds the nine fields by exact column name. A name that is not found leaves its field
        ''' Nothing, and the matching Column property then returns Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnClientRef = MyBase.Columns("ClientRef")
            Me.columnUID = MyBase.Columns("UID")
            Me.columnCreated_Date = MyBase.Columns("Created_Date")
            Me.columnCreated_By = MyBase.Columns("Created_By")
            Me.columnLast_Modified_Date = MyBase.Columns("Last_Modified_Date")
            Me.columnLast_Modified_By = MyBase.Columns("Last_Modified_By")
            Me.columnLoanAmount = MyBase.Columns("LoanAmount")
            Me.columnLender = MyBase.Columns("Lender")
            Me.columnSUNPtype = MyBase.Columns("SUNPtype")
        End Sub
        
    End Class
    
End Class
