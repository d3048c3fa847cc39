'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("GridConfigData"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class GridConfigData
    Inherits Global.System.Data.DataSet
    
    Private tableGridConfig As GridConfigDataTable
    
    Private tableUserGridConfig As UserGridConfigDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    ''' <summary>
    ''' Builds a fresh instance holding both typed tables and their columns. Setup runs between
    ''' BeginInit and EndInit. The schema-change handler is attached only after InitClass has added
    ''' the tables, so those additions never reach it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        ' One handler watches both the table collection and the relation collection; SchemaChanged
        ' acts only on removals.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' Deserialization constructor. Passing False to the base stops it from building the schema
    ''' itself, so this constructor rebuilds the typed tables from the stored state. It takes one of
    ''' two paths, depending on the format the data was written in.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        ' With the binary format the base has already restored the tables as their own types, so
        ' only the cached table fields need rebinding. InitVars(False) skips the per-table
        ' InitVars because each table's own deserialization constructor already ran it.
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' The XML formats store the schema as a string under the "XmlSchema" key; it is needed by
        ' both branches below.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' IncludeSchema path: read the stored schema into a throwaway plain DataSet and wrap each
        ' known table in its typed class. Then copy the dataset-level settings and merge, so the
        ' stored columns and constraints land in the typed tables.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            ' A table absent from the stored schema is skipped here, so its cached field stays
            ' Nothing after InitVars runs.
            If (Not (ds.Tables("GridConfig")) Is Nothing) Then
                MyBase.Tables.Add(New GridConfigDataTable(ds.Tables("GridConfig")))
            End If
            If (Not (ds.Tables("UserGridConfig")) Is Nothing) Then
                MyBase.Tables.Add(New UserGridConfigDataTable(ds.Tables("UserGridConfig")))
            End If
            ' Dataset-level settings are copied one by one because Merge carries tables, columns
            ' and rows but not these properties of the source DataSet.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' MissingSchemaAction.Add is what gives the typed tables their columns, because the
            ' wrapping table constructor copies only table-level settings. InitVars must follow so
            ' the column fields bind to the merged columns; without it every typed row property
            ' would see Nothing columns.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            ' ExcludeSchema path: the stored schema is applied directly onto this instance instead
            ' of through a temporary DataSet.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Row data is loaded only after the schema exists, whichever branch built it, so every
        ' value has a column to go into.
        Me.GetSerializationData(info, context)
        ' Handlers are attached last so the table additions made above do not trigger InitVars
        ' while construction is still under way.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' Typed access to the "GridConfig" table. It returns the cached field, so it is Nothing when
    ''' that table was removed or was absent from a deserialized schema.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property _GridConfig() As GridConfigDataTable
        Get
            Return Me.tableGridConfig
        End Get
    End Property
    
    ''' <summary>
    ''' Typed access to the "UserGridConfig" table. Like _GridConfig, it reads the cached field and
    ''' is Nothing whenever InitVars found no table of that name.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property UserGridConfig() As UserGridConfigDataTable
        Get
            Return Me.tableUserGridConfig
        End Get
    End Property
    
    ''' <summary>
    ''' Overridden so the mode is kept in this class's own field; Clone therefore has to copy it to
    ''' the new instance explicitly.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    ''' <summary>
    ''' Shadowed only to hide the collection from designer serialization; it returns the base
    ''' collection unchanged.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    ''' <summary>
    ''' Shadowed for the same reason as Tables; it returns the base relation collection as is.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    ''' <summary>
    ''' The base DataSet calls this when it needs the derived schema re-created. It runs the same
    ''' InitClass as the public constructor, inside BeginInit and EndInit.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' The base Clone produces a new instance of this type carrying a copy of the schema. InitVars
    ''' then rebinds the clone's cached table and column fields by name to its own tables. The
    ''' serialization mode is copied by hand because it lives in a field the base does not know
    ''' about.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As GridConfigData = CType(MyBase.Clone,GridConfigData)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    ''' <summary>
    ''' Returning False keeps designer serialization from writing out the Tables collection; the
    ''' typed schema comes from InitClass instead.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Same as ShouldSerializeTables, for the Relations collection.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Reads an XML document that may carry an inline schema. In IncludeSchema mode the instance is
    ''' first Reset, dropping its tables, and then rebuilt through a plain DataSet, exactly as in
    ''' the deserialization constructor.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ' A single ReadXml call reads the schema and loads the rows, so the Merge below brings
            ' in data as well as columns.
            ds.ReadXml(reader)
            If (Not (ds.Tables("GridConfig")) Is Nothing) Then
                MyBase.Tables.Add(New GridConfigDataTable(ds.Tables("GridConfig")))
            End If
            If (Not (ds.Tables("UserGridConfig")) Is Nothing) Then
                MyBase.Tables.Add(New UserGridConfigDataTable(ds.Tables("UserGridConfig")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Tables other than the two known names reach this instance only through this Merge,
            ' as plain DataTables with no typed field pointing at them.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            ' ExcludeSchema mode: the data is read into the existing typed tables, and the fields
            ' are rebound afterwards in case the read changed the columns.
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Serializes the current schema to an in-memory stream and parses it back as an XmlSchema
    ''' object. Passing Nothing as the encoding leaves XmlTextWriter on its default UTF-8.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' Writing leaves the stream positioned at its end, so it must be rewound to 0; otherwise
        ' the reader would start at the end and find no content.
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    ''' <summary>
    ''' Convenience overload that also refreshes each present table's column fields.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    ''' <summary>
    ''' Rebinds the cached table fields by looking each table up by name. A missing table yields
    ''' Nothing. A table with that name that is not of the typed class makes the CType throw
    ''' InvalidCastException.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableGridConfig = CType(MyBase.Tables("GridConfig"),GridConfigDataTable)
        ' Column fields are refreshed only when requested and only for tables that exist, so a
        ' Nothing table is never dereferenced.
        If (initTable = true) Then
            If (Not (Me.tableGridConfig) Is Nothing) Then
                Me.tableGridConfig.InitVars
            End If
        End If
        Me.tableUserGridConfig = CType(MyBase.Tables("UserGridConfig"),UserGridConfigDataTable)
        If (initTable = true) Then
            If (Not (Me.tableUserGridConfig) Is Nothing) Then
                Me.tableUserGridConfig.InitVars
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' Defines the fixed schema of a new instance: dataset name, prefix, XML namespace, constraint
    ''' checking and the two typed tables. Each table builds its own columns and key in its
    ''' constructor. The namespace set here is also the one the schema providers below publish.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "GridConfigData"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/GridConfigData.xsd"
        ' With constraints enforced, the primary keys set in each table's InitClass are checked on
        ' every row add or change, rather than only when enforcement is switched back on.
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableGridConfig = New GridConfigDataTable()
        ' Each table is added right after it is created, so the dataset's collection and the
        ' cached field always refer to the same object.
        MyBase.Tables.Add(Me.tableGridConfig)
        Me.tableUserGridConfig = New UserGridConfigDataTable()
        MyBase.Tables.Add(Me.tableUserGridConfig)
    End Sub
    
    ''' <summary>
    ''' Designer hook paired by name with the _GridConfig property; returning False keeps the table
    ''' out of designer serialization.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerialize_GridConfig() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Designer hook for the UserGridConfig property, likewise returning False.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeUserGridConfig() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Refreshes the cached fields when a table or relation is removed, so a removed table's field
    ''' becomes Nothing instead of pointing at a detached table. Additions are ignored, so code that
    ''' adds a replacement table must call InitVars itself to bind it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' The XmlSchemaProvider attribute on the class names this method, so XML serialization calls
    ''' it to describe the type. It returns a complex type with one xs:any in the dataset namespace.
    ''' It also adds the dataset's schema to the set unless an equal copy for that target namespace
    ''' is already present.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        ' A fresh instance is built only to read its namespace and serialized schema; it is not
        ' returned.
        Dim ds As GridConfigData = New GridConfigData()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' The byte comparison runs only when the set already holds a schema for this target
        ' namespace; otherwise the schema is added straight away.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                ' s1 holds this dataset's schema, written once; s2 is cleared and reused for each
                ' candidate in the set.
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    ' SetLength(0) empties s2, so bytes left over from a longer earlier candidate
                    ' cannot affect the comparison.
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Only same-sized candidates go on to the byte-by-byte comparison; a different
                    ' length rules a candidate out at once.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        ' The loop body is empty because the condition does the work, reading one
                        ' byte from each stream per pass. It stops at the end of s1 or at the
                        ' first pair that differs. With two 500-byte streams differing at byte
                        ' 121, it stops with s1.Position at 121, which is not 500, so there is no
                        ' match.
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        ' Reaching the end of s1 counts the candidate as already present, so the
                        ' type is returned without adding the schema a second time.
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                ' Both streams are closed whether the method returns early from inside the loop or
                ' finishes the search without a match.
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        ' Reached when no candidate matched, or when the set had no schema for the namespace; this
        ' dataset's schema is registered here.
        xs.Add(dsSchema)
        Return type
    End Function
    
    ''' <summary>
    ''' Handler signature for the four typed row events of the GridConfig table; the argument
    ''' carries the row already cast to GridConfigRow.
    ''' </summary>
    Public Delegate Sub GridConfigRowChangeEventHandler(ByVal sender As Object, ByVal e As GridConfigRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for the four typed row events of the UserGridConfig table.
    ''' </summary>
    Public Delegate Sub UserGridConfigRowChangeEventHandler(ByVal sender As Object, ByVal e As UserGridConfigRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class GridConfigDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Cached column handles that the row properties use. InitClass assigns them when creating
        ''' the columns, and InitVars reassigns them by name, so a column missing from a loaded
        ''' schema leaves its field Nothing.
        ''' </summary>
        Private columnResultID As Global.System.Data.DataColumn
        
        Private columnResultType As Global.System.Data.DataColumn
        
        Private columnResultColumnsXML As Global.System.Data.DataColumn
        
        Private columnUID As Global.System.Data.DataColumn
        
        Private columnCreated_By As Global.System.Data.DataColumn
        
        Private columnCreated_Date As Global.System.Data.DataColumn
        
        Private columnLast_Modified_By As Global.System.Data.DataColumn
        
        Private columnLast_Modified_Date As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Creates the table under its fixed name with the full column set and primary key.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "GridConfig"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Wraps a table read from XML or a stored schema, copying only table-level settings and
        ''' creating no columns; those arrive through the later Merge. The source table must belong
        ''' to a DataSet, because table.DataSet is read without a check.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' CaseSensitive, Locale and Namespace are copied only when they differ from the
            ' source's dataset; otherwise this table takes them from the dataset it is added to.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by name, so two distinct CultureInfo objects for "en-US" count
            ' as equal and nothing is copied.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied without comparison.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' Deserialization constructor: the base restores columns and rows, and InitVars then binds
        ''' the column fields by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ResultIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnResultID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ResultTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnResultType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ResultColumnsXMLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnResultColumnsXML
            End Get
        End Property
        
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
        
        ''' <summary>
        ''' Reads Rows.Count, so rows marked deleted but not yet accepted are included in the total.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Positional access cast to the typed row; an index outside 0 to Count-1 makes Rows(index)
        ''' throw.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As GridConfigRow
            Get
                Return CType(Me.Rows(index),GridConfigRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed counterparts of the base row events, raised from the OnRow overrides below after
        ''' the base handling has run.
        ''' </summary>
        Public Event GridConfigRowChanging As GridConfigRowChangeEventHandler
        
        Public Event GridConfigRowChanged As GridConfigRowChangeEventHandler
        
        Public Event GridConfigRowDeleting As GridConfigRowChangeEventHandler
        
        Public Event GridConfigRowDeleted As GridConfigRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row made by NewGridConfigRow. Constraints are checked at this point: every column
        ''' must be non-null and ResultID must be unique.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddGridConfigRow(ByVal row As GridConfigRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Builds and adds a row in one call. ItemArray assigns by position, so the array order
        ''' must match the column order created in InitClass. A duplicate ResultID fails at Rows.Add
        ''' with a constraint error. A ResultType over 100 characters is rejected when the array is
        ''' assigned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddGridConfigRow(ByVal ResultID As Integer, ByVal ResultType As String, ByVal ResultColumnsXML As String, ByVal UID As String, ByVal Created_By As String, ByVal Created_Date As Date, ByVal Last_Modified_By As String, ByVal Last_Modified_Date As Date) As GridConfigRow
            Dim rowGridConfigRow As GridConfigRow = CType(Me.NewRow,GridConfigRow)
            Dim columnValuesArray() As Object = New Object() {ResultID, ResultType, ResultColumnsXML, UID, Created_By, Created_Date, Last_Modified_By, Last_Modified_Date}
            rowGridConfigRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowGridConfigRow)
            Return rowGridConfigRow
        End Function
        
        ''' <summary>
        ''' Looks up a row by the primary key set in InitClass and returns Nothing when no row has
        ''' that ResultID. For example, FindByResultID(42) on a table holding only ResultID 7
        ''' returns Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByResultID(ByVal ResultID As Integer) As GridConfigRow
            Return CType(Me.Rows.Find(New Object() {ResultID}),GridConfigRow)
        End Function
        
        ''' <summary>
        ''' Lets For Each run over the table itself, yielding the rows of its Rows collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' Like the dataset Clone, rebinds the column fields of the copy, which the base builds
        ''' through CreateInstance.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As GridConfigDataTable = CType(MyBase.Clone,GridConfigDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' The base calls this whenever it needs a new empty table, as in Clone, so copies are of
        ''' this typed class rather than a plain DataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New GridConfigDataTable()
        End Function
        
        ''' <summary>
        ''' Rebinds every column field by name once the columns have been created elsewhere, such as
        ''' by deserialization, Merge or Clone. The names here must stay in step with InitClass.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnResultID = MyBase.Columns("ResultID")
            Me.columnResultType = MyBase.Columns("ResultType")
            Me.columnResultColumnsXML = MyBase.Columns("ResultColumnsXML")
            Me.columnUID = MyBase.Columns("UID")
            Me.columnCreated_By = MyBase.Columns("Created_By")
            Me.columnCreated_Date = MyBase.Columns("Created_Date")
            Me.columnLast_Modified_By = MyBase.Columns("Last_Modified_By")
            Me.columnLast_Modified_Date = MyBase.Columns("Last_Modified_Date")
        End Sub
        
        ''' <summary>
        ''' Creates the eight columns in the order that the value-list AddGridConfigRow overload
        ''' relies on, then the key and the column limits. MappingType.Element makes each column
        ''' serialize as a child element in XML.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnResultID = New Global.System.Data.DataColumn("ResultID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnResultID)
            Me.columnResultType = New Global.System.Data.DataColumn("ResultType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnResultType)
            Me.columnResultColumnsXML = New Global.System.Data.DataColumn("ResultColumnsXML", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnResultColumnsXML)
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
            ' The final True makes this constraint the table's primary key, which FindByResultID
            ' and Rows.Find depend on.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnResultID}, true))
            Me.columnResultID.AllowDBNull = false
            ' Unique on ResultID repeats what the primary-key constraint above already enforces.
            Me.columnResultID.Unique = true
            Me.columnResultType.AllowDBNull = false
            ' MaxLength is enforced when a value is assigned: a 100-character ResultType is
            ' accepted, a 101-character one is rejected.
            Me.columnResultType.MaxLength = 100
            Me.columnResultColumnsXML.AllowDBNull = false
            Me.columnUID.AllowDBNull = false
            Me.columnUID.MaxLength = 50
            Me.columnCreated_By.AllowDBNull = false
            Me.columnCreated_By.MaxLength = 50
            Me.columnCreated_Date.AllowDBNull = false
            Me.columnLast_Modified_By.AllowDBNull = false
            Me.columnLast_Modified_By.MaxLength = 50
            Me.columnLast_Modified_Date.AllowDBNull = false
            ' These extended properties travel with the written schema and record the property
            ' name "_GridConfig" used on the dataset and the table name.
            Me.ExtendedProperties.Add("Generator_TablePropName", "_GridConfig")
            Me.ExtendedProperties.Add("Generator_UserTableName", "GridConfig")
        End Sub
        
        ''' <summary>
        ''' NewRow builds the row through NewRowFromBuilder, so the cast holds. The row stays
        ''' detached until it is passed to AddGridConfigRow, and its fields hold DBNull until set.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewGridConfigRow() As GridConfigRow
            Return CType(Me.NewRow,GridConfigRow)
        End Function
        
        ''' <summary>
        ''' The hook the base NewRow uses, which makes every row of this table a GridConfigRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New GridConfigRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the base which row type to use when it builds arrays of rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(GridConfigRow)
        End Function
        
        ''' <summary>
        ''' Base handling runs first. The hidden backing field of the event is checked, so an
        ''' argument object is created only when a handler is subscribed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.GridConfigRowChangedEvent) Is Nothing) Then
                RaiseEvent GridConfigRowChanged(Me, New GridConfigRowChangeEvent(CType(e.Row,GridConfigRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised before a change is committed, in the same pattern as OnRowChanged.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.GridConfigRowChangingEvent) Is Nothing) Then
                RaiseEvent GridConfigRowChanging(Me, New GridConfigRowChangeEvent(CType(e.Row,GridConfigRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised after a row is deleted, in the same pattern.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.GridConfigRowDeletedEvent) Is Nothing) Then
                RaiseEvent GridConfigRowDeleted(Me, New GridConfigRowChangeEvent(CType(e.Row,GridConfigRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised before a row is deleted, in the same pattern.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.GridConfigRowDeletingEvent) Is Nothing) Then
                RaiseEvent GridConfigRowDeleting(Me, New GridConfigRowChangeEvent(CType(e.Row,GridConfigRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Rows.Remove drops the row outright, unlike Delete on the row, which leaves it in the
        ''' Deleted state.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveGridConfigRow(ByVal row As GridConfigRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' The schema provider named by this class's XmlSchemaProvider attribute. The returned type
        ''' describes the table's XML as an optional inline schema followed by a DiffGram, with
        ''' fixed attributes naming the dataset namespace and the table type. The dataset schema is
        ''' added to the set with the same duplicate check as GetTypedDataSetSchema.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As GridConfigData = New GridConfigData()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' First wildcard: any number of elements from the XML Schema namespace, that is, an
            ' inline schema. A MaxOccurs of Decimal.MaxValue means unbounded.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' Second wildcard: exactly one element from the DiffGram namespace, which carries the
            ' rows. Lax processing validates such elements only when a schema for them is
            ' available.
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' The fixed namespace comes from a fresh GridConfigData, so it always matches the one
            ' InitClass sets.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "GridConfigDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Same byte-comparison search as in GetTypedDataSetSchema; the schema is added only
            ' when no matching copy for its target namespace is already in the set.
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
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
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
    Public Class UserGridConfigDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Column handles bound in InitClass and rebound by name in InitVars. Compared with
        ''' GridConfig, this table adds the UserRef and HasDefaultResults columns.
        ''' </summary>
        Private columnUserRef As Global.System.Data.DataColumn
        
        Private columnResultID As Global.System.Data.DataColumn
        
        Private columnResultColumnsXML As Global.System.Data.DataColumn
        
        Private columnHasDefaultResults As Global.System.Data.DataColumn
        
        Private columnUID As Global.System.Data.DataColumn
        
        Private columnCreated_By As Global.System.Data.DataColumn
        
        Private columnCreated_Date As Global.System.Data.DataColumn
        
        Private columnLast_Modified_By As Global.System.Data.DataColumn
        
        Private columnLast_Modified_Date As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Creates the table named "UserGridConfig" with all nine columns and its composite key.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "UserGridConfig"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Works like the GridConfigDataTable wrapping constructor: table-level settings are copied
        ''' only where they differ from the source's dataset, and columns come from the later Merge.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by name here too.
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
        ''' Deserialization constructor: the base restores columns and rows, and InitVars binds the
        ''' fields.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UserRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ResultIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnResultID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ResultColumnsXMLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnResultColumnsXML
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HasDefaultResultsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHasDefaultResults
            End Get
        End Property
        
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
        
        ''' <summary>
        ''' Includes rows marked deleted but not yet accepted, since it reads Rows.Count.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Positional access cast to the typed row; an index out of range makes Rows(index) throw.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As UserGridConfigRow
            Get
                Return CType(Me.Rows(index),UserGridConfigRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed events raised from the OnRow overrides below, each after the base handling.
        ''' </summary>
        Public Event UserGridConfigRowChanging As UserGridConfigRowChangeEventHandler
        
        Public Event UserGridConfigRowChanged As UserGridConfigRowChangeEventHandler
        
        Public Event UserGridConfigRowDeleting As UserGridConfigRowChangeEventHandler
        
        Public Event UserGridConfigRowDeleted As UserGridConfigRowChangeEventHandler
        
        ''' <summary>
        ''' Constraints, including the composite key, are checked when the row is added.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddUserGridConfigRow(ByVal row As UserGridConfigRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' The array order must match the nine columns created in InitClass, starting with UserRef
        ''' then ResultID. A second row with the same UserRef and ResultID pair fails with a
        ''' constraint error. The same ResultID under a different UserRef is allowed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddUserGridConfigRow(ByVal UserRef As String, ByVal ResultID As Integer, ByVal ResultColumnsXML As String, ByVal HasDefaultResults As Boolean, ByVal UID As String, ByVal Created_By As String, ByVal Created_Date As Date, ByVal Last_Modified_By As String, ByVal Last_Modified_Date As Date) As UserGridConfigRow
            Dim rowUserGridConfigRow As UserGridConfigRow = CType(Me.NewRow,UserGridConfigRow)
            Dim columnValuesArray() As Object = New Object() {UserRef, ResultID, ResultColumnsXML, HasDefaultResults, UID, Created_By, Created_Date, Last_Modified_By, Last_Modified_Date}
            rowUserGridConfigRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowUserGridConfigRow)
            Return rowUserGridConfigRow
        End Function
        
        ''' <summary>
        ''' Composite-key lookup in which both values must match. For example, ("u1", 7) returns
        ''' Nothing when only ("u2", 7) exists.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByUserRefResultID(ByVal UserRef As String, ByVal ResultID As Integer) As UserGridConfigRow
            Return CType(Me.Rows.Find(New Object() {UserRef, ResultID}),UserGridConfigRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' Rebinds the column fields of the copy made through CreateInstance.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As UserGridConfigDataTable = CType(MyBase.Clone,UserGridConfigDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Lets the base create typed empty copies of this table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New UserGridConfigDataTable()
        End Function
        
        ''' <summary>
        ''' Rebinds the nine column fields by name; the names must match InitClass.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnUserRef = MyBase.Columns("UserRef")
            Me.columnResultID = MyBase.Columns("ResultID")
            Me.columnResultColumnsXML = MyBase.Columns("ResultColumnsXML")
            Me.columnHasDefaultResults = MyBase.Columns("HasDefaultResults")
            Me.columnUID = MyBase.Columns("UID")
            Me.columnCreated_By = MyBase.Columns("Created_By")
            Me.columnCreated_Date = MyBase.Columns("Created_Date")
            Me.columnLast_Modified_By = MyBase.Columns("Last_Modified_By")
            Me.columnLast_Modified_Date = MyBase.Columns("Last_Modified_Date")
        End Sub
        
        ''' <summary>
        ''' Creates the columns in the order the value-list AddUserGridConfigRow relies on, then the
        ''' key and limits. Unlike GridConfig, no extended properties are recorded.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnUserRef = New Global.System.Data.DataColumn("UserRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserRef)
            Me.columnResultID = New Global.System.Data.DataColumn("ResultID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnResultID)
            Me.columnResultColumnsXML = New Global.System.Data.DataColumn("ResultColumnsXML", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnResultColumnsXML)
            Me.columnHasDefaultResults = New Global.System.Data.DataColumn("HasDefaultResults", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHasDefaultResults)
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
            ' The primary key spans UserRef and ResultID, so here ResultID alone need not be
            ' unique. InitClass defines no relation between the two tables, so nothing ties a
            ' ResultID here to a GridConfig row.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnUserRef, Me.columnResultID}, true))
            Me.columnUserRef.AllowDBNull = false
            ' UserRef, like UID and the audit name columns, is capped at 50 characters when
            ' assigned.
            Me.columnUserRef.MaxLength = 50
            Me.columnResultID.AllowDBNull = false
            Me.columnResultColumnsXML.AllowDBNull = false
            Me.columnHasDefaultResults.AllowDBNull = false
            Me.columnUID.AllowDBNull = false
            Me.columnUID.MaxLength = 50
            Me.columnCreated_By.AllowDBNull = false
            Me.columnCreated_By.MaxLength = 50
            Me.columnCreated_Date.AllowDBNull = false
            Me.columnLast_Modified_By.AllowDBNull = false
            Me.columnLast_Modified_By.MaxLength = 50
            Me.columnLast_Modified_Date.AllowDBNull = false
        End Sub
        
        ''' <summary>
        ''' NewRow returns a detached row of the typed class through NewRowFromBuilder; its fields
        ''' hold DBNull until set.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewUserGridConfigRow() As UserGridConfigRow
            Return CType(Me.NewRow,UserGridConfigRow)
        End Function
        
        ''' <summary>
        ''' Makes every row of this table a UserGridConfigRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New UserGridConfigRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the base which row type to use for row arrays.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(UserGridConfigRow)
        End Function
        
        ''' <summary>
        ''' Base handling first; the typed event object is created only when a handler is
        ''' subscribed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.UserGridConfigRowChangedEvent) Is Nothing) Then
                RaiseEvent UserGridConfigRowChanged(Me, New UserGridConfigRowChangeEvent(CType(e.Row,UserGridConfigRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.UserGridConfigRowChangingEvent) Is Nothing) Then
                RaiseEvent UserGridConfigRowChanging(Me, New UserGridConfigRowChangeEvent(CType(e.Row,UserGridConfigRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.UserGridConfigRowDeletedEvent) Is Nothing) Then
                RaiseEvent UserGridConfigRowDeleted(Me, New UserGridConfigRowChangeEvent(CType(e.Row,UserGridConfigRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.UserGridConfigRowDeletingEvent) Is Nothing) Then
                RaiseEvent UserGridConfigRowDeleting(Me, New UserGridConfigRowChangeEvent(CType(e.Row,UserGridConfigRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Drops the row outright instead of leaving it in the Deleted state.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveUserGridConfigRow(ByVal row As UserGridConfigRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Schema provider for this table. It differs from the GridConfig version only in the fixed
        ''' tableTypeName and uses the same duplicate check when adding the dataset schema.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As GridConfigData = New GridConfigData()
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
            attribute2.FixedValue = "UserGridConfigDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' The schema is added only when no matching copy for the target namespace is already
            ' in the set.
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
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class GridConfigRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' The owning table is captured once at construction, and every property uses it to reach
        ''' its column handle.
        ''' </summary>
        Private tableGridConfig As GridConfigDataTable
        
        ''' <summary>
        ''' Only the table's NewRowFromBuilder calls this. The base constructor has already linked
        ''' the row to its table, so Me.Table can be cast to the typed table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableGridConfig = CType(Me.Table,GridConfigDataTable)
        End Sub
        
        ''' <summary>
        ''' Each getter casts the stored value to the column type, and a DBNull on a new, unset row
        ''' makes that cast throw. Each setter writes through the column indexer, which does the
        ''' type conversion, MaxLength and null checks. On an attached row the table's change events
        ''' fire.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ResultID() As Integer
            Get
                Return CType(Me(Me.tableGridConfig.ResultIDColumn),Integer)
            End Get
            Set
                Me(Me.tableGridConfig.ResultIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ResultType() As String
            Get
                Return CType(Me(Me.tableGridConfig.ResultTypeColumn),String)
            End Get
            Set
                Me(Me.tableGridConfig.ResultTypeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The XML is stored and returned as a plain string; nothing in this class parses it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ResultColumnsXML() As String
            Get
                Return CType(Me(Me.tableGridConfig.ResultColumnsXMLColumn),String)
            End Get
            Set
                Me(Me.tableGridConfig.ResultColumnsXMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UID() As String
            Get
                Return CType(Me(Me.tableGridConfig.UIDColumn),String)
            End Get
            Set
                Me(Me.tableGridConfig.UIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_By() As String
            Get
                Return CType(Me(Me.tableGridConfig.Created_ByColumn),String)
            End Get
            Set
                Me(Me.tableGridConfig.Created_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_Date() As Date
            Get
                Return CType(Me(Me.tableGridConfig.Created_DateColumn),Date)
            End Get
            Set
                Me(Me.tableGridConfig.Created_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_By() As String
            Get
                Return CType(Me(Me.tableGridConfig.Last_Modified_ByColumn),String)
            End Get
            Set
                Me(Me.tableGridConfig.Last_Modified_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_Date() As Date
            Get
                Return CType(Me(Me.tableGridConfig.Last_Modified_DateColumn),Date)
            End Get
            Set
                Me(Me.tableGridConfig.Last_Modified_DateColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class UserGridConfigRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' The owning table is captured once at construction for the column lookups.
        ''' </summary>
        Private tableUserGridConfig As UserGridConfigDataTable
        
        ''' <summary>
        ''' Only UserGridConfigDataTable.NewRowFromBuilder calls this; the cast relies on the row
        ''' already belonging to that table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableUserGridConfig = CType(Me.Table,UserGridConfigDataTable)
        End Sub
        
        ''' <summary>
        ''' UserRef is half of the primary key, so on an attached row, changing it to a pair that
        ''' already exists fails the unique constraint.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserRef() As String
            Get
                Return CType(Me(Me.tableUserGridConfig.UserRefColumn),String)
            End Get
            Set
                Me(Me.tableUserGridConfig.UserRefColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' ResultID is the other half of the key, with the same rule on duplicates.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ResultID() As Integer
            Get
                Return CType(Me(Me.tableUserGridConfig.ResultIDColumn),Integer)
            End Get
            Set
                Me(Me.tableUserGridConfig.ResultIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ResultColumnsXML() As String
            Get
                Return CType(Me(Me.tableUserGridConfig.ResultColumnsXMLColumn),String)
            End Get
            Set
                Me(Me.tableUserGridConfig.ResultColumnsXMLColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A DBNull on an unset row makes this getter throw rather than return False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HasDefaultResults() As Boolean
            Get
                Return CType(Me(Me.tableUserGridConfig.HasDefaultResultsColumn),Boolean)
            End Get
            Set
                Me(Me.tableUserGridConfig.HasDefaultResultsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UID() As String
            Get
                Return CType(Me(Me.tableUserGridConfig.UIDColumn),String)
            End Get
            Set
                Me(Me.tableUserGridConfig.UIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_By() As String
            Get
                Return CType(Me(Me.tableUserGridConfig.Created_ByColumn),String)
            End Get
            Set
                Me(Me.tableUserGridConfig.Created_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_Date() As Date
            Get
                Return CType(Me(Me.tableUserGridConfig.Created_DateColumn),Date)
            End Get
            Set
                Me(Me.tableUserGridConfig.Created_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_By() As String
            Get
                Return CType(Me(Me.tableUserGridConfig.Last_Modified_ByColumn),String)
            End Get
            Set
                Me(Me.tableUserGridConfig.Last_Modified_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_Date() As Date
            Get
                Return CType(Me(Me.tableUserGridConfig.Last_Modified_DateColumn),Date)
            End Get
            Set
                Me(Me.tableUserGridConfig.Last_Modified_DateColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class GridConfigRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' The row that raised the event and the action the base table reported, for example Add,
        ''' Change or Delete.
        ''' </summary>
        Private eventRow As GridConfigRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Both values are captured once and have no setters, so every handler sees exactly what
        ''' the table reported.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As GridConfigRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As GridConfigRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class UserGridConfigRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' The UserGridConfig row behind the event and the action the base table reported.
        ''' </summary>
        Private eventRow As UserGridConfigRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Captures the row and action once; the properties below are read-only.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As UserGridConfigRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As UserGridConfigRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
