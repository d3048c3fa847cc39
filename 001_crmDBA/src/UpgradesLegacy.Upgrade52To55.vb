' Applies the database schema changes for upgrade steps 52 to 55. Each UpgradeNN method opens its
' own connection, with the connection string's share mode switched from "Share Deny None" to
' "Share Exclusive". It then checks the connection string for SQLOLEDB to choose between SQL
' Server DDL and Access (Jet) DDL. Each statement goes through ExSQL, and on the Access path some
' new columns are then passed to SetTextBox once the connection is closed. Upgrade53 also fills
' ClientProductAcc.TransactionDate from Created_Date and then calls UpgradePasswordsToHash.
' DropkeysSQL is a separate helper that drops a table's key constraint and an index found by name
' prefix.
Imports System.Data.OleDb
Imports crmDBA.UpgradeHelpers
Imports crmDBA.DataAccess
Imports crmResources


Partial Public Class UpgradesLegacy

#Region "upgrades"

    ''' <summary>
    ''' Either part can be skipped by passing an empty string: tablename drives the constraint drop
    ''' and IndexName drives the index drop. It returns False only when a catalog lookup returns
    ''' Nothing, after logging to the error text file. Otherwise it returns True, whether or not
    ''' anything was dropped.
    ''' </summary>
    Private Function DropkeysSQL(ByVal myConnection As OleDbConnection, ByVal tablename As String, ByVal IndexName As String) As Boolean
        If tablename <> String.Empty Then
            ' In SQL Server's sysobjects, type 'K' is a primary key or unique constraint, and type
            ' 'U' is a user table. Single quotes in the name are doubled so the lookup literal
            ' stays intact, so O'Hara becomes 'O''Hara'.
            Dim sSQL As String = "SELECT name FROM sysobjects WHERE type = 'K' AND (parent_obj =(SELECT id FROM sysobjects WHERE (type = 'U') AND (name = '" & tablename.Replace("'", "''") & "')))"
            Dim dsIndexes As DataSet = GetDataSet(sSQL, m_DBsetting, "")
            If dsIndexes Is Nothing Then
                RecordToErrorTextFile(New Exception("Unable to read sys.indexes"), m_DBsetting, "")
                Return False
            End If
            ' Only the first matching row is used, so a table with several key constraints loses
            ' just one per call.
            If dsIndexes.Tables(0).Rows.Count > 0 Then
                Dim CIndexName As String = dbnonull(dsIndexes.Tables(0).Rows(0).Item("name"))
                If CIndexName <> "" Then
                    ExSQL(myConnection, "ALTER TABLE " & tablename & " DROP CONSTRAINT " & CIndexName)
                End If
            End If
        End If
        If IndexName <> String.Empty Then
            ' LIKE with a trailing % matches by prefix, so IndexName "IX_Client" also matches
            ' "IX_Client_Ref". Only the first row returned is dropped.
            Dim sSQL As String = "SELECT * FROM sys.indexes WHERE name like '" & IndexName.Replace("'", "''") & "%'"
            Dim dsIndexes As DataSet = GetDataSet(sSQL, m_DBsetting, "")
            If dsIndexes Is Nothing Then
                RecordToErrorTextFile(New Exception("Unable to read sys.indexes"), m_DBsetting, "")
                Return False
            End If
            If dsIndexes.Tables(0).Rows.Count > 0 Then
                Dim CIndexName As String = dbnonull(dsIndexes.Tables(0).Rows(0).Item("name"))
                If CIndexName <> "" Then
                    ExSQL(myConnection, "DROP INDEX " & CIndexName & " ON " & tablename)
                End If
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Returns False only when the exclusive open fails, in which case the user is asked to get
    ''' everyone out of the system. Otherwise it returns True. ExSQL results are not checked here,
    ''' so one statement's outcome does not change the return value.
    ''' </summary>
    Private Function Upgrade55() As Boolean

        ' Swapping the share mode asks for exclusive access, so the open fails while other users
        ' hold the database. The Using block disposes the connection on every exit path.
        Using myConnection As New System.Data.OleDb.OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
            Try
                myConnection.Open()
            Catch ex As Exception
                MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
                Return False
            End Try

            ' A provider name found past the first character of the connection string, as in
            ' "Provider=SQLOLEDB;...", selects the SQL Server branch. Any other string takes the
            ' Access branch.
            If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then

                ' On SQL Server, adding a NOT NULL column with DEFAULT (0) fills the existing rows
                ' with 0, so no separate UPDATE is needed on this path.
                ExSQL(myConnection, "ALTER TABLE [Users] ADD [isUserLockedOut] bit NOT NULL DEFAULT (0) ")   '1.1.13.85 => isComplaintQualified renamed isUserLockedOut
                ExSQL(myConnection, "ALTER TABLE [Users] ADD [Password_Counter] int NOT NULL DEFAULT (0) ")
                ' These three statements run scripts held as project resources. The SystemAudit
                ' table they create must exist before BatchId is added to it on the next lines.
                ExSQL(myConnection, My.Resources.Resources.SQLUpdate55)
                ExSQL(myConnection, My.Resources.Resources.CreateLoginsAuditTable)
                ExSQL(myConnection, My.Resources.Resources.CreateSystemAuditTable)
                ExSQL(myConnection, "ALTER TABLE SystemAudit ADD BatchId [nvarchar](50) NULL")
                ' One ALTER adds all four occupation columns. The vbTab inside the string is only
                ' whitespace between column definitions.
                ExSQL(myConnection, "ALTER TABLE dbo.Client ADD Occupation_1_Code nvarchar(20) NULL," & vbTab & "Occupation_1_Class nvarchar(10) NULL, Occupation_2_Code nvarchar(20) NULL, Occupation_2_Class nvarchar(10) NULL")
                ExSQL(myConnection, "ALTER TABLE Appointments ADD UID varchar(50) NULL")
                ExSQL(myConnection, "ALTER TABLE Appointments ADD ProductId varchar(50) NULL")
                myConnection.Close()
            Else
                ' Access DDL takes one column per ALTER and uses text(n) where SQL Server uses
                ' nvarchar(n).
                ExSQL(myConnection, "ALTER TABLE [Client] ADD [Occupation_1_Code] text(20) NULL ")
                ExSQL(myConnection, "ALTER TABLE [Client] ADD [Occupation_1_Class] text(10) NULL ")
                ExSQL(myConnection, "ALTER TABLE [Client] ADD [Occupation_2_Code] text(20) NULL ")
                ExSQL(myConnection, "ALTER TABLE [Client] ADD [Occupation_2_Class] text(10) NULL ")
                ExSQL(myConnection, "ALTER TABLE Users ADD isUserLockedOut logical default 0 NOT NULL") '1.1.13.85 => isComplaintQualified renamed isUserLockedOut
                ExSQL(myConnection, "ALTER TABLE Users ADD Password_Counter LONG DEFAULT 0")
                ' Password_Counter is added with a default but without NOT NULL. This UPDATE sets
                ' 0 wherever the column is Null, so rows left Null after the add read 0.
                ExSQL(myConnection, "UPDATE Users SET Users.Password_Counter = 0 WHERE Users.Password_Counter Is Null")
                ' The composite key on ClientRef and UID makes a UID unique only within one
                ' client. TaskID is added afterwards by a separate ALTER.
                ExSQL(myConnection, "CREATE TABLE ProductStatusHistory (UID text(50) NOT NULL, [ClientRef] text(50) NOT NULL, [ProductId] text(128) NOT NULL, [Status] text(250) NOT NULL, [StatusDateChanged] date NOT NULL, [Advisor] text(50) NULL, [Admin1] text(50) NULL, [Admin2] text(50) NULL, [Created_Date] date NULL, [Created_By] text(50) NULL, [Last_Modified_Date] date NULL, [Last_Modified_By] text(50) NULL, CONSTRAINT [PK_ProductStatusHistory] PRIMARY KEY ([ClientRef],[UID]))")
                ExSQL(myConnection, "ALTER TABLE [ProductStatusHistory] ADD [TaskID] text(50) NULL ")
                ExSQL(myConnection, "CREATE TABLE StatusActions (UID text(50) NOT NULL, [ProductType] text(250) NOT NULL, [Status] text(250) NOT NULL, [ActionFor] text(20) NOT NULL, [Created_Date] date NULL, [Created_By] text(50) NULL, [Last_Modified_Date] date NULL, [Last_Modified_By] text(50) NULL, [Description] text(150) NULL, [EmailText] memo NULL, [DueDays] number NULL, [ActionType] text(10) NOT NULL, CONSTRAINT [PK_StatusActions] PRIMARY KEY (UID))")
                ExSQL(myConnection, "ALTER TABLE Appointments ADD UID text(50) NULL")
                ExSQL(myConnection, "ALTER TABLE ClientTasks ADD AppointmentUID text(50) NULL")
                ' Access uses its own audit-table script resource, while the SQL Server branch
                ' uses CreateSystemAuditTable.
                ExSQL(myConnection, My.Resources.Resources.CreateSystemAudittableAccess) '1.1.13.4 change CreateSystemAuditTable to CreateSystemAudittableAccess
                ExSQL(myConnection, "ALTER TABLE SystemAudit ADD BatchId Text(50) NULL")
                ExSQL(myConnection, "ALTER TABLE Appointments ADD ProductId text(50) NULL")
                ' SetTextBox runs only after the exclusive connection is closed, and it is called
                ' with the table and column of each text or memo column added above. The SQL
                ' Server branch makes no such calls.
                myConnection.Close()
                SetTextBox("ProductStatusHistory", "Advisor")
                SetTextBox("ProductStatusHistory", "Admin1")
                SetTextBox("ProductStatusHistory", "Admin2")
                SetTextBox("ProductStatusHistory", "TaskID")
                SetTextBox("StatusActions", "Description")
                SetTextBox("StatusActions", "EmailText")
                SetTextBox("StatusActions", "DueDays")
                SetTextBox("Appointments", "UID")
                SetTextBox("ClientTasks", "AppointmentUID")
                SetTextBox("Appointments", "ProductId")

            End If
        End Using

        Return True
    End Function

    ''' <summary>
    ''' Same connection and branch pattern as Upgrade55. It adds ClientProducts application-data
    ''' columns and Compliaint letter dates, and widens the Contacts address columns to 50
    ''' characters. It returns False only when the exclusive open fails.
    ''' </summary>
    Private Function Upgrade54() As Boolean

        Using myConnection As New OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
            Try
                myConnection.Open()
            Catch ex As Exception
                MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
                Return False
            End Try

            If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then

                ExSQL(myConnection, "ALTER TABLE [ClientProducts] ADD [ApplicationData_ComparisonRef] varchar(128) NULL ")
                ExSQL(myConnection, "ALTER TABLE [ClientProducts] ADD [ApplicationData_Integration] varchar(128) NULL ")
                ExSQL(myConnection, "ALTER TABLE [ClientProducts] ADD [ApplicationData_ProductID] varchar(128) NULL ")
                ExSQL(myConnection, "ALTER TABLE [ClientProducts] ADD [ApplicationData_QuoteRef] varchar(128) NULL ")
                ExSQL(myConnection, "ALTER TABLE [ClientProducts] ADD [ApplicationData_TheirServiceId] varchar(128) NULL ")
                ExSQL(myConnection, "ALTER TABLE [ClientProducts] ADD [ApplicationData_ComparisonAdviceProcessID] varchar(50) NULL ")
                ExSQL(myConnection, "ALTER TABLE [ClientProducts] ADD [ApplicationData_ComparisonAdviceProcessID] varchar(50) NULL ")
                ExSQL(myConnection, "ALTER TABLE [ClientProducts] ADD [Description_Short] varchar(40) NULL ")
                ExSQL(myConnection, "ALTER TABLE [Compliaint] ADD [DateLetterSent] SmallDateTime NULL")
                ExSQL(myConnection, "ALTER TABLE [Compliaint] ADD [DateFinalResponseSent] SmallDateTime NULL")
                ' ALTER COLUMN redefines the type in place. Each column is converted to
                ' nvarchar(50) on SQL Server, or TEXT(50) on the Access branch below.
                ExSQL(myConnection, "ALTER TABLE Contacts ALTER COLUMN Address_Line1 nvarchar(50)")
                ExSQL(myConnection, "ALTER TABLE Contacts ALTER COLUMN Address_Line2 nvarchar(50)")
                ExSQL(myConnection, "ALTER TABLE Contacts ALTER COLUMN Address_Line3 nvarchar(50)")
                ExSQL(myConnection, "ALTER TABLE Contacts ALTER COLUMN Address_Line4 nvarchar(50)")
                ExSQL(myConnection, "ALTER TABLE Contacts ALTER COLUMN Post_Code nvarchar(50)")
                ' Deleting before inserting leaves exactly one AllowApplicationDateInPast row with
                ' an empty value, even if earlier runs left zero or several. Only the SQL Server
                ' branch resets this setting.
                ExSQL(myConnection, "DELETE FROM SetupValues WHERE SetupValues.FieldName='AllowApplicationDateInPast'")
                ' uniqueKey() supplies the UID for the new row.
                ExSQL(myConnection, "INSERT INTO SetupValues ( UID, FieldName, FieldValue ) VALUES ('" & uniqueKey() & "', 'AllowApplicationDateInPast','')")

                myConnection.Close()

            Else
                ' Access equivalents of the SQL Server columns above, with TEXT(n) in place of
                ' varchar(n) and date in place of SmallDateTime.
                ExSQL(myConnection, "ALTER TABLE [ClientProducts] ADD [ApplicationData_ComparisonRef] TEXT(128) NULL ")
                ExSQL(myConnection, "ALTER TABLE [ClientProducts] ADD [ApplicationData_Integration] TEXT(128) NULL ")
                ExSQL(myConnection, "ALTER TABLE [ClientProducts] ADD [ApplicationData_ProductID] TEXT(128) NULL ")
                ExSQL(myConnection, "ALTER TABLE [ClientProducts] ADD [ApplicationData_QuoteRef] TEXT(128) NULL ")
                ExSQL(myConnection, "ALTER TABLE [ClientProducts] ADD [ApplicationData_TheirServiceId] TEXT(128) NULL ")
                ExSQL(myConnection, "ALTER TABLE [ClientProducts] ADD [ApplicationData_ComparisonAdviceProcessID] TEXT(50) NULL ")
                ExSQL(myConnection, "ALTER TABLE [ClientProducts] ADD [Description_Short] TEXT(40) NULL ")
                ExSQL(myConnection, "ALTER TABLE [Compliaint] ADD [DateLetterSent] date NULL")
                ExSQL(myConnection, "ALTER TABLE [Compliaint] ADD [DateFinalResponseSent] date NULL")
                ExSQL(myConnection, "ALTER TABLE Contacts ALTER COLUMN Address_Line1 TEXT(50)")
                ExSQL(myConnection, "ALTER TABLE Contacts ALTER COLUMN Address_Line2 TEXT(50)")
                ExSQL(myConnection, "ALTER TABLE Contacts ALTER COLUMN Address_Line3 TEXT(50)")
                ExSQL(myConnection, "ALTER TABLE Contacts ALTER COLUMN Address_Line4 TEXT(50)")
                ExSQL(myConnection, "ALTER TABLE Contacts ALTER COLUMN Post_Code TEXT(50)")

                myConnection.Close()
                ' Each new ClientProducts text column is passed to SetTextBox once the connection
                ' has closed.
                SetTextBox("ClientProducts", "ApplicationData_ComparisonRef")
                SetTextBox("ClientProducts", "ApplicationData_Integration")
                SetTextBox("ClientProducts", "ApplicationData_ProductID")
                SetTextBox("ClientProducts", "ApplicationData_QuoteRef")
                SetTextBox("ClientProducts", "ApplicationData_TheirServiceId")
                SetTextBox("ClientProducts", "ApplicationData_ComparisonAdviceProcessID")
                SetTextBox("ClientProducts", "Description_Short")
            End If
        End Using

        Return True
    End Function

    ''' <summary>
    ''' Runs in two phases. First the schema changes are made over an exclusive connection. Then
    ''' each ClientProductAcc.TransactionDate is filled over two normal connections, which needs the
    ''' column that phase one adds. After that, UpgradePasswordsToHash runs.
    ''' </summary>
    Private Function Upgrade53() As Boolean

        ' Unlike Upgrade54 and Upgrade55, this connection is not in a Using block. It is closed
        ' explicitly at the end of each branch.
        Dim newConnstring As String = m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive")
        Dim myConnection As New System.Data.OleDb.OleDbConnection(newConnstring)

        Try
            myConnection.Open()
        Catch ex As Exception
            MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
            Return False
        End Try

        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then

            ExSQL(myConnection, "ALTER TABLE [Users] ADD [CanReassignWork] bit NOT NULL DEFAULT (0)")
            ExSQL(myConnection, "ALTER TABLE [Lists] ADD [SubGroupName] varchar(250) NULL")
            ExSQL(myConnection, "ALTER TABLE [Lists] ADD [ContactTel] varchar(25) NULL")
            ExSQL(myConnection, "ALTER TABLE [AdminTemplate] ADD [Branch] varchar(50) NULL")
            ExSQL(myConnection, "ALTER TABLE SetupValues ALTER COLUMN FieldName varchar(100) NULL")
            ExSQL(myConnection, "ALTER TABLE ClientProductAcc ADD TransactionDate datetime NULL")
            ' DEFAULT (1) gives every existing user both edit permissions. The Access branch gets
            ' the same result with an explicit UPDATE.
            ExSQL(myConnection, "ALTER TABLE [Users] ADD [CanEditContactsAfterCreation] bit NOT NULL DEFAULT (1)")
            ExSQL(myConnection, "ALTER TABLE [Users] ADD [CanEditCaseAccounts] bit NOT NULL DEFAULT (1)")
            ' The table is created with only UID and ValuationType. The remaining columns are
            ' added one ALTER at a time, and the primary key on UID is added last.
            ExSQL(myConnection, "CREATE TABLE dbo.ValuationTypeProperties (UID VARCHAR(50) NOT NULL, [ValuationType] varchar(50) NOT NULL)")
            ExSQL(myConnection, "ALTER TABLE [ValuationTypeProperties] ADD [PropertyValueFrom] int NULL")
            ExSQL(myConnection, "ALTER TABLE [ValuationTypeProperties] ADD [PropertyValueTo] int NULL")
            ExSQL(myConnection, "ALTER TABLE [ValuationTypeProperties] ADD [FeeType] varchar(50) NULL")
            ExSQL(myConnection, "ALTER TABLE [ValuationTypeProperties] ADD [ClientFee] decimal(10,2) NULL")
            ExSQL(myConnection, "ALTER TABLE [ValuationTypeProperties] ADD [InstructionFee] decimal(10,2) NULL")
            ExSQL(myConnection, "ALTER TABLE [ValuationTypeProperties] ADD [Created_Date] SmallDateTime NULL")
            ExSQL(myConnection, "ALTER TABLE [ValuationTypeProperties] ADD [Created_By] varchar(50) NULL")
            ExSQL(myConnection, "ALTER TABLE [ValuationTypeProperties] ADD [Last_Modified_Date] SmallDateTime NULL")
            ExSQL(myConnection, "ALTER TABLE [ValuationTypeProperties] ADD [Last_Modified_By] varchar(50) NULL")
            ExSQL(myConnection, "ALTER TABLE ValuationTypeProperties ADD PRIMARY KEY ([UID])")
            ExSQL(myConnection, "ALTER TABLE MortgageDetails ADD ValuationType varchar(50) NULL")
            ExSQL(myConnection, "ALTER TABLE Appointments ALTER COLUMN Subject text NULL")
            ExSQL(myConnection, "ALTER TABLE Appointments ALTER COLUMN Description text NULL")

            Dim sAlter As String = "ALTER TABLE dbo.Client2 ADD InitialProductRequired varchar(50) NULL,InitialPropertyStatus varchar(50) NULL"

            ExSQL(myConnection, sAlter)
            ExSQL(myConnection, "ALTER TABLE [Client] ADD [Passport_Number_1] varchar(32) NULL")
            ExSQL(myConnection, "ALTER TABLE [Client] ADD [Passport_Number_2] varchar(32) NULL")
            myConnection.Close()
            ' The variable is cleared here, and the copy phase below opens fresh connections of
            ' its own.
            myConnection = Nothing
        Else
            ' On the Access path these logical columns get no DEFAULT.
            ' CanEditContactsAfterCreation and CanEditCaseAccounts are set to 1 by the UPDATE
            ' further down, while CanReassignWork gets no value here.
            ExSQL(myConnection, "ALTER TABLE [Users] ADD [CanReassignWork] logical NOT NULL")
            ExSQL(myConnection, "ALTER TABLE [Lists] ADD [SubGroupName] text(250) NULL")
            ExSQL(myConnection, "ALTER TABLE [Lists] ADD [ContactTel] text(25) NULL")
            ExSQL(myConnection, "ALTER TABLE [AdminTemplate] ADD [Branch] text(50) NULL")
            ExSQL(myConnection, "ALTER TABLE SetupValues ALTER COLUMN FieldName text(100) NULL")
            ' On this branch TransactionDate is declared NOT NULL. On SQL Server it is NULL.
            ExSQL(myConnection, "ALTER TABLE ClientProductAcc ADD TransactionDate date NOT NULL")
            ExSQL(myConnection, "ALTER TABLE [Users] ADD [CanEditContactsAfterCreation] logical NOT NULL")
            ExSQL(myConnection, "ALTER TABLE [Users] ADD [CanEditCaseAccounts] logical NOT NULL")
            ExSQL(myConnection, "CREATE TABLE ValuationTypeProperties (UID text(50) NOT NULL, ValuationType text(50) NOT NULL)")
            ExSQL(myConnection, "ALTER TABLE ValuationTypeProperties ADD PropertyValueFrom long NULL")
            ExSQL(myConnection, "ALTER TABLE ValuationTypeProperties ADD PropertyValueTo long NULL")
            ExSQL(myConnection, "ALTER TABLE ValuationTypeProperties ADD FeeType text(50) NULL")
            ExSQL(myConnection, "ALTER TABLE ValuationTypeProperties ADD ClientFee single NULL")
            ExSQL(myConnection, "ALTER TABLE ValuationTypeProperties ADD InstructionFee single NULL")
            ExSQL(myConnection, "ALTER TABLE ValuationTypeProperties ADD Created_Date SmallDateTime NULL")
            ExSQL(myConnection, "ALTER TABLE ValuationTypeProperties ADD Created_By text(50) NULL")
            ExSQL(myConnection, "ALTER TABLE ValuationTypeProperties ADD Last_Modified_Date Date NULL")
            ExSQL(myConnection, "ALTER TABLE ValuationTypeProperties ADD Last_Modified_By text(50) NULL")
            ' WITH PRIMARY makes this index the table's primary key, the Access counterpart of ADD
            ' PRIMARY KEY on the SQL Server branch.
            ExSQL(myConnection, "CREATE INDEX PriIndex ON ValuationTypeProperties (UID) WITH PRIMARY;")
            ExSQL(myConnection, "ALTER TABLE MortgageDetails ADD ValuationType text(50) NULL")
            ' Sets both new permission flags to 1 for every existing user, matching the SQL Server
            ' DEFAULT (1).
            ExSQL(myConnection, "UPDATE Users SET Users.CanEditContactsAfterCreation = 1, Users.CanEditCaseAccounts = 1")
            ExSQL(myConnection, "ALTER TABLE Appointments ALTER COLUMN Subject memo NULL")
            ExSQL(myConnection, "ALTER TABLE Appointments ALTER COLUMN Description memo NULL")

            Dim sAlter As String = "ALTER TABLE Client2 ADD InitialProductRequired text(50) NULL,InitialPropertyStatus text(50) NULL"

            ExSQL(myConnection, sAlter)
            ' FSANumber is added to Firms only on the Access branch.
            ExSQL(myConnection, "ALTER TABLE [Firms] ADD [FSANumber] text(50) NULL")
            ExSQL(myConnection, "ALTER TABLE [Client] ADD [Passport_Number_1] text(32) NULL")
            ExSQL(myConnection, "ALTER TABLE [Client] ADD [Passport_Number_2] text(32) NULL")
            myConnection.Close()
            myConnection = Nothing
            ' As in the other upgrades, SetTextBox runs only after the exclusive connection is
            ' closed.
            SetTextBox("Client", "Passport_Number_1")
            SetTextBox("Client", "Passport_Number_2")
            SetTextBox("Lists", "SubGroupName")
            SetTextBox("Lists", "ContactTel")
            SetTextBox("AdminTemplate", "Branch")
        End If

        Dim sSQL As String
        Dim myCommand As OleDbCommand
        Dim myDataReader As OleDbDataReader
        ' Both connections use the unmodified, shared-mode connection string. One streams the rows
        ' and the other runs the updates, because an OleDb connection with an open data reader
        ' cannot run another command at the same time.
        Dim myConnection1 As New OleDbConnection(m_DBsetting.ConnectString)
        Dim myConnection2 As New OleDbConnection(m_DBsetting.ConnectString)

        Try
            'open the 2nd connection
            myConnection1.Open()
            myConnection2.Open()
            ' Every ClientProductAcc row is read, and its Created_Date is copied into
            ' TransactionDate.
            sSQL = "SELECT ClientProductAcc.UID, ClientProductAcc.Created_Date FROM ClientProductAcc"
            myCommand = New OleDbCommand(sSQL, myConnection1)
            ' CommandBehavior.CloseConnection makes closing the reader also close myConnection1,
            ' so the success path never closes that connection directly.
            myDataReader = myCommand.ExecuteReader(CommandBehavior.CloseConnection)

            Do While myDataReader.Read
                ' The date is written as a string literal built by CDate(...).ToString, so its
                ' format follows the current culture. Quotes in the UID are doubled, so a UID of
                ' AB'1 is matched as 'AB''1'. A DBNull Created_Date makes CDate throw, which jumps
                ' to the Catch and leaves the remaining rows unchanged.
                ExSQL(myConnection2, "UPDATE ClientProductAcc SET ClientProductAcc.TransactionDate = '" & CDate(myDataReader.Item("Created_Date")).ToString & "' WHERE ClientProductAcc.UID = '" & CStr(myDataReader.Item("UID")).Replace("'", "''") & "'")
            Loop

            ' The reader is closed only if it is still open, and this also closes myConnection1
            ' through CloseConnection.
            If myDataReader.IsClosed = False Then
                myDataReader.Close()
            End If
            myConnection2.Close()

        Catch myEx As Exception
            ' Any failure during the copy is swallowed after both connections are closed. The
            ' upgrade still goes on to the password step and returns True.
            myConnection1.Close()
            myConnection2.Close()
        End Try

        ' Runs on every path that gets past the exclusive open, whether or not the copy succeeded.
        UpgradePasswordsToHash()

        ' False is returned only when the exclusive open at the start fails.
        Return True
    End Function

    ''' <summary>
    ''' Changes only non-SQL Server databases. When SQLOLEDB appears anywhere in the connection
    ''' string, it returns True without opening a connection.
    ''' </summary>
    Private Function Upgrade52() As Boolean
        ' LastIndexOf returns -1 only when "SQLOLEDB" does not occur in the string, so a match at
        ' any position skips this block.
        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") = -1 Then
            Dim newConnstring As String = m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive")
            Dim myConnection As New OleDbConnection(newConnstring)
            Dim sSQL As String
            Try
                myConnection.Open()
            Catch ex As Exception
                MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
                Return False
            End Try
            ' One statement adds all three ClientProducts columns, each nullable, so existing rows
            ' get no values.
            sSQL = "ALTER TABLE ClientProducts ADD SesameSaleID long NULL,CorporateSubmissionStatusCode long NULL,CorporateReference text(32) NULL"
            ExSQL(myConnection, sSQL)
            myConnection.Close()
            myConnection = Nothing
        End If
        Return True
    End Function

#End Region

End Class
