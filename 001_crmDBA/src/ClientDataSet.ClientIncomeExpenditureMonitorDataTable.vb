' Defines two typed tables nested in ClientDataSet: one holds per-client income and expenditure
' entries keyed by UID, TypeID, Client and ClientRef, and the other holds income and expenditure
' types with a threshold percentage and indicator, keyed by TypeID and UID. Each table builds its
' columns and primary-key constraint in InitClass and keeps private DataColumn fields, which
' InitVars re-binds by column name after cloning or deserialization. NewRow goes through the
' overridden NewRowFromBuilder, so every row is the matching typed row class and the casts in the
' Add, Find and indexer members hold. Base DataTable row notifications are re-raised as typed
' events. GetTypedTableSchema describes a table for XML serialization and adds the dataset schema
' to a schema set only when an identical one is not already there.
Option Strict Off
Option Explicit On

Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ClientIncomeExpenditureMonitorDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Deserialization constructor. The base restores columns, constraints and rows from the
        ''' serialized info without running InitClass, so InitVars must run afterwards to point the
        ''' column fields at the restored columns by name. A column missing from the stream leaves
        ''' its field Nothing, because a string lookup on Columns returns Nothing rather than
        ''' throwing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Returns the DataColumn object rather than a value, for use in lookups, sorting or
        ''' binding. It is only as current as the last InitClass or InitVars call on this instance.
        ''' ClientRef is a non-null string of at most 50 characters and the last part of the primary
        ''' key.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClientRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClientRef
            End Get
        End Property
        
        ''' <summary>
        ''' Client is a non-null Integer and part of the four-column primary key.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClientColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClient
            End Get
        End Property
        
        ''' <summary>
        ''' TypeID is a non-null Integer and part of the four-column primary key.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TypeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTypeID
            End Get
        End Property
        
        ''' <summary>
        ''' TotalValue is stored as a non-null Integer, so fractional amounts cannot be held in this
        ''' column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalValue
            End Get
        End Property
        
        ''' <summary>
        ''' ReportValue is a non-null Boolean, so each added row must state True or False
        ''' explicitly.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReportValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReportValue
            End Get
        End Property
        
        ''' <summary>
        ''' UID is a non-null string of at most 30 characters and the first part of the primary key.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUID
            End Get
        End Property
        
        ''' <summary>
        ''' The audit columns (created and last-modified by and date) allow DBNull, unlike the key
        ''' and value columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Created_ByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreated_By
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Created_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreated_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Last_Modified_ByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLast_Modified_By
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Last_Modified_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLast_Modified_Date
            End Get
        End Property
        
        ''' <summary>
        ''' Mirrors Rows.Count. Browsable(false) keeps it out of designer property grids.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Positional access into Rows, cast to the typed row. An index outside 0 to Count-1 throws
        ''' IndexOutOfRangeException. The cast cannot fail for rows created by this table, since
        ''' NewRowFromBuilder always builds ClientIncomeExpenditureMonitorRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As ClientIncomeExpenditureMonitorRow
            Get
                Return CType(Me.Rows(index),ClientIncomeExpenditureMonitorRow)
            End Get
        End Property
        
        ''' <summary>
        ''' The four typed events are raised by the OnRow overrides below, after the base DataTable
        ''' events. They carry the typed row and the DataRowAction of the change.
        ''' </summary>
        Public Event ClientIncomeExpenditureMonitorRowChanging As ClientIncomeExpenditureMonitorRowChangeEventHandler
        
        Public Event ClientIncomeExpenditureMonitorRowChanged As ClientIncomeExpenditureMonitorRowChangeEventHandler
        
        Public Event ClientIncomeExpenditureMonitorRowDeleting As ClientIncomeExpenditureMonitorRowChangeEventHandler
        
        Public Event ClientIncomeExpenditureMonitorRowDeleted As ClientIncomeExpenditureMonitorRowChangeEventHandler
        
        ''' <summary>
        ''' Attaches a row obtained from NewClientIncomeExpenditureMonitorRow. Rows.Add throws if
        ''' the row already belongs to a table, duplicates the primary key, or leaves a non-null
        ''' column empty.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddClientIncomeExpenditureMonitorRow(ByVal row As ClientIncomeExpenditureMonitorRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Builds, fills and attaches a row in one call and returns it, so the caller can keep a
        ''' reference to the attached row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddClientIncomeExpenditureMonitorRow(ByVal ClientRef As String, ByVal Client As Integer, ByVal TypeID As Integer, ByVal TotalValue As Integer, ByVal ReportValue As Boolean, ByVal UID As String, ByVal Created_By As String, ByVal Created_Date As Date, ByVal Last_Modified_By As String, ByVal Last_Modified_Date As Date) As ClientIncomeExpenditureMonitorRow
            Dim rowClientIncomeExpenditureMonitorRow As ClientIncomeExpenditureMonitorRow = CType(Me.NewRow,ClientIncomeExpenditureMonitorRow)
            ' The array order must match the column order created in InitClass: ClientRef, Client,
            ' TypeID, TotalValue, ReportValue, UID, then the four audit columns. Reordering
            ' columns without reordering this array silently stores values in the wrong columns,
            ' or fails type conversion.
            Dim columnValuesArray() As Object = New Object() {ClientRef, Client, TypeID, TotalValue, ReportValue, UID, Created_By, Created_Date, Last_Modified_By, Last_Modified_Date}
            rowClientIncomeExpenditureMonitorRow.ItemArray = columnValuesArray
            ' Constraints are enforced here rather than at ItemArray. A second row with the same
            ' UID, TypeID, Client and ClientRef raises ConstraintException, and the new row stays
            ' detached.
            Me.Rows.Add(rowClientIncomeExpenditureMonitorRow)
            Return rowClientIncomeExpenditureMonitorRow
        End Function
        
        ''' <summary>
        ''' Rows.Find searches the primary key that Constraint1 defines. Key values must follow the
        ''' key's column order (UID, TypeID, Client, ClientRef), which differs from the Add method's
        ''' parameter order. It returns Nothing when no row matches.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByUIDTypeIDClientClientRef(ByVal UID As String, ByVal TypeID As Integer, ByVal Client As Integer, ByVal ClientRef As String) As ClientIncomeExpenditureMonitorRow
            Return CType(Me.Rows.Find(New Object() {UID, TypeID, Client, ClientRef}),ClientIncomeExpenditureMonitorRow)
        End Function
        
        ''' <summary>
        ''' Enumerates Rows, so For Each over the table yields untyped items that need a cast to
        ''' ClientIncomeExpenditureMonitorRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' The base Clone copies only the schema into an instance made by CreateInstance. InitVars
        ''' then re-binds the column fields, so the typed column properties of the clone return the
        ''' clone's own columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ClientIncomeExpenditureMonitorDataTable = CType(MyBase.Clone,ClientIncomeExpenditureMonitorDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' The base Clone and Copy call this, so copies are of this typed class rather than a plain
        ''' DataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ClientIncomeExpenditureMonitorDataTable()
        End Function
        
        ''' <summary>
        ''' Re-binds each column field by name to whatever is already in Columns. It adds no columns
        ''' and no constraints, so it only works after the base has restored or copied the schema.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnClientRef = MyBase.Columns("ClientRef")
            Me.columnClient = MyBase.Columns("Client")
            Me.columnTypeID = MyBase.Columns("TypeID")
            Me.columnTotalValue = MyBase.Columns("TotalValue")
            Me.columnReportValue = MyBase.Columns("ReportValue")
            Me.columnUID = MyBase.Columns("UID")
            Me.columnCreated_By = MyBase.Columns("Created_By")
            Me.columnCreated_Date = MyBase.Columns("Created_Date")
            Me.columnLast_Modified_By = MyBase.Columns("Last_Modified_By")
            Me.columnLast_Modified_Date = MyBase.Columns("Last_Modified_Date")
        End Sub
        
        ''' <summary>
        ''' Builds the schema from scratch for a new table. The order of the Columns.Add calls fixes
        ''' the column order that ItemArray in the Add function relies on.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnClientRef = New Global.System.Data.DataColumn("ClientRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientRef)
            Me.columnClient = New Global.System.Data.DataColumn("Client", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClient)
            Me.columnTypeID = New Global.System.Data.DataColumn("TypeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTypeID)
            Me.columnTotalValue = New Global.System.Data.DataColumn("TotalValue", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalValue)
            Me.columnReportValue = New Global.System.Data.DataColumn("ReportValue", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReportValue)
            Me.columnUID = New Global.System.Data.DataColumn("UID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUID)
            Me.columnCreated_By = New Global.System.Data.DataColumn("Created_By", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_By)
            Me.columnCreated_Date = New Global.System.Data.DataColumn("Created_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_Date)
            Me.columnLast_Modified_By = New Global.System.Data.DataColumn("Last_Modified_By", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_By)
            Me.columnLast_Modified_Date = New Global.System.Data.DataColumn("Last_Modified_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_Date)
            ' The final true makes Constraint1 the table's primary key, which Rows.Find needs.
            ' Because the key is composite, two rows may share a UID as long as TypeID, Client or
            ' ClientRef differs.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnUID, Me.columnTypeID, Me.columnClient, Me.columnClientRef}, true))
            ' MaxLength is checked when a value is assigned: a ClientRef of 51 characters raises
            ' ArgumentException, and so does a UID of 31 characters.
            Me.columnClientRef.AllowDBNull = false
            Me.columnClientRef.MaxLength = 50
            Me.columnClient.AllowDBNull = false
            Me.columnTypeID.AllowDBNull = false
            Me.columnTotalValue.AllowDBNull = false
            Me.columnReportValue.AllowDBNull = false
            Me.columnUID.AllowDBNull = false
            Me.columnUID.MaxLength = 30
            ' The audit string columns are length-limited but keep the default AllowDBNull of
            ' True, so they may be left unset.
            Me.columnCreated_By.MaxLength = 50
            Me.columnLast_Modified_By.MaxLength = 50
        End Sub
        
        ''' <summary>
        ''' Returns a detached row with column defaults. It stays outside Rows, and unconstrained,
        ''' until passed to AddClientIncomeExpenditureMonitorRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewClientIncomeExpenditureMonitorRow() As ClientIncomeExpenditureMonitorRow
            Return CType(Me.NewRow,ClientIncomeExpenditureMonitorRow)
        End Function
        
        ''' <summary>
        ''' The base NewRow calls this, which is how every row of this table becomes the typed row
        ''' class.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ClientIncomeExpenditureMonitorRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the base which row class this table holds, matching what NewRowFromBuilder
        ''' creates.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ClientIncomeExpenditureMonitorRow)
        End Function
        
        ''' <summary>
        ''' The base runs first, so plain RowChanged subscribers see the change before typed
        ''' subscribers. The check on the hidden event field skips building event args when nothing
        ''' is subscribed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ClientIncomeExpenditureMonitorRowChangedEvent) Is Nothing) Then
                RaiseEvent ClientIncomeExpenditureMonitorRowChanged(Me, New ClientIncomeExpenditureMonitorRowChangeEvent(CType(e.Row,ClientIncomeExpenditureMonitorRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised before a change is committed. An exception thrown by a typed handler here
        ''' propagates to the code that made the change.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ClientIncomeExpenditureMonitorRowChangingEvent) Is Nothing) Then
                RaiseEvent ClientIncomeExpenditureMonitorRowChanging(Me, New ClientIncomeExpenditureMonitorRowChangeEvent(CType(e.Row,ClientIncomeExpenditureMonitorRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised after a delete. e.Row is in the Deleted state, so most column reads on it throw
        ''' DeletedRowInaccessibleException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ClientIncomeExpenditureMonitorRowDeletedEvent) Is Nothing) Then
                RaiseEvent ClientIncomeExpenditureMonitorRowDeleted(Me, New ClientIncomeExpenditureMonitorRowChangeEvent(CType(e.Row,ClientIncomeExpenditureMonitorRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised before a delete, while the row's values can still be read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ClientIncomeExpenditureMonitorRowDeletingEvent) Is Nothing) Then
                RaiseEvent ClientIncomeExpenditureMonitorRowDeleting(Me, New ClientIncomeExpenditureMonitorRowChangeEvent(CType(e.Row,ClientIncomeExpenditureMonitorRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Rows.Remove deletes the row and accepts the change at once. No Deleted row is left
        ''' behind, so a later adapter update will not delete it in the database.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveClientIncomeExpenditureMonitorRow(ByVal row As ClientIncomeExpenditureMonitorRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Named in XmlSchemaProviderAttribute, so XML serialization calls this for the table's
        ''' schema type. It returns a complex type that carries the dataset namespace and this
        ''' table's type name, and it makes sure the dataset schema is in xs exactly once.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A fresh dataset is created only to read its Namespace and serializable schema.
            Dim ds As ClientDataSet = New ClientDataSet()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' The first wildcard accepts zero or more elements from the XML Schema namespace.
            ' Decimal.MaxValue stands in for an unbounded count, and Lax validates only what it
            ' recognizes.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            ' The second wildcard requires at least one element from the diffgram namespace, which
            ' carries the row data.
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            ' Fixed attributes let a reader identify the dataset namespace and the table type that
            ' the content belongs to.
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "ClientIncomeExpenditureMonitorDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' If no schema with this target namespace is registered yet, control falls straight
            ' through to xs.Add.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' The dataset schema is serialized once. Each candidate schema is serialized
                    ' into s2 in turn for a byte comparison.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' Truncating s2 clears the previous candidate's bytes, so its length and
                        ' content reflect only the current schema.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' A differing length rules a candidate out without reading any bytes.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Advances both streams in step and stops at the first differing byte.
                            ' For two 120-byte schemas that differ at the 40th byte, the loop ends
                            ' with s1.Position at 40, not 120, so that candidate is skipped.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Reaching the end of s1 means every byte matched, so the identical
                            ' schema is already registered and is not added again.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' Both streams are closed even when the early Return inside the loop is taken.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when xs held no schema with this namespace or none of them was
            ' byte-identical.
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
    Partial Public Class IncomeExpenditureTypesDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Column fields set by InitClass for a new table, or by InitVars after cloning or
        ''' deserialization. The typed column properties and row members read through them.
        ''' </summary>
        Private columnTypeID As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnThresholdPercentage As Global.System.Data.DataColumn
        
        Private columnBelowThresholdIndicator As Global.System.Data.DataColumn
        
        Private columnUID As Global.System.Data.DataColumn
        
        Private columnCreated_By As Global.System.Data.DataColumn
        
        Private columnCreated_Date As Global.System.Data.DataColumn
        
        Private columnLast_Modified_By As Global.System.Data.DataColumn
        
        Private columnLast_Modified_Date As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' BeginInit and EndInit bracket the schema build, so the constraint and column settings in
        ''' InitClass are applied as one initialization.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "IncomeExpenditureTypes"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies table-level settings from an existing table without building columns. Case
        ''' sensitivity, locale and namespace are copied only where the source differs from its
        ''' DataSet, so values inherited from a DataSet stay inherited. The source table must belong
        ''' to a DataSet, or the comparisons throw NullReferenceException.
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
            ' Prefix and MinimumCapacity are copied unconditionally, because they are not compared
            ' against the DataSet.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' As with the first table, the restored schema has to be bound to the fields through
        ''' InitVars, because InitClass does not run on this path.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' TypeID is a non-null Integer and the first part of this table's primary key.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TypeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTypeID
            End Get
        End Property
        
        ''' <summary>
        ''' Description is a non-null string of at most 50 characters.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        ''' <summary>
        ''' ThresholdPercentage is a non-null Single. Nothing in this table limits its range.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ThresholdPercentageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnThresholdPercentage
            End Get
        End Property
        
        ''' <summary>
        ''' BelowThresholdIndicator is a non-null Boolean, so every type row must state it
        ''' explicitly.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BelowThresholdIndicatorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBelowThresholdIndicator
            End Get
        End Property
        
        ''' <summary>
        ''' UID is a non-null string of at most 30 characters and the second part of the primary
        ''' key.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Created_ByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreated_By
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Created_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreated_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Last_Modified_ByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLast_Modified_By
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Last_Modified_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLast_Modified_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Positional access with the same bounds and cast guarantee as the first table's indexer.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As IncomeExpenditureTypesRow
            Get
                Return CType(Me.Rows(index),IncomeExpenditureTypesRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed events carrying an IncomeExpenditureTypesRow and the DataRowAction. They are
        ''' raised from the OnRow overrides in this class.
        ''' </summary>
        Public Event IncomeExpenditureTypesRowChanging As IncomeExpenditureTypesRowChangeEventHandler
        
        Public Event IncomeExpenditureTypesRowChanged As IncomeExpenditureTypesRowChangeEventHandler
        
        Public Event IncomeExpenditureTypesRowDeleting As IncomeExpenditureTypesRowChangeEventHandler
        
        Public Event IncomeExpenditureTypesRowDeleted As IncomeExpenditureTypesRowChangeEventHandler
        
        ''' <summary>
        ''' Rows.Add rejects a row from another table, a duplicate TypeID and UID pair, or a missing
        ''' non-null value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddIncomeExpenditureTypesRow(ByVal row As IncomeExpenditureTypesRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddIncomeExpenditureTypesRow(ByVal TypeID As Integer, ByVal Description As String, ByVal ThresholdPercentage As Single, ByVal BelowThresholdIndicator As Boolean, ByVal UID As String, ByVal Created_By As String, ByVal Created_Date As Date, ByVal Last_Modified_By As String, ByVal Last_Modified_Date As Date) As IncomeExpenditureTypesRow
            Dim rowIncomeExpenditureTypesRow As IncomeExpenditureTypesRow = CType(Me.NewRow,IncomeExpenditureTypesRow)
            ' The order must match InitClass: TypeID, Description, ThresholdPercentage,
            ' BelowThresholdIndicator, UID, then the audit columns. A Description over 50
            ' characters fails on assignment with ArgumentException.
            Dim columnValuesArray() As Object = New Object() {TypeID, Description, ThresholdPercentage, BelowThresholdIndicator, UID, Created_By, Created_Date, Last_Modified_By, Last_Modified_Date}
            rowIncomeExpenditureTypesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowIncomeExpenditureTypesRow)
            Return rowIncomeExpenditureTypesRow
        End Function
        
        ''' <summary>
        ''' Key values go in the constraint's order (TypeID, then UID). It returns Nothing when no
        ''' row has that pair.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByTypeIDUID(ByVal TypeID As Integer, ByVal UID As String) As IncomeExpenditureTypesRow
            Return CType(Me.Rows.Find(New Object() {TypeID, UID}),IncomeExpenditureTypesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' InitVars re-binds the column fields to the columns that the base copied into the clone.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As IncomeExpenditureTypesDataTable = CType(MyBase.Clone,IncomeExpenditureTypesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Lets the base Clone and Copy produce this typed table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New IncomeExpenditureTypesDataTable()
        End Function
        
        ''' <summary>
        ''' Looks up each of the nine columns by name. A name that is absent leaves its field
        ''' Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnTypeID = MyBase.Columns("TypeID")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnThresholdPercentage = MyBase.Columns("ThresholdPercentage")
            Me.columnBelowThresholdIndicator = MyBase.Columns("BelowThresholdIndicator")
            Me.columnUID = MyBase.Columns("UID")
            Me.columnCreated_By = MyBase.Columns("Created_By")
            Me.columnCreated_Date = MyBase.Columns("Created_Date")
            Me.columnLast_Modified_By = MyBase.Columns("Last_Modified_By")
            Me.columnLast_Modified_Date = MyBase.Columns("Last_Modified_Date")
        End Sub
        
        ''' <summary>
        ''' The order of the Columns.Add calls fixes the ItemArray order used by
        ''' AddIncomeExpenditureTypesRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnTypeID = New Global.System.Data.DataColumn("TypeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTypeID)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnThresholdPercentage = New Global.System.Data.DataColumn("ThresholdPercentage", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnThresholdPercentage)
            Me.columnBelowThresholdIndicator = New Global.System.Data.DataColumn("BelowThresholdIndicator", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBelowThresholdIndicator)
            Me.columnUID = New Global.System.Data.DataColumn("UID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUID)
            Me.columnCreated_By = New Global.System.Data.DataColumn("Created_By", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_By)
            Me.columnCreated_Date = New Global.System.Data.DataColumn("Created_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_Date)
            Me.columnLast_Modified_By = New Global.System.Data.DataColumn("Last_Modified_By", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_By)
            Me.columnLast_Modified_Date = New Global.System.Data.DataColumn("Last_Modified_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_Date)
            ' The true argument makes the TypeID and UID pair the primary key. The same TypeID may
            ' appear under different UIDs.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnTypeID, Me.columnUID}, true))
            Me.columnTypeID.AllowDBNull = false
            Me.columnDescription.AllowDBNull = false
            Me.columnDescription.MaxLength = 50
            ' The threshold and indicator must both be present before a row can be added.
            Me.columnThresholdPercentage.AllowDBNull = false
            Me.columnBelowThresholdIndicator.AllowDBNull = false
            Me.columnUID.AllowDBNull = false
            Me.columnUID.MaxLength = 30
            ' The audit columns allow DBNull but cap the user names at 50 characters.
            Me.columnCreated_By.MaxLength = 50
            Me.columnLast_Modified_By.MaxLength = 50
        End Sub
        
        ''' <summary>
        ''' Returns a detached typed row that must be filled and then added through
        ''' AddIncomeExpenditureTypesRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewIncomeExpenditureTypesRow() As IncomeExpenditureTypesRow
            Return CType(Me.NewRow,IncomeExpenditureTypesRow)
        End Function
        
        ''' <summary>
        ''' Called by the base NewRow, so every row here is an IncomeExpenditureTypesRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New IncomeExpenditureTypesRow(builder)
        End Function
        
        ''' <summary>
        ''' Must agree with NewRowFromBuilder, so the base creates and expects the same row class.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(IncomeExpenditureTypesRow)
        End Function
        
        ''' <summary>
        ''' The base handlers run first. The typed event is raised only when it has subscribers, and
        ''' it carries the typed row with the DataRowAction that caused the change.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.IncomeExpenditureTypesRowChangedEvent) Is Nothing) Then
                RaiseEvent IncomeExpenditureTypesRowChanged(Me, New IncomeExpenditureTypesRowChangeEvent(CType(e.Row,IncomeExpenditureTypesRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
