Option Strict Off
Option Explicit On

Partial Public Class UserData
    Inherits Global.System.Data.DataSet
    
    Partial Public Class NetworkDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Public Event NetworkRowChanged As NetworkRowChangeEventHandler
        
        Public Event NetworkRowDeleting As NetworkRowChangeEventHandler
        
        Public Event NetworkRowDeleted As NetworkRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddNetworkRow(ByVal row As NetworkRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddNetworkRow(ByVal NetworkRef As String, ByVal Name As String, ByVal Split As Single) As NetworkRow
            Dim rowNetworkRow As NetworkRow = CType(Me.NewRow,NetworkRow)
            Dim columnValuesArray() As Object = New Object() {NetworkRef, Name, Split}
            rowNetworkRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowNetworkRow)
            Return rowNetworkRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByNetworkRef(ByVal NetworkRef As String) As NetworkRow
            Return CType(Me.Rows.Find(New Object() {NetworkRef}),NetworkRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As NetworkDataTable = CType(MyBase.Clone,NetworkDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New NetworkDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnNetworkRef = Me.Columns("NetworkRef")
            Me.columnName = Me.Columns("Name")
            Me.columnSplit = Me.Columns("Split")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnNetworkRef = New Global.System.Data.DataColumn("NetworkRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnNetworkRef)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnName)
            Me.columnSplit = New Global.System.Data.DataColumn("Split", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnSplit)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("UserDataKey2", New Global.System.Data.DataColumn() {Me.columnNetworkRef}, true))
            Me.columnNetworkRef.AllowDBNull = false
            Me.columnNetworkRef.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewNetworkRow() As NetworkRow
            Return CType(Me.NewRow,NetworkRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New NetworkRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(NetworkRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.NetworkRowChangedEvent) Is Nothing) Then
                RaiseEvent NetworkRowChanged(Me, New NetworkRowChangeEvent(CType(e.Row,NetworkRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.NetworkRowChangingEvent) Is Nothing) Then
                RaiseEvent NetworkRowChanging(Me, New NetworkRowChangeEvent(CType(e.Row,NetworkRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.NetworkRowDeletedEvent) Is Nothing) Then
                RaiseEvent NetworkRowDeleted(Me, New NetworkRowChangeEvent(CType(e.Row,NetworkRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.NetworkRowDeletingEvent) Is Nothing) Then
                RaiseEvent NetworkRowDeleting(Me, New NetworkRowChangeEvent(CType(e.Row,NetworkRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveNetworkRow(ByVal row As NetworkRow)
            Me.Rows.Remove(row)
        End Sub
        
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
            attribute2.FixedValue = "NetworkDataTable"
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
    Partial Public Class DocTemplatesDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnDocRef As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnType As Global.System.Data.DataColumn
        
        Private columnType_Description As Global.System.Data.DataColumn
        
        Private columnExt As Global.System.Data.DataColumn
        
        Private columnExpires As Global.System.Data.DataColumn
        
        Private columnAdvert As Global.System.Data.DataColumn
        
        Private columnCompliance As Global.System.Data.DataColumn
        
        Private columnCompliance_signedoffUserRef As Global.System.Data.DataColumn
        
        Private columnCompliance_signedoffDate As Global.System.Data.DataColumn
        
        Private columnUID As Global.System.Data.DataColumn
        
        Private columnCreated_Date As Global.System.Data.DataColumn
        
        Private columnCreated_By As Global.System.Data.DataColumn
        
        Private columnLast_Modified_Date As Global.System.Data.DataColumn
        
        Private columnLast_Modified_By As Global.System.Data.DataColumn
        
        Private columnBranch As Global.System.Data.DataColumn
        
        Private columnCustom_Status As Global.System.Data.DataColumn
        
        Private columnRestrictToUserRef As Global.System.Data.DataColumn
        
        Private columnCompliance_RequestedByUserRef As Global.System.Data.DataColumn
        
        Private columnCompliance_Action_Requested As Global.System.Data.DataColumn
        
        Private columnCompliance_Action_Complete As Global.System.Data.DataColumn
        
        Private columnCompliance_Action As Global.System.Data.DataColumn
        
        Private columnReadOnly As Global.System.Data.DataColumn
        
        Private columnNetwork_Control As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DocTemplates"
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
        Public ReadOnly Property DocRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Type_DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnType_Description
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ExtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ExpiresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpires
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AdvertColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdvert
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ComplianceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompliance
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Compliance_signedoffUserRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompliance_signedoffUserRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Compliance_signedoffDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompliance_signedoffDate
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
        Public ReadOnly Property BranchColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBranch
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Custom_StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustom_Status
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RestrictToUserRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRestrictToUserRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Compliance_RequestedByUserRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompliance_RequestedByUserRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Compliance_Action_RequestedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompliance_Action_Requested
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Compliance_Action_CompleteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompliance_Action_Complete
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Compliance_ActionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompliance_Action
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReadOnlyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReadOnly
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Network_ControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNetwork_Control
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As DocTemplatesRow
            Get
                Return CType(Me.Rows(index),DocTemplatesRow)
            End Get
        End Property
        
        Public Event DocTemplatesRowChanging As DocTemplatesRowChangeEventHandler
        
        Public Event DocTemplatesRowChanged As DocTemplatesRowChangeEventHandler
        
        Public Event DocTemplatesRowDeleting As DocTemplatesRowChangeEventHandler
        
        Public Event DocTemplatesRowDeleted As DocTemplatesRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDocTemplatesRow(ByVal row As DocTemplatesRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDocTemplatesRow(ByVal DocRef As String, ByVal Description As String, ByVal Type As Short, ByVal Type_Description As String, ByVal Ext As String, ByVal Expires As Date, ByVal Advert As Boolean, ByVal Compliance As Boolean, ByVal Compliance_signedoffUserRef As String, ByVal Compliance_signedoffDate As Date, ByVal UID As String, ByVal Created_Date As Date, ByVal Created_By As String, ByVal Last_Modified_Date As Date, ByVal Last_Modified_By As String, ByVal Branch As String, ByVal Custom_Status As String, ByVal RestrictToUserRef As String, ByVal Compliance_RequestedByUserRef As String, ByVal Compliance_Action_Requested As String, ByVal Compliance_Action_Complete As String, ByVal Compliance_Action As String, ByVal _ReadOnly As Boolean, ByVal Network_Control As Boolean) As DocTemplatesRow
            Dim rowDocTemplatesRow As DocTemplatesRow = CType(Me.NewRow,DocTemplatesRow)
            Dim columnValuesArray() As Object = New Object() {DocRef, Description, Type, Type_Description, Ext, Expires, Advert, Compliance, Compliance_signedoffUserRef, Compliance_signedoffDate, UID, Created_Date, Created_By, Last_Modified_Date, Last_Modified_By, Branch, Custom_Status, RestrictToUserRef, Compliance_RequestedByUserRef, Compliance_Action_Requested, Compliance_Action_Complete, Compliance_Action, _ReadOnly, Network_Control}
            rowDocTemplatesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDocTemplatesRow)
            Return rowDocTemplatesRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByDocRef(ByVal DocRef As String) As DocTemplatesRow
            Return CType(Me.Rows.Find(New Object() {DocRef}),DocTemplatesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DocTemplatesDataTable = CType(MyBase.Clone,DocTemplatesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DocTemplatesDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
         Friend Sub InitVars()
            Me.columnDocRef = MyBase.Columns("DocRef")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnType = MyBase.Columns("Type")
            Me.columnType_Description = MyBase.Columns("Type_Description")
            Me.columnExt = MyBase.Columns("Ext")
            Me.columnExpires = MyBase.Columns("Expires")
            Me.columnAdvert = MyBase.Columns("Advert")
            Me.columnCompliance = MyBase.Columns("Compliance")
            Me.columnCompliance_signedoffUserRef = MyBase.Columns("Compliance_signedoffUserRef")
            Me.columnCompliance_signedoffDate = MyBase.Columns("Compliance_signedoffDate")
            Me.columnUID = MyBase.Columns("UID")
            Me.columnCreated_Date = MyBase.Columns("Created_Date")
            Me.columnCreated_By = MyBase.Columns("Created_By")
            Me.columnLast_Modified_Date = MyBase.Columns("Last_Modified_Date")
            Me.columnLast_Modified_By = MyBase.Columns("Last_Modified_By")
            Me.columnBranch = MyBase.Columns("Branch")
            Me.columnCustom_Status = MyBase.Columns("Custom_Status")
            Me.columnRestrictToUserRef = MyBase.Columns("RestrictToUserRef")
            Me.columnCompliance_RequestedByUserRef = MyBase.Columns("Compliance_RequestedByUserRef")
            Me.columnCompliance_Action_Requested = MyBase.Columns("Compliance_Action_Requested")
            Me.columnCompliance_Action_Complete = MyBase.Columns("Compliance_Action_Complete")
            Me.columnCompliance_Action = MyBase.Columns("Compliance_Action")
            Me.columnReadOnly = MyBase.Columns("ReadOnly")
            Me.columnNetwork_Control = MyBase.Columns("Network_Control")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
         Private Sub InitClass()
            Me.columnDocRef = New Global.System.Data.DataColumn("DocRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocRef)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnType = New Global.System.Data.DataColumn("Type", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnType)
            Me.columnType_Description = New Global.System.Data.DataColumn("Type_Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnType_Description)
            Me.columnExt = New Global.System.Data.DataColumn("Ext", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExt)
            Me.columnExpires = New Global.System.Data.DataColumn("Expires", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExpires)
            Me.columnAdvert = New Global.System.Data.DataColumn("Advert", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdvert)
            Me.columnCompliance = New Global.System.Data.DataColumn("Compliance", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompliance)
            Me.columnCompliance_signedoffUserRef = New Global.System.Data.DataColumn("Compliance_signedoffUserRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompliance_signedoffUserRef)
            Me.columnCompliance_signedoffDate = New Global.System.Data.DataColumn("Compliance_signedoffDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompliance_signedoffDate)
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
            Me.columnBranch = New Global.System.Data.DataColumn("Branch", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBranch)
            Me.columnCustom_Status = New Global.System.Data.DataColumn("Custom_Status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustom_Status)
            Me.columnRestrictToUserRef = New Global.System.Data.DataColumn("RestrictToUserRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRestrictToUserRef)
            Me.columnCompliance_RequestedByUserRef = New Global.System.Data.DataColumn("Compliance_RequestedByUserRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompliance_RequestedByUserRef)
            Me.columnCompliance_Action_Requested = New Global.System.Data.DataColumn("Compliance_Action_Requested", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompliance_Action_Requested)
            Me.columnCompliance_Action_Complete = New Global.System.Data.DataColumn("Compliance_Action_Complete", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompliance_Action_Complete)
            Me.columnCompliance_Action = New Global.System.Data.DataColumn("Compliance_Action", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompliance_Action)
            Me.columnReadOnly = New Global.System.Data.DataColumn("ReadOnly", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            Me.columnReadOnly.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "ReadOnlyColumn")
            Me.columnReadOnly.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnReadOnly")
            Me.columnReadOnly.ExtendedProperties.Add("Generator_UserColumnName", "ReadOnly")
            MyBase.Columns.Add(Me.columnReadOnly)
            Me.columnNetwork_Control = New Global.System.Data.DataColumn("Network_Control", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNetwork_Control)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("UserDataKey3", New Global.System.Data.DataColumn() {Me.columnDocRef}, true))
            Me.columnDocRef.AllowDBNull = false
            Me.columnDocRef.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewDocTemplatesRow() As DocTemplatesRow
            Return CType(Me.NewRow,DocTemplatesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DocTemplatesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DocTemplatesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.DocTemplatesRowChangedEvent) Is Nothing) Then
                RaiseEvent DocTemplatesRowChanged(Me, New DocTemplatesRowChangeEvent(CType(e.Row,DocTemplatesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.DocTemplatesRowChangingEvent) Is Nothing) Then
                RaiseEvent DocTemplatesRowChanging(Me, New DocTemplatesRowChangeEvent(CType(e.Row,DocTemplatesRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
