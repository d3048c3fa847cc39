Imports System.Data.OleDb
Imports System.Data.SqlClient

''' <summary>
''' The engine of the data import wizard. It reads the tables of a data source (an Access or SQL
''' Server database, an Excel workbook or a text file through OleDb, a query on one of these, or an
''' XML file), keeps the wizard's table and column mappings in DataImportDataSet, and writes the
''' mapped rows into the program's tables. The destinations are virtual tables over the program's
''' own tables: Clients (Client and Client2), Products (ClientProducts), Contacts and Users.
''' </summary>
Public Class DataImport

    ''' <summary>
    ''' Where one kind of data source is; the source last given a setting is the one read.
    ''' </summary>
    Public Class SourceSettings
        Private m_Owner As DataImport
        Private m_ConnectionString As String
        Private m_QueryText As String
        Private m_FileName As String

        Friend Sub New(ByVal owner As DataImport)
            m_Owner = owner
        End Sub

        Public Property ConnectionString() As String
            Get
                Return m_ConnectionString
            End Get
            Set(ByVal value As String)
                m_ConnectionString = value
                m_Owner.SourceChosen(Me)
            End Set
        End Property

        ''' <summary>
        ''' A query whose result is the one source table, named "Query"; Nothing reads the tables.
        ''' </summary>
        Public Property QueryText() As String
            Get
                Return m_QueryText
            End Get
            Set(ByVal value As String)
                m_QueryText = value
                m_Owner.SourceChosen(Me)
            End Set
        End Property

        Public Property FileName() As String
            Get
                Return m_FileName
            End Get
            Set(ByVal value As String)
                m_FileName = value
                m_Owner.SourceChosen(Me)
            End Set
        End Property
    End Class

    Public Const QueryTableName As String = "Query"

    ''' <summary>
    ''' Each virtual table and the program's tables whose columns it offers; the first column named
    ''' after each table is its key, made new for each imported row that does not bring its own.
    ''' </summary>
    Private Shared ReadOnly Destinations As String()() = { _
        New String() {"Clients", "Client", "Client2"}, _
        New String() {"Products", "ClientProducts"}, _
        New String() {"Contacts", "Contacts"}, _
        New String() {"Users", "Users"}}
    Private Shared ReadOnly KeyColumns As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From { _
        {"Client", "ClientRef"}, {"Client2", "ClientRef"}, {"ClientProducts", "ID"}, {"Contacts", "ContactRef"}, {"Users", "UserRef"}}
    ''' <summary>
    ''' Columns the data layer stamps on every row it writes; they are not offered for mapping.
    ''' </summary>
    Private Shared ReadOnly StampColumns As String() = {"UID", "Created_Date", "Created_By", "Last_Modified_Date", "Last_Modified_By"}

    Private m_DBsetting As DataAccess.DBSetting
    Private m_Source As SourceSettings
    Private m_DataImportDataSet As New DataImportDataSet
    Public ReadOnly ExcelSettings As SourceSettings
    Public ReadOnly MSAccessSettings As SourceSettings
    Public ReadOnly SQLSettings As SourceSettings
    Public ReadOnly TextFileSettings As SourceSettings
    Public ReadOnly XMLSettings As SourceSettings

    Public Sub New(ByVal DBvalue As DataAccess.DBSetting)
        m_DBsetting = DBvalue
        ExcelSettings = New SourceSettings(Me)
        MSAccessSettings = New SourceSettings(Me)
        SQLSettings = New SourceSettings(Me)
        TextFileSettings = New SourceSettings(Me)
        XMLSettings = New SourceSettings(Me)
    End Sub

    Public ReadOnly Property DataImportDataSet() As DataImportDataSet
        Get
            Return m_DataImportDataSet
        End Get
    End Property

    Private Sub SourceChosen(ByVal settings As SourceSettings)
        m_Source = settings
    End Sub

