Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ffExistingProductsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ffExistingProductsDataTable = CType(MyBase.Clone,ffExistingProductsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ffExistingProductsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnUID = MyBase.Columns("UID")
            Me.columnClientRef = MyBase.Columns("ClientRef")
            Me.columnSaleID = MyBase.Columns("SaleID")
            Me.columnProductID = MyBase.Columns("ProductID")
            Me.columnLast_Modified_date = MyBase.Columns("Last_Modified_date")
            Me.columnLast_Modified_By = MyBase.Columns("Last_Modified_By")
            Me.columnCreated_Date = MyBase.Columns("Created_Date")
            Me.columnCreated_By = MyBase.Columns("Created_By")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnUID = New Global.System.Data.DataColumn("UID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUID)
            Me.columnClientRef = New Global.System.Data.DataColumn("ClientRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientRef)
            Me.columnSaleID = New Global.System.Data.DataColumn("SaleID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSaleID)
            Me.columnProductID = New Global.System.Data.DataColumn("ProductID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProductID)
            Me.columnLast_Modified_date = New Global.System.Data.DataColumn("Last_Modified_date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_date)
            Me.columnLast_Modified_By = New Global.System.Data.DataColumn("Last_Modified_By", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLast_Modified_By)
            Me.columnCreated_Date = New Global.System.Data.DataColumn("Created_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_Date)
            Me.columnCreated_By = New Global.System.Data.DataColumn("Created_By", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreated_By)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnUID}, true))
            Me.columnUID.AllowDBNull = false
            Me.columnUID.Unique = true
            Me.columnUID.MaxLength = 50
            Me.columnClientRef.AllowDBNull = false
            Me.columnClientRef.MaxLength = 50
            Me.columnSaleID.AllowDBNull = false
            Me.columnSaleID.MaxLength = 50
            Me.columnProductID.AllowDBNull = false
            Me.columnProductID.MaxLength = 50
            Me.columnLast_Modified_By.MaxLength = 50
            Me.columnCreated_By.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewffExistingProductsRow() As ffExistingProductsRow
            Return CType(Me.NewRow,ffExistingProductsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ffExistingProductsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ffExistingProductsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ffExistingProductsRowChanged(Me, New ffExistingProductsRowChangeEvent(CType(e.Row,ffExistingProductsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ffExistingProductsRowChanging(Me, New ffExistingProductsRowChangeEvent(CType(e.Row,ffExistingProductsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ffExistingProductsRowDeleted(Me, New ffExistingProductsRowChangeEvent(CType(e.Row,ffExistingProductsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ffExistingProductsRowDeleting(Me, New ffExistingProductsRowChangeEvent(CType(e.Row,ffExistingProductsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveffExistingProductsRow(ByVal row As ffExistingProductsRow)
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
            attribute2.FixedValue = "ffExistingProductsDataTable"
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
    Public Class ClientAdminRow
        Inherits Global.System.Data.DataRow
        
        Private tableClientAdmin As ClientAdminDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableClientAdmin = CType(Me.Table,ClientAdminDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientRef() As String
            Get
                Return CType(Me(Me.tableClientAdmin.ClientRefColumn),String)
            End Get
            Set
                Me(Me.tableClientAdmin.ClientRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProductID() As String
            Get
                Return CType(Me(Me.tableClientAdmin.ProductIDColumn),String)
            End Get
            Set
                Me(Me.tableClientAdmin.ProductIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As String
            Get
                Return CType(Me(Me.tableClientAdmin.IDColumn),String)
            End Get
            Set
                Me(Me.tableClientAdmin.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                If Me.IsDescriptionNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientAdmin.DescriptionColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientAdmin.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DocRef() As String
            Get
                If Me.IsDocRefNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientAdmin.DocRefColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientAdmin.DocRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Follow_Up_Days() As Short
            Get
                Try 
                    Return CType(Me(Me.tableClientAdmin.Follow_Up_DaysColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Follow_Up_Days' in table 'ClientAdmin' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientAdmin.Follow_Up_DaysColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Status() As String
            Get
                If Me.IsStatusNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientAdmin.StatusColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientAdmin.StatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TaskID() As String
            Get
                If Me.IsTaskIDNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientAdmin.TaskIDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientAdmin.TaskIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GroupName() As String
            Get
                If Me.IsGroupNameNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientAdmin.GroupNameColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientAdmin.GroupNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Compliance() As Boolean
            Get
                If Me.IsComplianceNull Then
                    Return false
                Else
                    Return CType(Me(Me.tableClientAdmin.ComplianceColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tableClientAdmin.ComplianceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProductStatus() As String
            Get
                If Me.IsProductStatusNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientAdmin.ProductStatusColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientAdmin.ProductStatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UID() As String
            Get
                If Me.IsUIDNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientAdmin.UIDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientAdmin.UIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClientAdmin.Last_Modified_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_Date' in table 'ClientAdmin' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientAdmin.Last_Modified_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_By() As String
            Get
                If Me.IsLast_Modified_ByNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientAdmin.Last_Modified_ByColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientAdmin.Last_Modified_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClientAdmin.Created_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_Date' in table 'ClientAdmin' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientAdmin.Created_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_By() As String
            Get
                If Me.IsCreated_ByNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientAdmin.Created_ByColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientAdmin.Created_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableClientAdmin.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescriptionNull()
            Me(Me.tableClientAdmin.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDocRefNull() As Boolean
            Return Me.IsNull(Me.tableClientAdmin.DocRefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDocRefNull()
            Me(Me.tableClientAdmin.DocRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFollow_Up_DaysNull() As Boolean
            Return Me.IsNull(Me.tableClientAdmin.Follow_Up_DaysColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFollow_Up_DaysNull()
            Me(Me.tableClientAdmin.Follow_Up_DaysColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStatusNull() As Boolean
            Return Me.IsNull(Me.tableClientAdmin.StatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStatusNull()
            Me(Me.tableClientAdmin.StatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTaskIDNull() As Boolean
            Return Me.IsNull(Me.tableClientAdmin.TaskIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTaskIDNull()
            Me(Me.tableClientAdmin.TaskIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGroupNameNull() As Boolean
            Return Me.IsNull(Me.tableClientAdmin.GroupNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGroupNameNull()
            Me(Me.tableClientAdmin.GroupNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsComplianceNull() As Boolean
            Return Me.IsNull(Me.tableClientAdmin.ComplianceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetComplianceNull()
            Me(Me.tableClientAdmin.ComplianceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProductStatusNull() As Boolean
            Return Me.IsNull(Me.tableClientAdmin.ProductStatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProductStatusNull()
            Me(Me.tableClientAdmin.ProductStatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUIDNull() As Boolean
            Return Me.IsNull(Me.tableClientAdmin.UIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUIDNull()
            Me(Me.tableClientAdmin.UIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_DateNull() As Boolean
            Return Me.IsNull(Me.tableClientAdmin.Last_Modified_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_DateNull()
            Me(Me.tableClientAdmin.Last_Modified_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_ByNull() As Boolean
            Return Me.IsNull(Me.tableClientAdmin.Last_Modified_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_ByNull()
            Me(Me.tableClientAdmin.Last_Modified_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_DateNull() As Boolean
            Return Me.IsNull(Me.tableClientAdmin.Created_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_DateNull()
            Me(Me.tableClientAdmin.Created_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_ByNull() As Boolean
            Return Me.IsNull(Me.tableClientAdmin.Created_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_ByNull()
            Me(Me.tableClientAdmin.Created_ByColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class DocumentsRow
        Inherits Global.System.Data.DataRow
        
        Private tableDocuments As DocumentsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDocuments = CType(Me.Table,DocumentsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientRef() As String
            Get
                Return CType(Me(Me.tableDocuments.ClientRefColumn),String)
            End Get
            Set
                Me(Me.tableDocuments.ClientRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DocRef() As String
            Get
                Return CType(Me(Me.tableDocuments.DocRefColumn),String)
            End Get
            Set
                Me(Me.tableDocuments.DocRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProductID() As String
            Get
                If Me.IsProductIDNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableDocuments.ProductIDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableDocuments.ProductIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TaskID() As String
            Get
                If Me.IsTaskIDNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableDocuments.TaskIDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableDocuments.TaskIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Type() As Short
            Get
                Try 
                    Return CType(Me(Me.tableDocuments.TypeColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Type' in table 'Documents' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocuments.TypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Type_Description() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocuments.Type_DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Type_Description' in table 'Documents' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocuments.Type_DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocuments.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'Documents' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocuments.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDocuments.Created_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_Date' in table 'Documents' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocuments.Created_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocuments.Created_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_By' in table 'Documents' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocuments.Created_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ext() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocuments.extColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ext' in table 'Documents' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocuments.extColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UID() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocuments.UIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UID' in table 'Documents' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocuments.UIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDocuments.Last_Modified_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_Date' in table 'Documents' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocuments.Last_Modified_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableDocuments.Last_Modified_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_By' in table 'Documents' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDocuments.Last_Modified_ByColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
