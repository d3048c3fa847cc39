'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("ContactData"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class ContactData
    Inherits Global.System.Data.DataSet
    
    Private tableContacts As ContactsDataTable
    
    Private tableContactsProducts As ContactsProductsDataTable
    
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
            If (Not (ds.Tables("Contacts")) Is Nothing) Then
                MyBase.Tables.Add(New ContactsDataTable(ds.Tables("Contacts")))
            End If
            If (Not (ds.Tables("ContactsProducts")) Is Nothing) Then
                MyBase.Tables.Add(New ContactsProductsDataTable(ds.Tables("ContactsProducts")))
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
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Contacts() As ContactsDataTable
        Get
            Return Me.tableContacts
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ContactsProducts() As ContactsProductsDataTable
        Get
            Return Me.tableContactsProducts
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
        Dim cln As ContactData = CType(MyBase.Clone,ContactData)
        cln.InitVars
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
            If (Not (ds.Tables("Contacts")) Is Nothing) Then
                MyBase.Tables.Add(New ContactsDataTable(ds.Tables("Contacts")))
            End If
            If (Not (ds.Tables("ContactsProducts")) Is Nothing) Then
                MyBase.Tables.Add(New ContactsProductsDataTable(ds.Tables("ContactsProducts")))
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
        Me.tableContacts = CType(MyBase.Tables("Contacts"),ContactsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableContacts) Is Nothing) Then
                Me.tableContacts.InitVars
            End If
        End If
        Me.tableContactsProducts = CType(MyBase.Tables("ContactsProducts"),ContactsProductsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableContactsProducts) Is Nothing) Then
                Me.tableContactsProducts.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "ContactData"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/ContactData.xsd"
        Me.Locale = New Global.System.Globalization.CultureInfo("en-US")
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableContacts = New ContactsDataTable()
        MyBase.Tables.Add(Me.tableContacts)
        Me.tableContactsProducts = New ContactsProductsDataTable()
        MyBase.Tables.Add(Me.tableContactsProducts)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeContacts() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeContactsProducts() As Boolean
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
        Dim ds As ContactData = New ContactData()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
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
    
    Public Delegate Sub ContactsRowChangeEventHandler(ByVal sender As Object, ByVal e As ContactsRowChangeEvent)
    
    Public Delegate Sub ContactsProductsRowChangeEventHandler(ByVal sender As Object, ByVal e As ContactsProductsRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class ContactsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnUID As Global.System.Data.DataColumn
        
        Private columnCreated_Date As Global.System.Data.DataColumn
        
        Private columnCreated_By As Global.System.Data.DataColumn
        
        Private columnLast_Modified_Date As Global.System.Data.DataColumn
        
        Private columnLast_Modified_By As Global.System.Data.DataColumn
        
        Private columnContactRef As Global.System.Data.DataColumn
        
        Private columnType As Global.System.Data.DataColumn
        
        Private columnCompany_Name As Global.System.Data.DataColumn
        
        Private columnContact_Name As Global.System.Data.DataColumn
        
        Private columnAddress_Line1 As Global.System.Data.DataColumn
        
        Private columnAddress_Line2 As Global.System.Data.DataColumn
        
        Private columnAddress_Line3 As Global.System.Data.DataColumn
        
        Private columnAddress_Line4 As Global.System.Data.DataColumn
        
        Private columnPost_Code As Global.System.Data.DataColumn
        
        Private columnTel_No As Global.System.Data.DataColumn
        
        Private columnFax As Global.System.Data.DataColumn
        
        Private columnEmail As Global.System.Data.DataColumn
        
        Private columnMobile As Global.System.Data.DataColumn
        
        Private columnWeb As Global.System.Data.DataColumn
        
        Private columnIntroducer As Global.System.Data.DataColumn
        
        Private columnSalutation As Global.System.Data.DataColumn
        
        Private columnNotes As Global.System.Data.DataColumn
        
        Private columnCommission_Split As Global.System.Data.DataColumn
        
        Private columnOnline_username As Global.System.Data.DataColumn
        
        Private columnOnline_password As Global.System.Data.DataColumn
        
        Private columnCommission_Value As Global.System.Data.DataColumn
        
        Private columnBranch As Global.System.Data.DataColumn
        
        Private columnIntroducer_Category As Global.System.Data.DataColumn
        
        Private columnContact_Branch As Global.System.Data.DataColumn
        
        Private columnContactReference As Global.System.Data.DataColumn
        
        Private columnStatus As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Contacts"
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
        Public ReadOnly Property ContactRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContactRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Company_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompany_Name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Contact_NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContact_Name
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
        Public ReadOnly Property Tel_NoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTel_No
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFax
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MobileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMobile
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WebColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWeb
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IntroducerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIntroducer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SalutationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalutation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Commission_SplitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCommission_Split
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Online_usernameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOnline_username
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Online_passwordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOnline_password
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Commission_ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCommission_Value
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BranchColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBranch
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Introducer_CategoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIntroducer_Category
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Contact_BranchColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContact_Branch
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContactReferenceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContactReference
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatus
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ContactsRow
            Get
                Return CType(Me.Rows(index),ContactsRow)
            End Get
        End Property
        
        Public Event ContactsRowChanging As ContactsRowChangeEventHandler
        
        Public Event ContactsRowChanged As ContactsRowChangeEventHandler
        
        Public Event ContactsRowDeleting As ContactsRowChangeEventHandler
        
        Public Event ContactsRowDeleted As ContactsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddContactsRow(ByVal row As ContactsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddContactsRow( _
                    ByVal UID As String,  _
                    ByVal Created_Date As Date,  _
                    ByVal Created_By As String,  _
                    ByVal Last_Modified_Date As Date,  _
                    ByVal Last_Modified_By As String,  _
                    ByVal ContactRef As String,  _
                    ByVal Type As String,  _
                    ByVal Company_Name As String,  _
                    ByVal Contact_Name As String,  _
                    ByVal Address_Line1 As String,  _
                    ByVal Address_Line2 As String,  _
                    ByVal Address_Line3 As String,  _
                    ByVal Address_Line4 As String,  _
                    ByVal Post_Code As String,  _
                    ByVal Tel_No As String,  _
                    ByVal Fax As String,  _
                    ByVal Email As String,  _
                    ByVal Mobile As String,  _
                    ByVal Web As String,  _
                    ByVal Introducer As Boolean,  _
                    ByVal Salutation As String,  _
                    ByVal Notes As String,  _
                    ByVal Commission_Split As Integer,  _
                    ByVal Online_username As String,  _
                    ByVal Online_password As String,  _
                    ByVal Commission_Value As Integer,  _
                    ByVal Branch As String,  _
                    ByVal Introducer_Category As String,  _
                    ByVal Contact_Branch As String,  _
                    ByVal ContactReference As String,  _
                    ByVal Status As String) As ContactsRow
            Dim rowContactsRow As ContactsRow = CType(Me.NewRow,ContactsRow)
            Dim columnValuesArray() As Object = New Object() {UID, Created_Date, Created_By, Last_Modified_Date, Last_Modified_By, ContactRef, Type, Company_Name, Contact_Name, Address_Line1, Address_Line2, Address_Line3, Address_Line4, Post_Code, Tel_No, Fax, Email, Mobile, Web, Introducer, Salutation, Notes, Commission_Split, Online_username, Online_password, Commission_Value, Branch, Introducer_Category, Contact_Branch, ContactReference, Status}
            rowContactsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowContactsRow)
            Return rowContactsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByContactRef(ByVal ContactRef As String) As ContactsRow
            Return CType(Me.Rows.Find(New Object() {ContactRef}),ContactsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ContactsDataTable = CType(MyBase.Clone,ContactsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ContactsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnUID = MyBase.Columns("UID")
            Me.columnCreated_Date = MyBase.Columns("Created_Date")
            Me.columnCreated_By = MyBase.Columns("Created_By")
            Me.columnLast_Modified_Date = MyBase.Columns("Last_Modified_Date")
            Me.columnLast_Modified_By = MyBase.Columns("Last_Modified_By")
            Me.columnContactRef = MyBase.Columns("ContactRef")
            Me.columnType = MyBase.Columns("Type")
            Me.columnCompany_Name = MyBase.Columns("Company_Name")
            Me.columnContact_Name = MyBase.Columns("Contact_Name")
            Me.columnAddress_Line1 = MyBase.Columns("Address_Line1")
            Me.columnAddress_Line2 = MyBase.Columns("Address_Line2")
            Me.columnAddress_Line3 = MyBase.Columns("Address_Line3")
            Me.columnAddress_Line4 = MyBase.Columns("Address_Line4")
            Me.columnPost_Code = MyBase.Columns("Post_Code")
            Me.columnTel_No = MyBase.Columns("Tel_No")
            Me.columnFax = MyBase.Columns("Fax")
            Me.columnEmail = MyBase.Columns("Email")
            Me.columnMobile = MyBase.Columns("Mobile")
            Me.columnWeb = MyBase.Columns("Web")
            Me.columnIntroducer = MyBase.Columns("Introducer")
            Me.columnSalutation = MyBase.Columns("Salutation")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnCommission_Split = MyBase.Columns("Commission_Split")
            Me.columnOnline_username = MyBase.Columns("Online_username")
            Me.columnOnline_password = MyBase.Columns("Online_password")
            Me.columnCommission_Value = MyBase.Columns("Commission_Value")
            Me.columnBranch = MyBase.Columns("Branch")
            Me.columnIntroducer_Category = MyBase.Columns("Introducer_Category")
            Me.columnContact_Branch = MyBase.Columns("Contact_Branch")
            Me.columnContactReference = MyBase.Columns("ContactReference")
            Me.columnStatus = MyBase.Columns("Status")
        End Sub
        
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
            Me.columnContactRef = New Global.System.Data.DataColumn("ContactRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactRef)
            Me.columnType = New Global.System.Data.DataColumn("Type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnType)
            Me.columnCompany_Name = New Global.System.Data.DataColumn("Company_Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompany_Name)
            Me.columnContact_Name = New Global.System.Data.DataColumn("Contact_Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContact_Name)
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
            Me.columnTel_No = New Global.System.Data.DataColumn("Tel_No", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTel_No)
            Me.columnFax = New Global.System.Data.DataColumn("Fax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFax)
            Me.columnEmail = New Global.System.Data.DataColumn("Email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmail)
            Me.columnMobile = New Global.System.Data.DataColumn("Mobile", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMobile)
            Me.columnWeb = New Global.System.Data.DataColumn("Web", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWeb)
            Me.columnIntroducer = New Global.System.Data.DataColumn("Introducer", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIntroducer)
            Me.columnSalutation = New Global.System.Data.DataColumn("Salutation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalutation)
            Me.columnNotes = New Global.System.Data.DataColumn("Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
            Me.columnCommission_Split = New Global.System.Data.DataColumn("Commission_Split", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCommission_Split)
            Me.columnOnline_username = New Global.System.Data.DataColumn("Online_username", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOnline_username)
            Me.columnOnline_password = New Global.System.Data.DataColumn("Online_password", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOnline_password)
            Me.columnCommission_Value = New Global.System.Data.DataColumn("Commission_Value", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCommission_Value)
            Me.columnBranch = New Global.System.Data.DataColumn("Branch", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBranch)
            Me.columnIntroducer_Category = New Global.System.Data.DataColumn("Introducer_Category", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIntroducer_Category)
            Me.columnContact_Branch = New Global.System.Data.DataColumn("Contact_Branch", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContact_Branch)
            Me.columnContactReference = New Global.System.Data.DataColumn("ContactReference", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactReference)
            Me.columnStatus = New Global.System.Data.DataColumn("Status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatus)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("ContactDataKey1", New Global.System.Data.DataColumn() {Me.columnContactRef}, true))
            Me.columnContactRef.AllowDBNull = false
            Me.columnContactRef.Unique = true
            Me.columnContactReference.MaxLength = 50
            Me.columnStatus.MaxLength = 20
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewContactsRow() As ContactsRow
            Return CType(Me.NewRow,ContactsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ContactsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ContactsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ContactsRowChangedEvent) Is Nothing) Then
                RaiseEvent ContactsRowChanged(Me, New ContactsRowChangeEvent(CType(e.Row,ContactsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ContactsRowChangingEvent) Is Nothing) Then
                RaiseEvent ContactsRowChanging(Me, New ContactsRowChangeEvent(CType(e.Row,ContactsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ContactsRowDeletedEvent) Is Nothing) Then
                RaiseEvent ContactsRowDeleted(Me, New ContactsRowChangeEvent(CType(e.Row,ContactsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ContactsRowDeletingEvent) Is Nothing) Then
                RaiseEvent ContactsRowDeleting(Me, New ContactsRowChangeEvent(CType(e.Row,ContactsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveContactsRow(ByVal row As ContactsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As ContactData = New ContactData()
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
            attribute2.FixedValue = "ContactsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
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
    Public Class ContactsProductsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnClientRef As Global.System.Data.DataColumn
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnProvider As Global.System.Data.DataColumn
        
        Private columnType As Global.System.Data.DataColumn
        
        Private columnBasis As Global.System.Data.DataColumn
        
        Private columnStatus As Global.System.Data.DataColumn
        
        Private columnApplication_Date As Global.System.Data.DataColumn
        
        Private columnEffective_Date As Global.System.Data.DataColumn
        
        Private columnContract_Number As Global.System.Data.DataColumn
        
        Private columnPayment As Global.System.Data.DataColumn
        
        Private columnPayment_Feq As Global.System.Data.DataColumn
        
        Private columnAdvisor As Global.System.Data.DataColumn
        
        Private columnAdvisor2 As Global.System.Data.DataColumn
        
        Private columnAdvisor2_Split As Global.System.Data.DataColumn
        
        Private columnIntroducer As Global.System.Data.DataColumn
        
        Private columnIntroducer_Split As Global.System.Data.DataColumn
        
        Private columnNetwork As Global.System.Data.DataColumn
        
        Private columnNetwork_Split As Global.System.Data.DataColumn
        
        Private columnHolder As Global.System.Data.DataColumn
        
        Private columnNext_Review_Date As Global.System.Data.DataColumn
        
        Private columnNotes As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnNewBusiness As Global.System.Data.DataColumn
        
        Private columnNewBusinessComplete As Global.System.Data.DataColumn
        
        Private columnCompliance_Template As Global.System.Data.DataColumn
        
        Private columnCompliance_Complete As Global.System.Data.DataColumn
        
        Private columnUID As Global.System.Data.DataColumn
        
        Private columnCreated_Date As Global.System.Data.DataColumn
        
        Private columnCreated_By As Global.System.Data.DataColumn
        
        Private columnLast_Modified_Date As Global.System.Data.DataColumn
        
        Private columnLast_Modified_By As Global.System.Data.DataColumn
        
        Private columnAdvised_Sale As Global.System.Data.DataColumn
        
        Private columnEndDate As Global.System.Data.DataColumn
        
        Private columnBenefitEndDate As Global.System.Data.DataColumn
        
        Private columnHighRisk As Global.System.Data.DataColumn
        
        Private columnCompliance_Flagged As Global.System.Data.DataColumn
        
        Private columnFlagStatus As Global.System.Data.DataColumn
        
        Private columnProviderRef As Global.System.Data.DataColumn
        
        Private columnRegulated As Global.System.Data.DataColumn
        
        Private columnCommission_Retained As Global.System.Data.DataColumn
        
        Private columnCompliance_Actions_Req As Global.System.Data.DataColumn
        
        Private columnCompliance_AuditUID As Global.System.Data.DataColumn
        
        Private columnNPWcode As Global.System.Data.DataColumn
        
        Private columnPrev_EndDate As Global.System.Data.DataColumn
        
        Private columnCompliance_FlagReason As Global.System.Data.DataColumn
        
        Private columnCompliance_CheckBy As Global.System.Data.DataColumn
        
        Private columnProductPipeline As Global.System.Data.DataColumn
        
        Private columnCaseReference As Global.System.Data.DataColumn
        
        Private columnCompliance_Actions_Requested As Global.System.Data.DataColumn
        
        Private columnReplacesProductRef As Global.System.Data.DataColumn
        
        Private columnLockDateTime As Global.System.Data.DataColumn
        
        Private columnLockedBy As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ContactsProducts"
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
        Public ReadOnly Property ClientRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClientRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ProviderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProvider
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BasisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBasis
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Application_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnApplication_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Effective_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEffective_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Contract_NumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContract_Number
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PaymentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPayment
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Payment_FeqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPayment_Feq
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AdvisorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdvisor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Advisor2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdvisor2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Advisor2_SplitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdvisor2_Split
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IntroducerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIntroducer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Introducer_SplitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIntroducer_Split
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NetworkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNetwork
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Network_SplitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNetwork_Split
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HolderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHolder
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Next_Review_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNext_Review_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NewBusinessColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNewBusiness
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NewBusinessCompleteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNewBusinessComplete
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Compliance_TemplateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompliance_Template
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Compliance_CompleteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompliance_Complete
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
        Public ReadOnly Property Advised_SaleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdvised_Sale
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EndDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEndDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BenefitEndDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBenefitEndDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HighRiskColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHighRisk
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Compliance_FlaggedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompliance_Flagged
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FlagStatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFlagStatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ProviderRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProviderRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RegulatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRegulated
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Commission_RetainedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCommission_Retained
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Compliance_Actions_ReqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompliance_Actions_Req
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Compliance_AuditUIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompliance_AuditUID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NPWcodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNPWcode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Prev_EndDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrev_EndDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Compliance_FlagReasonColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompliance_FlagReason
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Compliance_CheckByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompliance_CheckBy
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ProductPipelineColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProductPipeline
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CaseReferenceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCaseReference
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Compliance_Actions_RequestedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompliance_Actions_Requested
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReplacesProductRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReplacesProductRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LockDateTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLockDateTime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LockedByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLockedBy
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ContactsProductsRow
            Get
                Return CType(Me.Rows(index),ContactsProductsRow)
            End Get
        End Property
        
        Public Event ContactsProductsRowChanging As ContactsProductsRowChangeEventHandler
        
        Public Event ContactsProductsRowChanged As ContactsProductsRowChangeEventHandler
        
        Public Event ContactsProductsRowDeleting As ContactsProductsRowChangeEventHandler
        
        Public Event ContactsProductsRowDeleted As ContactsProductsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddContactsProductsRow(ByVal row As ContactsProductsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddContactsProductsRow( _
                    ByVal ClientRef As String,  _
                    ByVal ID As String,  _
                    ByVal Provider As String,  _
                    ByVal Type As String,  _
                    ByVal Basis As String,  _
                    ByVal Status As String,  _
                    ByVal Application_Date As Date,  _
                    ByVal Effective_Date As Date,  _
                    ByVal Contract_Number As String,  _
                    ByVal Payment As Double,  _
                    ByVal Payment_Feq As String,  _
                    ByVal Advisor As String,  _
                    ByVal Advisor2 As String,  _
                    ByVal Advisor2_Split As Single,  _
                    ByVal Introducer As String,  _
                    ByVal Introducer_Split As Single,  _
                    ByVal Network As String,  _
                    ByVal Network_Split As Single,  _
                    ByVal Holder As String,  _
                    ByVal Next_Review_Date As Date,  _
                    ByVal Notes As String,  _
                    ByVal Description As String,  _
                    ByVal NewBusiness As Boolean,  _
                    ByVal NewBusinessComplete As Date,  _
                    ByVal Compliance_Template As String,  _
                    ByVal Compliance_Complete As Date,  _
                    ByVal UID As String,  _
                    ByVal Created_Date As Date,  _
                    ByVal Created_By As String,  _
                    ByVal Last_Modified_Date As Date,  _
                    ByVal Last_Modified_By As String,  _
                    ByVal Advised_Sale As String,  _
                    ByVal EndDate As Date,  _
                    ByVal BenefitEndDate As Date,  _
                    ByVal HighRisk As Boolean,  _
                    ByVal Compliance_Flagged As Boolean,  _
                    ByVal FlagStatus As String,  _
                    ByVal ProviderRef As String,  _
                    ByVal Regulated As String,  _
                    ByVal Commission_Retained As Double,  _
                    ByVal Compliance_Actions_Req As String,  _
                    ByVal Compliance_AuditUID As String,  _
                    ByVal NPWcode As String,  _
                    ByVal Prev_EndDate As Date,  _
                    ByVal Compliance_FlagReason As String,  _
                    ByVal Compliance_CheckBy As String,  _
                    ByVal ProductPipeline As String,  _
                    ByVal CaseReference As String,  _
                    ByVal Compliance_Actions_Requested As Date,  _
                    ByVal ReplacesProductRef As String,  _
                    ByVal LockDateTime As Date,  _
                    ByVal LockedBy As String) As ContactsProductsRow
            Dim rowContactsProductsRow As ContactsProductsRow = CType(Me.NewRow,ContactsProductsRow)
            Dim columnValuesArray() As Object = New Object() {ClientRef, ID, Provider, Type, Basis, Status, Application_Date, Effective_Date, Contract_Number, Payment, Payment_Feq, Advisor, Advisor2, Advisor2_Split, Introducer, Introducer_Split, Network, Network_Split, Holder, Next_Review_Date, Notes, Description, NewBusiness, NewBusinessComplete, Compliance_Template, Compliance_Complete, UID, Created_Date, Created_By, Last_Modified_Date, Last_Modified_By, Advised_Sale, EndDate, BenefitEndDate, HighRisk, Compliance_Flagged, FlagStatus, ProviderRef, Regulated, Commission_Retained, Compliance_Actions_Req, Compliance_AuditUID, NPWcode, Prev_EndDate, Compliance_FlagReason, Compliance_CheckBy, ProductPipeline, CaseReference, Compliance_Actions_Requested, ReplacesProductRef, LockDateTime, LockedBy}
            rowContactsProductsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowContactsProductsRow)
            Return rowContactsProductsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ContactsProductsDataTable = CType(MyBase.Clone,ContactsProductsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ContactsProductsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnClientRef = MyBase.Columns("ClientRef")
            Me.columnID = MyBase.Columns("ID")
            Me.columnProvider = MyBase.Columns("Provider")
            Me.columnType = MyBase.Columns("Type")
            Me.columnBasis = MyBase.Columns("Basis")
            Me.columnStatus = MyBase.Columns("Status")
            Me.columnApplication_Date = MyBase.Columns("Application_Date")
            Me.columnEffective_Date = MyBase.Columns("Effective_Date")
            Me.columnContract_Number = MyBase.Columns("Contract_Number")
            Me.columnPayment = MyBase.Columns("Payment")
            Me.columnPayment_Feq = MyBase.Columns("Payment_Feq")
            Me.columnAdvisor = MyBase.Columns("Advisor")
            Me.columnAdvisor2 = MyBase.Columns("Advisor2")
            Me.columnAdvisor2_Split = MyBase.Columns("Advisor2_Split")
            Me.columnIntroducer = MyBase.Columns("Introducer")
            Me.columnIntroducer_Split = MyBase.Columns("Introducer_Split")
            Me.columnNetwork = MyBase.Columns("Network")
            Me.columnNetwork_Split = MyBase.Columns("Network_Split")
            Me.columnHolder = MyBase.Columns("Holder")
            Me.columnNext_Review_Date = MyBase.Columns("Next_Review_Date")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnNewBusiness = MyBase.Columns("NewBusiness")
            Me.columnNewBusinessComplete = MyBase.Columns("NewBusinessComplete")
            Me.columnCompliance_Template = MyBase.Columns("Compliance_Template")
            Me.columnCompliance_Complete = MyBase.Columns("Compliance_Complete")
            Me.columnUID = MyBase.Columns("UID")
            Me.columnCreated_Date = MyBase.Columns("Created_Date")
            Me.columnCreated_By = MyBase.Columns("Created_By")
            Me.columnLast_Modified_Date = MyBase.Columns("Last_Modified_Date")
            Me.columnLast_Modified_By = MyBase.Columns("Last_Modified_By")
            Me.columnAdvised_Sale = MyBase.Columns("Advised_Sale")
            Me.columnEndDate = MyBase.Columns("EndDate")
            Me.columnBenefitEndDate = MyBase.Columns("BenefitEndDate")
            Me.columnHighRisk = MyBase.Columns("HighRisk")
            Me.columnCompliance_Flagged = MyBase.Columns("Compliance_Flagged")
            Me.columnFlagStatus = MyBase.Columns("FlagStatus")
            Me.columnProviderRef = MyBase.Columns("ProviderRef")
            Me.columnRegulated = MyBase.Columns("Regulated")
            Me.columnCommission_Retained = MyBase.Columns("Commission_Retained")
            Me.columnCompliance_Actions_Req = MyBase.Columns("Compliance_Actions_Req")
            Me.columnCompliance_AuditUID = MyBase.Columns("Compliance_AuditUID")
            Me.columnNPWcode = MyBase.Columns("NPWcode")
            Me.columnPrev_EndDate = MyBase.Columns("Prev_EndDate")
            Me.columnCompliance_FlagReason = MyBase.Columns("Compliance_FlagReason")
            Me.columnCompliance_CheckBy = MyBase.Columns("Compliance_CheckBy")
            Me.columnProductPipeline = MyBase.Columns("ProductPipeline")
            Me.columnCaseReference = MyBase.Columns("CaseReference")
            Me.columnCompliance_Actions_Requested = MyBase.Columns("Compliance_Actions_Requested")
            Me.columnReplacesProductRef = MyBase.Columns("ReplacesProductRef")
            Me.columnLockDateTime = MyBase.Columns("LockDateTime")
            Me.columnLockedBy = MyBase.Columns("LockedBy")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnClientRef = New Global.System.Data.DataColumn("ClientRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientRef)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnProvider = New Global.System.Data.DataColumn("Provider", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProvider)
            Me.columnType = New Global.System.Data.DataColumn("Type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnType)
            Me.columnBasis = New Global.System.Data.DataColumn("Basis", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBasis)
            Me.columnStatus = New Global.System.Data.DataColumn("Status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatus)
            Me.columnApplication_Date = New Global.System.Data.DataColumn("Application_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnApplication_Date)
            Me.columnEffective_Date = New Global.System.Data.DataColumn("Effective_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEffective_Date)
            Me.columnContract_Number = New Global.System.Data.DataColumn("Contract_Number", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContract_Number)
            Me.columnPayment = New Global.System.Data.DataColumn("Payment", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPayment)
            Me.columnPayment_Feq = New Global.System.Data.DataColumn("Payment_Feq", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPayment_Feq)
            Me.columnAdvisor = New Global.System.Data.DataColumn("Advisor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdvisor)
            Me.columnAdvisor2 = New Global.System.Data.DataColumn("Advisor2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdvisor2)
            Me.columnAdvisor2_Split = New Global.System.Data.DataColumn("Advisor2_Split", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdvisor2_Split)
            Me.columnIntroducer = New Global.System.Data.DataColumn("Introducer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIntroducer)
            Me.columnIntroducer_Split = New Global.System.Data.DataColumn("Introducer_Split", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIntroducer_Split)
            Me.columnNetwork = New Global.System.Data.DataColumn("Network", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNetwork)
            Me.columnNetwork_Split = New Global.System.Data.DataColumn("Network_Split", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNetwork_Split)
            Me.columnHolder = New Global.System.Data.DataColumn("Holder", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHolder)
            Me.columnNext_Review_Date = New Global.System.Data.DataColumn("Next_Review_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNext_Review_Date)
            Me.columnNotes = New Global.System.Data.DataColumn("Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnNewBusiness = New Global.System.Data.DataColumn("NewBusiness", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNewBusiness)
            Me.columnNewBusinessComplete = New Global.System.Data.DataColumn("NewBusinessComplete", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNewBusinessComplete)
            Me.columnCompliance_Template = New Global.System.Data.DataColumn("Compliance_Template", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompliance_Template)
            Me.columnCompliance_Complete = New Global.System.Data.DataColumn("Compliance_Complete", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompliance_Complete)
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
            Me.columnAdvised_Sale = New Global.System.Data.DataColumn("Advised_Sale", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdvised_Sale)
            Me.columnEndDate = New Global.System.Data.DataColumn("EndDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEndDate)
            Me.columnBenefitEndDate = New Global.System.Data.DataColumn("BenefitEndDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBenefitEndDate)
            Me.columnHighRisk = New Global.System.Data.DataColumn("HighRisk", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHighRisk)
            Me.columnCompliance_Flagged = New Global.System.Data.DataColumn("Compliance_Flagged", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompliance_Flagged)
            Me.columnFlagStatus = New Global.System.Data.DataColumn("FlagStatus", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFlagStatus)
            Me.columnProviderRef = New Global.System.Data.DataColumn("ProviderRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProviderRef)
            Me.columnRegulated = New Global.System.Data.DataColumn("Regulated", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRegulated)
            Me.columnCommission_Retained = New Global.System.Data.DataColumn("Commission_Retained", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCommission_Retained)
            Me.columnCompliance_Actions_Req = New Global.System.Data.DataColumn("Compliance_Actions_Req", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompliance_Actions_Req)
            Me.columnCompliance_AuditUID = New Global.System.Data.DataColumn("Compliance_AuditUID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompliance_AuditUID)
            Me.columnNPWcode = New Global.System.Data.DataColumn("NPWcode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNPWcode)
            Me.columnPrev_EndDate = New Global.System.Data.DataColumn("Prev_EndDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrev_EndDate)
            Me.columnCompliance_FlagReason = New Global.System.Data.DataColumn("Compliance_FlagReason", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompliance_FlagReason)
            Me.columnCompliance_CheckBy = New Global.System.Data.DataColumn("Compliance_CheckBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompliance_CheckBy)
            Me.columnProductPipeline = New Global.System.Data.DataColumn("ProductPipeline", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProductPipeline)
            Me.columnCaseReference = New Global.System.Data.DataColumn("CaseReference", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCaseReference)
            Me.columnCompliance_Actions_Requested = New Global.System.Data.DataColumn("Compliance_Actions_Requested", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompliance_Actions_Requested)
            Me.columnReplacesProductRef = New Global.System.Data.DataColumn("ReplacesProductRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReplacesProductRef)
            Me.columnLockDateTime = New Global.System.Data.DataColumn("LockDateTime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLockDateTime)
            Me.columnLockedBy = New Global.System.Data.DataColumn("LockedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLockedBy)
            Me.columnClientRef.AllowDBNull = false
            Me.columnID.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewContactsProductsRow() As ContactsProductsRow
            Return CType(Me.NewRow,ContactsProductsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ContactsProductsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ContactsProductsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ContactsProductsRowChangedEvent) Is Nothing) Then
                RaiseEvent ContactsProductsRowChanged(Me, New ContactsProductsRowChangeEvent(CType(e.Row,ContactsProductsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ContactsProductsRowChangingEvent) Is Nothing) Then
                RaiseEvent ContactsProductsRowChanging(Me, New ContactsProductsRowChangeEvent(CType(e.Row,ContactsProductsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ContactsProductsRowDeletedEvent) Is Nothing) Then
                RaiseEvent ContactsProductsRowDeleted(Me, New ContactsProductsRowChangeEvent(CType(e.Row,ContactsProductsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ContactsProductsRowDeletingEvent) Is Nothing) Then
                RaiseEvent ContactsProductsRowDeleting(Me, New ContactsProductsRowChangeEvent(CType(e.Row,ContactsProductsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveContactsProductsRow(ByVal row As ContactsProductsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As ContactData = New ContactData()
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
            attribute2.FixedValue = "ContactsProductsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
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
    Public Class ContactsRow
        Inherits Global.System.Data.DataRow
        
        Private tableContacts As ContactsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableContacts = CType(Me.Table,ContactsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UID() As String
            Get
                If Me.IsUIDNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContacts.UIDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.UIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableContacts.Created_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_Date' in table 'Contacts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContacts.Created_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_By() As String
            Get
                If Me.IsCreated_ByNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContacts.Created_ByColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.Created_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableContacts.Last_Modified_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_Date' in table 'Contacts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContacts.Last_Modified_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_By() As String
            Get
                If Me.IsLast_Modified_ByNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContacts.Last_Modified_ByColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.Last_Modified_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContactRef() As String
            Get
                Return CType(Me(Me.tableContacts.ContactRefColumn),String)
            End Get
            Set
                Me(Me.tableContacts.ContactRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Type() As String
            Get
                If Me.IsTypeNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContacts.TypeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.TypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Company_Name() As String
            Get
                If Me.IsCompany_NameNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContacts.Company_NameColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.Company_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Contact_Name() As String
            Get
                If Me.IsContact_NameNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContacts.Contact_NameColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.Contact_NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address_Line1() As String
            Get
                If Me.IsAddress_Line1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContacts.Address_Line1Column),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.Address_Line1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address_Line2() As String
            Get
                If Me.IsAddress_Line2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContacts.Address_Line2Column),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.Address_Line2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address_Line3() As String
            Get
                If Me.IsAddress_Line3Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContacts.Address_Line3Column),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.Address_Line3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address_Line4() As String
            Get
                If Me.IsAddress_Line4Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContacts.Address_Line4Column),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.Address_Line4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Post_Code() As String
            Get
                If Me.IsPost_CodeNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContacts.Post_CodeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.Post_CodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tel_No() As String
            Get
                If Me.IsTel_NoNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContacts.Tel_NoColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.Tel_NoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Fax() As String
            Get
                If Me.IsFaxNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContacts.FaxColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.FaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Email() As String
            Get
                If Me.IsEmailNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContacts.EmailColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.EmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Mobile() As String
            Get
                If Me.IsMobileNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContacts.MobileColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.MobileColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Web() As String
            Get
                If Me.IsWebNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContacts.WebColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.WebColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Introducer() As Boolean
            Get
                If Me.IsIntroducerNull Then
                    Return false
                Else
                    Return CType(Me(Me.tableContacts.IntroducerColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tableContacts.IntroducerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Salutation() As String
            Get
                If Me.IsSalutationNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContacts.SalutationColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.SalutationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Notes() As String
            Get
                If Me.IsNotesNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContacts.NotesColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.NotesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Commission_Split() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableContacts.Commission_SplitColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Commission_Split' in table 'Contacts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContacts.Commission_SplitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Online_username() As String
            Get
                If Me.IsOnline_usernameNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContacts.Online_usernameColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.Online_usernameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Online_password() As String
            Get
                If Me.IsOnline_passwordNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContacts.Online_passwordColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.Online_passwordColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Commission_Value() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableContacts.Commission_ValueColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Commission_Value' in table 'Contacts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContacts.Commission_ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Branch() As String
            Get
                If Me.IsBranchNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContacts.BranchColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.BranchColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Introducer_Category() As String
            Get
                If Me.IsIntroducer_CategoryNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContacts.Introducer_CategoryColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.Introducer_CategoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Contact_Branch() As String
            Get
                If Me.IsContact_BranchNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContacts.Contact_BranchColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.Contact_BranchColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContactReference() As String
            Get
                If Me.IsContactReferenceNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContacts.ContactReferenceColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.ContactReferenceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Status() As String
            Get
                Try 
                    Return CType(Me(Me.tableContacts.StatusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Status' in table 'Contacts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContacts.StatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUIDNull() As Boolean
            Return Me.IsNull(Me.tableContacts.UIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUIDNull()
            Me(Me.tableContacts.UIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_DateNull() As Boolean
            Return Me.IsNull(Me.tableContacts.Created_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_DateNull()
            Me(Me.tableContacts.Created_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_ByNull() As Boolean
            Return Me.IsNull(Me.tableContacts.Created_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_ByNull()
            Me(Me.tableContacts.Created_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_DateNull() As Boolean
            Return Me.IsNull(Me.tableContacts.Last_Modified_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_DateNull()
            Me(Me.tableContacts.Last_Modified_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_ByNull() As Boolean
            Return Me.IsNull(Me.tableContacts.Last_Modified_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_ByNull()
            Me(Me.tableContacts.Last_Modified_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTypeNull() As Boolean
            Return Me.IsNull(Me.tableContacts.TypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTypeNull()
            Me(Me.tableContacts.TypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompany_NameNull() As Boolean
            Return Me.IsNull(Me.tableContacts.Company_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompany_NameNull()
            Me(Me.tableContacts.Company_NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContact_NameNull() As Boolean
            Return Me.IsNull(Me.tableContacts.Contact_NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContact_NameNull()
            Me(Me.tableContacts.Contact_NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddress_Line1Null() As Boolean
            Return Me.IsNull(Me.tableContacts.Address_Line1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddress_Line1Null()
            Me(Me.tableContacts.Address_Line1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddress_Line2Null() As Boolean
            Return Me.IsNull(Me.tableContacts.Address_Line2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddress_Line2Null()
            Me(Me.tableContacts.Address_Line2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddress_Line3Null() As Boolean
            Return Me.IsNull(Me.tableContacts.Address_Line3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddress_Line3Null()
            Me(Me.tableContacts.Address_Line3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddress_Line4Null() As Boolean
            Return Me.IsNull(Me.tableContacts.Address_Line4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddress_Line4Null()
            Me(Me.tableContacts.Address_Line4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPost_CodeNull() As Boolean
            Return Me.IsNull(Me.tableContacts.Post_CodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPost_CodeNull()
            Me(Me.tableContacts.Post_CodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTel_NoNull() As Boolean
            Return Me.IsNull(Me.tableContacts.Tel_NoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTel_NoNull()
            Me(Me.tableContacts.Tel_NoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFaxNull() As Boolean
            Return Me.IsNull(Me.tableContacts.FaxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFaxNull()
            Me(Me.tableContacts.FaxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tableContacts.EmailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmailNull()
            Me(Me.tableContacts.EmailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMobileNull() As Boolean
            Return Me.IsNull(Me.tableContacts.MobileColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMobileNull()
            Me(Me.tableContacts.MobileColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWebNull() As Boolean
            Return Me.IsNull(Me.tableContacts.WebColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWebNull()
            Me(Me.tableContacts.WebColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIntroducerNull() As Boolean
            Return Me.IsNull(Me.tableContacts.IntroducerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIntroducerNull()
            Me(Me.tableContacts.IntroducerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSalutationNull() As Boolean
            Return Me.IsNull(Me.tableContacts.SalutationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSalutationNull()
            Me(Me.tableContacts.SalutationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableContacts.NotesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNotesNull()
            Me(Me.tableContacts.NotesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCommission_SplitNull() As Boolean
            Return Me.IsNull(Me.tableContacts.Commission_SplitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCommission_SplitNull()
            Me(Me.tableContacts.Commission_SplitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOnline_usernameNull() As Boolean
            Return Me.IsNull(Me.tableContacts.Online_usernameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOnline_usernameNull()
            Me(Me.tableContacts.Online_usernameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOnline_passwordNull() As Boolean
            Return Me.IsNull(Me.tableContacts.Online_passwordColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOnline_passwordNull()
            Me(Me.tableContacts.Online_passwordColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCommission_ValueNull() As Boolean
            Return Me.IsNull(Me.tableContacts.Commission_ValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCommission_ValueNull()
            Me(Me.tableContacts.Commission_ValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBranchNull() As Boolean
            Return Me.IsNull(Me.tableContacts.BranchColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBranchNull()
            Me(Me.tableContacts.BranchColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIntroducer_CategoryNull() As Boolean
            Return Me.IsNull(Me.tableContacts.Introducer_CategoryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIntroducer_CategoryNull()
            Me(Me.tableContacts.Introducer_CategoryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContact_BranchNull() As Boolean
            Return Me.IsNull(Me.tableContacts.Contact_BranchColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContact_BranchNull()
            Me(Me.tableContacts.Contact_BranchColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContactReferenceNull() As Boolean
            Return Me.IsNull(Me.tableContacts.ContactReferenceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContactReferenceNull()
            Me(Me.tableContacts.ContactReferenceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStatusNull() As Boolean
            Return Me.IsNull(Me.tableContacts.StatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStatusNull()
            Me(Me.tableContacts.StatusColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ContactsProductsRow
        Inherits Global.System.Data.DataRow
        
        Private tableContactsProducts As ContactsProductsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableContactsProducts = CType(Me.Table,ContactsProductsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientRef() As String
            Get
                Return CType(Me(Me.tableContactsProducts.ClientRefColumn),String)
            End Get
            Set
                Me(Me.tableContactsProducts.ClientRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As String
            Get
                Return CType(Me(Me.tableContactsProducts.IDColumn),String)
            End Get
            Set
                Me(Me.tableContactsProducts.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Provider() As String
            Get
                If Me.IsProviderNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContactsProducts.ProviderColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContactsProducts.ProviderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Type() As String
            Get
                If Me.IsTypeNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContactsProducts.TypeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContactsProducts.TypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Basis() As String
            Get
                If Me.IsBasisNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContactsProducts.BasisColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContactsProducts.BasisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Status() As String
            Get
                If Me.IsStatusNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContactsProducts.StatusColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContactsProducts.StatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Application_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableContactsProducts.Application_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Application_Date' in table 'ContactsProducts' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableContactsProducts.Application_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Effective_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableContactsProducts.Effective_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Effective_Date' in table 'ContactsProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContactsProducts.Effective_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Contract_Number() As String
            Get
                If Me.IsContract_NumberNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContactsProducts.Contract_NumberColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContactsProducts.Contract_NumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Payment() As Double
            Get
                Try 
                    Return CType(Me(Me.tableContactsProducts.PaymentColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Payment' in table 'ContactsProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContactsProducts.PaymentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Payment_Feq() As String
            Get
                If Me.IsPayment_FeqNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContactsProducts.Payment_FeqColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContactsProducts.Payment_FeqColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Advisor() As String
            Get
                If Me.IsAdvisorNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContactsProducts.AdvisorColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContactsProducts.AdvisorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Advisor2() As String
            Get
                If Me.IsAdvisor2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContactsProducts.Advisor2Column),String)
                End If
            End Get
            Set
                Me(Me.tableContactsProducts.Advisor2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Advisor2_Split() As Single
            Get
                Try 
                    Return CType(Me(Me.tableContactsProducts.Advisor2_SplitColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Advisor2_Split' in table 'ContactsProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContactsProducts.Advisor2_SplitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Introducer() As String
            Get
                If Me.IsIntroducerNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContactsProducts.IntroducerColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContactsProducts.IntroducerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Introducer_Split() As Single
            Get
                Try 
                    Return CType(Me(Me.tableContactsProducts.Introducer_SplitColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Introducer_Split' in table 'ContactsProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContactsProducts.Introducer_SplitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Network() As String
            Get
                If Me.IsNetworkNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContactsProducts.NetworkColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContactsProducts.NetworkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Network_Split() As Single
            Get
                Try 
                    Return CType(Me(Me.tableContactsProducts.Network_SplitColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Network_Split' in table 'ContactsProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContactsProducts.Network_SplitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Holder() As String
            Get
                If Me.IsHolderNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContactsProducts.HolderColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContactsProducts.HolderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Next_Review_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableContactsProducts.Next_Review_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Next_Review_Date' in table 'ContactsProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContactsProducts.Next_Review_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Notes() As String
            Get
                If Me.IsNotesNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContactsProducts.NotesColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContactsProducts.NotesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                If Me.IsDescriptionNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContactsProducts.DescriptionColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContactsProducts.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NewBusiness() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableContactsProducts.NewBusinessColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NewBusiness' in table 'ContactsProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContactsProducts.NewBusinessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NewBusinessComplete() As Date
            Get
                Try 
                    Return CType(Me(Me.tableContactsProducts.NewBusinessCompleteColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NewBusinessComplete' in table 'ContactsProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContactsProducts.NewBusinessCompleteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Compliance_Template() As String
            Get
                If Me.IsCompliance_TemplateNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContactsProducts.Compliance_TemplateColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContactsProducts.Compliance_TemplateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Compliance_Complete() As Date
            Get
                Try 
                    Return CType(Me(Me.tableContactsProducts.Compliance_CompleteColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Compliance_Complete' in table 'ContactsProducts' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableContactsProducts.Compliance_CompleteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UID() As String
            Get
                If Me.IsUIDNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContactsProducts.UIDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContactsProducts.UIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableContactsProducts.Created_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_Date' in table 'ContactsProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContactsProducts.Created_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_By() As String
            Get
                If Me.IsCreated_ByNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContactsProducts.Created_ByColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContactsProducts.Created_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableContactsProducts.Last_Modified_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_Date' in table 'ContactsProducts' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableContactsProducts.Last_Modified_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_By() As String
            Get
                If Me.IsLast_Modified_ByNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContactsProducts.Last_Modified_ByColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContactsProducts.Last_Modified_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Advised_Sale() As String
            Get
                If Me.IsAdvised_SaleNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContactsProducts.Advised_SaleColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContactsProducts.Advised_SaleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EndDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableContactsProducts.EndDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EndDate' in table 'ContactsProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContactsProducts.EndDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BenefitEndDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableContactsProducts.BenefitEndDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BenefitEndDate' in table 'ContactsProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContactsProducts.BenefitEndDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HighRisk() As Boolean
            Get
                If Me.IsHighRiskNull Then
                    Return false
                Else
                    Return CType(Me(Me.tableContactsProducts.HighRiskColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tableContactsProducts.HighRiskColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Compliance_Flagged() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableContactsProducts.Compliance_FlaggedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Compliance_Flagged' in table 'ContactsProducts' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableContactsProducts.Compliance_FlaggedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FlagStatus() As String
            Get
                If Me.IsFlagStatusNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContactsProducts.FlagStatusColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContactsProducts.FlagStatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProviderRef() As String
            Get
                If Me.IsProviderRefNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContactsProducts.ProviderRefColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContactsProducts.ProviderRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Regulated() As String
            Get
                If Me.IsRegulatedNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContactsProducts.RegulatedColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContactsProducts.RegulatedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Commission_Retained() As Double
            Get
                Try 
                    Return CType(Me(Me.tableContactsProducts.Commission_RetainedColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Commission_Retained' in table 'ContactsProducts' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableContactsProducts.Commission_RetainedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Compliance_Actions_Req() As String
            Get
                If Me.IsCompliance_Actions_ReqNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContactsProducts.Compliance_Actions_ReqColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContactsProducts.Compliance_Actions_ReqColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Compliance_AuditUID() As String
            Get
                Try 
                    Return CType(Me(Me.tableContactsProducts.Compliance_AuditUIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Compliance_AuditUID' in table 'ContactsProducts' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContactsProducts.Compliance_AuditUIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NPWcode() As String
            Get
                If Me.IsNPWcodeNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContactsProducts.NPWcodeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContactsProducts.NPWcodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Prev_EndDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableContactsProducts.Prev_EndDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Prev_EndDate' in table 'ContactsProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContactsProducts.Prev_EndDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Compliance_FlagReason() As String
            Get
                If Me.IsCompliance_FlagReasonNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContactsProducts.Compliance_FlagReasonColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContactsProducts.Compliance_FlagReasonColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Compliance_CheckBy() As String
            Get
                Try 
                    Return CType(Me(Me.tableContactsProducts.Compliance_CheckByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Compliance_CheckBy' in table 'ContactsProducts' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableContactsProducts.Compliance_CheckByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProductPipeline() As String
            Get
                If Me.IsProductPipelineNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContactsProducts.ProductPipelineColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContactsProducts.ProductPipelineColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CaseReference() As String
            Get
                If Me.IsCaseReferenceNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContactsProducts.CaseReferenceColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContactsProducts.CaseReferenceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Compliance_Actions_Requested() As Date
            Get
                Try 
                    Return CType(Me(Me.tableContactsProducts.Compliance_Actions_RequestedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Compliance_Actions_Requested' in table 'ContactsProducts'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContactsProducts.Compliance_Actions_RequestedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReplacesProductRef() As String
            Get
                If Me.IsReplacesProductRefNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContactsProducts.ReplacesProductRefColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContactsProducts.ReplacesProductRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LockDateTime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableContactsProducts.LockDateTimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LockDateTime' in table 'ContactsProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContactsProducts.LockDateTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LockedBy() As String
            Get
                If Me.IsLockedByNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableContactsProducts.LockedByColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContactsProducts.LockedByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProviderNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.ProviderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProviderNull()
            Me(Me.tableContactsProducts.ProviderColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTypeNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.TypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTypeNull()
            Me(Me.tableContactsProducts.TypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBasisNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.BasisColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBasisNull()
            Me(Me.tableContactsProducts.BasisColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStatusNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.StatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStatusNull()
            Me(Me.tableContactsProducts.StatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsApplication_DateNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.Application_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetApplication_DateNull()
            Me(Me.tableContactsProducts.Application_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEffective_DateNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.Effective_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEffective_DateNull()
            Me(Me.tableContactsProducts.Effective_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContract_NumberNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.Contract_NumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContract_NumberNull()
            Me(Me.tableContactsProducts.Contract_NumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaymentNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.PaymentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPaymentNull()
            Me(Me.tableContactsProducts.PaymentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPayment_FeqNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.Payment_FeqColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPayment_FeqNull()
            Me(Me.tableContactsProducts.Payment_FeqColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAdvisorNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.AdvisorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAdvisorNull()
            Me(Me.tableContactsProducts.AdvisorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAdvisor2Null() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.Advisor2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAdvisor2Null()
            Me(Me.tableContactsProducts.Advisor2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAdvisor2_SplitNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.Advisor2_SplitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAdvisor2_SplitNull()
            Me(Me.tableContactsProducts.Advisor2_SplitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIntroducerNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.IntroducerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIntroducerNull()
            Me(Me.tableContactsProducts.IntroducerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIntroducer_SplitNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.Introducer_SplitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIntroducer_SplitNull()
            Me(Me.tableContactsProducts.Introducer_SplitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNetworkNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.NetworkColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNetworkNull()
            Me(Me.tableContactsProducts.NetworkColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNetwork_SplitNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.Network_SplitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNetwork_SplitNull()
            Me(Me.tableContactsProducts.Network_SplitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHolderNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.HolderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHolderNull()
            Me(Me.tableContactsProducts.HolderColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNext_Review_DateNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.Next_Review_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNext_Review_DateNull()
            Me(Me.tableContactsProducts.Next_Review_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.NotesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNotesNull()
            Me(Me.tableContactsProducts.NotesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescriptionNull()
            Me(Me.tableContactsProducts.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNewBusinessNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.NewBusinessColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNewBusinessNull()
            Me(Me.tableContactsProducts.NewBusinessColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNewBusinessCompleteNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.NewBusinessCompleteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNewBusinessCompleteNull()
            Me(Me.tableContactsProducts.NewBusinessCompleteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompliance_TemplateNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.Compliance_TemplateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompliance_TemplateNull()
            Me(Me.tableContactsProducts.Compliance_TemplateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompliance_CompleteNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.Compliance_CompleteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompliance_CompleteNull()
            Me(Me.tableContactsProducts.Compliance_CompleteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUIDNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.UIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUIDNull()
            Me(Me.tableContactsProducts.UIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_DateNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.Created_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_DateNull()
            Me(Me.tableContactsProducts.Created_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_ByNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.Created_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_ByNull()
            Me(Me.tableContactsProducts.Created_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_DateNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.Last_Modified_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_DateNull()
            Me(Me.tableContactsProducts.Last_Modified_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_ByNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.Last_Modified_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_ByNull()
            Me(Me.tableContactsProducts.Last_Modified_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAdvised_SaleNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.Advised_SaleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAdvised_SaleNull()
            Me(Me.tableContactsProducts.Advised_SaleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEndDateNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.EndDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEndDateNull()
            Me(Me.tableContactsProducts.EndDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBenefitEndDateNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.BenefitEndDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBenefitEndDateNull()
            Me(Me.tableContactsProducts.BenefitEndDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHighRiskNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.HighRiskColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHighRiskNull()
            Me(Me.tableContactsProducts.HighRiskColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompliance_FlaggedNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.Compliance_FlaggedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompliance_FlaggedNull()
            Me(Me.tableContactsProducts.Compliance_FlaggedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFlagStatusNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.FlagStatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFlagStatusNull()
            Me(Me.tableContactsProducts.FlagStatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProviderRefNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.ProviderRefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProviderRefNull()
            Me(Me.tableContactsProducts.ProviderRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRegulatedNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.RegulatedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRegulatedNull()
            Me(Me.tableContactsProducts.RegulatedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCommission_RetainedNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.Commission_RetainedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCommission_RetainedNull()
            Me(Me.tableContactsProducts.Commission_RetainedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompliance_Actions_ReqNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.Compliance_Actions_ReqColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompliance_Actions_ReqNull()
            Me(Me.tableContactsProducts.Compliance_Actions_ReqColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompliance_AuditUIDNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.Compliance_AuditUIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompliance_AuditUIDNull()
            Me(Me.tableContactsProducts.Compliance_AuditUIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNPWcodeNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.NPWcodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNPWcodeNull()
            Me(Me.tableContactsProducts.NPWcodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPrev_EndDateNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.Prev_EndDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPrev_EndDateNull()
            Me(Me.tableContactsProducts.Prev_EndDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompliance_FlagReasonNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.Compliance_FlagReasonColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompliance_FlagReasonNull()
            Me(Me.tableContactsProducts.Compliance_FlagReasonColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompliance_CheckByNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.Compliance_CheckByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompliance_CheckByNull()
            Me(Me.tableContactsProducts.Compliance_CheckByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProductPipelineNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.ProductPipelineColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProductPipelineNull()
            Me(Me.tableContactsProducts.ProductPipelineColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCaseReferenceNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.CaseReferenceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCaseReferenceNull()
            Me(Me.tableContactsProducts.CaseReferenceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompliance_Actions_RequestedNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.Compliance_Actions_RequestedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompliance_Actions_RequestedNull()
            Me(Me.tableContactsProducts.Compliance_Actions_RequestedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReplacesProductRefNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.ReplacesProductRefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReplacesProductRefNull()
            Me(Me.tableContactsProducts.ReplacesProductRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLockDateTimeNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.LockDateTimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLockDateTimeNull()
            Me(Me.tableContactsProducts.LockDateTimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLockedByNull() As Boolean
            Return Me.IsNull(Me.tableContactsProducts.LockedByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLockedByNull()
            Me(Me.tableContactsProducts.LockedByColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ContactsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As ContactsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As ContactsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As ContactsRow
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
    Public Class ContactsProductsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As ContactsProductsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As ContactsProductsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As ContactsProductsRow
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
