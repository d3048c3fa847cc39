Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class MortgageDetailsRow
        Inherits Global.System.Data.DataRow
        
        Private tableMortgageDetails As MortgageDetailsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLoan_AmountNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.Loan_AmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLoan_AmountNull()
            Me(Me.tableMortgageDetails.Loan_AmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValuationNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.ValuationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValuationNull()
            Me(Me.tableMortgageDetails.ValuationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLTVNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.LTVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLTVNull()
            Me(Me.tableMortgageDetails.LTVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDepositNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.DepositColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDepositNull()
            Me(Me.tableMortgageDetails.DepositColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTermNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.TermColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTermNull()
            Me(Me.tableMortgageDetails.TermColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRepayment_MethodNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.Repayment_MethodColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRepayment_MethodNull()
            Me(Me.tableMortgageDetails.Repayment_MethodColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInterestOnly_AmountNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.InterestOnly_AmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInterestOnly_AmountNull()
            Me(Me.tableMortgageDetails.InterestOnly_AmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBTLNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.BTLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBTLNull()
            Me(Me.tableMortgageDetails.BTLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBTL_Rental_IncomeNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.BTL_Rental_IncomeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBTL_Rental_IncomeNull()
            Me(Me.tableMortgageDetails.BTL_Rental_IncomeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSelfCertNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.SelfCertColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSelfCertNull()
            Me(Me.tableMortgageDetails.SelfCertColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFlexi_OverpayNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.Flexi_OverpayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFlexi_OverpayNull()
            Me(Me.tableMortgageDetails.Flexi_OverpayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSelf_BuildNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.Self_BuildColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSelf_BuildNull()
            Me(Me.tableMortgageDetails.Self_BuildColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOffsetNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.OffsetColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOffsetNull()
            Me(Me.tableMortgageDetails.OffsetColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddress_Line1Null() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.Address_Line1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddress_Line1Null()
            Me(Me.tableMortgageDetails.Address_Line1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddress_Line2Null() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.Address_Line2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddress_Line2Null()
            Me(Me.tableMortgageDetails.Address_Line2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddress_Line3Null() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.Address_Line3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddress_Line3Null()
            Me(Me.tableMortgageDetails.Address_Line3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddress_Line4Null() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.Address_Line4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddress_Line4Null()
            Me(Me.tableMortgageDetails.Address_Line4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddress_PostCodeNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.Address_PostCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddress_PostCodeNull()
            Me(Me.tableMortgageDetails.Address_PostCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumberOfBedroomsNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.NumberOfBedroomsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumberOfBedroomsNull()
            Me(Me.tableMortgageDetails.NumberOfBedroomsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsYearHouseBuiltNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.YearHouseBuiltColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetYearHouseBuiltNull()
            Me(Me.tableMortgageDetails.YearHouseBuiltColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProperty_TypeNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.Property_TypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProperty_TypeNull()
            Me(Me.tableMortgageDetails.Property_TypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsERP_DetailsNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.ERP_DetailsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetERP_DetailsNull()
            Me(Me.tableMortgageDetails.ERP_DetailsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPortableNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.PortableColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPortableNull()
            Me(Me.tableMortgageDetails.PortableColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEstate_AgentNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.Estate_AgentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEstate_AgentNull()
            Me(Me.tableMortgageDetails.Estate_AgentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSolicitorNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.SolicitorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSolicitorNull()
            Me(Me.tableMortgageDetails.SolicitorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPackagerNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.PackagerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPackagerNull()
            Me(Me.tableMortgageDetails.PackagerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSurveyorNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.SurveyorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSurveyorNull()
            Me(Me.tableMortgageDetails.SurveyorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOffer_ConditionsNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.Offer_ConditionsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOffer_ConditionsNull()
            Me(Me.tableMortgageDetails.Offer_ConditionsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSubmissionRefNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.SubmissionRefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSubmissionRefNull()
            Me(Me.tableMortgageDetails.SubmissionRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSubmissionPlatformNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.SubmissionPlatformColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSubmissionPlatformNull()
            Me(Me.tableMortgageDetails.SubmissionPlatformColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSubmissionProgressNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.SubmissionProgressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSubmissionProgressNull()
            Me(Me.tableMortgageDetails.SubmissionProgressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUIDNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.UIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUIDNull()
            Me(Me.tableMortgageDetails.UIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_DateNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.Created_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_DateNull()
            Me(Me.tableMortgageDetails.Created_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_ByNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.Created_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_ByNull()
            Me(Me.tableMortgageDetails.Created_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_DateNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.Last_Modified_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_DateNull()
            Me(Me.tableMortgageDetails.Last_Modified_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_ByNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.Last_Modified_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_ByNull()
            Me(Me.tableMortgageDetails.Last_Modified_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRateTypeNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.RateTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRateTypeNull()
            Me(Me.tableMortgageDetails.RateTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCashbackNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.CashbackColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCashbackNull()
            Me(Me.tableMortgageDetails.CashbackColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCurrentRateNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.CurrentRateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCurrentRateNull()
            Me(Me.tableMortgageDetails.CurrentRateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOffered_DateNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.Offered_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOffered_DateNull()
            Me(Me.tableMortgageDetails.Offered_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExchange_DateNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.Exchange_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExchange_DateNull()
            Me(Me.tableMortgageDetails.Exchange_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFast_TrackNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.Fast_TrackColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFast_TrackNull()
            Me(Me.tableMortgageDetails.Fast_TrackColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAdverseNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.AdverseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAdverseNull()
            Me(Me.tableMortgageDetails.AdverseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSurvey_DateNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.Survey_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSurvey_DateNull()
            Me(Me.tableMortgageDetails.Survey_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTarget_Exchange_DateNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.Target_Exchange_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTarget_Exchange_DateNull()
            Me(Me.tableMortgageDetails.Target_Exchange_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTieInEndDateNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.TieInEndDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTieInEndDateNull()
            Me(Me.tableMortgageDetails.TieInEndDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsERP_Prepared_To_PayNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.ERP_Prepared_To_PayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetERP_Prepared_To_PayNull()
            Me(Me.tableMortgageDetails.ERP_Prepared_To_PayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRepayment_VehicleNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.Repayment_VehicleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRepayment_VehicleNull()
            Me(Me.tableMortgageDetails.Repayment_VehicleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKeepRepayVehicleOnNewMortNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.KeepRepayVehicleOnNewMortColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKeepRepayVehicleOnNewMortNull()
            Me(Me.tableMortgageDetails.KeepRepayVehicleOnNewMortColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOffPanelNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.OffPanelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOffPanelNull()
            Me(Me.tableMortgageDetails.OffPanelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMBL_LenderIDNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.MBL_LenderIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMBL_LenderIDNull()
            Me(Me.tableMortgageDetails.MBL_LenderIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTarget_Completion_DateNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.Target_Completion_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTarget_Completion_DateNull()
            Me(Me.tableMortgageDetails.Target_Completion_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTarget_Offered_DateNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.Target_Offered_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTarget_Offered_DateNull()
            Me(Me.tableMortgageDetails.Target_Offered_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBusinessTypeNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.BusinessTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBusinessTypeNull()
            Me(Me.tableMortgageDetails.BusinessTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValuationTypeNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.ValuationTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValuationTypeNull()
            Me(Me.tableMortgageDetails.ValuationTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsERP_ApplicableNull() As Boolean
            Return Me.IsNull(Me.tableMortgageDetails.ERP_ApplicableColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetERP_ApplicableNull()
            Me(Me.tableMortgageDetails.ERP_ApplicableColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ClientProductsRow
        Inherits Global.System.Data.DataRow
        
        Private tableClientProducts As ClientProductsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableClientProducts = CType(Me.Table,ClientProductsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientRef() As String
            Get
                Return CType(Me(Me.tableClientProducts.ClientRefColumn),String)
            End Get
            Set
                Me(Me.tableClientProducts.ClientRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As String
            Get
                Return CType(Me(Me.tableClientProducts.IDColumn),String)
            End Get
            Set
                Me(Me.tableClientProducts.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Provider() As String
            Get
                If Me.IsProviderNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientProducts.ProviderColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.ProviderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Type() As String
            Get
                If Me.IsTypeNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientProducts.TypeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.TypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Basis() As String
            Get
                If Me.IsBasisNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientProducts.BasisColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.BasisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BasisSubType() As String
            Get
                If Me.IsBasisSubTypeNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientProducts.BasisSubTypeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.BasisSubTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Status() As String
            Get
                If Me.IsStatusNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientProducts.StatusColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.StatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Application_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClientProducts.Application_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Application_Date' in table 'ClientProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProducts.Application_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Effective_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClientProducts.Effective_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Effective_Date' in table 'ClientProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProducts.Effective_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Contract_Number() As String
            Get
                If Me.IsContract_NumberNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientProducts.Contract_NumberColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.Contract_NumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Payment() As Double
            Get
                Try 
                    Return CType(Me(Me.tableClientProducts.PaymentColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Payment' in table 'ClientProducts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientProducts.PaymentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Payment_Feq() As String
            Get
                If Me.IsPayment_FeqNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientProducts.Payment_FeqColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientProducts.Payment_FeqColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
