' Defines a typed DataSet whose nested DataTable classes add named column properties, typed row
' access, typed row events and key lookups over template and template-item tables.
' AdminTemplateDataTable builds its columns in InitClass, or finds them again by name in InitVars
' after cloning or deserialization, and its Add overload fills a new row by position in that same
' column order before Rows.Add applies the table's key constraint. The row event overrides call
' the base handler first and then raise a typed event carrying the row cast to the table's row
' class, which relies on NewRowFromBuilder creating rows of that class. The tables also supply an
' XML schema provider that adds the dataset's schema to an XmlSchemaSet unless a byte comparison
' finds a matching schema already there.
Partial Public Class UserData
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DocTemplatesDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Lets the base DataTable finish its delete handling first, then raises the typed Deleted
        ''' event. The cast assumes every row in this table is a DocTemplatesRow, so a row of
        ''' another class would throw InvalidCastException here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent DocTemplatesRowDeleted(Me, New DocTemplatesRowChangeEvent(CType(e.Row,DocTemplatesRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Runs before the row is marked deleted. The base handler runs first, and then typed
        ''' subscribers get the row and its DataRowAction, usually Delete.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent DocTemplatesRowDeleting(Me, New DocTemplatesRowChangeEvent(CType(e.Row,DocTemplatesRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Rows.Remove detaches the row at once instead of only marking it deleted, so no deleted
        ''' version is left for a later update to send. It throws if the row does not belong to this
        ''' table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveDocTemplatesRow(ByVal row As DocTemplatesRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Schema provider named in the XmlSchemaProvider attribute on the table class. It returns
        ''' a complex type that accepts any XML Schema elements plus one diffgram element, and makes
        ''' sure the dataset's own schema is in the set passed in, so XML serializers can describe
        ''' the table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A throwaway dataset instance, used only to read its Namespace and its serializable
            ' schema.
            Dim ds As UserData = New UserData()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            ' MinOccurs 0 with MaxOccurs Decimal.MaxValue lets zero or more inline schema elements
            ' appear, and Lax validates them only when a matching declaration is known.
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' The diffgram element is required (MinOccurs 1), because the table's data travels in
            ' diffgram form, which keeps the row states and original values.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' The two fixed attributes record the dataset namespace and the table type name, so a
            ' reader can tie the XML back to this typed table.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "DocTemplatesDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Only when the set already holds schemas for the same target namespace does it need
            ' to check for a duplicate before adding. Otherwise it goes straight to xs.Add below.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' The dataset schema is written once into s1. Each candidate is written into
                    ' s2 so the two serialized forms can be compared byte by byte.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' SetLength(0) clears s2 between candidates, so bytes left from a longer
                        ' earlier schema cannot remain in the stream being compared.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' A length mismatch rules a candidate out without reading any bytes. Only
                        ' candidates with equal lengths go on to the byte loop.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' The loop body is empty because the condition does the work. Each
                            ' pass reads one byte from both streams, and the loop stops at the
                            ' first unequal pair or when s1 runs out. For example, if two 500-byte
                            ' schemas differ at the 10th byte, Position stops at 10 rather than
                            ' 500.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Reaching the end of s1 is taken to mean the set already holds this
                            ' schema. In that case the type is returned without calling xs.Add,
                            ' which keeps a second copy of the same namespace out of the set.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The Finally block closes both memory streams on every exit path, including
                    ' the early Return inside the loop and any exception thrown by Write.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when no schema in the set for this namespace matched, or when the namespace
            ' was absent from the set.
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
    Public Class AdminTemplateDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Column references filled by InitClass when the table is built, or by InitVars after
        ''' Clone or deserialization. The Column properties below return these fields, and a field
        ''' stays Nothing until one of those two methods has run.
        ''' </summary>
        Private columnUID As Global.System.Data.DataColumn
        
        Private columnCreated_Date As Global.System.Data.DataColumn
        
        Private columnCreated_By As Global.System.Data.DataColumn
        
        Private columnLast_Modified_Date As Global.System.Data.DataColumn
        
        Private columnLast_Modified_By As Global.System.Data.DataColumn
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnProduct_Type As Global.System.Data.DataColumn
        
        Private columnBranch As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' The public constructor builds the full schema. BeginInit and EndInit bracket InitClass
        ''' so the columns and the key constraint are added as one initialization step.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "AdminTemplate"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies table-level settings from an existing table, but only where they differ from its
        ''' DataSet's values, so settings the table merely inherits stay inherited. It reads
        ''' table.DataSet, so the source table must belong to a DataSet. It does not create columns.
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
        ''' Serialization constructor. The base constructor restores the columns from the stream,
        ''' and InitVars then points the typed fields back at them by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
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
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Product_TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProduct_Type
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BranchColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBranch
            End Get
        End Property
        
        ''' <summary>
        ''' Browsable(false) hides this from designer property grids. The value is simply
        ''' Rows.Count, and deleted rows that are not yet accepted still count.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Indexes Rows by position and casts the result. An index outside 0 to Count-1 throws from
        ''' the Rows indexer.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As AdminTemplateRow
            Get
                Return CType(Me.Rows(index),AdminTemplateRow)
            End Get
        End Property
        
        ''' <summary>
        ''' The four typed events are raised only by the OnRow overrides below, each after the base
        ''' DataTable handler has run.
        ''' </summary>
        Public Event AdminTemplateRowChanging As AdminTemplateRowChangeEventHandler
        
        Public Event AdminTemplateRowChanged As AdminTemplateRowChangeEventHandler
        
        Public Event AdminTemplateRowDeleting As AdminTemplateRowChangeEventHandler
        
        Public Event AdminTemplateRowDeleted As AdminTemplateRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row the caller already built, normally from NewAdminTemplateRow. The UID
        ''' uniqueness and non-null rules are checked here, so a duplicate or missing UID throws on
        ''' Rows.Add.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddAdminTemplateRow(ByVal row As AdminTemplateRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Builds and adds a row in one call. The Date parameters are value types, so this overload
        ''' cannot store DBNull in the date columns. To leave them null, use NewAdminTemplateRow
        ''' instead.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddAdminTemplateRow( _
                    ByVal UID As String,  _
                    ByVal Created_Date As Date,  _
                    ByVal Created_By As String,  _
                    ByVal Last_Modified_Date As Date,  _
                    ByVal Last_Modified_By As String,  _
                    ByVal Name As String,  _
                    ByVal Product_Type As String,  _
                    ByVal Branch As String) As AdminTemplateRow
            Dim rowAdminTemplateRow As AdminTemplateRow = CType(Me.NewRow,AdminTemplateRow)
            ' The array order must match the column order in InitClass, because ItemArray assigns
            ' by position: UID goes to column 0, Created_Date to 1, and so on up to Branch at 7.
            Dim columnValuesArray() As Object = New Object() {UID, Created_Date, Created_By, Last_Modified_Date, Last_Modified_By, Name, Product_Type, Branch}
            rowAdminTemplateRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowAdminTemplateRow)
            Return rowAdminTemplateRow
        End Function
        
        ''' <summary>
        ''' Rows.Find searches the primary key set up in InitClass, which is UID alone. It returns
        ''' Nothing when no row has that UID.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByUID(ByVal UID As String) As AdminTemplateRow
            Return CType(Me.Rows.Find(New Object() {UID}),AdminTemplateRow)
        End Function
        
        ''' <summary>
        ''' Lets the table be enumerated directly with For Each. It yields the DataRow objects of
        ''' Rows, in row order.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' MyBase.Clone copies the column schema into a new AdminTemplateDataTable made by
        ''' CreateInstance. That new instance's typed fields are still empty, so InitVars must run
        ''' before its Column properties can be used.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As AdminTemplateDataTable = CType(MyBase.Clone,AdminTemplateDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Called by the base class when it needs a fresh table of this type, for example during
        ''' Clone.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New AdminTemplateDataTable()
        End Function
        
        ''' <summary>
        ''' Finds each column by name rather than rebuilding it. The name-based indexer returns
        ''' Nothing for a column that is absent, so renaming a column in InitClass without renaming
        ''' it here leaves that field Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnUID = MyBase.Columns("UID")
            Me.columnCreated_Date = MyBase.Columns("Created_Date")
            Me.columnCreated_By = MyBase.Columns("Created_By")
            Me.columnLast_Modified_Date = MyBase.Columns("Last_Modified_Date")
            Me.columnLast_Modified_By = MyBase.Columns("Last_Modified_By")
            Me.columnName = MyBase.Columns("Name")
            Me.columnProduct_Type = MyBase.Columns("Product_Type")
            Me.columnBranch = MyBase.Columns("Branch")
        End Sub
        
        ''' <summary>
        ''' Defines the eight columns in a fixed order that the Add overload relies on. The columns
        ''' are mapped as XML elements.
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
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnProduct_Type = New Global.System.Data.DataColumn("Product_Type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProduct_Type)
            Me.columnBranch = New Global.System.Data.DataColumn("Branch", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBranch)
            ' The last argument, true, makes this unique constraint the table's primary key on
            ' UID. FindByUID depends on that key.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("UserDataKey4", New Global.System.Data.DataColumn() {Me.columnUID}, true))
            ' UID must be non-null and unique, so a row with a repeated or missing UID is rejected
            ' when it is added.
            Me.columnUID.AllowDBNull = false
            Me.columnUID.Unique = true
        End Sub
        
        ''' <summary>
        ''' Returns a detached row with this table's schema. It only joins the table when
        ''' AddAdminTemplateRow or Rows.Add is called.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewAdminTemplateRow() As AdminTemplateRow
            Return CType(Me.NewRow,AdminTemplateRow)
        End Function
        
        ''' <summary>
        ''' Makes NewRow produce AdminTemplateRow instances. The casts in Item, NewAdminTemplateRow
        ''' and the event overrides rely on this.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AdminTemplateRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the base table which row class it holds, so arrays and collections of rows are
        ''' created with the typed class.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(AdminTemplateRow)
        End Function
        
        ''' <summary>
        ''' Raised after a row is added, changed, committed or rolled back. The event argument
        ''' carries the same DataRowAction as the base event.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent AdminTemplateRowChanged(Me, New AdminTemplateRowChangeEvent(CType(e.Row,AdminTemplateRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Raised before a change is applied. An exception thrown by a handler of the base
        ''' RowChanging event stops the change before the typed event is raised.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent AdminTemplateRowChanging(Me, New AdminTemplateRowChangeEvent(CType(e.Row,AdminTemplateRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Raised once a row has been marked deleted. Its current values can no longer be read
        ''' without asking for the Original version.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent AdminTemplateRowDeleted(Me, New AdminTemplateRowChangeEvent(CType(e.Row,AdminTemplateRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Raised before the delete is applied, while the row's current values can still be read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent AdminTemplateRowDeleting(Me, New AdminTemplateRowChangeEvent(CType(e.Row,AdminTemplateRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Removes the row from Rows outright rather than calling Delete on it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveAdminTemplateRow(ByVal row As AdminTemplateRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Same schema provider logic as the DocTemplates table, with only the fixed tableTypeName
        ''' value changed to this table's type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As UserData = New UserData()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "AdminTemplateDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' A schema for this target namespace is already in the set, so its bytes are compared
            ' before anything is added.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Schemas whose serialized lengths differ are skipped without reading a
                        ' byte.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Advances both streams together and stops at the first differing byte
                            ' or at the end of s1.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' When s1 is used up, the set is treated as already holding this
                            ' schema, so nothing is added.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The streams are closed whether the method returns early or throws.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Adds the dataset schema when no matching copy was found in the set.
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
    Partial Public Class AdminTemplateItemsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Cached column references for the template-item table. The Column properties below return
        ''' them, and each stays Nothing until the columns have been bound.
        ''' </summary>
        Private columnTemplateID As Global.System.Data.DataColumn
        
        Private columnUID As Global.System.Data.DataColumn
        
        Private columnSeq As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnMessage_To As Global.System.Data.DataColumn
        
        Private columnCompliance As Global.System.Data.DataColumn
        
        Private columnDocRef As Global.System.Data.DataColumn
        
        Private columnFollow_Up_Days As Global.System.Data.DataColumn
        
        Private columnProductStatus As Global.System.Data.DataColumn
        
        Private columnCreated_Date As Global.System.Data.DataColumn
        
        Private columnCreated_By As Global.System.Data.DataColumn
        
        Private columnLast_Modified_Date As Global.System.Data.DataColumn
        
        Private columnLast_Modified_By As Global.System.Data.DataColumn
        
        Private columnPriority As Global.System.Data.DataColumn
        
        Private columnTaskFor As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Builds the AdminTemplateItems table schema between BeginInit and EndInit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "AdminTemplateItems"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies case sensitivity, locale and namespace only when they differ from the source's
        ''' DataSet, and always copies Prefix and MinimumCapacity. The source table must have a
        ''' DataSet.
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
        ''' After the base constructor restores the columns from serialized data, InitVars binds the
        ''' typed fields to them by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TemplateIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTemplateID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SeqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSeq
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Message_ToColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMessage_To
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ComplianceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompliance
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DocRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Follow_Up_DaysColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFollow_Up_Days
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ProductStatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProductStatus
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
        Public ReadOnly Property PriorityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPriority
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TaskForColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaskFor
            End Get
        End Property
        
        ''' <summary>
        ''' Counts every row in Rows, including rows marked deleted but not yet accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Casts the row at the given position. Positions run from 0 to Count-1.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As AdminTemplateItemsRow
            Get
                Return CType(Me.Rows(index),AdminTemplateItemsRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed events for item rows. They carry the row as AdminTemplateItemsRow together with
        ''' the DataRowAction.
        ''' </summary>
        Public Event AdminTemplateItemsRowChanging As AdminTemplateItemsRowChangeEventHandler
        
        Public Event AdminTemplateItemsRowChanged As AdminTemplateItemsRowChangeEventHandler
        
        Public Event AdminTemplateItemsRowDeleting As AdminTemplateItemsRowChangeEventHandler
        
        Public Event AdminTemplateItemsRowDeleted As AdminTemplateItemsRowChangeEventHandler
        
        ''' <summary>
        ''' Adds an item row the caller already built. Any table constraint violation surfaces here
        ''' as an exception from Rows.Add.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddAdminTemplateItemsRow(ByVal row As AdminTemplateItemsRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Takes all fifteen column values in table column order. Seq, Follow_Up_Days and
        ''' Compliance are value types, and so are the two dates, so none of them can be passed as
        ''' null through this overload.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddAdminTemplateItemsRow( _
                    ByVal TemplateID As String,  _
                    ByVal UID As String,  _
                    ByVal Seq As Integer,  _
                    ByVal Description As String,  _
                    ByVal Message_To As String,  _
                    ByVal Compliance As Boolean,  _
                    ByVal DocRef As String,  _
                    ByVal Follow_Up_Days As Integer,  _
                    ByVal ProductStatus As String,  _
                    ByVal Created_Date As Date,  _
                    ByVal Created_By As String,  _
                    ByVal Last_Modified_Date As Date,  _
                    ByVal Last_Modified_By As String,  _
                    ByVal Priority As String,  _
                    ByVal TaskFor As String) As AdminTemplateItemsRow
            Dim rowAdminTemplateItemsRow As AdminTemplateItemsRow = CType(Me.NewRow,AdminTemplateItemsRow)
            ' Assigned by position through ItemArray. For example, TemplateID goes to column 0,
            ' Seq to column 2 and TaskFor to column 14, so this list must stay in the same order
            ' as the table's columns.
            Dim columnValuesArray() As Object = New Object() {TemplateID, UID, Seq, Description, Message_To, Compliance, DocRef, Follow_Up_Days, ProductStatus, Created_Date, Created_By, Last_Modified_Date, Last_Modified_By, Priority, TaskFor}
            rowAdminTemplateItemsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowAdminTemplateItemsRow)
            Return rowAdminTemplateItemsRow
        End Function
        
        ''' <summary>
        ''' Looks up a row by two values, TemplateID then UID. Rows.Find matches them by position
        ''' against the table's primary key columns and returns Nothing when no row matches.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByTemplateIDUID(ByVal TemplateID As String, ByVal UID As String) As AdminTemplateItemsRow
            Return CType(Me.Rows.Find(New Object() {TemplateID, UID}),AdminTemplateItemsRow)
        End Function
        
        ''' <summary>
        ''' Lets For Each walk the item table directly, yielding the rows in Rows order.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
    End Class
    
End Class
