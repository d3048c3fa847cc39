Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ffPropertyDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnClientRef As Global.System.Data.DataColumn
        
        Private columnUID As Global.System.Data.DataColumn
        
        Private columnLast_Modified_Date As Global.System.Data.DataColumn
        
        Private columnLast_Modified_By As Global.System.Data.DataColumn
        
        Private columnCreated_Date As Global.System.Data.DataColumn
        
        Private columnCreated_By As Global.System.Data.DataColumn
        
        Private columnTenure As Global.System.Data.DataColumn
        
        Private columnLeaseYears As Global.System.Data.DataColumn
        
        Private columnNonStandard As Global.System.Data.DataColumn
        
        Private columnShared_Ownership As Global.System.Data.DataColumn
        
        Private columnShared_Ownership_Percent As Global.System.Data.DataColumn
        
        Private columnShared_Ownership_Body As Global.System.Data.DataColumn
        
        Private columnShared_Ownership_Rent As Global.System.Data.DataColumn
        
        Private columnShared_Ownership_Improve As Global.System.Data.DataColumn
        
        Private columnOnly_Property_1 As Global.System.Data.DataColumn
        
        Private columnMain_Residence_1 As Global.System.Data.DataColumn
        
        Private columnOther_Mortgages_1 As Global.System.Data.DataColumn
        
        Private columnClear_Other_Mortgages_1 As Global.System.Data.DataColumn
        
        Private columnAddress_Line1 As Global.System.Data.DataColumn
        
        Private columnAddress_Line2 As Global.System.Data.DataColumn
        
        Private columnAddress_Line3 As Global.System.Data.DataColumn
        
        Private columnAddress_Line4 As Global.System.Data.DataColumn
        
        Private columnAddress_PostCode As Global.System.Data.DataColumn
        
        Private columnNumberOfBedrooms As Global.System.Data.DataColumn
        
        Private columnYearHouseBuilt As Global.System.Data.DataColumn
        
        Private columnProperty_Type As Global.System.Data.DataColumn
        
        Private columnExLocalAuthority As Global.System.Data.DataColumn
        
        Private columnNewBuild As Global.System.Data.DataColumn
        
        Private columnFortyPercentOccupationBTL As Global.System.Data.DataColumn
        
        Private columnMainReasonForBuyingBTL As Global.System.Data.DataColumn
        
        Private columnSalesInfoUID As Global.System.Data.DataColumn
        
        Public Event ffPropertyRowChanging As ffPropertyRowChangeEventHandler
        
        Public Event ffPropertyRowChanged As ffPropertyRowChangeEventHandler
        
        Public Event ffPropertyRowDeleting As ffPropertyRowChangeEventHandler
        
        Public Event ffPropertyRowDeleted As ffPropertyRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnClientRef = New Global.System.Data.DataColumn("ClientRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientRef)
            Me.columnUID = New Global.System.Data.DataColumn("UID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUID)
            Me.columnLast_Modified_Date = New Global.System.Data.DataColumn("Last_Modified_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_Date)
            Me.columnLast_Modified_By = New Global.System.Data.DataColumn("Last_Modified_By", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_By)
            Me.columnCreated_Date = New Global.System.Data.DataColumn("Created_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_Date)
            Me.columnCreated_By = New Global.System.Data.DataColumn("Created_By", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_By)
            Me.columnTenure = New Global.System.Data.DataColumn("Tenure", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTenure)
            Me.columnLeaseYears = New Global.System.Data.DataColumn("LeaseYears", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLeaseYears)
            Me.columnNonStandard = New Global.System.Data.DataColumn("NonStandard", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNonStandard)
            Me.columnShared_Ownership = New Global.System.Data.DataColumn("Shared_Ownership", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShared_Ownership)
            Me.columnShared_Ownership_Percent = New Global.System.Data.DataColumn("Shared_Ownership_Percent", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShared_Ownership_Percent)
            Me.columnShared_Ownership_Body = New Global.System.Data.DataColumn("Shared_Ownership_Body", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShared_Ownership_Body)
            Me.columnShared_Ownership_Rent = New Global.System.Data.DataColumn("Shared_Ownership_Rent", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShared_Ownership_Rent)
            Me.columnShared_Ownership_Improve = New Global.System.Data.DataColumn("Shared_Ownership_Improve", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShared_Ownership_Improve)
            Me.columnOnly_Property_1 = New Global.System.Data.DataColumn("Only_Property_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOnly_Property_1)
            Me.columnMain_Residence_1 = New Global.System.Data.DataColumn("Main_Residence_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMain_Residence_1)
            Me.columnOther_Mortgages_1 = New Global.System.Data.DataColumn("Other_Mortgages_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOther_Mortgages_1)
            Me.columnClear_Other_Mortgages_1 = New Global.System.Data.DataColumn("Clear_Other_Mortgages_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClear_Other_Mortgages_1)
            Me.columnAddress_Line1 = New Global.System.Data.DataColumn("Address_Line1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress_Line1)
            Me.columnAddress_Line2 = New Global.System.Data.DataColumn("Address_Line2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress_Line2)
            Me.columnAddress_Line3 = New Global.System.Data.DataColumn("Address_Line3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress_Line3)
            Me.columnAddress_Line4 = New Global.System.Data.DataColumn("Address_Line4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress_Line4)
            Me.columnAddress_PostCode = New Global.System.Data.DataColumn("Address_PostCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress_PostCode)
            Me.columnNumberOfBedrooms = New Global.System.Data.DataColumn("NumberOfBedrooms", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumberOfBedrooms)
            Me.columnYearHouseBuilt = New Global.System.Data.DataColumn("YearHouseBuilt", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnYearHouseBuilt)
            Me.columnProperty_Type = New Global.System.Data.DataColumn("Property_Type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProperty_Type)
            Me.columnExLocalAuthority = New Global.System.Data.DataColumn("ExLocalAuthority", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExLocalAuthority)
            Me.columnNewBuild = New Global.System.Data.DataColumn("NewBuild", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNewBuild)
            Me.columnFortyPercentOccupationBTL = New Global.System.Data.DataColumn("FortyPercentOccupationBTL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFortyPercentOccupationBTL)
            Me.columnMainReasonForBuyingBTL = New Global.System.Data.DataColumn("MainReasonForBuyingBTL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMainReasonForBuyingBTL)
            Me.columnSalesInfoUID = New Global.System.Data.DataColumn("SalesInfoUID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesInfoUID)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("ClientDataSetKey19", New Global.System.Data.DataColumn() {Me.columnClientRef, Me.columnUID}, true))
            Me.columnClientRef.AllowDBNull = false
            Me.columnUID.AllowDBNull = false
            Me.columnAddress_Line1.MaxLength = 50
            Me.columnAddress_Line2.MaxLength = 50
            Me.columnAddress_Line3.MaxLength = 50
            Me.columnAddress_Line4.MaxLength = 50
            Me.columnAddress_PostCode.MaxLength = 10
            Me.columnFortyPercentOccupationBTL.MaxLength = 3
            Me.columnMainReasonForBuyingBTL.MaxLength = 100
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewffPropertyRow() As ffPropertyRow
            Return CType(Me.NewRow,ffPropertyRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ffPropertyRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ffPropertyRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            Call MyBase.OnRowChanged(e)
            If (Not (Me.ffPropertyRowChangedEvent) Is Nothing) Then
                RaiseEvent ffPropertyRowChanged(Me, New ffPropertyRowChangeEvent(CType(e.Row,ffPropertyRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            Call MyBase.OnRowChanging(e)
            If (Not (Me.ffPropertyRowChangingEvent) Is Nothing) Then
                RaiseEvent ffPropertyRowChanging(Me, New ffPropertyRowChangeEvent(CType(e.Row,ffPropertyRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            Call MyBase.OnRowDeleted(e)
            If (Not (Me.ffPropertyRowDeletedEvent) Is Nothing) Then
                RaiseEvent ffPropertyRowDeleted(Me, New ffPropertyRowChangeEvent(CType(e.Row,ffPropertyRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            Call MyBase.OnRowDeleting(e)
            If (Not (Me.ffPropertyRowDeletingEvent) Is Nothing) Then
                RaiseEvent ffPropertyRowDeleting(Me, New ffPropertyRowChangeEvent(CType(e.Row,ffPropertyRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveffPropertyRow(ByVal row As ffPropertyRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As ClientDataSet = New ClientDataSet()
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
            attribute2.FixedValue = "ffPropertyDataTable"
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
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ffInsuranceDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnClientRef As Global.System.Data.DataColumn
        
        Private columnUID As Global.System.Data.DataColumn
        
        Private columnLast_Modified_Date As Global.System.Data.DataColumn
        
        Private columnLast_Modified_By As Global.System.Data.DataColumn
        
        Private columnCreated_Date As Global.System.Data.DataColumn
        
        Private columnCreated_By As Global.System.Data.DataColumn
        
        Private columnFieldName As Global.System.Data.DataColumn
        
        Private columnFieldValue As Global.System.Data.DataColumn
        
        Private columnSalesInfoUID As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ffInsurance"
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
        Public ReadOnly Property UIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUID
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
        Public ReadOnly Property FieldNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFieldName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FieldValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFieldValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SalesInfoUIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalesInfoUID
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As ffInsuranceRow
            Get
                Return CType(Me.Rows(index),ffInsuranceRow)
            End Get
        End Property
        
        Public Event ffInsuranceRowChanging As ffInsuranceRowChangeEventHandler
        
        Public Event ffInsuranceRowChanged As ffInsuranceRowChangeEventHandler
        
        Public Event ffInsuranceRowDeleting As ffInsuranceRowChangeEventHandler
        
        Public Event ffInsuranceRowDeleted As ffInsuranceRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddffInsuranceRow(ByVal row As ffInsuranceRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddffInsuranceRow(ByVal ClientRef As String, ByVal UID As String, ByVal Last_Modified_Date As Date, ByVal Last_Modified_By As String, ByVal Created_Date As Date, ByVal Created_By As String, ByVal FieldName As String, ByVal FieldValue As String, ByVal SalesInfoUID As String) As ffInsuranceRow
            Dim rowffInsuranceRow As ffInsuranceRow = CType(Me.NewRow,ffInsuranceRow)
            Dim columnValuesArray() As Object = New Object() {ClientRef, UID, Last_Modified_Date, Last_Modified_By, Created_Date, Created_By, FieldName, FieldValue, SalesInfoUID}
            rowffInsuranceRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowffInsuranceRow)
            Return rowffInsuranceRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByClientRefUID(ByVal ClientRef As String, ByVal UID As String) As ffInsuranceRow
            Return CType(Me.Rows.Find(New Object() {ClientRef, UID}),ffInsuranceRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ffInsuranceDataTable = CType(MyBase.Clone,ffInsuranceDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ffInsuranceDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnClientRef = MyBase.Columns("ClientRef")
            Me.columnUID = MyBase.Columns("UID")
            Me.columnLast_Modified_Date = MyBase.Columns("Last_Modified_Date")
            Me.columnLast_Modified_By = MyBase.Columns("Last_Modified_By")
            Me.columnCreated_Date = MyBase.Columns("Created_Date")
            Me.columnCreated_By = MyBase.Columns("Created_By")
            Me.columnFieldName = MyBase.Columns("FieldName")
            Me.columnFieldValue = MyBase.Columns("FieldValue")
            Me.columnSalesInfoUID = MyBase.Columns("SalesInfoUID")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnClientRef = New Global.System.Data.DataColumn("ClientRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientRef)
            Me.columnUID = New Global.System.Data.DataColumn("UID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUID)
            Me.columnLast_Modified_Date = New Global.System.Data.DataColumn("Last_Modified_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_Date)
            Me.columnLast_Modified_By = New Global.System.Data.DataColumn("Last_Modified_By", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_By)
            Me.columnCreated_Date = New Global.System.Data.DataColumn("Created_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_Date)
            Me.columnCreated_By = New Global.System.Data.DataColumn("Created_By", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_By)
            Me.columnFieldName = New Global.System.Data.DataColumn("FieldName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFieldName)
            Me.columnFieldValue = New Global.System.Data.DataColumn("FieldValue", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFieldValue)
            Me.columnSalesInfoUID = New Global.System.Data.DataColumn("SalesInfoUID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesInfoUID)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("ClientDataSetKey20", New Global.System.Data.DataColumn() {Me.columnClientRef, Me.columnUID}, true))
            Me.columnClientRef.AllowDBNull = false
            Me.columnUID.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewffInsuranceRow() As ffInsuranceRow
            Return CType(Me.NewRow,ffInsuranceRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ffInsuranceRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ffInsuranceRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            Call MyBase.OnRowChanged(e)
            If (Not (Me.ffInsuranceRowChangedEvent) Is Nothing) Then
                RaiseEvent ffInsuranceRowChanged(Me, New ffInsuranceRowChangeEvent(CType(e.Row,ffInsuranceRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            Call MyBase.OnRowChanging(e)
            If (Not (Me.ffInsuranceRowChangingEvent) Is Nothing) Then
                RaiseEvent ffInsuranceRowChanging(Me, New ffInsuranceRowChangeEvent(CType(e.Row,ffInsuranceRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            Call MyBase.OnRowDeleted(e)
            If (Not (Me.ffInsuranceRowDeletedEvent) Is Nothing) Then
                RaiseEvent ffInsuranceRowDeleted(Me, New ffInsuranceRowChangeEvent(CType(e.Row,ffInsuranceRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            Call MyBase.OnRowDeleting(e)
            If (Not (Me.ffInsuranceRowDeletingEvent) Is Nothing) Then
                RaiseEvent ffInsuranceRowDeleting(Me, New ffInsuranceRowChangeEvent(CType(e.Row,ffInsuranceRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveffInsuranceRow(ByVal row As ffInsuranceRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As ClientDataSet = New ClientDataSet()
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
            attribute2.FixedValue = "ffInsuranceDataTable"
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
    
End Class
