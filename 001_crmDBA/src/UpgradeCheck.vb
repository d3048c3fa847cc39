' Applies numbered schema and data upgrades to a CRM database through an OleDbConnection, with
' separate SQL Server and Access paths chosen by the DataBase mode argument. Each public
' UpgradeNNN function sends statements through ExSQL and returns True unless a checked step fails.
' Most calls ignore ExSQL's result; the checked ones stop only when HasAcceptableErrors rejects
' the captured exception. Later upgrades depend on earlier ones, so the functions must run in
' ascending order: Upgrade307 reads the eNBS column that Upgrade310 drops, and Upgrade323 and
' Upgrade330 edit grid rows that Upgrade310 creates.
Imports crmDBA.UpgradeHelpers
Imports crmDBA.UpGradeSqlHelpers
Imports System.Data.OleDb

''' <summary>
''' Holds only Shared members, so it is used without an instance. Every public upgrade has the same
''' signature. In Access mode, Upgrade311, Upgrade312 and Upgrade315 close the connection they are
''' given.
''' </summary>
Public Class UpgradeCheck

    ''' <summary>
    ''' Widens Users.NationalInsuranceNumber to 20 characters and runs the additional-borrowing
    ''' resource script. Both steps are checked: a failure returns False unless HasAcceptableErrors
    ''' accepts the exception left in e.
    ''' </summary>
    Public Shared Function Upgrade302(ByVal Connection As OleDbConnection, ByVal mode As DataBase) As Boolean
        ' Receives the exception from the last failed ExSQL call, so HasAcceptableErrors can
        ' inspect it right after that call.
        Dim e As Exception = Nothing
        'NationalInsuranceNumber 
        If mode = DataBase.SqlServer Then
            Dim sSQL As String
            ' AlterColumDataTypeSQL only returns statement text; nothing reaches the database
            ' until ExSQL runs that text on the next line.
            sSQL = AlterColumDataTypeSQL("Users", "NationalInsuranceNumber", SqlDbType.VarChar, True, 20)
            If Not ExSQL(Connection, sSQL, e) Then
                If Not HasAcceptableErrors(e) Then Return False
            End If
            ' On SQL Server the whole resource script goes to the database in one ExSQL call, as a
            ' single batch. The Access branch below has to split it instead.
            If Not ExSQL(Connection, My.Resources.ug302_AdditionalBorrowingSQL, e) Then
                If Not HasAcceptableErrors(e) Then Return False
            End If
        ElseIf mode = DataBase.Access Then
            Dim sSQL As String
            ' The same widening as the SQL Server branch, built with the Access type enumeration
            ' and the Access statement builder.
            sSQL = AlterColumDataTypeAccess("Users", "NationalInsuranceNumber", AccessDbType.TEXT, True, 20)
            If Not ExSQL(Connection, sSQL, e) Then
                If Not HasAcceptableErrors(e) Then Return False
            End If
            ' Access runs one statement per command, so the script is split on semicolons and each
            ' piece runs separately. A rejected failure returns False, but pieces that already ran
            ' stay applied.
            For Each sSQL In My.Resources.ug302_AdditionalBorrowingSQL.Split(CChar(";"))
                If Not ExSQL(Connection, sSQL, e) Then
                    If Not HasAcceptableErrors(e) Then Return False
                End If
            Next

            'Fix access columns length, done through an sql syntax =>
            ExSQL(Connection, "ALTER TABLE Client ALTER COLUMN Online_username text(50)")
            ' These Client column widenings run only on Access and ignore ExSQL's result, so a
            ' failure here never stops the upgrade.
            ExSQL(Connection, "ALTER TABLE Client ALTER COLUMN Occupation_1 text(100)")
            ExSQL(Connection, "ALTER TABLE Client ALTER COLUMN Occupation_2 text(100)")

        End If
        Return True
    End Function


    ''' <summary>
    ''' Makes ClientIncomeExpenditureMonitor.Created_Date nullable on SQL Server only. In Access
    ''' mode nothing runs and True is returned.
    ''' </summary>
    Public Shared Function Upgrade306(ByVal Connection As OleDbConnection, ByVal mode As DataBase) As Boolean
        Dim e As Exception = Nothing
        If mode = DataBase.SqlServer Then
            Dim sSQL As String
            sSQL = "Alter table ClientIncomeExpenditureMonitor Alter column Created_Date datetime null"
            If Not ExSQL(Connection, sSQL, e) Then
                If Not HasAcceptableErrors(e) Then Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' None of the steps checks ExSQL's result, so this upgrade always returns True and e is never
    ''' read.
    ''' </summary>
    Public Shared Function Upgrade307(ByVal Connection As OleDbConnection, ByVal mode As DataBase) As Boolean
        Dim e As Exception = Nothing

        ' Order matters here. Description is widened to 30 before code -3, 'Submitted Externally'
        ' (20 characters), is inserted. The ClientProducts update then reads the enbs column,
        ' which Upgrade310 drops on SQL Server, so this upgrade has to run first.
        If mode = DataBase.SqlServer Then
            'Alter Length column in CorporateStatus table
            ExSQL(Connection, AlterColumDataTypeSQL("CorporateSubmissionStatusCode", "Description", SqlDbType.VarChar, True, 30))

            'Insert new code in CorporateStatus table
            ExSQL(Connection, "INSERT INTO CorporateSubmissionStatusCode([ID],[Description]) VALUES (-3,'Submitted Externally')")

            'Fix yes/no conflict in cases
            ExSQL(Connection, "UPDATE [ClientProducts] SET [CorporateSubmissionStatusCode] = -3   WHERE enbs <> 0")
        End If
        Return True
    End Function

    ''' <summary>
    ''' Builds eight GridConfig INSERT statements, ResultID 1 to 8, each pairing a result type name
    ''' with its column XML from the resources. Each row gets a fresh DataAccess.uniqueKey and '1'
    ''' as creator and modifier. The XML is placed between single quotes without escaping, so each
    ''' resource must contain no single quote. Upgrade323 and Upgrade330 later address these rows by
    ''' ResultID, for example 2 for CaseSearchResults and 5 for AdminPipelineSalesResults.
    ''' </summary>
    Private Shared Function GenerateGridConfigInsertSQL(ByVal DBMode As DataBase) As String
        Dim CreatedDateVal As String = String.Empty
        Dim sCrLf As String = String.Empty

        ' The mode picks the date expression and the separator. Access gets a date one year before
        ' now and a '|' separator, which Upgrade310 splits on because Access runs one statement
        ' per command; so for Access the resources must also contain no '|'. SQL Server gets the
        ' current date and blank lines between statements, since the whole text runs as one batch.
        If DBMode = DataBase.Access Then
            CreatedDateVal = "Dateadd('yyyy',-1,Now())"
            sCrLf = "|"
        ElseIf DBMode = DataBase.SqlServer Then
            CreatedDateVal = "Getdate()"
            sCrLf = vbCrLf & vbCrLf
        End If

        Dim sbSQL As New Text.StringBuilder
        'Create New records in GridConfigTable
        sbSQL.Append("Insert Into GridConfig (ResultID, ResultType, ResultColumnsXML, UID, Created_By, Created_Date, Last_Modified_By, Last_Modified_Date) ")
        ' uniqueKey is called once per row, so each of the eight rows gets its own UID. The same
        ' date expression fills both Created_Date and Last_Modified_Date.
        sbSQL.Append(" Values (1, 'ClientSearchResults', '" & My.Resources.ClientSearch_Results & "', '" & DataAccess.uniqueKey() & "', '1'," & CreatedDateVal & ",'1'," & CreatedDateVal & ")")
        sbSQL.Append(sCrLf)

        sbSQL.Append("Insert Into GridConfig (ResultID, ResultType, ResultColumnsXML, UID, Created_By, Created_Date, Last_Modified_By, Last_Modified_Date) ")
        sbSQL.Append(" Values (2, 'CaseSearchResults', '" & My.Resources.CaseSearchresults & "', '" & DataAccess.uniqueKey() & "', '1'," & CreatedDateVal & ",'1'," & CreatedDateVal & ")")
        sbSQL.Append(sCrLf)

        sbSQL.Append("Insert Into GridConfig (ResultID, ResultType, ResultColumnsXML, UID, Created_By, Created_Date, Last_Modified_By, Last_Modified_Date) ")
        sbSQL.Append(" Values (3, 'ClientProductResults', '" & My.Resources.Products_AllProductsResults & "', '" & DataAccess.uniqueKey() & "', '1'," & CreatedDateVal & ",'1'," & CreatedDateVal & ")")
        sbSQL.Append(sCrLf)

        sbSQL.Append("Insert Into GridConfig (ResultID, ResultType, ResultColumnsXML, UID, Created_By, Created_Date, Last_Modified_By, Last_Modified_Date) ")
        sbSQL.Append(" Values (4, 'AdminPipelineProductsResults', '" & My.Resources.Admin_Pipeline_ProductsResults & "', '" & DataAccess.uniqueKey() & "', '1'," & CreatedDateVal & ",'1'," & CreatedDateVal & ")")
        sbSQL.Append(sCrLf)

        sbSQL.Append("Insert Into GridConfig (ResultID, ResultType, ResultColumnsXML, UID, Created_By, Created_Date, Last_Modified_By, Last_Modified_Date) ")
        sbSQL.Append(" Values (5, 'AdminPipelineSalesResults', '" & My.Resources.Admin_Pipeline_SalesResults & "', '" & DataAccess.uniqueKey() & "', '1'," & CreatedDateVal & ",'1'," & CreatedDateVal & ")")
        sbSQL.Append(sCrLf)

        sbSQL.Append("Insert Into GridConfig (ResultID, ResultType, ResultColumnsXML, UID, Created_By, Created_Date, Last_Modified_By, Last_Modified_Date) ")
        sbSQL.Append(" Values (6, 'AdminDiaryTasksResults', '" & My.Resources.Admin_Diary_TasksResults & "', '" & DataAccess.uniqueKey() & "', '1'," & CreatedDateVal & ",'1'," & CreatedDateVal & ")")
        sbSQL.Append(sCrLf)

        sbSQL.Append("Insert Into GridConfig (ResultID, ResultType, ResultColumnsXML, UID, Created_By, Created_Date, Last_Modified_By, Last_Modified_Date) ")
        sbSQL.Append(" Values (7, 'AdminContactsResults', '" & My.Resources.Admin_ContactsResults & "', '" & DataAccess.uniqueKey() & "', '1'," & CreatedDateVal & ",'1'," & CreatedDateVal & ")")
        sbSQL.Append(sCrLf)

        sbSQL.Append("Insert Into GridConfig (ResultID, ResultType, ResultColumnsXML, UID, Created_By, Created_Date, Last_Modified_By, Last_Modified_Date) ")
        ' No separator follows the last statement. The Access split therefore yields exactly eight
        ' pieces and no empty trailing one.
        sbSQL.Append(" Values (8, 'CommissionsDueResults', '" & My.Resources.Commissions_CommissionsDue & "', '" & DataAccess.uniqueKey() & "', '1'," & CreatedDateVal & ",'1'," & CreatedDateVal & ")")

        Return sbSQL.ToString()
    End Function

    ''' <summary>
    ''' Copies every GridConfig row into UserGridConfig once per user, setting HasDefaultResults to
    ''' 1 and a new key on each copy. GridConfig is queried again for every user, so 3 users and the
    ''' 8 rows from GenerateGridConfigInsertSQL give 24 inserts. GridConfig must already be filled,
    ''' which Upgrade310 does before calling this. Any exception returns False without setting e.
    ''' The Finally block closes any reader still open, including after the early Return False
    ''' paths.
    ''' </summary>
    Private Shared Function PopulateUserGridConfig(ByVal mode As DataBase, _
                                                    ByRef Connection As OleDbConnection, _
                                                    ByRef e As Exception) As Boolean
        ' The statement count that decides when a SQL Server batch is sent.
        Const SQL_CHUNK_SIZE As Integer = 500
        Dim CreateDateVal As String = String.Empty
        ' Counts statements in the current batch. Because it starts at 1, the first batch holds
        ' 500 statements.
        Dim iRecCount As Integer = 1
        Dim sbSQL As New System.Text.StringBuilder
        Dim sSQL As String = String.Empty
        Dim readerGetUsers As OleDbDataReader = Nothing
        Dim readerGetGridConfig As OleDbDataReader = Nothing

        'upgrade required to store info in user grid congif table not config

        Try

            'create SQL based on DB Mode
            If mode = DataBase.Access Then
                ' Access stamps the copies one year before now and SQL Server with the current
                ' date. The same expression fills Created_Date and Last_Modified_Date.
                CreateDateVal = "Dateadd('yyyy',-1,Now())"
            ElseIf mode = DataBase.SqlServer Then
                CreateDateVal = "Getdate()"
            End If

            ' No filter is applied, so every row in Users receives a copy.
            sSQL = "Select UserRef from Users"

            Dim commandGetUsers As New OleDbCommand(sSQL)
            Dim commandGetGridConfig As New OleDbCommand()
            commandGetUsers.Connection = Connection
            Dim sUserRef As String = String.Empty
            ' The user reader stays open while a GridConfig reader is opened and closed for each
            ' user on the same connection.
            readerGetUsers = commandGetUsers.ExecuteReader()

            While readerGetUsers.Read()
                sUserRef = CStr(readerGetUsers("UserRef"))
                'Read current config data
                sSQL = "Select ResultID, ResultColumnsXML, UID, Created_By, Created_Date, Last_Modified_By, Last_Modified_Date From GridConfig"
                commandGetGridConfig = New OleDbCommand(sSQL)
                commandGetGridConfig.Connection = Connection
                readerGetGridConfig = commandGetGridConfig.ExecuteReader()
                While readerGetGridConfig.Read()
                    ' Every text value, including the user reference and the XML read back from
                    ' GridConfig, has its single quotes doubled before being quoted. ResultID is
                    ' written unquoted as a number. The leading tab only pads the statement.
                    sSQL = vbTab & "Insert into UserGridConfig (UserRef, ResultID, ResultColumnsXML, HasDefaultResults, UID, Created_By, Created_Date, Last_Modified_By, Last_Modified_Date) Values (" & "'" & Replace(sUserRef, "'", "''") & "'," & readerGetGridConfig("ResultID").ToString() & ",'" & Replace(readerGetGridConfig("ResultColumnsXML").ToString(), "'", "''") & "',1,'" & DataAccess.uniqueKey() & "','" & Replace(readerGetGridConfig("Created_By").ToString(), "'", "''") & "'," & CreateDateVal & ",'" & Replace(readerGetGridConfig("Last_Modified_By").ToString(), "'", "''") & "'," & CreateDateVal & ")"
                    ' Access runs each insert at once. A rerun would repeat the UserRef and
                    ' ResultID pairs that Upgrade310's Access index makes the primary key, and
                    ' such failures return False unless HasAcceptableErrors accepts them.
                    If mode = DataBase.Access Then
                        If Not ExSQL(Connection, sSQL, e) Then
                            If Not HasAcceptableErrors(e) Then Return False
                        End If
                    Else
                        'group data in chunks
                        If iRecCount <= SQL_CHUNK_SIZE Then
                            sbSQL.AppendLine(sSQL)
                            sbSQL.AppendLine()
                            iRecCount += 1
                        Else
                            ' A failed batch ends the copy only when HasAcceptableErrors rejects
                            ' the error. Otherwise the buffer is cleared and copying continues.
                            If Not ExSQL(Connection, sbSQL.ToString(), e) AndAlso Not HasAcceptableErrors(e) Then Return False
                            'reset
                            iRecCount = 1
                            sbSQL.Remove(0, sbSQL.Length)
                            sbSQL.AppendLine(sSQL)
                            sbSQL.AppendLine()
                        End If

                    End If
                End While
                'close reader
                readerGetGridConfig.Close()
            End While

            'Execute the rest of the records
            If mode = DataBase.SqlServer Then
                ' Sends the last, partly filled batch. The buffer holds at least one statement
                ' whenever any insert was built, and is empty when Users or GridConfig has no
                ' rows.
                If (sbSQL.Length > 0) Then
                    If (Not ExSQL(Connection, sbSQL.ToString(), e)) AndAlso Not HasAcceptableErrors(e) Then Return False
                End If
            End If

            readerGetUsers.Close()

            Return True
        Catch ex As Exception
            ' Any exception is discarded here, so the caller learns only that the copy failed, not
            ' why.
            Return False
        Finally
            If readerGetGridConfig IsNot Nothing AndAlso Not readerGetGridConfig.IsClosed Then readerGetGridConfig.Close()
            If readerGetUsers IsNot Nothing AndAlso Not readerGetUsers.IsClosed Then readerGetUsers.Close()
        End Try

    End Function


    ''' <summary>
    ''' Adds grid configuration storage, commission split data and several columns, then copies the
    ''' grid settings to every user. On SQL Server the grid tables come from a resource script; on
    ''' Access they are created by explicit DDL in this method. Both branches end with
    ''' PopulateUserGridConfig, and its False is returned. It must come after the GridConfig
    ''' inserts, because it reads them.
    ''' </summary>
    Public Shared Function Upgrade310(ByVal Connection As OleDbConnection, ByVal mode As DataBase) As Boolean
        Dim e As Exception = Nothing

        If mode = DataBase.SqlServer Then

            ' Creating and filling GridConfig are checked steps, because the per-user copy at the
            ' end needs both.
            If (Not ExSQL(Connection, My.Resources.CreateGridConfig, e)) AndAlso Not HasAcceptableErrors(e) Then Return False

            'Add new records to Gridconfig table
            If (Not ExSQL(Connection, GenerateGridConfigInsertSQL(mode), e)) AndAlso Not HasAcceptableErrors(e) Then Return False

            ' Gross_Amount is added empty and then set from Due_Amount wherever it is null, so
            ' every existing commission starts with gross equal to due. A rerun leaves later edits
            ' alone, since only null values are touched.
            ExSQL(Connection, "ALTER TABLE Commissions ADD Gross_Amount NUMERIC(10,2)")
            ExSQL(Connection, "ALTER TABLE Commissions ADD Original_Gross_Amount NUMERIC(10,2)")
            ExSQL(Connection, "UPDATE Commissions SET Gross_Amount = Due_Amount WHERE Gross_Amount is null")

            ExSQL(Connection, "ALTER TABLE ClientProducts ADD Advisor1_Payment NUMERIC(10,2)")
            ExSQL(Connection, "ALTER TABLE ClientProducts ADD Advisor2_Payment NUMERIC(10,2)")
            ExSQL(Connection, "ALTER TABLE ClientProducts ADD GrossCommission NUMERIC(10,2)")

            'Create CommssionSplit (20920)
            ExSQL(Connection, My.Resources.up310_CommissionSplitCreateTable)
            ' A failed import is tolerated only when the message contains the lower-case word
            ' 'duplicate', since Contains is case-sensitive. Any other error is thrown out of
            ' Upgrade310 instead of being returned as False.
            If Not ExSQL(Connection, My.Resources.up310_CommissionSplitImport, e) Then
                If Not e.Message.Contains("duplicate") Then Throw e
            End If

            ExSQL(Connection, AddColumSQL("Users", "Commission_SplitBasis", SqlDbType.VarChar, True, 10))
            ExSQL(Connection, "ALTER TABLE Users ADD Commission_SplitFlatFee NUMERIC(10,2)")

            'Add networksplit
            ExSQL(Connection, "ALTER TABLE Firms ADD NetworkSplit NUMERIC(10,3)")

            'Fox varchar havin a limit
            ExSQL(Connection, AlterColumDataTypeSQL("AdminTemplateItems", "Seq", SqlDbType.Int, True))
            'Fox varchar havin a limit
            ExSQL(Connection, AlterColumDataTypeSQL("AdminTemplateItems", "Follow_Up_Days", SqlDbType.Int, True))

            ' The procedure is dropped when sysobjects lists it, so the CREATE from the resource
            ' script can run on a database that already has it. The create is a checked step.
            ExSQL(Connection, "If exists (Select * from sysobjects where name = 'UpdateGridConfigForAllUsers' and xtype = 'P') Drop procedure dbo.UpdateGridConfigForAllUsers")
            If (Not ExSQL(Connection, My.Resources.SP_UpdateGridConfigForAllUsers, e)) AndAlso Not HasAcceptableErrors(e) Then Return False

            ExSQL(Connection, AddColumSQL("InsuranceDetails", "Country_Advice_Given_In", SqlDbType.VarChar, True, 50))

            'Remove enbs column 
            ExSQL(Connection, " ALTER TABLE ClientProducts DROP COLUMN eNBS ")

        ElseIf mode = DataBase.Access Then
            'Not supported in Access
            ExSQL(Connection, "ALTER TABLE Commissions ADD COLUMN Gross_Amount DOUBLE")
            ' Access gets DOUBLE and currency columns where SQL Server uses NUMERIC(10,2).
            ' Gross_Amount is then filled from Due_Amount where null, as on SQL Server.
            ExSQL(Connection, "ALTER TABLE Commissions ADD COLUMN Original_Gross_Amount DOUBLE")
            'Update
            ExSQL(Connection, "UPDATE Commissions SET Gross_Amount = Due_Amount WHERE Gross_Amount is null")

            'Not supported in access
            ExSQL(Connection, "ALTER TABLE ClientProducts ADD COLUMN Advisor1_Payment currency")
            ExSQL(Connection, "ALTER TABLE ClientProducts ADD COLUMN Advisor2_Payment currency")
            'Create CommssionSplit
            ExSQL(Connection, My.Resources.up310_CommissionSplitCreateTableAccess)
            ' Makes ClientRef, CommissionID and UID together the primary key of CommissionSplit.
            ' The result is ignored, so a failure does not stop the upgrade.
            ExSQL(Connection, "CREATE INDEX PK_CommissionSplit ON CommissionSplit (ClientRef, CommissionID, UID) WITH PRIMARY")

            'Not supported in access
            ExSQL(Connection, AddColumAccess("Users", "Commission_SplitBasis", AccessDbType.TEXT, True, 10))
            ExSQL(Connection, "ALTER TABLE Users ADD COLUMN Commission_SplitFlatFee currency")

            'Add networksplit
            ExSQL(Connection, "ALTER TABLE Firms ADD COLUMN NetworkSplit float")

            'Add GrossCommission
            ExSQL(Connection, "ALTER TABLE ClientProducts ADD COLUMN GrossCommission NUMERIC(10,2)")

            'Fox varchar havin a limit
            ExSQL(Connection, AlterColumDataTypeAccess("AdminTemplateItems", "Seq", AccessDbType.LONG, True))
            'Fox varchar havin a limit
            ExSQL(Connection, AlterColumDataTypeAccess("AdminTemplateItems", "Follow_Up_Days", AccessDbType.LONG, True))


            Dim sSQL As String
            'Create GridConfig Table
            sSQL = "CREATE TABLE GridConfig ( ResultID Long NOT NULL, ResultType Text (100) NOT NULL, ResultColumnsXML Memo NOT NULL, UID Text (50) NOT NULL, Created_By Text (50) NOT NULL, Created_Date DateTime NOT NULL, Last_Modified_By Text (50) NOT NULL, Last_Modified_Date DateTime NOT NULL)"
            ' Unlike the column additions above, creating GridConfig and its index are checked
            ' steps, because the inserts and the per-user copy depend on them.
            If Not ExSQL(Connection, sSQL, e) Then
                If Not HasAcceptableErrors(e) Then Return False
            End If

            'Create GridConfig Index (ResultID)
            sSQL = "CREATE INDEX PK_GridConfig ON GridConfig (ResultID) WITH PRIMARY "
            ' ResultID alone is the primary key, which the eight distinct IDs from
            ' GenerateGridConfigInsertSQL satisfy.
            If Not ExSQL(Connection, sSQL, e) Then
                If Not HasAcceptableErrors(e) Then Return False
            End If

            'Add new records to Gridconfig table
            'Replace records separator in sql syntax (only required for access)

            sSQL = GenerateGridConfigInsertSQL(mode)
            ' Splits the Access text on '|' into one INSERT per piece, and each piece is a checked
            ' step.
            For Each s As String In sSQL.Split(CChar("|"))
                If Not ExSQL(Connection, s, e) Then
                    If Not HasAcceptableErrors(e) Then Return False
                End If
            Next

            'Create UserGridConfig Table
            sSQL = "CREATE TABLE UserGridConfig " & _
                   "( UserRef Text (50) NOT NULL, ResultID Long NOT NULL, ResultColumnsXML Memo NOT NULL, HasDefaultResults Logical NOT NULL, UID Text (50) NOT NULL, Created_By Text (50) NOT NULL, Created_Date DateTime NOT NULL, Last_Modified_By Text (50) NOT NULL, Last_Modified_Date DateTime NOT NULL) "

            ' Holds one row per user and ResultID, filled by PopulateUserGridConfig at the end of
            ' this method.
            If Not ExSQL(Connection, sSQL, e) Then
                If Not HasAcceptableErrors(e) Then Return False
            End If

            'Create UserGridConfig Index 
            sSQL = "CREATE INDEX PK_UserGridConfig ON UserGridConfig (UserRef,ResultID) WITH PRIMARY "
            ' UserRef and ResultID together form the primary key, so each user holds at most one
            ' copy of each grid configuration.
            If Not ExSQL(Connection, sSQL, e) Then
                If Not HasAcceptableErrors(e) Then Return False
            End If

            'Create CorporateSubmissionStatusCode Table and data

            sSQL = "CREATE TABLE CorporateSubmissionStatusCode([ID] Long NOT NULL,[Description] Text(30) NOT NULL)"
            ' A failed create is ignored. The delete that follows empties the table, so the five
            ' codes from -3 to 1 are written afresh on every run without duplicate rows.
            ExSQL(Connection, sSQL)

            ExSQL(Connection, "DELETE FROM CorporateSubmissionStatusCode")
            ExSQL(Connection, "INSERT INTO CorporateSubmissionStatusCode ([ID],[Description]) VALUES(-3,'Submitted Externally')")
            ExSQL(Connection, "INSERT INTO CorporateSubmissionStatusCode ([ID],[Description]) VALUES(-2,'Ready to Submit')")
            ExSQL(Connection, "INSERT INTO CorporateSubmissionStatusCode ([ID],[Description]) VALUES(-1,'Submitted')")
            ExSQL(Connection, "INSERT INTO CorporateSubmissionStatusCode ([ID],[Description]) VALUES(0,'Error')")
            ExSQL(Connection, "INSERT INTO CorporateSubmissionStatusCode ([ID],[Description]) VALUES(1,'Success')")


            ExSQL(Connection, AddColumAccess("InsuranceDetails", "Country_Advice_Given_In", AccessDbType.TEXT, True, 50))

        End If


        ' Runs for every mode after the branch. A False here makes the whole upgrade report
        ' failure, although the earlier steps are already applied.
        If Not PopulateUserGridConfig(mode, Connection, e) Then Return False


        Return True

    End Function

    ''' <summary>
    ''' Adds two 30-character doctor telephone columns to Client. On SQL Server it also runs the
    ''' admin pipeline grid XML update script.
    ''' </summary>
    Public Shared Function Upgrade311(ByVal Connection As OleDbConnection, ByVal mode As DataBase) As Boolean
        Dim e As Exception = Nothing

        If mode = DataBase.SqlServer Then

            'Add new columns
            ExSQL(Connection, AddColumSQL("Client", "DoctorTel1", SqlDbType.VarChar, True, 30))
            ExSQL(Connection, AddColumSQL("Client", "DoctorTel2", SqlDbType.VarChar, True, 30))

            'Add the level xps to Admin Pipeline Grid Config
            ExSQL(Connection, My.Resources.AdminPipelineXmlUpdate)

        ElseIf mode = DataBase.Access Then
            'Add missing columns
            ExSQL(Connection, AddColumAccess("Client", "DoctorTel1", AccessDbType.TEXT, True, 30))
            ExSQL(Connection, AddColumAccess("Client", "DoctorTel2", AccessDbType.TEXT, True, 30))

            'Close DB in order to release the mdb
            Connection.Close()

            'Fix lenght of the trees group control
            SetTextBox("Client", "DoctorTel1")
            SetTextBox("Client", "DoctorTel2")

        End If

        ' In Access mode the connection passed in is closed before SetTextBox and stays closed on
        ' return, so a caller that runs further statements on it must reopen it.
        Return True
    End Function

    ''' <summary>
    ''' Adds columns for a comparison product ID, a commission reason, an original due amount and an
    ''' update-due-amount flag. SQL Server then drops Commission_View2 and recreates it from a
    ''' resource. Access drops the eNBS column, which the SQL Server path already dropped in
    ''' Upgrade310.
    ''' </summary>
    Public Shared Function Upgrade312(ByVal Connection As OleDbConnection, ByVal mode As DataBase) As Boolean
        Dim e As Exception = Nothing
        If mode = DataBase.SqlServer Then

            ExSQL(Connection, AddColumSQL("ClientProducts", "ApplicationData_ComparisonProductID", SqlDbType.VarChar, True, 50))
            ExSQL(Connection, AddColumSQL("Commissions", "Commission_Reason", SqlDbType.VarChar, True, 50))
            ExSQL(Connection, "ALTER TABLE Commissions ADD Original_Due_Amount NUMERIC(10,2)")
            ExSQL(Connection, AddColumSQL("Allocated", "UpdateDueAmount", SqlDbType.Bit, True))


            ' A failed drop is ignored, so a missing view does not stop the create that follows.
            ExSQL(Connection, "DROP VIEW [Commission_View2]")
            ExSQL(Connection, My.Resources.ug312_Commission_View2)

        ElseIf mode = DataBase.Access Then
            'Add missing columns
            ExSQL(Connection, AddColumAccess("Commissions", "Commission_Reason", AccessDbType.TEXT, True, 50))
            ExSQL(Connection, AddColumAccess("ClientProducts", "ApplicationData_ComparisonProductID", AccessDbType.TEXT, True, 50))
            ExSQL(Connection, "ALTER TABLE Commissions ADD COLUMN Original_Due_Amount DOUBLE")
            ' LOGICAL is the Access type used where SQL Server gets a Bit column.
            ExSQL(Connection, AddColumAccess("Allocated", "UpdateDueAmount", AccessDbType.LOGICAL, True))
            'Remove enbs column 
            ExSQL(Connection, "ALTER TABLE ClientProducts DROP COLUMN eNBS ")
            'Close DB in order to release the mdb
            Connection.Close()
            'Fix lenght of the trees group control
            SetTextBox("Commissions", "Commission_Reason")
        End If

        ' As in Upgrade311, the Access branch closes the connection before SetTextBox and returns
        ' it closed.
        Return True
    End Function

    ''' <summary>
    ''' SQL Server runs the admin contacts grid and commission view scripts, sets a status of -2 on
    ''' ClientProducts rows that have none, and adds BasisSubType. Access adds BasisSubType only and
    ''' closes the connection before SetTextBox.
    ''' </summary>
    Public Shared Function Upgrade315(ByVal Connection As OleDbConnection, ByVal mode As DataBase) As Boolean

        If mode = DataBase.SqlServer Then

            'Add new columns
            ExSQL(Connection, My.Resources.AdminContactsGridConfigUpdate)
            ExSQL(Connection, My.Resources.CommissionsViews3)
            ' Only rows with a null status change. -2 is the 'Ready to Submit' code that
            ' Upgrade310 seeds on Access.
            ExSQL(Connection, "UPDATE ClientProducts SET [CorporateSubmissionStatusCode] = -2   WHERE ([CorporateSubmissionStatusCode] Is null) ")

            ExSQL(Connection, AddColumSQL("ClientProducts", "BasisSubType", SqlDbType.VarChar, True, 50))

        ElseIf mode = DataBase.Access Then
            'Add missing columns
            ExSQL(Connection, AddColumAccess("ClientProducts", "BasisSubType", AccessDbType.TEXT, True, 50))

            'Close DB in order to release the mdb
            Connection.Close()

            'Fix lenght of the trees group control
            SetTextBox("ClientProducts", "BasisSubType")
        End If

        ' All results in this upgrade are ignored, so it always returns True.
        Return True
    End Function

    ''' <summary>
    ''' Adds a sum-assured column to InsuranceDetails and a not-taken-up date to ClientProducts,
    ''' then reseeds the insurance category lists. The list seeding sits outside the mode check, so
    ''' it runs in every mode.
    ''' </summary>
    Public Shared Function Upgrade320(ByVal Connection As OleDbConnection, ByVal mode As DataBase) As Boolean

        If mode = DataBase.SqlServer Then

            'Add new columns
            ExSQL(Connection, "Alter table InsuranceDetails Add CISumAssured int Null")
            ExSQL(Connection, "Alter table ClientProducts Add NotTakenUpDate smalldatetime Null")
        ElseIf mode = DataBase.Access Then
            'Add missing columns
            ExSQL(Connection, "Alter table InsuranceDetails Add CISumAssured Long Null")
            ExSQL(Connection, "Alter table ClientProducts Add NotTakenUpDate Date Null")

        End If

        'Insert Categories
        InsertSesameInsuranceProductsCategories(Connection)

        Return True

    End Function

    ''' <summary>
    ''' Rebuilds five category groups in LISTS. Each group is deleted by GroupName and then
    ''' reinserted with fixed UIDs, CAT11 to CAT53, and display sequences. Deleting first stops a
    ''' rerun from repeating the fixed UIDs, and it also removes any other entries in these groups.
    ''' No statement's result is checked, so a partial failure goes unreported.
    ''' </summary>
    Private Shared Sub InsertSesameInsuranceProductsCategories(ByRef Connection As OleDbConnection)
        Dim sSQL As String
        sSQL = "DELETE FROM LISTS WHERE GroupName = 'incomeprotectioncategory'"
        ExSQL(Connection, sSQL)
        sSQL = "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('CAT11','incomeprotectioncategory','Own Life','Active',1)"
        ExSQL(Connection, sSQL)
        sSQL = "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('CAT12','incomeprotectioncategory','Life Of Another','Active',2)"
        ExSQL(Connection, sSQL)
        sSQL = "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('CAT13','incomeprotectioncategory','Key Person','Active',4)"
        ExSQL(Connection, sSQL)

        ' In the UIDs, the digit after CAT gives the group, 1 to 5 in the order written here, and
        ' the last digit gives the item's position in that group.
        sSQL = "DELETE FROM LISTS WHERE GroupName = 'criticalillnesscategory'"
        ExSQL(Connection, sSQL)
        sSQL = "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('CAT21','criticalillnesscategory','Term Assurance','Active',1)"
        ExSQL(Connection, sSQL)
        sSQL = "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('CAT22','criticalillnesscategory','Convertible Term','Active',2)"
        ExSQL(Connection, sSQL)
        sSQL = "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('CAT23','criticalillnesscategory','Renewable Term','Active',3)"
        ExSQL(Connection, sSQL)
        sSQL = "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('CAT24','criticalillnesscategory','Renewable Convertible Term','Active',4)"
        ExSQL(Connection, sSQL)
        sSQL = "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('CAT25','criticalillnesscategory','Family Income Benefit','Active',5)"
        ExSQL(Connection, sSQL)
        sSQL = "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('CAT26','criticalillnesscategory','Mortgage Protection','Active',6)"
        ExSQL(Connection, sSQL)


        sSQL = "DELETE FROM LISTS WHERE GroupName = 'termassurancecategory'"
        ExSQL(Connection, sSQL)
        sSQL = "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('CAT31','termassurancecategory','Term Assurance','Active',1)"
        ExSQL(Connection, sSQL)
        sSQL = "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('CAT32','termassurancecategory','Convertible Term','Active',2)"
        ExSQL(Connection, sSQL)
        sSQL = "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('CAT33','termassurancecategory','Renewable Term','Active',3)"
        ExSQL(Connection, sSQL)
        sSQL = "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('CAT34','termassurancecategory','Renewable Convertible Term','Active',4)"
        ExSQL(Connection, sSQL)
        sSQL = "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('CAT35','termassurancecategory','Family Income Benefit','Active',5)"
        ExSQL(Connection, sSQL)
        sSQL = "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('CAT36','termassurancecategory','Mortgage Protection','Active',6)"
        ExSQL(Connection, sSQL)
        sSQL = "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('CAT37','termassurancecategory','Gifts Inter Vivos','Active',7)"
        ExSQL(Connection, sSQL)
        sSQL = "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('CAT38','termassurancecategory','Level Decrement Term','Active',8)"
        ExSQL(Connection, sSQL)


        sSQL = "DELETE FROM LISTS WHERE GroupName = 'combinedtermciccategory'"
        ExSQL(Connection, sSQL)
        sSQL = "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('CAT41','combinedtermciccategory','Term Assurance','Active',1)"
        ExSQL(Connection, sSQL)
        sSQL = "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('CAT42','combinedtermciccategory','Convertible Term','Active',2)"
        ExSQL(Connection, sSQL)
        sSQL = "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('CAT43','combinedtermciccategory','Renewable Term','Active',3)"
        ExSQL(Connection, sSQL)
        sSQL = "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('CAT44','combinedtermciccategory','Renewable Convertible Term','Active',4)"
        ExSQL(Connection, sSQL)
        sSQL = "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('CAT45','combinedtermciccategory','Family Income Benefit','Active',5)"
        ExSQL(Connection, sSQL)
        sSQL = "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('CAT46','combinedtermciccategory','Mortgage Protection','Active',6)"
        ExSQL(Connection, sSQL)

        sSQL = "DELETE FROM LISTS WHERE GroupName = 'wholeoflifecategory'"
        ExSQL(Connection, sSQL)
        sSQL = "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('CAT51','wholeoflifecategory','Whole Of Life','Active',1)"
        ExSQL(Connection, sSQL)
        sSQL = "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('CAT52','wholeoflifecategory','Critical Illness','Active',2)"
        ExSQL(Connection, sSQL)
        sSQL = "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('CAT53','wholeoflifecategory','Critical Illness With Whole Of Life','Active',3)"
        ExSQL(Connection, sSQL)
    End Sub

    ''' <summary>
    ''' Replaces the FactFindDllName setup value. The existing row is deleted in every mode, then
    ''' one new row is inserted with a fresh key. Both timestamps use GetDate() on SQL Server and
    ''' Now() on Access.
    ''' </summary>
    Public Shared Function Upgrade321(ByVal Connection As OleDbConnection, ByVal mode As DataBase) As Boolean

        'Cleanup
        ExSQL(Connection, "Delete from setupvalues where fieldname = 'FactFindDllName'")

        If mode = DataBase.SqlServer Then
            ExSQL(Connection, "Insert into setupvalues (UID, FieldName, FieldValue, Last_Modified_Date, Last_Modified_By, Created_Date, Created_By) Values " & _
            "(" & DataAccess.dbS(DataAccess.uniqueKey()) & ",'FactFindDllName','crmFactfind.dll', Getdate(),'Upgrade321',Getdate(),'Upgrade321')")

        ElseIf mode = DataBase.Access Then
            ExSQL(Connection, "Insert into setupvalues (UID, FieldName, FieldValue, Last_Modified_Date, Last_Modified_By, Created_Date, Created_By) Values " & _
            "(" & DataAccess.dbS(DataAccess.uniqueKey()) & ",'FactFindDllName','crmFactfind.dll', Now(),'Upgrade321',Now(),'Upgrade321')")
        End If
        Return True

    End Function

    ''' <summary>
    ''' Adds two nullable report permission flags to users: bit on SQL Server, logical on Access.
    ''' </summary>
    Public Shared Function Upgrade322(ByVal Connection As OleDbConnection, ByVal mode As DataBase) As Boolean

        If mode = DataBase.SqlServer Then

            'Add new columns
            ExSQL(Connection, "Alter table users Add CanViewAdHocReports bit Null")
            ExSQL(Connection, "Alter table users Add CanViewReports bit Null")

        ElseIf mode = DataBase.Access Then
            'Add missing columns
            ExSQL(Connection, "Alter table users Add CanViewAdHocReports logical Null")
            ExSQL(Connection, "Alter table users Add CanViewReports logical Null")
        End If

        Return True

    End Function


    ''' <summary>
    ''' Appends columns to SQL Server grid configurations through AddNewColumnToGridConfig. The
    ''' grids are addressed by the ResultIDs set in GenerateGridConfigInsertSQL: 2 is
    ''' CaseSearchResults, 3 ClientProductResults and 4 AdminPipelineProductsResults. After the
    ''' ResultID come a field name, a display text, a number, a flag and a .NET type name. Access
    ''' mode does nothing.
    ''' </summary>
    Public Shared Function Upgrade323(ByVal Connection As OleDbConnection, ByVal mode As DataBase) As Boolean
        If mode = DataBase.SqlServer Then

            AddNewColumnToGridConfig(Connection, 2, "CorporateReference", "Corporate ref.", 80, False, "System.String")
            AddNewColumnToGridConfig(Connection, 2, "SubmissionStatus", "Submission Status", 100, False, "System.String")
            AddNewColumnToGridConfig(Connection, 2, "Contract_Number", "Contract no.", 80, False, "System.String")
            AddNewColumnToGridConfig(Connection, 2, "BasisSubType", "Category", 100, False, "System.String")

            AddNewColumnToGridConfig(Connection, 3, "RepaymentBasis", "Repayment Basis", 100, False, "System.String")
            AddNewColumnToGridConfig(Connection, 3, "Contract_Number", "Contract no.", 80, False, "System.String")
            AddNewColumnToGridConfig(Connection, 3, "SubmissionStatus", "Submission Status", 100, False, "System.String")
            AddNewColumnToGridConfig(Connection, 3, "BasisSubType", "Category", 100, False, "System.String")

            AddNewColumnToGridConfig(Connection, 4, "CorporateReference", "Corporate ref.", 80, False, "System.String")
            AddNewColumnToGridConfig(Connection, 4, "Contract_Number", "Contract no.", 80, False, "System.String")

        End If

        Return True
    End Function

    ''' <summary>
    ''' Renames SystemAudit.Amended_User to ItemChanged, creates ffExistingProducts and adds the
    ''' Client contact flags in both modes. Only SQL Server also migrates the contact choices, fills
    ''' ffExistingProducts, adds an AdHockReports column and adds a Created_Date column to grid 5,
    ''' AdminPipelineSalesResults. Only a failed fill returns False; every other step ignores its
    ''' result.
    ''' </summary>
    Public Shared Function Upgrade330(ByVal Connection As OleDbConnection, ByVal mode As DataBase) As Boolean
        Dim e As Exception = Nothing

        If mode = DataBase.SqlServer Then

            'ReName column
            ExSQL(Connection, "sp_RENAME 'SystemAudit.[Amended_User]' , 'ItemChanged', 'COLUMN'")

            'Create FfExistingProducts
            ExSQL(Connection, My.Resources.Create_ffExistingProducts)

            'Marketing module for client
            MarketingModule(Connection)
            ' The flag columns must exist before the migration writes to them, so MarketingModule
            ' runs first.
            MarketingModuleMigration(Connection)

            'Insert FfExistingProducts
            If Not InsertffExistingProducts(Connection) Then Return False

            'AdhockReports and Reports module
            ExSQL(Connection, "AdHockReports", "Type", SqlDbType.NVarChar, True, 50)

            'Translations in GridControl Table
            AddNewColumnToGridConfig(Connection, 5, "Created_Date", "Created", 80, False, "System.DateTime")
        ElseIf mode = DataBase.Access Then

            'ReName column
            ExSQL(Connection, "ALTER table SystemAudit change Amended_User ItemChanged Text(128)")

            'Create FfExistingProducts
            ExSQL(Connection, My.Resources.Create_ffExistingProducts_Access)
            MarketingModule(Connection)
        End If

        Return True
    End Function

    ''' <summary>
    ''' Adds four three-character contact flags to Client: email and mail for the first and second
    ''' party. It uses the ExSQL overload that takes a table, a column, a type, a Boolean and a
    ''' length instead of statement text. The same SqlDbType values are passed in Access mode, and
    ''' every result is ignored.
    ''' </summary>
    Private Shared Sub MarketingModule(ByRef Connection As OleDbConnection)

        'New column for clients in order to migrate the allow_contact choices
        ExSQL(Connection, "Client", "Allow_Contact_Via_Email_1", SqlDbType.NVarChar, True, 3)
        ExSQL(Connection, "Client", "Allow_Contact_Via_Mail_1", SqlDbType.NVarChar, True, 3)
        ExSQL(Connection, "Client", "Allow_Contact_Via_Email_2", SqlDbType.NVarChar, True, 3)
        ExSQL(Connection, "Client", "Allow_Contact_Via_Mail_2", SqlDbType.NVarChar, True, 3)

    End Sub

    ''' <summary>
    ''' Runs five updates in order, each later one overriding the earlier. First all flags become
    ''' 'No'. Then the email flags become 'Yes' where DPA_CanContactBy_Email = 1, and the mail flags
    ''' where DPA_CanContactBy_Mail = 1. Finally all flags become 'No' where DPA_optout = 'Yes' and
    ''' 'Yes' where it is 'No'. So DPA_optout decides whenever it is set: email consent 1 with
    ''' opt-out 'Yes' ends all 'No', and no consents with opt-out 'No' ends all 'Yes'.
    ''' </summary>
    Private Shared Sub MarketingModuleMigration(ByRef Connection As OleDbConnection)
        For Each s As String In New String() {"UPDATE Client SET Allow_Contact_Via_Email_1 = 'No' ,Allow_Contact_Via_Email_2 = 'No' " & _
                                   ",Allow_Contact_Via_Mail_1 =  'No' ,Allow_Contact_Via_Mail_2 =  'No' ", _
                      "UPDATE Client  SET Allow_Contact_Via_Email_1 = 'Yes ' ,Allow_Contact_Via_Email_2 = 'Yes' " & _
                                        " WHERE (DPA_CanContactBy_Email = 1 ) ", _
                      "UPDATE Client  SET Allow_Contact_Via_Mail_1 = 'Yes ' ,Allow_Contact_Via_Mail_2 = 'Yes' " & _
                                        " WHERE (DPA_CanContactBy_Mail = 1 ) ", _
                      "UPDATE Client SET Allow_Contact_Via_Email_1 = 'No' ,Allow_Contact_Via_Email_2 = 'No' " & _
                                  ",Allow_Contact_Via_Mail_1 =  'No' ,Allow_Contact_Via_Mail_2 =  'No' " & _
                                   "WHERE DPA_optout = 'Yes' ", _
                      "UPDATE Client SET Allow_Contact_Via_Email_1 = 'Yes' ,Allow_Contact_Via_Email_2 = 'Yes' " & _
                                  ",Allow_Contact_Via_Mail_1 =  'Yes' ,Allow_Contact_Via_Mail_2 =  'Yes' " & _
                                   "WHERE DPA_optout = 'No' "}

            'follow the advise of the client for contacts tab options
            ExSQL(Connection, s)
        Next
    End Sub

    ''' <summary>
    ''' Inserts one ffExistingProducts row for each open sale paired with a current or in-force
    ''' product of the same client. Each row gets a fresh key and 'Upgrade330' as creator and
    ''' modifier. The join pairs every open sale with every such product, so a client with 2 open
    ''' sales and 3 qualifying products gets 6 rows. WITH (NOLOCK) and GetDate() are SQL Server
    ''' syntax, matching the only branch that calls this.
    ''' </summary>
    Private Shared Function InsertffExistingProducts(ByRef Connection As OleDbConnection) As Boolean

        Dim sSQL As String
        Dim sValue As String = String.Empty

        sValue = "Getdate()"

        Try
            'Populate ff existing products for open sales group by client ref
            'Only current or in force products
            sSQL = "Select cp.ClientRef, si.uid as SaleID, cp.id as ProductID from Salesinfo si WITH (NOLOCK) Inner join clientproducts cp on si.clientref = cp.clientref Where cp.status in ('Current','In force') and si.status = 'Open'"


            Dim commandGetProd As New OleDbCommand(sSQL)

            commandGetProd.Connection = Connection

            ' The inserts below run on the same connection while this reader is still open.
            Dim readerGetProd As OleDbDataReader = commandGetProd.ExecuteReader()

            While readerGetProd.Read()

                'Insert
                Dim sbSQL As New System.Text.StringBuilder
                sbSQL.Append(" Insert Into ffExistingProducts (UID, ClientRef, SaleID, ProductID, Last_Modified_Date, Last_modified_by, Created_Date, Created_By) " & _
                        "Values(")
                sbSQL.Append(DataAccess.dbS(DataAccess.uniqueKey()) & ",")
                sbSQL.Append(DataAccess.dbS(readerGetProd("ClientRef").ToString()) & ",")
                sbSQL.Append(DataAccess.dbS(readerGetProd("SaleID").ToString()) & ",")
                sbSQL.Append(DataAccess.dbS(readerGetProd("ProductID").ToString()) & ",")
                sbSQL.Append(sValue & ", 'Upgrade330', " & sValue & ", 'Upgrade330')")


                ' Each insert ignores its own result. Only an exception thrown inside the Try ends
                ' the method with False.
                ExSQL(Connection, sbSQL.ToString())

            End While

            'Close reader
            readerGetProd.Close()

        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function


    ''' <summary>
    ''' On SQL Server, recreates the ContactHistory-to-Client foreign key with ON DELETE CASCADE, so
    ''' deleting a client deletes its contact history. WITH CHECK validates existing rows, and a
    ''' failed add is ignored. Both modes change Contacts.Notes to a large text type, Text on SQL
    ''' Server and Memo on Access. SQL Server also runs the insurance data migration script.
    ''' </summary>
    Public Shared Function Upgrade331(ByVal Connection As OleDbConnection, ByVal mode As DataBase) As Boolean
        Dim e As Exception = Nothing

        If mode = DataBase.SqlServer Then

            Dim sSQL As String

            ' The constraint is dropped first because the add below reuses the name
            ' FK_ClientContact_Client.
            sSQL = "ALTER TABLE ContactHistory DROP CONSTRAINT [FK_ClientContact_Client]"
            ExSQL(Connection, sSQL)

            sSQL = "ALTER TABLE [dbo].[ContactHistory] WITH CHECK ADD CONSTRAINT [FK_ClientContact_Client] FOREIGN KEY([ClientRef]) " & _
                                                "REFERENCES [dbo].[Client]([ClientRef]) " & _
                                                "ON UPDATE NO ACTION ON DELETE CASCADE"
            ExSQL(Connection, sSQL)

            'Text box in sql
            ExSQL(Connection, "ALTER TABLE [Contacts] ALTER COLUMN [Notes] Text NULL")

            'Populate missing data
            ExSQL(Connection, My.Resources.StandardVersionInsuranceDataMigratinForV33)

        ElseIf mode = DataBase.Access Then
            'Not supported solution in access
            ExSQL(Connection, "ALTER TABLE [Contacts] ALTER COLUMN [Notes] Memo NULL")
        End If

        Return True

    End Function

    ''' <summary>
    ''' Removes rows that point to a sale that no longer exists, and drops Client.Branch. SQL Server
    ''' does the cleanup through a resource script. Access does it here with one delete per table,
    ''' and also drops Users.Advisor_Status and widens Client.Source_Code to 100 characters.
    ''' </summary>
    Public Shared Function Upgrade332(ByVal Connection As OleDbConnection, ByVal mode As DataBase) As Boolean
        Dim e As Exception = Nothing
        If mode = DataBase.SqlServer Then
            ExSQL(Connection, My.Resources.CleanupOrphanedSaleData)
            'clean up ofteb orphaned sale data (no sales but ff existing). the first two clean the SaleUID reference and are not related to the ffExisting product which is cleaned by the CleanupOrphanedSaleData save script
            ExSQL(Connection, "ALTER TABLE [Client] DROP COLUMN [Branch]")

        ElseIf mode = DataBase.Access Then
            'clean up ofteb orphaned sale data (no sales but ff existing). the first two clean the SaleUID reference and are not related to the ffExisting product which is cleaned by the CleanupOrphanedSaleData save script
            ExSQL(Connection, "delete from ffproperty where salesinfouid is not null and not exists (Select UID from salesinfo where uid = ffproperty.salesinfouid)")
            ' Each of these deletes keeps rows whose sale reference is null and removes only those
            ' pointing at a salesinfo UID that is absent.
            ExSQL(Connection, "delete from ffmortgage where salesinfouid is not null and not exists (Select UID from salesinfo where uid = ffmortgage.salesinfouid)")
            ExSQL(Connection, "delete from ffinsurance where salesinfouid is not null and not exists (Select UID from salesinfo where uid = ffinsurance.salesinfouid)")
            ExSQL(Connection, "delete from Documents where salesinfouid is not null and not exists (Select UID from salesinfo where uid = documents.salesinfouid)")
            ExSQL(Connection, "delete from Notes where salesinfouid is not null and not exists (Select UID from salesinfo where uid = Notes.salesinfouid)")
            ' This delete has no null check on saleid. NOT EXISTS finds no match for a null
            ' saleid, so those rows are removed too.
            ExSQL(Connection, "delete from ffexistingproducts where not exists (Select UID from salesinfo where uid = ffexistingproducts.saleid)")
            ExSQL(Connection, "Delete from FactFindChangeHistory where salesUID is not null and Not exists (Select UID from salesinfo where UID = FactFindChangeHistory.SalesUID)")


            ExSQL(Connection, "ALTER TABLE [Client] DROP COLUMN [Branch]")

            ExSQL(Connection, "ALTER TABLE [Users] DROP COLUMN [Advisor_Status]")
            ExSQL(Connection, "ALTER TABLE [Client] ALTER COLUMN [Source_Code] TEXT(100)")

        End If
        Return True
    End Function

    ''' <summary>
    ''' Deletes three sale option setup values and seven NPWStatus list entries in every mode, then
    ''' inserts them again with fresh keys, and adds ClientProducts.ReasonForClosing. SQL Server
    ''' also recreates Commission_View3 and Commission_View1 from resources. Every result is
    ''' ignored, so this upgrade always returns True.
    ''' </summary>
    Public Shared Function Upgrade340(ByVal Connection As OleDbConnection, ByVal mode As DataBase) As Boolean
        Dim sSQL As String
        Dim e As Exception = Nothing
        'Cleanup
        sSQL = "Delete from SetupValues where Fieldname In ('AllowSnapshotEditing', 'AllowCopySale', 'AllowReOpenSale')"
        ExSQL(Connection, sSQL)

        sSQL = "Delete from Lists where GroupName = 'NPWStatus' AND ItemValue In ('Not proceeded with', 'Declined', 'Declined by Client', 'Declined by Lender', 'Uncontactable', 'No Immediate Need', 'Research Only')"
        ExSQL(Connection, sSQL)

        If mode = DataBase.SqlServer Then
            ' On SQL Server, AllowSnapshotEditing is inserted only when a CDVersion setup value of
            ' '370' exists; the Access branch inserts it unconditionally. Because the deletes
            ' above run first, a rerun leaves at most one row per option.
            sSQL = "if exists (select * from setupvalues where fieldname = 'CDVersion' and fieldvalue ='370') " & _
                   " Insert Into SetupValues (UID,FieldName,FieldValue,Last_modified_date,Last_Modified_By,Created_Date,Created_by) Values " & _
                   "(" & DataAccess.dbS(DataAccess.uniqueKey()) & ",'AllowSnapshotEditing','True',Getdate(),'1',Getdate(),'1')"
            ExSQL(Connection, sSQL)

            sSQL = "Insert Into SetupValues (UID,FieldName,FieldValue,Last_modified_date,Last_Modified_By,Created_Date,Created_by) Values " & _
                   "(" & DataAccess.dbS(DataAccess.uniqueKey()) & ",'AllowCopySale','True',Getdate(),'1',Getdate(),'1')"
            ExSQL(Connection, sSQL)

            sSQL = "Insert Into SetupValues (UID,FieldName,FieldValue,Last_modified_date,Last_Modified_By,Created_Date,Created_by) Values " & _
                   "(" & DataAccess.dbS(DataAccess.uniqueKey()) & ",'AllowReOpenSale','True',Getdate(),'1',Getdate(),'1')"
            ExSQL(Connection, sSQL)

            ' These list inserts set only UID, group, value and the creation fields. Status and
            ' DisplaySequence are not given.
            sSQL = "INSERT INTO [Lists]([UID],[GroupName],[ItemValue],[Created_Date],[Created_By])" & _
                   "VALUES" & _
                   " (" & DataAccess.dbS(DataAccess.uniqueKey()) & ",'NPWStatus','Not proceeded with',GetDate(),'1')"
            ExSQL(Connection, sSQL)

            sSQL = "INSERT INTO [Lists]([UID],[GroupName],[ItemValue],[Created_Date],[Created_By])" & _
                   "VALUES" & _
                   " (" & DataAccess.dbS(DataAccess.uniqueKey()) & ",'NPWStatus','Declined',GetDate(),'1')"
            ExSQL(Connection, sSQL)

            sSQL = "INSERT INTO [Lists]([UID],[GroupName],[ItemValue],[Created_Date],[Created_By])" & _
                   "VALUES" & _
                   " (" & DataAccess.dbS(DataAccess.uniqueKey()) & ",'NPWStatus','Declined by Client',GetDate(),'1')"
            ExSQL(Connection, sSQL)

            sSQL = "INSERT INTO [Lists]([UID],[GroupName],[ItemValue],[Created_Date],[Created_By])" & _
                   "VALUES" & _
                   " (" & DataAccess.dbS(DataAccess.uniqueKey()) & ",'NPWStatus','Declined by Lender',GetDate(),'1')"
            ExSQL(Connection, sSQL)

            sSQL = "INSERT INTO [Lists]([UID],[GroupName],[ItemValue],[Created_Date],[Created_By])" & _
                   "VALUES" & _
                   " (" & DataAccess.dbS(DataAccess.uniqueKey()) & ",'NPWStatus','Uncontactable',GetDate(),'1')"
            ExSQL(Connection, sSQL)

            sSQL = "INSERT INTO [Lists]([UID],[GroupName],[ItemValue],[Created_Date],[Created_By])" & _
                   "VALUES" & _
                   " (" & DataAccess.dbS(DataAccess.uniqueKey()) & ",'NPWStatus','No Immediate Need',GetDate(),'1')"
            ExSQL(Connection, sSQL)

            sSQL = "INSERT INTO [Lists]([UID],[GroupName],[ItemValue],[Created_Date],[Created_By])" & _
                   "VALUES" & _
                   " (" & DataAccess.dbS(DataAccess.uniqueKey()) & ",'NPWStatus','Research Only',GetDate(),'1')"
            ExSQL(Connection, sSQL)

            ExSQL(Connection, AddColumSQL("ClientProducts", "ReasonForClosing", SqlDbType.VarChar, True, 255))


            ' View 3 is dropped by one resource script and recreated from CommissionsViews3, the
            ' same resource Upgrade315 ran. Commission_View1 is dropped inline and recreated from
            ' its own resource.
            ExSQL(Connection, My.Resources.up340_DropCommission_View3)
            ExSQL(Connection, My.Resources.CommissionsViews3)

            ExSQL(Connection, "DROP VIEW [Commission_View1]")
            ExSQL(Connection, My.Resources.Commission_View1)


        ElseIf mode = DataBase.Access Then
            'Not supported solution in access

            sSQL = "Insert Into SetupValues (UID,FieldName,FieldValue,Last_modified_date,Last_Modified_By,Created_Date,Created_by) Values " & _
                   "(" & DataAccess.dbS(DataAccess.uniqueKey()) & ",'AllowSnapshotEditing','True',Now(),'1',Now(),'1')"
            ExSQL(Connection, sSQL)

            sSQL = "Insert Into SetupValues (UID,FieldName,FieldValue,Last_modified_date,Last_Modified_By,Created_Date,Created_by) Values " & _
                   "(" & DataAccess.dbS(DataAccess.uniqueKey()) & ",'AllowCopySale','True',Now(),'1',Now(),'1')"
            ExSQL(Connection, sSQL)

            sSQL = "Insert Into SetupValues (UID,FieldName,FieldValue,Last_modified_date,Last_Modified_By,Created_Date,Created_by) Values " & _
                   "(" & DataAccess.dbS(DataAccess.uniqueKey()) & ",'AllowReOpenSale','True',Now(),'1',Now(),'1')"
            ExSQL(Connection, sSQL)

            sSQL = "INSERT INTO [Lists]([UID],[GroupName],[ItemValue],[Created_Date],[Created_By])" & _
                   "VALUES" & _
                   " (" & DataAccess.dbS(DataAccess.uniqueKey()) & ",'NPWStatus','Not proceeded with',Now(),'1')"
            ExSQL(Connection, sSQL)

            sSQL = "INSERT INTO [Lists]([UID],[GroupName],[ItemValue],[Created_Date],[Created_By])" & _
                   "VALUES" & _
                   " (" & DataAccess.dbS(DataAccess.uniqueKey()) & ",'NPWStatus','Declined',Now(),'1')"
            ExSQL(Connection, sSQL)

            sSQL = "INSERT INTO [Lists]([UID],[GroupName],[ItemValue],[Created_Date],[Created_By])" & _
                   "VALUES" & _
                   " (" & DataAccess.dbS(DataAccess.uniqueKey()) & ",'NPWStatus','Declined by Client',Now(),'1')"
            ExSQL(Connection, sSQL)

            sSQL = "INSERT INTO [Lists]([UID],[GroupName],[ItemValue],[Created_Date],[Created_By])" & _
                   "VALUES" & _
                   " (" & DataAccess.dbS(DataAccess.uniqueKey()) & ",'NPWStatus','Declined by Lender',Now(),'1')"
            ExSQL(Connection, sSQL)

            sSQL = "INSERT INTO [Lists]([UID],[GroupName],[ItemValue],[Created_Date],[Created_By])" & _
                   "VALUES" & _
                   " (" & DataAccess.dbS(DataAccess.uniqueKey()) & ",'NPWStatus','Uncontactable',Now(),'1')"
            ExSQL(Connection, sSQL)

            sSQL = "INSERT INTO [Lists]([UID],[GroupName],[ItemValue],[Created_Date],[Created_By])" & _
                   "VALUES" & _
                   " (" & DataAccess.dbS(DataAccess.uniqueKey()) & ",'NPWStatus','No Immediate Need',Now(),'1')"
            ExSQL(Connection, sSQL)

            sSQL = "INSERT INTO [Lists]([UID],[GroupName],[ItemValue],[Created_Date],[Created_By])" & _
                   "VALUES" & _
                   " (" & DataAccess.dbS(DataAccess.uniqueKey()) & ",'NPWStatus','Research Only',Now(),'1')"
            ExSQL(Connection, sSQL)

            ExSQL(Connection, AddColumAccess("ClientProducts", "ReasonForClosing", AccessDbType.TEXT, True, 255))

        End If

        Return True

    End Function

    ''' <summary>
    ''' Adds BranchCode to Lists, Users and Client, plus a StaffCase flag and a 30-character
    ''' Negotiator column on Client, with matching types on both databases.
    ''' </summary>
    Public Shared Function Upgrade341(ByVal Connection As OleDbConnection, ByVal mode As DataBase) As Boolean

        If mode = DataBase.SqlServer Then

            'Add new columns
            ExSQL(Connection, AddColumSQL("Lists", "BranchCode", SqlDbType.VarChar, True, 50))
            ExSQL(Connection, AddColumSQL("Users", "BranchCode", SqlDbType.VarChar, True, 50))
            ExSQL(Connection, AddColumSQL("Client", "BranchCode", SqlDbType.VarChar, True, 50))

            ExSQL(Connection, AddColumSQL("Client", "StaffCase", SqlDbType.Bit, True))
            ExSQL(Connection, AddColumSQL("Client", "Negotiator", SqlDbType.VarChar, True, 30))

        ElseIf mode = DataBase.Access Then
            'Add missing columns
            ExSQL(Connection, AddColumAccess("Lists", "BranchCode", AccessDbType.TEXT, True, 50))
            ExSQL(Connection, AddColumAccess("Users", "BranchCode", AccessDbType.TEXT, True, 50))
            ExSQL(Connection, AddColumAccess("Client", "BranchCode", AccessDbType.TEXT, True, 50))
            ExSQL(Connection, AddColumAccess("Client", "StaffCase", AccessDbType.LOGICAL, True))
            ExSQL(Connection, AddColumAccess("Client", "Negotiator", AccessDbType.TEXT, True, 30))
        End If

        Return True
    End Function

    ''' <summary>
    ''' Adds a 200-character EmailAddress to StatusActions and a CorporateProductCode to
    ''' ClientProducts, and drops Network_Payment and Network_Total from ClientProducts, with the
    ''' same steps on both databases.
    ''' </summary>
    Public Shared Function Upgrade342(ByVal Connection As OleDbConnection, ByVal mode As DataBase) As Boolean
        If mode = DataBase.SqlServer Then
            'Email address for status email to be sent
            ExSQL(Connection, AddColumSQL("StatusActions", "EmailAddress", SqlDbType.VarChar, True, 200))

            'Not required for send file
            ExSQL(Connection, "ALTER TABLE ClientProducts DROP COLUMN Network_Payment")
            ExSQL(Connection, "ALTER TABLE ClientProducts DROP COLUMN Network_Total")

            'corporate product code
            ExSQL(Connection, AddColumSQL("ClientProducts", "CorporateProductCode", SqlDbType.VarChar, True, 20))

        ElseIf mode = DataBase.Access Then
            'Add missing columns
            ExSQL(Connection, AddColumAccess("StatusActions", "EmailAddress", AccessDbType.TEXT, True, 200))

            ExSQL(Connection, "ALTER TABLE ClientProducts DROP COLUMN Network_Payment")
            ExSQL(Connection, "ALTER TABLE ClientProducts DROP COLUMN Network_Total")

            'corporate product code
            ExSQL(Connection, AddColumAccess("ClientProducts", "CorporateProductCode", AccessDbType.TEXT, True, 20))

        End If

        Return True
    End Function


    ''' <summary>
    ''' Runs two diary task grid resource scripts with no mode check, so Access receives the same
    ''' text as SQL Server. Both results are ignored.
    ''' </summary>
    Public Shared Function Upgrade345(ByVal Connection As OleDbConnection, ByVal mode As DataBase) As Boolean

        ' add custom columns to diary tasks page for second party including mobile tel number 25661
        ExSQL(Connection, My.Resources.DiaryTasksGridConfigUpdate)
        ExSQL(Connection, My.Resources.DiaryTasksUserGridConfigUpdate)

        Return True
    End Function

    ''' <summary>
    ''' Adds Commissions.Net_Amount and sets it to Due_Amount wherever it is null, so existing
    ''' commissions start with net equal to due. Access gets DOUBLE where SQL Server uses
    ''' NUMERIC(10,2).
    ''' </summary>
    Public Shared Function Upgrade346(ByVal Connection As OleDbConnection, ByVal mode As DataBase) As Boolean

        If mode = DataBase.SqlServer Then
            'Add net column to cover any rebates
            ExSQL(Connection, "ALTER TABLE Commissions ADD Net_Amount NUMERIC(10,2)")
            ExSQL(Connection, "UPDATE Commissions SET Net_Amount = Due_Amount WHERE Net_Amount is null")
        ElseIf mode = DataBase.Access Then
            'Add net column to cover any rebates
            ExSQL(Connection, "ALTER TABLE Commissions ADD COLUMN Net_Amount DOUBLE")
            ExSQL(Connection, "UPDATE Commissions SET Net_Amount = Due_Amount WHERE Net_Amount is null")
        End If

        Return True
    End Function

End Class
