' Defines two typed tables inside the UserData DataSet: template items keyed by the TemplateID and
' UID pair, and system settings keyed by UID alone. Each table builds its columns in InitClass and
' caches the DataColumn objects in private fields. After a clone or deserialization, InitVars
' rebinds those fields to the table's columns by name, so column names in InitClass and InitVars
' must stay identical. Rows are created through NewRowFromBuilder as typed rows, and base row
' events are re-raised as typed events. GetTypedTableSchema supplies the XML schema used for
' serialization and adds the DataSet's schema to the caller's set at most once per identical copy.
Option Strict Off
Option Explicit On

Partial Public Class UserData
    Inherits Global.System.Data.DataSet
    
    Partial Public Class AdminTemplateItemsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Clone returns a copy of this table's structure. The base Clone builds the copy through
        ''' CreateInstance and copies the column definitions into it. InitVars then points the
        ''' copy's cached fields at the columns the copy actually holds. Without that step, the
        ''' copy's column properties would not refer to its own columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As AdminTemplateItemsDataTable = CType(MyBase.Clone,AdminTemplateItemsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' The base cloning path calls this to create the copy, so the copy is this typed class and
        ''' the CType in Clone succeeds.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New AdminTemplateItemsDataTable()
        End Function
        
        ''' <summary>
        ''' InitVars rebinds every cached column field by looking up its name in Columns. A name
        ''' missing from the collection leaves that field as Nothing, and later typed access through
        ''' it fails. It is called after Clone and after deserialization, when the columns already
        ''' exist but the fields are not set.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnTemplateID = MyBase.Columns("TemplateID")
            Me.columnUID = MyBase.Columns("UID")
            Me.columnSeq = MyBase.Columns("Seq")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnMessage_To = MyBase.Columns("Message_To")
            Me.columnCompliance = MyBase.Columns("Compliance")
            Me.columnDocRef = MyBase.Columns("DocRef")
            Me.columnFollow_Up_Days = MyBase.Columns("Follow_Up_Days")
            Me.columnProductStatus = MyBase.Columns("ProductStatus")
            Me.columnCreated_Date = MyBase.Columns("Created_Date")
            Me.columnCreated_By = MyBase.Columns("Created_By")
            Me.columnLast_Modified_Date = MyBase.Columns("Last_Modified_Date")
            Me.columnLast_Modified_By = MyBase.Columns("Last_Modified_By")
            Me.columnPriority = MyBase.Columns("Priority")
            Me.columnTaskFor = MyBase.Columns("TaskFor")
        End Sub
        
        ''' <summary>
        ''' InitClass creates the 15 columns in a fixed order and caches each one. Positional row
        ''' access such as ItemArray follows this order, so reordering these lines changes which
        ''' value lands in which column. After the columns, it adds the key constraint and the
        ''' column rules.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnTemplateID = New Global.System.Data.DataColumn("TemplateID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTemplateID)
            Me.columnUID = New Global.System.Data.DataColumn("UID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUID)
            Me.columnSeq = New Global.System.Data.DataColumn("Seq", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSeq)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnMessage_To = New Global.System.Data.DataColumn("Message_To", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMessage_To)
            Me.columnCompliance = New Global.System.Data.DataColumn("Compliance", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompliance)
            Me.columnDocRef = New Global.System.Data.DataColumn("DocRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocRef)
            Me.columnFollow_Up_Days = New Global.System.Data.DataColumn("Follow_Up_Days", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFollow_Up_Days)
            Me.columnProductStatus = New Global.System.Data.DataColumn("ProductStatus", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProductStatus)
            Me.columnCreated_Date = New Global.System.Data.DataColumn("Created_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_Date)
            Me.columnCreated_By = New Global.System.Data.DataColumn("Created_By", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_By)
            Me.columnLast_Modified_Date = New Global.System.Data.DataColumn("Last_Modified_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_Date)
            Me.columnLast_Modified_By = New Global.System.Data.DataColumn("Last_Modified_By", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_By)
            Me.columnPriority = New Global.System.Data.DataColumn("Priority", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPriority)
            Me.columnTaskFor = New Global.System.Data.DataColumn("TaskFor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaskFor)
            ' The third argument true makes this unique constraint the primary key, so Rows.Find
            ' takes a TemplateID and UID pair. Adding a second row with the same pair, such as
            ' ("T1","U1") twice, throws a ConstraintException. Rows with ("T1","U1") and
            ' ("T1","U2") may coexist.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("UserDataKey5", New Global.System.Data.DataColumn() {Me.columnTemplateID, Me.columnUID}, true))
            ' Both key parts must be set before a row is added; a row that leaves either at DBNull
            ' is rejected.
            Me.columnTemplateID.AllowDBNull = false
            Me.columnUID.AllowDBNull = false
            ' A new row starts with Follow_Up_Days = 3 unless the caller assigns another value.
            Me.columnFollow_Up_Days.DefaultValue = CType(3,Integer)
        End Sub
        
        ''' <summary>
        ''' NewRow goes through NewRowFromBuilder, so the cast cannot fail. The row is detached
        ''' until it is added, and it already carries the Follow_Up_Days default of 3.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewAdminTemplateItemsRow() As AdminTemplateItemsRow
            Return CType(Me.NewRow,AdminTemplateItemsRow)
        End Function
        
        ''' <summary>
        ''' The base DataTable calls this for every row it materialises, so rows created by NewRow,
        ''' by loading or by merging are AdminTemplateItemsRow instances.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AdminTemplateItemsRow(builder)
        End Function
        
        ''' <summary>
        ''' Reports the typed row class to the base DataTable, so row arrays the base creates hold
        ''' this type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(AdminTemplateItemsRow)
        End Function
        
        ''' <summary>
        ''' The base handler runs first, so plain RowChanged subscribers see the change before typed
        ''' subscribers do. The typed event argument is built only when someone has attached a
        ''' handler.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.AdminTemplateItemsRowChangedEvent) Is Nothing) Then
                RaiseEvent AdminTemplateItemsRowChanged(Me, New AdminTemplateItemsRowChangeEvent(CType(e.Row,AdminTemplateItemsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised before a change is committed. The base runs first, and a handler that throws here
        ''' stops the change from being applied.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.AdminTemplateItemsRowChangingEvent) Is Nothing) Then
                RaiseEvent AdminTemplateItemsRowChanging(Me, New AdminTemplateItemsRowChangeEvent(CType(e.Row,AdminTemplateItemsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised after a row has been deleted. The row passed along is the deleted row itself, so
        ''' reading its current values may fail.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.AdminTemplateItemsRowDeletedEvent) Is Nothing) Then
                RaiseEvent AdminTemplateItemsRowDeleted(Me, New AdminTemplateItemsRowChangeEvent(CType(e.Row,AdminTemplateItemsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised before deletion. The base runs first, then typed subscribers.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.AdminTemplateItemsRowDeletingEvent) Is Nothing) Then
                RaiseEvent AdminTemplateItemsRowDeleting(Me, New AdminTemplateItemsRowChangeEvent(CType(e.Row,AdminTemplateItemsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Rows.Remove removes the row from the collection outright instead of marking it Deleted,
        ''' so no pending delete is left for a later save. A row that is not in this table is not
        ''' removed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveAdminTemplateItemsRow(ByVal row As AdminTemplateItemsRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' GetTypedTableSchema describes the table's XML form for serialization as a complex type.
        ''' The type holds a sequence of any number of XML Schema elements, followed by one required
        ''' DiffGram element. It also carries fixed attributes that name the DataSet namespace and
        ''' this table type. As a side effect, it adds the DataSet schema to the caller's set unless
        ''' an identical copy is already there.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A fresh UserData is created only to read its namespace and its serializable schema.
            Dim ds As UserData = New UserData()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue stands for an unbounded maximum, so any number of schema elements
            ' may precede the DiffGram.
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' MinOccurs 1 with the default MaxOccurs of 1 requires exactly one DiffGram element.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "AdminTemplateItemsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Only schemas that share the DataSet's target namespace can be duplicates. If there
            ' are none, the comparison is skipped and the schema is added directly.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' The DataSet schema is written once into s1 and reused as the reference for
                    ' every candidate.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' s2 is truncated before each candidate is written, so leftover bytes from
                        ' a longer earlier schema cannot distort the comparison.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Equal length is checked first so the byte loop runs only on candidates
                        ' that could match.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' The loop reads one byte from each stream per pass and stops at the
                            ' end of s1 or at the first mismatch. For example, with two 100-byte
                            ' schemas that differ at index 40, the loop stops with s1.Position at
                            ' 41.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Position equal to Length means every byte matched. In that case an
                            ' identical schema is already in the set, and the type is returned
                            ' without adding a duplicate.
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
            ' Reached when no byte-identical schema exists, including when a different schema
            ' shares the same namespace; the DataSet schema is then added.
            xs.Add(dsSchema)
            Return type
        End Function
        
        Private Sub AdminTemplateItemsDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.Follow_Up_DaysColumn.ColumnName) Then
            End If
        End Sub
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class SystemSettingsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' These cached column fields are assigned in InitClass for a new table and in InitVars
        ''' after cloning or deserialization. The typed properties below return them directly.
        ''' </summary>
        Private columnUID As Global.System.Data.DataColumn
        
        Private columnCreated_Date As Global.System.Data.DataColumn
        
        Private columnCreated_By As Global.System.Data.DataColumn
        
        Private columnLast_Modified_Date As Global.System.Data.DataColumn
        
        Private columnLast_Modified_By As Global.System.Data.DataColumn
        
        Private columnAllUsersAreAdvisors As Global.System.Data.DataColumn
        
        Private columnCompany_Name As Global.System.Data.DataColumn
        
        Private columnAddress_Line1 As Global.System.Data.DataColumn
        
        Private columnAddress_Line2 As Global.System.Data.DataColumn
        
        Private columnAddress_Line3 As Global.System.Data.DataColumn
        
        Private columnAddress_Line4 As Global.System.Data.DataColumn
        
        Private columnPost_Code As Global.System.Data.DataColumn
        
        Private columnFSA_RefNo As Global.System.Data.DataColumn
        
        Private columnDPAmainText As Global.System.Data.DataColumn
        
        Private columnDPAfooterText As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "SystemSettings"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Each column property returns its cached field. The value is Nothing if InitVars found no
        ''' column with that name.
        ''' </summary>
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
        Public ReadOnly Property AllUsersAreAdvisorsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAllUsersAreAdvisors
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Company_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompany_Name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Address_Line1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress_Line1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Address_Line2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress_Line2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Address_Line3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress_Line3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Address_Line4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress_Line4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Post_CodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPost_Code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FSA_RefNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFSA_RefNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DPAmainTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPAmainText
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DPAfooterTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDPAfooterText
            End Get
        End Property
        
        ''' <summary>
        ''' Count mirrors Rows.Count. Browsable(false) hides it from design-time property grids.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' The indexer casts the row at that position. An index outside 0 to Count - 1 throws from
        ''' the Rows collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Default Public ReadOnly Property Item(ByVal index As Integer) As SystemSettingsRow
            Get
                Return CType(Me.Rows(index),SystemSettingsRow)
            End Get
        End Property
        
        ''' <summary>
        ''' These four events are raised only by the On* overrides below. Each one carries the typed
        ''' row and the DataRowAction of the change.
        ''' </summary>
        Public Event SystemSettingsRowChanging As SystemSettingsRowChangeEventHandler
        
        Public Event SystemSettingsRowChanged As SystemSettingsRowChangeEventHandler
        
        Public Event SystemSettingsRowDeleting As SystemSettingsRowChangeEventHandler
        
        Public Event SystemSettingsRowDeleted As SystemSettingsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddSystemSettingsRow(ByVal row As SystemSettingsRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' The values are assigned through ItemArray by position, so the array order must match the
        ''' column order in InitClass. For example, the sixth value, AllUsersAreAdvisors, lands in
        ''' the sixth column. The row is added at once and returned, so a duplicate or missing UID
        ''' throws here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddSystemSettingsRow( _
                    ByVal UID As String,  _
                    ByVal Created_Date As Date,  _
                    ByVal Created_By As String,  _
                    ByVal Last_Modified_Date As Date,  _
                    ByVal Last_Modified_By As String,  _
                    ByVal AllUsersAreAdvisors As Boolean,  _
                    ByVal Company_Name As String,  _
                    ByVal Address_Line1 As String,  _
                    ByVal Address_Line2 As String,  _
                    ByVal Address_Line3 As String,  _
                    ByVal Address_Line4 As String,  _
                    ByVal Post_Code As String,  _
                    ByVal FSA_RefNo As String,  _
                    ByVal DPAmainText As String,  _
                    ByVal DPAfooterText As String) As SystemSettingsRow
            Dim rowSystemSettingsRow As SystemSettingsRow = CType(Me.NewRow,SystemSettingsRow)
            Dim columnValuesArray() As Object = New Object() {UID, Created_Date, Created_By, Last_Modified_Date, Last_Modified_By, AllUsersAreAdvisors, Company_Name, Address_Line1, Address_Line2, Address_Line3, Address_Line4, Post_Code, FSA_RefNo, DPAmainText, DPAfooterText}
            rowSystemSettingsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSystemSettingsRow)
            Return rowSystemSettingsRow
        End Function
        
        ''' <summary>
        ''' FindByUID uses the primary key set in InitClass and returns Nothing when no row has that
        ''' UID.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByUID(ByVal UID As String) As SystemSettingsRow
            Return CType(Me.Rows.Find(New Object() {UID}),SystemSettingsRow)
        End Function
        
        ''' <summary>
        ''' Enumerates the table's rows. A For Each over the table can type its loop variable as
        ''' SystemSettingsRow, because every row is created through NewRowFromBuilder.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' As with the template table, the copy's cached fields are rebound to the copy's own
        ''' columns by name after the base Clone.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SystemSettingsDataTable = CType(MyBase.Clone,SystemSettingsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Ensures the base cloning path produces a SystemSettingsDataTable, so the cast in Clone
        ''' succeeds.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SystemSettingsDataTable()
        End Function
        
        ''' <summary>
        ''' InitVars must use the same column names as InitClass. A mismatch leaves the matching
        ''' field and its property as Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnUID = MyBase.Columns("UID")
            Me.columnCreated_Date = MyBase.Columns("Created_Date")
            Me.columnCreated_By = MyBase.Columns("Created_By")
            Me.columnLast_Modified_Date = MyBase.Columns("Last_Modified_Date")
            Me.columnLast_Modified_By = MyBase.Columns("Last_Modified_By")
            Me.columnAllUsersAreAdvisors = MyBase.Columns("AllUsersAreAdvisors")
            Me.columnCompany_Name = MyBase.Columns("Company_Name")
            Me.columnAddress_Line1 = MyBase.Columns("Address_Line1")
            Me.columnAddress_Line2 = MyBase.Columns("Address_Line2")
            Me.columnAddress_Line3 = MyBase.Columns("Address_Line3")
            Me.columnAddress_Line4 = MyBase.Columns("Address_Line4")
            Me.columnPost_Code = MyBase.Columns("Post_Code")
            Me.columnFSA_RefNo = MyBase.Columns("FSA_RefNo")
            Me.columnDPAmainText = MyBase.Columns("DPAmainText")
            Me.columnDPAfooterText = MyBase.Columns("DPAfooterText")
        End Sub
        
        ''' <summary>
        ''' Column order here sets the positions used by the AddSystemSettingsRow overload that
        ''' builds an ItemArray.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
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
            Me.columnAllUsersAreAdvisors = New Global.System.Data.DataColumn("AllUsersAreAdvisors", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAllUsersAreAdvisors)
            Me.columnCompany_Name = New Global.System.Data.DataColumn("Company_Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompany_Name)
            Me.columnAddress_Line1 = New Global.System.Data.DataColumn("Address_Line1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress_Line1)
            Me.columnAddress_Line2 = New Global.System.Data.DataColumn("Address_Line2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress_Line2)
            Me.columnAddress_Line3 = New Global.System.Data.DataColumn("Address_Line3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress_Line3)
            Me.columnAddress_Line4 = New Global.System.Data.DataColumn("Address_Line4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress_Line4)
            Me.columnPost_Code = New Global.System.Data.DataColumn("Post_Code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPost_Code)
            Me.columnFSA_RefNo = New Global.System.Data.DataColumn("FSA_RefNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFSA_RefNo)
            Me.columnDPAmainText = New Global.System.Data.DataColumn("DPAmainText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPAmainText)
            Me.columnDPAfooterText = New Global.System.Data.DataColumn("DPAfooterText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDPAfooterText)
            ' UID is the primary key, which FindByUID relies on.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("UserDataKey6", New Global.System.Data.DataColumn() {Me.columnUID}, true))
            ' UID may not be null and must be distinct. For example, a second row with UID "A" is
            ' rejected when added.
            Me.columnUID.AllowDBNull = false
            Me.columnUID.Unique = true
        End Sub
        
        ''' <summary>
        ''' The row comes back detached and typed, ready to be filled and passed to
        ''' AddSystemSettingsRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewSystemSettingsRow() As SystemSettingsRow
            Return CType(Me.NewRow,SystemSettingsRow)
        End Function
        
        ''' <summary>
        ''' The base DataTable calls this for every row it creates, so all rows in this table are
        ''' SystemSettingsRow instances.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SystemSettingsRow(builder)
        End Function
        
        ''' <summary>
        ''' Reports the typed row class to the base DataTable for the row arrays it creates.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SystemSettingsRow)
        End Function
        
        ''' <summary>
        ''' The base handler runs before the typed event. Event arguments are allocated only when a
        ''' typed handler is attached.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.SystemSettingsRowChangedEvent) Is Nothing) Then
                RaiseEvent SystemSettingsRowChanged(Me, New SystemSettingsRowChangeEvent(CType(e.Row,SystemSettingsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised before a change is applied. An exception thrown by a handler stops the change.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.SystemSettingsRowChangingEvent) Is Nothing) Then
                RaiseEvent SystemSettingsRowChanging(Me, New SystemSettingsRowChangeEvent(CType(e.Row,SystemSettingsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised after deletion. The row passed along is already in the deleted state.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.SystemSettingsRowDeletedEvent) Is Nothing) Then
                RaiseEvent SystemSettingsRowDeleted(Me, New SystemSettingsRowChangeEvent(CType(e.Row,SystemSettingsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised before deletion. Base subscribers run first, then typed subscribers.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.SystemSettingsRowDeletingEvent) Is Nothing) Then
                RaiseEvent SystemSettingsRowDeleting(Me, New SystemSettingsRowChangeEvent(CType(e.Row,SystemSettingsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Removes the row immediately instead of marking it Deleted, so no pending delete is left
        ''' for a later save.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveSystemSettingsRow(ByVal row As SystemSettingsRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
