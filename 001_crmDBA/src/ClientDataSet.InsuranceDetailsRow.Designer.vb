Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class InsuranceDetailsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address_Line3() As String
            Get
                If Me.IsAddress_Line3Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableInsuranceDetails.Address_Line3Column),String)
                End If
            End Get
            Set
                Me(Me.tableInsuranceDetails.Address_Line3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address_Line4() As String
            Get
                If Me.IsAddress_Line4Null Then
                    Return ""
                Else
                    Return CType(Me(Me.tableInsuranceDetails.Address_Line4Column),String)
                End If
            End Get
            Set
                Me(Me.tableInsuranceDetails.Address_Line4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address_PostCode() As String
            Get
                If Me.IsAddress_PostCodeNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableInsuranceDetails.Address_PostCodeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableInsuranceDetails.Address_PostCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NumberOfBedrooms() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInsuranceDetails.NumberOfBedroomsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumberOfBedrooms' in table 'InsuranceDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInsuranceDetails.NumberOfBedroomsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property YearHouseBuilt() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInsuranceDetails.YearHouseBuiltColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'YearHouseBuilt' in table 'InsuranceDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInsuranceDetails.YearHouseBuiltColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Property_Type() As String
            Get
                If Me.IsProperty_TypeNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableInsuranceDetails.Property_TypeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableInsuranceDetails.Property_TypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Accepted_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableInsuranceDetails.Accepted_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Accepted_Date' in table 'InsuranceDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInsuranceDetails.Accepted_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property isPremium_Guaranteed() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableInsuranceDetails.isPremium_GuaranteedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'isPremium_Guaranteed' in table 'InsuranceDetails' is DBNull." & _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableInsuranceDetails.isPremium_GuaranteedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property hasWaiver() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableInsuranceDetails.hasWaiverColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hasWaiver' in table 'InsuranceDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInsuranceDetails.hasWaiverColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property hasTerminal_Illness_Benefit() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableInsuranceDetails.hasTerminal_Illness_BenefitColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hasTerminal_Illness_Benefit' in table 'InsuranceDetails' is " & _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInsuranceDetails.hasTerminal_Illness_BenefitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Level_Of_Income() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableInsuranceDetails.Level_Of_IncomeColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Level_Of_Income' in table 'InsuranceDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInsuranceDetails.Level_Of_IncomeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Payable_For() As String
            Get
                If Me.IsPayable_ForNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInsuranceDetails.Payable_ForColumn),String)
                End If
            End Get
            Set
                Me(Me.tableInsuranceDetails.Payable_ForColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Benefit_Basis() As String
            Get
                If Me.IsBenefit_BasisNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInsuranceDetails.Benefit_BasisColumn),String)
                End If
            End Get
            Set
                Me(Me.tableInsuranceDetails.Benefit_BasisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Benefit_Increase_Value() As String
            Get
                If Me.IsBenefit_Increase_ValueNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInsuranceDetails.Benefit_Increase_ValueColumn),String)
                End If
            End Get
            Set
                Me(Me.tableInsuranceDetails.Benefit_Increase_ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Deferred_Period() As String
            Get
                If Me.IsDeferred_PeriodNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInsuranceDetails.Deferred_PeriodColumn),String)
                End If
            End Get
            Set
                Me(Me.tableInsuranceDetails.Deferred_PeriodColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property hasGuaranteed_Minimum() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableInsuranceDetails.hasGuaranteed_MinimumColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hasGuaranteed_Minimum' in table 'InsuranceDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInsuranceDetails.hasGuaranteed_MinimumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Country_Advice_Given_In() As String
            Get
                If Me.IsCountry_Advice_Given_InNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableInsuranceDetails.Country_Advice_Given_InColumn),String)
                End If
            End Get
            Set
                Me(Me.tableInsuranceDetails.Country_Advice_Given_InColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CISumAssured() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInsuranceDetails.CISumAssuredColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CISumAssured' in table 'InsuranceDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInsuranceDetails.CISumAssuredColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPayable_First_Second_DeathNull() As Boolean
            Return Me.IsNull(Me.tableInsuranceDetails.Payable_First_Second_DeathColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPayable_First_Second_DeathNull()
            Me(Me.tableInsuranceDetails.Payable_First_Second_DeathColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTermNull() As Boolean
            Return Me.IsNull(Me.tableInsuranceDetails.TermColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTermNull()
            Me(Me.tableInsuranceDetails.TermColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSumAssuredNull() As Boolean
            Return Me.IsNull(Me.tableInsuranceDetails.SumAssuredColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSumAssuredNull()
            Me(Me.tableInsuranceDetails.SumAssuredColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBuildingsCoverNull() As Boolean
            Return Me.IsNull(Me.tableInsuranceDetails.BuildingsCoverColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBuildingsCoverNull()
            Me(Me.tableInsuranceDetails.BuildingsCoverColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBuildingsRebuildCostNull() As Boolean
            Return Me.IsNull(Me.tableInsuranceDetails.BuildingsRebuildCostColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBuildingsRebuildCostNull()
            Me(Me.tableInsuranceDetails.BuildingsRebuildCostColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBuildingsAcDNull() As Boolean
            Return Me.IsNull(Me.tableInsuranceDetails.BuildingsAcDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBuildingsAcDNull()
            Me(Me.tableInsuranceDetails.BuildingsAcDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContentsCoverNull() As Boolean
            Return Me.IsNull(Me.tableInsuranceDetails.ContentsCoverColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContentsCoverNull()
            Me(Me.tableInsuranceDetails.ContentsCoverColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContentsValueNull() As Boolean
            Return Me.IsNull(Me.tableInsuranceDetails.ContentsValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContentsValueNull()
            Me(Me.tableInsuranceDetails.ContentsValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContentsAcDNull() As Boolean
            Return Me.IsNull(Me.tableInsuranceDetails.ContentsAcDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContentsAcDNull()
            Me(Me.tableInsuranceDetails.ContentsAcDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUIDNull() As Boolean
            Return Me.IsNull(Me.tableInsuranceDetails.UIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUIDNull()
            Me(Me.tableInsuranceDetails.UIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_DateNull() As Boolean
            Return Me.IsNull(Me.tableInsuranceDetails.Created_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_DateNull()
            Me(Me.tableInsuranceDetails.Created_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_ByNull() As Boolean
            Return Me.IsNull(Me.tableInsuranceDetails.Created_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_ByNull()
            Me(Me.tableInsuranceDetails.Created_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_DateNull() As Boolean
            Return Me.IsNull(Me.tableInsuranceDetails.Last_Modified_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_DateNull()
            Me(Me.tableInsuranceDetails.Last_Modified_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_ByNull() As Boolean
            Return Me.IsNull(Me.tableInsuranceDetails.Last_Modified_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_ByNull()
            Me(Me.tableInsuranceDetails.Last_Modified_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddress_Line1Null() As Boolean
            Return Me.IsNull(Me.tableInsuranceDetails.Address_Line1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddress_Line1Null()
            Me(Me.tableInsuranceDetails.Address_Line1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddress_Line2Null() As Boolean
            Return Me.IsNull(Me.tableInsuranceDetails.Address_Line2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddress_Line2Null()
            Me(Me.tableInsuranceDetails.Address_Line2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddress_Line3Null() As Boolean
            Return Me.IsNull(Me.tableInsuranceDetails.Address_Line3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddress_Line3Null()
            Me(Me.tableInsuranceDetails.Address_Line3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddress_Line4Null() As Boolean
            Return Me.IsNull(Me.tableInsuranceDetails.Address_Line4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddress_Line4Null()
            Me(Me.tableInsuranceDetails.Address_Line4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddress_PostCodeNull() As Boolean
            Return Me.IsNull(Me.tableInsuranceDetails.Address_PostCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddress_PostCodeNull()
            Me(Me.tableInsuranceDetails.Address_PostCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumberOfBedroomsNull() As Boolean
            Return Me.IsNull(Me.tableInsuranceDetails.NumberOfBedroomsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumberOfBedroomsNull()
            Me(Me.tableInsuranceDetails.NumberOfBedroomsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsYearHouseBuiltNull() As Boolean
            Return Me.IsNull(Me.tableInsuranceDetails.YearHouseBuiltColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetYearHouseBuiltNull()
            Me(Me.tableInsuranceDetails.YearHouseBuiltColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProperty_TypeNull() As Boolean
            Return Me.IsNull(Me.tableInsuranceDetails.Property_TypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProperty_TypeNull()
            Me(Me.tableInsuranceDetails.Property_TypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAccepted_DateNull() As Boolean
            Return Me.IsNull(Me.tableInsuranceDetails.Accepted_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAccepted_DateNull()
            Me(Me.tableInsuranceDetails.Accepted_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsisPremium_GuaranteedNull() As Boolean
            Return Me.IsNull(Me.tableInsuranceDetails.isPremium_GuaranteedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetisPremium_GuaranteedNull()
            Me(Me.tableInsuranceDetails.isPremium_GuaranteedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IshasWaiverNull() As Boolean
            Return Me.IsNull(Me.tableInsuranceDetails.hasWaiverColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SethasWaiverNull()
            Me(Me.tableInsuranceDetails.hasWaiverColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IshasTerminal_Illness_BenefitNull() As Boolean
            Return Me.IsNull(Me.tableInsuranceDetails.hasTerminal_Illness_BenefitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SethasTerminal_Illness_BenefitNull()
            Me(Me.tableInsuranceDetails.hasTerminal_Illness_BenefitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLevel_Of_IncomeNull() As Boolean
            Return Me.IsNull(Me.tableInsuranceDetails.Level_Of_IncomeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLevel_Of_IncomeNull()
            Me(Me.tableInsuranceDetails.Level_Of_IncomeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPayable_ForNull() As Boolean
            Return Me.IsNull(Me.tableInsuranceDetails.Payable_ForColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPayable_ForNull()
            Me(Me.tableInsuranceDetails.Payable_ForColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBenefit_BasisNull() As Boolean
            Return Me.IsNull(Me.tableInsuranceDetails.Benefit_BasisColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBenefit_BasisNull()
            Me(Me.tableInsuranceDetails.Benefit_BasisColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBenefit_Increase_ValueNull() As Boolean
            Return Me.IsNull(Me.tableInsuranceDetails.Benefit_Increase_ValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBenefit_Increase_ValueNull()
            Me(Me.tableInsuranceDetails.Benefit_Increase_ValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDeferred_PeriodNull() As Boolean
            Return Me.IsNull(Me.tableInsuranceDetails.Deferred_PeriodColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDeferred_PeriodNull()
            Me(Me.tableInsuranceDetails.Deferred_PeriodColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IshasGuaranteed_MinimumNull() As Boolean
            Return Me.IsNull(Me.tableInsuranceDetails.hasGuaranteed_MinimumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SethasGuaranteed_MinimumNull()
            Me(Me.tableInsuranceDetails.hasGuaranteed_MinimumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCountry_Advice_Given_InNull() As Boolean
            Return Me.IsNull(Me.tableInsuranceDetails.Country_Advice_Given_InColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCountry_Advice_Given_InNull()
            Me(Me.tableInsuranceDetails.Country_Advice_Given_InColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCISumAssuredNull() As Boolean
            Return Me.IsNull(Me.tableInsuranceDetails.CISumAssuredColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCISumAssuredNull()
            Me(Me.tableInsuranceDetails.CISumAssuredColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Sub SetAddreessFields(ByVal AddressData As PropertyDetails)
            Me.Address_Line1 = AddressData.Addr1
            Me.Address_Line2 = AddressData.Addr2
            Me.Address_Line3 = AddressData.Addr3
            Me.Address_Line4 = AddressData.Addr4
            Me.Address_PostCode = AddressData.AddrPC
            Me.NumberOfBedrooms = AddressData.NumberBedrooms
            Me.Property_Type = AddressData.PropertyType
            Me.YearHouseBuilt = AddressData.ConstructionYear
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class CommissionsRow
        Inherits Global.System.Data.DataRow
        
        Private tableCommissions As CommissionsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCommissions = CType(Me.Table,CommissionsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientRef() As String
            Get
                Return CType(Me(Me.tableCommissions.ClientRefColumn),String)
            End Get
            Set
                Me(Me.tableCommissions.ClientRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProductID() As String
            Get
                Return CType(Me(Me.tableCommissions.ProductIDColumn),String)
            End Get
            Set
                Me(Me.tableCommissions.ProductIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As String
            Get
                Return CType(Me(Me.tableCommissions.IDColumn),String)
            End Get
            Set
                Me(Me.tableCommissions.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Provider() As String
            Get
                If Me.IsProviderNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableCommissions.ProviderColumn),String)
                End If
            End Get
            Set
                Me(Me.tableCommissions.ProviderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Basis() As String
            Get
                If Me.IsBasisNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableCommissions.BasisColumn),String)
                End If
            End Get
            Set
                Me(Me.tableCommissions.BasisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Process_Splits() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableCommissions.Process_SplitsColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Process_Splits' in table 'Commissions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommissions.Process_SplitsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Due_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCommissions.Due_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Due_Date' in table 'Commissions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommissions.Due_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Due_Amount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableCommissions.Due_AmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Due_Amount' in table 'Commissions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommissions.Due_AmountColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
