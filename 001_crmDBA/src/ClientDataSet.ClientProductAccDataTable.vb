' Defines typed tables inside ClientDataSet. ClientProductAccDataTable holds money transactions,
' one row per ClientRef, ProductID and UID, and offers typed add, find, remove and enumeration
' over its rows. InitClass builds the columns and a three-column primary key. InitVars rebinds the
' column fields by name after Clone. The row-event overrides run the base event first and then
' raise a typed event. GetTypedTableSchema builds an XML schema type and adds the dataset schema
' to a schema set unless an identical schema is already there. Client2DataTable builds a table
' named Client2 and exposes each of its columns through a read-only accessor.
Option Strict Off
Option Explicit On

Partial Public Class ClientDataSet
    Inherits System.Data.DataSet
    
    Partial Public Class ClientProductAccDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable
        
        ''' <summary>
        ''' Counts every row in the Rows collection, including rows marked Deleted that remain until
        ''' AcceptChanges. Browsable(False) keeps it out of property grids.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Casts the untyped row to ClientProductAccRow. The cast succeeds because
        ''' NewRowFromBuilder creates every row of this table as that type. An index outside 0 to
        ''' Count - 1 makes the Rows indexer throw.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As ClientProductAccRow
            Get
                Return CType(Me.Rows(index), ClientProductAccRow)
            End Get
        End Property

      ''' <summary>
      ''' The row should come from NewClientProductAccRow on this table. Rows.Add rejects a row that
      ''' already belongs to a table, a row with a null key column, or a row whose key duplicates an
      ''' existing row.
      ''' </summary>
      <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
      Public Overloads Sub AddClientProductAccRow(ByVal row As ClientProductAccRow)
         Me.Rows.Add(row)
      End Sub

      <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
      Public Overloads Function AddClientProductAccRow(ByVal ClientRef As String, ByVal ProductID As String, ByVal UID As String, ByVal Last_Modified_Date As Date, ByVal Last_Modified_By As String, ByVal Created_Date As Date, ByVal Created_By As String, ByVal TransType As String, ByVal CreditAmount As Double, ByVal DebitAmount As Double, ByVal Recieved As Boolean, ByVal PaymentMethod As String, ByVal ChequeNo As String, ByVal Notes As String, ByVal TransactionDate As Date) As ClientProductAccRow
         ' NewRow creates a detached typed row through NewRowFromBuilder. The row has the schema
         ' and column defaults but is not in Rows yet.
         Dim rowClientProductAccRow As ClientProductAccRow = CType(Me.NewRow, ClientProductAccRow)
         ' The array's positions must follow the column order set in InitClass: ClientRef first,
         ' UID third, CreditAmount ninth, TransactionDate fifteenth. If a parameter is moved here
         ' but not in InitClass, the values land in the wrong columns or fail type conversion, for
         ' example a String going into the Double column.
         Dim columnValuesArray() As Object = New Object() {ClientRef, ProductID, UID, Last_Modified_Date, Last_Modified_By, Created_Date, Created_By, TransType, CreditAmount, DebitAmount, Recieved, PaymentMethod, ChequeNo, Notes, TransactionDate}
         ' Setting ItemArray converts each value to its column's type. If a conversion fails, an
         ' exception is thrown before the row is added.
         rowClientProductAccRow.ItemArray = columnValuesArray
         ' Adding checks the unique key. A second row with ClientRef "C1", ProductID "P1" and UID
         ' "U1" throws a ConstraintException and is not added. "C1", "P1", "U2" is accepted.
         Me.Rows.Add(rowClientProductAccRow)
         Return rowClientProductAccRow
      End Function

      <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
      Public Function FindByClientRefProductIDUID(ByVal ClientRef As String, ByVal ProductID As String, ByVal UID As String) As ClientProductAccRow
         ' Rows.Find searches on the primary key that the UniqueConstraint in InitClass sets, so
         ' the values must be in key order: ClientRef, ProductID, UID. It returns Nothing when no
         ' row matches, so callers must test for Nothing before using the result.
         Return CType(Me.Rows.Find(New Object() {ClientRef, ProductID, UID}), ClientProductAccRow)
      End Function

      <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
      Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
         ' Yields untyped DataRow objects straight from Rows, including rows marked Deleted.
         ' Reading current values from a deleted row throws, so callers should check RowState.
         Return Me.Rows.GetEnumerator
      End Function

      <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
      Public Overrides Function Clone() As System.Data.DataTable
         ' The base Clone copies the schema into a table made by CreateInstance, so the cast to
         ' this type holds. The copied columns are new objects, so InitVars must rebind the column
         ' fields. Without it, the fields would still point at the source table's columns.
         Dim cln As ClientProductAccDataTable = CType(MyBase.Clone, ClientProductAccDataTable)
         cln.InitVars()
         Return cln
      End Function

      <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
      Protected Overrides Function CreateInstance() As System.Data.DataTable
         ' The base class calls this when it needs a new empty table of the same kind, for example
         ' in Clone. Returning the typed class keeps clones and copies typed.
         Return New ClientProductAccDataTable
      End Function

      <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
      Friend Sub InitVars()
         Me.columnClientRef = Me.Columns("ClientRef")
         Me.columnProductID = Me.Columns("ProductID")
         Me.columnUID = Me.Columns("UID")
         Me.columnLast_Modified_Date = Me.Columns("Last_Modified_Date")
         Me.columnLast_Modified_By = Me.Columns("Last_Modified_By")
         Me.columnCreated_Date = Me.Columns("Created_Date")
         Me.columnCreated_By = Me.Columns("Created_By")
         Me.columnTransType = Me.Columns("TransType")
         Me.columnCreditAmount = Me.Columns("CreditAmount")
         Me.columnDebitAmount = Me.Columns("DebitAmount")
         Me.columnRecieved = Me.Columns("Recieved")
         Me.columnPaymentMethod = Me.Columns("PaymentMethod")
         Me.columnChequeNo = Me.Columns("ChequeNo")
         Me.columnNotes = Me.Columns("Notes")
         Me.columnTransactionDate = Me.Columns("TransactionDate")
      End Sub

      <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
      Private Sub InitClass()
         ' The order of the Columns.Add calls sets each column's ordinal, and
         ' AddClientProductAccRow's value array depends on those ordinals. Each column's .NET type
         ' decides how values are converted when they are assigned.
         Me.columnClientRef = New System.Data.DataColumn("ClientRef", GetType(System.String), Nothing, System.Data.MappingType.Element)
         Me.Columns.Add(Me.columnClientRef)
         Me.columnProductID = New System.Data.DataColumn("ProductID", GetType(System.String), Nothing, System.Data.MappingType.Element)
         Me.Columns.Add(Me.columnProductID)
         Me.columnUID = New System.Data.DataColumn("UID", GetType(System.String), Nothing, System.Data.MappingType.Element)
         Me.Columns.Add(Me.columnUID)
         Me.columnLast_Modified_Date = New System.Data.DataColumn("Last_Modified_Date", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
         Me.Columns.Add(Me.columnLast_Modified_Date)
         Me.columnLast_Modified_By = New System.Data.DataColumn("Last_Modified_By", GetType(System.String), Nothing, System.Data.MappingType.Element)
         Me.Columns.Add(Me.columnLast_Modified_By)
         Me.columnCreated_Date = New System.Data.DataColumn("Created_Date", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
         Me.Columns.Add(Me.columnCreated_Date)
         Me.columnCreated_By = New System.Data.DataColumn("Created_By", GetType(System.String), Nothing, System.Data.MappingType.Element)
         Me.Columns.Add(Me.columnCreated_By)
         Me.columnTransType = New System.Data.DataColumn("TransType", GetType(System.String), Nothing, System.Data.MappingType.Element)
         Me.Columns.Add(Me.columnTransType)
         Me.columnCreditAmount = New System.Data.DataColumn("CreditAmount", GetType(System.Double), Nothing, System.Data.MappingType.Element)
         Me.Columns.Add(Me.columnCreditAmount)
         Me.columnDebitAmount = New System.Data.DataColumn("DebitAmount", GetType(System.Double), Nothing, System.Data.MappingType.Element)
         Me.Columns.Add(Me.columnDebitAmount)
         Me.columnRecieved = New System.Data.DataColumn("Recieved", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
         Me.Columns.Add(Me.columnRecieved)
         Me.columnPaymentMethod = New System.Data.DataColumn("PaymentMethod", GetType(System.String), Nothing, System.Data.MappingType.Element)
         Me.Columns.Add(Me.columnPaymentMethod)
         Me.columnChequeNo = New System.Data.DataColumn("ChequeNo", GetType(System.String), Nothing, System.Data.MappingType.Element)
         Me.Columns.Add(Me.columnChequeNo)
         Me.columnNotes = New System.Data.DataColumn("Notes", GetType(System.String), Nothing, System.Data.MappingType.Element)
         Me.Columns.Add(Me.columnNotes)
         Me.columnTransactionDate = New System.Data.DataColumn("TransactionDate", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
         Me.Columns.Add(Me.columnTransactionDate)
         ' The final argument True makes this constraint the table's primary key, which is what
         ' makes Rows.Find work. The key is the combination of all three columns, so two rows may
         ' share ClientRef and ProductID as long as their UID differs.
         Me.Constraints.Add(New System.Data.UniqueConstraint("ClientDataSetKey15", New System.Data.DataColumn() {Me.columnClientRef, Me.columnProductID, Me.columnUID}, True))
         ' Only the three key columns reject DBNull. Every other column, including the amounts,
         ' dates and the Boolean, may be left null.
         Me.columnClientRef.AllowDBNull = False
         Me.columnProductID.AllowDBNull = False
         Me.columnUID.AllowDBNull = False
      End Sub

      <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
      Public Function NewClientProductAccRow() As ClientProductAccRow
         ' Returns a detached row that is not counted or found until it is passed to
         ' AddClientProductAccRow.
         Return CType(Me.NewRow, ClientProductAccRow)
      End Function

      <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
      Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
         ' The base class calls this for every new row. Constructing the typed row here is what
         ' lets the casts in Item, Find and the event handlers succeed.
         Return New ClientProductAccRow(builder)
      End Function

      <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
      Protected Overrides Function GetRowType() As System.Type
         ' Reports the typed row class to the base DataTable, which uses it when it builds arrays
         ' of this table's rows.
         Return GetType(ClientProductAccRow)
      End Function

      <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
      Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
         ' The base call comes first, so handlers on the untyped RowChanged event run before the
         ' typed event. The Nothing test skips building the event arguments when no typed handler
         ' is attached.
         MyBase.OnRowChanged(e)
         If (Not (Me.ClientProductAccRowChangedEvent) Is Nothing) Then
            RaiseEvent ClientProductAccRowChanged(Me, New ClientProductAccRowChangeEvent(CType(e.Row, ClientProductAccRow), e.Action))
         End If
      End Sub

      <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
      Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
         ' Raised before a change is committed. An exception thrown from a handler propagates out
         ' of the call that started the change.
         MyBase.OnRowChanging(e)
         If (Not (Me.ClientProductAccRowChangingEvent) Is Nothing) Then
            RaiseEvent ClientProductAccRowChanging(Me, New ClientProductAccRowChangeEvent(CType(e.Row, ClientProductAccRow), e.Action))
         End If
      End Sub

      <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
      Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
         ' By the time this runs, the row's state is Deleted. Handlers can read its values only
         ' through DataRowVersion.Original.
         MyBase.OnRowDeleted(e)
         If (Not (Me.ClientProductAccRowDeletedEvent) Is Nothing) Then
            RaiseEvent ClientProductAccRowDeleted(Me, New ClientProductAccRowChangeEvent(CType(e.Row, ClientProductAccRow), e.Action))
         End If
      End Sub

      <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
      Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
         ' Raised while the row still holds its current values, so handlers can still read them.
         MyBase.OnRowDeleting(e)
         If (Not (Me.ClientProductAccRowDeletingEvent) Is Nothing) Then
            RaiseEvent ClientProductAccRowDeleting(Me, New ClientProductAccRowChangeEvent(CType(e.Row, ClientProductAccRow), e.Action))
         End If
      End Sub

      <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
      Public Sub RemoveClientProductAccRow(ByVal row As ClientProductAccRow)
         ' Rows.Remove takes the row out of the table at once instead of marking it Deleted. No
         ' deletion is left pending for a later update, unlike calling Delete on the row.
         Me.Rows.Remove(row)
      End Sub

      <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
      Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
         ' Builds the complex type that describes this table in XML serialization. Along the way
         ' it makes sure the full ClientDataSet schema is present in xs exactly once.
         Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType
         Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence
         ' A new ClientDataSet is created only to supply its namespace and its serializable
         ' schema.
         Dim ds As ClientDataSet = New ClientDataSet
         Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny
         ' The first wildcard allows zero or more elements from the XML Schema namespace,
         ' unbounded, with lax validation, so inline schema content can precede the data.
         any1.Namespace = "http://www.w3.org/2001/XMLSchema"
         any1.MinOccurs = New Decimal(0)
         any1.MaxOccurs = Decimal.MaxValue
         any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
         sequence.Items.Add(any1)
         Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny
         any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
         ' The diffgram wildcard must occur at least once. Its maximum stays at the default of
         ' one.
         any2.MinOccurs = New Decimal(1)
         any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
         sequence.Items.Add(any2)
         Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute
         attribute1.Name = "namespace"
         ' The fixed attributes record the dataset's namespace and this table's type name.
         attribute1.FixedValue = ds.Namespace
         type.Attributes.Add(attribute1)
         Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute
         attribute2.Name = "tableTypeName"
         attribute2.FixedValue = "ClientProductAccDataTable"
         type.Attributes.Add(attribute2)
         type.Particle = sequence
         Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
         ' When xs already has schemas in the dataset's target namespace, each one is written out
         ' and compared byte for byte with the dataset schema. The aim is to avoid adding a
         ' duplicate.
         If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream
            Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream
            Try
               Dim schema As System.Xml.Schema.XmlSchema = Nothing
               ' The dataset schema is serialized once into s1. s2 is cleared and refilled for
               ' each candidate.
               dsSchema.Write(s1)
               Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
               Do While schemas.MoveNext
                  schema = CType(schemas.Current, System.Xml.Schema.XmlSchema)
                  s2.SetLength(0)
                  schema.Write(s2)
                  ' Comparing lengths first skips the byte loop for schemas that cannot match.
                  ' Only streams of equal length are read.
                  If (s1.Length = s2.Length) Then
                     s1.Position = 0
                     s2.Position = 0

                     ' Advances both streams together until the end of s1 or the first differing
                     ' byte. For two 10-byte streams that differ at the fourth byte, ReadByte
                     ' leaves s1.Position at 4, not 10, so the next schema is tried.
                     Do While ((s1.Position <> s1.Length) _
                                AndAlso (s1.ReadByte = s2.ReadByte))


                     Loop
                     ' Reaching the end of s1 means every byte matched. The type is returned
                     ' without adding the schema again.
                     If (s1.Position = s1.Length) Then
                        Return type
                     End If
                  End If

               Loop
            Finally
               ' The Finally block closes both streams on every exit path, including the early
               ' Return inside the loop.
               If (Not (s1) Is Nothing) Then
                  s1.Close()
               End If
               If (Not (s2) Is Nothing) Then
                  s2.Close()
               End If
            End Try
         End If
         ' Reached when the namespace is absent or no existing schema matched byte for byte, so
         ' the dataset schema is added.
         xs.Add(dsSchema)
         Return type
      End Function
   End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
     Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Partial Public Class Client2DataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' Sets the table name to "Client2" and runs InitClass between BeginInit and EndInit, so
        ''' the column setup is done inside an initialization bracket.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "Client2"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Copies settings from an existing table. CaseSensitive, Locale and Namespace are copied
        ''' only where they differ from that table's DataSet; otherwise this table follows whatever
        ''' dataset it later joins. table.DataSet must not be Nothing, or the comparisons throw.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their string names, so only a change of culture counts as a
            ' difference.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied unconditionally.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        ''' <summary>
        ''' Used during deserialization. The base constructor restores the columns from the
        ''' serialized data, and InitVars then rebinds the column fields to those restored objects.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        ''' <summary>
        ''' Each accessor returns its stored column field rather than looking the column up by name.
        ''' The result is the object bound at construction or deserialization.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ClientRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClientRef
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property UIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Last_Modified_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLast_Modified_Date
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Last_Modified_ByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLast_Modified_By
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Created_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreated_Date
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Created_ByColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreated_By
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property AccountantRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccountantRef
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Income_GuaranteedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIncome_Guaranteed
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Income_RegularColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIncome_Regular
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property seYearsAccountsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseYearsAccounts
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property seYearLastNetColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseYearLastNet
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property seYear2NetColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseYear2Net
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property seYear3NetColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseYear3Net
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Other_IncomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOther_Income
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property TotalIncomePAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalIncomePA
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property TotalNetIncomePerMonthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalNetIncomePerMonth
            End Get
        End Property

        ''' <summary>
        ''' The _2 accessors run parallel to the unsuffixed income accessors, one for one, and each
        ''' returns its own separate column field.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Income_Guaranteed_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnIncome_Guaranteed_2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Income_Regular_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnIncome_Regular_2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property seYearsAccounts_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnseYearsAccounts_2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property seYearLastNet_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnseYearLastNet_2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property seYear2Net_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnseYear2Net_2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property seYear3Net_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnseYear3Net_2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Other_Income_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOther_Income_2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property TotalIncomePA_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalIncomePA_2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property TotalNetIncomePerMonth_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalNetIncomePerMonth_2
            End Get
        End Property

        ''' <summary>
        ''' Each Budget_ accessor returns one column field. Budget_TotalOutgoings is a column like
        ''' the others; nothing in these accessors derives it from the other Budget_ columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Budget_HPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBudget_HP
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Budget_Other_LoanColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBudget_Other_Loan
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Budget_Credit_CardColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBudget_Credit_Card
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Budget_MaintenanceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBudget_Maintenance
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Budget_Utility_BillsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBudget_Utility_Bills
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Budget_Council_TaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBudget_Council_Tax
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Budget_Telephone_MobileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBudget_Telephone_Mobile
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Budget_Food_ClothingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBudget_Food_Clothing
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Budget_Travel_MotorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBudget_Travel_Motor
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Budget_Contributions_PensionsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBudget_Contributions_Pensions
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Budget_Educational_FeesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBudget_Educational_Fees
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Budget_OtherColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBudget_Other
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Budget_TotalOutgoingsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBudget_TotalOutgoings
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Budget_NewMortgageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBudget_NewMortgage
            End Get
        End Property

    End Class

End Class
