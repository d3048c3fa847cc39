Imports System.Xml
Imports System.IO
Imports Microsoft.VisualBasic
Namespace DataImport
Public Class DataImportWizardData

    ''' <summary>
    ''' Each settings field stays Nothing until its property is first read; Clear keeps these
    ''' instances and only resets their values, so references handed out earlier stay valid.
    ''' </summary>
    Private _sqlSettings As SQLSettings
    Private _msAccessSettings As MSAccessSettings
    Private _XmlSettings As XmlSettings
    Private _excelSettings As ExcelSettings
    Private _textSettings As TextSettings
    Private _dataSource As DataImportWizardDataSource
    ''' <summary>
    ''' Built by the DataImport property from the global database settings; Clear sets it to Nothing
    ''' so the next read builds a fresh object with empty tables.
    ''' </summary>
    Private _dataImport As crmDBA.DataImport
    Private _advisorName As String

    ''' <summary>
    ''' Lazily created on first read and the same instance returned afterwards, so callers set
    ''' values on it directly; the other four settings properties below follow the same pattern.
    ''' </summary>
    Public ReadOnly Property SQLSettings() As SQLSettings
        Get
            If _sqlSettings Is Nothing Then
                _sqlSettings = New SQLSettings
            End If
            Return _sqlSettings
        End Get
    End Property

    Public ReadOnly Property MSAccessSettings() As MSAccessSettings
        Get
            If _msAccessSettings Is Nothing Then
                _msAccessSettings = New MSAccessSettings
            End If
            Return _msAccessSettings
        End Get
    End Property

    Public ReadOnly Property XmlSettings() As XmlSettings
        Get
            If _XmlSettings Is Nothing Then
                _XmlSettings = New XmlSettings
            End If
            Return _XmlSettings
        End Get
    End Property

    Public ReadOnly Property ExcelSettings() As ExcelSettings
        Get
            If _excelSettings Is Nothing Then
                _excelSettings = New ExcelSettings
            End If
            Return _excelSettings
        End Get
    End Property

    Public ReadOnly Property TextSettings() As TextSettings
        Get
            If _textSettings Is Nothing Then
                _textSettings = New TextSettings
            End If
            Return _textSettings
        End Get
    End Property

    ''' <summary>
    ''' Selects which settings block Save writes, Load reads and the DataImport getter copies
    ''' across; the other blocks keep their values but are ignored.
    ''' </summary>
    Public Property DataSource() As DataImportWizardDataSource
        Get
            Return _dataSource
        End Get
        Set(ByVal value As DataImportWizardDataSource)
            _dataSource = value
        End Set
    End Property

    ''' <summary>
    ''' Creates the import object on first read or after Clear, then on every read copies the
    ''' settings for the current DataSource into it, so edits made to the settings objects are
    ''' picked up at the next read.
    ''' </summary>
    Public ReadOnly Property DataImport() As crmDBA.DataImport
        Get
            If _dataImport Is Nothing Then
                _dataImport = New crmDBA.DataImport(crmDBA.DataAccess.DBSettingGlobal)


            End If


            Select Case DataSource

                Case DataImportWizardDataSource.Access
                    _dataImport.MSAccessSettings.ConnectionString = MSAccessSettings.ConnectionString
                    ' With UseQuery off, the query text on the import object is set to Nothing
                    ' even if the settings still hold text, so a whole-table read is used rather
                    ' than stale query text.
                    If Me.MSAccessSettings.UseQuery Then
                        _dataImport.MSAccessSettings.QueryText = Me.MSAccessSettings.QueryText
                    Else
                        _dataImport.MSAccessSettings.QueryText = Nothing
                    End If

                Case DataImportWizardDataSource.Excel
                    _dataImport.ExcelSettings.ConnectionString = ExcelSettings.ConnectionString
                Case DataImportWizardDataSource.SQL
                    _dataImport.SQLSettings.ConnectionString = SQLSettings.ConnectionString
                    If Me.SQLSettings.UseQuery Then
                        _dataImport.SQLSettings.QueryText = Me.SQLSettings.QueryText

                    Else
                        _dataImport.SQLSettings.QueryText = Nothing
                    End If

                Case DataImportWizardDataSource.XML
                    _dataImport.XMLSettings.FileName = Me.XmlSettings.FileName

                ' Reading TextSettings.ConnectionString rewrites Schema.ini beside the text file,
                ' so every read of this property in CSV mode writes to disk and throws if
                ' Delimiter is Nothing.
                Case DataImportWizardDataSource.CSV
                    _dataImport.TextFileSettings.FileName = Me.TextSettings.FileName
                    _dataImport.TextFileSettings.ConnectionString = Me.TextSettings.ConnectionString
            End Select
            Return _dataImport
        End Get
    End Property


    Public Property AdvisorName() As String
        Get
            Return _advisorName

        End Get
        Set(ByVal Value As String)
            _advisorName = Value
        End Set
    End Property


    ''' <summary>
    ''' Writes one root element holding the settings of the current source only, the source number,
    ''' the advisor name and the import dataset as text; Load reads the same element names back.
    ''' </summary>
    Public Sub Save(ByVal fileName As String)

        ' Any existing file is deleted first, so a failure later in this method leaves no old copy
        ' behind.
        If File.Exists(fileName) Then
            File.Delete(fileName)
        End If

        Dim writer As XmlWriter
        writer = XmlWriter.Create(fileName)


        writer.WriteStartElement("DataImportWizardData")

        Select Case DataSource
            Case DataImportWizardDataSource.Access
                writer.WriteElementString("MSAccessFileName", Me.MSAccessSettings.FileName)
                writer.WriteElementString("MSAccessUserName", Me.MSAccessSettings.UserName)
                ' The tilde marks the value as encrypted; Load decrypts only values beginning with
                ' it and takes anything else as clear text, so files with plain passwords still
                ' load.
                writer.WriteElementString("MSAccessPassWord", "~" + crmDBA.EncryptionRC2.StringEncrypt(Me.MSAccessSettings.Password))
                writer.WriteElementString("MSAccessUseQuery", Me.MSAccessSettings.UseQuery.ToString)
                writer.WriteElementString("MSAccessQueryText", Me.MSAccessSettings.QueryText)

            Case DataImportWizardDataSource.SQL
                writer.WriteElementString("SQLServerName", Me.SQLSettings.ServerName)
                writer.WriteElementString("SQLIntegratedSecurity", Me.SQLSettings.IntergratedSecurity.ToString)
                ' User name and password are written only without integrated security, matching
                ' Load, which reads them only under the same condition.
                If Me.SQLSettings.IntergratedSecurity = False Then
                    writer.WriteElementString("SQLUserName", Me.SQLSettings.UserName)
                    writer.WriteElementString("SQLPassword", "~" + crmDBA.EncryptionRC2.StringEncrypt(Me.SQLSettings.Password))

                End If
                writer.WriteElementString("SQLDatabase", Me.SQLSettings.DataBase)
                writer.WriteElementString("SQLUseQuery", Me.SQLSettings.UseQuery.ToString)
                writer.WriteElementString("SQLQueryText", Me.SQLSettings.QueryText)
            Case DataImportWizardDataSource.Excel
                ' The enum is stored as its integer value; Load casts the parsed integer back to
                ' ExcelVersion.
                writer.WriteElementString("ExcelVersion", CInt(Me.ExcelSettings.Version).ToString)
                writer.WriteElementString("ExcelFileName", Me.ExcelSettings.FileName)
                writer.WriteElementString("ExcelHasColumnNames", Me.ExcelSettings.HasColumnNames.ToString)
            Case DataImportWizardDataSource.XML
                writer.WriteElementString("XMLFileName", Me.XmlSettings.FileName)
            Case DataImportWizardDataSource.CSV
                writer.WriteElementString("FullFileName", Me.TextSettings.FullFileName)
                writer.WriteElementString("Delimiter", Me.TextSettings.Delimiter)
        End Select


        ' Written after the source block, but Load finds elements by name, so their order in the
        ' file does not matter.
        writer.WriteElementString("DataSource", CInt(DataSource).ToString)
        writer.WriteElementString("AdvisorName", AdvisorName)

        ' Emptying these four tables keeps live source and destination schema out of the file, so
        ' mainly mapping rows are saved; the tables also stay empty in memory after Save.
        Me.DataImport.DataImportDataSet.DestinationTables.Clear()
        Me.DataImport.DataImportDataSet.DestinationColumns.Clear()
        Me.DataImport.DataImportDataSet.SourceTables.Clear()
        Me.DataImport.DataImportDataSet.SourceColumns.Clear()
        Me.DataImport.DataImportDataSet.AcceptChanges()
        ' The dataset XML is stored as the text content of one element, escaped by the writer, and
        ' Load turns that text back into a stream for ReadXml.
        writer.WriteElementString("DataImportDataSet", Me.DataImport.DataImportDataSet.GetXml)


        writer.WriteEndElement()


        ' Flushing before Close makes sure buffered output reaches the file.
        writer.Flush()
        writer.Close()

    End Sub

    ''' <summary>
    ''' Resets everything, reads the settings for the stored source, restores the saved dataset,
    ''' fetches fresh source and destination schema, then prunes or blanks mappings that no longer
    ''' match that schema.
    ''' </summary>
    Public Sub Load(ByVal fileName As String)
        ' Load settings from XML file


        Me.Clear()

        Dim xmlDoc As New XmlDocument
        xmlDoc.XmlResolver = Nothing
        xmlDoc.Load(fileName)

        Dim root As XmlElement = xmlDoc.DocumentElement

        ' Read first because it decides which elements are required below; the integer is cast
        ' without a range check.
        Me.DataSource = CType(Int32.Parse(root.Item("DataSource").InnerText), DataImportWizardDataSource)

        Select Case Me.DataSource
            Case DataImportWizardDataSource.Access

                ' Required elements: if one is missing, root.Item returns Nothing and reading
                ' InnerText throws.
                Me.MSAccessSettings.FileName = root.Item("MSAccessFileName").InnerText
                Me.MSAccessSettings.UserName = root.Item("MSAccessUserName").InnerText

                Dim AccessPassword As String = root.Item("MSAccessPassWord").InnerText

                ' Only a tilde in the first position counts; it is stripped with Substring and the
                ' remaining characters are decrypted.
                If AccessPassword.IndexOf("~") = 0 Then
                    ' Then decrypt the characters following the tilde
                    Me.MSAccessSettings.Password = crmDBA.EncryptionRC2.StringDecrypt(AccessPassword.Substring(1, AccessPassword.Length - 1))
                Else
                    ' Otherwise, just load the password as clear text
                    Me.MSAccessSettings.Password = AccessPassword
                End If

                ' Optional elements: when absent or unparsable, UseQuery keeps the False value set
                ' by Clear.
                If Not root.Item("MSAccessUseQuery") Is Nothing Then
                    Try
                        Me.MSAccessSettings.UseQuery = Boolean.Parse(root.Item("MSAccessUseQuery").InnerText)
                    Catch ex As Exception
                        ' just eat it, there is no use query
                    End Try
                End If

                If Not root.Item("MSAccessQueryText") Is Nothing Then
                    Me.MSAccessSettings.QueryText = root.Item("MSAccessQueryText").InnerText
                End If

            Case DataImportWizardDataSource.SQL

                Me.SQLSettings.ServerName = root.Item("SQLServerName").InnerText
                ' Boolean.Parse accepts the True or False text that Save wrote with ToString and
                ' throws on anything else.
                Me.SQLSettings.IntergratedSecurity = Boolean.Parse(root.Item("SQLIntegratedSecurity").InnerText)

                If Me.SQLSettings.IntergratedSecurity = False Then
                    Me.SQLSettings.UserName = root.Item("SQLUserName").InnerText


                    Dim SQLPassword As String = root.Item("SQLPassword").InnerText

                    If SQLPassword.IndexOf("~") = 0 Then
                        ' Then decrypt the characters following the tilde
                        Me.SQLSettings.Password = crmDBA.EncryptionRC2.StringDecrypt(SQLPassword.Substring(1, SQLPassword.Length - 1))
                    Else
                        ' Otherwise, just load the password as clear text
                        Me.SQLSettings.Password = SQLPassword
                    End If


                End If
                Me.SQLSettings.DataBase = root.Item("SQLDatabase").InnerText

                If Not root.Item("SQLUseQuery") Is Nothing Then
                    Try
                        Me.SQLSettings.UseQuery = Boolean.Parse(root.Item("SQLUseQuery").InnerText)
                    Catch ex As Exception
                        ' just eat it, there is no use query
                    End Try
                End If


                If Not root.Item("SQLQueryText") Is Nothing Then
                    Me.SQLSettings.QueryText = root.Item("SQLQueryText").InnerText
                End If


            Case DataImportWizardDataSource.Excel
                Me.ExcelSettings.Version = CType(Int32.Parse(root.Item("ExcelVersion").InnerText), ExcelVersion)
                Me.ExcelSettings.FileName = root.Item("ExcelFileName").InnerText
                Me.ExcelSettings.HasColumnNames = Boolean.Parse(root.Item("ExcelHasColumnNames").InnerText)
            Case DataImportWizardDataSource.XML
                Me.XmlSettings.FileName = root.Item("XMLFileName").InnerText
            Case DataImportWizardDataSource.CSV
                Me.TextSettings.FullFileName = root.Item("FullFileName").InnerText
                Me.TextSettings.Delimiter = root.Item("Delimiter").InnerText
        End Select


        Me.AdvisorName = root.Item("AdvisorName").InnerText

        Dim g As New System.Text.UTF8Encoding

        ' This is the first read of DataImport since Clear, so the import object is built here and
        ' picks up the settings loaded above; loading the settings must therefore come first.
        Using m As New MemoryStream(g.GetBytes(root.Item("DataImportDataSet").InnerText))
            Me.DataImport.DataImportDataSet.ReadXml(m)
        End Using


        ' The saved copies of these tables are discarded so that the refetch below reflects the
        ' sources as they are now, not as they were when the file was saved.
        Me.DataImport.DataImportDataSet.DestinationTables.Clear()
        Me.DataImport.DataImportDataSet.DestinationColumns.Clear()
        Me.DataImport.DataImportDataSet.SourceTables.Clear()
        Me.DataImport.DataImportDataSet.SourceColumns.Clear()
        Me.DataImport.DataImportDataSet.AcceptChanges()


        ' Fills the source and destination tables through the copied connection settings, so the
        ' source must be reachable at load time.
        Me.DataImport.GetSourceTables()
        Me.DataImport.GetDestinationTables()


        Dim tbm As crmDBA.DataImportDataSet.TableMappingsRow
        Dim cbm As crmDBA.DataImportDataSet.ColumnMappingsRow
        Dim cbm2 As crmDBA.DataImportDataSet.ColumnMappingsRow
        ' Reconciles each saved table mapping with the freshly fetched schema: a vanished source
        ' drops the mapping, a vanished destination only blanks it, and column mappings are
        ' checked only when both tables still exist.
        For Each tbm In Me.DataImport.GetTableMappings
            ' The source table is gone, so its column mappings are deleted before the table
            ' mapping itself.
            If Me.DataImport.GetSourceTableByTableName(tbm.SourceTableName) Is Nothing Then
                For Each cbm2 In Me.DataImport.GetColumnMappingsBySourceTableName(tbm.SourceTableName)
                    cbm2.Delete()
                Next
                tbm.Delete()
            Else
                If tbm.IsDestinationVirtualTableNameNull = False Then
                    ' The destination virtual table is gone; the mapping is kept with its
                    ' destination name set to null so it can be remapped.
                    If Me.DataImport.GetDestinationTableByVirtualTableName(tbm.DestinationVirtualTableName) Is Nothing Then
                        tbm.SetDestinationVirtualTableNameNull()

                    Else


                        ' atempt recovery
                        Me.DataImport.GetSourceColumnsByTableName(tbm.SourceTableName)
                        Me.DataImport.GetDestinationColumnsByVirtualTableName(tbm.DestinationVirtualTableName)

                        ' The two calls above fetch the columns of both tables so the lookups
                        ' below can find them; column mappings whose source column has vanished
                        ' are deleted.
                        For Each cbm In Me.DataImport.GetColumnMappingsBySourceTableName(tbm.SourceTableName)

                            If Me.DataImport.GetSourceColumnByTableNameColumnName(tbm.SourceTableName, cbm.SourceColumnName) Is Nothing Then
                                cbm.Delete()
                            Else
                                ' This runs only when a destination table name is recorded; if the
                                ' destination column no longer exists, all six destination fields
                                ' are nulled while the source side is kept.
                                If cbm.IsDestinationPhysicalTableNameNull = False Then
                                    If Me.DataImport.GetDestinationColumnByVirtualTableNamePhysicalColumnName(tbm.DestinationVirtualTableName, cbm.DestinationPhysicalColumnName) Is Nothing Then
                                        cbm.SetDestinationVirtualColumnNameNull()
                                        cbm.SetDestinationDataTypeNull()
                                        cbm.SetDestinationNullableNull()
                                        cbm.SetDestinationMaxLengthNull()
                                        cbm.SetDestinationPhysicalColumnNameNull()
                                        cbm.SetDestinationPhysicalTableNameNull()
                                    End If
                                End If
                            End If
                        Next

                    End If
                End If
            End If
        Next
        ' Commits the changes: rows marked deleted above are removed, and the rest become
        ' Unchanged.
        Me.DataImport.DataImportDataSet.AcceptChanges()

    End Sub

    ''' <summary>
    ''' Resets every settings block to its defaults and drops the import object, so the next
    ''' DataImport read builds a new one; DataSource itself is left unchanged.
    ''' </summary>
    Public Sub Clear()

        Me.SQLSettings.Clear()
        Me.MSAccessSettings.Clear()
        Me.ExcelSettings.Clear()
        _dataImport = Nothing
        _advisorName = Nothing
        Me.XmlSettings.Clear()
        Me.TextSettings.Clear()

      
        _dataImport = Nothing

    End Sub
