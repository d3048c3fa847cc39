Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ClientProductsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Advisor() As String
            Get
                If Me.IsAdvisorNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientProducts.AdvisorColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.AdvisorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Advisor_Split() As String
            Get
                If Me.IsAdvisor_SplitNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientProducts.Advisor_SplitColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.Advisor_SplitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Advisor2() As String
            Get
                If Me.IsAdvisor2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientProducts.Advisor2Column),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.Advisor2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Advisor2_Split() As Single
            Get
                Try 
                    Return CType(Me(Me.tableClientProducts.Advisor2_SplitColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Advisor2_Split' in table 'ClientProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProducts.Advisor2_SplitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Introducer() As String
            Get
                If Me.IsIntroducerNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientProducts.IntroducerColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.IntroducerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Introducer_Split() As Single
            Get
                Try 
                    Return CType(Me(Me.tableClientProducts.Introducer_SplitColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Introducer_Split' in table 'ClientProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProducts.Introducer_SplitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Holder() As String
            Get
                If Me.IsHolderNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientProducts.HolderColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.HolderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Next_Review_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClientProducts.Next_Review_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Next_Review_Date' in table 'ClientProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProducts.Next_Review_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Notes() As String
            Get
                If Me.IsNotesNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientProducts.NotesColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.NotesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                If Me.IsDescriptionNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientProducts.DescriptionColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NewBusiness() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableClientProducts.NewBusinessColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NewBusiness' in table 'ClientProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProducts.NewBusinessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NewBusinessComplete() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClientProducts.NewBusinessCompleteColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NewBusinessComplete' in table 'ClientProducts' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProducts.NewBusinessCompleteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Compliance_Template() As String
            Get
                If Me.IsCompliance_TemplateNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientProducts.Compliance_TemplateColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.Compliance_TemplateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Compliance_Complete() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClientProducts.Compliance_CompleteColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Compliance_Complete' in table 'ClientProducts' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProducts.Compliance_CompleteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UID() As String
            Get
                If Me.IsUIDNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientProducts.UIDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.UIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClientProducts.Created_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_Date' in table 'ClientProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProducts.Created_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_By() As String
            Get
                If Me.IsCreated_ByNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientProducts.Created_ByColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.Created_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClientProducts.Last_Modified_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_Date' in table 'ClientProducts' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProducts.Last_Modified_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_By() As String
            Get
                If Me.IsLast_Modified_ByNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientProducts.Last_Modified_ByColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.Last_Modified_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Advised_Sale() As String
            Get
                If Me.IsAdvised_SaleNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientProducts.Advised_SaleColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.Advised_SaleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EndDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClientProducts.EndDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EndDate' in table 'ClientProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProducts.EndDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BenefitEndDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClientProducts.BenefitEndDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BenefitEndDate' in table 'ClientProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProducts.BenefitEndDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SalesValue() As Double
            Get
                If Me.IsSalesValueNull Then
                    Return CType(0,Double)
                Else
                    Return CType(Me(Me.tableClientProducts.SalesValueColumn),Double)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.SalesValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HighRisk() As Boolean
            Get
                If Me.IsHighRiskNull Then
                    Return False
                Else
                    Return CType(Me(Me.tableClientProducts.HighRiskColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.HighRiskColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Compliance_Flagged() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableClientProducts.Compliance_FlaggedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Compliance_Flagged' in table 'ClientProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProducts.Compliance_FlaggedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FlagStatus() As String
            Get
                If Me.IsFlagStatusNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientProducts.FlagStatusColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.FlagStatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CommissionAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableClientProducts.CommissionAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CommissionAmount' in table 'ClientProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProducts.CommissionAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProviderRef() As String
            Get
                If Me.IsProviderRefNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientProducts.ProviderRefColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.ProviderRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Regulated() As String
            Get
                If Me.IsRegulatedNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientProducts.RegulatedColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.RegulatedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Commission_Retained() As Double
            Get
                Try 
                    Return CType(Me(Me.tableClientProducts.Commission_RetainedColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Commission_Retained' in table 'ClientProducts' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProducts.Commission_RetainedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Compliance_Actions_Complete() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClientProducts.Compliance_Actions_CompleteColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Compliance_Actions_Complete' in table 'ClientProducts'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProducts.Compliance_Actions_CompleteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Compliance_Actions_Req() As String
            Get
                If Me.IsCompliance_Actions_ReqNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientProducts.Compliance_Actions_ReqColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.Compliance_Actions_ReqColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Compliance_AuditUID() As String
            Get
                Try 
                    Return CType(Me(Me.tableClientProducts.Compliance_AuditUIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Compliance_AuditUID' in table 'ClientProducts' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProducts.Compliance_AuditUIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NPWcode() As String
            Get
                If Me.IsNPWcodeNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientProducts.NPWcodeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.NPWcodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Prev_EndDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClientProducts.Prev_EndDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Prev_EndDate' in table 'ClientProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProducts.Prev_EndDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Compliance_FlagReason() As String
            Get
                If Me.IsCompliance_FlagReasonNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientProducts.Compliance_FlagReasonColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.Compliance_FlagReasonColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Compliance_CheckBy() As String
            Get
                Try 
                    Return CType(Me(Me.tableClientProducts.Compliance_CheckByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Compliance_CheckBy' in table 'ClientProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProducts.Compliance_CheckByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Introducer_Payment() As String
            Get
                Try 
                    Return CType(Me(Me.tableClientProducts.Introducer_PaymentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Introducer_Payment' in table 'ClientProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProducts.Introducer_PaymentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProductPipeline() As String
            Get
                If Me.IsProductPipelineNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientProducts.ProductPipelineColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.ProductPipelineColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CaseReference() As String
            Get
                If Me.IsCaseReferenceNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientProducts.CaseReferenceColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.CaseReferenceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Compliance_Actions_Requested() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClientProducts.Compliance_Actions_RequestedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Compliance_Actions_Requested' in table 'ClientProducts'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProducts.Compliance_Actions_RequestedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReplacesProductRef() As String
            Get
                If Me.IsReplacesProductRefNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientProducts.ReplacesProductRefColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.ReplacesProductRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LockDateTime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClientProducts.LockDateTimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LockDateTime' in table 'ClientProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProducts.LockDateTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LockedBy() As String
            Get
                If Me.IsLockedByNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientProducts.LockedByColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.LockedByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IntroductionGrade() As Long
            Get
                Try 
                    Return CType(Me(Me.tableClientProducts.IntroductionGradeColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IntroductionGrade' in table 'ClientProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProducts.IntroductionGradeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ApplicationData_ComparisonRef() As String
            Get
                If Me.IsApplicationData_ComparisonRefNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClientProducts.ApplicationData_ComparisonRefColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.ApplicationData_ComparisonRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ApplicationData_Integration() As String
            Get
                If Me.IsApplicationData_IntegrationNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClientProducts.ApplicationData_IntegrationColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.ApplicationData_IntegrationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ApplicationData_ProductID() As String
            Get
                If Me.IsApplicationData_ProductIDNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClientProducts.ApplicationData_ProductIDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.ApplicationData_ProductIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ApplicationData_QuoteRef() As String
            Get
                If Me.IsApplicationData_QuoteRefNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClientProducts.ApplicationData_QuoteRefColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.ApplicationData_QuoteRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ApplicationData_TheirServiceId() As String
            Get
                If Me.IsApplicationData_TheirServiceIdNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClientProducts.ApplicationData_TheirServiceIdColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.ApplicationData_TheirServiceIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ApplicationData_ComparisonProductID() As String
            Get
                If Me.IsApplicationData_ComparisonProductIDNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClientProducts.ApplicationData_ComparisonProductIDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.ApplicationData_ComparisonProductIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProviderId() As String
            Get
                If Me.IsProviderIdNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClientProducts.ProviderIdColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.ProviderIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReplaceWithNew() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableClientProducts.ReplaceWithNewColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReplaceWithNew' in table 'ClientProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProducts.ReplaceWithNewColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SourcingSystemID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClientProducts.SourcingSystemIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SourcingSystemID' in table 'ClientProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProducts.SourcingSystemIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SesameSaleID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClientProducts.SesameSaleIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SesameSaleID' in table 'ClientProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProducts.SesameSaleIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CorporateSubmissionStatusCode() As Integer
            Get
                If Me.IsCorporateSubmissionStatusCodeNull Then
                    Return CType(-2,Integer)
                Else
                    Return CType(Me(Me.tableClientProducts.CorporateSubmissionStatusCodeColumn),Integer)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.CorporateSubmissionStatusCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CorporateReference() As String
            Get
                If Me.IsCorporateReferenceNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClientProducts.CorporateReferenceColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.CorporateReferenceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ApplicationData_ComparisonAdviceProcessID() As String
            Get
                If Me.IsApplicationData_ComparisonAdviceProcessIDNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClientProducts.ApplicationData_ComparisonAdviceProcessIDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.ApplicationData_ComparisonAdviceProcessIDColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
