' Schema upgrade steps named for versions 14, 17, 18 and 60, each issuing DDL through
' UpgradeHelpers.ExSQL in either SQL Server or Access syntax, chosen from the connection string.
' Every step reads its connection string from m_DBsetting, so that field must be set before any
' step runs. Each step first opens an exclusive connection and returns False with a message to the
' user when the open fails. In the Access branch that connection is closed before
' UpgradeHelpers.SetTextBox is called for the affected text columns. Two passes rewrite stored
' credentials: one hashes decrypted user passwords and reports failures as UpGradeException, the
' other RC2-encrypts login passwords and marks them with a leading tilde.
Imports System.Data.OleDb
Imports System.Convert
Imports System.Text
Imports System.Data
Imports ObvilorAS.BasicSecurity
Imports mbs = GalnoRix.Intergration

Partial Public Class UpgradesLegacy
    ''' <summary>
    ''' Source of the connection string for every method here; each schema step swaps its share mode
    ''' for exclusive, while Upgrade60's password pass uses it unchanged.
    ''' </summary>
    Public m_DBsetting As DataAccess.DBSetting

    Private Function Upgrade18() As Boolean

        ' Swapping Mode=Share Deny None for Mode=Share Exclusive makes Open fail while any other
        ' session has the database open; if the string lacks that exact text, Replace leaves it as
        ' it is and the connection opens in whatever mode it names.
        Dim myConnection As OleDbConnection = New OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
        Try
            myConnection.Open()
        Catch ex As Exception
            ' A failed open is taken to mean other users are connected: the error is shown, the
            ' user is asked to clear the system, and False tells the caller the step did not run.
            DataAccess.ShowError(ex, "")
            DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
            Return False
        End Try

        Try
        ' SQLOLEDB found in the connection string at a position greater than zero selects SQL
        ' Server syntax; otherwise the Jet/Access form with ADD COLUMN, TEXT(n), MEMO, DATE and
        ' Logical adds the same twelve columns.
        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE Client2 ADD PipelineCode VARCHAR(30)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ClientProducts ADD Commission_Retained FLOAT")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ClientProducts ADD Compliance_Actions_Complete smalldatetime")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ClientProducts ADD Compliance_Actions_Req TEXT")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ClientProducts ADD Compliance_AuditUID VARCHAR(50)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ClientProducts ADD NPWcode VARCHAR(20)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ClientProducts ADD Prev_EndDate smalldatetime")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE Users ADD Supervision_Types TEXT")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE Users ADD AdministratorRef VARCHAR(50)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE Users ADD Compliance_OfficerRef VARCHAR(50)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE StatusFlag ADD ConfirmMsg TEXT")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE StatusFlag ADD ValidateProduct BIT")
            myConnection.Close()
            ' Setting the variable to Nothing after closing lets the Finally block skip a second
            ' Close; if any ExSQL call throws before this point, the Finally block closes the
            ' connection that is still open.
            myConnection = Nothing

        Else
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE Client2 ADD COLUMN PipelineCode TEXT(30)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ClientProducts ADD COLUMN Commission_Retained FLOAT")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ClientProducts ADD COLUMN Compliance_Actions_Complete DATE")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ClientProducts ADD COLUMN Compliance_Actions_Req MEMO")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ClientProducts ADD COLUMN Compliance_AuditUID TEXT(50)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ClientProducts ADD COLUMN NPWcode TEXT(20)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ClientProducts ADD COLUMN Prev_EndDate DATE")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE Users ADD COLUMN Supervision_Types MEMO")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE Users ADD COLUMN AdministratorRef TEXT(50)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE Users ADD COLUMN Compliance_OfficerRef TEXT(50)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE StatusFlag ADD COLUMN ConfirmMsg MEMO")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE StatusFlag ADD COLUMN ValidateProduct Logical")
            myConnection.Close()
            myConnection = Nothing

            ' These calls run after the exclusive connection is closed, and they are made only for
            ' text and memo columns; the FLOAT, DATE and Logical columns are not passed.
            UpgradeHelpers.SetTextBox("Client2", "PipelineCode")
            UpgradeHelpers.SetTextBox("ClientProducts", "Compliance_Actions_Req")
            UpgradeHelpers.SetTextBox("ClientProducts", "Compliance_AuditUID")
            UpgradeHelpers.SetTextBox("Users", "Supervision_Types")
            UpgradeHelpers.SetTextBox("Users", "AdministratorRef")
            UpgradeHelpers.SetTextBox("Users", "Compliance_OfficerRef")
            UpgradeHelpers.SetTextBox("StatusFlag", "ConfirmMsg")
        End If
        Finally
            If myConnection IsNot Nothing Then myConnection.Close()
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Adds ProviderRef and Regulated text columns to ClientProducts, using the same exclusive open
    ''' and provider check as Upgrade18.
    ''' </summary>
    Private Function Upgrade17() As Boolean

        Dim myConnection As OleDbConnection = New OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
        Try
            myConnection.Open()
        Catch ex As Exception
            DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
            Return False
        End Try

        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ClientProducts ADD ProviderRef VARCHAR(50)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ClientProducts ADD Regulated VARCHAR(3)")
            myConnection.Close()
            myConnection = Nothing
        Else
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ClientProducts ADD COLUMN ProviderRef TEXT(50)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ClientProducts ADD COLUMN Regulated TEXT(3)")
            myConnection.Close()
            myConnection = Nothing
            UpgradeHelpers.SetTextBox("ClientProducts", "ProviderRef")
            UpgradeHelpers.SetTextBox("ClientProducts", "Regulated")
        End If
        Return True
    End Function

    ''' <summary>
    ''' Converts sixteen ffMortgage preference columns and four Client2 columns to three-character
    ''' text, changing the types in place with ALTER COLUMN rather than adding new columns.
    ''' </summary>
    Private Function Upgrade14() As Boolean

        Dim myConnection As OleDbConnection = New OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
        Try
            myConnection.Open()
        Catch ex As Exception
            DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
            Return False

        End Try

        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then

            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ffMortgage ALTER COLUMN Pref_UpperLimitOnCosts varchar(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ffMortgage ALTER COLUMN Pref_FixCosts varchar(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ffMortgage ALTER COLUMN Pref_Cashback varchar(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ffMortgage ALTER COLUMN Pref_No_ERC varchar(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ffMortgage ALTER COLUMN Pref_No_ERC_TieIn varchar(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ffMortgage ALTER COLUMN Pref_No_HLC varchar(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ffMortgage ALTER COLUMN Pref_Speed varchar(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ffMortgage ALTER COLUMN Pref_AddFees varchar(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ffMortgage ALTER COLUMN Pref_VaryPayment varchar(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ffMortgage ALTER COLUMN Pref_LinkSavings varchar(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ffMortgage ALTER COLUMN Pref_IncomeChange varchar(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ffMortgage ALTER COLUMN Pref_ExpendChange varchar(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ffMortgage ALTER COLUMN Pref_PayOff varchar(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ffMortgage ALTER COLUMN Pref_MoveHome varchar(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ffMortgage ALTER COLUMN Pref_ConcernedAboutRatesMovements varchar(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ffMortgage ALTER COLUMN Attitude_NoRepaymentMethod varchar(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE Client2 ALTER COLUMN Dependants_1 varchar(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE Client2 ALTER COLUMN Dependants_2 varchar(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE Client2 ALTER COLUMN ElectoralRoll_1 varchar(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE Client2 ALTER COLUMN ElectoralRoll_2 varchar(3)")
            myConnection.Close()
            myConnection = Nothing
        Else
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ffMortgage ALTER COLUMN Pref_UpperLimitOnCosts TEXT(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ffMortgage ALTER COLUMN Pref_FixCosts TEXT(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ffMortgage ALTER COLUMN Pref_Cashback TEXT(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ffMortgage ALTER COLUMN Pref_No_ERC TEXT(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ffMortgage ALTER COLUMN Pref_No_ERC_TieIn TEXT(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ffMortgage ALTER COLUMN Pref_No_HLC TEXT(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ffMortgage ALTER COLUMN Pref_Speed TEXT(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ffMortgage ALTER COLUMN Pref_AddFees TEXT(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ffMortgage ALTER COLUMN Pref_VaryPayment TEXT(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ffMortgage ALTER COLUMN Pref_LinkSavings TEXT(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ffMortgage ALTER COLUMN Pref_IncomeChange TEXT(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ffMortgage ALTER COLUMN Pref_ExpendChange TEXT(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ffMortgage ALTER COLUMN Pref_PayOff TEXT(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ffMortgage ALTER COLUMN Pref_MoveHome TEXT(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ffMortgage ALTER COLUMN Pref_ConcernedAboutRatesMovements TEXT(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE ffMortgage ALTER COLUMN Attitude_NoRepaymentMethod TEXT(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE Client2 ALTER COLUMN Dependants_1 TEXT(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE Client2 ALTER COLUMN Dependants_2 TEXT(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE Client2 ALTER COLUMN ElectoralRoll_1 TEXT(3)")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE Client2 ALTER COLUMN ElectoralRoll_2 TEXT(3)")
            myConnection.Close()
            myConnection = Nothing

            UpgradeHelpers.SetTextBox("ffMortgage", "Pref_UpperLimitOnCosts")
            UpgradeHelpers.SetTextBox("ffMortgage", "Pref_FixCosts")
            UpgradeHelpers.SetTextBox("ffMortgage", "Pref_Cashback")
            UpgradeHelpers.SetTextBox("ffMortgage", "Pref_No_ERC")
            UpgradeHelpers.SetTextBox("ffMortgage", "Pref_No_ERC_TieIn")
            UpgradeHelpers.SetTextBox("ffMortgage", "Pref_No_HLC")
            UpgradeHelpers.SetTextBox("ffMortgage", "Pref_Speed")
            UpgradeHelpers.SetTextBox("ffMortgage", "Pref_AddFees")
            UpgradeHelpers.SetTextBox("ffMortgage", "Pref_VaryPayment")
            UpgradeHelpers.SetTextBox("ffMortgage", "Pref_LinkSavings")
            UpgradeHelpers.SetTextBox("ffMortgage", "Pref_IncomeChange")
            UpgradeHelpers.SetTextBox("ffMortgage", "Pref_ExpendChange")
            UpgradeHelpers.SetTextBox("ffMortgage", "Pref_PayOff")
            UpgradeHelpers.SetTextBox("ffMortgage", "Pref_MoveHome")
            UpgradeHelpers.SetTextBox("ffMortgage", "Pref_ConcernedAboutRatesMovements")
            UpgradeHelpers.SetTextBox("ffMortgage", "Attitude_NoRepaymentMethod")
            UpgradeHelpers.SetTextBox("Client2", "Dependants_1")
            UpgradeHelpers.SetTextBox("Client2", "Dependants_2")
            UpgradeHelpers.SetTextBox("Client2", "ElectoralRoll_1")
            UpgradeHelpers.SetTextBox("Client2", "ElectoralRoll_2")
            ' The Access branch also passes Field1 to Field15 of Custom_Fields to SetTextBox,
            ' although this method issues no DDL against that table.
            UpgradeHelpers.SetTextBox("Custom_Fields", "Field1")
            UpgradeHelpers.SetTextBox("Custom_Fields", "Field2")
            UpgradeHelpers.SetTextBox("Custom_Fields", "Field3")
            UpgradeHelpers.SetTextBox("Custom_Fields", "Field4")
            UpgradeHelpers.SetTextBox("Custom_Fields", "Field5")
            UpgradeHelpers.SetTextBox("Custom_Fields", "Field6")
            UpgradeHelpers.SetTextBox("Custom_Fields", "Field7")
            UpgradeHelpers.SetTextBox("Custom_Fields", "Field8")
            UpgradeHelpers.SetTextBox("Custom_Fields", "Field9")
            UpgradeHelpers.SetTextBox("Custom_Fields", "Field10")
            UpgradeHelpers.SetTextBox("Custom_Fields", "Field11")
            UpgradeHelpers.SetTextBox("Custom_Fields", "Field12")
            UpgradeHelpers.SetTextBox("Custom_Fields", "Field13")
            UpgradeHelpers.SetTextBox("Custom_Fields", "Field14")
            UpgradeHelpers.SetTextBox("Custom_Fields", "Field15")

        End If

        Return True
    End Function

    ''' <summary>
    ''' Replaces each user's EYP_Password with PassWord.GetHash of its EYPdec-decrypted value,
    ''' reading and writing the whole Users table through one data adapter over an exclusive
    ''' connection.
    ''' </summary>
    Private Sub UpgradePasswordsToHash()
        'Versions Prior to 2.2 Used EYP encryption for the password
        Using myConnection As OleDbConnection = New OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
            Try
                myConnection.Open()
                Dim oldUsersData As UserData = New UserData
                Dim usefAdapterUserLogins As OleDbDataAdapter = New OleDbDataAdapter()
                ' The command builder below derives its UPDATE from this SELECT *, which requires
                ' the users result to include a primary key or unique column.
                usefAdapterUserLogins.SelectCommand = New OleDbCommand("select * from [users]", myConnection)
                usefAdapterUserLogins.Fill(oldUsersData, "Users")
                'need check if we applied this patch already by looking for ~ at the start of the password
                'just incase we run the patch twice
                Dim sql As New System.Text.StringBuilder
                ' DataColumn expressions count SUBSTRING from 1, so this filter matches rows whose
                ' password begins with a tilde, for example '~abc' but not 'a~bc'.
                sql.Append("SUBSTRING(EYP_Password,1,1) ='").Append("~").Append("'")
                Dim maleedPasswords As Integer = oldUsersData.Users.Select(sql.ToString()).Length
                ' When every row is marked, the pass is taken as already done and nothing is
                ' changed; for example, 5 of 5 marked returns here. With an empty Users table both
                ' counts are 0, so that case returns as well.
                If (maleedPasswords = oldUsersData.Users.Count) Then
                    Return
                End If
                ' Any nonzero count converts to True, so a mix such as 2 of 5 marked throws;
                ' because this is inside the Try, the Catch below rewraps it, and the caller sees
                ' 'Error Doing Hash Upgrade' with this message as the inner exception.
                If (maleedPasswords) Then
                    'assume something went wrong throw error
                    Throw New UpGradeException(String.Format("Hash upgrade error {0} out {1} passwords contained special char : (", maleedPasswords, oldUsersData.Users.Count))
                End If

                Dim sdata As New SystemData
                For Each oldRow As UserData.UsersRow In oldUsersData.Users
                    ' Rows are rewritten in memory only; nothing reaches the database until Update
                    ' runs below.
                    oldRow.EYP_Password = PassWord.GetHash(sdata.EYPdec(oldRow.EYP_Password))
                Next

                'update db with hashes
                Dim usefcommandBuild As OleDbCommandBuilder = New OleDbCommandBuilder(usefAdapterUserLogins)
                ' The builder must exist before Update so the adapter has generated commands for
                ' the modified rows; only rows changed in the loop are sent.
                usefAdapterUserLogins.Update(oldUsersData, "Users")
                myConnection.Close()
                usefAdapterUserLogins = Nothing
                usefcommandBuild = Nothing
                oldUsersData = Nothing
            Catch ex As Exception
                Throw New UpGradeException("Error Doing Hash Upgrade : (", ex)
            Finally
                ' This Close also runs on the early Return above, and Using disposes the
                ' connection afterwards.
                myConnection.Close()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Renames a column by adding NewColumbName as nullable text(50), copying every row's value
    ''' across, then dropping the old column, all through the caller's open connection.
    ''' </summary>
    Private Sub RenameColumbInAccessSQL(ByVal myConnection As OleDbConnection, ByVal Tablename As String, ByVal ColumbName As String, ByVal NewColumbName As String)

        UpgradeHelpers.ExSQL(myConnection, String.Format("ALTER TABLE {0} ADD {1} text(50) NULL", Tablename, NewColumbName))

        Try
            ' Jet reports an unknown column name in this UPDATE as a missing parameter; that
            ' message ends the method early, leaving the new column in place and the old one
            ' undropped, while any other failure is rethrown.
            UpgradeHelpers.ExSQL(myConnection, String.Format("UPDATE {0} SET {0}.{2} = {0}.{1}", Tablename, ColumbName, NewColumbName))
        Catch ex As Exception
            If ex.Message.Contains("No value given for one or more required parameters.") Then
                Return
            End If
            Throw ex

        End Try

        ' The drop runs only after the copy has succeeded, so the old values remain if the UPDATE
        ' fails.
        UpgradeHelpers.ExSQL(myConnection, String.Format("ALTER TABLE {0} DROP COLUMN {1}", Tablename, ColumbName))

    End Sub

    ''' <summary>
    ''' Adds income and expenditure monitoring tables with three default types and widens
    ''' Users.Company_Name to 100 characters, then in a second pass encrypts any plain login
    ''' passwords.
    ''' </summary>
    Private Function Upgrade60() As Boolean

        Dim myConnection As OleDbConnection = New OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
        Dim upgradeResult As String = ""
        Try
            myConnection.Open()
        Catch ex As Exception
            DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
            Return False
        End Try

        Try
        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then
            ' In the SQL Server branch the table definitions come from the
            ' IncomeExpenditureMonitoringTables resource, run as a single ExSQL call.
            UpgradeHelpers.ExSQL(myConnection, My.Resources.IncomeExpenditureMonitoringTables)
            ' The three default types share ThresholdPercentage 10, and only TypeID 3 sets
            ' BelowThresholdIndicator. Each insert reads DataAccess.uniqueKey separately for its
            ' UID; in the Access definition below, TypeID plus UID forms the primary key.
            UpgradeHelpers.ExSQL(myConnection, "Insert Into IncomeExpenditureTypes (TypeID, Description, ThresholdPercentage, BelowThresholdIndicator,UID, Created_By, Created_Date, Last_Modified_By,Last_Modified_Date) Values (1, 'Total annual income', 10, 0, '" & DataAccess.uniqueKey & "', 'UpgradeCheck.Upgrade60', getdate(),NULL,getdate())")
            UpgradeHelpers.ExSQL(myConnection, "Insert Into IncomeExpenditureTypes (TypeID, Description, ThresholdPercentage, BelowThresholdIndicator,UID, Created_By, Created_Date, Last_Modified_By,Last_Modified_Date) Values (2, 'Monthly net take home pay', 10, 0, '" & DataAccess.uniqueKey & "', 'UpgradeCheck.Upgrade60', getdate(),NULL,getdate())")
            UpgradeHelpers.ExSQL(myConnection, "Insert Into IncomeExpenditureTypes (TypeID, Description, ThresholdPercentage, BelowThresholdIndicator,UID, Created_By, Created_Date, Last_Modified_By,Last_Modified_Date) Values (3, 'Total expenditure', 10, 1, '" & DataAccess.uniqueKey & "', 'UpgradeCheck.Upgrade60', getdate(),NULL,getdate())")
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE Users ALTER COLUMN Company_Name nvarchar(100)")
            myConnection.Close()
            myConnection = Nothing
        Else
            'All Tables
            UpgradeHelpers.ExSQL(myConnection, "CREATE TABLE [IncomeExpenditureTypes] ( [TypeID] long NOT NULL, [Description] text(50) NOT NULL,  [ThresholdPercentage] double NOT NULL,  [BelowThresholdIndicator] logical NOT NULL,  [UID] text(30) NOT NULL,  [Created_By] text(50) NULL,  [Created_Date] date NULL,  [Last_Modified_By] text(50) NULL,  [Last_Modified_Date] date NULL,  CONSTRAINT  PK_IncomeExpenditureTypes  PRIMARY KEY (TypeID,UID))")
            ' ClientIncomeExpenditureMonitor keys each row on ClientRef, Client, TypeID and UID
            ' together, and stores TotalValue as a long integer.
            UpgradeHelpers.ExSQL(myConnection, "CREATE TABLE [ClientIncomeExpenditureMonitor] ( [ClientRef] text(50) NOT NULL, [Client] long NOT NULL, [TypeID] long NOT NULL, [TotalValue] long NOT NULL, [ReportValue] logical NOT NULL, [UID] text(30) NOT NULL, [Created_By] text(50) NULL, [Created_Date] date NULL, [Last_Modified_By] text(50) NULL, [Last_Modified_Date] date NULL, CONSTRAINT  PK_ClientIncomeExpenditureMonitor  PRIMARY KEY (ClientRef, Client, TypeID, UID))")

            'Default Values
            UpgradeHelpers.ExSQL(myConnection, "Insert Into IncomeExpenditureTypes (TypeID, Description, ThresholdPercentage, BelowThresholdIndicator,UID, Created_By, Created_Date, Last_Modified_By,Last_Modified_Date) Values (1, 'Total annual income', 10, False, '" & DataAccess.uniqueKey & "', 'UpgradeCheck.Upgrade60', now(),NULL,now())")
            ' The Access inserts use now() and False/True where the SQL Server inserts use
            ' getdate() and 0/1; the rows are otherwise the same.
            UpgradeHelpers.ExSQL(myConnection, "Insert Into IncomeExpenditureTypes (TypeID, Description, ThresholdPercentage, BelowThresholdIndicator,UID, Created_By, Created_Date, Last_Modified_By,Last_Modified_Date) Values (2, 'Monthly net take home pay', 10, False, '" & DataAccess.uniqueKey & "', 'UpgradeCheck.Upgrade60', now(),NULL,now())")
            UpgradeHelpers.ExSQL(myConnection, "Insert Into IncomeExpenditureTypes (TypeID, Description, ThresholdPercentage, BelowThresholdIndicator,UID, Created_By, Created_Date, Last_Modified_By,Last_Modified_Date) Values (3, 'Total expenditure', 10, True, '" & DataAccess.uniqueKey & "', 'UpgradeCheck.Upgrade60', now(),NULL,now())")

            'Change Company_Name
            UpgradeHelpers.ExSQL(myConnection, "ALTER TABLE Users ALTER COLUMN Company_Name TEXT(100)")

            myConnection.Close()
            myConnection = Nothing

            ' After the connection closes, seven SystemAudit columns go through SetTextBox,
            ' although this method does not alter that table itself.
            UpgradeHelpers.SetTextBox("SystemAudit", "Field")
            UpgradeHelpers.SetTextBox("SystemAudit", "OriginalValue")
            UpgradeHelpers.SetTextBox("SystemAudit", "NewValue")
            UpgradeHelpers.SetTextBox("SystemAudit", "RecordState")
            UpgradeHelpers.SetTextBox("SystemAudit", "BatchId")
            UpgradeHelpers.SetTextBox("SystemAudit", "Amending_User")
            UpgradeHelpers.SetTextBox("SystemAudit", "Amended_User")
        End If
        Finally
            If myConnection IsNot Nothing Then myConnection.Close()
        End Try


        ' The password pass opens a second connection on the unmodified connection string, so it
        ' does not use the exclusive share mode of the schema step above.
        Dim myConnection2 As New OleDbConnection(m_DBsetting.ConnectString)
        Try
            myConnection2.Open()
            Dim myCommand As New OleDbCommand("SELECT UserRef, LoginPassWord FROM UserLogins", myConnection2)
            Dim myReader As OleDbDataReader = myCommand.ExecuteReader()
            Dim updates As New System.Collections.Generic.List(Of OleDbCommand)
            While myReader.Read()
                If myReader("LoginPassWord") IsNot DBNull.Value Then
                    Dim password As String = CType(myReader("LoginPassWord"), String)
                    ' IndexOf returns 0 only for a leading tilde, so 'abc' and 'a~b' are encrypted
                    ' while '~xyz' is skipped; the added '~' prefix marks encrypted values, so a
                    ' rerun leaves them alone.
                    If password.IndexOf("~") <> 0 Then
                        Dim newPassword As String = "~" & EncryptionRC2.StringEncrypt(password)
                        ' The update is queued and runs on the same connection once the reader is closed.
                        ' Each row is keyed by its UserRef.
                        Dim updateCommand As New OleDbCommand("UPDATE UserLogins SET LoginPassWord = ? WHERE (UserRef = ?)", myConnection2)
                        ' OleDb binds ? placeholders by position, not by name, so the password
                        ' parameter must be added before UserRef to match the SQL.
                        updateCommand.Parameters.AddWithValue("@LoginPassWord", newPassword)
                        updateCommand.Parameters.AddWithValue("@UserRef", myReader("UserRef"))
                        updates.Add(updateCommand)
                    End If

                End If
            End While

            If myReader.IsClosed = False Then
                myReader.Close()
            End If
            ' The updates run one at a time without a transaction; if one fails, the error is
            ' shown and False is returned, while rows already updated keep their new values.
            For Each updateCommand As OleDbCommand In updates
                updateCommand.ExecuteNonQuery()
            Next

        Catch ex As Exception
            DataAccess.ShowError(ex, "")
            Return False
        Finally
            myConnection2.Close()
        End Try
        Return True
    End Function
End Class

''' <summary>
''' Exception used by UpgradePasswordsToHash to report upgrade failures, carrying either a message
''' alone or a message with the underlying exception as InnerException.
''' </summary>
<Serializable()> _
Public Class UpGradeException
    Inherits System.Exception

    Public Sub New(ByVal Message As String)
        MyBase.New(Message)
    End Sub

    Public Sub New(ByVal Message As String, ByVal InnerException As System.Exception)
        MyBase.New(Message, InnerException)
    End Sub

End Class
