Option Strict Off
Option Explicit On

Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ClientTasksRow
        Inherits Global.System.Data.DataRow
        
        Private tableClientTasks As ClientTasksDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAppointmentLocationNull() As Boolean
            Return Me.IsNull(Me.tableClientTasks.AppointmentLocationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAppointmentLocationNull()
            Me(Me.tableClientTasks.AppointmentLocationColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class MortgageDetailsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMortgageDetails = CType(Me.Table,MortgageDetailsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientRef() As String
            Get
                Return CType(Me(Me.tableMortgageDetails.ClientRefColumn),String)
            End Get
            Set
                Me(Me.tableMortgageDetails.ClientRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As String
            Get
                Return CType(Me(Me.tableMortgageDetails.IDColumn),String)
            End Get
            Set
                Me(Me.tableMortgageDetails.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Loan_Amount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableMortgageDetails.Loan_AmountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Loan_Amount' in table 'MortgageDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMortgageDetails.Loan_AmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Valuation() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableMortgageDetails.ValuationColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Valuation' in table 'MortgageDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMortgageDetails.ValuationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LTV() As Single
            Get
                Try 
                    Return CType(Me(Me.tableMortgageDetails.LTVColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LTV' in table 'MortgageDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMortgageDetails.LTVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Deposit() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableMortgageDetails.DepositColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Deposit' in table 'MortgageDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMortgageDetails.DepositColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Term() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableMortgageDetails.TermColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Term' in table 'MortgageDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMortgageDetails.TermColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Repayment_Method() As String
            Get
                If Me.IsRepayment_MethodNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableMortgageDetails.Repayment_MethodColumn),String)
                End If
            End Get
            Set
                Me(Me.tableMortgageDetails.Repayment_MethodColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InterestOnly_Amount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableMortgageDetails.InterestOnly_AmountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InterestOnly_Amount' in table 'MortgageDetails' is DBNull." & _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableMortgageDetails.InterestOnly_AmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BTL() As Boolean
            Get
                If Me.IsBTLNull Then
                    Return CType(False,Boolean)
                Else
                    Return CType(Me(Me.tableMortgageDetails.BTLColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tableMortgageDetails.BTLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BTL_Rental_Income() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableMortgageDetails.BTL_Rental_IncomeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BTL_Rental_Income' in table 'MortgageDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMortgageDetails.BTL_Rental_IncomeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SelfCert() As Boolean
            Get
                If Me.IsSelfCertNull Then
                    Return CType(False,Boolean)
                Else
                    Return CType(Me(Me.tableMortgageDetails.SelfCertColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tableMortgageDetails.SelfCertColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Flexi_Overpay() As Boolean
            Get
                If Me.IsFlexi_OverpayNull Then
                    Return CType(False,Boolean)
                Else
                    Return CType(Me(Me.tableMortgageDetails.Flexi_OverpayColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tableMortgageDetails.Flexi_OverpayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Self_Build() As Boolean
            Get
                If Me.IsSelf_BuildNull Then
                    Return CType(False,Boolean)
                Else
                    Return CType(Me(Me.tableMortgageDetails.Self_BuildColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tableMortgageDetails.Self_BuildColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Offset() As Boolean
            Get
                If Me.IsOffsetNull Then
                    Return CType(False,Boolean)
                Else
                    Return CType(Me(Me.tableMortgageDetails.OffsetColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tableMortgageDetails.OffsetColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address_Line1() As String
            Get
                If Me.IsAddress_Line1Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableMortgageDetails.Address_Line1Column),String)
                End If
            End Get
            Set
                Me(Me.tableMortgageDetails.Address_Line1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address_Line2() As String
            Get
                If Me.IsAddress_Line2Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableMortgageDetails.Address_Line2Column),String)
                End If
            End Get
            Set
                Me(Me.tableMortgageDetails.Address_Line2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address_Line3() As String
            Get
                If Me.IsAddress_Line3Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableMortgageDetails.Address_Line3Column),String)
                End If
            End Get
            Set
                Me(Me.tableMortgageDetails.Address_Line3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address_Line4() As String
            Get
                If Me.IsAddress_Line4Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableMortgageDetails.Address_Line4Column),String)
                End If
            End Get
            Set
                Me(Me.tableMortgageDetails.Address_Line4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address_PostCode() As String
            Get
                If Me.IsAddress_PostCodeNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableMortgageDetails.Address_PostCodeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableMortgageDetails.Address_PostCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NumberOfBedrooms() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableMortgageDetails.NumberOfBedroomsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumberOfBedrooms' in table 'MortgageDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMortgageDetails.NumberOfBedroomsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property YearHouseBuilt() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableMortgageDetails.YearHouseBuiltColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'YearHouseBuilt' in table 'MortgageDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMortgageDetails.YearHouseBuiltColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Property_Type() As String
            Get
                If Me.IsProperty_TypeNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableMortgageDetails.Property_TypeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableMortgageDetails.Property_TypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ERP_Details() As String
            Get
                If Me.IsERP_DetailsNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableMortgageDetails.ERP_DetailsColumn),String)
                End If
            End Get
            Set
                Me(Me.tableMortgageDetails.ERP_DetailsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Portable() As String
            Get
                If Me.IsPortableNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableMortgageDetails.PortableColumn),String)
                End If
            End Get
            Set
                Me(Me.tableMortgageDetails.PortableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Estate_Agent() As String
            Get
                If Me.IsEstate_AgentNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableMortgageDetails.Estate_AgentColumn),String)
                End If
            End Get
            Set
                Me(Me.tableMortgageDetails.Estate_AgentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Solicitor() As String
            Get
                If Me.IsSolicitorNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableMortgageDetails.SolicitorColumn),String)
                End If
            End Get
            Set
                Me(Me.tableMortgageDetails.SolicitorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Packager() As String
            Get
                If Me.IsPackagerNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableMortgageDetails.PackagerColumn),String)
                End If
            End Get
            Set
                Me(Me.tableMortgageDetails.PackagerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Surveyor() As String
            Get
                If Me.IsSurveyorNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableMortgageDetails.SurveyorColumn),String)
                End If
            End Get
            Set
                Me(Me.tableMortgageDetails.SurveyorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Offer_Conditions() As String
            Get
                If Me.IsOffer_ConditionsNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableMortgageDetails.Offer_ConditionsColumn),String)
                End If
            End Get
            Set
                Me(Me.tableMortgageDetails.Offer_ConditionsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubmissionRef() As String
            Get
                If Me.IsSubmissionRefNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableMortgageDetails.SubmissionRefColumn),String)
                End If
            End Get
            Set
                Me(Me.tableMortgageDetails.SubmissionRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubmissionPlatform() As String
            Get
                If Me.IsSubmissionPlatformNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableMortgageDetails.SubmissionPlatformColumn),String)
                End If
            End Get
            Set
                Me(Me.tableMortgageDetails.SubmissionPlatformColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubmissionProgress() As String
            Get
                If Me.IsSubmissionProgressNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableMortgageDetails.SubmissionProgressColumn),String)
                End If
            End Get
            Set
                Me(Me.tableMortgageDetails.SubmissionProgressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UID() As String
            Get
                If Me.IsUIDNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableMortgageDetails.UIDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableMortgageDetails.UIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableMortgageDetails.Created_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_Date' in table 'MortgageDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMortgageDetails.Created_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableMortgageDetails.Created_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_By' in table 'MortgageDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMortgageDetails.Created_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableMortgageDetails.Last_Modified_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_Date' in table 'MortgageDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMortgageDetails.Last_Modified_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableMortgageDetails.Last_Modified_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_By' in table 'MortgageDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMortgageDetails.Last_Modified_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RateType() As String
            Get
                If Me.IsRateTypeNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableMortgageDetails.RateTypeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableMortgageDetails.RateTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cashback() As Boolean
            Get
                If Me.IsCashbackNull Then
                    Return CType(False,Boolean)
                Else
                    Return CType(Me(Me.tableMortgageDetails.CashbackColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tableMortgageDetails.CashbackColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CurrentRate() As Single
            Get
                Try 
                    Return CType(Me(Me.tableMortgageDetails.CurrentRateColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CurrentRate' in table 'MortgageDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMortgageDetails.CurrentRateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Offered_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableMortgageDetails.Offered_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Offered_Date' in table 'MortgageDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMortgageDetails.Offered_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Exchange_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableMortgageDetails.Exchange_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Exchange_Date' in table 'MortgageDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMortgageDetails.Exchange_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Fast_Track() As Boolean
            Get
                If Me.IsFast_TrackNull Then
                    Return CType(False,Boolean)
                Else
                    Return CType(Me(Me.tableMortgageDetails.Fast_TrackColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tableMortgageDetails.Fast_TrackColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Adverse() As Boolean
            Get
                If Me.IsAdverseNull Then
                    Return CType(False,Boolean)
                Else
                    Return CType(Me(Me.tableMortgageDetails.AdverseColumn),Boolean)
                End If
            End Get
            Set
                Me(Me.tableMortgageDetails.AdverseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Survey_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableMortgageDetails.Survey_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Survey_Date' in table 'MortgageDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMortgageDetails.Survey_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Target_Exchange_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableMortgageDetails.Target_Exchange_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Target_Exchange_Date' in table 'MortgageDetails' is DBNull." & _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableMortgageDetails.Target_Exchange_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TieInEndDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableMortgageDetails.TieInEndDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TieInEndDate' in table 'MortgageDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMortgageDetails.TieInEndDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ERP_Prepared_To_Pay() As String
            Get
                If Me.IsERP_Prepared_To_PayNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableMortgageDetails.ERP_Prepared_To_PayColumn),String)
                End If
            End Get
            Set
                Me(Me.tableMortgageDetails.ERP_Prepared_To_PayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Repayment_Vehicle() As String
            Get
                If Me.IsRepayment_VehicleNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableMortgageDetails.Repayment_VehicleColumn),String)
                End If
            End Get
            Set
                Me(Me.tableMortgageDetails.Repayment_VehicleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KeepRepayVehicleOnNewMort() As String
            Get
                If Me.IsKeepRepayVehicleOnNewMortNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableMortgageDetails.KeepRepayVehicleOnNewMortColumn),String)
                End If
            End Get
            Set
                Me(Me.tableMortgageDetails.KeepRepayVehicleOnNewMortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OffPanel() As String
            Get
                If Me.IsOffPanelNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableMortgageDetails.OffPanelColumn),String)
                End If
            End Get
            Set
                Me(Me.tableMortgageDetails.OffPanelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MBL_LenderID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableMortgageDetails.MBL_LenderIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MBL_LenderID' in table 'MortgageDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMortgageDetails.MBL_LenderIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Target_Completion_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableMortgageDetails.Target_Completion_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Target_Completion_Date' in table 'MortgageDetails' is DBN" & _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMortgageDetails.Target_Completion_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Target_Offered_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableMortgageDetails.Target_Offered_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Target_Offered_Date' in table 'MortgageDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMortgageDetails.Target_Offered_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BusinessType() As String
            Get
                If Me.IsBusinessTypeNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableMortgageDetails.BusinessTypeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableMortgageDetails.BusinessTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValuationType() As String
            Get
                If Me.IsValuationTypeNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableMortgageDetails.ValuationTypeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableMortgageDetails.ValuationTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ERP_Applicable() As String
            Get
                If Me.IsERP_ApplicableNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableMortgageDetails.ERP_ApplicableColumn),String)
                End If
            End Get
            Set
                Me(Me.tableMortgageDetails.ERP_ApplicableColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
