Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Runtime.Serialization
Imports System.Xml


Partial Public Class ClientDataSet
    Inherits System.Data.DataSet

    Partial Public Class MTEDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnClientRef = MyBase.Columns("ClientRef")
            Me.columnProductID = MyBase.Columns("ProductID")
            Me.columnUID = MyBase.Columns("UID")
            Me.columnMainID = MyBase.Columns("MainID")
            Me.columnFormType = MyBase.Columns("FormType")
            Me.columnFormName = MyBase.Columns("FormName")
            Me.columnLast_Updated = MyBase.Columns("Last_Updated")
            Me.columnApplicationStatus = MyBase.Columns("ApplicationStatus")
            Me.columnTransmissionStatus = MyBase.Columns("TransmissionStatus")
            Me.columnLenderStatus = MyBase.Columns("LenderStatus")
            Me.columnLast_Modified_Date = MyBase.Columns("Last_Modified_Date")
            Me.columnLast_Modified_By = MyBase.Columns("Last_Modified_By")
            Me.columnCreated_Date = MyBase.Columns("Created_Date")
            Me.columnCreated_By = MyBase.Columns("Created_By")
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnClientRef = New System.Data.DataColumn("ClientRef", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientRef)
            Me.columnProductID = New System.Data.DataColumn("ProductID", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProductID)
            Me.columnUID = New System.Data.DataColumn("UID", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUID)
            Me.columnMainID = New System.Data.DataColumn("MainID", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMainID)
            Me.columnFormType = New System.Data.DataColumn("FormType", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFormType)
            Me.columnFormName = New System.Data.DataColumn("FormName", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFormName)
            Me.columnLast_Updated = New System.Data.DataColumn("Last_Updated", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Updated)
            Me.columnApplicationStatus = New System.Data.DataColumn("ApplicationStatus", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnApplicationStatus)
            Me.columnTransmissionStatus = New System.Data.DataColumn("TransmissionStatus", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransmissionStatus)
            Me.columnLenderStatus = New System.Data.DataColumn("LenderStatus", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLenderStatus)
            Me.columnLast_Modified_Date = New System.Data.DataColumn("Last_Modified_Date", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_Date)
            Me.columnLast_Modified_By = New System.Data.DataColumn("Last_Modified_By", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_By)
            Me.columnCreated_Date = New System.Data.DataColumn("Created_Date", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_Date)
            Me.columnCreated_By = New System.Data.DataColumn("Created_By", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_By)
            Me.Constraints.Add(New System.Data.UniqueConstraint("Constraint1", New System.Data.DataColumn() {Me.columnClientRef, Me.columnProductID, Me.columnUID}, True))
            Me.columnClientRef.AllowDBNull = False
            Me.columnClientRef.MaxLength = 50
            Me.columnProductID.AllowDBNull = False
            Me.columnProductID.MaxLength = 50
            Me.columnUID.AllowDBNull = False
            Me.columnUID.MaxLength = 30
            Me.columnMainID.MaxLength = 100
            Me.columnFormType.MaxLength = 4
            Me.columnFormName.MaxLength = 50
            Me.columnApplicationStatus.MaxLength = 50
            Me.columnTransmissionStatus.MaxLength = 50
            Me.columnLenderStatus.MaxLength = 50
            Me.columnLast_Modified_By.MaxLength = 50
            Me.columnCreated_By.MaxLength = 50
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewMTERow() As MTERow
            Return CType(Me.NewRow, MTERow)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New MTERow(builder)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(MTERow)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If Not (Me.MTERowChangedEvent Is Nothing) Then
                RaiseEvent MTERowChanged(Me, New MTERowChangeEvent(CType(e.Row, MTERow), e.Action))
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If Not (Me.MTERowChangingEvent Is Nothing) Then
                RaiseEvent MTERowChanging(Me, New MTERowChangeEvent(CType(e.Row, MTERow), e.Action))
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If Not (Me.MTERowDeletedEvent Is Nothing) Then
                RaiseEvent MTERowDeleted(Me, New MTERowChangeEvent(CType(e.Row, MTERow), e.Action))
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If Not (Me.MTERowDeletingEvent Is Nothing) Then
                RaiseEvent MTERowDeleting(Me, New MTERowChangeEvent(CType(e.Row, MTERow), e.Action))
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveMTERow(ByVal row As MTERow)
            Me.Rows.Remove(row)
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
            Dim ds As ClientDataSet = New ClientDataSet()
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "MTEDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Try
                    Dim schema As System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current, System.Xml.Schema.XmlSchema)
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
    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <System.Serializable(), System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class ProductStatusHistoryDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        Private columnUID As System.Data.DataColumn

        Private columnStatus As System.Data.DataColumn

        Private columnStatusDateChanged As System.Data.DataColumn

        Private columnAdvisor As System.Data.DataColumn

        Private columnAdmin1 As System.Data.DataColumn

        Private columnLast_Modified_By As System.Data.DataColumn

        Private columnLast_Modified_Date As System.Data.DataColumn

        Private columnCreated_By As System.Data.DataColumn

        Private columnCreated_Date As System.Data.DataColumn

        Private columnAdmin2 As System.Data.DataColumn

        Private columnClientRef As System.Data.DataColumn

        Private columnProductId As System.Data.DataColumn

        Private columnTaskID As System.Data.DataColumn

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "ProductStatusHistory"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As System.Data.DataTable)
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

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property UIDColumn() As System.Data.DataColumn
            Get
                Return Me.columnUID
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property StatusColumn() As System.Data.DataColumn
            Get
                Return Me.columnStatus
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property StatusDateChangedColumn() As System.Data.DataColumn
            Get
                Return Me.columnStatusDateChanged
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property AdvisorColumn() As System.Data.DataColumn
            Get
                Return Me.columnAdvisor
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Admin1Column() As System.Data.DataColumn
            Get
                Return Me.columnAdmin1
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Last_Modified_ByColumn() As System.Data.DataColumn
            Get
                Return Me.columnLast_Modified_By
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Last_Modified_DateColumn() As System.Data.DataColumn
            Get
                Return Me.columnLast_Modified_Date
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Created_ByColumn() As System.Data.DataColumn
            Get
                Return Me.columnCreated_By
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Created_DateColumn() As System.Data.DataColumn
            Get
                Return Me.columnCreated_Date
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Admin2Column() As System.Data.DataColumn
            Get
                Return Me.columnAdmin2
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ClientRefColumn() As System.Data.DataColumn
            Get
                Return Me.columnClientRef
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ProductIdColumn() As System.Data.DataColumn
            Get
                Return Me.columnProductId
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property TaskIDColumn() As System.Data.DataColumn
            Get
                Return Me.columnTaskID
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As ProductStatusHistoryRow
            Get
                Return CType(Me.Rows(index), ProductStatusHistoryRow)
            End Get
        End Property

        Public Event ProductStatusHistoryRowChanging As ProductStatusHistoryRowChangeEventHandler

        Public Event ProductStatusHistoryRowChanged As ProductStatusHistoryRowChangeEventHandler

        Public Event ProductStatusHistoryRowDeleting As ProductStatusHistoryRowChangeEventHandler

        Public Event ProductStatusHistoryRowDeleted As ProductStatusHistoryRowChangeEventHandler

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddProductStatusHistoryRow(ByVal row As ProductStatusHistoryRow)
            Me.Rows.Add(row)
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddProductStatusHistoryRow(ByVal UID As String, ByVal Status As String, ByVal StatusDateChanged As Date, ByVal Advisor As String, ByVal Admin1 As String, ByVal Last_Modified_By As String, ByVal Last_Modified_Date As Date, ByVal Created_By As String, ByVal Created_Date As Date, ByVal Admin2 As String, ByVal ClientRef As String, ByVal ProductId As String, ByVal TaskID As String) As ProductStatusHistoryRow
            Dim rowProductStatusHistoryRow As ProductStatusHistoryRow = CType(Me.NewRow, ProductStatusHistoryRow)
            rowProductStatusHistoryRow.ItemArray = New Object() {UID, Status, StatusDateChanged, Advisor, Admin1, Last_Modified_By, Last_Modified_Date, Created_By, Created_Date, Admin2, ClientRef, ProductId, TaskID}
            Me.Rows.Add(rowProductStatusHistoryRow)
            Return rowProductStatusHistoryRow
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function FindByClientRefUID(ByVal ClientRef As String, ByVal UID As String) As ProductStatusHistoryRow
            Return CType(Me.Rows.Find(New Object() {ClientRef, UID}), ProductStatusHistoryRow)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As ProductStatusHistoryDataTable = CType(MyBase.Clone, ProductStatusHistoryDataTable)
            cln.InitVars()
            Return cln
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New ProductStatusHistoryDataTable
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnUID = MyBase.Columns("UID")
            Me.columnStatus = MyBase.Columns("Status")
            Me.columnStatusDateChanged = MyBase.Columns("StatusDateChanged")
            Me.columnAdvisor = MyBase.Columns("Advisor")
            Me.columnAdmin1 = MyBase.Columns("Admin1")
            Me.columnLast_Modified_By = MyBase.Columns("Last_Modified_By")
            Me.columnLast_Modified_Date = MyBase.Columns("Last_Modified_Date")
            Me.columnCreated_By = MyBase.Columns("Created_By")
            Me.columnCreated_Date = MyBase.Columns("Created_Date")
            Me.columnAdmin2 = MyBase.Columns("Admin2")
            Me.columnClientRef = MyBase.Columns("ClientRef")
            Me.columnProductId = MyBase.Columns("ProductId")
            Me.columnTaskID = MyBase.Columns("TaskID")
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnUID = New System.Data.DataColumn("UID", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUID)
            Me.columnStatus = New System.Data.DataColumn("Status", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatus)
            Me.columnStatusDateChanged = New System.Data.DataColumn("StatusDateChanged", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatusDateChanged)
            Me.columnAdvisor = New System.Data.DataColumn("Advisor", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdvisor)
            Me.columnAdmin1 = New System.Data.DataColumn("Admin1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdmin1)
            Me.columnLast_Modified_By = New System.Data.DataColumn("Last_Modified_By", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_By)
            Me.columnLast_Modified_Date = New System.Data.DataColumn("Last_Modified_Date", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_Date)
            Me.columnCreated_By = New System.Data.DataColumn("Created_By", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_By)
            Me.columnCreated_Date = New System.Data.DataColumn("Created_Date", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_Date)
            Me.columnAdmin2 = New System.Data.DataColumn("Admin2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdmin2)
            Me.columnClientRef = New System.Data.DataColumn("ClientRef", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientRef)
            Me.columnProductId = New System.Data.DataColumn("ProductId", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProductId)
            Me.columnTaskID = New System.Data.DataColumn("TaskID", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaskID)
            Me.Constraints.Add(New System.Data.UniqueConstraint("Constraint1", New System.Data.DataColumn() {Me.columnClientRef, Me.columnUID}, True))
            Me.columnUID.AllowDBNull = False
            Me.columnClientRef.AllowDBNull = False
            Me.columnProductId.AllowDBNull = False
            Me.columnTaskID.MaxLength = 50
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewProductStatusHistoryRow() As ProductStatusHistoryRow
            Return CType(Me.NewRow, ProductStatusHistoryRow)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New ProductStatusHistoryRow(builder)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ProductStatusHistoryRow)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ProductStatusHistoryRowChangedEvent) Is Nothing) Then
                RaiseEvent ProductStatusHistoryRowChanged(Me, New ProductStatusHistoryRowChangeEvent(CType(e.Row, ProductStatusHistoryRow), e.Action))
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ProductStatusHistoryRowChangingEvent) Is Nothing) Then
                RaiseEvent ProductStatusHistoryRowChanging(Me, New ProductStatusHistoryRowChangeEvent(CType(e.Row, ProductStatusHistoryRow), e.Action))
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ProductStatusHistoryRowDeletedEvent) Is Nothing) Then
                RaiseEvent ProductStatusHistoryRowDeleted(Me, New ProductStatusHistoryRowChangeEvent(CType(e.Row, ProductStatusHistoryRow), e.Action))
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ProductStatusHistoryRowDeletingEvent) Is Nothing) Then
                RaiseEvent ProductStatusHistoryRowDeleting(Me, New ProductStatusHistoryRowChangeEvent(CType(e.Row, ProductStatusHistoryRow), e.Action))
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveProductStatusHistoryRow(ByVal row As ProductStatusHistoryRow)
            Me.Rows.Remove(row)
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
            Dim ds As ClientDataSet = New ClientDataSet()
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "ProductStatusHistoryDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Try
                    Dim schema As System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current, System.Xml.Schema.XmlSchema)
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
    End Class

End Class
