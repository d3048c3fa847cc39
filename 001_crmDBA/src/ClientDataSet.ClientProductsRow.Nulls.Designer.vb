Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ClientProductsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description_Short() As String
            Get
                If Me.IsDescription_ShortNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClientProducts.Description_ShortColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.Description_ShortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SalesInfoUID() As String
            Get
                If Me.IsSalesInfoUIDNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClientProducts.SalesInfoUIDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.SalesInfoUIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VExValuationInstructionSent() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClientProducts.VExValuationInstructionSentColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VExValuationInstructionSent' in table 'ClientProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProducts.VExValuationInstructionSentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VExValuationInstructionCreated() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClientProducts.VExValuationInstructionCreatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VExValuationInstructionCreated' in table 'ClientProducts' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProducts.VExValuationInstructionCreatedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Advisor1_Payment() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableClientProducts.Advisor1_PaymentColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Advisor1_Payment' in table 'ClientProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProducts.Advisor1_PaymentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Advisor2_Payment() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableClientProducts.Advisor2_PaymentColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Advisor2_Payment' in table 'ClientProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProducts.Advisor2_PaymentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GrossCommission() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableClientProducts.GrossCommissionColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GrossCommission' in table 'ClientProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProducts.GrossCommissionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NotTakenUpDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClientProducts.NotTakenUpDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NotTakenUpDate' in table 'ClientProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProducts.NotTakenUpDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReasonForClosing() As String
            Get
                If Me.IsReasonForClosingNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClientProducts.ReasonForClosingColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.ReasonForClosingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CorporateProductCode() As String
            Get
                If Me.IsCorporateProductCodeNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClientProducts.CorporateProductCodeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.CorporateProductCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProviderNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.ProviderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProviderNull()
            Me(Me.tableClientProducts.ProviderColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTypeNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.TypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTypeNull()
            Me(Me.tableClientProducts.TypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBasisNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.BasisColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBasisNull()
            Me(Me.tableClientProducts.BasisColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBasisSubTypeNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.BasisSubTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBasisSubTypeNull()
            Me(Me.tableClientProducts.BasisSubTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStatusNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.StatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStatusNull()
            Me(Me.tableClientProducts.StatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsApplication_DateNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.Application_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetApplication_DateNull()
            Me(Me.tableClientProducts.Application_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEffective_DateNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.Effective_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEffective_DateNull()
            Me(Me.tableClientProducts.Effective_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContract_NumberNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.Contract_NumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContract_NumberNull()
            Me(Me.tableClientProducts.Contract_NumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaymentNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.PaymentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPaymentNull()
            Me(Me.tableClientProducts.PaymentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPayment_FeqNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.Payment_FeqColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPayment_FeqNull()
            Me(Me.tableClientProducts.Payment_FeqColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAdvisorNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.AdvisorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAdvisorNull()
            Me(Me.tableClientProducts.AdvisorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAdvisor_SplitNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.Advisor_SplitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAdvisor_SplitNull()
            Me(Me.tableClientProducts.Advisor_SplitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAdvisor2Null() As Boolean
            Return Me.IsNull(Me.tableClientProducts.Advisor2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAdvisor2Null()
            Me(Me.tableClientProducts.Advisor2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAdvisor2_SplitNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.Advisor2_SplitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAdvisor2_SplitNull()
            Me(Me.tableClientProducts.Advisor2_SplitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIntroducerNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.IntroducerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIntroducerNull()
            Me(Me.tableClientProducts.IntroducerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIntroducer_SplitNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.Introducer_SplitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIntroducer_SplitNull()
            Me(Me.tableClientProducts.Introducer_SplitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHolderNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.HolderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHolderNull()
            Me(Me.tableClientProducts.HolderColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNext_Review_DateNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.Next_Review_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNext_Review_DateNull()
            Me(Me.tableClientProducts.Next_Review_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.NotesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNotesNull()
            Me(Me.tableClientProducts.NotesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescriptionNull()
            Me(Me.tableClientProducts.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNewBusinessNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.NewBusinessColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNewBusinessNull()
            Me(Me.tableClientProducts.NewBusinessColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNewBusinessCompleteNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.NewBusinessCompleteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNewBusinessCompleteNull()
            Me(Me.tableClientProducts.NewBusinessCompleteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompliance_TemplateNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.Compliance_TemplateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompliance_TemplateNull()
            Me(Me.tableClientProducts.Compliance_TemplateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompliance_CompleteNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.Compliance_CompleteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompliance_CompleteNull()
            Me(Me.tableClientProducts.Compliance_CompleteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUIDNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.UIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUIDNull()
            Me(Me.tableClientProducts.UIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_DateNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.Created_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_DateNull()
            Me(Me.tableClientProducts.Created_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_ByNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.Created_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_ByNull()
            Me(Me.tableClientProducts.Created_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_DateNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.Last_Modified_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_DateNull()
            Me(Me.tableClientProducts.Last_Modified_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_ByNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.Last_Modified_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_ByNull()
            Me(Me.tableClientProducts.Last_Modified_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAdvised_SaleNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.Advised_SaleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAdvised_SaleNull()
            Me(Me.tableClientProducts.Advised_SaleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEndDateNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.EndDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEndDateNull()
            Me(Me.tableClientProducts.EndDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBenefitEndDateNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.BenefitEndDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBenefitEndDateNull()
            Me(Me.tableClientProducts.BenefitEndDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSalesValueNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.SalesValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSalesValueNull()
            Me(Me.tableClientProducts.SalesValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHighRiskNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.HighRiskColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHighRiskNull()
            Me(Me.tableClientProducts.HighRiskColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompliance_FlaggedNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.Compliance_FlaggedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompliance_FlaggedNull()
            Me(Me.tableClientProducts.Compliance_FlaggedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFlagStatusNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.FlagStatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFlagStatusNull()
            Me(Me.tableClientProducts.FlagStatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCommissionAmountNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.CommissionAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCommissionAmountNull()
            Me(Me.tableClientProducts.CommissionAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProviderRefNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.ProviderRefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProviderRefNull()
            Me(Me.tableClientProducts.ProviderRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRegulatedNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.RegulatedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRegulatedNull()
            Me(Me.tableClientProducts.RegulatedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCommission_RetainedNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.Commission_RetainedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCommission_RetainedNull()
            Me(Me.tableClientProducts.Commission_RetainedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompliance_Actions_CompleteNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.Compliance_Actions_CompleteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompliance_Actions_CompleteNull()
            Me(Me.tableClientProducts.Compliance_Actions_CompleteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompliance_Actions_ReqNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.Compliance_Actions_ReqColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompliance_Actions_ReqNull()
            Me(Me.tableClientProducts.Compliance_Actions_ReqColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompliance_AuditUIDNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.Compliance_AuditUIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompliance_AuditUIDNull()
            Me(Me.tableClientProducts.Compliance_AuditUIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNPWcodeNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.NPWcodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNPWcodeNull()
            Me(Me.tableClientProducts.NPWcodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPrev_EndDateNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.Prev_EndDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPrev_EndDateNull()
            Me(Me.tableClientProducts.Prev_EndDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompliance_FlagReasonNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.Compliance_FlagReasonColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompliance_FlagReasonNull()
            Me(Me.tableClientProducts.Compliance_FlagReasonColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompliance_CheckByNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.Compliance_CheckByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompliance_CheckByNull()
            Me(Me.tableClientProducts.Compliance_CheckByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIntroducer_PaymentNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.Introducer_PaymentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIntroducer_PaymentNull()
            Me(Me.tableClientProducts.Introducer_PaymentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProductPipelineNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.ProductPipelineColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProductPipelineNull()
            Me(Me.tableClientProducts.ProductPipelineColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCaseReferenceNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.CaseReferenceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCaseReferenceNull()
            Me(Me.tableClientProducts.CaseReferenceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompliance_Actions_RequestedNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.Compliance_Actions_RequestedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompliance_Actions_RequestedNull()
            Me(Me.tableClientProducts.Compliance_Actions_RequestedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReplacesProductRefNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.ReplacesProductRefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReplacesProductRefNull()
            Me(Me.tableClientProducts.ReplacesProductRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLockDateTimeNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.LockDateTimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLockDateTimeNull()
            Me(Me.tableClientProducts.LockDateTimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLockedByNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.LockedByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLockedByNull()
            Me(Me.tableClientProducts.LockedByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIntroductionGradeNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.IntroductionGradeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIntroductionGradeNull()
            Me(Me.tableClientProducts.IntroductionGradeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsApplicationData_ComparisonRefNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.ApplicationData_ComparisonRefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetApplicationData_ComparisonRefNull()
            Me(Me.tableClientProducts.ApplicationData_ComparisonRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsApplicationData_IntegrationNull() As Boolean
            Return Me.IsNull(Me.tableClientProducts.ApplicationData_IntegrationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetApplicationData_IntegrationNull()
            Me(Me.tableClientProducts.ApplicationData_IntegrationColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
