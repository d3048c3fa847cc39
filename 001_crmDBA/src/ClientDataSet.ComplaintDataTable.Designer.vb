Option Strict Off
Option Explicit On

Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class NotesDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnClientRef = New Global.System.Data.DataColumn("ClientRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientRef)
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
            Me.columnNoteText = New Global.System.Data.DataColumn("NoteText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoteText)
            Me.columnProductID = New Global.System.Data.DataColumn("ProductID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProductID)
            Me.columnShowBranchOnly = New Global.System.Data.DataColumn("ShowBranchOnly", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShowBranchOnly)
            Me.columnSalesInfoUID = New Global.System.Data.DataColumn("SalesInfoUID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesInfoUID)
            Me.columnNotesRef = New Global.System.Data.DataColumn("NotesRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotesRef)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("ClientDataSetKey13", New Global.System.Data.DataColumn() {Me.columnClientRef, Me.columnUID}, true))
            Me.columnClientRef.AllowDBNull = false
            Me.columnUID.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewNotesRow() As NotesRow
            Return CType(Me.NewRow,NotesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New NotesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(NotesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent NotesRowChanged(Me, New NotesRowChangeEvent(CType(e.Row,NotesRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent NotesRowChanging(Me, New NotesRowChangeEvent(CType(e.Row,NotesRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent NotesRowDeleted(Me, New NotesRowChangeEvent(CType(e.Row,NotesRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent NotesRowDeleting(Me, New NotesRowChangeEvent(CType(e.Row,NotesRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveNotesRow(ByVal row As NotesRow)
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
            attribute2.FixedValue = "NotesDataTable"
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
        
        Public Function FindByClientRefNotesRefSalesInfoUIDProductID(ByVal ClientRef As String, ByVal NotesRef As String, ByVal SalesInfoUID As String, ByVal ProductID As String) As NotesRow
            Dim NotesRefClause As String = String.Format(" And NotesRef='{0}'", If(NotesRef, "").Replace("'", "''"))
            If NotesRef Is Nothing OrElse NotesRef.Trim.Length = 0 Then NotesRefClause = " And (NotesRef='' or NotesRef is null)"
            Dim SalesInfoUIDClause As String = String.Format(" And SalesInfoUID='{0}'", If(SalesInfoUID, "").Replace("'", "''"))
            If SalesInfoUID Is Nothing OrElse SalesInfoUID.Trim.Length = 0 Then SalesInfoUIDClause = " And (SalesInfoUID='' or SalesInfoUID is null)"
            Dim ProductIDClause As String = String.Format(" And ProductID='{0}'", If(ProductID, "").Replace("'", "''"))
            If ProductID Is Nothing OrElse ProductID.Trim.Length = 0 Then ProductIDClause = " And (ProductID='' or ProductID is null)"
            Dim nrf() As NotesRow = CType(Me.Select(String.Format("ClientRef='{0}'{1}{2}{3}", If(ClientRef, "").Replace("'", "''"), NotesRefClause, SalesInfoUIDClause, ProductIDClause)), NotesRow())

            If nrf.Length > 0 Then
                Return nrf(0)
            Else
                Return Nothing
            End If
        End Function


        ''' <summary>
        ''' Returns all Notes where varies by sale flag=1
        ''' </summary>
        Public Shared Function NotesRefsWhichVaryBySale() As String()
            Return New String() {"LifeMFacts", "BuildingsUnOc", "BuildingsClaims", "BuildingsRefused", "BuildingsPurposes", _
                "ContentsDisclose", "ContentsOH", "ContentsHR", "ContentsClaims", "ContentsVE", _
                "ConMF", "ConOH", "ConHR", "ConClaim", "CIMFNote1", "CIMFNote2", "PHIMFNote1", _
                "PHIMFNote2", "PHIHNote1", "PHIHNote2", "LifeMFNote1", "LifeMFNote2", "PPIMFNote1", "PPIMFNote2", "PropNonStd", "ASU Note"}
        End Function

        ''' <summary>
        ''' Returns all Notes where varies by sale flag=0
        ''' </summary>
        Public Shared Function NotesRefsWhichDoNotVaryBySale() As String()
            Return New String() {"RelNote1", "RelNote2", "HealthNote1", "HealthNote2", "SmkNote1", "SmkNote2", _
                                    "Occ_More", "Occ_PE1", "Occ_PE2"}
        End Function

        ''' <summary>
        ''' Returns whether a specific Note NotesRef varies by sale
        ''' </summary>
        Public Shared Function NotesRefVariesBySale(ByVal NotesRef As String) As Boolean
            Dim bYes As Boolean = True
            'look at explicitly varies flags first
            If bYes = (Array.IndexOf(NotesRefsWhichVaryBySale, NotesRef) >= 0) Then Return True
            'now look for those which definitely do not vary
            If bYes = (Array.IndexOf(NotesRefsWhichDoNotVaryBySale, NotesRef) >= 0) Then Return False
            DataAccess.ShowError(New Exception(String.Format("NotesRef value '{0}' not recognised. Will assume it does not vary by sale.", NotesRef)), "")
            Return False
        End Function
    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ComplaintDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnClientRef As Global.System.Data.DataColumn
        
        Private columnUID As Global.System.Data.DataColumn
        
        Private columnCreated_Date As Global.System.Data.DataColumn
        
        Private columnCreated_By As Global.System.Data.DataColumn
        
        Private columnLast_Modified_Date As Global.System.Data.DataColumn
        
        Private columnLast_Modified_By As Global.System.Data.DataColumn
        
        Private columnCompliaint_Type As Global.System.Data.DataColumn
        
        Private columnRedress_Paid As Global.System.Data.DataColumn
        
        Private columnStatus As Global.System.Data.DataColumn
        
        Private columnDetails As Global.System.Data.DataColumn
        
        Private columnRefferedToFOS As Global.System.Data.DataColumn
        
        Private columnMade_Date As Global.System.Data.DataColumn
        
        Private columnClosed_Date As Global.System.Data.DataColumn
        
        Private columnUpheld_Date As Global.System.Data.DataColumn
        
        Private columnRedress_Paid_Date As Global.System.Data.DataColumn
        
        Private columnRefer_FOS_Date As Global.System.Data.DataColumn
        
        Private columnCustomer_Type As Global.System.Data.DataColumn
        
        Private columnBusiness_Type As Global.System.Data.DataColumn
        
        Private columnComplaint_Type As Global.System.Data.DataColumn
        
        Private columnComplaintAgainst As Global.System.Data.DataColumn
        
        Private columnDateOfSale As Global.System.Data.DataColumn
        
        Private columnCASStatusAtSale As Global.System.Data.DataColumn
        
        Private columnComplianceOfficer_UserRef As Global.System.Data.DataColumn
        
        Private columnSupervisor As Global.System.Data.DataColumn
        
        Private columnFOSDecisionDate As Global.System.Data.DataColumn
        
        Private columnFOSUpheld As Global.System.Data.DataColumn
        
        Private columnFOSFee As Global.System.Data.DataColumn
        
        Private columnFOSAmountPayOut As Global.System.Data.DataColumn
        
        Private columnThirdPartyReferral As Global.System.Data.DataColumn
        
        Private columnThirdPartyName As Global.System.Data.DataColumn
        
        Private columnThirdPartyPartialOrFullReferral As Global.System.Data.DataColumn
        
        Private columnThirdPartyReferralDate As Global.System.Data.DataColumn
        
        Private columnThirdPartyCompliantantNotifiedDate As Global.System.Data.DataColumn
        
        Private columnPIINotifiedDate As Global.System.Data.DataColumn
        
        Private columnPIIApprovedDate As Global.System.Data.DataColumn
        
        Private columnPaymentOfferedToClient As Global.System.Data.DataColumn
        
        Private columnPaymentSent As Global.System.Data.DataColumn
        
        Private columnReason_Managing As Global.System.Data.DataColumn
        
        Private columnReason_Calls As Global.System.Data.DataColumn
        
        Private columnReason_Lender As Global.System.Data.DataColumn
        
        Private columnReason_Product As Global.System.Data.DataColumn
        
        Private columnReason_Updates As Global.System.Data.DataColumn
        
        Private columnReason_Mislead As Global.System.Data.DataColumn
        
        Private columnReason_Documentation As Global.System.Data.DataColumn
        
        Private columnReason_Delayed As Global.System.Data.DataColumn
        
        Private columnReason_LostDocuments As Global.System.Data.DataColumn
        
        Private columnReason_Behaviour As Global.System.Data.DataColumn
        
        Private columnReason_NoClearReason As Global.System.Data.DataColumn
        
        Private columnComplaintAgainst_UserRef As Global.System.Data.DataColumn
        
        Private columnWithdrawn As Global.System.Data.DataColumn
        
        Private columnFOSReferral As Global.System.Data.DataColumn
        
        Private columnPIINotified As Global.System.Data.DataColumn
        
        Private columnOutCome As Global.System.Data.DataColumn
        
        Private columnDateLetterSent As Global.System.Data.DataColumn
        
        Private columnDateFinalResponseSent As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Complaint"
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
        Public ReadOnly Property Compliaint_TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompliaint_Type
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Redress_PaidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRedress_Paid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DetailsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDetails
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RefferedToFOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRefferedToFOS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Made_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMade_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Closed_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClosed_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Upheld_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUpheld_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Redress_Paid_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRedress_Paid_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Refer_FOS_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRefer_FOS_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Customer_TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer_Type
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Business_TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBusiness_Type
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Complaint_TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComplaint_Type
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ComplaintAgainstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComplaintAgainst
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DateOfSaleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateOfSale
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CASStatusAtSaleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCASStatusAtSale
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ComplianceOfficer_UserRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComplianceOfficer_UserRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SupervisorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSupervisor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FOSDecisionDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFOSDecisionDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FOSUpheldColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFOSUpheld
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FOSFeeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFOSFee
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FOSAmountPayOutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFOSAmountPayOut
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ThirdPartyReferralColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnThirdPartyReferral
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ThirdPartyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnThirdPartyName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ThirdPartyPartialOrFullReferralColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnThirdPartyPartialOrFullReferral
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ThirdPartyReferralDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnThirdPartyReferralDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ThirdPartyCompliantantNotifiedDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnThirdPartyCompliantantNotifiedDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PIINotifiedDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPIINotifiedDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PIIApprovedDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPIIApprovedDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PaymentOfferedToClientColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaymentOfferedToClient
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PaymentSentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaymentSent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Reason_ManagingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReason_Managing
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Reason_CallsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReason_Calls
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Reason_LenderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReason_Lender
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Reason_ProductColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReason_Product
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Reason_UpdatesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReason_Updates
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Reason_MisleadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReason_Mislead
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Reason_DocumentationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReason_Documentation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Reason_DelayedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReason_Delayed
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Reason_LostDocumentsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReason_LostDocuments
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Reason_BehaviourColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReason_Behaviour
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Reason_NoClearReasonColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReason_NoClearReason
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ComplaintAgainst_UserRefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComplaintAgainst_UserRef
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WithdrawnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWithdrawn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FOSReferralColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFOSReferral
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PIINotifiedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPIINotified
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OutComeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOutCome
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DateLetterSentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateLetterSent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DateFinalResponseSentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateFinalResponseSent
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ComplaintRow
            Get
                Return CType(Me.Rows(index),ComplaintRow)
            End Get
        End Property
        
        Public Event ComplaintRowChanging As ComplaintRowChangeEventHandler
        
        Public Event ComplaintRowChanged As ComplaintRowChangeEventHandler
        
        Public Event ComplaintRowDeleting As ComplaintRowChangeEventHandler
        
        Public Event ComplaintRowDeleted As ComplaintRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddComplaintRow(ByVal row As ComplaintRow)
            Me.Rows.Add(row)
        End Sub
        
    End Class
    
End Class
