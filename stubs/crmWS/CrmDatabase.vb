' Stand-in for the crmWS web service: the store behind it. The data lives in one SQLite file (Mono's
' Mono.Data.Sqlite); the tables are made from crmDBA's typed DataSets, so they have the columns the
' client reads and writes.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite
Imports crmDBA

''' <summary>
''' One open SQLite connection. Requests are served one at a time, so nothing here is shared
''' between threads.
''' </summary>
Public Class CrmDatabase
    Private Const DateFormat As String = "yyyy-MM-dd HH:mm:ss"

    Private m_Connection As SqliteConnection
    Private m_Columns As New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)
    ''' <summary>
    ''' The names of the identity keys that the DataSets declare as Integer (SQL Server's int); SQLite
    ''' reads its INTEGER PRIMARY KEY back as a long.
    ''' </summary>
    Private m_IntegerKeys As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
    ''' <summary>
    ''' How many of the DataSets' columns of each name have each type.
    ''' </summary>
    Private m_ColumnTypes As New Dictionary(Of String, Dictionary(Of Type, Integer))(StringComparer.OrdinalIgnoreCase)

    ''' <summary>
    ''' Tables the client keeps only for itself (UserData.Network is its connection list) or that
    ''' no load fills (ClientDataSet.Reports) have no database table.
    ''' </summary>
    Private Shared ReadOnly NotStored As String() = {"UserData.Network", "ClientDataSet.Reports", "ContactData.ContactsProducts"}

    ''' <summary>
    ''' Tables that no typed DataSet describes: RWL (loadUser3 sends it as an extra table; its
    ''' columns are those of the upgrade that made it), the audit rows the client inserts (numbered
    ''' by the [id] that View Audit Data selects), the tokens this server hands out, the saved ad-hoc
    ''' reports (crmReports' KeyReporting) and the corporate submission states with their fixed IDs
    ''' (crmDBA's upgrade makes them), then the sourcing systems that the same upgrade writes into
    ''' dsCorporate's SourcingSystem table, and the setup values and NPWStatus list items of its
    ''' UpgradeCheck.Upgrade340 (each once: a value or item the database holds stays as it is).
    ''' </summary>
    Private Shared ReadOnly ExtraTables As String() = {
        "CREATE TABLE IF NOT EXISTS [RWL] ([UID] TEXT COLLATE NOCASE, [Last_Modified_Date] DATETIME, [Last_Modified_By] TEXT COLLATE NOCASE, [Created_Date] DATETIME, [Created_By] TEXT COLLATE NOCASE, [Seq] FLOAT, [ProductType] TEXT COLLATE NOCASE, [GroupName] TEXT COLLATE NOCASE, [GroupSelectionRequired] BIT, [TreeText] TEXT COLLATE NOCASE, [TreeType] TEXT COLLATE NOCASE, [OutputText] TEXT COLLATE NOCASE, [FormatOptions] TEXT COLLATE NOCASE, [SelectWhere] TEXT COLLATE NOCASE)",
        "CREATE TABLE IF NOT EXISTS [SystemAudit] ([id] INTEGER PRIMARY KEY, [Type] TEXT COLLATE NOCASE, [BatchId] TEXT COLLATE NOCASE, [CreatedDateTime] DATETIME, [Amending_User] TEXT COLLATE NOCASE, [ItemChanged] TEXT COLLATE NOCASE, [Field] TEXT COLLATE NOCASE, [OriginalValue] TEXT COLLATE NOCASE, [NewValue] TEXT COLLATE NOCASE, [RecordState] TEXT COLLATE NOCASE)",
        "CREATE TABLE IF NOT EXISTS [WSTokens] ([Token] TEXT PRIMARY KEY, [UserRef] TEXT, [Issued] DATETIME)",
        "CREATE TABLE IF NOT EXISTS [AdHockReports] ([id] INTEGER PRIMARY KEY, [Name] TEXT COLLATE NOCASE, [ReportXml] TEXT, [Branch] TEXT COLLATE NOCASE, [UserName] TEXT COLLATE NOCASE, [Type] TEXT COLLATE NOCASE)",
        "CREATE TABLE IF NOT EXISTS [CorporateSubmissionStatusCode] ([ID] INT PRIMARY KEY, [Description] TEXT COLLATE NOCASE)",
        "INSERT OR IGNORE INTO [CorporateSubmissionStatusCode] ([ID], [Description]) VALUES (-2, 'Ready to Submit'), (-1, 'Submitted'), (0, 'Error'), (1, 'Success')",
        "INSERT OR IGNORE INTO [SourcingSystem] ([ID], [Description]) VALUES (1, 'GalnoRix'), (2, 'AssureWeb'), (3, 'PaymentShield')",
        "INSERT INTO [SetupValues] ([UID], [FieldName], [FieldValue], [Last_Modified_Date], [Last_Modified_By], [Created_Date], [Created_By]) " &
            "SELECT hex(randomblob(8)), v.column1, 'True', datetime('now','localtime'), '1', datetime('now','localtime'), '1' " &
            "FROM (VALUES ('AllowSnapshotEditing'), ('AllowCopySale'), ('AllowReOpenSale')) v WHERE NOT EXISTS (SELECT 1 FROM [SetupValues] WHERE [FieldName] = v.column1)",
        "INSERT INTO [Lists] ([UID], [GroupName], [ItemValue], [Created_Date], [Created_By]) " &
            "SELECT hex(randomblob(8)), 'NPWStatus', v.column1, datetime('now','localtime'), '1' " &
            "FROM (VALUES ('Not proceeded with'), ('Declined'), ('Declined by Client'), ('Declined by Lender'), ('Uncontactable'), ('No Immediate Need'), ('Research Only')) v " &
            "WHERE NOT EXISTS (SELECT 1 FROM [Lists] WHERE [GroupName] = 'NPWStatus' AND [ItemValue] = v.column1)"}

    ''' <summary>
    ''' Columns of the VEx tables that VExData's SQL writes and reads besides those of its typed
    ''' result tables (VExDataSet): the instruction and callback XML, their errors, the callback's
    ''' source and case.
    ''' </summary>
    Private Shared ReadOnly ExtraColumns As String()() = {
        New String() {"VExValuationInstruction", "[Xml] TEXT COLLATE NOCASE", "[ErrorMessage] TEXT COLLATE NOCASE"},
        New String() {"VExCallback", "[Xml] TEXT COLLATE NOCASE", "[VersionID] INT", "[SourceGUID] TEXT COLLATE NOCASE", "[ClientRef] TEXT COLLATE NOCASE",
                      "[ProductID] TEXT COLLATE NOCASE", "[InstructionSystemID] TEXT COLLATE NOCASE", "[ErrorMessage] TEXT COLLATE NOCASE"}}

    ''' <summary>
    ''' Views the client's SQL reads: the history of a client, the products with the contact
    ''' details the mailshots select and filter on, and SQL Server's INFORMATION_SCHEMA.TABLES and
    ''' COLUMNS (the ad-hoc reports list the vwReports_ views and their columns) under the names
    ''' ToSqlite gives them.
    ''' </summary>
    Private Shared ReadOnly Views As String() = {
        "CREATE VIEW [HistoryView] AS SELECT * FROM [History]",
        "CREATE VIEW [vwReports_Products] AS SELECT p.ClientRef, p.ID, p.Type, p.Basis, p.Holder, p.Provider, p.Advisor, " &
            "p.Status, p.EndDate, p.BenefitEndDate, p.Effective_Date AS [Effective Date], p.Next_Review_Date AS [Next Review Date], " &
            "c.Salutation, c.Email_1 AS [MailShot Email], c.Allow_Contact_Via_Mail_1 AS [Can Contact By Mail], " &
            "c.Allow_Contact_Via_Email_1 AS [Can Contact By Email], u.Branch " &
            "FROM ClientProducts p INNER JOIN Client c ON c.ClientRef = p.ClientRef LEFT JOIN Users u ON u.UserRef = p.Advisor",
        "CREATE VIEW [INFORMATION_SCHEMA_TABLES] AS SELECT name AS TABLE_NAME, CASE type WHEN 'view' THEN 'VIEW' ELSE 'BASE TABLE' END AS TABLE_TYPE " &
            "FROM sqlite_master WHERE type IN ('table', 'view')",
        "CREATE VIEW [INFORMATION_SCHEMA_COLUMNS] AS SELECT m.name AS TABLE_NAME, p.name AS COLUMN_NAME, p.cid + 1 AS ORDINAL_POSITION, " &
            "CASE WHEN p.type LIKE 'TEXT%' THEN 'nvarchar' WHEN p.type = 'BLOB' THEN 'Image' ELSE lower(p.type) END AS DATA_TYPE " &
            "FROM sqlite_master m JOIN pragma_table_info(m.name) p WHERE m.type IN ('table', 'view')"}

    Public Sub New(ByVal fileName As String)
        m_Connection = New SqliteConnection("Data Source=" & fileName & ";Version=3")
        m_Connection.Open()
    End Sub

    ''' <summary>
    ''' The database table of a DataSet table: ClientDataSet's Complaint table is read from and
    ''' written to Compliaint, as in the client's own OleDb load.
    ''' </summary>
    Private Shared Function DbTableName(ByVal dataSetTable As String) As String
        If String.Equals(dataSetTable, "Complaint", StringComparison.OrdinalIgnoreCase) Then Return "Compliaint"
        Return dataSetTable
    End Function

#Region "Schema"
    ''' <summary>
    ''' Creates every table that is missing and adds the columns a table lacks, so a database made
    ''' by an older build follows the DataSets of this one. Views are made anew. dsSesame's tables
    ''' are the Sesame... tables its SQL names.
    ''' </summary>
    Public Sub CreateSchema()
        Dim sources As DataSet() = {New UserData, New ClientDataSet, New CommissionsData, New ComplianceData, New ContactData,
                                    New GridConfigData, New DiaryDataSet, New dsCorporate, New VExDataSet, New dsSesame}
        Using tx = m_Connection.BeginTransaction()
            For Each ds As DataSet In sources
                For Each t As DataTable In ds.Tables
                    If Array.IndexOf(NotStored, ds.GetType.Name & "." & t.TableName) >= 0 Then Continue For
                    CreateTable(t, If(TypeOf ds Is dsSesame, "Sesame" & t.TableName, DbTableName(t.TableName)))
                Next
            Next
            For Each sql As String In ExtraTables
                Execute(sql)
            Next
            For Each table As String() In ExtraColumns
                For Each column As String In table.Skip(1)
                    If Not TableColumns(table(0)).Contains(Regex.Match(column, "\[(\w+)\]").Groups(1).Value, StringComparer.OrdinalIgnoreCase) Then
                        Execute("ALTER TABLE [" & table(0) & "] ADD COLUMN " & column)
                    End If
                Next
                m_Columns.Remove(table(0))
            Next
            For Each sql As String In Views
                Execute("DROP VIEW IF EXISTS [" & Regex.Match(sql, "\[(\w+)\]").Groups(1).Value & "]")
                Execute(sql)
            Next
            tx.Commit()
        End Using
        m_Columns.Clear()
    End Sub

    Private Sub CreateTable(ByVal t As DataTable, ByVal name As String)
        Dim existing As List(Of String) = TableColumns(name)
        ' A single whole-number key is the table's identity, as the client's "; Select @@Identity"
        ' inserts expect.
        Dim identity As DataColumn = Nothing
        If t.PrimaryKey.Length = 1 AndAlso IsWholeNumber(t.PrimaryKey(0).DataType) Then identity = t.PrimaryKey(0)
        If identity IsNot Nothing AndAlso identity.DataType Is GetType(Integer) Then m_IntegerKeys.Add(identity.ColumnName)
        For Each c As DataColumn In t.Columns
            If Not m_ColumnTypes.ContainsKey(c.ColumnName) Then m_ColumnTypes(c.ColumnName) = New Dictionary(Of Type, Integer)
            Dim count As Integer = 0
            m_ColumnTypes(c.ColumnName).TryGetValue(c.DataType, count)
            m_ColumnTypes(c.ColumnName)(c.DataType) = count + 1
        Next

        If existing.Count = 0 Then
            Dim defs As New List(Of String)
            For Each c As DataColumn In t.Columns
                defs.Add("[" & c.ColumnName & "] " & If(c Is identity, "INTEGER PRIMARY KEY", SqlType(c.DataType)))
            Next
            Execute("CREATE TABLE [" & name & "] (" & String.Join(", ", defs) & ")")
        Else
            For Each c As DataColumn In t.Columns
                If Not existing.Contains(c.ColumnName, StringComparer.OrdinalIgnoreCase) Then
                    Execute("ALTER TABLE [" & name & "] ADD COLUMN [" & c.ColumnName & "] " & SqlType(c.DataType))
                    existing.Add(c.ColumnName)
                End If
            Next
        End If
        m_Columns.Remove(name)
    End Sub

    Private Shared Function IsWholeNumber(ByVal t As Type) As Boolean
        Return t Is GetType(Integer) OrElse t Is GetType(Long) OrElse t Is GetType(Short)
    End Function

    ''' <summary>
    ''' Declared types that Mono.Data.Sqlite reads back as the DataSet's own types. Text compares
    ''' without case, as SQL Server's usual collation does.
    ''' </summary>
    Private Shared Function SqlType(ByVal t As Type) As String
        Select Case Type.GetTypeCode(t)
            Case TypeCode.Boolean : Return "BIT"
            Case TypeCode.Byte : Return "TINYINT"
            Case TypeCode.Int16 : Return "SMALLINT"
            Case TypeCode.Int32 : Return "INT"
            Case TypeCode.Int64 : Return "BIGINT"
            Case TypeCode.Single, TypeCode.Double : Return "FLOAT"
            Case TypeCode.Decimal : Return "DECIMAL"
            Case TypeCode.DateTime : Return "DATETIME"
        End Select
        If t Is GetType(Byte()) Then Return "BLOB"
        Return "TEXT COLLATE NOCASE"
    End Function

    ''' <summary>
    ''' The columns of a table or view; empty when there is none.
    ''' </summary>
    Private Function TableColumns(ByVal table As String) As List(Of String)
        Dim cols As List(Of String) = Nothing
        If m_Columns.TryGetValue(table, cols) Then Return cols
        cols = New List(Of String)
        Using cmd As New SqliteCommand("PRAGMA table_info([" & table & "])", m_Connection)
            Using r = cmd.ExecuteReader()
                While r.Read()
                    cols.Add(CStr(r("name")))
                End While
            End Using
        End Using
        If cols.Count > 0 Then m_Columns(table) = cols
        Return cols
    End Function
#End Region

#Region "Commands"
    ''' <summary>
    ''' A command with its parameters given as name, value, name, value ... Values are stored as
    ''' the client's dates are written in the rewritten SQL, so both compare alike.
    ''' </summary>
    Private Function NewCommand(ByVal sql As String, ByVal ParamArray nameValues() As Object) As SqliteCommand
        Dim cmd As New SqliteCommand(sql, m_Connection)
        For i As Integer = 0 To nameValues.Length - 2 Step 2
            cmd.Parameters.AddWithValue(CStr(nameValues(i)), StoredValue(nameValues(i + 1)))
        Next
        Return cmd
    End Function

    Private Shared Function StoredValue(ByVal value As Object) As Object
        If value Is Nothing OrElse value Is DBNull.Value Then Return DBNull.Value
        If TypeOf value Is Date Then Return CDate(value).ToString(DateFormat, CultureInfo.InvariantCulture)
        If TypeOf value Is Boolean Then Return If(CBool(value), 1, 0)
        If TypeOf value Is Decimal OrElse TypeOf value Is Single Then Return CDbl(value)
        If TypeOf value Is Guid Then Return value.ToString
        Return value
    End Function

    Public Function Execute(ByVal sql As String, ByVal ParamArray nameValues() As Object) As Integer
        Using cmd = NewCommand(sql, nameValues)
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    Public Function Scalar(ByVal sql As String, ByVal ParamArray nameValues() As Object) As Object
        Using cmd = NewCommand(sql, nameValues)
            Dim value As Object = cmd.ExecuteScalar()
            If value Is DBNull.Value Then Return Nothing
            Return value
        End Using
    End Function

    ''' <summary>
    ''' Fills one table of ds. A table the DataSet already has keeps its own columns; any other
    ''' table is added with the columns the query returns.
    ''' </summary>
    Public Sub Fill(ByVal ds As DataSet, ByVal tableName As String, ByVal sql As String, ByVal ParamArray nameValues() As Object)
        Using cmd = NewCommand(sql, nameValues)
            Using da As New SqliteDataAdapter(cmd)
                Dim added As Boolean = Not ds.Tables.Contains(tableName)
                da.MissingSchemaAction = If(added, MissingSchemaAction.Add, MissingSchemaAction.Ignore)
                da.Fill(ds, tableName)
                If added Then ResultTypes(ds.Tables(tableName))
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' The columns of a query's table get the types the DataSets (and SQL Server) give them, so the
    ''' client can merge the rows into its typed tables: an identity key comes back as an Integer,
    ''' a real as a Single, and a computed column of an empty result, which SQLite leaves untyped,
    ''' as the DataSets most often type its name.
    ''' </summary>
    Private Sub ResultTypes(ByVal t As DataTable)
        Dim known As Dictionary(Of Type, Integer) = Nothing
        For Each c As DataColumn In t.Columns
            If c.DataType Is GetType(Object) AndAlso t.Rows.Count = 0 AndAlso m_ColumnTypes.TryGetValue(c.ColumnName, known) Then
                c.DataType = known.OrderByDescending(Function(k) k.Value).First.Key
            End If
        Next
        For Each old As DataColumn In t.Columns.Cast(Of DataColumn).ToList
            Dim target As Type = Nothing
            If old.DataType Is GetType(Long) AndAlso m_IntegerKeys.Contains(old.ColumnName) Then target = GetType(Integer)
            ' SQLite reads FLOAT back as a Double; a column the DataSets type only as Single is
            ' SQL Server's real.
            If old.DataType Is GetType(Double) AndAlso m_ColumnTypes.TryGetValue(old.ColumnName, known) AndAlso known.Count = 1 AndAlso known.ContainsKey(GetType(Single)) Then target = GetType(Single)
            If target Is Nothing Then Continue For
            Dim key As New DataColumn(old.ColumnName & "~", target)
            t.Columns.Add(key)
            For Each row As DataRow In t.Rows
                row(key) = If(row.IsNull(old), DBNull.Value, Convert.ChangeType(row(old), target))
            Next
            Dim ordinal As Integer = old.Ordinal
            t.Columns.Remove(old)
            key.ColumnName = old.ColumnName
            key.SetOrdinal(ordinal)
        Next
        t.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Fills a typed table with the rows of its database table that match one column.
    ''' </summary>
    Public Sub FillWhere(ByVal ds As DataSet, ByVal tableName As String, ByVal column As String, ByVal value As Object)
        Fill(ds, tableName, "SELECT * FROM [" & DbTableName(tableName) & "] WHERE [" & column & "] = @v", "@v", value)
    End Sub

    Public Function BeginTransaction() As SqliteTransaction
        Return m_Connection.BeginTransaction()
    End Function
#End Region

#Region "Saving"
    ''' <summary>
    ''' Writes the changed rows of every table of changes that has a database table, each row by
    ''' its key: the table's primary key, else its UID. A deleted row is deleted; an added or
    ''' modified row updates the row with its key, or is inserted when there is none. Only the
    ''' columns both sides know are written.
    ''' </summary>
    Public Sub SaveChanges(ByVal changes As DataSet)
        For Each t As DataTable In changes.Tables
            Dim name As String = DbTableName(t.TableName)
            Dim dbCols As List(Of String) = TableColumns(name)
            If dbCols.Count = 0 Then Continue For

            Dim cols As New List(Of DataColumn)
            For Each c As DataColumn In t.Columns
                If dbCols.Contains(c.ColumnName, StringComparer.OrdinalIgnoreCase) Then cols.Add(c)
            Next
            Dim keys As DataColumn() = t.PrimaryKey
            If keys.Length = 0 AndAlso t.Columns.Contains("UID") Then keys = {t.Columns("UID")}
            If keys.Length = 0 Then Throw New Exception("Table " & t.TableName & " has no key to save its rows by")

            For Each row As DataRow In t.Rows
                Select Case row.RowState
                    Case DataRowState.Deleted
                        WriteRow("DELETE FROM [" & name & "]", New List(Of DataColumn), keys, row, DataRowVersion.Original)
                    Case DataRowState.Added, DataRowState.Modified
                        Dim keyVersion = If(row.RowState = DataRowState.Added, DataRowVersion.Current, DataRowVersion.Original)
                        If WriteRow("UPDATE [" & name & "] SET ", cols, keys, row, keyVersion) = 0 Then InsertRow(name, cols, row)
                End Select
            Next
        Next
    End Sub

    Private Function WriteRow(ByVal head As String, ByVal cols As List(Of DataColumn), ByVal keys As DataColumn(), ByVal row As DataRow, ByVal keyVersion As DataRowVersion) As Integer
        Dim args As New List(Of Object)
        Dim sets As New List(Of String)
        For Each c As DataColumn In cols
            sets.Add("[" & c.ColumnName & "] = @c" & args.Count \ 2)
            args.Add("@c" & args.Count \ 2) : args.Add(row(c))
        Next
        Dim where As New List(Of String)
        For Each k As DataColumn In keys
            Dim value As Object = row(k, keyVersion)
            If value Is DBNull.Value Then
                where.Add("[" & k.ColumnName & "] IS NULL")
            Else
                where.Add("[" & k.ColumnName & "] = @k" & where.Count)
                args.Add("@k" & where.Count - 1) : args.Add(value)
            End If
        Next
        Return Execute(head & String.Join(", ", sets) & " WHERE " & String.Join(" AND ", where), args.ToArray)
    End Function

    Private Sub InsertRow(ByVal name As String, ByVal cols As List(Of DataColumn), ByVal row As DataRow)
        Dim names As New List(Of String)
        Dim args As New List(Of Object)
        For Each c As DataColumn In cols
            ' An identity left empty is numbered by the database.
            If row(c) Is DBNull.Value AndAlso row.Table.PrimaryKey.Length = 1 AndAlso row.Table.PrimaryKey(0) Is c Then Continue For
            names.Add("[" & c.ColumnName & "]")
            args.Add("@c" & names.Count) : args.Add(row(c))
        Next
        Execute("INSERT INTO [" & name & "] (" & String.Join(", ", names) & ") VALUES (" &
                String.Join(", ", names.Select(Function(n, i) "@c" & (i + 1))) & ")", args.ToArray)
    End Sub
#End Region

#Region "The client's SQL"
    ''' <summary>
    ''' Rewrites the SQL Server forms the client sends (its WS path always takes the SQL Server
    ''' branch) that SQLite lacks: CONVERT(datetime,'MM/dd/yyyy[ H:mm:ss]',101), TOP n, GETDATE(),
    ''' DateAdd(unit, n, date), Len(), @@Identity (also as SELECT name = @@Identity),
    ''' INFORMATION_SCHEMA, DELETE without FROM and + joining text. Text inside quotes is left alone, but for a
    ''' whole 'dd MMM yyyy[ HH:mm[:ss]]' date, which SQL Server reads as a date and SQLite would
    ''' keep as text.
    ''' </summary>
    Public Shared Function ToSqlite(ByVal sql As String) As String
        sql = Regex.Replace(sql, "CONVERT\s*\(\s*datetime\s*,\s*'([^']*)'\s*,\s*101\s*\)", AddressOf ConvertDate, RegexOptions.IgnoreCase)

        ' Split into quoted literals (odd parts) and SQL (even parts).
        Dim parts As String() = Regex.Split(sql, "('(?:[^']|'')*')")
        Dim top As String = Nothing
        For i As Integer = 0 To parts.Length - 1 Step 2
            Dim p As String = parts(i)
            p = Regex.Replace(p, "\bGETDATE\s*\(\s*\)", "datetime('now','localtime')", RegexOptions.IgnoreCase)
            p = Regex.Replace(p, "\bLen\s*\(", "length(", RegexOptions.IgnoreCase)
            p = Regex.Replace(p, "\bSELECT\s+(\w+)\s*=\s*@@Identity\b", "SELECT @@Identity AS $1", RegexOptions.IgnoreCase)
            p = Regex.Replace(p, "@@Identity\b", "last_insert_rowid()", RegexOptions.IgnoreCase)
            p = Regex.Replace(p, "\bINFORMATION_SCHEMA\.(TABLES|COLUMNS)\b", "INFORMATION_SCHEMA_$1", RegexOptions.IgnoreCase)
            p = Regex.Replace(p, "\bDELETE\s+(?!FROM\b)(?=[\[\w])", "DELETE FROM ", RegexOptions.IgnoreCase)
            ' A + next to a text literal joins text ('a' + ' ' + b).
            If i > 0 Then p = Regex.Replace(p, "^\s*\+", " ||")
            If i < parts.Length - 1 Then p = Regex.Replace(p, "\+\s*$", "|| ")
            Dim m As Match = Regex.Match(p, "\bSELECT(\s+DISTINCT)?\s+TOP\s+(\d+)\s", RegexOptions.IgnoreCase)
            If m.Success AndAlso top Is Nothing Then
                top = m.Groups(2).Value
                p = p.Remove(m.Index, m.Length).Insert(m.Index, "SELECT" & m.Groups(1).Value & " ")
            End If
            parts(i) = p
        Next
        For i As Integer = 1 To parts.Length - 1 Step 2
            parts(i) = Regex.Replace(parts(i), "^'(\d{1,2} [A-Za-z]{3} \d{4}(?: \d{1,2}:\d{2}(?::\d{2})?)?)'$", AddressOf ConvertDayMonthDate)
        Next
        sql = String.Concat(parts)
        sql = Regex.Replace(sql, "\bDateAdd\s*\(\s*'?(\w+)'?\s*,\s*([-+]?\s*\d+)\s*,\s*((?:[^()]|\((?:[^()]|\([^()]*\))*\))+?)\s*\)", AddressOf ConvertDateAdd, RegexOptions.IgnoreCase)
        If top IsNot Nothing Then sql = Regex.Replace(sql, "[\s;]*$", "") & " LIMIT " & top
        Return sql
    End Function

    Private Shared Function ConvertDate(ByVal m As Match) As String
        Dim text As String = Regex.Replace(m.Groups(1).Value.Trim, "[.\-]", "/")
        Dim d As Date = Date.ParseExact(text, {"M/d/yyyy H:mm:ss", "M/d/yyyy H:mm", "M/d/yyyy"}, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces)
        Return "'" & d.ToString(DateFormat, CultureInfo.InvariantCulture) & "'"
    End Function

    Private Shared Function ConvertDayMonthDate(ByVal m As Match) As String
        Dim d As Date = Date.ParseExact(m.Groups(1).Value, {"d MMM yyyy H:mm:ss", "d MMM yyyy H:mm", "d MMM yyyy"}, CultureInfo.InvariantCulture, DateTimeStyles.None)
        Return "'" & d.ToString(DateFormat, CultureInfo.InvariantCulture) & "'"
    End Function

    Private Shared Function ConvertDateAdd(ByVal m As Match) As String
        Dim n As Integer = CInt(m.Groups(2).Value.Replace(" ", ""))
        Dim unit As String
        Select Case m.Groups(1).Value.ToLowerInvariant
            Case "yy", "yyyy", "year" : unit = "years"
            Case "q", "qq", "quarter" : unit = "months" : n *= 3
            Case "m", "mm", "month" : unit = "months"
            Case "d", "dd", "day", "y", "dy", "dayofyear", "w", "dw", "weekday" : unit = "days"
            Case "wk", "ww", "week" : unit = "days" : n *= 7
            Case "hh", "hour" : unit = "hours"
            Case "mi", "n", "minute" : unit = "minutes"
            Case Else : unit = "seconds"
        End Select
        Return "datetime(" & m.Groups(3).Value & ", '" & n.ToString(CultureInfo.InvariantCulture) & " " & unit & "')"
    End Function
#End Region

End Class
