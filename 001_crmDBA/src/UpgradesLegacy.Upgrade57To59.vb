' Applies the schema and data changes for database versions 57, 58 and 59, one method per version.
' Each UpgradeNN method opens its own connection with the connect string's "Mode=Share Deny None"
' swapped for "Mode=Share Exclusive". It returns False if that open fails. Otherwise it runs SQL
' Server or Access statements through UpgradeHelpers.ExSQL, depending on whether the connect
' string contains "SQLOLEDB", then closes the connection and returns True. Upgrade57 relies on
' UpgradeAuditTasks and Upgrade59 on RunBatchOfCommands, both sharing the caller's open
' connection.
Imports System.Data.OleDb
Imports System.Xml
Imports crmDBa.UpgradeHelpers
Imports System.Net.Mail
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security
Partial Public Class UpgradesLegacy
#Region "Private members"
#End Region


    ''' <summary>
    ''' Parses the string argument itself as XML text, since LoadXml takes markup and not a path or
    ''' resource name. It then executes the inner text of every cmd element, in document order, on
    ''' the given connection. A document with no cmd elements runs nothing, and malformed markup
    ''' throws from LoadXml before any statement runs.
    ''' </summary>
    Private Sub RunBatchOfCommands(ByVal myconnection As OleDbConnection, _
                                   ByVal resourceName As String)

        Dim doc As New XmlDocument
        doc.LoadXml(resourceName)
        Dim ele As XmlNode

        For Each ele In doc.GetElementsByTagName("cmd")
            UpgradeHelpers.ExSQL(myconnection, ele.InnerText)
        Next
    End Sub

    ''' <summary>
    ''' Adds Est_Monthly_Repayment to ffmortgage on both engines. On SQL Server it also installs the
    ''' SQL functions batch and resets the AllowApplicationDateInPast setup row. On Access it also
    ''' renames the two SystemAudit user columns.
    ''' </summary>
    Private Function Upgrade59() As Boolean

        ' Before we do anything, get exclusive mode.
        Dim myconnection As OleDbConnection = New OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
        Dim resourceName As String = ""


        ' Any exception from Open is treated as other users still holding the database: the user
        ' is told, nothing is changed and False is returned.
        Try
            myconnection.Open()
        Catch ex As Exception
            DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
            Return False
        End Try

        ' For example, "Provider=SQLOLEDB;..." gives index 9, so the SQL Server branch runs, while
        ' a Jet provider string gives -1 and falls to the Access branch.
        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then
            'SQL server version
            UpgradeHelpers.ExSQL(myconnection, "Alter Table [ffmortgage] Add Est_Monthly_Repayment int NULL")



            'Add in any new sql functions
            RunBatchOfCommands(myconnection, My.Resources.sqlfunctions092008)


            'fix the default value for applications in the past
            UpgradeHelpers.ExSQL(myconnection, "DELETE FROM SetupValues WHERE SetupValues.FieldName='AllowApplicationDateInPast'")
            ' Deleting first and then inserting with a fresh DataAccess.uniqueKey leaves exactly
            ' one AllowApplicationDateInPast row, whatever rows existed before.
            UpgradeHelpers.ExSQL(myconnection, "INSERT INTO SetupValues ( UID, FieldName, FieldValue ) VALUES ('" & DataAccess.uniqueKey & "', 'AllowApplicationDateInPast','')")

            ''''''''''''''''''''''
            ' Finished
            myconnection.Close()
            myconnection = Nothing


        Else
            'ACCESS VERSION
            UpgradeHelpers.ExSQL(myconnection, "Alter Table [ffmortgage] Add Est_Monthly_Repayment Long NULL")


            'fix the column names
            RenameColumbInAccessSQL(myconnection, "SystemAudit", "Amending_UserID", "Amending_User")
            ' Both SystemAudit columns go through the same helper, which takes the table, the old
            ' column name and the new column name.
            RenameColumbInAccessSQL(myconnection, "SystemAudit", "Amended_UserID", "Amended_User")


            ''''''''''''''''''''''
            ' Finished
            myconnection.Close()
            myconnection = Nothing

        End If
        Return True
    End Function
    ''' <summary>
    ''' Adds Appointments.ContactHistoryUID, 30 characters wide on both engines. On SQL Server it
    ''' also runs the CommissionsViews3 resource as one statement through ExSQL, unlike Upgrade59,
    ''' which splits its resource into cmd elements.
    ''' </summary>
    Private Function Upgrade58() As Boolean

        ' Before we do anything, get exclusive mode.
        Dim myconnection As OleDbConnection = New OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
        Dim resourceName As String = ""


        Try
            myconnection.Open()
        Catch ex As Exception
            DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
            Return False
        End Try

        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then

            'SQL Version
            ''''''''''''''''''''''''''''
            'SQL server version
            UpgradeHelpers.ExSQL(myconnection, My.Resources.CommissionsViews3)

            ' The Access branch adds the same column as text(30). After closing the connection, it
            ' passes only the table and column names to SetTextBox.
            UpgradeHelpers.ExSQL(myconnection, "ALTER TABLE Appointments ADD ContactHistoryUID varchar(30) NULL")

            '''''''''''''''''''''''''
            ' Finished
            myconnection.Close()
            myconnection = Nothing

        Else
            'ACCESS VERSION
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'ACCESS VERSION
            UpgradeHelpers.ExSQL(myconnection, "ALTER TABLE Appointments ADD ContactHistoryUID text(30) NULL")

            '''''''''''''''''''''''''
            ' Finished
            myconnection.Close()
            myconnection = Nothing

            'we need to set to text box, as access does not assume NTEXT
            UpgradeHelpers.SetTextBox("Appointments", "ContactHistoryUID")

        End If
        Return True
    End Function
    ''' <summary>
    ''' Widens Branch-type columns to 100 characters across many tables and changes SalesValue to a
    ''' floating type. It also rebuilds the primary keys on Firms, AdvisorAudit and ClientTasks, and
    ''' adds ProductStatusHistory.TaskID and ClientTasks.AppointmentLocation. Key columns are
    ''' altered only while their key or index is dropped, and each key is recreated straight after.
    ''' </summary>
    Private Function Upgrade57() As Boolean

        ' Before we do anything, get exclusive mode.
        Dim myconnection As OleDbConnection = New OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
        Dim resourceName As String = ""


        Try
            myconnection.Open()
        Catch ex As Exception
            DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
            Return False
        End Try

        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then

            'SQL Version
            ''''''''''''''''''''''''''''
            'SQL server version
            UpgradeHelpers.ExSQL(myconnection, "ALTER TABLE [ClientProducts] ALTER COLUMN [SalesValue] Float NULL")
            ' Firms follows drop key, alter Branch to NOT NULL, re-add primary key, because a
            ' column inside a primary key constraint cannot be altered in place on SQL Server.
            DropkeysSQL(myconnection, "Firms", "PK__Firms")
            UpgradeHelpers.ExSQL(myconnection, "ALTER TABLE Firms ALTER COLUMN Branch varchar(100) Not Null")
            UpgradeHelpers.ExSQL(myconnection, "ALTER TABLE Firms ADD PRIMARY KEY (Branch)")

            ' Each table keeps its existing character type (nvarchar or varchar); only the length
            ' changes to 100.
            UpgradeHelpers.ExSQL(myconnection, "ALTER TABLE Users ALTER COLUMN Branch nvarchar(100)")
            UpgradeHelpers.ExSQL(myconnection, "ALTER TABLE Contacts ALTER COLUMN Branch varchar(100)")
            UpgradeHelpers.ExSQL(myconnection, "ALTER TABLE Contacts ALTER COLUMN Contact_Branch varchar(100)")
            UpgradeHelpers.ExSQL(myconnection, "ALTER TABLE AdHockReports ALTER COLUMN Branch nvarchar(100)")
            UpgradeHelpers.ExSQL(myconnection, "ALTER TABLE AdminTemplate ALTER COLUMN Branch varchar(100)")
            ' AdvisorAudit's key is composite, so both Branch and UID are named again when it is
            ' re-added.
            DropkeysSQL(myconnection, "AdvisorAudit", "PK__AdvisorAudit")
            UpgradeHelpers.ExSQL(myconnection, "ALTER TABLE AdvisorAudit ALTER COLUMN Branch varchar(100) Not Null")
            UpgradeHelpers.ExSQL(myconnection, "ALTER TABLE AdvisorAudit ADD PRIMARY KEY (Branch,UID)")
            UpgradeHelpers.ExSQL(myconnection, "ALTER TABLE DocTemplates ALTER COLUMN Branch varchar(100)")

            UpgradeHelpers.ExSQL(myconnection, "ALTER TABLE Notes ALTER COLUMN ShowBranchOnly varchar(100)")

            UpgradeHelpers.ExSQL(myconnection, "ALTER TABLE News ALTER COLUMN Branch varchar(100)")

            UpgradeHelpers.ExSQL(myconnection, "ALTER TABLE Client ALTER COLUMN Branch nvarchar(100)")

            ' The ClientTasks key comes off before ProductID is altered and before
            ' UpgradeAuditTasks rewrites TaskID values. The key is only recreated after both
            ' steps.
            DropkeysSQL(myconnection, "ClientTasks", "PK__ClientTasks")
            UpgradeHelpers.ExSQL(myconnection, "ALTER TABLE ClientTasks ALTER COLUMN ProductID nvarchar(50) COLLATE SQL_Latin1_General_CP1_CI_AS")
            'Do this one last as it deletes the index so ALTER COLUMNS automatically get NOT NULL and so the defaults get added.
            UpgradeAuditTasks(myconnection)
            ' By now the AUDIT_TASK rows carry generated TaskIDs, which lets the
            ' (ClientRef,TaskID) key be added over them.
            UpgradeHelpers.ExSQL(myconnection, "ALTER TABLE ClientTasks ADD PRIMARY KEY (ClientRef,TaskID)")


            ' The new TaskID column is nullable, so existing ProductStatusHistory rows need no
            ' value.
            UpgradeHelpers.ExSQL(myconnection, "ALTER TABLE [ProductStatusHistory] ADD [TaskID] varchar(50) NULL ")

            ' No need for trigger - have inserted TaskID ? 12.08.2007

            UpgradeHelpers.ExSQL(myconnection, "ALTER TABLE ClientTasks ADD AppointmentLocation varchar(250) NULL")

            ''''''''''''''''''''''
            ' Finished
            myconnection.Close()
            myconnection = Nothing

        Else

            'ACCESS VERSION
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'ACCESS VERSION
            UpgradeHelpers.ExSQL(myconnection, "ALTER TABLE SystemAudit RENAME COLUMN Amending_UserId TO Amending_User ")
            UpgradeHelpers.ExSQL(myconnection, "ALTER TABLE SystemAudit RENAME COLUMN Amended_UserId TO Amended_User ")

            ' Double is the Access counterpart of the SQL Server Float used above.
            UpgradeHelpers.ExSQL(myconnection, "ALTER TABLE [ClientProducts] ALTER COLUMN [SalesValue] Double NULL")

            '' Audit task change .. AUDIT TASK NEEDS TO BE RENAMED .. TO AVOID PK Violation.
            '   Cannot use unqiuekey on AUDIT_TASK as Client Tasks gets it's date for the audit screen by joing the
            'AUDIT_TASK to the uniquekey.
            ' 1. Alter the column-size only (fields need to be same otherwise compare fails)
            '2. Remove old index
            UpgradeHelpers.ExSQL(myconnection, "DROP INDEX PriIndex ON Firms")
            '3. alter so we can throw them in.
            UpgradeHelpers.ExSQL(myconnection, "ALTER TABLE Firms ALTER COLUMN Branch TEXT(100) Not Null")
            '4 re-add index
            UpgradeHelpers.ExSQL(myconnection, "CREATE INDEX PriIndex ON Firms (Branch) WITH PRIMARY;")


            UpgradeHelpers.ExSQL(myconnection, "ALTER TABLE Users ALTER COLUMN Branch TEXT(100)")

            UpgradeHelpers.ExSQL(myconnection, "ALTER TABLE Contacts ALTER COLUMN Branch TEXT(100)")
            UpgradeHelpers.ExSQL(myconnection, "ALTER TABLE Contacts ALTER COLUMN Contact_Branch TEXT(100)")

            UpgradeHelpers.ExSQL(myconnection, "ALTER TABLE AdminTemplate ALTER COLUMN Branch TEXT(100)")
            ' AdvisorAudit on Access mirrors Firms: drop PriIndex, alter Branch, then recreate
            ' PriIndex as the primary index on (Branch,UID).
            UpgradeHelpers.ExSQL(myconnection, "DROP INDEX PriIndex ON AdvisorAudit")
            UpgradeHelpers.ExSQL(myconnection, "ALTER TABLE AdvisorAudit ALTER COLUMN Branch TEXT(100) Not Null")
            UpgradeHelpers.ExSQL(myconnection, "CREATE INDEX PriIndex ON AdvisorAudit (Branch,UID) WITH PRIMARY;")
            UpgradeHelpers.ExSQL(myconnection, "ALTER TABLE DocTemplates ALTER COLUMN Branch TEXT(100)")

            UpgradeHelpers.ExSQL(myconnection, "ALTER TABLE Notes ALTER COLUMN ShowBranchOnly TEXT(100)")

            UpgradeHelpers.ExSQL(myconnection, "ALTER TABLE News ALTER COLUMN Branch TEXT(100)")
            UpgradeHelpers.ExSQL(myconnection, "ALTER TABLE Client ALTER COLUMN Branch TEXT(100)")

            ' Both the PrimaryKey and PriIndex indexes on ClientTasks are dropped, so no index
            ' covers TaskID while UpgradeAuditTasks runs.
            UpgradeHelpers.ExSQL(myconnection, "DROP INDEX PrimaryKey ON ClientTasks")
            UpgradeHelpers.ExSQL(myconnection, "DROP INDEX PriIndex ON ClientTasks")
            UpgradeHelpers.ExSQL(myconnection, "ALTER TABLE ClientTasks ALTER COLUMN ProductID TEXT(50)")
            '   Do last as it deletes index .. 
            UpgradeAuditTasks(myconnection)

            ' WITH PRIMARY makes this index the table's primary key, matching the SQL Server
            ' (ClientRef,TaskID) key.
            UpgradeHelpers.ExSQL(myconnection, "CREATE INDEX PriIndex ON ClientTasks (ClientRef,TaskID) WITH PRIMARY;")

            '' ALter the tablesPRIMARY KEY CONSTRAINT ClientProductsTasks ===
            UpgradeHelpers.ExSQL(myconnection, "ALTER TABLE ClientTasks DROP CONSTRAINT ClientProductsTasks;")
            ' Dropping ClientProductsTasks comes after the primary index has been recreated;
            ' ProductStatusHistory then gets TaskID as text(50).
            UpgradeHelpers.ExSQL(myconnection, "ALTER TABLE [ProductStatusHistory] ADD [TaskID] text(50) NULL ")

            ' No need for trigger - have inserted TaskID ? 12.08.2007

            UpgradeHelpers.ExSQL(myconnection, "ALTER TABLE ClientTasks ADD AppointmentLocation text(250) NULL")

            '''''''''''''''''''''''''
            ' Finished
            myconnection.Close()
            myconnection = Nothing

        End If
        Return True
    End Function

    ''' <summary>
    ''' Gives ClientTasks rows whose TaskID is 'AUDIT_TASK' a generated TaskID from
    ''' DataAccess.uniqueKey, and records 'AUDIT_TASK' in GroupName instead. It reads the matching
    ''' rows with a reader and issues one UPDATE per row read, all on the caller's connection.
    ''' </summary>
    Private Sub UpgradeAuditTasks(ByVal conn As OleDbConnection)
        Try
            Dim clientref As String
            Dim productid As String
            Dim sel As OleDbCommand

            Dim rdr As OleDbDataReader

            Try

                ' The literal is placed into the query with String.Format, so the WHERE clause is
                ' TaskID='AUDIT_TASK'.
                sel = New OleDbCommand(String.Format("select ClientRef,ProductID,TaskID from ClientTasks where TaskID='{0}'", "AUDIT_TASK"), conn)

                rdr = sel.ExecuteReader
                While rdr.Read
                    clientref = rdr("ClientRef")
                    ' Values are quoted by doubling apostrophes, so a ClientRef of O'Brien is sent
                    ' as 'O''Brien'. The WHERE clause matches every AUDIT_TASK row with that
                    ' ClientRef and ProductID, so rows sharing both values get the same key from
                    ' one UPDATE.
                    productid = rdr("ProductID")
                    'Client Ref and product ID are the same for each audit task row
                    UpgradeHelpers.ExSQL(conn, String.Format("Update ClientTasks Set TaskID='{0}', GroupName='{1}' Where ClientRef='{2}' and ProductID='{3}' and TaskID='{4}'", DataAccess.uniqueKey, "AUDIT_TASK", clientref.Replace("'", "''"), productid.Replace("'", "''"), "AUDIT_TASK"))
                End While

                ' The reader is closed here on success; the connection stays open for the caller's
                ' remaining statements.
                If Not rdr Is Nothing Then
                    rdr.Close()
                End If

            Catch ex As Exception

                ' On any failure, the reader and the caller's connection are both closed before
                ' the error is rethrown, so the calling upgrade cannot continue on that
                ' connection.
                If Not rdr Is Nothing Then
                    rdr.Close()
                End If
                conn.Close()
                ' The original exception's message is kept, but only as text behind a fixed
                ' prefix; its type and stack are not carried into the new exception.
                Throw New Exception("Migration failed to convert existing notes - " & ex.Message)
            End Try

        Finally

        End Try
    End Sub

End Class
