Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data: the Sesame submission details of a product
'''(tables SesameMortgageDetails and SesameInsuranceDetails), keyed by ClientRef and ID. Column
'''types follow the SqlDbType of each parameter in SesameData; text columns read "" for DBNull.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class dsSesame
    Inherits Global.System.Data.DataSet

    Private tableMortgageDetails As MortgageDetailsDataTable

    Private tableInsuranceDetails As InsuranceDetailsDataTable

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsSesame"
        Me.tableMortgageDetails = New MortgageDetailsDataTable
        MyBase.Tables.Add(Me.tableMortgageDetails)
        Me.tableInsuranceDetails = New InsuranceDetailsDataTable
        MyBase.Tables.Add(Me.tableInsuranceDetails)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public ReadOnly Property MortgageDetails() As MortgageDetailsDataTable
        Get
            Return Me.tableMortgageDetails
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public ReadOnly Property InsuranceDetails() As InsuranceDetailsDataTable
        Get
            Return Me.tableInsuranceDetails
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class MortgageDetailsDataTable
        Inherits Global.System.Data.DataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "MortgageDetails"
            Me.BeginInit
            Me.Columns.Add(New Global.System.Data.DataColumn("ClientRef", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("ID", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("LenderID", GetType(Global.System.Int32), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("PackagerID", GetType(Global.System.Int32), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("RepaymentType", GetType(Global.System.Int32), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("SchemaVer", GetType(Global.System.Int32), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("DateBusinessWritten", GetType(Global.System.DateTime), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("Address1", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("Address2", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("Address3", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("Address4", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("PostCode", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("BOA", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("ProcFee", GetType(Global.System.Decimal), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("ClientFee", GetType(Global.System.Decimal), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("AmtBorrowed", GetType(Global.System.Decimal), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("MTerm", GetType(Global.System.Int32), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("SelfCert", GetType(Global.System.Boolean), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("HLTV", GetType(Global.System.Boolean), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("ForeignCurrencyInd", GetType(Global.System.Boolean), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("ConsDebtInd", GetType(Global.System.Boolean), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("RTB", GetType(Global.System.Boolean), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("ClientTitle1", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("ClientFirstName1", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("ClientSurname1", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("ClientDOB1", GetType(Global.System.DateTime), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("ClientTitle2", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("ClientFirstName2", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("ClientSurname2", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("ClientDOB2", GetType(Global.System.DateTime), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("Holder", GetType(Global.System.Int32), Nothing, Global.System.Data.MappingType.Element))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("ClientRef"), Me.Columns("ID")}
            Me.EndInit
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As MortgageDetailsRow
            Get
                Return CType(Me.Rows(index),MortgageDetailsRow)
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewMortgageDetailsRow() As MortgageDetailsRow
            Return CType(Me.NewRow,MortgageDetailsRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub AddMortgageDetailsRow(ByVal row As MortgageDetailsRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MortgageDetailsDataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MortgageDetailsRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MortgageDetailsRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class MortgageDetailsRow
        Inherits Global.System.Data.DataRow

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientRef() As String
            Get
                If Me.IsNull("ClientRef") Then
                    Return String.Empty
                End If
                Return CType(Me("ClientRef"),String)
            End Get
            Set
                Me("ClientRef") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As String
            Get
                If Me.IsNull("ID") Then
                    Return String.Empty
                End If
                Return CType(Me("ID"),String)
            End Get
            Set
                Me("ID") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LenderID() As Integer
            Get
                Try 
                    Return CType(Me("LenderID"),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LenderID' in table 'MortgageDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me("LenderID") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PackagerID() As Integer
            Get
                Try 
                    Return CType(Me("PackagerID"),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PackagerID' in table 'MortgageDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me("PackagerID") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RepaymentType() As Integer
            Get
                Try 
                    Return CType(Me("RepaymentType"),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RepaymentType' in table 'MortgageDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me("RepaymentType") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SchemaVer() As Integer
            Get
                Try 
                    Return CType(Me("SchemaVer"),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SchemaVer' in table 'MortgageDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me("SchemaVer") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DateBusinessWritten() As Date
            Get
                Try 
                    Return CType(Me("DateBusinessWritten"),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateBusinessWritten' in table 'MortgageDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me("DateBusinessWritten") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address1() As String
            Get
                If Me.IsNull("Address1") Then
                    Return String.Empty
                End If
                Return CType(Me("Address1"),String)
            End Get
            Set
                Me("Address1") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address2() As String
            Get
                If Me.IsNull("Address2") Then
                    Return String.Empty
                End If
                Return CType(Me("Address2"),String)
            End Get
            Set
                Me("Address2") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address3() As String
            Get
                If Me.IsNull("Address3") Then
                    Return String.Empty
                End If
                Return CType(Me("Address3"),String)
            End Get
            Set
                Me("Address3") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address4() As String
            Get
                If Me.IsNull("Address4") Then
                    Return String.Empty
                End If
                Return CType(Me("Address4"),String)
            End Get
            Set
                Me("Address4") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PostCode() As String
            Get
                If Me.IsNull("PostCode") Then
                    Return String.Empty
                End If
                Return CType(Me("PostCode"),String)
            End Get
            Set
                Me("PostCode") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BOA() As String
            Get
                If Me.IsNull("BOA") Then
                    Return String.Empty
                End If
                Return CType(Me("BOA"),String)
            End Get
            Set
                Me("BOA") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProcFee() As Decimal
            Get
                Try 
                    Return CType(Me("ProcFee"),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProcFee' in table 'MortgageDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me("ProcFee") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientFee() As Decimal
            Get
                Try 
                    Return CType(Me("ClientFee"),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClientFee' in table 'MortgageDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me("ClientFee") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AmtBorrowed() As Decimal
            Get
                Try 
                    Return CType(Me("AmtBorrowed"),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AmtBorrowed' in table 'MortgageDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me("AmtBorrowed") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MTerm() As Integer
            Get
                Try 
                    Return CType(Me("MTerm"),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MTerm' in table 'MortgageDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me("MTerm") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SelfCert() As Boolean
            Get
                Try 
                    Return CType(Me("SelfCert"),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SelfCert' in table 'MortgageDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me("SelfCert") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HLTV() As Boolean
            Get
                Try 
                    Return CType(Me("HLTV"),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HLTV' in table 'MortgageDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me("HLTV") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ForeignCurrencyInd() As Boolean
            Get
                Try 
                    Return CType(Me("ForeignCurrencyInd"),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ForeignCurrencyInd' in table 'MortgageDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me("ForeignCurrencyInd") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ConsDebtInd() As Boolean
            Get
                Try 
                    Return CType(Me("ConsDebtInd"),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ConsDebtInd' in table 'MortgageDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me("ConsDebtInd") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RTB() As Boolean
            Get
                Try 
                    Return CType(Me("RTB"),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RTB' in table 'MortgageDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me("RTB") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientTitle1() As String
            Get
                If Me.IsNull("ClientTitle1") Then
                    Return String.Empty
                End If
                Return CType(Me("ClientTitle1"),String)
            End Get
            Set
                Me("ClientTitle1") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientFirstName1() As String
            Get
                If Me.IsNull("ClientFirstName1") Then
                    Return String.Empty
                End If
                Return CType(Me("ClientFirstName1"),String)
            End Get
            Set
                Me("ClientFirstName1") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientSurname1() As String
            Get
                If Me.IsNull("ClientSurname1") Then
                    Return String.Empty
                End If
                Return CType(Me("ClientSurname1"),String)
            End Get
            Set
                Me("ClientSurname1") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientDOB1() As Date
            Get
                Try 
                    Return CType(Me("ClientDOB1"),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClientDOB1' in table 'MortgageDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me("ClientDOB1") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientTitle2() As String
            Get
                If Me.IsNull("ClientTitle2") Then
                    Return String.Empty
                End If
                Return CType(Me("ClientTitle2"),String)
            End Get
            Set
                Me("ClientTitle2") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientFirstName2() As String
            Get
                If Me.IsNull("ClientFirstName2") Then
                    Return String.Empty
                End If
                Return CType(Me("ClientFirstName2"),String)
            End Get
            Set
                Me("ClientFirstName2") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientSurname2() As String
            Get
                If Me.IsNull("ClientSurname2") Then
                    Return String.Empty
                End If
                Return CType(Me("ClientSurname2"),String)
            End Get
            Set
                Me("ClientSurname2") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientDOB2() As Date
            Get
                Try 
                    Return CType(Me("ClientDOB2"),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClientDOB2' in table 'MortgageDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me("ClientDOB2") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Holder() As Integer
            Get
                Try 
                    Return CType(Me("Holder"),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Holder' in table 'MortgageDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me("Holder") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPackagerIDNull() As Boolean
            Return Me.IsNull("PackagerID")
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDateBusinessWrittenNull() As Boolean
            Return Me.IsNull("DateBusinessWritten")
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClientDOB1Null() As Boolean
            Return Me.IsNull("ClientDOB1")
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClientDOB2Null() As Boolean
            Return Me.IsNull("ClientDOB2")
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPackagerIDNull()
            Me("PackagerID") = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class InsuranceDetailsDataTable
        Inherits Global.System.Data.DataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "InsuranceDetails"
            Me.BeginInit
            Me.Columns.Add(New Global.System.Data.DataColumn("ClientRef", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("ID", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("InsurerID", GetType(Global.System.Int32), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("GINetwork", GetType(Global.System.Int32), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("ProductID", GetType(Global.System.Int32), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("SchemaVer", GetType(Global.System.Int32), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("DateBusinessWritten", GetType(Global.System.DateTime), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("Address1", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("Address2", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("Address3", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("Address4", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("PostCode", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("BOA", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("InitCommission", GetType(Global.System.Decimal), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("ClientFee", GetType(Global.System.Decimal), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("PremAmt", GetType(Global.System.Decimal), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("PremFreq", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("Passporting", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("ClientTitle1", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("ClientFirstName1", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("ClientSurname1", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("ClientDOB1", GetType(Global.System.DateTime), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("ClientTitle2", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("ClientFirstName2", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("ClientSurname2", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("ClientDOB2", GetType(Global.System.DateTime), Nothing, Global.System.Data.MappingType.Element))
            Me.Columns.Add(New Global.System.Data.DataColumn("Holder", GetType(Global.System.Int32), Nothing, Global.System.Data.MappingType.Element))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("ClientRef"), Me.Columns("ID")}
            Me.EndInit
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As InsuranceDetailsRow
            Get
                Return CType(Me.Rows(index),InsuranceDetailsRow)
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewInsuranceDetailsRow() As InsuranceDetailsRow
            Return CType(Me.NewRow,InsuranceDetailsRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub AddInsuranceDetailsRow(ByVal row As InsuranceDetailsRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New InsuranceDetailsDataTable
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New InsuranceDetailsRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(InsuranceDetailsRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class InsuranceDetailsRow
        Inherits Global.System.Data.DataRow

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientRef() As String
            Get
                If Me.IsNull("ClientRef") Then
                    Return String.Empty
                End If
                Return CType(Me("ClientRef"),String)
            End Get
            Set
                Me("ClientRef") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As String
            Get
                If Me.IsNull("ID") Then
                    Return String.Empty
                End If
                Return CType(Me("ID"),String)
            End Get
            Set
                Me("ID") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InsurerID() As Integer
            Get
                Try 
                    Return CType(Me("InsurerID"),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InsurerID' in table 'InsuranceDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me("InsurerID") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GINetwork() As Integer
            Get
                Try 
                    Return CType(Me("GINetwork"),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GINetwork' in table 'InsuranceDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me("GINetwork") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProductID() As Integer
            Get
                Try 
                    Return CType(Me("ProductID"),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProductID' in table 'InsuranceDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me("ProductID") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SchemaVer() As Integer
            Get
                Try 
                    Return CType(Me("SchemaVer"),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SchemaVer' in table 'InsuranceDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me("SchemaVer") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DateBusinessWritten() As Date
            Get
                Try 
                    Return CType(Me("DateBusinessWritten"),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateBusinessWritten' in table 'InsuranceDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me("DateBusinessWritten") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address1() As String
            Get
                If Me.IsNull("Address1") Then
                    Return String.Empty
                End If
                Return CType(Me("Address1"),String)
            End Get
            Set
                Me("Address1") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address2() As String
            Get
                If Me.IsNull("Address2") Then
                    Return String.Empty
                End If
                Return CType(Me("Address2"),String)
            End Get
            Set
                Me("Address2") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address3() As String
            Get
                If Me.IsNull("Address3") Then
                    Return String.Empty
                End If
                Return CType(Me("Address3"),String)
            End Get
            Set
                Me("Address3") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address4() As String
            Get
                If Me.IsNull("Address4") Then
                    Return String.Empty
                End If
                Return CType(Me("Address4"),String)
            End Get
            Set
                Me("Address4") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PostCode() As String
            Get
                If Me.IsNull("PostCode") Then
                    Return String.Empty
                End If
                Return CType(Me("PostCode"),String)
            End Get
            Set
                Me("PostCode") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BOA() As String
            Get
                If Me.IsNull("BOA") Then
                    Return String.Empty
                End If
                Return CType(Me("BOA"),String)
            End Get
            Set
                Me("BOA") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InitCommission() As Decimal
            Get
                Try 
                    Return CType(Me("InitCommission"),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InitCommission' in table 'InsuranceDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me("InitCommission") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientFee() As Decimal
            Get
                Try 
                    Return CType(Me("ClientFee"),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClientFee' in table 'InsuranceDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me("ClientFee") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PremAmt() As Decimal
            Get
                Try 
                    Return CType(Me("PremAmt"),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PremAmt' in table 'InsuranceDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me("PremAmt") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PremFreq() As String
            Get
                If Me.IsNull("PremFreq") Then
                    Return String.Empty
                End If
                Return CType(Me("PremFreq"),String)
            End Get
            Set
                Me("PremFreq") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Passporting() As String
            Get
                If Me.IsNull("Passporting") Then
                    Return String.Empty
                End If
                Return CType(Me("Passporting"),String)
            End Get
            Set
                Me("Passporting") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientTitle1() As String
            Get
                If Me.IsNull("ClientTitle1") Then
                    Return String.Empty
                End If
                Return CType(Me("ClientTitle1"),String)
            End Get
            Set
                Me("ClientTitle1") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientFirstName1() As String
            Get
                If Me.IsNull("ClientFirstName1") Then
                    Return String.Empty
                End If
                Return CType(Me("ClientFirstName1"),String)
            End Get
            Set
                Me("ClientFirstName1") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientSurname1() As String
            Get
                If Me.IsNull("ClientSurname1") Then
                    Return String.Empty
                End If
                Return CType(Me("ClientSurname1"),String)
            End Get
            Set
                Me("ClientSurname1") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientDOB1() As Date
            Get
                Try 
                    Return CType(Me("ClientDOB1"),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClientDOB1' in table 'InsuranceDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me("ClientDOB1") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientTitle2() As String
            Get
                If Me.IsNull("ClientTitle2") Then
                    Return String.Empty
                End If
                Return CType(Me("ClientTitle2"),String)
            End Get
            Set
                Me("ClientTitle2") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientFirstName2() As String
            Get
                If Me.IsNull("ClientFirstName2") Then
                    Return String.Empty
                End If
                Return CType(Me("ClientFirstName2"),String)
            End Get
            Set
                Me("ClientFirstName2") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientSurname2() As String
            Get
                If Me.IsNull("ClientSurname2") Then
                    Return String.Empty
                End If
                Return CType(Me("ClientSurname2"),String)
            End Get
            Set
                Me("ClientSurname2") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientDOB2() As Date
            Get
                Try 
                    Return CType(Me("ClientDOB2"),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClientDOB2' in table 'InsuranceDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me("ClientDOB2") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Holder() As Integer
            Get
                Try 
                    Return CType(Me("Holder"),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Holder' in table 'InsuranceDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me("Holder") = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClientDOB1Null() As Boolean
            Return Me.IsNull("ClientDOB1")
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClientDOB2Null() As Boolean
            Return Me.IsNull("ClientDOB2")
        End Function
    End Class
End Class
