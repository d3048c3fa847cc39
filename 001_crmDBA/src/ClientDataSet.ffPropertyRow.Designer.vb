Option Strict Off
Option Explicit On

Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ffPropertyRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address_Line4() As String
            Get
                If (Me.IsAddress_Line4Null = true) Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffProperty.Address_Line4Column),String)
                End If
            End Get
            Set
                Me(Me.tableffProperty.Address_Line4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address_PostCode() As String
            Get
                If (Me.IsAddress_PostCodeNull = true) Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffProperty.Address_PostCodeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableffProperty.Address_PostCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NumberOfBedrooms() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableffProperty.NumberOfBedroomsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumberOfBedrooms' in table 'ffProperty' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableffProperty.NumberOfBedroomsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property YearHouseBuilt() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableffProperty.YearHouseBuiltColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'YearHouseBuilt' in table 'ffProperty' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableffProperty.YearHouseBuiltColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Property_Type() As String
            Get
                If (Me.IsProperty_TypeNull = true) Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffProperty.Property_TypeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableffProperty.Property_TypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExLocalAuthority() As String
            Get
                Try 
                    Return CType(Me(Me.tableffProperty.ExLocalAuthorityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExLocalAuthority' in table 'ffProperty' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableffProperty.ExLocalAuthorityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NewBuild() As String
            Get
                Try 
                    Return CType(Me(Me.tableffProperty.NewBuildColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NewBuild' in table 'ffProperty' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableffProperty.NewBuildColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FortyPercentOccupationBTL() As String
            Get
                Try 
                    Return CType(Me(Me.tableffProperty.FortyPercentOccupationBTLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FortyPercentOccupationBTL' in table 'ffProperty' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableffProperty.FortyPercentOccupationBTLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MainReasonForBuyingBTL() As String
            Get
                Try 
                    Return CType(Me(Me.tableffProperty.MainReasonForBuyingBTLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MainReasonForBuyingBTL' in table 'ffProperty' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableffProperty.MainReasonForBuyingBTLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SalesInfoUID() As String
            Get
                If (Me.IsSalesInfoUIDNull = true) Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableffProperty.SalesInfoUIDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableffProperty.SalesInfoUIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_DateNull() As Boolean
            Return Me.IsNull(Me.tableffProperty.Last_Modified_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_DateNull()
            Me(Me.tableffProperty.Last_Modified_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_ByNull() As Boolean
            Return Me.IsNull(Me.tableffProperty.Last_Modified_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_ByNull()
            Me(Me.tableffProperty.Last_Modified_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_DateNull() As Boolean
            Return Me.IsNull(Me.tableffProperty.Created_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_DateNull()
            Me(Me.tableffProperty.Created_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_ByNull() As Boolean
            Return Me.IsNull(Me.tableffProperty.Created_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_ByNull()
            Me(Me.tableffProperty.Created_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTenureNull() As Boolean
            Return Me.IsNull(Me.tableffProperty.TenureColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTenureNull()
            Me(Me.tableffProperty.TenureColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLeaseYearsNull() As Boolean
            Return Me.IsNull(Me.tableffProperty.LeaseYearsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLeaseYearsNull()
            Me(Me.tableffProperty.LeaseYearsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNonStandardNull() As Boolean
            Return Me.IsNull(Me.tableffProperty.NonStandardColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNonStandardNull()
            Me(Me.tableffProperty.NonStandardColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsShared_OwnershipNull() As Boolean
            Return Me.IsNull(Me.tableffProperty.Shared_OwnershipColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetShared_OwnershipNull()
            Me(Me.tableffProperty.Shared_OwnershipColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsShared_Ownership_PercentNull() As Boolean
            Return Me.IsNull(Me.tableffProperty.Shared_Ownership_PercentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetShared_Ownership_PercentNull()
            Me(Me.tableffProperty.Shared_Ownership_PercentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsShared_Ownership_BodyNull() As Boolean
            Return Me.IsNull(Me.tableffProperty.Shared_Ownership_BodyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetShared_Ownership_BodyNull()
            Me(Me.tableffProperty.Shared_Ownership_BodyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsShared_Ownership_RentNull() As Boolean
            Return Me.IsNull(Me.tableffProperty.Shared_Ownership_RentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetShared_Ownership_RentNull()
            Me(Me.tableffProperty.Shared_Ownership_RentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsShared_Ownership_ImproveNull() As Boolean
            Return Me.IsNull(Me.tableffProperty.Shared_Ownership_ImproveColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetShared_Ownership_ImproveNull()
            Me(Me.tableffProperty.Shared_Ownership_ImproveColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOnly_Property_1Null() As Boolean
            Return Me.IsNull(Me.tableffProperty.Only_Property_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOnly_Property_1Null()
            Me(Me.tableffProperty.Only_Property_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMain_Residence_1Null() As Boolean
            Return Me.IsNull(Me.tableffProperty.Main_Residence_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMain_Residence_1Null()
            Me(Me.tableffProperty.Main_Residence_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOther_Mortgages_1Null() As Boolean
            Return Me.IsNull(Me.tableffProperty.Other_Mortgages_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOther_Mortgages_1Null()
            Me(Me.tableffProperty.Other_Mortgages_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClear_Other_Mortgages_1Null() As Boolean
            Return Me.IsNull(Me.tableffProperty.Clear_Other_Mortgages_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClear_Other_Mortgages_1Null()
            Me(Me.tableffProperty.Clear_Other_Mortgages_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddress_Line1Null() As Boolean
            Return Me.IsNull(Me.tableffProperty.Address_Line1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddress_Line1Null()
            Me(Me.tableffProperty.Address_Line1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddress_Line2Null() As Boolean
            Return Me.IsNull(Me.tableffProperty.Address_Line2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddress_Line2Null()
            Me(Me.tableffProperty.Address_Line2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddress_Line3Null() As Boolean
            Return Me.IsNull(Me.tableffProperty.Address_Line3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddress_Line3Null()
            Me(Me.tableffProperty.Address_Line3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddress_Line4Null() As Boolean
            Return Me.IsNull(Me.tableffProperty.Address_Line4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddress_Line4Null()
            Me(Me.tableffProperty.Address_Line4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddress_PostCodeNull() As Boolean
            Return Me.IsNull(Me.tableffProperty.Address_PostCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddress_PostCodeNull()
            Me(Me.tableffProperty.Address_PostCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumberOfBedroomsNull() As Boolean
            Return Me.IsNull(Me.tableffProperty.NumberOfBedroomsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumberOfBedroomsNull()
            Me(Me.tableffProperty.NumberOfBedroomsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsYearHouseBuiltNull() As Boolean
            Return Me.IsNull(Me.tableffProperty.YearHouseBuiltColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetYearHouseBuiltNull()
            Me(Me.tableffProperty.YearHouseBuiltColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProperty_TypeNull() As Boolean
            Return Me.IsNull(Me.tableffProperty.Property_TypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProperty_TypeNull()
            Me(Me.tableffProperty.Property_TypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExLocalAuthorityNull() As Boolean
            Return Me.IsNull(Me.tableffProperty.ExLocalAuthorityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExLocalAuthorityNull()
            Me(Me.tableffProperty.ExLocalAuthorityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNewBuildNull() As Boolean
            Return Me.IsNull(Me.tableffProperty.NewBuildColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNewBuildNull()
            Me(Me.tableffProperty.NewBuildColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFortyPercentOccupationBTLNull() As Boolean
            Return Me.IsNull(Me.tableffProperty.FortyPercentOccupationBTLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFortyPercentOccupationBTLNull()
            Me(Me.tableffProperty.FortyPercentOccupationBTLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMainReasonForBuyingBTLNull() As Boolean
            Return Me.IsNull(Me.tableffProperty.MainReasonForBuyingBTLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMainReasonForBuyingBTLNull()
            Me(Me.tableffProperty.MainReasonForBuyingBTLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSalesInfoUIDNull() As Boolean
            Return Me.IsNull(Me.tableffProperty.SalesInfoUIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSalesInfoUIDNull()
            Me(Me.tableffProperty.SalesInfoUIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public ReadOnly Property Clone() As ffPropertyRow
            Get
                Dim x as ffPropertyRow = DirectCast(Me.Table.NewRow,ffPropertyRow)
                x.ItemArray = Me.ItemArray
                Return x
            End Get
        End Property
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ffInsuranceRow
        Inherits Global.System.Data.DataRow
        
        Private tableffInsurance As ffInsuranceDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableffInsurance = CType(Me.Table,ffInsuranceDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientRef() As String
            Get
                Return CType(Me(Me.tableffInsurance.ClientRefColumn),String)
            End Get
            Set
                Me(Me.tableffInsurance.ClientRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UID() As String
            Get
                Return CType(Me(Me.tableffInsurance.UIDColumn),String)
            End Get
            Set
                Me(Me.tableffInsurance.UIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableffInsurance.Last_Modified_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_Date' in table 'ffInsurance' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableffInsurance.Last_Modified_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableffInsurance.Last_Modified_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_By' in table 'ffInsurance' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableffInsurance.Last_Modified_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableffInsurance.Created_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_Date' in table 'ffInsurance' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableffInsurance.Created_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableffInsurance.Created_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_By' in table 'ffInsurance' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableffInsurance.Created_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FieldName() As String
            Get
                If (Me.IsFieldNameNull = true) Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffInsurance.FieldNameColumn),String)
                End If
            End Get
            Set
                Me(Me.tableffInsurance.FieldNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FieldValue() As String
            Get
                If (Me.IsFieldValueNull = true) Then
                    Return ""
                Else
                    Return CType(Me(Me.tableffInsurance.FieldValueColumn),String)
                End If
            End Get
            Set
                Me(Me.tableffInsurance.FieldValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SalesInfoUID() As String
            Get
                If (Me.IsSalesInfoUIDNull = true) Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableffInsurance.SalesInfoUIDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableffInsurance.SalesInfoUIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_DateNull() As Boolean
            Return Me.IsNull(Me.tableffInsurance.Last_Modified_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_DateNull()
            Me(Me.tableffInsurance.Last_Modified_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_ByNull() As Boolean
            Return Me.IsNull(Me.tableffInsurance.Last_Modified_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_ByNull()
            Me(Me.tableffInsurance.Last_Modified_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_DateNull() As Boolean
            Return Me.IsNull(Me.tableffInsurance.Created_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_DateNull()
            Me(Me.tableffInsurance.Created_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_ByNull() As Boolean
            Return Me.IsNull(Me.tableffInsurance.Created_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_ByNull()
            Me(Me.tableffInsurance.Created_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFieldNameNull() As Boolean
            Return Me.IsNull(Me.tableffInsurance.FieldNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFieldNameNull()
            Me(Me.tableffInsurance.FieldNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFieldValueNull() As Boolean
            Return Me.IsNull(Me.tableffInsurance.FieldValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFieldValueNull()
            Me(Me.tableffInsurance.FieldValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSalesInfoUIDNull() As Boolean
            Return Me.IsNull(Me.tableffInsurance.SalesInfoUIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSalesInfoUIDNull()
            Me(Me.tableffInsurance.SalesInfoUIDColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class SalesInfoRow
        Inherits Global.System.Data.DataRow
        
        Private tableSalesInfo As SalesInfoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSalesInfo = CType(Me.Table,SalesInfoDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientRef() As String
            Get
                Return CType(Me(Me.tableSalesInfo.ClientRefColumn),String)
            End Get
            Set
                Me(Me.tableSalesInfo.ClientRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSalesInfo.Last_Modified_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_Date' in table 'SalesInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesInfo.Last_Modified_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSalesInfo.Created_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_Date' in table 'SalesInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesInfo.Created_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesInfo.Created_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_By' in table 'SalesInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesInfo.Created_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesInfo.Last_Modified_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_By' in table 'SalesInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesInfo.Last_Modified_ByColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
