Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ClientProductsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnClientRef = MyBase.Columns("ClientRef")
            Me.columnID = MyBase.Columns("ID")
            Me.columnProvider = MyBase.Columns("Provider")
            Me.columnType = MyBase.Columns("Type")
            Me.columnBasis = MyBase.Columns("Basis")
            Me.columnBasisSubType = MyBase.Columns("BasisSubType")
            Me.columnStatus = MyBase.Columns("Status")
            Me.columnApplication_Date = MyBase.Columns("Application_Date")
            Me.columnEffective_Date = MyBase.Columns("Effective_Date")
            Me.columnContract_Number = MyBase.Columns("Contract_Number")
            Me.columnPayment = MyBase.Columns("Payment")
            Me.columnPayment_Feq = MyBase.Columns("Payment_Feq")
            Me.columnAdvisor = MyBase.Columns("Advisor")
            Me.columnAdvisor_Split = MyBase.Columns("Advisor_Split")
            Me.columnAdvisor2 = MyBase.Columns("Advisor2")
            Me.columnAdvisor2_Split = MyBase.Columns("Advisor2_Split")
            Me.columnIntroducer = MyBase.Columns("Introducer")
            Me.columnIntroducer_Split = MyBase.Columns("Introducer_Split")
            Me.columnHolder = MyBase.Columns("Holder")
            Me.columnNext_Review_Date = MyBase.Columns("Next_Review_Date")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnNewBusiness = MyBase.Columns("NewBusiness")
            Me.columnNewBusinessComplete = MyBase.Columns("NewBusinessComplete")
            Me.columnCompliance_Template = MyBase.Columns("Compliance_Template")
            Me.columnCompliance_Complete = MyBase.Columns("Compliance_Complete")
            Me.columnUID = MyBase.Columns("UID")
            Me.columnCreated_Date = MyBase.Columns("Created_Date")
            Me.columnCreated_By = MyBase.Columns("Created_By")
            Me.columnLast_Modified_Date = MyBase.Columns("Last_Modified_Date")
            Me.columnLast_Modified_By = MyBase.Columns("Last_Modified_By")
            Me.columnAdvised_Sale = MyBase.Columns("Advised_Sale")
            Me.columnEndDate = MyBase.Columns("EndDate")
            Me.columnBenefitEndDate = MyBase.Columns("BenefitEndDate")
            Me.columnSalesValue = MyBase.Columns("SalesValue")
            Me.columnHighRisk = MyBase.Columns("HighRisk")
            Me.columnCompliance_Flagged = MyBase.Columns("Compliance_Flagged")
            Me.columnFlagStatus = MyBase.Columns("FlagStatus")
            Me.columnCommissionAmount = MyBase.Columns("CommissionAmount")
            Me.columnProviderRef = MyBase.Columns("ProviderRef")
            Me.columnRegulated = MyBase.Columns("Regulated")
            Me.columnCommission_Retained = MyBase.Columns("Commission_Retained")
            Me.columnCompliance_Actions_Complete = MyBase.Columns("Compliance_Actions_Complete")
            Me.columnCompliance_Actions_Req = MyBase.Columns("Compliance_Actions_Req")
            Me.columnCompliance_AuditUID = MyBase.Columns("Compliance_AuditUID")
            Me.columnNPWcode = MyBase.Columns("NPWcode")
            Me.columnPrev_EndDate = MyBase.Columns("Prev_EndDate")
            Me.columnCompliance_FlagReason = MyBase.Columns("Compliance_FlagReason")
            Me.columnCompliance_CheckBy = MyBase.Columns("Compliance_CheckBy")
            Me.columnIntroducer_Payment = MyBase.Columns("Introducer_Payment")
            Me.columnProductPipeline = MyBase.Columns("ProductPipeline")
            Me.columnCaseReference = MyBase.Columns("CaseReference")
            Me.columnCompliance_Actions_Requested = MyBase.Columns("Compliance_Actions_Requested")
            Me.columnReplacesProductRef = MyBase.Columns("ReplacesProductRef")
            Me.columnLockDateTime = MyBase.Columns("LockDateTime")
            Me.columnLockedBy = MyBase.Columns("LockedBy")
            Me.columnIntroductionGrade = MyBase.Columns("IntroductionGrade")
            Me.columnApplicationData_ComparisonRef = MyBase.Columns("ApplicationData_ComparisonRef")
            Me.columnApplicationData_Integration = MyBase.Columns("ApplicationData_Integration")
            Me.columnApplicationData_ProductID = MyBase.Columns("ApplicationData_ProductID")
            Me.columnApplicationData_QuoteRef = MyBase.Columns("ApplicationData_QuoteRef")
            Me.columnApplicationData_TheirServiceId = MyBase.Columns("ApplicationData_TheirServiceId")
            Me.columnApplicationData_ComparisonProductID = MyBase.Columns("ApplicationData_ComparisonProductID")
            Me.columnProviderId = MyBase.Columns("ProviderId")
            Me.columnReplaceWithNew = MyBase.Columns("ReplaceWithNew")
            Me.columnSourcingSystemID = MyBase.Columns("SourcingSystemID")
            Me.columnSesameSaleID = MyBase.Columns("SesameSaleID")
            Me.columnCorporateSubmissionStatusCode = MyBase.Columns("CorporateSubmissionStatusCode")
            Me.columnCorporateReference = MyBase.Columns("CorporateReference")
            Me.columnApplicationData_ComparisonAdviceProcessID = MyBase.Columns("ApplicationData_ComparisonAdviceProcessID")
            Me.columnDescription_Short = MyBase.Columns("Description_Short")
            Me.columnSalesInfoUID = MyBase.Columns("SalesInfoUID")
            Me.columnVExValuationInstructionSent = MyBase.Columns("VExValuationInstructionSent")
            Me.columnVExValuationInstructionCreated = MyBase.Columns("VExValuationInstructionCreated")
            Me.columnAdvisor1_Payment = MyBase.Columns("Advisor1_Payment")
            Me.columnAdvisor2_Payment = MyBase.Columns("Advisor2_Payment")
            Me.columnGrossCommission = MyBase.Columns("GrossCommission")
            Me.columnNotTakenUpDate = MyBase.Columns("NotTakenUpDate")
            Me.columnReasonForClosing = MyBase.Columns("ReasonForClosing")
            Me.columnCorporateProductCode = MyBase.Columns("CorporateProductCode")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnClientRef = New Global.System.Data.DataColumn("ClientRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientRef)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnProvider = New Global.System.Data.DataColumn("Provider", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProvider)
            Me.columnType = New Global.System.Data.DataColumn("Type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnType)
            Me.columnBasis = New Global.System.Data.DataColumn("Basis", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBasis)
            Me.columnBasisSubType = New Global.System.Data.DataColumn("BasisSubType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBasisSubType)
            Me.columnStatus = New Global.System.Data.DataColumn("Status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatus)
            Me.columnApplication_Date = New Global.System.Data.DataColumn("Application_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnApplication_Date)
            Me.columnEffective_Date = New Global.System.Data.DataColumn("Effective_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEffective_Date)
            Me.columnContract_Number = New Global.System.Data.DataColumn("Contract_Number", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContract_Number)
            Me.columnPayment = New Global.System.Data.DataColumn("Payment", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPayment)
            Me.columnPayment_Feq = New Global.System.Data.DataColumn("Payment_Feq", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPayment_Feq)
            Me.columnAdvisor = New Global.System.Data.DataColumn("Advisor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdvisor)
            Me.columnAdvisor_Split = New Global.System.Data.DataColumn("Advisor_Split", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdvisor_Split)
            Me.columnAdvisor2 = New Global.System.Data.DataColumn("Advisor2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdvisor2)
            Me.columnAdvisor2_Split = New Global.System.Data.DataColumn("Advisor2_Split", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdvisor2_Split)
            Me.columnIntroducer = New Global.System.Data.DataColumn("Introducer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIntroducer)
            Me.columnIntroducer_Split = New Global.System.Data.DataColumn("Introducer_Split", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIntroducer_Split)
            Me.columnHolder = New Global.System.Data.DataColumn("Holder", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHolder)
            Me.columnNext_Review_Date = New Global.System.Data.DataColumn("Next_Review_Date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNext_Review_Date)
            Me.columnNotes = New Global.System.Data.DataColumn("Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnNewBusiness = New Global.System.Data.DataColumn("NewBusiness", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNewBusiness)
            Me.columnNewBusinessComplete = New Global.System.Data.DataColumn("NewBusinessComplete", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNewBusinessComplete)
            Me.columnCompliance_Template = New Global.System.Data.DataColumn("Compliance_Template", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompliance_Template)
            Me.columnCompliance_Complete = New Global.System.Data.DataColumn("Compliance_Complete", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompliance_Complete)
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
            Me.columnAdvised_Sale = New Global.System.Data.DataColumn("Advised_Sale", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdvised_Sale)
            Me.columnEndDate = New Global.System.Data.DataColumn("EndDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEndDate)
            Me.columnBenefitEndDate = New Global.System.Data.DataColumn("BenefitEndDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBenefitEndDate)
            Me.columnSalesValue = New Global.System.Data.DataColumn("SalesValue", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesValue)
            Me.columnHighRisk = New Global.System.Data.DataColumn("HighRisk", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHighRisk)
            Me.columnCompliance_Flagged = New Global.System.Data.DataColumn("Compliance_Flagged", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompliance_Flagged)
            Me.columnFlagStatus = New Global.System.Data.DataColumn("FlagStatus", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFlagStatus)
            Me.columnCommissionAmount = New Global.System.Data.DataColumn("CommissionAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCommissionAmount)
            Me.columnProviderRef = New Global.System.Data.DataColumn("ProviderRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProviderRef)
            Me.columnRegulated = New Global.System.Data.DataColumn("Regulated", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRegulated)
            Me.columnCommission_Retained = New Global.System.Data.DataColumn("Commission_Retained", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCommission_Retained)
            Me.columnCompliance_Actions_Complete = New Global.System.Data.DataColumn("Compliance_Actions_Complete", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompliance_Actions_Complete)
            Me.columnCompliance_Actions_Req = New Global.System.Data.DataColumn("Compliance_Actions_Req", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompliance_Actions_Req)
            Me.columnCompliance_AuditUID = New Global.System.Data.DataColumn("Compliance_AuditUID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompliance_AuditUID)
            Me.columnNPWcode = New Global.System.Data.DataColumn("NPWcode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNPWcode)
            Me.columnPrev_EndDate = New Global.System.Data.DataColumn("Prev_EndDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrev_EndDate)
            Me.columnCompliance_FlagReason = New Global.System.Data.DataColumn("Compliance_FlagReason", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompliance_FlagReason)
            Me.columnCompliance_CheckBy = New Global.System.Data.DataColumn("Compliance_CheckBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompliance_CheckBy)
            Me.columnIntroducer_Payment = New Global.System.Data.DataColumn("Introducer_Payment", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIntroducer_Payment)
            Me.columnProductPipeline = New Global.System.Data.DataColumn("ProductPipeline", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProductPipeline)
            Me.columnCaseReference = New Global.System.Data.DataColumn("CaseReference", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCaseReference)
            Me.columnCompliance_Actions_Requested = New Global.System.Data.DataColumn("Compliance_Actions_Requested", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompliance_Actions_Requested)
            Me.columnReplacesProductRef = New Global.System.Data.DataColumn("ReplacesProductRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReplacesProductRef)
            Me.columnLockDateTime = New Global.System.Data.DataColumn("LockDateTime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLockDateTime)
            Me.columnLockedBy = New Global.System.Data.DataColumn("LockedBy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLockedBy)
            Me.columnIntroductionGrade = New Global.System.Data.DataColumn("IntroductionGrade", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIntroductionGrade)
            Me.columnApplicationData_ComparisonRef = New Global.System.Data.DataColumn("ApplicationData_ComparisonRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnApplicationData_ComparisonRef)
            Me.columnApplicationData_Integration = New Global.System.Data.DataColumn("ApplicationData_Integration", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnApplicationData_Integration)
            Me.columnApplicationData_ProductID = New Global.System.Data.DataColumn("ApplicationData_ProductID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnApplicationData_ProductID)
            Me.columnApplicationData_QuoteRef = New Global.System.Data.DataColumn("ApplicationData_QuoteRef", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnApplicationData_QuoteRef)
            Me.columnApplicationData_TheirServiceId = New Global.System.Data.DataColumn("ApplicationData_TheirServiceId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnApplicationData_TheirServiceId)
            Me.columnApplicationData_ComparisonProductID = New Global.System.Data.DataColumn("ApplicationData_ComparisonProductID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnApplicationData_ComparisonProductID)
            Me.columnProviderId = New Global.System.Data.DataColumn("ProviderId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProviderId)
            Me.columnReplaceWithNew = New Global.System.Data.DataColumn("ReplaceWithNew", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReplaceWithNew)
            Me.columnSourcingSystemID = New Global.System.Data.DataColumn("SourcingSystemID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSourcingSystemID)
            Me.columnSesameSaleID = New Global.System.Data.DataColumn("SesameSaleID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSesameSaleID)
            Me.columnCorporateSubmissionStatusCode = New Global.System.Data.DataColumn("CorporateSubmissionStatusCode", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCorporateSubmissionStatusCode)
            Me.columnCorporateReference = New Global.System.Data.DataColumn("CorporateReference", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCorporateReference)
            Me.columnApplicationData_ComparisonAdviceProcessID = New Global.System.Data.DataColumn("ApplicationData_ComparisonAdviceProcessID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnApplicationData_ComparisonAdviceProcessID)
            Me.columnDescription_Short = New Global.System.Data.DataColumn("Description_Short", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription_Short)
            Me.columnSalesInfoUID = New Global.System.Data.DataColumn("SalesInfoUID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesInfoUID)
            Me.columnVExValuationInstructionSent = New Global.System.Data.DataColumn("VExValuationInstructionSent", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVExValuationInstructionSent)
            Me.columnVExValuationInstructionCreated = New Global.System.Data.DataColumn("VExValuationInstructionCreated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVExValuationInstructionCreated)
            Me.columnAdvisor1_Payment = New Global.System.Data.DataColumn("Advisor1_Payment", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdvisor1_Payment)
            Me.columnAdvisor2_Payment = New Global.System.Data.DataColumn("Advisor2_Payment", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdvisor2_Payment)
            Me.columnGrossCommission = New Global.System.Data.DataColumn("GrossCommission", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrossCommission)
            Me.columnNotTakenUpDate = New Global.System.Data.DataColumn("NotTakenUpDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotTakenUpDate)
            Me.columnReasonForClosing = New Global.System.Data.DataColumn("ReasonForClosing", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReasonForClosing)
            Me.columnCorporateProductCode = New Global.System.Data.DataColumn("CorporateProductCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCorporateProductCode)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("ClientDataSetKey10", New Global.System.Data.DataColumn() {Me.columnClientRef, Me.columnID}, true))
            Me.columnClientRef.AllowDBNull = false
            Me.columnID.AllowDBNull = false
            Me.columnProvider.MaxLength = 50
            Me.columnBasisSubType.MaxLength = 50
            Me.columnApplicationData_ComparisonRef.DefaultValue = CType("",String)
            Me.columnApplicationData_Integration.DefaultValue = CType("",String)
            Me.columnApplicationData_ProductID.DefaultValue = CType("",String)
            Me.columnApplicationData_QuoteRef.DefaultValue = CType("",String)
            Me.columnApplicationData_TheirServiceId.DefaultValue = CType("",String)
            Me.columnApplicationData_ComparisonProductID.DefaultValue = CType("",String)
            Me.columnProviderId.MaxLength = 128
            Me.columnCorporateReference.MaxLength = 32
            Me.columnApplicationData_ComparisonAdviceProcessID.DefaultValue = CType("",String)
            Me.columnApplicationData_ComparisonAdviceProcessID.MaxLength = 50
            Me.columnCorporateProductCode.DefaultValue = CType("",String)
            Me.columnCorporateProductCode.MaxLength = 20
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewClientProductsRow() As ClientProductsRow
            Return CType(Me.NewRow,ClientProductsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ClientProductsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ClientProductsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ClientProductsRowChangedEvent) Is Nothing) Then
                RaiseEvent ClientProductsRowChanged(Me, New ClientProductsRowChangeEvent(CType(e.Row,ClientProductsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ClientProductsRowChangingEvent) Is Nothing) Then
                RaiseEvent ClientProductsRowChanging(Me, New ClientProductsRowChangeEvent(CType(e.Row,ClientProductsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ClientProductsRowDeletedEvent) Is Nothing) Then
                RaiseEvent ClientProductsRowDeleted(Me, New ClientProductsRowChangeEvent(CType(e.Row,ClientProductsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ClientProductsRowDeletingEvent) Is Nothing) Then
                RaiseEvent ClientProductsRowDeleting(Me, New ClientProductsRowChangeEvent(CType(e.Row,ClientProductsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveClientProductsRow(ByVal row As ClientProductsRow)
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
            attribute2.FixedValue = "ClientProductsDataTable"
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
        
        Public Event ClientProductsStatusChanged As Global.System.Data.DataColumnChangeEventHandler
        
        Public Event Test()
        
        Private Sub ClientProductsDataTable_ColumnChanged(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanged
            If (e.Column.ColumnName = Me.StatusColumn.ColumnName) Then
                If e.Row.RowState = DataRowState.Modified Then
                    RaiseEvent ClientProductsStatusChanged(Me, e)
                    RaiseEvent Test()
                End If
            End If
        End Sub
        
    End Class
    
End Class
