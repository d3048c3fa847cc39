''' <summary>
''' Builds ALTER TABLE statements as plain strings, either adding a column or changing a column's
''' type, for SQL Server types (SqlDbType) or for AccessDbType names. Each public overload passes
''' its arguments and a mode to a private AlterTableSQL or AlterTableAccess method. That method
''' calls AlterTableAgnosticToDataBaseTypeString, which lays out the statement with a "~" where the
''' type keyword goes. The caller then fills the "~" with the upper-cased enum name. A length of -1
''' leaves out the size clause. No state is kept, so the calls can be made in any order.
''' </summary>
Public Class UpGradeSqlHelpers
#Region "Generate SQL for numberic datatypes."
    ''' <summary>
    ''' Without a length, the statement has no size clause.
    ''' </summary>
    Public Shared Function AlterColumDataTypeSQL(ByVal TableName As String, ByVal ColumName As String, ByVal SQLType As SqlDbType, ByVal AllowNull As Boolean) As String
        ' Passing -1 as an Integer picks the Integer overload, so
        ' AlterColumDataTypeSQL("Client","Age",SqlDbType.Int,False) gives "ALTER TABLE [Client]
        ' ALTER COLUMN [Age] INT NOT NULL".
        Return AlterColumDataTypeSQL(TableName, ColumName, SQLType, AllowNull, -1)
    End Function
    ''' <summary>
    ''' Any length other than -1, including 0, is written in parentheses after the type. There is no
    ''' Double overload here, so an ALTER COLUMN statement cannot carry a precision and scale pair.
    ''' </summary>
    Public Shared Function AlterColumDataTypeSQL(ByVal TableName As String, ByVal ColumName As String, ByVal SQLType As SqlDbType, ByVal AllowNull As Boolean, ByVal length As Integer) As String
        Return AlterTableSQL(TableName, ColumName, AlterTableMode.ALTER_COLUMN, SQLType, AllowNull, length)
    End Function

    ''' <summary>
    ''' Works like the SQL Server overloads, except that the type keyword comes from the upper-cased
    ''' AccessDbType name.
    ''' </summary>
    Public Shared Function AlterColumDataTypeAccess(ByVal TableName As String, ByVal ColumName As String, ByVal AccessType As AccessDbType, ByVal AllowNull As Boolean) As String
        Return AlterColumDataTypeAccess(TableName, ColumName, AccessType, AllowNull, -1)
    End Function
    Public Shared Function AlterColumDataTypeAccess(ByVal TableName As String, ByVal ColumName As String, ByVal AccessType As AccessDbType, ByVal AllowNull As Boolean, ByVal length As Integer) As String
        Return AlterTableAccess(TableName, ColumName, AlterTableMode.ALTER_COLUMN, AccessType, AllowNull, length)
    End Function

#End Region

#Region "Generate SQL for adding numberic datatypes."
    ''' <summary>
    ''' Uses the same -1 sentinel as the ALTER COLUMN overloads; only the mode differs.
    ''' </summary>
    Public Shared Function AddColumSQL(ByVal TableName As String, ByVal ColumName As String, ByVal SQLType As SqlDbType, ByVal AllowNull As Boolean) As String
        Return AlterTableSQL(TableName, ColumName, AlterTableMode.ADD, SQLType, AllowNull, -1)
    End Function
    Public Shared Function AddColumSQL(ByVal TableName As String, ByVal ColumName As String, ByVal SQLType As SqlDbType, ByVal AllowNull As Boolean, ByVal length As Integer) As String
        Return AlterTableSQL(TableName, ColumName, AlterTableMode.ADD, SQLType, AllowNull, length)
    End Function
    ''' <summary>
    ''' The Double carries precision and scale. 18.2 gives "(18,2)", but 18.10 gives "(18,1)"
    ''' because a Double drops trailing zeros.
    ''' </summary>
    Public Shared Function AddColumSQL(ByVal TableName As String, ByVal ColumName As String, ByVal SQLType As SqlDbType, ByVal AllowNull As Boolean, ByVal length As Double) As String
        ' A Double argument binds to the Double overload of AlterTableSQL, which splits the
        ' value's text form at the decimal point. A whole value such as 10.0 prints as "10", so it
        ' writes "(10)" with no scale.
        Return AlterTableSQL(TableName, ColumName, AlterTableMode.ADD, SQLType, AllowNull, length)
    End Function

    Public Shared Function AddColumAccess(ByVal TableName As String, ByVal ColumName As String, ByVal AccessType As AccessDbType, ByVal AllowNull As Boolean) As String
        Return AlterTableAccess(TableName, ColumName, AlterTableMode.ADD, AccessType, AllowNull, -1)
    End Function
    Public Shared Function AddColumAccess(ByVal TableName As String, ByVal ColumName As String, ByVal AccessType As AccessDbType, ByVal AllowNull As Boolean, ByVal length As Integer) As String
        Return AlterTableAccess(TableName, ColumName, AlterTableMode.ADD, AccessType, AllowNull, length)
    End Function
