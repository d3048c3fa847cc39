' These are two strongly typed ADO.NET tables inside ClientDataSet. Custom_FieldsDataTable holds
' rows made of a required, unique string Key, fifteen string fields and a UID.
' ClientTasksDataTable holds task rows found by the pair ClientRef and TaskID. Each table keeps
' its DataColumn objects in private fields, which InitClass fills when it builds the schema and
' which InitVars fills again by column name after deserialization or Clone. The row factory
' overrides make the base table create typed rows, so the casts in the indexers, finders and the
' typed change events all succeed. GetTypedTableSchema gives XML serialization a schema and adds
' the dataset schema to the caller's set only when no identical copy is already there.
Option Strict Off
Option Explicit On

Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Custom_FieldsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' The base constructor rebuilds the columns and rows from the serialized data, but it does
        ''' not set this class's cached column fields. InitVars finds those fields again by column
        ''' name. If that step were skipped, every *Column property would return Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' This property and the other *Column properties return the cached DataColumn. The value
        ''' is only valid after InitClass or InitVars has run, and it lets callers reach a column
        ''' without a string lookup.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KeyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKey
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Field1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnField1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Field2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnField2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Field3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnField3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Field4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnField4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Field5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnField5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Field6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnField6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Field7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnField7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Field8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnField8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Field9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnField9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Field10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnField10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Field11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnField11
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Field12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnField12
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Field13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnField13
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Field14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnField14
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Field15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnField15
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUID
            End Get
        End Property
        
        ''' <summary>
        ''' This returns the same value as Rows.Count. Browsable(false) hides the property from
        ''' designer property grids, because the count is runtime data and not a setting.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' The cast always works because NewRowFromBuilder makes every row of this table a
        ''' Custom_FieldsRow. An index outside 0 to Count-1 raises the exception from the Rows
        ''' indexer.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As Custom_FieldsRow
            Get
                Return CType(Me.Rows(index),Custom_FieldsRow)
            End Get
        End Property
        
        ''' <summary>
        ''' This event and the three below it are raised only from the OnRow* overrides. Each one
        ''' fires after the matching untyped DataTable event and carries the row already cast to
        ''' Custom_FieldsRow.
        ''' </summary>
        Public Event Custom_FieldsRowChanging As Custom_FieldsRowChangeEventHandler
        
        Public Event Custom_FieldsRowChanged As Custom_FieldsRowChangeEventHandler
        
        Public Event Custom_FieldsRowDeleting As Custom_FieldsRowChangeEventHandler
        
        Public Event Custom_FieldsRowDeleted As Custom_FieldsRowChangeEventHandler
        
        ''' <summary>
        ''' The row must come from this table's NewRow or NewCustom_FieldsRow. Adding it runs the
        ''' Key rules from InitClass: a Nothing or DBNull Key is refused because nulls are not
        ''' allowed, and a Key already in the table breaks the unique constraint.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddCustom_FieldsRow(ByVal row As Custom_FieldsRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Values are assigned by position, so the parameter order must match the column order set
        ''' in InitClass: Key, then Field1 to Field15, then UID. If the columns are reordered,
        ''' values land in the wrong columns without any error.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddCustom_FieldsRow(ByVal Key As String, ByVal Field1 As String, ByVal Field2 As String, ByVal Field3 As String, ByVal Field4 As String, ByVal Field5 As String, ByVal Field6 As String, ByVal Field7 As String, ByVal Field8 As String, ByVal Field9 As String, ByVal Field10 As String, ByVal Field11 As String, ByVal Field12 As String, ByVal Field13 As String, ByVal Field14 As String, ByVal Field15 As String, ByVal UID As String) As Custom_FieldsRow
            Dim rowCustom_FieldsRow As Custom_FieldsRow = CType(Me.NewRow,Custom_FieldsRow)
            ' For example, ("K1", "a", ..., "u1") gives Key = "K1", Field1 = "a" and UID = "u1".
            ' Rows.Add then raises RowChanging and RowChanged with the action Add, and these are
            ' forwarded as the typed events.
            Dim columnValuesArray() As Object = New Object() {Key, Field1, Field2, Field3, Field4, Field5, Field6, Field7, Field8, Field9, Field10, Field11, Field12, Field13, Field14, Field15, UID}
            rowCustom_FieldsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCustom_FieldsRow)
            Return rowCustom_FieldsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByKey(ByVal Key As String) As Custom_FieldsRow
            ' Rows.Find searches the table's primary key, which the unique constraint in InitClass
            ' sets to Key. It returns Nothing when no row has that Key, so callers must check for
            ' Nothing before using the result.
            Return CType(Me.Rows.Find(New Object() {Key}),Custom_FieldsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            ' The enumerator returns the table's DataRow objects one at a time. Each item is a
            ' Custom_FieldsRow, but it is typed as Object, so code written with Option Strict On
            ' has to cast it.
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base Clone copies only the schema and builds the new table through
            ' CreateInstance, so the cast to this type succeeds. The clone's cached column fields
            ' start empty, and InitVars binds them to the clone's own columns, not to this table's
            ' columns.
            Dim cln As Custom_FieldsDataTable = CType(MyBase.Clone,Custom_FieldsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Base operations that need a new table of the same kind, such as Clone, call this
        ''' override. Without it they would produce a plain DataTable, and the cast in Clone would
        ''' fail.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Custom_FieldsDataTable
        End Function
        
        ''' <summary>
        ''' This method binds each cached field to a column that already exists, by name. The string
        ''' indexer returns Nothing for a name it cannot find, so these names must match the ones in
        ''' InitClass exactly. Otherwise the matching *Column property silently returns Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnKey = MyBase.Columns("Key")
            Me.columnField1 = MyBase.Columns("Field1")
            Me.columnField2 = MyBase.Columns("Field2")
            Me.columnField3 = MyBase.Columns("Field3")
            Me.columnField4 = MyBase.Columns("Field4")
            Me.columnField5 = MyBase.Columns("Field5")
            Me.columnField6 = MyBase.Columns("Field6")
            Me.columnField7 = MyBase.Columns("Field7")
            Me.columnField8 = MyBase.Columns("Field8")
            Me.columnField9 = MyBase.Columns("Field9")
            Me.columnField10 = MyBase.Columns("Field10")
            Me.columnField11 = MyBase.Columns("Field11")
            Me.columnField12 = MyBase.Columns("Field12")
            Me.columnField13 = MyBase.Columns("Field13")
            Me.columnField14 = MyBase.Columns("Field14")
            Me.columnField15 = MyBase.Columns("Field15")
            Me.columnUID = MyBase.Columns("UID")
        End Sub
        
        ''' <summary>
        ''' This method builds the schema from nothing. The order of the Columns.Add calls sets the
        ''' column positions that AddCustom_FieldsRow relies on through ItemArray. All seventeen
        ''' columns are String, and all of them except Key allow nulls.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnKey = New Global.System.Data.DataColumn("Key", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKey)
            Me.columnField1 = New Global.System.Data.DataColumn("Field1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField1)
            Me.columnField2 = New Global.System.Data.DataColumn("Field2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField2)
            Me.columnField3 = New Global.System.Data.DataColumn("Field3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField3)
            Me.columnField4 = New Global.System.Data.DataColumn("Field4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField4)
            Me.columnField5 = New Global.System.Data.DataColumn("Field5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField5)
            Me.columnField6 = New Global.System.Data.DataColumn("Field6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField6)
            Me.columnField7 = New Global.System.Data.DataColumn("Field7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField7)
            Me.columnField8 = New Global.System.Data.DataColumn("Field8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField8)
            Me.columnField9 = New Global.System.Data.DataColumn("Field9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField9)
            Me.columnField10 = New Global.System.Data.DataColumn("Field10", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField10)
            Me.columnField11 = New Global.System.Data.DataColumn("Field11", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField11)
            Me.columnField12 = New Global.System.Data.DataColumn("Field12", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField12)
            Me.columnField13 = New Global.System.Data.DataColumn("Field13", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField13)
            Me.columnField14 = New Global.System.Data.DataColumn("Field14", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField14)
            Me.columnField15 = New Global.System.Data.DataColumn("Field15", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField15)
            Me.columnUID = New Global.System.Data.DataColumn("UID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUID)
            ' The last argument, true, makes this unique constraint the table's primary key on
            ' Key. FindByKey and Rows.Find need that primary key in order to work.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("ClientDataSetKey7", New Global.System.Data.DataColumn() {Me.columnKey}, true))
            ' With this setting, a row whose Key is Nothing or DBNull is refused when it is added
            ' or changed, so every stored row has a Key that can be found.
            Me.columnKey.AllowDBNull = false
            Me.columnKey.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewCustom_FieldsRow() As Custom_FieldsRow
            Return CType(Me.NewRow,Custom_FieldsRow)
        End Function
        
        ''' <summary>
        ''' The base NewRow calls this hook. Returning a Custom_FieldsRow here is what makes every
        ''' row of the table the typed row class.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Custom_FieldsRow(builder)
        End Function
        
        ''' <summary>
        ''' This reports the typed row class to the base table, so that code in the base class which
        ''' needs the row type uses Custom_FieldsRow and not DataRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Custom_FieldsRow)
        End Function
        
        ''' <summary>
        ''' The base handler runs first, so the untyped RowChanged subscribers are notified before
        ''' the typed ones. The Nothing check on the hidden event field means no event-args object
        ''' is created when no one has subscribed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Custom_FieldsRowChangedEvent) Is Nothing) Then
                RaiseEvent Custom_FieldsRowChanged(Me, New Custom_FieldsRowChangeEvent(CType(e.Row,Custom_FieldsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' The order is the same as in OnRowChanged: the base event fires first, then the typed
        ''' Custom_FieldsRowChanging event, which carries the same action.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Custom_FieldsRowChangingEvent) Is Nothing) Then
                RaiseEvent Custom_FieldsRowChanging(Me, New Custom_FieldsRowChangeEvent(CType(e.Row,Custom_FieldsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' By the time this event fires, the row is in the Deleted state. Handlers can read its
        ''' original version, but reading its current values raises an error.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Custom_FieldsRowDeletedEvent) Is Nothing) Then
                RaiseEvent Custom_FieldsRowDeleted(Me, New Custom_FieldsRowChangeEvent(CType(e.Row,Custom_FieldsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' This fires before the deletion takes effect, while the row's current values can still be
        ''' read. The untyped subscribers are notified first, then the typed ones.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Custom_FieldsRowDeletingEvent) Is Nothing) Then
                RaiseEvent Custom_FieldsRowDeleting(Me, New Custom_FieldsRowChangeEvent(CType(e.Row,Custom_FieldsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveCustom_FieldsRow(ByVal row As Custom_FieldsRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' XmlSchemaProvider calls this method by name when it serializes the table. It builds a
        ''' complex type and makes sure the caller's schema set contains the ClientDataSet schema,
        ''' while avoiding a second copy of an identical schema.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            ' A new ClientDataSet is created only to read its Namespace and its serializable
            ' schema. It holds no data.
            Dim ds As ClientDataSet = New ClientDataSet
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            ' A MinOccurs of 0 with a MaxOccurs of Decimal.MaxValue means the sequence may hold
            ' any number of elements from the XML Schema namespace, including none.
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' The DiffGram element is required exactly once, because MaxOccurs keeps its default
            ' of 1. Lax processing validates it only when a matching declaration is available.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            ' The fixed attribute values tie the serialized table to the dataset's namespace and
            ' to this table's type name.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "Custom_FieldsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' When the set already holds schemas for this target namespace, each one is compared
            ' byte by byte with the dataset schema. Only an exact match returns early, so a
            ' same-namespace schema with different content still leads to the Add below.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' The dataset schema is written once, before the loop, and is then reused for
                    ' the comparison against each candidate.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' The stream is cut back to zero length before each candidate, so bytes
                        ' from a longer earlier candidate cannot remain in it.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Comparing lengths first skips the byte scan when the sizes differ,
                        ' because those schemas cannot be identical.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Both streams move forward together. The loop stops at the end of s1
                            ' or right after the first mismatched pair. For example, if two 5-byte
                            ' streams differ at byte 3, the loop ends with Position = 3.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' The position reaches the full length only if every byte matched. In
                            ' that case the schema is already in the set, and the type is returned
                            ' without adding another copy.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The Finally block closes both streams on every exit path, including the
                    ' early Return inside the loop.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' This line is reached when no schema in the set has the target namespace or when none
            ' of them was byte-identical.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class ClientTasksDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' The fields from here down hold the ClientTasks columns. They are filled when the schema
        ''' is built and filled again by InitVars after deserialization or Clone.
        ''' </summary>
        Private columnClientRef As Global.System.Data.DataColumn
        
        Private columnProductID As Global.System.Data.DataColumn
        
        Private columnTaskID As Global.System.Data.DataColumn
        
        Private columnGroupName As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnNotes As Global.System.Data.DataColumn
        
        Private columnUserRef As Global.System.Data.DataColumn
        
        Private columnDateDue As Global.System.Data.DataColumn
        
        Private columnPriority As Global.System.Data.DataColumn
        
        Private columnStatus As Global.System.Data.DataColumn
        
        Private columnFurther_Action_Req As Global.System.Data.DataColumn
        
        Private columnFurther_Action As Global.System.Data.DataColumn
        
        Private columnFurther_Action_days As Global.System.Data.DataColumn
        
        Private columnFurther_Action_complete As Global.System.Data.DataColumn
        
        Private columnComplete As Global.System.Data.DataColumn
        
        Private columnTime_Spent As Global.System.Data.DataColumn
        
        Private columnMessage_To As Global.System.Data.DataColumn
        
        Private columnMessage_Type As Global.System.Data.DataColumn
        
        Private columnAddress_To As Global.System.Data.DataColumn
        
        Private columnDocRef As Global.System.Data.DataColumn
        
        Private columnCreated_Date As Global.System.Data.DataColumn
        
        Private columnCreated_By As Global.System.Data.DataColumn
        
        Private columnLast_Modified_Date As Global.System.Data.DataColumn
        
        Private columnLast_Modified_By As Global.System.Data.DataColumn
        
        Private columnAdminRef As Global.System.Data.DataColumn
        
        Private columnAppointmentUID As Global.System.Data.DataColumn
        
        Private columnUID As Global.System.Data.DataColumn
        
        Private columnAppointmentLocation As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            ' BeginInit and EndInit wrap InitClass, so the table is in initialization mode while
            ' its columns and constraints are set up, and that mode ends only after the whole
            ' schema exists.
            MyBase.New
            Me.TableName = "ClientTasks"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' This copies table-level settings from another table, not its columns or rows. The source
        ''' table must belong to a DataSet, because table.DataSet is used without a check.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' CaseSensitive, Locale and Namespace are copied only when the source table overrides
            ' its dataset's value. For example, with a dataset locale of en-GB and a table locale
            ' of en-GB, nothing is copied, and the new table keeps inheriting the locale from
            ' whichever dataset it joins.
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            ' As with Custom_FieldsDataTable, the base constructor restores the data, and InitVars
            ' then binds the cached column fields to the restored columns.
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' This property and the other *Column properties below return the cached ClientTasks
        ''' column. Each value is valid only after the schema has been built or InitVars has run.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClientRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClientRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ProductIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProductID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TaskIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaskID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GroupNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroupName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UserRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DateDueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateDue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PriorityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPriority
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Further_Action_ReqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFurther_Action_Req
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Further_ActionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFurther_Action
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Further_Action_daysColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFurther_Action_days
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Further_Action_completeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFurther_Action_complete
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CompleteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComplete
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Time_SpentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTime_Spent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Message_ToColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMessage_To
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Message_TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMessage_Type
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Address_ToColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress_To
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DocRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocRef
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
        Public ReadOnly Property AdminRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdminRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AppointmentUIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAppointmentUID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AppointmentLocationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAppointmentLocation
            End Get
        End Property
        
        ''' <summary>
        ''' This returns the same value as Rows.Count and is hidden from designer property grids.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As ClientTasksRow
            Get
                Return CType(Me.Rows(index),ClientTasksRow)
            End Get
        End Property
        
        ''' <summary>
        ''' The typed change events are declared here. Code that subscribes receives the row as a
        ''' ClientTasksRow together with the DataRowAction.
        ''' </summary>
        Public Event ClientTasksRowChanging As ClientTasksRowChangeEventHandler
        
        Public Event ClientTasksRowChanged As ClientTasksRowChangeEventHandler
        
        Public Event ClientTasksRowDeleting As ClientTasksRowChangeEventHandler
        
        Public Event ClientTasksRowDeleted As ClientTasksRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddClientTasksRow(ByVal row As ClientTasksRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' The Date, Boolean and Integer parameters are value types, so passing Nothing gives their
        ''' default values (#1/1/0001#, False and 0) and not DBNull. This means the overload cannot
        ''' leave those columns empty.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddClientTasksRow(ByVal ClientRef As String, ByVal ProductID As String, ByVal TaskID As String, ByVal GroupName As String, ByVal Description As String, ByVal Notes As String, ByVal UserRef As String, ByVal DateDue As Date, ByVal Priority As String, ByVal Status As String, ByVal Further_Action_Req As Boolean, ByVal Further_Action As String, ByVal Further_Action_days As Integer, ByVal Further_Action_complete As Date, ByVal Complete As Date, ByVal Time_Spent As Integer, ByVal Message_To As String, ByVal Message_Type As String, ByVal Address_To As String, ByVal DocRef As String, ByVal Created_Date As Date, ByVal Created_By As String, ByVal Last_Modified_Date As Date, ByVal Last_Modified_By As String, ByVal AdminRef As String, ByVal AppointmentUID As String, ByVal UID As String, ByVal AppointmentLocation As String) As ClientTasksRow
            Dim rowClientTasksRow As ClientTasksRow = CType(Me.NewRow,ClientTasksRow)
            ' The 28 values are assigned to ItemArray by position, so their order must match the
            ' table's column order. A value that cannot be converted to its column's type makes
            ' the assignment fail before the row is added.
            Dim columnValuesArray() As Object = New Object() {ClientRef, ProductID, TaskID, GroupName, Description, Notes, UserRef, DateDue, Priority, Status, Further_Action_Req, Further_Action, Further_Action_days, Further_Action_complete, Complete, Time_Spent, Message_To, Message_Type, Address_To, DocRef, Created_Date, Created_By, Last_Modified_Date, Last_Modified_By, AdminRef, AppointmentUID, UID, AppointmentLocation}
            rowClientTasksRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowClientTasksRow)
            Return rowClientTasksRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByClientRefTaskID(ByVal ClientRef As String, ByVal TaskID As String) As ClientTasksRow
            Return CType(Me.Rows.Find(New Object() {ClientRef, TaskID}),ClientTasksRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            ' Each item is a ClientTasksRow typed as Object, so code written with Option Strict On
            ' must cast it.
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base Clone copies the schema into a new instance of this type. InitVars then
            ' binds the clone's own columns, so its *Column properties do not point at this
            ' table's columns.
            Dim cln As ClientTasksDataTable = CType(MyBase.Clone,ClientTasksDataTable)
            cln.InitVars
            Return cln
        End Function
        
    End Class
    
End Class