End Class

''' <summary>
''' Holds SQL Server connection details and builds an OLE DB connection string from them.
''' </summary>
Public Class SQLSettings
    Private _serverName As String
    Private _dataBase As String
    Private _userName As String
    Private _password As String
    Private _integratedSecurity As Boolean
    Private _useQuery As Boolean
    Private _queryText As String

    Public Sub Clear()
        _serverName = Nothing
        _dataBase = Nothing
        _userName = Nothing
        _password = Nothing
        ' After Clear, integrated security is the default, so ConnectionString uses the SSPI form
        ' until this is set to False.
        _integratedSecurity = True
        _useQuery = False
        _queryText = Nothing
    End Sub

    Public Property ServerName() As String
        Get
            Return _serverName
        End Get
        Set(ByVal value As String)
            _serverName = value
        End Set
    End Property

    Public Property DataBase() As String
        Get
            Return _dataBase
        End Get
        Set(ByVal value As String)
            _dataBase = value
        End Set
    End Property

    Public Property UserName() As String
        Get
            Return _userName
        End Get
        Set(ByVal value As String)
            _userName = value
        End Set
    End Property

    Public Property Password() As String
        Get
            Return _password
        End Get
        Set(ByVal value As String)
            _password = value
        End Set
    End Property

    Public Property IntergratedSecurity() As Boolean
        Get
            Return _integratedSecurity
        End Get
        Set(ByVal value As Boolean)
            _integratedSecurity = value
        End Set
    End Property

    Public Property UseQuery() As Boolean
        Get
            Return _useQuery
        End Get
        Set(ByVal value As Boolean)
            _useQuery = value
        End Set
    End Property

    Public Property QueryText() As String
        Get
            Return _queryText
        End Get
        Set(ByVal value As String)
            _queryText = value
        End Set
    End Property

    ''' <summary>
    ''' Example: server S, database D, integrated security gives Provider=SQLOLEDB.1;Data
    ''' Source=S;Initial Catalog=D;Integrated Security=SSPI; otherwise user name and password are
    ''' appended instead of the SSPI part.
    ''' </summary>
    Public ReadOnly Property ConnectionString() As String
        Get
            If Me.IntergratedSecurity = True Then
                Return "Provider=SQLOLEDB.1;Data Source=" + Me.ServerName + ";Initial Catalog=" + Me.DataBase + ";Integrated Security=SSPI"
            Else
                Return "Provider=SQLOLEDB.1;Data Source=" + Me.ServerName + ";Initial Catalog=" + Me.DataBase + ";userid=" + Me.UserName + ";password=" + Me.Password

            End If
        End Get
    End Property