#End Region

    ''' <summary>
    ''' Every statement ends with this clause, so both ADD and ALTER COLUMN state whether the column
    ''' takes nulls.
    ''' </summary>
    Private Shared Function NullString(ByVal AllowNulls As Boolean) As String
        If AllowNulls Then Return "NULL"
        Return "NOT NULL"
    End Function
    ''' <summary>
    ''' Names become SQL keywords once "_" is turned into a space, so ALTER_COLUMN is written as
    ''' "ALTER COLUMN".
    ''' </summary>
    Private Enum AlterTableMode
        ADD
        ALTER_COLUMN
    End Enum
    Private Shared Function AlterTableSQL(ByVal TableName As String, ByVal Columb As String, ByVal mode As AlterTableMode, ByVal SQLType As SqlDbType, ByVal AllowNull As Boolean, ByVal length As Integer) As String
        ' The "~" placeholder becomes the upper-cased enum name, so
        ' AddColumSQL("Client","Notes",SqlDbType.NVarChar,True,50) gives "ALTER TABLE [Client]
        ' ADD [Notes] NVARCHAR(50) NULL". A "~" inside a table or column name would also be
        ' replaced.
        Return AlterTableAgnosticToDataBaseTypeString(TableName, Columb, mode, length, AllowNull).Replace("~", SQLType.ToString.ToUpper)
    End Function

    ''' <summary>
    ''' Fills the "~" the same way as the Integer version. For example,
    ''' AddColumSQL("Orders","Total",SqlDbType.Decimal,False,18.2) gives "ALTER TABLE [Orders] ADD
    ''' [Total] DECIMAL(18,2) NOT NULL".
    ''' </summary>
    Private Shared Function AlterTableSQL(ByVal TableName As String, ByVal Columb As String, ByVal mode As AlterTableMode, ByVal SQLType As SqlDbType, ByVal AllowNull As Boolean, ByVal length As Double) As String
        Return AlterTableAgnosticToDataBaseTypeString(TableName, Columb, mode, length, AllowNull).Replace("~", SQLType.ToString.ToUpper)
    End Function

    ''' <summary>
    ''' Access types go only through the Integer length path, so they never get a precision and
    ''' scale pair.
    ''' </summary>
    Private Shared Function AlterTableAccess(ByVal TableName As String, ByVal Columb As String, ByVal mode As AlterTableMode, ByVal AccessDBType As AccessDbType, ByVal AllowNull As Boolean, ByVal length As Integer) As String
        Return AlterTableAgnosticToDataBaseTypeString(TableName, Columb, mode, length, AllowNull).Replace("~", AccessDBType.ToString.ToUpper)
    End Function

    ''' <summary>
    ''' Leaves "~" where the type keyword goes, for the caller to fill. Table and column names are
    ''' wrapped in square brackets but otherwise inserted as given.
    ''' </summary>
    Private Shared Function AlterTableAgnosticToDataBaseTypeString(ByVal TableName As String, ByVal Columb As String, ByVal mode As AlterTableMode, ByVal length As Integer, ByVal AllowNull As Boolean) As String
        ' A length of -1 means no size clause is written, as with INT or DATETIME.
        If length.Equals(-1) Then
            Return String.Format("ALTER TABLE [{0}] {1} [{2}] ~ {3}", TableName, mode.ToString.Replace("_", " "), Columb, NullString(AllowNull))
        Else
            ' A length of 50 gives "~(50)", which the caller turns into, for example,
            ' "NVARCHAR(50)".
            Return String.Format("ALTER TABLE [{0}] {1} [{2}] ~({3}) {4}", TableName, mode.ToString.Replace("_", " "), Columb, length, NullString(AllowNull))
        End If
    End Function

    ''' <summary>
    ''' Uses the same layout as the Integer version. Only the way the length is written differs.
    ''' </summary>
    Private Shared Function AlterTableAgnosticToDataBaseTypeString(ByVal TableName As String, ByVal Columb As String, ByVal mode As AlterTableMode, ByVal length As Double, ByVal AllowNull As Boolean) As String
        If length.Equals(-1) Then
            Return String.Format("ALTER TABLE [{0}] {1} [{2}] ~ {3}", TableName, mode.ToString.Replace("_", " "), Columb, NullString(AllowNull))
        Else
            ' A decimal point becomes a comma so that precision and scale are written as two
            ' arguments.
            Return String.Format("ALTER TABLE [{0}] {1} [{2}] ~({3}) {4}", TableName, mode.ToString.Replace("_", " "), Columb, length.ToString.Replace(".", ","), NullString(AllowNull))
        End If
    End Function
End Class