#Region "Source"

    Private Function UsesQuery() As Boolean
        Return m_Source IsNot Nothing AndAlso Not String.IsNullOrEmpty(m_Source.QueryText)
    End Function

    ''' <summary>
    ''' The rows (or only the columns) of one source table; columns Nothing reads all of them.
    ''' </summary>
    Private Function ReadSource(ByVal tableName As String, ByVal columns() As String, ByVal schemaOnly As Boolean) As DataTable
        If m_Source Is Nothing Then Throw New ApplicationException("No data source has been chosen.")
        Dim table As DataTable
        If m_Source Is XMLSettings Then
            table = New DataImportWizard_ConvertXmlToDataSet().Process(XMLSettings.FileName, If(columns, New String() {})).Tables(0)
            table.DataSet.Tables.Remove(table)
            Return table
        End If
        If m_Source Is TextFileSettings Then Return ReadTextFile(tableName, columns, schemaOnly)
        table = New DataTable(tableName)
        Using connection As New OleDbConnection(m_Source.ConnectionString)
            connection.Open()
            Dim sql As String = m_Source.QueryText
            If tableName <> QueryTableName OrElse Not UsesQuery() Then
                Dim columnList As String = "*"
                If columns IsNot Nothing AndAlso columns.Length > 0 Then columnList = "[" & String.Join("], [", columns) & "]"
                sql = "SELECT " & columnList & " FROM [" & tableName & "]"
            End If
            Dim adapter As New OleDbDataAdapter(sql, connection)
            If schemaOnly Then adapter.FillSchema(table, SchemaType.Source) Else adapter.Fill(table)
        End Using
        Return table
    End Function

    ''' <summary>
    ''' A text file read as the text driver of the connection string reads it: the file of the
    ''' table tableName (leads#csv is leads.csv) in the folder named by Data Source, its first line
    ''' the column names, its delimiter the Format of the file's section in Schema.ini beside it
    ''' (CSVDelimited, TabDelimited or Delimited(x); a comma without one). Every column is text.
    ''' </summary>
    Private Function ReadTextFile(ByVal tableName As String, ByVal columns() As String, ByVal schemaOnly As Boolean) As DataTable
        Dim fileName As String = tableName.Replace("#", ".")
        Dim folder As String = System.Text.RegularExpressions.Regex.Match(m_Source.ConnectionString, "Data Source=([^;]*)", System.Text.RegularExpressions.RegexOptions.IgnoreCase).Groups(1).Value
        Dim delimiter As String = ","
        Dim schemaIni As String = IO.Path.Combine(folder, "Schema.ini")
        If IO.File.Exists(schemaIni) Then
            Dim section As String = ""
            For Each line As String In IO.File.ReadAllLines(schemaIni)
                If line.Trim.StartsWith("[") Then section = line.Trim.Trim("["c, "]"c)
                If String.Equals(section, fileName, StringComparison.OrdinalIgnoreCase) AndAlso line.Trim.StartsWith("Format=", StringComparison.OrdinalIgnoreCase) Then
                    Dim format As String = line.Trim.Substring(7).Trim
                    If format.StartsWith("TabDelimited", StringComparison.OrdinalIgnoreCase) Then
                        delimiter = vbTab
                    ElseIf format.StartsWith("Delimited(", StringComparison.OrdinalIgnoreCase) AndAlso format.EndsWith(")") Then
                        delimiter = format.Substring(10, format.Length - 11)
                    End If
                End If
            Next
        End If
        Dim table As New DataTable(tableName)
        Using parser As New Microsoft.VisualBasic.FileIO.TextFieldParser(IO.Path.Combine(folder, fileName))
            parser.SetDelimiters(delimiter)
            parser.HasFieldsEnclosedInQuotes = True
            Dim names() As String = If(parser.EndOfData, New String() {}, parser.ReadFields())
            Dim wanted As New List(Of Integer)
            For i As Integer = 0 To names.Length - 1
                If columns Is Nothing OrElse Array.FindIndex(columns, Function(c) String.Equals(c, names(i), StringComparison.OrdinalIgnoreCase)) >= 0 Then
                    table.Columns.Add(names(i), GetType(String))
                    wanted.Add(i)
                End If
            Next
            While Not schemaOnly AndAlso Not parser.EndOfData
                Dim fields() As String = parser.ReadFields()
                Dim row As DataRow = table.NewRow
                For i As Integer = 0 To wanted.Count - 1
                    If wanted(i) < fields.Length Then row(i) = fields(wanted(i))
                Next
                table.Rows.Add(row)
            End While
        End Using
        Return table
    End Function

    Public Function GetSourceTables() As DataImportDataSet.SourceTablesRow()
        With m_DataImportDataSet
            If .SourceTables.Rows.Count = 0 Then
                If m_Source Is XMLSettings Then
                    .SourceTables.AddSourceTablesRow(ReadSource(Nothing, Nothing, True).TableName)
                ElseIf UsesQuery() Then
                    .SourceTables.AddSourceTablesRow(QueryTableName)
                ElseIf m_Source Is TextFileSettings Then
                    ' Named as the text driver names a file's table: leads.csv is leads#csv.
                    .SourceTables.AddSourceTablesRow(TextFileSettings.FileName.Replace(".", "#"))
                ElseIf m_Source IsNot Nothing Then
                    Using connection As New OleDbConnection(m_Source.ConnectionString)
                        connection.Open()
                        For Each row As DataRow In connection.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, Nothing).Rows
                            Dim type As String = DataAccess.dbnonull(row("TABLE_TYPE"))
                            If type = "TABLE" OrElse type = "VIEW" Then .SourceTables.AddSourceTablesRow(CStr(row("TABLE_NAME")))
                        Next
                    End Using
                End If
                .SourceTables.AcceptChanges()
            End If
            Return CType(.SourceTables.Select(Nothing, "TableName"), DataImportDataSet.SourceTablesRow())
        End With
    End Function

    Public Function GetSourceTableByTableName(ByVal tableName As String) As DataImportDataSet.SourceTablesRow
        For Each row As DataImportDataSet.SourceTablesRow In GetSourceTables()
            If String.Equals(row.TableName, tableName, StringComparison.OrdinalIgnoreCase) Then Return row
        Next
        Return Nothing
    End Function

    Public Function GetSourceColumnsByTableName(ByVal tableName As String) As DataImportDataSet.SourceColumnsRow()
        Dim table As DataImportDataSet.SourceTablesRow = GetSourceTableByTableName(tableName)
        If table Is Nothing Then Return New DataImportDataSet.SourceColumnsRow() {}
        If table.GetSourceColumnsRows.Length = 0 Then
            For Each column As DataColumn In ReadSource(table.TableName, Nothing, True).Columns
                m_DataImportDataSet.SourceColumns.AddSourceColumnsRow(column.ColumnName, column.DataType.Name, column.AllowDBNull, column.MaxLength, table)
            Next
            m_DataImportDataSet.SourceColumns.AcceptChanges()
        End If
        Return table.GetSourceColumnsRows
    End Function

    Public Function GetSourceColumnByTableNameColumnName(ByVal tableName As String, ByVal columnName As String) As DataImportDataSet.SourceColumnsRow
        For Each row As DataImportDataSet.SourceColumnsRow In GetSourceColumnsByTableName(tableName)
            If String.Equals(row.ColumnName, columnName, StringComparison.OrdinalIgnoreCase) Then Return row
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The rows of a source table, with only the mapped columns when mappings are given.
    ''' </summary>
    Public Function GetDataFromDataSource(ByVal sourceTableName As String, ByVal columnMappings() As DataImportDataSet.ColumnMappingsRow) As DataSet
        Dim columns As New List(Of String)
        If columnMappings IsNot Nothing Then
            For Each mapping As DataImportDataSet.ColumnMappingsRow In columnMappings
                columns.Add(mapping.SourceColumnName)
            Next
        End If
        Dim table As DataTable = ReadSource(sourceTableName, If(columns.Count > 0, columns.ToArray, Nothing), False)
        table.TableName = sourceTableName
        Dim ds As New DataSet
        ds.Tables.Add(table)
        Return ds
    End Function

#End Region

#Region "Destination"

    Private Shared ReadOnly Schemas As New Dictionary(Of String, DataTable)

    ''' <summary>
    ''' A program table's columns, as its typed DataSet defines them.
    ''' </summary>
    Private Shared Function PhysicalTable(ByVal name As String) As DataTable
        SyncLock Schemas
            If Not Schemas.ContainsKey(name) Then
                Select Case name
                    Case "Contacts" : Schemas(name) = New ContactData().Tables(name)
                    Case "Users" : Schemas(name) = New UserData().Tables(name)
                    Case Else : Schemas(name) = New ClientDataSet().Tables(name)
                End Select
            End If
            Return Schemas(name)
        End SyncLock
    End Function

    Public Function GetDestinationTables() As DataImportDataSet.DestinationTablesRow()
        With m_DataImportDataSet
            If .DestinationTables.Rows.Count = 0 Then
                For Each destination As String() In Destinations
                    Dim virtualTable As DataImportDataSet.DestinationTablesRow = .DestinationTables.AddDestinationTablesRow(destination(0))
                    Dim offered As New List(Of String)
                    For i As Integer = 1 To destination.Length - 1
                        For Each column As DataColumn In PhysicalTable(destination(i)).Columns
                            If Array.IndexOf(StampColumns, column.ColumnName) >= 0 OrElse column.DataType Is GetType(Byte()) OrElse offered.Contains(column.ColumnName) Then Continue For
                            offered.Add(column.ColumnName)
                            .DestinationColumns.AddDestinationColumnsRow(column.ColumnName, column.DataType.FullName, column.AllowDBNull, column.MaxLength, column.ColumnName, destination(i), virtualTable)
                        Next
                    Next
                Next
                .DestinationTables.AcceptChanges()
                .DestinationColumns.AcceptChanges()
            End If
            Return CType(.DestinationTables.Select(), DataImportDataSet.DestinationTablesRow())
        End With
    End Function

    Public Function GetDestinationTableByVirtualTableName(ByVal virtualTableName As String) As DataImportDataSet.DestinationTablesRow
        For Each row As DataImportDataSet.DestinationTablesRow In GetDestinationTables()
            If String.Equals(row.VirtualTableName, virtualTableName, StringComparison.OrdinalIgnoreCase) Then Return row
        Next
        Return Nothing
    End Function

    Public Function GetDestinationColumnsByVirtualTableName(ByVal virtualTableName As String) As DataImportDataSet.DestinationColumnsRow()
        Dim table As DataImportDataSet.DestinationTablesRow = GetDestinationTableByVirtualTableName(virtualTableName)
        If table Is Nothing Then Return New DataImportDataSet.DestinationColumnsRow() {}
        Return table.GetDestinationColumnsRows
    End Function

    Public Function GetDestinationColumnByVirtualTableNameVirtualColumnName(ByVal virtualTableName As String, ByVal virtualColumnName As String) As DataImportDataSet.DestinationColumnsRow
        For Each row As DataImportDataSet.DestinationColumnsRow In GetDestinationColumnsByVirtualTableName(virtualTableName)
            If String.Equals(row.VirtualColumnName, virtualColumnName, StringComparison.OrdinalIgnoreCase) Then Return row
        Next
        Return Nothing
    End Function

    Public Function GetDestinationColumnByVirtualTableNamePhysicalColumnName(ByVal virtualTableName As String, ByVal physicalColumnName As String) As DataImportDataSet.DestinationColumnsRow
        For Each row As DataImportDataSet.DestinationColumnsRow In GetDestinationColumnsByVirtualTableName(virtualTableName)
            If String.Equals(row.PhysicalColumnName, physicalColumnName, StringComparison.OrdinalIgnoreCase) Then Return row
        Next
        Return Nothing
    End Function

#End Region

#Region "Mappings"

    ''' <summary>
    ''' One mapping for each source table, made (without destination) the first time.
    ''' </summary>
    Public Function GetTableMappings() As DataImportDataSet.TableMappingsRow()
        With m_DataImportDataSet
            For Each table As DataImportDataSet.SourceTablesRow In GetSourceTables()
                If .TableMappings.Select("SourceTableName = " & DataAccess.dbS(table.TableName)).Length = 0 Then
                    .TableMappings.AddTableMappingsRow(table.TableName, Nothing)
                End If
            Next
            .TableMappings.AcceptChanges()
            Return CType(.TableMappings.Select(Nothing, "SourceTableName"), DataImportDataSet.TableMappingsRow())
        End With
    End Function

    Public Function GetTableMappingsByVirtualTableName(ByVal virtualTableName As String) As DataImportDataSet.TableMappingsRow()
        Return CType(m_DataImportDataSet.TableMappings.Select("DestinationVirtualTableName = " & DataAccess.dbS(virtualTableName)), DataImportDataSet.TableMappingsRow())
    End Function

    ''' <summary>
    ''' The column mappings of a source table, made from its columns the first time; with
    ''' mappedOnly, only those given a destination column.
    ''' </summary>
    Public Function GetColumnMappingsBySourceTableName(ByVal sourceTableName As String, Optional ByVal mappedOnly As Boolean = False) As DataImportDataSet.ColumnMappingsRow()
        Dim tableMapping As DataImportDataSet.TableMappingsRow = Nothing
        For Each row As DataImportDataSet.TableMappingsRow In m_DataImportDataSet.TableMappings.Select("SourceTableName = " & DataAccess.dbS(sourceTableName))
            tableMapping = row
        Next
        If tableMapping Is Nothing Then Throw New ApplicationException("There is no source table named " & sourceTableName & ".")
        If tableMapping.GetColumnMappingsRows.Length = 0 Then
            For Each column As DataImportDataSet.SourceColumnsRow In GetSourceColumnsByTableName(sourceTableName)
                Dim mapping As DataImportDataSet.ColumnMappingsRow = m_DataImportDataSet.ColumnMappings.NewColumnMappingsRow
                mapping.SourceColumnName = column.ColumnName
                mapping.TableMappingsId = tableMapping.Id
                m_DataImportDataSet.ColumnMappings.AddColumnMappingsRow(mapping)
            Next
            m_DataImportDataSet.ColumnMappings.AcceptChanges()
        End If
        Dim mappings As New List(Of DataImportDataSet.ColumnMappingsRow)
        For Each mapping As DataImportDataSet.ColumnMappingsRow In tableMapping.GetColumnMappingsRows
            If Not mappedOnly OrElse Not mapping.IsDestinationVirtualColumnNameNull Then mappings.Add(mapping)
        Next
        Return mappings.ToArray
    End Function

#End Region

#Region "Import"

    Public Function GetTotalNumberOfRecordsToImport(ByVal tableMappings() As DataImportDataSet.TableMappingsRow) As Integer
        Dim total As Integer = 0
        For Each tableMapping As DataImportDataSet.TableMappingsRow In tableMappings
            total += GetDataFromDataSource(tableMapping.SourceTableName, GetColumnMappingsBySourceTableName(tableMapping.SourceTableName, True)).Tables(0).Rows.Count
        Next
        Return total
    End Function

    ''' <summary>
    ''' Writes each row of every mapped source table into the tables its mapped columns belong to,
    ''' as rows of the advisor (and branch, when given) that the importing user makes. A key the
    ''' source does not bring is made new. Returns the number of source rows imported, or -1 when the
    ''' import stops at an error (which is logged).
    ''' </summary>
    Public Function ImportDataFromDataSource(ByVal importingUserRef As String, ByVal advisorRef As String, Optional ByVal branch As String = "") As Integer
        Dim imported As Integer = 0
        Try
            For Each tableMapping As DataImportDataSet.TableMappingsRow In m_DataImportDataSet.TableMappings.Select("DestinationVirtualTableName Is Not Null")
                Dim mappings() As DataImportDataSet.ColumnMappingsRow = GetColumnMappingsBySourceTableName(tableMapping.SourceTableName, True)
                If mappings.Length = 0 Then Continue For
                For Each source As DataRow In GetDataFromDataSource(tableMapping.SourceTableName, mappings).Tables(0).Rows
                    ' The values of one source row, by physical table and column; every table of the
                    ' virtual table gets its row (a client its Client and Client2 rows).
                    Dim rows As New Dictionary(Of String, Dictionary(Of String, Object))
                    For Each destination As String() In Destinations
                        If String.Equals(destination(0), tableMapping.DestinationVirtualTableName, StringComparison.OrdinalIgnoreCase) Then
                            For i As Integer = 1 To destination.Length - 1
                                rows.Add(destination(i), New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase))
                            Next
                        End If
                    Next
                    For Each mapping As DataImportDataSet.ColumnMappingsRow In mappings
                        If mapping.IsDestinationPhysicalTableNameNull Then Continue For
                        If Not rows.ContainsKey(mapping.DestinationPhysicalTableName) Then rows.Add(mapping.DestinationPhysicalTableName, New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase))
                        rows(mapping.DestinationPhysicalTableName)(mapping.DestinationPhysicalColumnName) = source(mapping.SourceColumnName)
                    Next
                    ' The tables of one virtual table share its key (Client and Client2 the ClientRef).
                    Dim key As String = DataAccess.uniqueKey()
                    For Each table As String In rows.Keys
                        Dim given As Object = Nothing
                        If rows(table).TryGetValue(KeyColumns(table), given) AndAlso Not IsDBNull(given) AndAlso CStr(given).Trim <> "" Then key = CStr(given).Trim
                    Next
                    For Each table As String In rows.Keys
                        If Not DataAccess.RunSQL(InsertText(table, rows(table), key, importingUserRef, advisorRef, branch), m_DBsetting) Then
                            Throw New ApplicationException("Writing row " & (imported + 1).ToString & " of " & tableMapping.SourceTableName & " to " & table & " failed.")
                        End If
                    Next
                    imported += 1
                Next
            Next
        Catch ex As Exception
            DataAccess.ShowError(ex, "Data import failed after " & imported.ToString & " records")
            Return -1
        End Try
        Return imported
    End Function

    ''' <summary>
    ''' The INSERT of one row into a program table, its values as parameters: the mapped values
    ''' converted to the column's type (text that does not convert is left out), the key, the
    ''' stamps, the advisor and branch where the table has them and the source gives none, and the
    ''' type's empty value for a required column still without one.
    ''' </summary>
    Private Function InsertText(ByVal tableName As String, ByVal values As Dictionary(Of String, Object), ByVal key As String, ByVal importingUserRef As String, ByVal advisorRef As String, ByVal branch As String) As String
        Dim schema As DataTable = PhysicalTable(tableName)
        Dim row As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        For Each item As KeyValuePair(Of String, Object) In values
            Dim column As DataColumn = schema.Columns(item.Key)
            If IsDBNull(item.Value) OrElse item.Value Is Nothing OrElse CStr(item.Value).Trim = "" Then Continue For
            Try
                row(column.ColumnName) = If(column.DataType Is GetType(String), CStr(item.Value).Trim, Convert.ChangeType(item.Value, column.DataType))
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
            End Try
        Next
        row(KeyColumns(tableName)) = key
        Dim fill As New Dictionary(Of String, Object) From { _
            {"UID", DataAccess.uniqueKey()}, {"Created_Date", Now}, {"Created_By", importingUserRef}, _
            {"Last_Modified_Date", Now}, {"Last_Modified_By", importingUserRef}, {"Advisor", advisorRef}}
        If branch <> "" Then fill("Branch") = branch
        For Each item As KeyValuePair(Of String, Object) In fill
            If schema.Columns.Contains(item.Key) AndAlso Not row.ContainsKey(item.Key) AndAlso schema.Columns(item.Key).DataType Is item.Value.GetType Then row(item.Key) = item.Value
        Next
        For Each column As DataColumn In schema.Columns
            If Not column.AllowDBNull AndAlso Not row.ContainsKey(column.ColumnName) AndAlso column.DataType IsNot GetType(Date) Then
                row(column.ColumnName) = If(column.DataType Is GetType(String), "", Activator.CreateInstance(column.DataType))
            End If
        Next

        Dim names As New List(Of String)
        Dim parameters As New List(Of String)
        Dim cmd As New SqlCommand
        For Each item As KeyValuePair(Of String, Object) In row
            ' "_" ends each name, so that replacing @p1_ leaves @p11_ alone.
            parameters.Add("@p" & parameters.Count.ToString & "_")
            names.Add(item.Key)
            cmd.Parameters.Add(New SqlParameter(parameters(parameters.Count - 1), SqlTypeOf(item.Value.GetType))).Value = item.Value
        Next
        cmd.CommandText = "INSERT INTO [" & tableName & "] ([" & String.Join("], [", names.ToArray) & "]) VALUES (" & String.Join(", ", parameters.ToArray) & ")"
        Return DataAccess.SqlCommandTextWithValues(cmd)
    End Function

    Private Shared Function SqlTypeOf(ByVal type As Type) As SqlDbType
        Select Case Type.GetTypeCode(type)
            Case TypeCode.Boolean : Return SqlDbType.Bit
            Case TypeCode.Byte : Return SqlDbType.TinyInt
            Case TypeCode.Int16 : Return SqlDbType.SmallInt
            Case TypeCode.Int32 : Return SqlDbType.Int
            Case TypeCode.Int64 : Return SqlDbType.BigInt
            Case TypeCode.Single : Return SqlDbType.Real
            Case TypeCode.Double : Return SqlDbType.Float
            Case TypeCode.Decimal : Return SqlDbType.Decimal
            Case TypeCode.DateTime : Return SqlDbType.DateTime
            Case Else : Return SqlDbType.NVarChar
        End Select
    End Function

#End Region

End Class
