Option Strict Off
Option Explicit On

Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class CommissionsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FrequencyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFrequency
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Earnings_PeriodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEarnings_Period
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property End_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnd_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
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
        Public ReadOnly Property Paid_MethodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaid_Method
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Commission_ReasonColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCommission_Reason
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Gross_AmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGross_Amount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Original_Gross_AmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOriginal_Gross_Amount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Original_Due_AmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOriginal_Due_Amount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Net_AmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNet_Amount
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As CommissionsRow
            Get
                Return CType(Me.Rows(index),CommissionsRow)
            End Get
        End Property
        
        Public Event CommissionsRowChanging As CommissionsRowChangeEventHandler
        
        Public Event CommissionsRowChanged As CommissionsRowChangeEventHandler
        
        Public Event CommissionsRowDeleting As CommissionsRowChangeEventHandler
        
        Public Event CommissionsRowDeleted As CommissionsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddCommissionsRow(ByVal row As CommissionsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddCommissionsRow( _
                    ByVal ClientRef As String,  _
                    ByVal ProductID As String,  _
                    ByVal ID As String,  _
                    ByVal Provider As String,  _
                    ByVal Basis As String,  _
                    ByVal Process_Splits As Boolean,  _
                    ByVal Due_Date As Date,  _
                    ByVal Due_Amount As Double,  _
                    ByVal Paid_Date As Date,  _
                    ByVal Paid_Amount As Double,  _
                    ByVal Renewal_Regular As Boolean,  _
                    ByVal Frequency As String,  _
                    ByVal Earnings_Period As Integer,  _
                    ByVal End_Date As Date,  _
                    ByVal Description As String,  _
                    ByVal UID As String,  _
                    ByVal Created_Date As Date,  _
                    ByVal Created_By As String,  _
                    ByVal Last_Modified_Date As Date,  _
                    ByVal Last_Modified_By As String,  _
                    ByVal Paid_Method As String,  _
                    ByVal Commission_Reason As String,  _
                    ByVal Gross_Amount As Decimal,  _
                    ByVal Original_Gross_Amount As Decimal,  _
                    ByVal Original_Due_Amount As Decimal,  _
                    ByVal Net_Amount As Decimal) As CommissionsRow
            Dim rowCommissionsRow As CommissionsRow = CType(Me.NewRow,CommissionsRow)
            Dim columnValuesArray() As Object = New Object() {ClientRef, ProductID, ID, Provider, Basis, Process_Splits, Due_Date, Due_Amount, Paid_Date, Paid_Amount, Renewal_Regular, Frequency, Earnings_Period, End_Date, Description, UID, Created_Date, Created_By, Last_Modified_Date, Last_Modified_By, Paid_Method, Commission_Reason, Gross_Amount, Original_Gross_Amount, Original_Due_Amount, Net_Amount}
            rowCommissionsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCommissionsRow)
            Return rowCommissionsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByClientRefProductIDID(ByVal ClientRef As String, ByVal ProductID As String, ByVal ID As String) As CommissionsRow
            Return CType(Me.Rows.Find(New Object() {ClientRef, ProductID, ID}),CommissionsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CommissionsDataTable = CType(MyBase.Clone,CommissionsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CommissionsDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnClientRef = MyBase.Columns("ClientRef")
            Me.columnProductID = MyBase.Columns("ProductID")
            Me.columnID = MyBase.Columns("ID")
            Me.columnProvider = MyBase.Columns("Provider")
            Me.columnBasis = MyBase.Columns("Basis")
            Me.columnProcess_Splits = MyBase.Columns("Process_Splits")
            Me.columnDue_Date = MyBase.Columns("Due_Date")
            Me.columnDue_Amount = MyBase.Columns("Due_Amount")
            Me.columnPaid_Date = MyBase.Columns("Paid_Date")
            Me.columnPaid_Amount = MyBase.Columns("Paid_Amount")
            Me.columnRenewal_Regular = MyBase.Columns("Renewal_Regular")
            Me.columnFrequency = MyBase.Columns("Frequency")
            Me.columnEarnings_Period = MyBase.Columns("Earnings_Period")
            Me.columnEnd_Date = MyBase.Columns("End_Date")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnUID = MyBase.Columns("UID")
            Me.columnCreated_Date = MyBase.Columns("Created_Date")
            Me.columnCreated_By = MyBase.Columns("Created_By")
            Me.columnLast_Modified_Date = MyBase.Columns("Last_Modified_Date")
            Me.columnLast_Modified_By = MyBase.Columns("Last_Modified_By")
            Me.columnPaid_Method = MyBase.Columns("Paid_Method")
            Me.columnCommission_Reason = MyBase.Columns("Commission_Reason")
            Me.columnGross_Amount = MyBase.Columns("Gross_Amount")
            Me.columnOriginal_Gross_Amount = MyBase.Columns("Original_Gross_Amount")
            Me.columnOriginal_Due_Amount = MyBase.Columns("Original_Due_Amount")
            Me.columnNet_Amount = MyBase.Columns("Net_Amount")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnClientRef = New Global.System.Data.DataColumn("ClientRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientRef)
            Me.columnProductID = New Global.System.Data.DataColumn("ProductID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProductID)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnProvider = New Global.System.Data.DataColumn("Provider", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProvider)
            Me.columnBasis = New Global.System.Data.DataColumn("Basis", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBasis)
            Me.columnProcess_Splits = New Global.System.Data.DataColumn("Process_Splits", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProcess_Splits)
            Me.columnDue_Date = New Global.System.Data.DataColumn("Due_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDue_Date)
            Me.columnDue_Amount = New Global.System.Data.DataColumn("Due_Amount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDue_Amount)
            Me.columnPaid_Date = New Global.System.Data.DataColumn("Paid_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaid_Date)
            Me.columnPaid_Amount = New Global.System.Data.DataColumn("Paid_Amount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaid_Amount)
            Me.columnRenewal_Regular = New Global.System.Data.DataColumn("Renewal_Regular", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRenewal_Regular)
            Me.columnFrequency = New Global.System.Data.DataColumn("Frequency", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFrequency)
            Me.columnEarnings_Period = New Global.System.Data.DataColumn("Earnings_Period", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEarnings_Period)
            Me.columnEnd_Date = New Global.System.Data.DataColumn("End_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnd_Date)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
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
            Me.columnPaid_Method = New Global.System.Data.DataColumn("Paid_Method", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaid_Method)
            Me.columnCommission_Reason = New Global.System.Data.DataColumn("Commission_Reason", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCommission_Reason)
            Me.columnGross_Amount = New Global.System.Data.DataColumn("Gross_Amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGross_Amount)
            Me.columnOriginal_Gross_Amount = New Global.System.Data.DataColumn("Original_Gross_Amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOriginal_Gross_Amount)
            Me.columnOriginal_Due_Amount = New Global.System.Data.DataColumn("Original_Due_Amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOriginal_Due_Amount)
            Me.columnNet_Amount = New Global.System.Data.DataColumn("Net_Amount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNet_Amount)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("ClientDataSetKey3", New Global.System.Data.DataColumn() {Me.columnClientRef, Me.columnProductID, Me.columnID}, true))
            Me.columnClientRef.AllowDBNull = false
            Me.columnProductID.AllowDBNull = false
            Me.columnID.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewCommissionsRow() As CommissionsRow
            Return CType(Me.NewRow,CommissionsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CommissionsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CommissionsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.CommissionsRowChangedEvent) Is Nothing) Then
                RaiseEvent CommissionsRowChanged(Me, New CommissionsRowChangeEvent(CType(e.Row,CommissionsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.CommissionsRowChangingEvent) Is Nothing) Then
                RaiseEvent CommissionsRowChanging(Me, New CommissionsRowChangeEvent(CType(e.Row,CommissionsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.CommissionsRowDeletedEvent) Is Nothing) Then
                RaiseEvent CommissionsRowDeleted(Me, New CommissionsRowChangeEvent(CType(e.Row,CommissionsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.CommissionsRowDeletingEvent) Is Nothing) Then
                RaiseEvent CommissionsRowDeleting(Me, New CommissionsRowChangeEvent(CType(e.Row,CommissionsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveCommissionsRow(ByVal row As CommissionsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As ClientDataSet = New ClientDataSet
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "CommissionsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
    Partial Public Class NotesDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnClientRef As Global.System.Data.DataColumn
        
        Private columnUID As Global.System.Data.DataColumn
        
        Private columnCreated_Date As Global.System.Data.DataColumn
        
        Private columnCreated_By As Global.System.Data.DataColumn
        
        Private columnLast_Modified_Date As Global.System.Data.DataColumn
        
        Private columnLast_Modified_By As Global.System.Data.DataColumn
        
        Private columnNoteText As Global.System.Data.DataColumn
        
        Private columnProductID As Global.System.Data.DataColumn
        
        Private columnShowBranchOnly As Global.System.Data.DataColumn
        
        Private columnSalesInfoUID As Global.System.Data.DataColumn
        
        Private columnNotesRef As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Notes"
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
        Public ReadOnly Property NoteTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNoteText
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ProductIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProductID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ShowBranchOnlyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShowBranchOnly
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SalesInfoUIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalesInfoUID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NotesRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotesRef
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As NotesRow
            Get
                Return CType(Me.Rows(index),NotesRow)
            End Get
        End Property
        
        Public Event NotesRowChanging As NotesRowChangeEventHandler
        
        Public Event NotesRowChanged As NotesRowChangeEventHandler
        
        Public Event NotesRowDeleting As NotesRowChangeEventHandler
        
        Public Event NotesRowDeleted As NotesRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddNotesRow(ByVal row As NotesRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddNotesRow(ByVal ClientRef As String, ByVal UID As String, ByVal Created_Date As Date, ByVal Created_By As String, ByVal Last_Modified_Date As Date, ByVal Last_Modified_By As String, ByVal NoteText As String, ByVal ProductID As String, ByVal ShowBranchOnly As String, ByVal SalesInfoUID As String, ByVal NotesRef As String) As NotesRow
            Dim rowNotesRow As NotesRow = CType(Me.NewRow,NotesRow)
            Dim columnValuesArray() As Object = New Object() {ClientRef, UID, Created_Date, Created_By, Last_Modified_Date, Last_Modified_By, NoteText, ProductID, ShowBranchOnly, SalesInfoUID, NotesRef}
            rowNotesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowNotesRow)
            Return rowNotesRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByClientRefUID(ByVal ClientRef As String, ByVal UID As String) As NotesRow
            Return CType(Me.Rows.Find(New Object() {ClientRef, UID}),NotesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As NotesDataTable = CType(MyBase.Clone,NotesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New NotesDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnClientRef = MyBase.Columns("ClientRef")
            Me.columnUID = MyBase.Columns("UID")
            Me.columnCreated_Date = MyBase.Columns("Created_Date")
            Me.columnCreated_By = MyBase.Columns("Created_By")
            Me.columnLast_Modified_Date = MyBase.Columns("Last_Modified_Date")
            Me.columnLast_Modified_By = MyBase.Columns("Last_Modified_By")
            Me.columnNoteText = MyBase.Columns("NoteText")
            Me.columnProductID = MyBase.Columns("ProductID")
            Me.columnShowBranchOnly = MyBase.Columns("ShowBranchOnly")
            Me.columnSalesInfoUID = MyBase.Columns("SalesInfoUID")
            Me.columnNotesRef = MyBase.Columns("NotesRef")
        End Sub
        
    End Class
    
End Class