End Class

''' <summary>
''' Holds Jet database settings; ConnectionString uses the file name and database password, while
''' UserName is only saved and loaded.
''' </summary>
Public Class MSAccessSettings
    Private _fileName As String
    Private _userName As String
    Private _password As String
    Private _useQuery As Boolean
    Private _queryText As String


    Public Sub Clear()
        _fileName = Nothing
        _userName = Nothing
        _password = Nothing
        _useQuery = False
        _queryText = Nothing
       
    End Sub

    Public Property FileName() As String
        Get
            Return _fileName
        End Get
        Set(ByVal value As String)
            _fileName = value
        End Set
    End Property

    Public Property UserName() As String
        Get
            Return _userName
        End Get
        Set(ByVal value As String)
            _userName = value
        End Set
    End Property

    Public Property Password() As String
        Get
            Return _password
        End Get
        Set(ByVal value As String)
            _password = value
        End Set
    End Property

    Public Property UseQuery() As Boolean
        Get
            Return _useQuery
        End Get
        Set(ByVal value As Boolean)
            _useQuery = value
        End Set
    End Property

    Public Property QueryText() As String
        Get
            Return _queryText
        End Get
        Set(ByVal value As String)
            _queryText = value
        End Set
    End Property

    Public ReadOnly Property ConnectionString() As String
        Get
            ' The password is wrapped in double quotes inside the string; a Nothing password gives
            ' an empty pair of quotes.
            Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + Me.FileName + ";Mode=Share Deny None;Jet OLEDB:Database Password=""" + Me.Password + """;"
        End Get
    End Property

    ''' <summary>
    ''' Opens a connection only to surface errors to the caller; the connection is closed in every
    ''' case.
    ''' </summary>
    Public Sub TestConnection()
        Dim con As New System.Data.OleDb.OleDbConnection(Me.ConnectionString)

        Try
            con.Open()
        Catch par As Exception
            Throw par
        Finally
            con.Close()
        End Try
    End Sub
End Class

Public Class XmlSettings
    Private _fileName As String

    Public Sub Clear()
        _fileName = Nothing

    End Sub

    Public Property FileName() As String
        Get
            Return _fileName
        End Get
        Set(ByVal value As String)
            _fileName = value
        End Set
    End Property


End Class

''' <summary>
''' Holds a delimited text file path and delimiter; building the connection string also writes the
''' Schema.ini that the Jet text driver reads.
''' </summary>
Public Class TextSettings
    Private _fileName As String
    Private _Delimiter As String
    Public Sub Clear()
        _fileName = Nothing
        _Delimiter = Nothing

    End Sub


    Public Property FullFileName() As String
        Get
            Return _fileName
        End Get
        Set(ByVal value As String)
            _fileName = value
        End Set
    End Property

    Public Property Delimiter() As String
        Get
            Return _Delimiter
        End Get
        Set(ByVal value As String)
            _Delimiter = value
        End Set
    End Property

    ''' <summary>
    ''' Only the file name part of the stored path, such as in.csv for C:\data\in.csv, which becomes
    ''' the section name in Schema.ini.
    ''' </summary>
    Public ReadOnly Property FileName() As String
        Get
            Return System.IO.Path.GetFileName(_fileName)
        End Get
    End Property

    Public ReadOnly Property ConnectionString() As String
        Get

            Dim Format As String
            ' Delimiter is matched case-insensitively: (comma) gives CSVDelimited, (tab) gives
            ' TabDelimited, and any other value such as a semicolon gives Delimited(;).
            Select Case Me.Delimiter.ToUpper
                Case "(COMMA)"
                    Format = "CSVDelimited"
                Case "(TAB)"
                    Format = "TabDelimited "
                Case Else
                    Format = "Delimited(" + Me.Delimiter + ")"
            End Select


            ' The text driver reads Schema.ini from the folder of the file.
            Dim schemaIni As String = System.IO.Path.Combine(System.IO.Directory.GetParent(Me._fileName).FullName, "Schema.ini")
            If IO.File.Exists(schemaIni) Then
                IO.File.Delete(schemaIni)
            End If

            Using sw As New System.IO.StreamWriter(schemaIni)
                sw.WriteLine("[" + Me.FileName + "]")
                sw.Write("Format=" + Format)
            End Using


            ' The data source is the folder, not the file; the driver treats the file named in
            ' Schema.ini as a table in that folder.
            Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + System.IO.Directory.GetParent(Me._fileName).FullName + ";Extended Properties=""text;HDR=YES;FMT=DELIMITED"""

        End Get
    End Property

