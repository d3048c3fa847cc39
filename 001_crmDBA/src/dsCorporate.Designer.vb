'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsCorporate"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class dsCorporate
    Inherits Global.System.Data.DataSet
    
    Private tableCorporateProduct As CorporateProductDataTable
    
    Private tableCorporateProvider As CorporateProviderDataTable
    
    Private tableSourcingSystemProvider As SourcingSystemProviderDataTable
    
    Private tableSourcingSystem As SourcingSystemDataTable
    
    Private relationFK_SourcingSystemProvider_CorporateProvider As Global.System.Data.DataRelation
    
    Private relationFK_SourcingSystemProvider_SourcingSystem As Global.System.Data.DataRelation
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
        Me.InitExpressions
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("CorporateProduct")) Is Nothing) Then
                MyBase.Tables.Add(New CorporateProductDataTable(ds.Tables("CorporateProduct")))
            End If
            If (Not (ds.Tables("CorporateProvider")) Is Nothing) Then
                MyBase.Tables.Add(New CorporateProviderDataTable(ds.Tables("CorporateProvider")))
            End If
            If (Not (ds.Tables("SourcingSystemProvider")) Is Nothing) Then
                MyBase.Tables.Add(New SourcingSystemProviderDataTable(ds.Tables("SourcingSystemProvider")))
            End If
            If (Not (ds.Tables("SourcingSystem")) Is Nothing) Then
                MyBase.Tables.Add(New SourcingSystemDataTable(ds.Tables("SourcingSystem")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            Me.InitExpressions
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CorporateProduct() As CorporateProductDataTable
        Get
            Return Me.tableCorporateProduct
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CorporateProvider() As CorporateProviderDataTable
        Get
            Return Me.tableCorporateProvider
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SourcingSystemProvider() As SourcingSystemProviderDataTable
        Get
            Return Me.tableSourcingSystemProvider
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SourcingSystem() As SourcingSystemDataTable
        Get
            Return Me.tableSourcingSystem
        End Get
    End Property
    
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
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsCorporate = CType(MyBase.Clone,dsCorporate)
        cln.InitVars
        cln.InitExpressions
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("CorporateProduct")) Is Nothing) Then
                MyBase.Tables.Add(New CorporateProductDataTable(ds.Tables("CorporateProduct")))
            End If
            If (Not (ds.Tables("CorporateProvider")) Is Nothing) Then
                MyBase.Tables.Add(New CorporateProviderDataTable(ds.Tables("CorporateProvider")))
            End If
            If (Not (ds.Tables("SourcingSystemProvider")) Is Nothing) Then
                MyBase.Tables.Add(New SourcingSystemProviderDataTable(ds.Tables("SourcingSystemProvider")))
            End If
            If (Not (ds.Tables("SourcingSystem")) Is Nothing) Then
                MyBase.Tables.Add(New SourcingSystemDataTable(ds.Tables("SourcingSystem")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableCorporateProduct = CType(MyBase.Tables("CorporateProduct"),CorporateProductDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCorporateProduct) Is Nothing) Then
                Me.tableCorporateProduct.InitVars
            End If
        End If
        Me.tableCorporateProvider = CType(MyBase.Tables("CorporateProvider"),CorporateProviderDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCorporateProvider) Is Nothing) Then
                Me.tableCorporateProvider.InitVars
            End If
        End If
        Me.tableSourcingSystemProvider = CType(MyBase.Tables("SourcingSystemProvider"),SourcingSystemProviderDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSourcingSystemProvider) Is Nothing) Then
                Me.tableSourcingSystemProvider.InitVars
            End If
        End If
        Me.tableSourcingSystem = CType(MyBase.Tables("SourcingSystem"),SourcingSystemDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSourcingSystem) Is Nothing) Then
                Me.tableSourcingSystem.InitVars
            End If
        End If
        Me.relationFK_SourcingSystemProvider_CorporateProvider = Me.Relations("FK_SourcingSystemProvider_CorporateProvider")
        Me.relationFK_SourcingSystemProvider_SourcingSystem = Me.Relations("FK_SourcingSystemProvider_SourcingSystem")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsCorporate"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsCorporate.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableCorporateProduct = New CorporateProductDataTable()
        MyBase.Tables.Add(Me.tableCorporateProduct)
        Me.tableCorporateProvider = New CorporateProviderDataTable(false)
        MyBase.Tables.Add(Me.tableCorporateProvider)
        Me.tableSourcingSystemProvider = New SourcingSystemProviderDataTable(false)
        MyBase.Tables.Add(Me.tableSourcingSystemProvider)
        Me.tableSourcingSystem = New SourcingSystemDataTable()
        MyBase.Tables.Add(Me.tableSourcingSystem)
        Me.relationFK_SourcingSystemProvider_CorporateProvider = New Global.System.Data.DataRelation("FK_SourcingSystemProvider_CorporateProvider", New Global.System.Data.DataColumn() {Me.tableCorporateProvider.IDColumn}, New Global.System.Data.DataColumn() {Me.tableSourcingSystemProvider.CorporateProviderIDColumn}, false)
        Me.Relations.Add(Me.relationFK_SourcingSystemProvider_CorporateProvider)
        Me.relationFK_SourcingSystemProvider_SourcingSystem = New Global.System.Data.DataRelation("FK_SourcingSystemProvider_SourcingSystem", New Global.System.Data.DataColumn() {Me.tableSourcingSystem.IDColumn}, New Global.System.Data.DataColumn() {Me.tableSourcingSystemProvider.SourcingSystemIDColumn}, false)
        Me.Relations.Add(Me.relationFK_SourcingSystemProvider_SourcingSystem)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCorporateProduct() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCorporateProvider() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSourcingSystemProvider() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSourcingSystem() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsCorporate = New dsCorporate()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitExpressions()
        Me.CorporateProvider.MappingCountColumn.Expression = "Count(Child(FK_SourcingSystemProvider_CorporateProvider).CorporateProviderID)"
        Me.SourcingSystemProvider.CorporateProviderCodeColumn.Expression = "Parent(FK_SourcingSystemProvider_CorporateProvider).Code"
        Me.SourcingSystemProvider.CorporateProviderDescriptionColumn.Expression = "Parent(FK_SourcingSystemProvider_CorporateProvider).Description"
        Me.SourcingSystemProvider.CorporateProviderActiveColumn.Expression = "Parent(FK_SourcingSystemProvider_CorporateProvider).Active"
        Me.SourcingSystemProvider.SourcingSystemDescriptionColumn.Expression = "Parent(FK_SourcingSystemProvider_SourcingSystem).Description"
    End Sub
    
    Public Delegate Sub CorporateProductRowChangeEventHandler(ByVal sender As Object, ByVal e As CorporateProductRowChangeEvent)
    
    Public Delegate Sub CorporateProviderRowChangeEventHandler(ByVal sender As Object, ByVal e As CorporateProviderRowChangeEvent)
    
    Public Delegate Sub SourcingSystemProviderRowChangeEventHandler(ByVal sender As Object, ByVal e As SourcingSystemProviderRowChangeEvent)
    
    Public Delegate Sub SourcingSystemRowChangeEventHandler(ByVal sender As Object, ByVal e As SourcingSystemRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class CorporateProductDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnCode As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnGIProduct As Global.System.Data.DataColumn
        
        Private columnRepaymentType As Global.System.Data.DataColumn
        
        Private columnActive As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "CorporateProduct"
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GIProductColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGIProduct
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RepaymentTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRepaymentType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ActiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnActive
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As CorporateProductRow
            Get
                Return CType(Me.Rows(index),CorporateProductRow)
            End Get
        End Property
        
        Public Event CorporateProductRowChanging As CorporateProductRowChangeEventHandler
        
        Public Event CorporateProductRowChanged As CorporateProductRowChangeEventHandler
        
        Public Event CorporateProductRowDeleting As CorporateProductRowChangeEventHandler
        
        Public Event CorporateProductRowDeleted As CorporateProductRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddCorporateProductRow(ByVal row As CorporateProductRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddCorporateProductRow(ByVal ID As Integer, ByVal Code As String, ByVal Description As String, ByVal GIProduct As Boolean, ByVal RepaymentType As Boolean, ByVal Active As Boolean) As CorporateProductRow
            Dim rowCorporateProductRow As CorporateProductRow = CType(Me.NewRow,CorporateProductRow)
            rowCorporateProductRow.ItemArray = New Object() {ID, Code, Description, GIProduct, RepaymentType, Active}
            Me.Rows.Add(rowCorporateProductRow)
            Return rowCorporateProductRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As Integer) As CorporateProductRow
            Return CType(Me.Rows.Find(New Object() {ID}),CorporateProductRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CorporateProductDataTable = CType(MyBase.Clone,CorporateProductDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function [CreateInstance]() As Global.System.Data.DataTable
            Return New CorporateProductDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnCode = MyBase.Columns("Code")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnGIProduct = MyBase.Columns("GIProduct")
            Me.columnRepaymentType = MyBase.Columns("RepaymentType")
            Me.columnActive = MyBase.Columns("Active")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnCode = New Global.System.Data.DataColumn("Code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCode)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnGIProduct = New Global.System.Data.DataColumn("GIProduct", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGIProduct)
            Me.columnRepaymentType = New Global.System.Data.DataColumn("RepaymentType", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRepaymentType)
            Me.columnActive = New Global.System.Data.DataColumn("Active", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActive)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AllowDBNull = false
            Me.columnID.ReadOnly = true
            Me.columnID.Unique = true
            Me.columnCode.AllowDBNull = false
            Me.columnCode.MaxLength = 20
            Me.columnDescription.AllowDBNull = false
            Me.columnDescription.MaxLength = 64
            Me.columnGIProduct.AllowDBNull = false
            Me.columnRepaymentType.AllowDBNull = false
            Me.columnActive.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewCorporateProductRow() As CorporateProductRow
            Return CType(Me.NewRow,CorporateProductRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CorporateProductRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CorporateProductRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.CorporateProductRowChangedEvent) Is Nothing) Then
                RaiseEvent CorporateProductRowChanged(Me, New CorporateProductRowChangeEvent(CType(e.Row,CorporateProductRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.CorporateProductRowChangingEvent) Is Nothing) Then
                RaiseEvent CorporateProductRowChanging(Me, New CorporateProductRowChangeEvent(CType(e.Row,CorporateProductRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.CorporateProductRowDeletedEvent) Is Nothing) Then
                RaiseEvent CorporateProductRowDeleted(Me, New CorporateProductRowChangeEvent(CType(e.Row,CorporateProductRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.CorporateProductRowDeletingEvent) Is Nothing) Then
                RaiseEvent CorporateProductRowDeleting(Me, New CorporateProductRowChangeEvent(CType(e.Row,CorporateProductRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveCorporateProductRow(ByVal row As CorporateProductRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsCorporate = New dsCorporate()
            xs.Add(ds.GetSchemaSerializable)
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
            attribute2.FixedValue = "CorporateProductDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class CorporateProviderDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnCode As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnLender As Global.System.Data.DataColumn
        
        Private columnPackager As Global.System.Data.DataColumn
        
        Private columnInsurer As Global.System.Data.DataColumn
        
        Private columnGINetwork As Global.System.Data.DataColumn
        
        Private columnActive As Global.System.Data.DataColumn
        
        Private columnMappingCount As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            Me.New(false)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal initExpressions As Boolean)
            MyBase.New
            Me.TableName = "CorporateProvider"
            Me.BeginInit
            Me.InitClass
            If (initExpressions = true) Then
                Me.InitExpressions
            End If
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LenderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLender
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PackagerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPackager
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InsurerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInsurer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GINetworkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGINetwork
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ActiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnActive
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MappingCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMappingCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As CorporateProviderRow
            Get
                Return CType(Me.Rows(index),CorporateProviderRow)
            End Get
        End Property
        
        Public Event CorporateProviderRowChanging As CorporateProviderRowChangeEventHandler
        
        Public Event CorporateProviderRowChanged As CorporateProviderRowChangeEventHandler
        
        Public Event CorporateProviderRowDeleting As CorporateProviderRowChangeEventHandler
        
        Public Event CorporateProviderRowDeleted As CorporateProviderRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddCorporateProviderRow(ByVal row As CorporateProviderRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddCorporateProviderRow(ByVal ID As Integer, ByVal Code As String, ByVal Description As String, ByVal Lender As Boolean, ByVal Packager As Boolean, ByVal Insurer As Boolean, ByVal GINetwork As Boolean, ByVal Active As Boolean, ByVal MappingCount As Integer) As CorporateProviderRow
            Dim rowCorporateProviderRow As CorporateProviderRow = CType(Me.NewRow,CorporateProviderRow)
            rowCorporateProviderRow.ItemArray = New Object() {ID, Code, Description, Lender, Packager, Insurer, GINetwork, Active, MappingCount}
            Me.Rows.Add(rowCorporateProviderRow)
            Return rowCorporateProviderRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As Integer) As CorporateProviderRow
            Return CType(Me.Rows.Find(New Object() {ID}),CorporateProviderRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CorporateProviderDataTable = CType(MyBase.Clone,CorporateProviderDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function [CreateInstance]() As Global.System.Data.DataTable
            Return New CorporateProviderDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnCode = MyBase.Columns("Code")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnLender = MyBase.Columns("Lender")
            Me.columnPackager = MyBase.Columns("Packager")
            Me.columnInsurer = MyBase.Columns("Insurer")
            Me.columnGINetwork = MyBase.Columns("GINetwork")
            Me.columnActive = MyBase.Columns("Active")
            Me.columnMappingCount = MyBase.Columns("MappingCount")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnCode = New Global.System.Data.DataColumn("Code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCode)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnLender = New Global.System.Data.DataColumn("Lender", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLender)
            Me.columnPackager = New Global.System.Data.DataColumn("Packager", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPackager)
            Me.columnInsurer = New Global.System.Data.DataColumn("Insurer", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInsurer)
            Me.columnGINetwork = New Global.System.Data.DataColumn("GINetwork", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGINetwork)
            Me.columnActive = New Global.System.Data.DataColumn("Active", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActive)
            Me.columnMappingCount = New Global.System.Data.DataColumn("MappingCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMappingCount)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AllowDBNull = false
            Me.columnID.ReadOnly = true
            Me.columnID.Unique = true
            Me.columnCode.AllowDBNull = false
            Me.columnCode.MaxLength = 20
            Me.columnDescription.AllowDBNull = false
            Me.columnDescription.MaxLength = 64
            Me.columnLender.AllowDBNull = false
            Me.columnPackager.AllowDBNull = false
            Me.columnInsurer.AllowDBNull = false
            Me.columnGINetwork.AllowDBNull = false
            Me.columnActive.AllowDBNull = false
            Me.columnMappingCount.ReadOnly = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewCorporateProviderRow() As CorporateProviderRow
            Return CType(Me.NewRow,CorporateProviderRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CorporateProviderRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CorporateProviderRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitExpressions()
            Me.MappingCountColumn.Expression = "Count(Child(FK_SourcingSystemProvider_CorporateProvider).CorporateProviderID)"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.CorporateProviderRowChangedEvent) Is Nothing) Then
                RaiseEvent CorporateProviderRowChanged(Me, New CorporateProviderRowChangeEvent(CType(e.Row,CorporateProviderRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.CorporateProviderRowChangingEvent) Is Nothing) Then
                RaiseEvent CorporateProviderRowChanging(Me, New CorporateProviderRowChangeEvent(CType(e.Row,CorporateProviderRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.CorporateProviderRowDeletedEvent) Is Nothing) Then
                RaiseEvent CorporateProviderRowDeleted(Me, New CorporateProviderRowChangeEvent(CType(e.Row,CorporateProviderRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.CorporateProviderRowDeletingEvent) Is Nothing) Then
                RaiseEvent CorporateProviderRowDeleting(Me, New CorporateProviderRowChangeEvent(CType(e.Row,CorporateProviderRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveCorporateProviderRow(ByVal row As CorporateProviderRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsCorporate = New dsCorporate()
            xs.Add(ds.GetSchemaSerializable)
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
            attribute2.FixedValue = "CorporateProviderDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class SourcingSystemProviderDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnSourcingProviderCode As Global.System.Data.DataColumn
        
        Private columnSourcingSystemID As Global.System.Data.DataColumn
        
        Private columnCorporateProviderID As Global.System.Data.DataColumn
        
        Private columnSourcingProviderDescription As Global.System.Data.DataColumn
        
        Private columnCorporateProviderCode As Global.System.Data.DataColumn
        
        Private columnCorporateProviderDescription As Global.System.Data.DataColumn
        
        Private columnCorporateProviderActive As Global.System.Data.DataColumn
        
        Private columnSourcingSystemDescription As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            Me.New(false)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal initExpressions As Boolean)
            MyBase.New
            Me.TableName = "SourcingSystemProvider"
            Me.BeginInit
            Me.InitClass
            If (initExpressions = true) Then
                Me.InitExpressions
            End If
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SourcingProviderCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSourcingProviderCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SourcingSystemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSourcingSystemID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CorporateProviderIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCorporateProviderID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SourcingProviderDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSourcingProviderDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CorporateProviderCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCorporateProviderCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CorporateProviderDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCorporateProviderDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CorporateProviderActiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCorporateProviderActive
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SourcingSystemDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSourcingSystemDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As SourcingSystemProviderRow
            Get
                Return CType(Me.Rows(index),SourcingSystemProviderRow)
            End Get
        End Property
        
        Public Event SourcingSystemProviderRowChanging As SourcingSystemProviderRowChangeEventHandler
        
        Public Event SourcingSystemProviderRowChanged As SourcingSystemProviderRowChangeEventHandler
        
        Public Event SourcingSystemProviderRowDeleting As SourcingSystemProviderRowChangeEventHandler
        
        Public Event SourcingSystemProviderRowDeleted As SourcingSystemProviderRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddSourcingSystemProviderRow(ByVal row As SourcingSystemProviderRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddSourcingSystemProviderRow(ByVal ID As Integer, ByVal SourcingProviderCode As String, ByVal parentSourcingSystemRowByFK_SourcingSystemProvider_SourcingSystem As SourcingSystemRow, ByVal parentCorporateProviderRowByFK_SourcingSystemProvider_CorporateProvider As CorporateProviderRow, ByVal SourcingProviderDescription As String, ByVal CorporateProviderCode As String, ByVal CorporateProviderDescription As String, ByVal CorporateProviderActive As Boolean, ByVal SourcingSystemDescription As String) As SourcingSystemProviderRow
            Dim rowSourcingSystemProviderRow As SourcingSystemProviderRow = CType(Me.NewRow,SourcingSystemProviderRow)
            rowSourcingSystemProviderRow.ItemArray = New Object() {ID, SourcingProviderCode, parentSourcingSystemRowByFK_SourcingSystemProvider_SourcingSystem(0), parentCorporateProviderRowByFK_SourcingSystemProvider_CorporateProvider(0), SourcingProviderDescription, CorporateProviderCode, CorporateProviderDescription, CorporateProviderActive, SourcingSystemDescription}
            Me.Rows.Add(rowSourcingSystemProviderRow)
            Return rowSourcingSystemProviderRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As Integer) As SourcingSystemProviderRow
            Return CType(Me.Rows.Find(New Object() {ID}),SourcingSystemProviderRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SourcingSystemProviderDataTable = CType(MyBase.Clone,SourcingSystemProviderDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function [CreateInstance]() As Global.System.Data.DataTable
            Return New SourcingSystemProviderDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnSourcingProviderCode = MyBase.Columns("SourcingProviderCode")
            Me.columnSourcingSystemID = MyBase.Columns("SourcingSystemID")
            Me.columnCorporateProviderID = MyBase.Columns("CorporateProviderID")
            Me.columnSourcingProviderDescription = MyBase.Columns("SourcingProviderDescription")
            Me.columnCorporateProviderCode = MyBase.Columns("CorporateProviderCode")
            Me.columnCorporateProviderDescription = MyBase.Columns("CorporateProviderDescription")
            Me.columnCorporateProviderActive = MyBase.Columns("CorporateProviderActive")
            Me.columnSourcingSystemDescription = MyBase.Columns("SourcingSystemDescription")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnSourcingProviderCode = New Global.System.Data.DataColumn("SourcingProviderCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSourcingProviderCode)
            Me.columnSourcingSystemID = New Global.System.Data.DataColumn("SourcingSystemID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSourcingSystemID)
            Me.columnCorporateProviderID = New Global.System.Data.DataColumn("CorporateProviderID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCorporateProviderID)
            Me.columnSourcingProviderDescription = New Global.System.Data.DataColumn("SourcingProviderDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSourcingProviderDescription)
            Me.columnCorporateProviderCode = New Global.System.Data.DataColumn("CorporateProviderCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCorporateProviderCode)
            Me.columnCorporateProviderDescription = New Global.System.Data.DataColumn("CorporateProviderDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCorporateProviderDescription)
            Me.columnCorporateProviderActive = New Global.System.Data.DataColumn("CorporateProviderActive", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCorporateProviderActive)
            Me.columnSourcingSystemDescription = New Global.System.Data.DataColumn("SourcingSystemDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSourcingSystemDescription)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
            Me.columnSourcingProviderCode.AllowDBNull = false
            Me.columnSourcingProviderCode.DefaultValue = CType("",String)
            Me.columnSourcingProviderCode.MaxLength = 20
            Me.columnSourcingSystemID.AllowDBNull = false
            Me.columnSourcingSystemID.DefaultValue = CType(0,Integer)
            Me.columnCorporateProviderID.AllowDBNull = false
            Me.columnCorporateProviderID.DefaultValue = CType(0,Integer)
            Me.columnSourcingProviderDescription.AllowDBNull = false
            Me.columnSourcingProviderDescription.DefaultValue = CType("",String)
            Me.columnSourcingProviderDescription.MaxLength = 64
            Me.columnCorporateProviderCode.ReadOnly = true
            Me.columnCorporateProviderCode.MaxLength = 20
            Me.columnCorporateProviderDescription.ReadOnly = true
            Me.columnCorporateProviderDescription.MaxLength = 64
            Me.columnCorporateProviderActive.ReadOnly = true
            Me.columnSourcingSystemDescription.ReadOnly = true
            Me.columnSourcingSystemDescription.MaxLength = 32
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewSourcingSystemProviderRow() As SourcingSystemProviderRow
            Return CType(Me.NewRow,SourcingSystemProviderRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SourcingSystemProviderRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SourcingSystemProviderRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitExpressions()
            Me.CorporateProviderCodeColumn.Expression = "Parent(FK_SourcingSystemProvider_CorporateProvider).Code"
            Me.CorporateProviderDescriptionColumn.Expression = "Parent(FK_SourcingSystemProvider_CorporateProvider).Description"
            Me.CorporateProviderActiveColumn.Expression = "Parent(FK_SourcingSystemProvider_CorporateProvider).Active"
            Me.SourcingSystemDescriptionColumn.Expression = "Parent(FK_SourcingSystemProvider_SourcingSystem).Description"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.SourcingSystemProviderRowChangedEvent) Is Nothing) Then
                RaiseEvent SourcingSystemProviderRowChanged(Me, New SourcingSystemProviderRowChangeEvent(CType(e.Row,SourcingSystemProviderRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.SourcingSystemProviderRowChangingEvent) Is Nothing) Then
                RaiseEvent SourcingSystemProviderRowChanging(Me, New SourcingSystemProviderRowChangeEvent(CType(e.Row,SourcingSystemProviderRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.SourcingSystemProviderRowDeletedEvent) Is Nothing) Then
                RaiseEvent SourcingSystemProviderRowDeleted(Me, New SourcingSystemProviderRowChangeEvent(CType(e.Row,SourcingSystemProviderRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.SourcingSystemProviderRowDeletingEvent) Is Nothing) Then
                RaiseEvent SourcingSystemProviderRowDeleting(Me, New SourcingSystemProviderRowChangeEvent(CType(e.Row,SourcingSystemProviderRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveSourcingSystemProviderRow(ByVal row As SourcingSystemProviderRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsCorporate = New dsCorporate()
            xs.Add(ds.GetSchemaSerializable)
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
            attribute2.FixedValue = "SourcingSystemProviderDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class SourcingSystemDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "SourcingSystem"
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As SourcingSystemRow
            Get
                Return CType(Me.Rows(index),SourcingSystemRow)
            End Get
        End Property
        
        Public Event SourcingSystemRowChanging As SourcingSystemRowChangeEventHandler
        
        Public Event SourcingSystemRowChanged As SourcingSystemRowChangeEventHandler
        
        Public Event SourcingSystemRowDeleting As SourcingSystemRowChangeEventHandler
        
        Public Event SourcingSystemRowDeleted As SourcingSystemRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddSourcingSystemRow(ByVal row As SourcingSystemRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddSourcingSystemRow(ByVal ID As Integer, ByVal Description As String) As SourcingSystemRow
            Dim rowSourcingSystemRow As SourcingSystemRow = CType(Me.NewRow,SourcingSystemRow)
            rowSourcingSystemRow.ItemArray = New Object() {ID, Description}
            Me.Rows.Add(rowSourcingSystemRow)
            Return rowSourcingSystemRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As Integer) As SourcingSystemRow
            Return CType(Me.Rows.Find(New Object() {ID}),SourcingSystemRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SourcingSystemDataTable = CType(MyBase.Clone,SourcingSystemDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function [CreateInstance]() As Global.System.Data.DataTable
            Return New SourcingSystemDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnDescription = MyBase.Columns("Description")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
            Me.columnDescription.AllowDBNull = false
            Me.columnDescription.MaxLength = 32
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewSourcingSystemRow() As SourcingSystemRow
            Return CType(Me.NewRow,SourcingSystemRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SourcingSystemRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SourcingSystemRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.SourcingSystemRowChangedEvent) Is Nothing) Then
                RaiseEvent SourcingSystemRowChanged(Me, New SourcingSystemRowChangeEvent(CType(e.Row,SourcingSystemRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.SourcingSystemRowChangingEvent) Is Nothing) Then
                RaiseEvent SourcingSystemRowChanging(Me, New SourcingSystemRowChangeEvent(CType(e.Row,SourcingSystemRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.SourcingSystemRowDeletedEvent) Is Nothing) Then
                RaiseEvent SourcingSystemRowDeleted(Me, New SourcingSystemRowChangeEvent(CType(e.Row,SourcingSystemRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.SourcingSystemRowDeletingEvent) Is Nothing) Then
                RaiseEvent SourcingSystemRowDeleting(Me, New SourcingSystemRowChangeEvent(CType(e.Row,SourcingSystemRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveSourcingSystemRow(ByVal row As SourcingSystemRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsCorporate = New dsCorporate()
            xs.Add(ds.GetSchemaSerializable)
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
            attribute2.FixedValue = "SourcingSystemDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class CorporateProductRow
        Inherits Global.System.Data.DataRow
        
        Private tableCorporateProduct As CorporateProductDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCorporateProduct = CType(Me.Table,CorporateProductDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableCorporateProduct.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableCorporateProduct.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Code() As String
            Get
                Return CType(Me(Me.tableCorporateProduct.CodeColumn),String)
            End Get
            Set
                Me(Me.tableCorporateProduct.CodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Return CType(Me(Me.tableCorporateProduct.DescriptionColumn),String)
            End Get
            Set
                Me(Me.tableCorporateProduct.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GIProduct() As Boolean
            Get
                Return CType(Me(Me.tableCorporateProduct.GIProductColumn),Boolean)
            End Get
            Set
                Me(Me.tableCorporateProduct.GIProductColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RepaymentType() As Boolean
            Get
                Return CType(Me(Me.tableCorporateProduct.RepaymentTypeColumn),Boolean)
            End Get
            Set
                Me(Me.tableCorporateProduct.RepaymentTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Active() As Boolean
            Get
                Return CType(Me(Me.tableCorporateProduct.ActiveColumn),Boolean)
            End Get
            Set
                Me(Me.tableCorporateProduct.ActiveColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class CorporateProviderRow
        Inherits Global.System.Data.DataRow
        
        Private tableCorporateProvider As CorporateProviderDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCorporateProvider = CType(Me.Table,CorporateProviderDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableCorporateProvider.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableCorporateProvider.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Code() As String
            Get
                Return CType(Me(Me.tableCorporateProvider.CodeColumn),String)
            End Get
            Set
                Me(Me.tableCorporateProvider.CodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Return CType(Me(Me.tableCorporateProvider.DescriptionColumn),String)
            End Get
            Set
                Me(Me.tableCorporateProvider.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lender() As Boolean
            Get
                Return CType(Me(Me.tableCorporateProvider.LenderColumn),Boolean)
            End Get
            Set
                Me(Me.tableCorporateProvider.LenderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Packager() As Boolean
            Get
                Return CType(Me(Me.tableCorporateProvider.PackagerColumn),Boolean)
            End Get
            Set
                Me(Me.tableCorporateProvider.PackagerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Insurer() As Boolean
            Get
                Return CType(Me(Me.tableCorporateProvider.InsurerColumn),Boolean)
            End Get
            Set
                Me(Me.tableCorporateProvider.InsurerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GINetwork() As Boolean
            Get
                Return CType(Me(Me.tableCorporateProvider.GINetworkColumn),Boolean)
            End Get
            Set
                Me(Me.tableCorporateProvider.GINetworkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Active() As Boolean
            Get
                Return CType(Me(Me.tableCorporateProvider.ActiveColumn),Boolean)
            End Get
            Set
                Me(Me.tableCorporateProvider.ActiveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MappingCount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCorporateProvider.MappingCountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MappingCount' in table 'CorporateProvider' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCorporateProvider.MappingCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMappingCountNull() As Boolean
            Return Me.IsNull(Me.tableCorporateProvider.MappingCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMappingCountNull()
            Me(Me.tableCorporateProvider.MappingCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetSourcingSystemProviderRows() As SourcingSystemProviderRow()
            Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_SourcingSystemProvider_CorporateProvider")),SourcingSystemProviderRow())
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class SourcingSystemProviderRow
        Inherits Global.System.Data.DataRow
        
        Private tableSourcingSystemProvider As SourcingSystemProviderDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSourcingSystemProvider = CType(Me.Table,SourcingSystemProviderDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableSourcingSystemProvider.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableSourcingSystemProvider.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SourcingProviderCode() As String
            Get
                Return CType(Me(Me.tableSourcingSystemProvider.SourcingProviderCodeColumn),String)
            End Get
            Set
                Me(Me.tableSourcingSystemProvider.SourcingProviderCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SourcingSystemID() As Integer
            Get
                Return CType(Me(Me.tableSourcingSystemProvider.SourcingSystemIDColumn),Integer)
            End Get
            Set
                Me(Me.tableSourcingSystemProvider.SourcingSystemIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CorporateProviderID() As Integer
            Get
                Return CType(Me(Me.tableSourcingSystemProvider.CorporateProviderIDColumn),Integer)
            End Get
            Set
                Me(Me.tableSourcingSystemProvider.CorporateProviderIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SourcingProviderDescription() As String
            Get
                Return CType(Me(Me.tableSourcingSystemProvider.SourcingProviderDescriptionColumn),String)
            End Get
            Set
                Me(Me.tableSourcingSystemProvider.SourcingProviderDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CorporateProviderCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableSourcingSystemProvider.CorporateProviderCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CorporateProviderCode' in table 'SourcingSystemProvider' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableSourcingSystemProvider.CorporateProviderCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CorporateProviderDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableSourcingSystemProvider.CorporateProviderDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CorporateProviderDescription' in table 'SourcingSystemProvider'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSourcingSystemProvider.CorporateProviderDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CorporateProviderActive() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSourcingSystemProvider.CorporateProviderActiveColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CorporateProviderActive' in table 'SourcingSystemProvider' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSourcingSystemProvider.CorporateProviderActiveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SourcingSystemDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableSourcingSystemProvider.SourcingSystemDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SourcingSystemDescription' in table 'SourcingSystemProvider' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSourcingSystemProvider.SourcingSystemDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CorporateProviderRow() As CorporateProviderRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_SourcingSystemProvider_CorporateProvider")),CorporateProviderRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_SourcingSystemProvider_CorporateProvider"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SourcingSystemRow() As SourcingSystemRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_SourcingSystemProvider_SourcingSystem")),SourcingSystemRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_SourcingSystemProvider_SourcingSystem"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCorporateProviderCodeNull() As Boolean
            Return Me.IsNull(Me.tableSourcingSystemProvider.CorporateProviderCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCorporateProviderCodeNull()
            Me(Me.tableSourcingSystemProvider.CorporateProviderCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCorporateProviderDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableSourcingSystemProvider.CorporateProviderDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCorporateProviderDescriptionNull()
            Me(Me.tableSourcingSystemProvider.CorporateProviderDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCorporateProviderActiveNull() As Boolean
            Return Me.IsNull(Me.tableSourcingSystemProvider.CorporateProviderActiveColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCorporateProviderActiveNull()
            Me(Me.tableSourcingSystemProvider.CorporateProviderActiveColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSourcingSystemDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableSourcingSystemProvider.SourcingSystemDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSourcingSystemDescriptionNull()
            Me(Me.tableSourcingSystemProvider.SourcingSystemDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class SourcingSystemRow
        Inherits Global.System.Data.DataRow
        
        Private tableSourcingSystem As SourcingSystemDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSourcingSystem = CType(Me.Table,SourcingSystemDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableSourcingSystem.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableSourcingSystem.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Return CType(Me(Me.tableSourcingSystem.DescriptionColumn),String)
            End Get
            Set
                Me(Me.tableSourcingSystem.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetSourcingSystemProviderRows() As SourcingSystemProviderRow()
            Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_SourcingSystemProvider_SourcingSystem")),SourcingSystemProviderRow())
        End Function
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class CorporateProductRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As CorporateProductRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As CorporateProductRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As CorporateProductRow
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
    Public Class CorporateProviderRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As CorporateProviderRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As CorporateProviderRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As CorporateProviderRow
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
    Public Class SourcingSystemProviderRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As SourcingSystemProviderRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As SourcingSystemProviderRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As SourcingSystemProviderRow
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
    Public Class SourcingSystemRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As SourcingSystemRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As SourcingSystemRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As SourcingSystemRow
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
