Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("UserData"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class UserData
    Inherits Global.System.Data.DataSet

    Private tableNetwork As NetworkDataTable

    Private tableDocTemplates As DocTemplatesDataTable

    Private tableAdminTemplate As AdminTemplateDataTable

    Private tableAdminTemplateItems As AdminTemplateItemsDataTable

    Private tableSystemSettings As SystemSettingsDataTable

    Private tableAdvisorTC As AdvisorTCDataTable

    Private tableUsers As UsersDataTable

    Private tableStatusFlag As StatusFlagDataTable

    Private tableSetupValues As SetupValuesDataTable

    Private tableUserLogins As UserLoginsDataTable

    Private tableNews As NewsDataTable

    Private tableReports As ReportsDataTable

    Private tableLists As ListsDataTable

    Private tableValuationTypeProperties As ValuationTypePropertiesDataTable

    Private tableStatusActions As StatusActionsDataTable

    Private tableFirms As FirmsDataTable

    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, False)
        If (Me.IsBinarySerialized(info, context) = True) Then
            Me.InitVars(False)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("Network")) Is Nothing) Then
                MyBase.Tables.Add(New NetworkDataTable(ds.Tables("Network")))
            End If
            If (Not (ds.Tables("DocTemplates")) Is Nothing) Then
                MyBase.Tables.Add(New DocTemplatesDataTable(ds.Tables("DocTemplates")))
            End If
            If (Not (ds.Tables("AdminTemplate")) Is Nothing) Then
                MyBase.Tables.Add(New AdminTemplateDataTable(ds.Tables("AdminTemplate")))
            End If
            If (Not (ds.Tables("AdminTemplateItems")) Is Nothing) Then
                MyBase.Tables.Add(New AdminTemplateItemsDataTable(ds.Tables("AdminTemplateItems")))
            End If
            If (Not (ds.Tables("SystemSettings")) Is Nothing) Then
                MyBase.Tables.Add(New SystemSettingsDataTable(ds.Tables("SystemSettings")))
            End If
            If (Not (ds.Tables("AdvisorTC")) Is Nothing) Then
                MyBase.Tables.Add(New AdvisorTCDataTable(ds.Tables("AdvisorTC")))
            End If
            If (Not (ds.Tables("Users")) Is Nothing) Then
                MyBase.Tables.Add(New UsersDataTable(ds.Tables("Users")))
            End If
            If (Not (ds.Tables("StatusFlag")) Is Nothing) Then
                MyBase.Tables.Add(New StatusFlagDataTable(ds.Tables("StatusFlag")))
            End If
            If (Not (ds.Tables("SetupValues")) Is Nothing) Then
                MyBase.Tables.Add(New SetupValuesDataTable(ds.Tables("SetupValues")))
            End If
            If (Not (ds.Tables("UserLogins")) Is Nothing) Then
                MyBase.Tables.Add(New UserLoginsDataTable(ds.Tables("UserLogins")))
            End If
            If (Not (ds.Tables("News")) Is Nothing) Then
                MyBase.Tables.Add(New NewsDataTable(ds.Tables("News")))
            End If
            If (Not (ds.Tables("Reports")) Is Nothing) Then
                MyBase.Tables.Add(New ReportsDataTable(ds.Tables("Reports")))
            End If
            If (Not (ds.Tables("Lists")) Is Nothing) Then
                MyBase.Tables.Add(New ListsDataTable(ds.Tables("Lists")))
            End If
            If (Not (ds.Tables("ValuationTypeProperties")) Is Nothing) Then
                MyBase.Tables.Add(New ValuationTypePropertiesDataTable(ds.Tables("ValuationTypeProperties")))
            End If
            If (Not (ds.Tables("StatusActions")) Is Nothing) Then
                MyBase.Tables.Add(New StatusActionsDataTable(ds.Tables("StatusActions")))
            End If
            If (Not (ds.Tables("Firms")) Is Nothing) Then
                MyBase.Tables.Add(New FirmsDataTable(ds.Tables("Firms")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Network() As NetworkDataTable
        Get
            Return Me.tableNetwork
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property DocTemplates() As DocTemplatesDataTable
        Get
            Return Me.tableDocTemplates
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property AdminTemplate() As AdminTemplateDataTable
        Get
            Return Me.tableAdminTemplate
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property AdminTemplateItems() As AdminTemplateItemsDataTable
        Get
            Return Me.tableAdminTemplateItems
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property SystemSettings() As SystemSettingsDataTable
        Get
            Return Me.tableSystemSettings
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property AdvisorTC() As AdvisorTCDataTable
        Get
            Return Me.tableAdvisorTC
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Users() As UsersDataTable
        Get
            Return Me.tableUsers
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property StatusFlag() As StatusFlagDataTable
        Get
            Return Me.tableStatusFlag
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property SetupValues() As SetupValuesDataTable
        Get
            Return Me.tableSetupValues
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property UserLogins() As UserLoginsDataTable
        Get
            Return Me.tableUserLogins
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property News() As NewsDataTable
        Get
            Return Me.tableNews
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Reports() As ReportsDataTable
        Get
            Return Me.tableReports
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Lists() As ListsDataTable
        Get
            Return Me.tableLists
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property ValuationTypeProperties() As ValuationTypePropertiesDataTable
        Get
            Return Me.tableValuationTypeProperties
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property StatusActions() As StatusActionsDataTable
        Get
            Return Me.tableStatusActions
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Firms() As FirmsDataTable
        Get
            Return Me.tableFirms
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.BrowsableAttribute(True), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As Global.System.Data.SchemaSerializationMode)
            Me._schemaSerializationMode = value
        End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As UserData = CType(MyBase.Clone, UserData)
        cln.InitVars()
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset()
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("Network")) Is Nothing) Then
                MyBase.Tables.Add(New NetworkDataTable(ds.Tables("Network")))
            End If
            If (Not (ds.Tables("DocTemplates")) Is Nothing) Then
                MyBase.Tables.Add(New DocTemplatesDataTable(ds.Tables("DocTemplates")))
            End If
            If (Not (ds.Tables("AdminTemplate")) Is Nothing) Then
                MyBase.Tables.Add(New AdminTemplateDataTable(ds.Tables("AdminTemplate")))
            End If
            If (Not (ds.Tables("AdminTemplateItems")) Is Nothing) Then
                MyBase.Tables.Add(New AdminTemplateItemsDataTable(ds.Tables("AdminTemplateItems")))
            End If
            If (Not (ds.Tables("SystemSettings")) Is Nothing) Then
                MyBase.Tables.Add(New SystemSettingsDataTable(ds.Tables("SystemSettings")))
            End If
            If (Not (ds.Tables("AdvisorTC")) Is Nothing) Then
                MyBase.Tables.Add(New AdvisorTCDataTable(ds.Tables("AdvisorTC")))
            End If
            If (Not (ds.Tables("Users")) Is Nothing) Then
                MyBase.Tables.Add(New UsersDataTable(ds.Tables("Users")))
            End If
            If (Not (ds.Tables("StatusFlag")) Is Nothing) Then
                MyBase.Tables.Add(New StatusFlagDataTable(ds.Tables("StatusFlag")))
            End If
            If (Not (ds.Tables("SetupValues")) Is Nothing) Then
                MyBase.Tables.Add(New SetupValuesDataTable(ds.Tables("SetupValues")))
            End If
            If (Not (ds.Tables("UserLogins")) Is Nothing) Then
                MyBase.Tables.Add(New UserLoginsDataTable(ds.Tables("UserLogins")))
            End If
            If (Not (ds.Tables("News")) Is Nothing) Then
                MyBase.Tables.Add(New NewsDataTable(ds.Tables("News")))
            End If
            If (Not (ds.Tables("Reports")) Is Nothing) Then
                MyBase.Tables.Add(New ReportsDataTable(ds.Tables("Reports")))
            End If
            If (Not (ds.Tables("Lists")) Is Nothing) Then
                MyBase.Tables.Add(New ListsDataTable(ds.Tables("Lists")))
            End If
            If (Not (ds.Tables("ValuationTypeProperties")) Is Nothing) Then
                MyBase.Tables.Add(New ValuationTypePropertiesDataTable(ds.Tables("ValuationTypeProperties")))
            End If
            If (Not (ds.Tables("StatusActions")) Is Nothing) Then
                MyBase.Tables.Add(New StatusActionsDataTable(ds.Tables("StatusActions")))
            End If
            If (Not (ds.Tables("Firms")) Is Nothing) Then
                MyBase.Tables.Add(New FirmsDataTable(ds.Tables("Firms")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars()
        Me.InitVars(True)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableNetwork = CType(MyBase.Tables("Network"), NetworkDataTable)
        If (initTable = True) Then
            If (Not (Me.tableNetwork) Is Nothing) Then
                Me.tableNetwork.InitVars()
            End If
        End If
        Me.tableDocTemplates = CType(MyBase.Tables("DocTemplates"), DocTemplatesDataTable)
        If (initTable = True) Then
            If (Not (Me.tableDocTemplates) Is Nothing) Then
                Me.tableDocTemplates.InitVars()
            End If
        End If
        Me.tableAdminTemplate = CType(MyBase.Tables("AdminTemplate"), AdminTemplateDataTable)
        If (initTable = True) Then
            If (Not (Me.tableAdminTemplate) Is Nothing) Then
                Me.tableAdminTemplate.InitVars()
            End If
        End If
        Me.tableAdminTemplateItems = CType(MyBase.Tables("AdminTemplateItems"), AdminTemplateItemsDataTable)
        If (initTable = True) Then
            If (Not (Me.tableAdminTemplateItems) Is Nothing) Then
                Me.tableAdminTemplateItems.InitVars()
            End If
        End If
        Me.tableSystemSettings = CType(MyBase.Tables("SystemSettings"), SystemSettingsDataTable)
        If (initTable = True) Then
            If (Not (Me.tableSystemSettings) Is Nothing) Then
                Me.tableSystemSettings.InitVars()
            End If
        End If
        Me.tableAdvisorTC = CType(MyBase.Tables("AdvisorTC"), AdvisorTCDataTable)
        If (initTable = True) Then
            If (Not (Me.tableAdvisorTC) Is Nothing) Then
                Me.tableAdvisorTC.InitVars()
            End If
        End If
        Me.tableUsers = CType(MyBase.Tables("Users"), UsersDataTable)
        If (initTable = True) Then
            If (Not (Me.tableUsers) Is Nothing) Then
                Me.tableUsers.InitVars()
            End If
        End If
        Me.tableStatusFlag = CType(MyBase.Tables("StatusFlag"), StatusFlagDataTable)
        If (initTable = True) Then
            If (Not (Me.tableStatusFlag) Is Nothing) Then
                Me.tableStatusFlag.InitVars()
            End If
        End If
        Me.tableSetupValues = CType(MyBase.Tables("SetupValues"), SetupValuesDataTable)
        If (initTable = True) Then
            If (Not (Me.tableSetupValues) Is Nothing) Then
                Me.tableSetupValues.InitVars()
            End If
        End If
        Me.tableUserLogins = CType(MyBase.Tables("UserLogins"), UserLoginsDataTable)
        If (initTable = True) Then
            If (Not (Me.tableUserLogins) Is Nothing) Then
                Me.tableUserLogins.InitVars()
            End If
        End If
        Me.tableNews = CType(MyBase.Tables("News"), NewsDataTable)
        If (initTable = True) Then
            If (Not (Me.tableNews) Is Nothing) Then
                Me.tableNews.InitVars()
            End If
        End If
        Me.tableReports = CType(MyBase.Tables("Reports"), ReportsDataTable)
        If (initTable = True) Then
            If (Not (Me.tableReports) Is Nothing) Then
                Me.tableReports.InitVars()
            End If
        End If
        Me.tableLists = CType(MyBase.Tables("Lists"), ListsDataTable)
        If (initTable = True) Then
            If (Not (Me.tableLists) Is Nothing) Then
                Me.tableLists.InitVars()
            End If
        End If
        Me.tableValuationTypeProperties = CType(MyBase.Tables("ValuationTypeProperties"), ValuationTypePropertiesDataTable)
        If (initTable = True) Then
            If (Not (Me.tableValuationTypeProperties) Is Nothing) Then
                Me.tableValuationTypeProperties.InitVars()
            End If
        End If
        Me.tableStatusActions = CType(MyBase.Tables("StatusActions"), StatusActionsDataTable)
        If (initTable = True) Then
            If (Not (Me.tableStatusActions) Is Nothing) Then
                Me.tableStatusActions.InitVars()
            End If
        End If
        Me.tableFirms = CType(MyBase.Tables("Firms"), FirmsDataTable)
        If (initTable = True) Then
            If (Not (Me.tableFirms) Is Nothing) Then
                Me.tableFirms.InitVars()
            End If
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        Me.DataSetName = "UserData"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/UserData.xsd"
        Me.Locale = New Global.System.Globalization.CultureInfo("en-US")
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableNetwork = New NetworkDataTable()
        MyBase.Tables.Add(Me.tableNetwork)
        Me.tableDocTemplates = New DocTemplatesDataTable()
        MyBase.Tables.Add(Me.tableDocTemplates)
        Me.tableAdminTemplate = New AdminTemplateDataTable()
        MyBase.Tables.Add(Me.tableAdminTemplate)
        Me.tableAdminTemplateItems = New AdminTemplateItemsDataTable()
        MyBase.Tables.Add(Me.tableAdminTemplateItems)
        Me.tableSystemSettings = New SystemSettingsDataTable()
        MyBase.Tables.Add(Me.tableSystemSettings)
        Me.tableAdvisorTC = New AdvisorTCDataTable()
        MyBase.Tables.Add(Me.tableAdvisorTC)
        Me.tableUsers = New UsersDataTable()
        MyBase.Tables.Add(Me.tableUsers)
        Me.tableStatusFlag = New StatusFlagDataTable()
        MyBase.Tables.Add(Me.tableStatusFlag)
        Me.tableSetupValues = New SetupValuesDataTable()
        MyBase.Tables.Add(Me.tableSetupValues)
        Me.tableUserLogins = New UserLoginsDataTable()
        MyBase.Tables.Add(Me.tableUserLogins)
        Me.tableNews = New NewsDataTable()
        MyBase.Tables.Add(Me.tableNews)
        Me.tableReports = New ReportsDataTable()
        MyBase.Tables.Add(Me.tableReports)
        Me.tableLists = New ListsDataTable()
        MyBase.Tables.Add(Me.tableLists)
        Me.tableValuationTypeProperties = New ValuationTypePropertiesDataTable()
        MyBase.Tables.Add(Me.tableValuationTypeProperties)
        Me.tableStatusActions = New StatusActionsDataTable()
        MyBase.Tables.Add(Me.tableStatusActions)
        Me.tableFirms = New FirmsDataTable()
        MyBase.Tables.Add(Me.tableFirms)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeNetwork() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeDocTemplates() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeAdminTemplate() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeAdminTemplateItems() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeSystemSettings() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeAdvisorTC() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeUsers() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeStatusFlag() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeSetupValues() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeUserLogins() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeNews() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeReports() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeLists() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeValuationTypeProperties() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeStatusActions() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeFirms() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As UserData = New UserData()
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
                    schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0

                        Do While ((s1.Position <> s1.Length) _
                                    AndAlso (s1.ReadByte = s2.ReadByte))


                        Loop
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
        xs.Add(dsSchema)
        Return type
    End Function

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
     Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Partial Public Class NetworkDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnNetworkRef As Global.System.Data.DataColumn

        Private columnName As Global.System.Data.DataColumn

        Private columnSplit As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "Network"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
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

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property NetworkRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNetworkRef
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SplitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSplit
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As NetworkRow
            Get
                Return CType(Me.Rows(index), NetworkRow)
            End Get
        End Property

        Public Event NetworkRowChanging As NetworkRowChangeEventHandler

    End Class

End Class
