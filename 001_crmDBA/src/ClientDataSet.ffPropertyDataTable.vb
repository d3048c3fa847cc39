' Defines strongly typed tables nested inside ClientDataSet: the end of a commitments table and a
' property table, each keyed by the pair ClientRef and UID. Each table holds one field per column.
' Those fields are set when the columns are first built. InitVars sets them again by name after
' cloning or deserialization, so the typed accessors always point at columns the table really
' owns. Rows enter through typed add helpers that fill values by position and are found by the
' two-value key. The commitments table also passes base row events on as typed events. It also
' publishes an XML schema so serializers can describe the table.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ffCommitmentsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Builds the fifteen commitments columns. The order of the Columns.Add calls fixes each
        ''' column's ordinal, and any ItemArray assignment on this table fills values in exactly
        ''' this order. Reordering these lines would shift every positional value into the wrong
        ''' column.
        ''' </summary>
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
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnClient = New Global.System.Data.DataColumn("Client", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClient)
            Me.columnPayment = New Global.System.Data.DataColumn("Payment", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPayment)
            Me.columnAmount_Outstanding = New Global.System.Data.DataColumn("Amount_Outstanding", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmount_Outstanding)
            Me.columnMonths_remaining = New Global.System.Data.DataColumn("Months_remaining", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMonths_remaining)
            Me.columnCC_Repaid_Each_Month = New Global.System.Data.DataColumn("CC_Repaid_Each_Month", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCC_Repaid_Each_Month)
            Me.columnToBeRepaidWithMortgage = New Global.System.Data.DataColumn("ToBeRepaidWithMortgage", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnToBeRepaidWithMortgage)
            Me.columnCompany = New Global.System.Data.DataColumn("Company", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompany)
            Me.columnToBeRepaidBeforeCompletion = New Global.System.Data.DataColumn("ToBeRepaidBeforeCompletion", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnToBeRepaidBeforeCompletion)
            ' Passing true as the last argument makes ClientRef plus UID the table's primary key,
            ' not just a unique index. That is what lets Rows.Find take two key values. For
            ' example, adding a second row with ClientRef "A" and UID "1" when that pair already
            ' exists raises a ConstraintException.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("ClientDataSetKey18", New Global.System.Data.DataColumn() {Me.columnClientRef, Me.columnUID}, true))
            ' Both key columns reject DBNull, so a row with either key value unset is refused when
            ' it is added to the table, before the uniqueness check can matter.
            Me.columnClientRef.AllowDBNull = false
            Me.columnUID.AllowDBNull = false
        End Sub
        
        ''' <summary>
        ''' NewRow goes through NewRowFromBuilder below, which is why the cast to the typed row
        ''' succeeds. The returned row is detached and takes no part in constraints until it is
        ''' added to Rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewffCommitmentsRow() As ffCommitmentsRow
            Return CType(Me.NewRow,ffCommitmentsRow)
        End Function
        
        ''' <summary>
        ''' The base table calls this whenever it needs a row object. Returning the typed row class
        ''' here is what makes every row in the table castable to ffCommitmentsRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ffCommitmentsRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the base table which row class it holds, which it uses when it must create typed
        ''' row arrays.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ffCommitmentsRow)
        End Function
        
        ''' <summary>
        ''' The base handler runs first, so base listeners see the change before the typed event
        ''' fires. The backing delegate field that Visual Basic creates for the event is tested, so
        ''' no typed event arguments are built when nobody has subscribed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ffCommitmentsRowChangedEvent) Is Nothing) Then
                RaiseEvent ffCommitmentsRowChanged(Me, New ffCommitmentsRowChangeEvent(CType(e.Row,ffCommitmentsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Fires before the change is accepted. An exception thrown by a subscriber propagates out
        ''' of the edit or add that triggered it, and the change is not committed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ffCommitmentsRowChangingEvent) Is Nothing) Then
                RaiseEvent ffCommitmentsRowChanging(Me, New ffCommitmentsRowChangeEvent(CType(e.Row,ffCommitmentsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' After a delete the row's state is Deleted, so subscribers reading its current values get
        ''' a DeletedRowInaccessibleException. Only original values remain readable here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ffCommitmentsRowDeletedEvent) Is Nothing) Then
                RaiseEvent ffCommitmentsRowDeleted(Me, New ffCommitmentsRowChangeEvent(CType(e.Row,ffCommitmentsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised while the row is still readable, which makes this the last point where a
        ''' subscriber can inspect its current values before deletion.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ffCommitmentsRowDeletingEvent) Is Nothing) Then
                RaiseEvent ffCommitmentsRowDeleting(Me, New ffCommitmentsRowChangeEvent(CType(e.Row,ffCommitmentsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Rows.Remove drops the row from the collection at once, unlike Delete, which only marks
        ''' it. So no deletion is left pending for later change tracking or a data adapter update.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveffCommitmentsRow(ByVal row As ffCommitmentsRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' XML serialization calls this through an XmlSchemaProvider attribute naming this method.
        ''' It describes the table as a sequence of an optional inline XSD followed by a diffgram.
        ''' It also makes sure the whole dataset schema is present in the supplied schema set
        ''' exactly once.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A throwaway ClientDataSet is built only to read its Namespace and its serializable
            ' schema. It holds no data.
            Dim ds As ClientDataSet = New ClientDataSet()
            ' The first wildcard accepts zero or any number of elements from the XSD namespace,
            ' that is, an optional inline schema, and validates them laxly.
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            ' MinOccurs is 1 and MaxOccurs keeps its default of 1, so exactly one diffgram element
            ' must follow the optional schema.
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            ' Fixed attributes carry the dataset namespace and the table's type name, so a reader
            ' of the schema can tell which typed table the element maps to.
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "ffCommitmentsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' The dataset schema is added only if the set holds no schema with identical
            ' serialized bytes. This keeps the same schema from being registered twice when
            ' several typed tables are described into one set.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' The candidate schema is written once into s1. Each existing schema under the
                    ' same target namespace is then written into s2 for comparison.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' SetLength(0) reuses one buffer for every candidate instead of allocating
                        ' a new stream per schema.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Streams of different lengths cannot be identical, so the byte loop runs
                        ' only when the lengths match. Both positions are rewound because the
                        ' writes left them at the end.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Advances both streams one byte at a time while the bytes agree. It
                            ' stops at the first differing byte or when s1 runs out.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' When the loop consumed all of s1, the stored schema is treated as
                            ' identical and the type is returned without adding anything to the
                            ' set.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' Closing both memory streams in Finally runs on the early return as well as
                    ' on normal exit and on exceptions.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when the namespace was absent or no stored schema matched byte for byte, so
            ' the dataset schema is added here.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class ffPropertyDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Sets the table name before building columns. The column setup runs between BeginInit and
        ''' EndInit, so initialization is deferred and applied once when EndInit completes.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ffProperty"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies table-level settings from an existing table without creating any columns.
        ''' CaseSensitive, Locale and Namespace are copied only when they differ from the source's
        ''' DataSet. Otherwise they are left alone, so the new table picks up the DataSet values
        ''' once it joins one. The source table must belong to a DataSet, because table.DataSet is
        ''' read without a null check.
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
        ''' The base constructor restores columns and rows from the serialized data. InitVars then
        ''' binds the column fields to those restored columns by name. Without that call, every
        ''' column accessor would return Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Each column accessor returns the cached field as it is. The value is Nothing until
        ''' column setup or InitVars has run, and after InitVars it is Nothing for any name the
        ''' Columns collection lacks.
        ''' </summary>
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
        Public ReadOnly Property TenureColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTenure
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LeaseYearsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLeaseYears
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NonStandardColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNonStandard
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Shared_OwnershipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShared_Ownership
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Shared_Ownership_PercentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShared_Ownership_Percent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Shared_Ownership_BodyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShared_Ownership_Body
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Shared_Ownership_RentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShared_Ownership_Rent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Shared_Ownership_ImproveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShared_Ownership_Improve
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Only_Property_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOnly_Property_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Main_Residence_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMain_Residence_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Other_Mortgages_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOther_Mortgages_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Clear_Other_Mortgages_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnClear_Other_Mortgages_1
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
        Public ReadOnly Property Address_PostCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress_PostCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NumberOfBedroomsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumberOfBedrooms
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property YearHouseBuiltColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnYearHouseBuilt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Property_TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProperty_Type
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ExLocalAuthorityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExLocalAuthority
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NewBuildColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNewBuild
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FortyPercentOccupationBTLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFortyPercentOccupationBTL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MainReasonForBuyingBTLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMainReasonForBuyingBTL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SalesInfoUIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalesInfoUID
            End Get
        End Property
        
        ''' <summary>
        ''' Hidden from designer property grids by Browsable(False). It always equals Rows.Count,
        ''' including rows whose state is Deleted but which are not yet removed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Default property, so table(0) yields the first row already cast to ffPropertyRow. An
        ''' index outside 0 to Count minus 1 fails inside Rows with IndexOutOfRangeException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As ffPropertyRow
            Get
                Return CType(Me.Rows(index),ffPropertyRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Adds a row that was already built. The row must be detached and belong to this table,
        ''' since Rows.Add rejects a row that already belongs to a table. Key and null rules are
        ''' checked at this point.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddffPropertyRow(ByVal row As ffPropertyRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Creates a row from 31 values and adds it in one call. Integer and Date parameters are
        ''' value types, so they cannot carry Nothing. For example, an unknown LeaseYears passed as
        ''' 0 is stored as 0, not as a missing value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddffPropertyRow( _
                    ByVal ClientRef As String,  _
                    ByVal UID As String,  _
                    ByVal Last_Modified_Date As Date,  _
                    ByVal Last_Modified_By As String,  _
                    ByVal Created_Date As Date,  _
                    ByVal Created_By As String,  _
                    ByVal Tenure As String,  _
                    ByVal LeaseYears As Integer,  _
                    ByVal NonStandard As String,  _
                    ByVal Shared_Ownership As String,  _
                    ByVal Shared_Ownership_Percent As Integer,  _
                    ByVal Shared_Ownership_Body As String,  _
                    ByVal Shared_Ownership_Rent As Integer,  _
                    ByVal Shared_Ownership_Improve As String,  _
                    ByVal Only_Property_1 As String,  _
                    ByVal Main_Residence_1 As String,  _
                    ByVal Other_Mortgages_1 As String,  _
                    ByVal Clear_Other_Mortgages_1 As String,  _
                    ByVal Address_Line1 As String,  _
                    ByVal Address_Line2 As String,  _
                    ByVal Address_Line3 As String,  _
                    ByVal Address_Line4 As String,  _
                    ByVal Address_PostCode As String,  _
                    ByVal NumberOfBedrooms As Integer,  _
                    ByVal YearHouseBuilt As Integer,  _
                    ByVal Property_Type As String,  _
                    ByVal ExLocalAuthority As String,  _
                    ByVal NewBuild As String,  _
                    ByVal FortyPercentOccupationBTL As String,  _
                    ByVal MainReasonForBuyingBTL As String,  _
                    ByVal SalesInfoUID As String) As ffPropertyRow
            Dim rowffPropertyRow As ffPropertyRow = CType(Me.NewRow,ffPropertyRow)
            ' ItemArray assigns values by column ordinal, so this array's order must match the
            ' order in which the columns were added. Moving a column without changing the array
            ' would place values under the wrong names, or fail when a value does not fit the
            ' column type.
            Dim columnValuesArray() As Object = New Object() {ClientRef, UID, Last_Modified_Date, Last_Modified_By, Created_Date, Created_By, Tenure, LeaseYears, NonStandard, Shared_Ownership, Shared_Ownership_Percent, Shared_Ownership_Body, Shared_Ownership_Rent, Shared_Ownership_Improve, Only_Property_1, Main_Residence_1, Other_Mortgages_1, Clear_Other_Mortgages_1, Address_Line1, Address_Line2, Address_Line3, Address_Line4, Address_PostCode, NumberOfBedrooms, YearHouseBuilt, Property_Type, ExLocalAuthority, NewBuild, FortyPercentOccupationBTL, MainReasonForBuyingBTL, SalesInfoUID}
            rowffPropertyRow.ItemArray = columnValuesArray
            ' The add is where constraints apply. A duplicate ClientRef and UID pair, or a missing
            ' key value, makes Rows.Add throw, and the row is then not returned.
            Me.Rows.Add(rowffPropertyRow)
            Return rowffPropertyRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByClientRefUID(ByVal ClientRef As String, ByVal UID As String) As ffPropertyRow
            ' Rows.Find takes the key values in primary-key column order, here ClientRef then UID.
            ' It returns Nothing when no row matches, and the cast passes Nothing through. If the
            ' table has no primary key, Find throws MissingPrimaryKeyException.
            Return CType(Me.Rows.Find(New Object() {ClientRef, UID}),ffPropertyRow)
        End Function
        
        ''' <summary>
        ''' Enumerates the Rows collection directly, so For Each yields items typed as Object. A
        ''' caller must cast each item to ffPropertyRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' The base Clone copies schema only, not rows, and gets its new object from
        ''' CreateInstance. InitVars then binds the copy's column fields by name to the columns in
        ''' the copy's own collection, so accessors on the clone do not return the original table's
        ''' columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ffPropertyDataTable = CType(MyBase.Clone, ffPropertyDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' The base class calls this when it needs an empty table of the same type, for example
        ''' during Clone. That is why the result of MyBase.Clone can be cast back to
        ''' ffPropertyDataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ffPropertyDataTable
        End Function
        
        ''' <summary>
        ''' Looks up each column by name rather than by position, so it still works after cloning or
        ''' deserialization has rebuilt the collection. A name that is not present leaves that field
        ''' as Nothing instead of raising an error here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnClientRef = MyBase.Columns("ClientRef")
            Me.columnUID = MyBase.Columns("UID")
            Me.columnLast_Modified_Date = MyBase.Columns("Last_Modified_Date")
            Me.columnLast_Modified_By = MyBase.Columns("Last_Modified_By")
            Me.columnCreated_Date = MyBase.Columns("Created_Date")
            Me.columnCreated_By = MyBase.Columns("Created_By")
            Me.columnTenure = MyBase.Columns("Tenure")
            Me.columnLeaseYears = MyBase.Columns("LeaseYears")
            Me.columnNonStandard = MyBase.Columns("NonStandard")
            Me.columnShared_Ownership = MyBase.Columns("Shared_Ownership")
            Me.columnShared_Ownership_Percent = MyBase.Columns("Shared_Ownership_Percent")
            Me.columnShared_Ownership_Body = MyBase.Columns("Shared_Ownership_Body")
            Me.columnShared_Ownership_Rent = MyBase.Columns("Shared_Ownership_Rent")
            Me.columnShared_Ownership_Improve = MyBase.Columns("Shared_Ownership_Improve")
            Me.columnOnly_Property_1 = MyBase.Columns("Only_Property_1")
            Me.columnMain_Residence_1 = MyBase.Columns("Main_Residence_1")
            Me.columnOther_Mortgages_1 = MyBase.Columns("Other_Mortgages_1")
            Me.columnClear_Other_Mortgages_1 = MyBase.Columns("Clear_Other_Mortgages_1")
            Me.columnAddress_Line1 = MyBase.Columns("Address_Line1")
            Me.columnAddress_Line2 = MyBase.Columns("Address_Line2")
            Me.columnAddress_Line3 = MyBase.Columns("Address_Line3")
            Me.columnAddress_Line4 = MyBase.Columns("Address_Line4")
            Me.columnAddress_PostCode = MyBase.Columns("Address_PostCode")
            Me.columnNumberOfBedrooms = MyBase.Columns("NumberOfBedrooms")
            Me.columnYearHouseBuilt = MyBase.Columns("YearHouseBuilt")
            Me.columnProperty_Type = MyBase.Columns("Property_Type")
            Me.columnExLocalAuthority = MyBase.Columns("ExLocalAuthority")
            Me.columnNewBuild = MyBase.Columns("NewBuild")
            Me.columnFortyPercentOccupationBTL = MyBase.Columns("FortyPercentOccupationBTL")
            Me.columnMainReasonForBuyingBTL = MyBase.Columns("MainReasonForBuyingBTL")
            Me.columnSalesInfoUID = MyBase.Columns("SalesInfoUID")
        End Sub
        
    End Class
    
End Class