End Class

''' <summary>
''' Holds workbook settings; Version chooses between the Jet and ACE providers, and HasColumnNames
''' sets HDR.
''' </summary>
Public Class ExcelSettings
    Private _fileName As String
    Private _version As ExcelVersion
    Private _hasColumnNames As Boolean

    Public Sub Clear()
        _fileName = Nothing
        ' Clear resets Version to the Jet provider's Excel 8.0 format and turns off header-row
        ' use.
        _version = ExcelVersion.MicrosoftExcel972005
        _hasColumnNames = False

    End Sub


    Public Property FileName() As String
        Get
            Return _fileName
        End Get
        Set(ByVal value As String)
            _fileName = value
        End Set
    End Property

    Public Property Version() As ExcelVersion
        Get
            Return _version
        End Get
        Set(ByVal value As ExcelVersion)
            _version = value
        End Set
    End Property


    Public Property HasColumnNames() As Boolean
        Get
            Return _hasColumnNames
        End Get
        Set(ByVal value As Boolean)
            _hasColumnNames = value
        End Set
    End Property

    Public ReadOnly Property ConnectionString() As String
        Get
            Dim ColumnNames As String
            If Me.HasColumnNames Then
                ColumnNames = "Yes"
            Else
                ColumnNames = "No"
            End If

            ' Example: version MicrosoftExcel972005 with headers yields Jet 4.0 and Excel
            ' 8.0;HDR=Yes, and any other version uses ACE 12.0 with Excel 12.0 Xml.
            If Version = ExcelVersion.MicrosoftExcel972005 Then
                Return "Provider=Microsoft.Jet.OLEDB.4.0;" + "Data Source=" + FileName + ";Extended Properties=""Excel 8.0;HDR=" + ColumnNames + """;"
            Else
                Return "Provider=Microsoft.ACE.OLEDB.12.0;" + "Data Source=" + FileName + ";Extended Properties=""Excel 12.0 Xml;HDR=" + ColumnNames + """;"
            End If

        End Get
    End Property

End Class

End Namespace
