Option Strict Off
Option Explicit On

Partial Public Class ClientDataSet
    Inherits Global.System.Data.DataSet
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ClientFundsRow
        Inherits Global.System.Data.DataRow
        
        Private tableClientFunds As ClientFundsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableClientFunds = CType(Me.Table,ClientFundsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientRef() As String
            Get
                Return CType(Me(Me.tableClientFunds.ClientRefColumn),String)
            End Get
            Set
                Me(Me.tableClientFunds.ClientRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProductID() As String
            Get
                Return CType(Me(Me.tableClientFunds.ProductIDColumn),String)
            End Get
            Set
                Me(Me.tableClientFunds.ProductIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UID() As String
            Get
                Return CType(Me(Me.tableClientFunds.UIDColumn),String)
            End Get
            Set
                Me(Me.tableClientFunds.UIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClientFunds.Last_Modified_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_Date' in table 'ClientFunds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientFunds.Last_Modified_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClientFunds.Created_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_Date' in table 'ClientFunds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientFunds.Created_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableClientFunds.Created_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_By' in table 'ClientFunds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientFunds.Created_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableClientFunds.Last_Modified_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_By' in table 'ClientFunds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientFunds.Last_Modified_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FundRef() As String
            Get
                If Me.IsFundRefNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientFunds.FundRefColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientFunds.FundRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FundName() As String
            Get
                If Me.IsFundNameNull Then
                    Return ""
                Else
                    Return CType(Me(Me.tableClientFunds.FundNameColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientFunds.FundNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Units() As Integer
            Get
                If Me.IsUnitsNull Then
                    Return CType(0,Integer)
                Else
                    Return CType(Me(Me.tableClientFunds.UnitsColumn),Integer)
                End If
            End Get
            Set
                Me(Me.tableClientFunds.UnitsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Price() As Single
            Get
                If Me.IsPriceNull Then
                    Return CType(0,Single)
                Else
                    Return CType(Me(Me.tableClientFunds.PriceColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableClientFunds.PriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_DateNull() As Boolean
            Return Me.IsNull(Me.tableClientFunds.Last_Modified_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_DateNull()
            Me(Me.tableClientFunds.Last_Modified_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_DateNull() As Boolean
            Return Me.IsNull(Me.tableClientFunds.Created_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_DateNull()
            Me(Me.tableClientFunds.Created_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_ByNull() As Boolean
            Return Me.IsNull(Me.tableClientFunds.Created_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_ByNull()
            Me(Me.tableClientFunds.Created_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_ByNull() As Boolean
            Return Me.IsNull(Me.tableClientFunds.Last_Modified_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_ByNull()
            Me(Me.tableClientFunds.Last_Modified_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFundRefNull() As Boolean
            Return Me.IsNull(Me.tableClientFunds.FundRefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFundRefNull()
            Me(Me.tableClientFunds.FundRefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFundNameNull() As Boolean
            Return Me.IsNull(Me.tableClientFunds.FundNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFundNameNull()
            Me(Me.tableClientFunds.FundNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUnitsNull() As Boolean
            Return Me.IsNull(Me.tableClientFunds.UnitsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUnitsNull()
            Me(Me.tableClientFunds.UnitsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPriceNull() As Boolean
            Return Me.IsNull(Me.tableClientFunds.PriceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPriceNull()
            Me(Me.tableClientFunds.PriceColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ClientAddressRow
        Inherits Global.System.Data.DataRow
        
        Private tableClientAddress As ClientAddressDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableClientAddress = CType(Me.Table,ClientAddressDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientRef() As String
            Get
                Return CType(Me(Me.tableClientAddress.ClientRefColumn),String)
            End Get
            Set
                Me(Me.tableClientAddress.ClientRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FlatNumber() As String
            Get
                If Me.IsFlatNumberNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClientAddress.FlatNumberColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientAddress.FlatNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HouseNumber() As String
            Get
                If Me.IsHouseNumberNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClientAddress.HouseNumberColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientAddress.HouseNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HouseName() As String
            Get
                If Me.IsHouseNameNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClientAddress.HouseNameColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientAddress.HouseNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Street() As String
            Get
                If Me.IsStreetNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClientAddress.StreetColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientAddress.StreetColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property District() As String
            Get
                If Me.IsDistrictNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClientAddress.DistrictColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientAddress.DistrictColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Town() As String
            Get
                If Me.IsTownNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClientAddress.TownColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientAddress.TownColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property County() As String
            Get
                If Me.IsCountyNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClientAddress.CountyColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientAddress.CountyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Postcode() As String
            Get
                If Me.IsPostcodeNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClientAddress.PostcodeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientAddress.PostcodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DateMovedIn() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClientAddress.DateMovedInColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateMovedIn' in table 'ClientAddress' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientAddress.DateMovedInColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClientAddress.Last_Modified_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_Date' in table 'ClientAddress' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientAddress.Last_Modified_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableClientAddress.Last_Modified_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_By' in table 'ClientAddress' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientAddress.Last_Modified_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClientAddress.Created_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_Date' in table 'ClientAddress' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientAddress.Created_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableClientAddress.Created_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_By' in table 'ClientAddress' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientAddress.Created_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UID() As String
            Get
                Return CType(Me(Me.tableClientAddress.UIDColumn),String)
            End Get
            Set
                Me(Me.tableClientAddress.UIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFlatNumberNull() As Boolean
            Return Me.IsNull(Me.tableClientAddress.FlatNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFlatNumberNull()
            Me(Me.tableClientAddress.FlatNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseNumberNull() As Boolean
            Return Me.IsNull(Me.tableClientAddress.HouseNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseNumberNull()
            Me(Me.tableClientAddress.HouseNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseNameNull() As Boolean
            Return Me.IsNull(Me.tableClientAddress.HouseNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseNameNull()
            Me(Me.tableClientAddress.HouseNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStreetNull() As Boolean
            Return Me.IsNull(Me.tableClientAddress.StreetColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStreetNull()
            Me(Me.tableClientAddress.StreetColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDistrictNull() As Boolean
            Return Me.IsNull(Me.tableClientAddress.DistrictColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDistrictNull()
            Me(Me.tableClientAddress.DistrictColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTownNull() As Boolean
            Return Me.IsNull(Me.tableClientAddress.TownColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTownNull()
            Me(Me.tableClientAddress.TownColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCountyNull() As Boolean
            Return Me.IsNull(Me.tableClientAddress.CountyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCountyNull()
            Me(Me.tableClientAddress.CountyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPostcodeNull() As Boolean
            Return Me.IsNull(Me.tableClientAddress.PostcodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPostcodeNull()
            Me(Me.tableClientAddress.PostcodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDateMovedInNull() As Boolean
            Return Me.IsNull(Me.tableClientAddress.DateMovedInColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDateMovedInNull()
            Me(Me.tableClientAddress.DateMovedInColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_DateNull() As Boolean
            Return Me.IsNull(Me.tableClientAddress.Last_Modified_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_DateNull()
            Me(Me.tableClientAddress.Last_Modified_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_ByNull() As Boolean
            Return Me.IsNull(Me.tableClientAddress.Last_Modified_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_ByNull()
            Me(Me.tableClientAddress.Last_Modified_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_DateNull() As Boolean
            Return Me.IsNull(Me.tableClientAddress.Created_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_DateNull()
            Me(Me.tableClientAddress.Created_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_ByNull() As Boolean
            Return Me.IsNull(Me.tableClientAddress.Created_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_ByNull()
            Me(Me.tableClientAddress.Created_ByColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function Display() As String

            Dim ls_Result As String = ""

            If Not Me.IsHouseNameNull Then
                If Me.HouseName <> "" Then
                    ls_Result &= Me.HouseName & vbCrLf
                End If

            End If

            If Not Me.IsHouseNumberNull Then
                If Me.HouseNumber <> "" Then
                    ls_Result &= Me.HouseNumber.ToString & " "
                End If
            End If

            If Not Me.IsFlatNumberNull Then
                If Me.FlatNumber <> "" Then
                    ls_Result &= "Flat " & Me.FlatNumber.ToString & vbCrLf
                End If
            End If

            ls_Result &= Me.Street & vbCrLf
            ls_Result &= Me.Postcode & vbCrLf

            If Not Me.IsDateMovedInNull Then
                ls_Result &= "Date moved " & Me.DateMovedIn.ToShortDateString
            End If

            Return ls_Result

        End Function

        Public Overrides Function ToString() As String

            Dim sb As New System.Text.StringBuilder()
            If IsHouseNameNull = False Then
                If HouseName <> "" Then
                    sb.Append(Me.HouseName).Append(" ")
                End If
            End If
            If IsHouseNumberNull = False Then
                If HouseNumber <> "" Then
                    sb.Append(Me.HouseNumber.ToString()).Append(" ")
                End If
            End If
            If Me.IsFlatNumberNull = False Then
                If Me.FlatNumber <> "" Then
                    sb.Append("Flat ").Append(Me.FlatNumber.ToString()).Append(" ")
                End If
            End If
            sb.Append(Me.Street).Append(" ")
            sb.Append(Me.Postcode)

            Return sb.ToString()

        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ClientAddressesRow
        Inherits Global.System.Data.DataRow
        
        Private tableClientAddresses As ClientAddressesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableClientAddresses = CType(Me.Table,ClientAddressesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientRef() As String
            Get
                Return CType(Me(Me.tableClientAddresses.ClientRefColumn),String)
            End Get
            Set
                Me(Me.tableClientAddresses.ClientRefColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UID() As String
            Get
                Return CType(Me(Me.tableClientAddresses.UIDColumn),String)
            End Get
            Set
                Me(Me.tableClientAddresses.UIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClientAddresses.Last_Modified_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_Date' in table 'ClientAddresses' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientAddresses.Last_Modified_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Modified_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableClientAddresses.Last_Modified_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Last_Modified_By' in table 'ClientAddresses' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientAddresses.Last_Modified_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_By() As String
            Get
                Try 
                    Return CType(Me(Me.tableClientAddresses.Created_ByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_By' in table 'ClientAddresses' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientAddresses.Created_ByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Created_Date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableClientAddresses.Created_DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Created_Date' in table 'ClientAddresses' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientAddresses.Created_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientAddressUID() As String
            Get
                Try 
                    Return CType(Me(Me.tableClientAddresses.ClientAddressUIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClientAddressUID' in table 'ClientAddresses' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientAddresses.ClientAddressUIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Client() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClientAddresses.ClientColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Client' in table 'ClientAddresses' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClientAddresses.ClientColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address_Type() As String
            Get
                If Me.IsAddress_TypeNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClientAddresses.Address_TypeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClientAddresses.Address_TypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_DateNull() As Boolean
            Return Me.IsNull(Me.tableClientAddresses.Last_Modified_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_DateNull()
            Me(Me.tableClientAddresses.Last_Modified_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLast_Modified_ByNull() As Boolean
            Return Me.IsNull(Me.tableClientAddresses.Last_Modified_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLast_Modified_ByNull()
            Me(Me.tableClientAddresses.Last_Modified_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_ByNull() As Boolean
            Return Me.IsNull(Me.tableClientAddresses.Created_ByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreated_ByNull()
            Me(Me.tableClientAddresses.Created_ByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreated_DateNull() As Boolean
            Return Me.IsNull(Me.tableClientAddresses.Created_DateColumn)
        End Function
        
    End Class
    
End Class
