' Applies a series of numbered schema changes to the application's database, each in its own
' Private function that adds columns, tables or primary keys. Every function follows one pattern.
' It opens its own OleDb connection in exclusive share mode from m_DBsetting.ConnectString and
' returns False after a message if that open fails. Otherwise it chooses a SQL Server or a
' Jet/Access dialect by looking for SQLOLEDB in the connection string, and the two branches issue
' matching DDL with dialect-specific types such as VARCHAR versus Text and smalldatetime versus
' DateTime. In the Jet branch, after the connection is closed, most functions also pass some of
' the new text columns to UpgradeHelpers.SetTextBox. Statements go through UpgradeHelpers.ExSQL
' and their outcomes are never checked, so once the connection opens each function returns True,
' except for the key-lookup failure path in Upgrade35.
Partial Public Class UpgradesLegacy

    ''' <summary>
    ''' Adds lock columns (LockDateTime, LockedBy) to ClientProducts and a ReadOnly flag to
    ''' DocTemplates. The Jet branch also sets AdminTemplateItems.ProductStatus to Text(30), which
    ''' has no SQL Server counterpart in this method.
    ''' </summary>
    Private Function Upgrade36() As Boolean
        Dim conn As OleDb.OleDbConnection
        ' Swapping the share mode asks for exclusive access, so the open fails while another
        ' session holds the database. If the string lacks the exact text "Mode=Share Deny None",
        ' Replace leaves it unchanged and the connection opens with whatever mode the string
        ' already names.
        conn = New OleDb.OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
        Try
            conn.Open()
        Catch excep As Exception
            DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
            Return False

        End Try

        ' LastIndexOf returns -1 when SQLOLEDB is absent and 0 when the string starts with it.
        ' Only a match after the first character, for example after "Provider=", selects the SQL
        ' Server branch, and every other string runs the Jet statements.
        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ClientProducts ADD LockDateTime SmallDateTime NULL ")
            ' LockedBy gets an explicit case-insensitive Latin1 collation, and both lock columns
            ' are nullable, so existing rows receive NULL in each.
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ClientProducts ADD LockedBy VARCHAR(50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL  ")
            ' ReadOnly is bracketed in both dialects; the Jet branch declares the same flag as
            ' logical, Jet's Yes/No type.
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE [DocTemplates]  ADD [ReadOnly] [bit] ")

            ' Closing here releases the exclusive hold on the database before the method returns.
            conn.Close()
            conn = Nothing

        Else
            ' Jet has no smalldatetime, so DateTime and Text(50) stand in for the SQL Server types
            ' used above.
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ClientProducts ADD LockDateTime DateTime")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ClientProducts ADD LockedBy Text(50)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE [DocTemplates]  ADD [ReadOnly] logical  ")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE [AdminTemplateItems]  ALTER COLUMN  ProductStatus Text(30) ")
            conn.Close()
            conn = Nothing

        End If

        Return True
    End Function

    ''' <summary>
    ''' This is the largest step. It adds compliance and panel columns, creates Firms keyed on
    ''' Branch, and rebuilds the AdvisorAudit primary key around the new (Branch, UID) pair. It is
    ''' the only step that can return False after the connection has opened, which happens when the
    ''' SQL Server key lookup yields no DataSet.
    ''' </summary>
    Private Function Upgrade35() As Boolean
        Dim conn As OleDb.OleDbConnection
        conn = New OleDb.OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
        Try
            conn.Open()
        Catch excep As Exception
            DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
            Return False

        End Try

        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE MortgageDetails ADD OffPanel VARCHAR(3)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE Client2 ADD CloseRelationToAdvisor VARCHAR(3)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ClientProducts ADD ReplacesProductRef VARCHAR(50)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ClientProducts ADD Compliance_Actions_Requested smalldatetime")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE DocTemplates ADD Compliance_RequestedByUserRef VARCHAR(50)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE DocTemplates ADD Compliance_Action_Requested smalldatetime")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE DocTemplates ADD Compliance_Action_Complete smalldatetime")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE DocTemplates ADD Compliance_Action TEXT")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE AdvisorTC ADD CPD_hours INT")
            ' Branch and UID are declared NOT NULL at creation because the PRIMARY KEY added later
            ' on Branch needs a non-nullable column. The other Firms columns are added one
            ' statement at a time after the table exists.
            UpgradeHelpers.ExSQL(conn, "CREATE TABLE dbo.Firms (Branch VARCHAR(50) NOT NULL, UID VARCHAR(50) NOT NULL)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE Firms ADD Last_Modified_Date smalldatetime")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE Firms ADD Last_Modified_By VARCHAR(50)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE Firms ADD Created_Date smalldatetime")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE Firms ADD Created_By VARCHAR(50)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE Firms ADD Reference VARCHAR(50)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE Firms ADD LastAuditDate smalldatetime")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE Firms ADD ContactName VARCHAR(50)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE Firms ADD CompanyName VARCHAR(100)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE Firms ADD Telephone VARCHAR(50)")

            ' This must follow CREATE TABLE. The key covers Branch alone, so two Firms rows with
            ' the same Branch are rejected.
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE Firms ADD PRIMARY KEY (Branch)")

            ' AdvisorAudit

            ' Need to get existing primary key constraint name first!
            Dim sSQL As String
            ' In sysobjects, type 'U' is a user table and type 'K' a PRIMARY KEY or UNIQUE
            ' constraint. The query returns such constraint names whose parent is AdvisorAudit,
            ' because SQL Server drops a constraint only by its name.
            sSQL = "SELECT name FROM sysobjects WHERE type = 'K' AND (parent_obj =(SELECT id FROM sysobjects WHERE (type = 'U') AND (name = 'AdvisorAudit')))"

            Dim ds As DataSet
            ' The lookup runs through DataAccess.GetDataSet with m_DBsetting rather than through
            ' conn, so it uses a separate connection while conn stays open.
            ds = DataAccess.GetDataSet(sSQL, m_DBsetting, "")
            ' A Nothing result is logged through RecordToErrorTextFile, and the step stops with
            ' False before touching AdvisorAudit. The Firms and column statements already issued
            ' above are not undone.
            If ds Is Nothing Then
                DataAccess.RecordToErrorTextFile(New Exception("Unable to read sys.indexes"), m_DBsetting, "")
                conn.Close()
                Return False
            End If

            ' Only the first returned row is used. With no row, or with a name that dbnonull turns
            ' into an empty string, nothing is dropped before the new key is added.
            If ds.Tables(0).Rows.Count > 0 Then
                Dim sConstraint As String
                sConstraint = DataAccess.dbnonull(ds.Tables(0).Rows(0).Item("name"))


                If sConstraint <> "" Then
                    UpgradeHelpers.ExSQL(conn, "ALTER TABLE AdvisorAudit DROP CONSTRAINT " & sConstraint)
                End If
            End If

            ' UserRef can be made nullable only after the old key is dropped, because SQL Server
            ' forbids NULL in a primary-key column, so this line must follow the DROP CONSTRAINT.
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE AdvisorAudit ALTER COLUMN UserRef varchar(50) NULL")
            ' NOT NULL DEFAULT '' fills every existing row with an empty Branch, so the composite
            ' key below finds no NULLs there. For example, two existing rows with UID "A" would
            ' both become ("", "A") and make that key fail.
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE AdvisorAudit ADD Branch VARCHAR(50) NOT NULL DEFAULT ''")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE AdvisorAudit ADD AuditType VARCHAR(30)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE AdvisorAudit ADD ResponseRequiredDate smalldatetime")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE AdvisorAudit ADD ResponseReceivedDate smalldatetime")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE AdvisorAudit ADD CompletedDate smalldatetime")
            ' The composite key replaces the one dropped above. It succeeds only when every
            ' (Branch, UID) pair is non-null and distinct.
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE AdvisorAudit ADD PRIMARY KEY (Branch,UID)")

            conn.Close()
            conn = Nothing




        Else
            ' This is the Jet dialect of the same additions: Text(n) for VARCHAR(n), DateTime for
            ' smalldatetime, MEMO for TEXT and Integer for INT.
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE MortgageDetails ADD OffPanel Text(3)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE Client2 ADD CloseRelationToAdvisor Text(3)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ClientProducts ADD ReplacesProductRef Text(50)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ClientProducts ADD Compliance_Actions_Requested DateTime")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE DocTemplates ADD Compliance_RequestedByUserRef Text(50)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE DocTemplates ADD Compliance_Action_Requested DateTime")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE DocTemplates ADD Compliance_Action_Complete DateTime")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE DocTemplates ADD Compliance_Action MEMO")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE AdvisorTC ADD CPD_hours Integer")

            UpgradeHelpers.ExSQL(conn, "ALTER Database Password DB_PASSWORD_PLACEHOLDER NULL")
            ' Jet creates these columns without NOT NULL. The primary index built below still
            ' rejects NULL in Branch.
            UpgradeHelpers.ExSQL(conn, "CREATE TABLE Firms (Branch Text(50), UID Text(50))")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE Firms ADD COLUMN Last_Modified_Date DATE")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE Firms ADD COLUMN Last_Modified_By Text(50)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE Firms ADD COLUMN Created_Date DATE")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE Firms ADD COLUMN Created_By Text(50)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE Firms ADD COLUMN Reference Text(50)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE Firms ADD COLUMN LastAuditDate DATE")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE Firms ADD COLUMN ContactName Text(50)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE Firms ADD COLUMN CompanyName Text(100)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE Firms ADD COLUMN Telephone Text(50)")

            ' Jet expresses the primary key as an index named PriIndex with the PRIMARY option,
            ' the counterpart of ADD PRIMARY KEY in the SQL Server branch.
            UpgradeHelpers.ExSQL(conn, "CREATE INDEX PriIndex ON Firms (Branch) WITH PRIMARY")

            ' AdvisorAudit
            UpgradeHelpers.ExSQL(conn, "DROP INDEX PriIndex ON AdvisorAudit")

            UpgradeHelpers.ExSQL(conn, "ALTER TABLE AdvisorAudit ADD COLUMN Branch Text(50)")
            ' ADD COLUMN sets no default here, so existing rows get NULL in Branch. This UPDATE
            ' turns them into '' before the primary index, which rejects NULL, is created.
            UpgradeHelpers.ExSQL(conn, "UPDATE AdvisorAudit SET Branch = '' WHERE Branch IS NULL")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE AdvisorAudit ADD COLUMN AuditType Text(30)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE AdvisorAudit ADD COLUMN ResponseRequiredDate DATE")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE AdvisorAudit ADD COLUMN ResponseReceivedDate DATE")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE AdvisorAudit ADD COLUMN CompletedDate DATE")

            ' This recreates PriIndex on (Branch, UID). Unlike the SQL Server branch, this branch
            ' does not alter UserRef.
            UpgradeHelpers.ExSQL(conn, "CREATE INDEX PriIndex ON AdvisorAudit (Branch,UID) WITH PRIMARY;")


            ' The SetTextBox calls come after the close and receive only table and column names,
            ' not conn. They cover a subset of the new text columns and none of the date, integer,
            ' Branch or UID columns.
            conn.Close()
            conn = Nothing
            UpgradeHelpers.SetTextBox("MortgageDetails", "OffPanel")
            UpgradeHelpers.SetTextBox("Client2", "CloseRelationToAdvisor")
            UpgradeHelpers.SetTextBox("ClientProducts", "ReplacesProductRef")
            UpgradeHelpers.SetTextBox("DocTemplates", "Compliance_RequestedByUserRef")
            UpgradeHelpers.SetTextBox("DocTemplates", "Compliance_Action")
            UpgradeHelpers.SetTextBox("Firms", "ContactName")
            UpgradeHelpers.SetTextBox("Firms", "CompanyName")
            UpgradeHelpers.SetTextBox("Firms", "Telephone")
            UpgradeHelpers.SetTextBox("Firms", "Reference")


        End If

        Return True
    End Function

    ''' <summary>
    ''' Adds repayment-vehicle fields to MortgageDetails, two middle-name columns to Client and
    ''' CaseReference to ClientProducts. In the Jet branch all six new columns are Text, and all six
    ''' go to SetTextBox.
    ''' </summary>
    Private Function Upgrade34() As Boolean
        Dim conn As OleDb.OleDbConnection
        conn = New OleDb.OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
        Try
            conn.Open()
        Catch excep As Exception
            DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
            Return False

        End Try

        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE MortgageDetails ADD ERP_Prepared_To_Pay VARCHAR(3)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE MortgageDetails ADD Repayment_Vehicle VARCHAR(50)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE MortgageDetails ADD KeepRepayVehicleOnNewMort VARCHAR(3)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE Client ADD MiddleName_1 VARCHAR(100)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE Client ADD MiddleName_2 VARCHAR(100)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ClientProducts ADD CaseReference VARCHAR(50)")
            conn.Close()
            conn = Nothing

        Else
            ' Each Text(n) mirrors the VARCHAR(n) length in the SQL Server branch, so both
            ' dialects accept values of the same length.
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE MortgageDetails ADD ERP_Prepared_To_Pay Text(3)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE MortgageDetails ADD Repayment_Vehicle Text(50)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE MortgageDetails ADD KeepRepayVehicleOnNewMort Text(3)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE Client ADD MiddleName_1 Text(100)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE Client ADD MiddleName_2 Text(100)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ClientProducts ADD CaseReference Text(50)")


            conn.Close()
            conn = Nothing
            UpgradeHelpers.SetTextBox("MortgageDetails", "ERP_Prepared_To_Pay")
            UpgradeHelpers.SetTextBox("MortgageDetails", "Repayment_Vehicle")
            UpgradeHelpers.SetTextBox("MortgageDetails", "KeepRepayVehicleOnNewMort")
            UpgradeHelpers.SetTextBox("Client", "MiddleName_1")
            UpgradeHelpers.SetTextBox("Client", "MiddleName_2")
            UpgradeHelpers.SetTextBox("ClientProducts", "CaseReference")


        End If

        Return True
    End Function
    ''' <summary>
    ''' Adds RestrictToUserRef to DocTemplates and OtherData to UserLogins. Returns False only
    ''' when exclusive access is not available.
    ''' </summary>
    Private Function Upgrade33() As Boolean
        Dim conn As OleDb.OleDbConnection
        conn = New OleDb.OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
        Try
            conn.Open()
        Catch excep As Exception
            DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
            Return False

        End Try

        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE DocTemplates ADD RestrictToUserRef VARCHAR(50)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE UserLogins ADD OtherData VARCHAR(50)")
            conn.Close()
            conn = Nothing

        Else
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE DocTemplates ADD RestrictToUserRef Text(50)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE UserLogins ADD OtherData Text(50)")


            conn.Close()
            conn = Nothing
            UpgradeHelpers.SetTextBox("DocTemplates", "RestrictToUserRef")
            UpgradeHelpers.SetTextBox("UserLogins", "OtherData")

        End If

        Return True
    End Function

    ''' <summary>
    ''' Adds buy-to-let and additional-borrowing fields to ffMortgage and two Text(3) fields to
    ''' ffProperty.
    ''' </summary>
    Private Function Upgrade32() As Boolean
        Dim conn As OleDb.OleDbConnection
        conn = New OleDb.OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
        Try
            conn.Open()
        Catch excep As Exception
            DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
            Return False

        End Try

        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ffMortgage ADD BTL_ExpectedRentalIncome INT")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ffMortgage ADD BTL_TenantType VARCHAR(50)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ffMortgage ADD AdditionalBorrowingAmount INT")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ffMortgage ADD AdditionalBorrowingReason VARCHAR(100)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ffProperty ADD ExLocalAuthority VARCHAR(3)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ffProperty ADD NewBuild VARCHAR(3)")

            conn.Close()
            conn = Nothing

        Else
            ' LONG is Jet's 32-bit integer and matches INT on SQL Server. Only the four text
            ' columns, not these amounts, are passed to SetTextBox below.
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ffMortgage ADD BTL_ExpectedRentalIncome LONG")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ffMortgage ADD BTL_TenantType Text(50)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ffMortgage ADD AdditionalBorrowingAmount LONG")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ffMortgage ADD AdditionalBorrowingReason Text(100)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ffProperty ADD ExLocalAuthority Text(3)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ffProperty ADD NewBuild Text(3)")

            conn.Close()
            conn = Nothing
            UpgradeHelpers.SetTextBox("ffProperty", "ExLocalAuthority")
            UpgradeHelpers.SetTextBox("ffProperty", "NewBuild")
            UpgradeHelpers.SetTextBox("ffMortgage", "BTL_TenantType")
            UpgradeHelpers.SetTextBox("ffMortgage", "AdditionalBorrowingReason")

        End If

        Return True
    End Function

    ''' <summary>
    ''' Adds to Client the same LockDateTime and LockedBy pair that Upgrade36 adds to
    ''' ClientProducts. Only LockedBy, the text column, is passed to SetTextBox.
    ''' </summary>
    Private Function Upgrade31() As Boolean
        Dim conn As OleDb.OleDbConnection
        conn = New OleDb.OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
        Try
            conn.Open()
        Catch excep As Exception
            DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
            Return False

        End Try

        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE Client ADD LockDateTime smalldatetime")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE Client ADD LockedBy VARCHAR(50)")
            conn.Close()
            conn = Nothing

        Else
            ' The Jet branch here writes ADD COLUMN, while the SQL Server branch above writes ADD
            ' alone.
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE Client ADD COLUMN LockDateTime DateTime")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE Client ADD COLUMN LockedBy Text(50)")

            conn.Close()
            conn = Nothing
            UpgradeHelpers.SetTextBox("Client", "LockedBy")

        End If

        Return True
    End Function


    ''' <summary>
    ''' Adds Source and Source_code text columns to ProductCommission. In the Jet branch both are
    ''' passed to SetTextBox.
    ''' </summary>
    Private Function Upgrade30() As Boolean
        Dim conn As OleDb.OleDbConnection
        conn = New OleDb.OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
        Try
            conn.Open()
        Catch excep As Exception
            DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
            Return False

        End Try

        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ProductCommission ADD Source VARCHAR(50)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ProductCommission ADD Source_code VARCHAR(50)")
            conn.Close()
            conn = Nothing

        Else
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ProductCommission ADD COLUMN Source Text(50)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ProductCommission ADD COLUMN Source_code Text(50)")

            conn.Close()
            conn = Nothing
            UpgradeHelpers.SetTextBox("ProductCommission", "Source")
            UpgradeHelpers.SetTextBox("ProductCommission", "Source_code")

        End If

        Return True
    End Function

    ''' <summary>
    ''' Adds AdvisorRef to ProductCommission, one statement per branch.
    ''' </summary>
    Private Function Upgrade29() As Boolean
        Dim conn As OleDb.OleDbConnection
        conn = New OleDb.OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
        Try
            conn.Open()
        Catch excep As Exception
            DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
            Return False

        End Try

        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ProductCommission ADD AdvisorRef VARCHAR(50)")

            conn.Close()
            conn = Nothing

        Else
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ProductCommission ADD COLUMN AdvisorRef Text(50)")

            conn.Close()
            conn = Nothing
            UpgradeHelpers.SetTextBox("ProductCommission", "AdvisorRef")

        End If

        Return True
    End Function


    ''' <summary>
    ''' Creates the ClientFunds table, keyed on the triple (ClientRef, ProductID, UID), with audit
    ''' columns, fund identity, units and price.
    ''' </summary>
    Private Function Upgrade28() As Boolean
        Dim conn As OleDb.OleDbConnection
        conn = New OleDb.OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
        Try
            conn.Open()
        Catch excep As Exception
            DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
            Return False

        End Try

        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then
            ' The key columns are NOT NULL from creation because the PRIMARY KEY added at the end
            ' of this branch requires non-nullable columns. That key can only be added after the
            ' table exists.
            UpgradeHelpers.ExSQL(conn, "CREATE TABLE ClientFunds (ClientRef VARCHAR(50) NOT NULL, ProductID VARCHAR(50) NOT NULL, UID VARCHAR(50) NOT NULL)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ClientFunds ADD Last_Modified_Date smalldatetime")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ClientFunds ADD Created_Date smalldatetime")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ClientFunds ADD Created_By VARCHAR(50)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ClientFunds ADD Last_Modified_By VARCHAR(50)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ClientFunds ADD FundRef VARCHAR(50)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ClientFunds ADD FundName VARCHAR(80)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ClientFunds ADD Units INT")
            ' Price is Real, a 4-byte float that maps to Jet SINGLE below. Units is a whole
            ' number: INT here and LONG in Jet.
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ClientFunds ADD Price Real")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ClientFunds ADD PRIMARY KEY (ClientRef,ProductID,UID)")

            conn.Close()
            conn = Nothing

        Else
            UpgradeHelpers.ExSQL(conn, "CREATE TABLE ClientFunds (ClientRef Text(50), ProductID Text(50), UID Text(50))")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ClientFunds ADD COLUMN Last_Modified_Date DATE")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ClientFunds ADD COLUMN Created_Date DATE")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ClientFunds ADD COLUMN Created_By Text(50)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ClientFunds ADD COLUMN Last_Modified_By Text(50)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ClientFunds ADD COLUMN FundRef Text(50)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ClientFunds ADD COLUMN FundName Text(80)")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ClientFunds ADD COLUMN Units LONG")
            UpgradeHelpers.ExSQL(conn, "ALTER TABLE ClientFunds ADD COLUMN Price SINGLE")


            ' Jet creates the columns nullable, so this primary index on the same triple is what
            ' rules out NULL or duplicate keys. It runs after all columns exist, while the table
            ' is still empty.
            UpgradeHelpers.ExSQL(conn, "CREATE INDEX PriIndex ON ClientFunds (ClientRef,ProductID,UID) WITH PRIMARY;")

            conn.Close()
            conn = Nothing
            ' Only the two fund text columns are passed to SetTextBox, not the audit or key text
            ' columns.
            UpgradeHelpers.SetTextBox("ClientFunds", "FundRef")
            UpgradeHelpers.SetTextBox("ClientFunds", "FundName")

        End If

        Return True
    End Function

End Class
