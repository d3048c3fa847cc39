Option Strict Off
Option Explicit On

Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ComplaintDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddComplaintRow(ByVal ClientRef As String, ByVal UID As String, ByVal Created_Date As Date, ByVal Created_By As String, ByVal Last_Modified_Date As Date, ByVal Last_Modified_By As String, ByVal Compliaint_Type As String, ByVal Redress_Paid As Double, ByVal Status As String, ByVal Details As String, ByVal RefferedToFOS As Boolean, ByVal Made_Date As Date, ByVal Closed_Date As Date, ByVal Upheld_Date As Date, ByVal Redress_Paid_Date As Date, ByVal Refer_FOS_Date As Date, ByVal Customer_Type As String, ByVal Business_Type As String, ByVal Complaint_Type As String, ByVal ComplaintAgainst As String, ByVal DateOfSale As Date, ByVal CASStatusAtSale As String, ByVal ComplianceOfficer_UserRef As String, ByVal Supervisor As String, ByVal FOSDecisionDate As Date, ByVal FOSUpheld As Boolean, ByVal FOSFee As Double, ByVal FOSAmountPayOut As Double, ByVal ThirdPartyReferral As Boolean, ByVal ThirdPartyName As String, ByVal ThirdPartyPartialOrFullReferral As String, ByVal ThirdPartyReferralDate As Date, ByVal ThirdPartyCompliantantNotifiedDate As Date, ByVal PIINotifiedDate As Date, ByVal PIIApprovedDate As Date, ByVal PaymentOfferedToClient As Boolean, ByVal PaymentSent As Boolean, ByVal Reason_Managing As Boolean, ByVal Reason_Calls As Boolean, ByVal Reason_Lender As Boolean, ByVal Reason_Product As Boolean, ByVal Reason_Updates As Boolean, ByVal Reason_Mislead As Boolean, ByVal Reason_Documentation As Boolean, ByVal Reason_Delayed As Boolean, ByVal Reason_LostDocuments As Boolean, ByVal Reason_Behaviour As Boolean, ByVal Reason_NoClearReason As Boolean, _
                    ByVal ComplaintAgainst_UserRef As String, ByVal Withdrawn As Boolean, ByVal FOSReferral As Boolean, ByVal PIINotified As Boolean, ByVal OutCome As String, ByVal DateLetterSent As String, ByVal DateFinalResponseSent As Date) As ComplaintRow
            Dim rowComplaintRow As ComplaintRow = CType(Me.NewRow,ComplaintRow)
            Dim columnValuesArray() As Object = New Object() {ClientRef, UID, Created_Date, Created_By, Last_Modified_Date, Last_Modified_By, Compliaint_Type, Redress_Paid, Status, Details, RefferedToFOS, Made_Date, Closed_Date, Upheld_Date, Redress_Paid_Date, Refer_FOS_Date, Customer_Type, Business_Type, Complaint_Type, ComplaintAgainst, DateOfSale, CASStatusAtSale, ComplianceOfficer_UserRef, Supervisor, FOSDecisionDate, FOSUpheld, FOSFee, FOSAmountPayOut, ThirdPartyReferral, ThirdPartyName, ThirdPartyPartialOrFullReferral, ThirdPartyReferralDate, ThirdPartyCompliantantNotifiedDate, PIINotifiedDate, PIIApprovedDate, PaymentOfferedToClient, PaymentSent, Reason_Managing, Reason_Calls, Reason_Lender, Reason_Product, Reason_Updates, Reason_Mislead, Reason_Documentation, Reason_Delayed, Reason_LostDocuments, Reason_Behaviour, Reason_NoClearReason, _
                        ComplaintAgainst_UserRef, Withdrawn, FOSReferral, PIINotified, OutCome, DateLetterSent, DateFinalResponseSent}
            rowComplaintRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowComplaintRow)
            Return rowComplaintRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByClientRefUID(ByVal ClientRef As String, ByVal UID As String) As ComplaintRow
            Return CType(Me.Rows.Find(New Object() {ClientRef, UID}),ComplaintRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ComplaintDataTable = CType(MyBase.Clone,ComplaintDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable 
            Return New ComplaintDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnClientRef = MyBase.Columns("ClientRef")
            Me.columnUID = MyBase.Columns("UID")
            Me.columnCreated_Date = MyBase.Columns("Created_Date")
            Me.columnCreated_By = MyBase.Columns("Created_By")
            Me.columnLast_Modified_Date = MyBase.Columns("Last_Modified_Date")
            Me.columnLast_Modified_By = MyBase.Columns("Last_Modified_By")
            Me.columnCompliaint_Type = MyBase.Columns("Compliaint_Type")
            Me.columnRedress_Paid = MyBase.Columns("Redress_Paid")
            Me.columnStatus = MyBase.Columns("Status")
            Me.columnDetails = MyBase.Columns("Details")
            Me.columnRefferedToFOS = MyBase.Columns("RefferedToFOS")
            Me.columnMade_Date = MyBase.Columns("Made_Date")
            Me.columnClosed_Date = MyBase.Columns("Closed_Date")
            Me.columnUpheld_Date = MyBase.Columns("Upheld_Date")
            Me.columnRedress_Paid_Date = MyBase.Columns("Redress_Paid_Date")
            Me.columnRefer_FOS_Date = MyBase.Columns("Refer_FOS_Date")
            Me.columnCustomer_Type = MyBase.Columns("Customer_Type")
            Me.columnBusiness_Type = MyBase.Columns("Business_Type")
            Me.columnComplaint_Type = MyBase.Columns("Complaint_Type")
            Me.columnComplaintAgainst = MyBase.Columns("ComplaintAgainst")
            Me.columnDateOfSale = MyBase.Columns("DateOfSale")
            Me.columnCASStatusAtSale = MyBase.Columns("CASStatusAtSale")
            Me.columnComplianceOfficer_UserRef = MyBase.Columns("ComplianceOfficer_UserRef")
            Me.columnSupervisor = MyBase.Columns("Supervisor")
            Me.columnFOSDecisionDate = MyBase.Columns("FOSDecisionDate")
            Me.columnFOSUpheld = MyBase.Columns("FOSUpheld")
            Me.columnFOSFee = MyBase.Columns("FOSFee")
            Me.columnFOSAmountPayOut = MyBase.Columns("FOSAmountPayOut")
            Me.columnThirdPartyReferral = MyBase.Columns("ThirdPartyReferral")
            Me.columnThirdPartyName = MyBase.Columns("ThirdPartyName")
            Me.columnThirdPartyPartialOrFullReferral = MyBase.Columns("ThirdPartyPartialOrFullReferral")
            Me.columnThirdPartyReferralDate = MyBase.Columns("ThirdPartyReferralDate")
            Me.columnThirdPartyCompliantantNotifiedDate = MyBase.Columns("ThirdPartyCompliantantNotifiedDate")
            Me.columnPIINotifiedDate = MyBase.Columns("PIINotifiedDate")
            Me.columnPIIApprovedDate = MyBase.Columns("PIIApprovedDate")
            Me.columnPaymentOfferedToClient = MyBase.Columns("PaymentOfferedToClient")
            Me.columnPaymentSent = MyBase.Columns("PaymentSent")
            Me.columnReason_Managing = MyBase.Columns("Reason_Managing")
            Me.columnReason_Calls = MyBase.Columns("Reason_Calls")
            Me.columnReason_Lender = MyBase.Columns("Reason_Lender")
            Me.columnReason_Product = MyBase.Columns("Reason_Product")
            Me.columnReason_Updates = MyBase.Columns("Reason_Updates")
            Me.columnReason_Mislead = MyBase.Columns("Reason_Mislead")
            Me.columnReason_Documentation = MyBase.Columns("Reason_Documentation")
            Me.columnReason_Delayed = MyBase.Columns("Reason_Delayed")
            Me.columnReason_LostDocuments = MyBase.Columns("Reason_LostDocuments")
            Me.columnReason_Behaviour = MyBase.Columns("Reason_Behaviour")
            Me.columnReason_NoClearReason = MyBase.Columns("Reason_NoClearReason")
            Me.columnComplaintAgainst_UserRef = MyBase.Columns("ComplaintAgainst_UserRef")
            Me.columnWithdrawn = MyBase.Columns("Withdrawn")
            Me.columnFOSReferral = MyBase.Columns("FOSReferral")
            Me.columnPIINotified = MyBase.Columns("PIINotified")
            Me.columnOutCome = MyBase.Columns("OutCome")
            Me.columnDateLetterSent = MyBase.Columns("DateLetterSent")
            Me.columnDateFinalResponseSent = MyBase.Columns("DateFinalResponseSent")
        End Sub
        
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
            Me.columnCompliaint_Type = New Global.System.Data.DataColumn("Compliaint_Type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompliaint_Type)
            Me.columnRedress_Paid = New Global.System.Data.DataColumn("Redress_Paid", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRedress_Paid)
            Me.columnStatus = New Global.System.Data.DataColumn("Status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatus)
            Me.columnDetails = New Global.System.Data.DataColumn("Details", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDetails)
            Me.columnRefferedToFOS = New Global.System.Data.DataColumn("RefferedToFOS", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefferedToFOS)
            Me.columnMade_Date = New Global.System.Data.DataColumn("Made_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMade_Date)
            Me.columnClosed_Date = New Global.System.Data.DataColumn("Closed_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClosed_Date)
            Me.columnUpheld_Date = New Global.System.Data.DataColumn("Upheld_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpheld_Date)
            Me.columnRedress_Paid_Date = New Global.System.Data.DataColumn("Redress_Paid_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRedress_Paid_Date)
            Me.columnRefer_FOS_Date = New Global.System.Data.DataColumn("Refer_FOS_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefer_FOS_Date)
            Me.columnCustomer_Type = New Global.System.Data.DataColumn("Customer_Type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer_Type)
            Me.columnBusiness_Type = New Global.System.Data.DataColumn("Business_Type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBusiness_Type)
            Me.columnComplaint_Type = New Global.System.Data.DataColumn("Complaint_Type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComplaint_Type)
            Me.columnComplaintAgainst = New Global.System.Data.DataColumn("ComplaintAgainst", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComplaintAgainst)
            Me.columnDateOfSale = New Global.System.Data.DataColumn("DateOfSale", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateOfSale)
            Me.columnCASStatusAtSale = New Global.System.Data.DataColumn("CASStatusAtSale", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCASStatusAtSale)
            Me.columnComplianceOfficer_UserRef = New Global.System.Data.DataColumn("ComplianceOfficer_UserRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComplianceOfficer_UserRef)
            Me.columnSupervisor = New Global.System.Data.DataColumn("Supervisor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSupervisor)
            Me.columnFOSDecisionDate = New Global.System.Data.DataColumn("FOSDecisionDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFOSDecisionDate)
            Me.columnFOSUpheld = New Global.System.Data.DataColumn("FOSUpheld", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFOSUpheld)
            Me.columnFOSFee = New Global.System.Data.DataColumn("FOSFee", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFOSFee)
            Me.columnFOSAmountPayOut = New Global.System.Data.DataColumn("FOSAmountPayOut", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFOSAmountPayOut)
            Me.columnThirdPartyReferral = New Global.System.Data.DataColumn("ThirdPartyReferral", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnThirdPartyReferral)
            Me.columnThirdPartyName = New Global.System.Data.DataColumn("ThirdPartyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnThirdPartyName)
            Me.columnThirdPartyPartialOrFullReferral = New Global.System.Data.DataColumn("ThirdPartyPartialOrFullReferral", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnThirdPartyPartialOrFullReferral)
            Me.columnThirdPartyReferralDate = New Global.System.Data.DataColumn("ThirdPartyReferralDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnThirdPartyReferralDate)
            Me.columnThirdPartyCompliantantNotifiedDate = New Global.System.Data.DataColumn("ThirdPartyCompliantantNotifiedDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnThirdPartyCompliantantNotifiedDate)
            Me.columnPIINotifiedDate = New Global.System.Data.DataColumn("PIINotifiedDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPIINotifiedDate)
            Me.columnPIIApprovedDate = New Global.System.Data.DataColumn("PIIApprovedDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPIIApprovedDate)
            Me.columnPaymentOfferedToClient = New Global.System.Data.DataColumn("PaymentOfferedToClient", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaymentOfferedToClient)
            Me.columnPaymentSent = New Global.System.Data.DataColumn("PaymentSent", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaymentSent)
            Me.columnReason_Managing = New Global.System.Data.DataColumn("Reason_Managing", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReason_Managing)
            Me.columnReason_Calls = New Global.System.Data.DataColumn("Reason_Calls", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReason_Calls)
            Me.columnReason_Lender = New Global.System.Data.DataColumn("Reason_Lender", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReason_Lender)
            Me.columnReason_Product = New Global.System.Data.DataColumn("Reason_Product", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReason_Product)
            Me.columnReason_Updates = New Global.System.Data.DataColumn("Reason_Updates", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReason_Updates)
            Me.columnReason_Mislead = New Global.System.Data.DataColumn("Reason_Mislead", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReason_Mislead)
            Me.columnReason_Documentation = New Global.System.Data.DataColumn("Reason_Documentation", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReason_Documentation)
            Me.columnReason_Delayed = New Global.System.Data.DataColumn("Reason_Delayed", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReason_Delayed)
            Me.columnReason_LostDocuments = New Global.System.Data.DataColumn("Reason_LostDocuments", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReason_LostDocuments)
            Me.columnReason_Behaviour = New Global.System.Data.DataColumn("Reason_Behaviour", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReason_Behaviour)
            Me.columnReason_NoClearReason = New Global.System.Data.DataColumn("Reason_NoClearReason", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReason_NoClearReason)
            Me.columnComplaintAgainst_UserRef = New Global.System.Data.DataColumn("ComplaintAgainst_UserRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComplaintAgainst_UserRef)
            Me.columnWithdrawn = New Global.System.Data.DataColumn("Withdrawn", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWithdrawn)
            Me.columnFOSReferral = New Global.System.Data.DataColumn("FOSReferral", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFOSReferral)
            Me.columnPIINotified = New Global.System.Data.DataColumn("PIINotified", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPIINotified)
            Me.columnOutCome = New Global.System.Data.DataColumn("OutCome", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOutCome)
            Me.columnDateLetterSent = New Global.System.Data.DataColumn("DateLetterSent", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateLetterSent)
            Me.columnDateFinalResponseSent = New Global.System.Data.DataColumn("DateFinalResponseSent", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateFinalResponseSent)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("ClientDataSetKey14", New Global.System.Data.DataColumn() {Me.columnClientRef, Me.columnUID}, true))
            Me.columnClientRef.AllowDBNull = false
            Me.columnUID.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewComplaintRow() As ComplaintRow
            Return CType(Me.NewRow,ComplaintRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ComplaintRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ComplaintRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ComplaintRowChanged(Me, New ComplaintRowChangeEvent(CType(e.Row,ComplaintRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ComplaintRowChanging(Me, New ComplaintRowChangeEvent(CType(e.Row,ComplaintRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ComplaintRowDeleted(Me, New ComplaintRowChangeEvent(CType(e.Row,ComplaintRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ComplaintRowDeleting(Me, New ComplaintRowChangeEvent(CType(e.Row,ComplaintRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveComplaintRow(ByVal row As ComplaintRow)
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
            attribute2.FixedValue = "ComplaintDataTable"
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
    Partial Public Class ClientProductAccDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnClientRef As Global.System.Data.DataColumn
        
        Private columnProductID As Global.System.Data.DataColumn
        
        Private columnUID As Global.System.Data.DataColumn
        
        Private columnLast_Modified_Date As Global.System.Data.DataColumn
        
        Private columnLast_Modified_By As Global.System.Data.DataColumn
        
        Private columnCreated_Date As Global.System.Data.DataColumn
        
        Private columnCreated_By As Global.System.Data.DataColumn
        
        Private columnTransType As Global.System.Data.DataColumn
        
        Private columnCreditAmount As Global.System.Data.DataColumn
        
        Private columnDebitAmount As Global.System.Data.DataColumn
        
        Private columnRecieved As Global.System.Data.DataColumn
        
        Private columnPaymentMethod As Global.System.Data.DataColumn
        
        Private columnChequeNo As Global.System.Data.DataColumn
        
        Private columnNotes As Global.System.Data.DataColumn
        
        Private columnTransactionDate As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ClientProductAcc"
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
        Public ReadOnly Property ProductIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProductID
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
        Public ReadOnly Property TransTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CreditAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreditAmount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DebitAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDebitAmount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RecievedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRecieved
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PaymentMethodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaymentMethod
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChequeNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChequeNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TransactionDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransactionDate
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event ClientProductAccRowChanging As ClientProductAccRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event ClientProductAccRowChanged As ClientProductAccRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event ClientProductAccRowDeleting As ClientProductAccRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event ClientProductAccRowDeleted As ClientProductAccRowChangeEventHandler
        
    End Class
    
End Class
