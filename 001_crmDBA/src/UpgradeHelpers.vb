' Applies schema and configuration changes during a database upgrade by running SQL through OleDb
' connections while tolerating a set of known failures. The two ExSQL subs log some OleDb errors
' through DataAccess.ShowError and rethrow the rest with the SQL attached. The Boolean ExSQL
' instead hands the exception back so the caller can judge it, for example with
' HasAcceptableErrors. SetTextBox and SetNumField change column properties through late-bound ADOX
' objects, and these, along with DropAndCreateViews, rely on the shared DBsettings being assigned
' first. AddNewColumnToGridConfig inserts a column definition into the grid layout XML held in
' GridConfig and in each matching UserGridConfig row, using GetConfigXmlDom, GridColumnExists and
' GetNewXml.
Option Explicit On 

Imports System.Data
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports System.Xml

<Serializable()> _
Public NotInheritable Class UpgradeHelpers

    ''' <summary>
    ''' Shared by every caller; it is assigned through DBsettings or the three-argument SetTextBox,
    ''' and read by SetTextBox(table, field), SetNumField and DropAndCreateViews.
    ''' </summary>
    Private Shared _DBSettings As DataAccess.DBSetting

    Public Shared Property DBsettings() As DataAccess.DBSetting
        Get
            DBsettings = _DBSettings
        End Get
        Set(ByVal value As DataAccess.DBSetting)
            _DBSettings = value
        End Set
    End Property

    Public Shared Sub ExSQL(ByVal myConnection As OleDbConnection, ByVal sql As String)

        Try
            Dim cmd As New OleDbCommand(sql)
            cmd.Connection = myConnection
            ' The timeout is 5200 seconds, so long schema changes on large tables are not cut off
            ' by the default timeout.
            cmd.CommandTimeout = 5200
            cmd.ExecuteNonQuery()
            cmd.Connection = Nothing
            cmd = Nothing
        Catch ex As OleDbException
            ' The error is only logged when its message mentions a duplicate key insert, when the
            ' statement is a DROP or SELECT * INTO, or when ErrorCode equals one of the three
            ' listed values; any other OleDb error aborts the upgrade.
            If ex.Message.Contains("insert duplicate key") _
                    Or sql.Contains("DROP ") _
                    Or sql.Contains("SELECT * INTO") _
                    Or ex.ErrorCode = -2147217887 _
                    Or ex.ErrorCode = -2147217900 _
                    Or ex.ErrorCode = -2147467259 Then
                DataAccess.ShowError(ex, "Ignored " & sql)
            Else
                ' The new plain Exception carries the original message and the failing SQL, but
                ' callers can no longer catch it as an OleDbException.
                Throw New Exception("Error in database upgrade - " & ex.Message & vbCrLf & sql)
            End If
        Catch ex As Exception
            Throw New Exception("Error in database upgrade - " & ex.Message & vbCrLf & sql)
        End Try
    End Sub

    Public Shared Sub ExSQL(ByVal myConnection As OleDb.OleDbConnection, _
        ByVal TableName As String, _
        ByVal ColumName As String, _
        ByVal SQLType As SqlDbType, _
        ByVal AllowNull As Boolean, _
        ByVal length As Integer)
        Dim sql As String
        Try
            ' The test is LastIndexOf > 0, so "SQLOLEDB" must appear somewhere after the first
            ' character; otherwise the Access statement builder is used.
            If myConnection.ConnectionString.LastIndexOf("SQLOLEDB") > 0 Then
                sql = UpGradeSqlHelpers.AddColumSQL(TableName, ColumName, SQLType, AllowNull, length)
            Else
                ' For the Access path, the SqlDbType is first translated by getAccessType.
                sql = UpGradeSqlHelpers.AddColumAccess(TableName, ColumName, UpgradeHelpers.getAccessType(SQLType), AllowNull, length)
            End If

            Dim cmd As New OleDbCommand(sql)
            cmd.Connection = myConnection
            cmd.CommandTimeout = 5200
            cmd.ExecuteNonQuery()
            cmd.Connection = Nothing
            cmd = Nothing
        Catch ex As OleDbException
            If ex.Message.Contains("insert duplicate key") _
                    Or sql.Contains("DROP ") _
                    Or sql.Contains("SELECT * INTO") _
                    Or ex.ErrorCode = -2147217887 _
                    Or ex.ErrorCode = -2147217900 _
                    Or ex.ErrorCode = -2147467259 Then
                DataAccess.ShowError(ex, "Ignored " & sql)
            Else
                Throw New Exception("Error in database upgrade - " & ex.Message & vbCrLf & sql)
            End If
        Catch ex As Exception
            Throw New Exception("Error in database upgrade - " & ex.Message & vbCrLf & sql)
        End Try
    End Sub

    ''' <summary>
    ''' This overload sets no timeout and does no filtering: any exception goes back through
    ''' ErrorObj with the statement stored in Data("sql"), where HasAcceptableErrors later reads it.
    ''' </summary>
    Public Shared Function ExSQL(ByVal Connection As OleDbConnection, _
                         ByVal sql As String, _
                         ByRef ErrorObj As Exception) As Boolean
        Try
            Dim cmd As New OleDbCommand(sql)
            cmd.Connection = Connection
            cmd.ExecuteNonQuery()
            cmd.Connection = Nothing
            cmd = Nothing
            Return True
        Catch ex As Exception
            ex.Data("sql") = sql
            ErrorObj = ex
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Verifies whether the error raised by executing a statement is acceptable
    ''' </summary>
    Public Shared Function HasAcceptableErrors(ByVal e As OleDbException) As Boolean
        ' An error saying a column name is already present counts as acceptable, so re-adding an
        ' existing column does not fail the upgrade.
        If e.Message.Contains("Column names in each table must be unique. Column name '") Then
            Return True
        Else
            ' Any other error is logged with the SQL stored by the Boolean ExSQL, and the caller
            ' receives False.
            DataAccess.ShowError(e, CStr(e.Data("sql")))

            Dim msg As New System.Text.StringBuilder()
            msg.Append("Unexpected error while upgrading the database:")
            msg.AppendLine() _
                .AppendLine()
            msg.Append(e.Message)
            msg.AppendLine() _
                .AppendLine()
            msg.Append("Executed sql:")
            msg.AppendLine() _
                .AppendLine()
            msg.Append(e.Data("sql"))

            ' The dialog is skipped when there is no interactive user, so an unattended upgrade
            ' does not wait for input.
            If Environment.UserInteractive Then
                DataAccess.MsgBox(msg.ToString(), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "The Key")
            End If
            Return False
        End If
    End Function


    ''' <summary>
    ''' The settings go into the shared field, so this overload also changes what every later
    ''' parameterless call connects to.
    ''' </summary>
    Public Shared Sub SetTextBox(ByVal table As String, ByVal field As String, ByVal DBSettings As DataAccess.DBSetting)
        _DBSettings = DBSettings
        SetTextBox(table, field)
    End Sub

    Public Shared Sub SetTextBox(ByVal table As String, ByVal field As String)
        ' The variables are untyped Objects, so the ADODB and ADOX COM objects are created by
        ' CreateObject and called late-bound.
        Dim CatalogObj, ColumnsObj, Connection
        Try
            Connection = CreateObject("ADODB.Connection")

            Connection.Open(DBsettings.ConnectString)
            CatalogObj = CreateObject("ADOX.Catalog")
            CatalogObj.ActiveConnection = Connection
            ColumnsObj = CatalogObj.Tables(table).Columns(field)
            With ColumnsObj
                ' Lets the column accept zero-length strings.
                .Properties("Jet OLEDB:Allow Zero Length") = True
            End With

            ColumnsObj = Nothing
            CatalogObj = Nothing
            Connection.Close()
            Connection = Nothing
        Catch ex As Exception
            Throw New Exception("Error in database upgrade SetTextBox on table" & table & " " & field & vbCrLf & ex.Message)
        Finally
            ' If an error left the ADO connection open (state 0 means closed), it is closed here;
            ' after success Connection is already Nothing and this is skipped.
            If Connection IsNot Nothing AndAlso Connection.State <> 0 Then Connection.Close()
        End Try
    End Sub

    Public Shared Sub SetTextBox(ByVal table As String, ByVal field As String, ByVal Connection As OleDbConnection)
        Try
            Dim CatalogObj, ColumnsObj, Connection2
            ' The caller's OleDbConnection becomes the ADOX active connection and is closed at the
            ' end, so the caller gets it back closed.
            Connection2 = Connection
            CatalogObj = CreateObject("ADOX.Catalog")
            CatalogObj.ActiveConnection = Connection2
            ColumnsObj = CatalogObj.Tables(table).Columns(field)
            With ColumnsObj
                .Properties("Jet OLEDB:Allow Zero Length") = True
            End With

            ColumnsObj = Nothing
            CatalogObj = Nothing
            Connection2.Close()
            Connection2 = Nothing
        Catch ex As Exception
            Throw New Exception("Error in database upgrade SetTextBox on table" & table & " " & field & vbCrLf & ex.Message)
        End Try
    End Sub

    Public Shared Sub SetNumField(ByVal table As String, ByVal field As String)
        Dim Connection, CatalogObj, ColumnsObj
        ' The connection is opened before the Try, so an open failure propagates without the
        ' upgrade message wrapper that SetTextBox adds.
        Connection = CreateObject("ADODB.Connection")
        Connection.Open(DBsettings.ConnectString)
        Try
            CatalogObj = CreateObject("ADOX.Catalog")
            CatalogObj.ActiveConnection = Connection
            ColumnsObj = CatalogObj.Tables(table).Columns(field)
            With ColumnsObj
                ' Removes the column's default value by setting the ADOX Default property to
                ' DBNull.
                .Properties("Default").Value = DBNull.Value
            End With

            ColumnsObj = Nothing
            CatalogObj = Nothing
        Finally
            Connection.Close()
        End Try
        Connection = Nothing
    End Sub

    Public Shared Sub DropAndCreateViews()
        'only supports sql server upgrade
        If _DBSettings.ConnectString.LastIndexOf("SQLOLEDB") <= 0 Then Return

        ' Exclusive mode is requested by rewriting the share-mode text, which only takes effect if
        ' the connection string contains exactly "Mode=Share Deny None".
        Dim myConnection As New OleDb.OleDbConnection( _
            _DBSettings.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
        Try
            myConnection.Open()
        Catch ex As Exception
            ' The open failure is reported but not rethrown, so the statements below still run and
            ' ExSQL raises the upgrade error on the first one.
            DataAccess.MsgBox("Error opening connection to create views" & ex.Message, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "The Key")
        End Try
        Try
            Dim CreateViewXml As New Xml.XmlDocument()
            ' The CreateViews resource is an XML document; the text of each statement element is
            ' executed in document order, and ExSQL's rules decide which failures are tolerated.
            CreateViewXml.LoadXml(My.Resources.CreateViews)
            Dim selectedNode As Xml.XmlNode
            For Each selectedNode In CreateViewXml.GetElementsByTagName("statement")
                ExSQL(myConnection, selectedNode.InnerText)
            Next
        Finally
            myConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Only text, date and bit types are mapped; any other SqlDbType falls through and returns the
    ''' enum's default value.
    ''' </summary>
    Private Shared Function getAccessType(ByVal SqlType As SqlDbType) As AccessDbType
        Select Case SqlType
            Case SqlDbType.VarChar, SqlDbType.Text, SqlDbType.NVarChar, SqlDbType.NText, SqlDbType.NChar
                Return AccessDbType.TEXT
            Case SqlDbType.DateTime, SqlDbType.Date
                Return AccessDbType.DATE
            Case SqlDbType.Bit
                Return AccessDbType.LOGICAL
        End Select
    End Function

    Public Shared Function AddNewColumnToGridConfig(ByRef MyConnection As OleDb.OleDbConnection, ByVal GridConfigResultID As Integer, ByVal ColumnName As String, ByVal ColumnHeader As String, ByVal ColumnWidth As Integer, ByVal ColumnVisible As Boolean, ByVal ColumnTypeName As String) As Boolean
        Dim myCommand As OleDb.OleDbCommand
        Dim myReader As OleDb.OleDbDataReader
        Dim MyXMLDom As Xml.XmlDocument
        ' Loads the shared layout for this grid; GetConfigXmlDom requires a row with this ResultID
        ' to exist.
        Dim SqlStatement As String = "Select ResultColumnsXML from GridConfig where ResultID = " & GridConfigResultID.ToString
        MyXMLDom = GetConfigXmlDom(SqlStatement, MyConnection)
        Dim MyNewXML As String = String.Empty

        'check if the column exists ALREADY
        If Not GridColumnExists(MyXMLDom, ColumnName) Then
            ' The column is appended only when it is absent, so running the upgrade again leaves
            ' layouts unchanged.
            MyNewXML = GetNewXml(MyXMLDom, ColumnName, ColumnHeader, ColumnWidth, ColumnVisible, ColumnTypeName, GridConfigResultID)
            SqlStatement = "Update GridConfig Set ResultColumnsXML = " & DataAccess.dbS(MyNewXML) & " Where ResultID = " & GridConfigResultID
            ExSQL(MyConnection, SqlStatement)
        End If

        'add in the custom columns to the user grid configs 
        SqlStatement = "Select UserRef, ResultColumnsXML from UserGridConfig WITH (NOLOCK) where ResultID = " & GridConfigResultID.ToString
        ' The same pass is repeated for every user's saved copy of this grid's layout.
        myCommand = New OleDb.OleDbCommand
        myCommand.Connection = MyConnection
        myCommand.CommandTimeout = 5200
        myCommand.CommandText = SqlStatement
        myReader = myCommand.ExecuteReader()
        Dim UserRef As String = String.Empty
        ' Updates are collected and run after the reader closes, because the connection cannot run
        ' another command while the reader is open on it.
        Dim UserUpdates As New System.Collections.Generic.List(Of String)
        Try
            Do While myReader.Read()
                UserRef = CStr(myReader.Item("UserRef"))
                MyXMLDom = GetConfigXmlDom(CStr(myReader.Item("ResultColumnsXML")))
                If Not GridColumnExists(MyXMLDom, ColumnName) Then
                    MyNewXML = GetNewXml(MyXMLDom, ColumnName, ColumnHeader, ColumnWidth, ColumnVisible, ColumnTypeName, GridConfigResultID)
                    ' Keying on both UserRef and ResultID limits each update to that user's layout
                    ' for this one grid.
                    SqlStatement = "Update UserGridConfig Set ResultColumnsXML = " & DataAccess.dbS(MyNewXML) & " Where UserRef = " & DataAccess.dbS(UserRef) & " And ResultID = " & GridConfigResultID.ToString
                    UserUpdates.Add(SqlStatement)
                End If
            Loop
        Finally
            myReader.Close()
        End Try
        For Each UpdateSql As String In UserUpdates
            ExSQL(MyConnection, UpdateSql)
        Next
        myCommand.Connection = Nothing
        myCommand = Nothing

        ' The result is always True; failures surface as exceptions from ExSQL, the reader or the
        ' XML parsing.
        Return True
    End Function

    Private Shared Function GetNewXml(ByRef MyXmlDom As Xml.XmlDocument, ByVal ColumnName As String, ByVal ColumnHeader As String, ByVal ColumnWidth As Integer, ByVal ColumnVisible As Boolean, ByVal ColumnTypeName As String, ByVal GridConfigResultID As Integer) As String
        ' The XPath picks a Column whose displayorder no sibling exceeds, which is the highest
        ' one, and adds 1: for orders 1, 4 and 2 it selects 4, giving 5. At least one such Column
        ' must exist, or InnerText is read from Nothing.
        Dim ColumnDisplayOrder As Integer = Convert.ToInt32(MyXmlDom.SelectSingleNode("/GridColumns/ConfigurableColumns/Column[not(preceding-sibling::Column/@displayorder > @displayorder or following-sibling::Column/@displayorder > @displayorder)]/@displayorder").InnerText) + 1
        ' A hidden column gets display order 0; a visible one goes after the current last column.
        Dim newcolumnDisplayOrder As Integer = CInt(IIf(ColumnVisible = True, ColumnDisplayOrder, 0))
        ' The new column is appended to the root's first child, so GridColumnExists finds it later
        ' only if that child is ConfigurableColumns.
        Dim parent As Xml.XmlNode = MyXmlDom.DocumentElement.FirstChild

        Dim newPrimaryChild As Xml.XmlElement = MyXmlDom.CreateElement("Column")

        Dim newFirstAttribute As Xml.XmlAttribute = MyXmlDom.CreateAttribute("name")
        newFirstAttribute.Value = ColumnName
        newPrimaryChild.SetAttributeNode(newFirstAttribute)

        newFirstAttribute = MyXmlDom.CreateAttribute("header")
        newFirstAttribute.Value = ColumnHeader
        newPrimaryChild.SetAttributeNode(newFirstAttribute)

        newFirstAttribute = MyXmlDom.CreateAttribute("width")
        newFirstAttribute.Value = ColumnWidth.ToString
        newPrimaryChild.SetAttributeNode(newFirstAttribute)

        newFirstAttribute = MyXmlDom.CreateAttribute("sort")
        newFirstAttribute.Value = "none"
        newPrimaryChild.SetAttributeNode(newFirstAttribute)

        newFirstAttribute = MyXmlDom.CreateAttribute("visible")
        ' Boolean.ToString gives "True" or "False", and lowering the case stores "true" or
        ' "false".
        newFirstAttribute.Value = ColumnVisible.ToString.ToLower
        newPrimaryChild.SetAttributeNode(newFirstAttribute)

        newFirstAttribute = MyXmlDom.CreateAttribute("displayorder")
        newFirstAttribute.Value = newcolumnDisplayOrder.ToString
        newPrimaryChild.SetAttributeNode(newFirstAttribute)

        Dim strFormatType As String
        Dim newSecondaryChild As Xml.XmlElement = MyXmlDom.CreateElement("Format")
        newFirstAttribute = MyXmlDom.CreateAttribute("type")
        newFirstAttribute.Value = ColumnTypeName
        newSecondaryChild.SetAttributeNode(newFirstAttribute)

        newFirstAttribute = MyXmlDom.CreateAttribute("displayformat")
        strFormatType = ColumnTypeName
        ' Strings and booleans get "none", Int32 gets "N0" (number with no decimals) and DateTime
        ' gets "d" (short date); any other type name gets the attribute without a value being set.
        Select Case strFormatType
            Case "System.String", "System.Boolean"
                newFirstAttribute.Value = "none"
            Case "System.Int32"
                newFirstAttribute.Value = "N0"
            Case "System.DateTime"
                newFirstAttribute.Value = "d"
        End Select
        newSecondaryChild.SetAttributeNode(newFirstAttribute)

        newFirstAttribute = MyXmlDom.CreateAttribute("align")
        strFormatType = ColumnTypeName
        ' Text and dates align left, integers align right and booleans are centred; other type
        ' names again leave the value unset.
        Select Case strFormatType
            Case "System.String", "System.DateTime"
                newFirstAttribute.Value = "left"
            Case "System.Int32"
                newFirstAttribute.Value = "right"
            Case "System.Boolean"
                newFirstAttribute.Value = "center"
        End Select
        newSecondaryChild.SetAttributeNode(newFirstAttribute)
        newPrimaryChild.AppendChild(newSecondaryChild)
        parent.AppendChild(newPrimaryChild)
        ' The whole modified document is returned as text for the caller to write back.
        Return MyXmlDom.OuterXml
    End Function

    Private Shared Function GridColumnExists(ByRef MyXmlDom As Xml.XmlDocument, ByVal ColumnName As String) As Boolean
        ' Only Column elements under ConfigurableColumns are searched, matching the name attribute
        ' exactly.
        Return Not (MyXmlDom.SelectSingleNode("/GridColumns/ConfigurableColumns/Column[@name='" & ColumnName & "']") Is Nothing)
    End Function

    Private Shared Function GetConfigXmlDom(ByVal SQLStatement As String, ByRef Connection As OleDb.OleDbConnection) As Xml.XmlDocument
        Dim myCommand As OleDb.OleDbCommand
        Dim MyXmlDom As New Xml.XmlDocument()
        Dim ResultsColumns As String
        myCommand = New OleDb.OleDbCommand(SQLStatement)
        myCommand.Connection = Connection
        myCommand.CommandTimeout = 5200
        ' ExecuteScalar returns the first column of the first row; when no row matches it returns
        ' Nothing and ToString throws.
        ResultsColumns = myCommand.ExecuteScalar.ToString
        MyXmlDom.LoadXml(ResultsColumns)
        myCommand.Connection = Nothing
        myCommand = Nothing
        Return MyXmlDom
    End Function

    Private Shared Function GetConfigXmlDom(ByVal XmlData As String) As Xml.XmlDocument
        Dim MyXmlDom As New Xml.XmlDocument()
        ' Malformed or empty XML makes LoadXml throw, which aborts AddNewColumnToGridConfig while
        ' its reader is closed by the Finally.
        MyXmlDom.LoadXml(XmlData)
        Return MyXmlDom
    End Function

End Class
