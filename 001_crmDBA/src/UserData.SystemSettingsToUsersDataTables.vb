' Typed DataTable classes nested in the UserData DataSet: an XML schema provider for the
' SystemSettings table, a complete AdvisorTC table, and the column accessors of the Users table. A
' table built with the public constructor gets its columns from InitClass inside
' BeginInit/EndInit. Deserialization and Clone instead rebind the cached column fields by name
' through InitVars. NewRow produces typed rows through NewRowFromBuilder, and the base row-change
' notifications are passed on as typed events. GetTypedTableSchema is named in
' XmlSchemaProviderAttribute, so XML serialization calls it to describe a table and to register
' the dataset schema in the supplied schema set at most once per matching copy.
Imports System
Imports System.Data
Imports System.Runtime.Serialization
Imports System.Xml


Partial Public Class UserData
    Inherits DataSet
    
    Partial Public Class SystemSettingsDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable
        
        ''' <summary>
        ''' Builds the schema type XML serialization uses for this table. The type is a sequence of
        ''' any number of elements from the XSD namespace, which carry the inline schema, followed
        ''' by one required element from the DiffGram namespace, which carries the data. It has two
        ''' fixed attributes: the dataset namespace and the table type name. As a side effect, the
        ''' full UserData schema is added to xs unless an equivalent schema is already registered
        ''' under the same target namespace.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Xml.Schema.XmlSchemaSet) As Xml.Schema.XmlSchemaComplexType
            Dim type As Xml.Schema.XmlSchemaComplexType = New Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Xml.Schema.XmlSchemaSequence = New Xml.Schema.XmlSchemaSequence()
            ' A throwaway dataset instance, used only to read its Namespace and its serializable
            ' schema.
            Dim ds As UserData = New UserData()
            Dim any1 As Xml.Schema.XmlSchemaAny = New Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue as MaxOccurs is how XmlSchemaParticle expresses "unbounded".
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Xml.Schema.XmlSchemaAny = New Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Xml.Schema.XmlSchemaAttribute = New Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Xml.Schema.XmlSchemaAttribute = New Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "SystemSettingsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Equal schemas are looked for only when the set already holds something for this
            ' target namespace; otherwise control falls straight to the Add below.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Try 
                    Dim schema As Xml.Schema.XmlSchema = Nothing
                    ' The dataset schema is written once into s1, and every candidate is rewritten
                    ' into s2, so the comparison is between serialized bytes, not object identity.
                    dsSchema.Write(s1)
                    Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Xml.Schema.XmlSchema)
                        ' Truncating s2 before each candidate keeps bytes from a longer earlier
                        ' schema from surviving into the next comparison.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' A length check skips the byte loop for schemas that cannot be equal.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Both streams advance together until s1 is exhausted or a read pair
                            ' differs. For example, with two 10-byte streams that first differ at
                            ' the fourth byte, the loop stops with Position 4. That is not 10, so
                            ' the next schema is tried.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Reaching the end of s1 is treated as a match: the type is returned
                            ' and dsSchema is not added again.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The Finally block closes both streams on every exit, including the early
                    ' Return inside the loop.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when the namespace was absent or no registered schema compared equal.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class AdvisorTCDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable
        
        ''' <summary>
        ''' Cached references to the table's columns. InitClass assigns them for a new table and
        ''' InitVars for a deserialized or cloned one. The typed column properties and typed rows
        ''' rely on them being non-null.
        ''' </summary>
        Private columnUserRef As DataColumn
        
        Private columnUID As DataColumn
        
        Private columnLast_Modified_Date As DataColumn
        
        Private columnCreated_Date As DataColumn
        
        Private columnEvent_Date As DataColumn
        
        Private columnCreated_By As DataColumn
        
        Private columnLast_Modified_By As DataColumn
        
        Private columnEvent_Type As DataColumn
        
        Private columnNotes As DataColumn
        
        Private columnCPD_hours As DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            ' BeginInit/EndInit bracket the column and constraint setup, so the table is
            ' configured as one initialization step.
            MyBase.New
            Me.TableName = "AdvisorTC"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' Case sensitivity, locale and namespace are set only when the source table overrides
            ' its dataset's value, so this table can otherwise keep inheriting them from whatever
            ' dataset holds it.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared through ToString, which gives the culture name, for example
            ' "en-GB" against "en-US".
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
        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Each column property returns the field cached by InitClass or InitVars; no name lookup
        ''' happens at call time.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UserRefColumn() As DataColumn
            Get
                Return Me.columnUserRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UIDColumn() As DataColumn
            Get
                Return Me.columnUID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Last_Modified_DateColumn() As DataColumn
            Get
                Return Me.columnLast_Modified_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Created_DateColumn() As DataColumn
            Get
                Return Me.columnCreated_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Event_DateColumn() As DataColumn
            Get
                Return Me.columnEvent_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Created_ByColumn() As DataColumn
            Get
                Return Me.columnCreated_By
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Last_Modified_ByColumn() As DataColumn
            Get
                Return Me.columnLast_Modified_By
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Event_TypeColumn() As DataColumn
            Get
                Return Me.columnEvent_Type
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NotesColumn() As DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CPD_hoursColumn() As DataColumn
            Get
                Return Me.columnCPD_hours
            End Get
        End Property
        
        ''' <summary>
        ''' Rows.Count includes rows marked Deleted until changes are accepted, so this can exceed
        ''' the number of live rows. Browsable(false) hides the property from designer property
        ''' grids.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As AdvisorTCRow
            Get
                Return CType(Me.Rows(index),AdvisorTCRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed counterparts of the base RowChanging/RowChanged/RowDeleting/RowDeleted events,
        ''' raised from the On* overrides below with the row already cast to AdvisorTCRow.
        ''' </summary>
        Public Event AdvisorTCRowChanging As AdvisorTCRowChangeEventHandler
        
        Public Event AdvisorTCRowChanged As AdvisorTCRowChangeEventHandler
        
        Public Event AdvisorTCRowDeleting As AdvisorTCRowChangeEventHandler
        
        Public Event AdvisorTCRowDeleted As AdvisorTCRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddAdvisorTCRow(ByVal row As AdvisorTCRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddAdvisorTCRow(ByVal UserRef As String, ByVal UID As String, ByVal Last_Modified_Date As Date, ByVal Created_Date As Date, ByVal Event_Date As Date, ByVal Created_By As String, ByVal Last_Modified_By As String, ByVal Event_Type As String, ByVal Notes As String, ByVal CPD_hours As Long) As AdvisorTCRow
            Dim rowAdvisorTCRow As AdvisorTCRow = CType(Me.NewRow,AdvisorTCRow)
            Dim columnValuesArray() As Object = New Object() {UserRef, UID, Last_Modified_Date, Created_Date, Event_Date, Created_By, Last_Modified_By, Event_Type, Notes, CPD_hours}
            rowAdvisorTCRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowAdvisorTCRow)
            Return rowAdvisorTCRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByUserRefUID(ByVal UserRef As String, ByVal UID As String) As AdvisorTCRow
            ' Rows.Find uses the primary key set up in InitClass, so the values must be given in
            ' key order, UserRef then UID. It returns Nothing when no row matches.
            Return CType(Me.Rows.Find(New Object() {UserRef, UID}),AdvisorTCRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As DataTable
            ' The base Clone creates the copy through CreateInstance, so the result is an
            ' AdvisorTCDataTable carrying the schema. InitVars then points the copy's own fields
            ' at its own columns instead of leaving them as set up by its constructor.
            Dim cln As AdvisorTCDataTable = CType(MyBase.Clone,AdvisorTCDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As DataTable
            Return New AdvisorTCDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            ' Columns are looked up by name. A name missing from the collection leaves its field
            ' Nothing, so renaming a column in InitClass requires the same change here.
            Me.columnUserRef = MyBase.Columns("UserRef")
            Me.columnUID = MyBase.Columns("UID")
            Me.columnLast_Modified_Date = MyBase.Columns("Last_Modified_Date")
            Me.columnCreated_Date = MyBase.Columns("Created_Date")
            Me.columnEvent_Date = MyBase.Columns("Event_Date")
            Me.columnCreated_By = MyBase.Columns("Created_By")
            Me.columnLast_Modified_By = MyBase.Columns("Last_Modified_By")
            Me.columnEvent_Type = MyBase.Columns("Event_Type")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnCPD_hours = MyBase.Columns("CPD_hours")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' The order in which columns are added fixes their ordinal positions, which
            ' AddAdvisorTCRow's value array depends on. MappingType.Element makes each column
            ' serialize as a child element.
            Me.columnUserRef = New DataColumn("UserRef", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnUserRef)
            Me.columnUID = New DataColumn("UID", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnUID)
            Me.columnLast_Modified_Date = New DataColumn("Last_Modified_Date", GetType(Date), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_Date)
            Me.columnCreated_Date = New DataColumn("Created_Date", GetType(Date), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_Date)
            Me.columnEvent_Date = New DataColumn("Event_Date", GetType(Date), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnEvent_Date)
            Me.columnCreated_By = New DataColumn("Created_By", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_By)
            Me.columnLast_Modified_By = New DataColumn("Last_Modified_By", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_By)
            Me.columnEvent_Type = New DataColumn("Event_Type", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnEvent_Type)
            Me.columnNotes = New DataColumn("Notes", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
            Me.columnCPD_hours = New DataColumn("CPD_hours", GetType(Long), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnCPD_hours)
            ' Passing true makes UserRef plus UID the table's primary key, which is what
            ' FindByUserRefUID and Rows.Find need. A duplicate pair added to the table throws a
            ' constraint exception.
            Me.Constraints.Add(New UniqueConstraint("UserDataKey7", New DataColumn() {Me.columnUserRef, Me.columnUID}, true))
            ' Both key columns reject DBNull, so a row with either part of the key unset cannot be
            ' added.
            Me.columnUserRef.AllowDBNull = false
            Me.columnUID.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewAdvisorTCRow() As AdvisorTCRow
            ' The returned row is detached until AddAdvisorTCRow or Rows.Add attaches it.
            Return CType(Me.NewRow,AdvisorTCRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            ' NewRow calls this to create rows, which is why every cast of a row of this table to
            ' AdvisorTCRow succeeds.
            Return New AdvisorTCRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As System.Type
            ' Tells the base table the typed row class, used when it allocates row arrays.
            Return GetType(AdvisorTCRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            ' The base handler runs first so untyped RowChanged subscribers see the change before
            ' typed ones. The typed event is raised only when something has subscribed, checked
            ' through the event's backing field.
            MyBase.OnRowChanged(e)
            If (Not (Me.AdvisorTCRowChangedEvent) Is Nothing) Then
                RaiseEvent AdvisorTCRowChanged(Me, New AdvisorTCRowChangeEvent(CType(e.Row,AdvisorTCRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            ' Same pattern as OnRowChanged, before the change is committed.
            MyBase.OnRowChanging(e)
            If (Not (Me.AdvisorTCRowChangingEvent) Is Nothing) Then
                RaiseEvent AdvisorTCRowChanging(Me, New AdvisorTCRowChangeEvent(CType(e.Row,AdvisorTCRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            ' Same pattern as OnRowChanged, after a row is deleted.
            MyBase.OnRowDeleted(e)
            If (Not (Me.AdvisorTCRowDeletedEvent) Is Nothing) Then
                RaiseEvent AdvisorTCRowDeleted(Me, New AdvisorTCRowChangeEvent(CType(e.Row,AdvisorTCRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            ' Same pattern as OnRowChanged, before a row is deleted.
            MyBase.OnRowDeleting(e)
            If (Not (Me.AdvisorTCRowDeletingEvent) Is Nothing) Then
                RaiseEvent AdvisorTCRowDeleting(Me, New AdvisorTCRowChangeEvent(CType(e.Row,AdvisorTCRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveAdvisorTCRow(ByVal row As AdvisorTCRow)
            ' Rows.Remove takes the row out of the collection at once instead of marking it
            ' Deleted. No deleted-state row remains for change tracking.
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Xml.Schema.XmlSchemaSet) As Xml.Schema.XmlSchemaComplexType
            Dim type As Xml.Schema.XmlSchemaComplexType = New Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Xml.Schema.XmlSchemaSequence = New Xml.Schema.XmlSchemaSequence()
            Dim ds As UserData = New UserData()
            Dim any1 As Xml.Schema.XmlSchemaAny = New Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Xml.Schema.XmlSchemaAny = New Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Xml.Schema.XmlSchemaAttribute = New Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Xml.Schema.XmlSchemaAttribute = New Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            ' This fixed attribute carries the typed table class name in the schema type.
            attribute2.FixedValue = "AdvisorTCDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' As in the SystemSettings version, an existing schema under the same target namespace
            ' is compared by serialized bytes before adding.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Try 
                    Dim schema As Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Reaching the end of s1 counts as equal: the type is returned and the
                            ' set is left unchanged.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' Both streams are closed on every exit path, including the early Return.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Registered here only when nothing equivalent was found.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class UsersDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable
        
        ''' <summary>
        ''' Builds the Users table's columns and constraints inside a BeginInit/EndInit pair, like
        ''' the AdvisorTC constructor.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Users"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As DataTable)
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' The Users column properties return cached DataColumn fields rather than looking columns
        ''' up by name each time. They are only valid after construction, deserialization or cloning
        ''' has bound those fields.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UserRefColumn() As DataColumn
            Get
                Return Me.columnUserRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property User_NameColumn() As DataColumn
            Get
                Return Me.columnUser_Name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EYP_PasswordColumn() As DataColumn
            Get
                Return Me.columnEYP_Password
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TitleColumn() As DataColumn
            Get
                Return Me.columnTitle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InitialColumn() As DataColumn
            Get
                Return Me.columnInitial
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SurnameColumn() As DataColumn
            Get
                Return Me.columnSurname
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FirstnameColumn() As DataColumn
            Get
                Return Me.columnFirstname
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Hourly_ChargeColumn() As DataColumn
            Get
                Return Me.columnHourly_Charge
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Job_TitleColumn() As DataColumn
            Get
                Return Me.columnJob_Title
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TeamColumn() As DataColumn
            Get
                Return Me.columnTeam
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BranchColumn() As DataColumn
            Get
                Return Me.columnBranch
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RegionColumn() As DataColumn
            Get
                Return Me.columnRegion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Company_NameColumn() As DataColumn
            Get
                Return Me.columnCompany_Name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Address_Line1Column() As DataColumn
            Get
                Return Me.columnAddress_Line1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Address_Line2Column() As DataColumn
            Get
                Return Me.columnAddress_Line2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Address_Line3Column() As DataColumn
            Get
                Return Me.columnAddress_Line3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Address_Line4Column() As DataColumn
            Get
                Return Me.columnAddress_Line4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Post_CodeColumn() As DataColumn
            Get
                Return Me.columnPost_Code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FaxColumn() As DataColumn
            Get
                Return Me.columnFax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmailColumn() As DataColumn
            Get
                Return Me.columnEmail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Work_TelColumn() As DataColumn
            Get
                Return Me.columnWork_Tel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Mobile_TelColumn() As DataColumn
            Get
                Return Me.columnMobile_Tel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Disable_LoginColumn() As DataColumn
            Get
                Return Me.columnDisable_Login
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Start_DateColumn() As DataColumn
            Get
                Return Me.columnStart_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Leaving_DateColumn() As DataColumn
            Get
                Return Me.columnLeaving_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AdvisorColumn() As DataColumn
            Get
                Return Me.columnAdvisor
            End Get
        End Property
        
    End Class
    
End Class
