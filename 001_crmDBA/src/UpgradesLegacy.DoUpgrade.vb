Option Strict Off
Option Explicit On 

Imports System.Data.oleDb

Partial Public Class UpgradesLegacy
    
    ''' <summary>
    ''' Brings the schema up from whatever version DBversion holds, one numbered step at a time.
    ''' Each step runs only while DBversion is below its target, and DBversion is raised to that
    ''' target when the step finishes. DBversion is ByRef, so the caller can read how far the
    ''' upgrade got, including when this returns False part way. Steps must stay in ascending order
    ''' because later steps add columns to tables that earlier steps create.
    ''' </summary>
    Public Function DoUpgrade(ByRef DBversion As Long) As Boolean

        ' Any version below 3, including 0, gets these step 3 statements. There is no separate
        ' path for older schemas.
        If DBversion < 3 Then
            ' Exclusive access relies on the connect string containing exactly "Mode=Share Deny
            ' None". String.Replace is case-sensitive and changes nothing when that text is
            ' absent, so any other spelling opens the connection with the string's own mode. Each
            ' step opens its own connection this way, so exclusivity is requested again for every
            ' step.
            Dim m_JetConnection As New System.Data.OleDb.OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
            ' Only Open sits inside this Try. The ExSQL calls, Close and SetTextBox below are
            ' outside it, and DoUpgrade has no other handler. An exception from any of them
            ' therefore leaves DoUpgrade and reaches its caller directly. The user sees no message
            ' from here, and the caller gets no False return to test.
            Try
                ' Open is where the rewritten Mode first takes effect. For Jet, an exclusive open
                ' is refused while another connection has the database file open. That refusal is
                ' what normally routes control into the Catch below, and it is why every other
                ' user must be out before any step can run.
                m_JetConnection.Open()
            Catch ex As Exception
                ' Any exception from Open ends up here, not only a sharing conflict, and every
                ' cause produces the same "all users out" message.
                DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
                ' The function stops here with DBversion still at the last version fully reached.
                ' Steps already done in this call are not repeated or undone.
                DoUpgrade = False
                ' Exit Function hands back whatever was last assigned to the function name, which
                ' is False here. The steps from 14 on use Return False instead, and both forms
                ' give the caller the same result.
                Exit Function
            End Try
            ' This is the only test that picks between the SQL Server and Jet statements. A
            ' connect string without "SQLOLEDB", in that exact case, falls through to the Jet
            ' branch. Both branches must produce the same columns, or the two backends drift
            ' apart.
            If (m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0) Then
                ' SQL Server real is a 4-byte float, while the Jet branch uses an 8-byte DOUBLE.
                ' The same amount can therefore round differently depending on the backend.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ClientProducts ADD HighRisk bit")
                ' If an earlier attempt at this step was cut short, DBversion is still below 3.
                ' The next call then runs the whole step again from its first statement and issues
                ' ADD for columns that may already exist. What happens to those statements depends
                ' on how ExSQL handles the error.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ClientProducts ADD CommissionAmount real")
                ' A worked value for real: 12345678.9 lies between 2^23 and 2^24, where a 4-byte
                ' float can only step by whole units. It is therefore stored as 12345679 on SQL
                ' Server, while the DOUBLE column on the Jet branch keeps the .9.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ClientProducts ADD SalesValue real")
                ' smalldatetime stores only to the minute and covers a narrower year range than
                ' Jet DATE. Values that fit in an Access database may not fit after moving to SQL
                ' Server.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ClientProducts ADD EndDate smalldatetime ")
                ' SQL Server bit holds 1 for true, while Jet Logical (Yes/No) stores true as -1.
                ' Code that compares these columns with a number sees different values on each
                ' backend.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE MortgageDetails ADD Cashback bit")
                ' EmployerName_1 and EmployerName_2 are a matched pair added together. On Jet both
                ' become TEXT(50), so a 50-character limit holds for these two columns on both
                ' backends. The two are also the only columns of this step passed to SetTextBox.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client ADD EmployerName_1 NVARCHAR(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client ADD EmployerName_2 NVARCHAR(50)")

                ' No SetTextBox calls follow on this branch; they are made only for Jet.
                m_JetConnection.Close()
                ' The connection variable is declared with Dim inside this If block. Every step
                ' therefore has its own m_JetConnection under this same name, and none of them can
                ' be seen outside its block. Setting it to Nothing only drops this block's
                ' reference after Close has released the database.
                m_JetConnection = Nothing
            Else 'Jet
                ' Jet needs the ADD COLUMN form and its own type names. Each line mirrors the SQL
                ' Server statement at the same position above.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ClientProducts ADD COLUMN HighRisk Logical")
                ' Jet DOUBLE keeps about fifteen significant digits, so an amount such as
                ' 12345678.9 survives intact here. That is the value SQL Server real rounds to
                ' 12345679.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ClientProducts ADD COLUMN CommissionAmount DOUBLE")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ClientProducts ADD COLUMN SalesValue DOUBLE")
                ' Jet DATE is a full date-and-time type that keeps seconds. The smalldatetime
                ' column on the other branch rounds to the minute, so a time of 10:15:40 reads
                ' back with different seconds depending on the backend.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ClientProducts ADD COLUMN EndDate DATE")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE MortgageDetails ADD COLUMN Cashback Logical")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client ADD COLUMN EmployerName_1 TEXT(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client ADD COLUMN EmployerName_2 TEXT(50)")

                ' The connection is closed before the branch ends because the next step opens a
                ' fresh connection and asks for exclusive access again. On Jet, that request is
                ' refused while any other connection to the file remains open, so leaving this one
                ' open would block the steps that follow.
                m_JetConnection.Close()
                m_JetConnection = Nothing
                ' These calls come only after Close and are not given the connection. Keep them
                ' after the Close if the order of this block changes.
                UpgradeHelpers.SetTextBox("Client", "EmployerName_1")
                ' In this step SetTextBox is given only the two text columns. The yes/no, number
                ' and date columns added above are never passed to it. Each call names a table and
                ' a column as plain strings, so renaming a column in the ALTER statements means
                ' renaming it in these calls as well.
                UpgradeHelpers.SetTextBox("Client", "EmployerName_2")
            End If

            ' DBversion is raised only after every statement in the step has been issued. Nothing
            ' here checks an outcome from ExSQL, so only an exception stops a step before this
            ' line. A step cut short by an exception leaves DBversion at the previous version.
            DBversion = 3
        End If

        ' Each step tests DBversion on its own, so one call can run many steps in a row. Worked
        ' example: a caller passing 2 runs step 3, DBversion becomes 3, this test then passes and
        ' step 4 runs. A caller passing 7 skips every block down to the test for 8.
        If DBversion < 4 Then
            ' Same open-and-fail pattern as step 3. A failure here leaves DBversion at 3.
            Dim m_JetConnection As New System.Data.OleDb.OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
            Try
                m_JetConnection.Open()
            Catch ex As Exception
                DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
                DoUpgrade = False
                Exit Function
            End Try
            ' LastIndexOf gives -1 when the text is absent, so the test fails and the Jet
            ' statements run. The test reads ConnectString itself, not the rewritten string used
            ' to open the connection. The Replace does not touch the provider text either way.
            If (m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0) Then
                ' Existing DBInfo rows get NULL in LastSync. Like every column added in this
                ' method, it has no default and no NOT NULL.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE DBInfo ADD LastSync smalldatetime ")
                m_JetConnection.Close()
                m_JetConnection = Nothing
            Else 'Jet
                ' LastSync is the only column added in step 4 on either backend. Neither branch
                ' makes a SetTextBox call in this step.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE DBInfo ADD COLUMN LastSync DATE")
                m_JetConnection.Close()
                m_JetConnection = Nothing
            End If

            ' DBversion is raised to 4 even though only one statement ran, because the version
            ' counts steps, not statements. A step with a single ALTER and a step with forty both
            ' move the number by exactly one.
            DBversion = 4
        End If

        If DBversion < 5 Then
            Dim m_JetConnection As New System.Data.OleDb.OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
            Try
                m_JetConnection.Open()
            Catch ex As Exception
                DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
                DoUpgrade = False
                Exit Function
            End Try
            If (m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0) Then
                ' The key columns are declared NOT NULL at creation because SQL Server refuses ADD
                ' PRIMARY KEY on nullable columns.
                UpgradeHelpers.ExSQL(m_JetConnection, "CREATE TABLE AdvisorTC (UserRef NVARCHAR(50) NOT NULL,UID NVARCHAR(50) NOT NULL)")
                ' AdvisorTC is created with only its two key columns, and the remaining columns
                ' are added one ALTER at a time. The table's final column order therefore follows
                ' the order of these statements, and the Jet branch issues them in the same order.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorTC ADD Last_Modified_Date smalldatetime")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorTC ADD Created_Date smalldatetime")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorTC ADD Event_Date smalldatetime")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorTC ADD Created_By NVARCHAR(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorTC ADD Last_Modified_By NVARCHAR(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorTC ADD Event_Type NVARCHAR(50)")
                ' NTEXT is SQL Server's Unicode long-text type. It pairs with the Jet MEMO used
                ' for Notes at the same position in the other branch, so long notes fit on both
                ' backends.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorTC ADD Notes NTEXT")
                ' The key is added only after all columns exist. Together (UserRef, UID) must be
                ' unique, so one UID may appear under several UserRefs.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorTC ADD PRIMARY KEY (UserRef,UID)")

                ' Users gains these columns with NULL in every existing row.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Users ADD LastAudit smalldatetime")
                ' Advisor_Level and Activities are text columns. LastAudit_Result and
                ' SupervisorRiskWeight, added next, hold whole numbers only.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Users ADD Advisor_Level NVARCHAR(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Users ADD Activities NTEXT")
                ' SQL Server int and Jet LONG are both 32-bit signed integers. These two columns
                ' share the range -2147483648 to 2147483647 on both backends, so a value that fits
                ' one fits the other.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Users ADD LastAudit_Result int")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Users ADD SupervisorRiskWeight int")

                ' BenefitEndDate has the same smalldatetime versus DATE range difference as
                ' EndDate from step 3.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ClientProducts ADD BenefitEndDate smalldatetime")

                m_JetConnection.Close()
                m_JetConnection = Nothing
            Else 'Jet
                ' On Jet the key columns start out nullable. The PRIMARY index created below is
                ' what makes them required and unique.
                UpgradeHelpers.ExSQL(m_JetConnection, "CREATE TABLE AdvisorTC (UserRef Text(50),UID Text(50))")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorTC ADD COLUMN Last_Modified_Date DATE")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorTC ADD COLUMN Created_Date DATE")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorTC ADD COLUMN Event_Date DATE")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorTC ADD COLUMN Created_By Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorTC ADD COLUMN Last_Modified_By Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorTC ADD COLUMN Event_Type Text(50)")
                ' MEMO is the Jet long-text type that pairs with NTEXT on SQL Server. This Notes
                ' column is one of the three passed to SetTextBox at the end of this branch.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorTC ADD COLUMN Notes MEMO")
                ' WITH PRIMARY makes this index the table's primary key, the Jet counterpart of
                ' ADD PRIMARY KEY on SQL Server.
                UpgradeHelpers.ExSQL(m_JetConnection, "CREATE INDEX PriIndex ON AdvisorTC (UserRef,UID) WITH PRIMARY;")

                ' The Users and ClientProducts columns are added on the same exclusive connection
                ' as AdvisorTC. The whole of step 5, three tables in all, runs under one open and
                ' one close.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Users ADD COLUMN LastAudit DATE")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Users ADD COLUMN Advisor_Level TEXT(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Users ADD COLUMN Activities MEMO")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Users ADD COLUMN LastAudit_Result LONG")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Users ADD COLUMN SupervisorRiskWeight LONG")

                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ClientProducts ADD COLUMN BenefitEndDate DATE")

                m_JetConnection.Close()
                m_JetConnection = Nothing
                ' Three columns are passed in this step: Users.Advisor_Level, Users.Activities and
                ' AdvisorTC.Notes. The other AdvisorTC text columns, such as Created_By,
                ' Last_Modified_By and Event_Type, are not passed.
                UpgradeHelpers.SetTextBox("Users", "Advisor_Level")
                UpgradeHelpers.SetTextBox("Users", "Activities")
                UpgradeHelpers.SetTextBox("AdvisorTC", "Notes")
            End If

            ' On Jet the SetTextBox calls sit between Close and this assignment, so they count as
            ' part of step 5. DBversion reaches 5 only after all three have returned.
            DBversion = 5
        End If

        If DBversion < 6 Then
            Dim m_JetConnection As New System.Data.OleDb.OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
            Try
                m_JetConnection.Open()
            Catch ex As Exception
                DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
                DoUpgrade = False
                Exit Function
            End Try
            If (m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0) Then
                ' AdvisorAudit uses the same (UserRef, UID) composite key as AdvisorTC.
                UpgradeHelpers.ExSQL(m_JetConnection, "CREATE TABLE AdvisorAudit (UserRef NVARCHAR(50) NOT NULL,UID NVARCHAR(50) NOT NULL)")
                ' Like AdvisorTC, AdvisorAudit gets the four columns Last_Modified_Date,
                ' Last_Modified_By, Created_Date and Created_By. Every table this method creates
                ' has the same four, always added right after CREATE TABLE.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorAudit ADD Last_Modified_Date smalldatetime")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorAudit ADD Last_Modified_By NVARCHAR(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorAudit ADD Created_Date smalldatetime")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorAudit ADD Created_By NVARCHAR(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorAudit ADD Status NVARCHAR(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorAudit ADD Supervisor NVARCHAR(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorAudit ADD Auditor NVARCHAR(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorAudit ADD Findings NTEXT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorAudit ADD ActionPoints NTEXT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorAudit ADD Development NTEXT")
                ' Score is a whole number on both backends.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorAudit ADD Score INT")
                ' The key is added only after all eleven added AdvisorAudit columns are in place.
                ' Between CREATE TABLE and this line the table exists without any key.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorAudit ADD PRIMARY KEY (UserRef,UID)")

                ' Only UID is the key here. FieldName is required but not unique, so the same
                ' FieldName may appear in many rows.
                UpgradeHelpers.ExSQL(m_JetConnection, "CREATE TABLE SetupValues (UID NVARCHAR(50) NOT NULL,FieldName NVARCHAR(50) NOT NULL,FieldValue NVARCHAR(50))")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE SetupValues ADD Last_Modified_Date smalldatetime")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE SetupValues ADD Last_Modified_By NVARCHAR(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE SetupValues ADD Created_Date smalldatetime")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE SetupValues ADD Created_By NVARCHAR(50)")
                ' With UID as the only key column, no two SetupValues rows can share a UID.
                ' FieldName and FieldValue may repeat across any number of rows.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE SetupValues ADD PRIMARY KEY (UID)")

                m_JetConnection.Close()
                m_JetConnection = Nothing
            Else 'Jet
                ' On Jet, AdvisorAudit starts with nullable UserRef and UID. The PRIMARY index
                ' issued after its last column is what makes the pair required and unique, just as
                ' for AdvisorTC in step 5.
                UpgradeHelpers.ExSQL(m_JetConnection, "CREATE TABLE AdvisorAudit (UserRef Text(50),UID Text(50))")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorAudit ADD COLUMN Last_Modified_Date DATE")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorAudit ADD COLUMN Last_Modified_By Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorAudit ADD COLUMN Created_Date DATE")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorAudit ADD COLUMN Created_By Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorAudit ADD COLUMN Status Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorAudit ADD COLUMN Supervisor Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorAudit ADD COLUMN Auditor Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorAudit ADD COLUMN Findings MEMO")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorAudit ADD COLUMN ActionPoints MEMO")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorAudit ADD COLUMN Development MEMO")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE AdvisorAudit ADD COLUMN Score LONG")
                ' The index name PriIndex is reused on AdvisorTC, AdvisorAudit and every later Jet
                ' table in this method. Jet scopes index names to their table, so the repeated
                ' name does not clash.
                UpgradeHelpers.ExSQL(m_JetConnection, "CREATE INDEX PriIndex ON AdvisorAudit (UserRef,UID) WITH PRIMARY;")

                ' FieldValue is Text(50) here and NVARCHAR(50) on SQL Server. Both backends
                ' therefore limit a stored setting value to 50 characters.
                UpgradeHelpers.ExSQL(m_JetConnection, "CREATE TABLE SetupValues (UID Text(50),FieldName Text(50),FieldValue Text(50))")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE SetupValues ADD COLUMN Last_Modified_Date DATE")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE SetupValues ADD COLUMN Last_Modified_By Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE SetupValues ADD COLUMN Created_Date DATE")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE SetupValues ADD COLUMN Created_By Text(50)")
                ' On Jet, FieldName can be null, unlike the NOT NULL FieldName on SQL Server.
                UpgradeHelpers.ExSQL(m_JetConnection, "CREATE INDEX PriIndex ON SetupValues (UID) WITH PRIMARY;")

                m_JetConnection.Close()
                m_JetConnection = Nothing

                ' Seven columns are passed in this step: six from AdvisorAudit and FieldValue from
                ' SetupValues. FieldName, Score, UID and the four audit columns of either table
                ' are not passed.
                UpgradeHelpers.SetTextBox("AdvisorAudit", "Status")
                UpgradeHelpers.SetTextBox("AdvisorAudit", "Supervisor")
                UpgradeHelpers.SetTextBox("AdvisorAudit", "Auditor")
                UpgradeHelpers.SetTextBox("AdvisorAudit", "Findings")
                UpgradeHelpers.SetTextBox("AdvisorAudit", "ActionPoints")
                UpgradeHelpers.SetTextBox("AdvisorAudit", "Development")
                UpgradeHelpers.SetTextBox("SetupValues", "FieldValue")
            End If

            ' Every inline step follows one shape: open with the exclusive mode, run one branch,
            ' close, then raise DBversion. An inline step written the same way would need all four
            ' parts, in that order.
            DBversion = 6
        End If

        If DBversion < 7 Then
            Dim m_JetConnection As New System.Data.OleDb.OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
            Try
                m_JetConnection.Open()
            Catch ex As Exception
                DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
                DoUpgrade = False
                Exit Function
            End Try
            If (m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0) Then
                ' From this step on, SQL Server text columns are VARCHAR and long text is TEXT,
                ' which are non-Unicode. Earlier steps used NVARCHAR and NTEXT.
                UpgradeHelpers.ExSQL(m_JetConnection, "CREATE TABLE Client2 (ClientRef VARCHAR(50) NOT NULL,UID VARCHAR(50) NOT NULL)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD Last_Modified_Date smalldatetime")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD Last_Modified_By VARCHAR(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD Created_Date smalldatetime")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD Created_By VARCHAR(50)")
                ' AccountantRef is the only Client2 column added in this step apart from the four
                ' audit columns. It is also the one Client2 column the Jet branch passes to
                ' SetTextBox here.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD AccountantRef VARCHAR(50)")
                ' Client2 is keyed on ClientRef alone, so each client can have only one Client2
                ' row. UID is required but has no uniqueness rule.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD PRIMARY KEY (ClientRef)")

                ' FlagStatus is added to ClientProducts in the same step that creates Client2. It
                ' does not depend on Client2.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ClientProducts ADD FlagStatus VARCHAR(50)")

                m_JetConnection.Close()
                m_JetConnection = Nothing
            Else 'Jet
                ' The Jet table has the same columns as SQL Server. Later steps add more columns
                ' to Client2 on both backends.
                UpgradeHelpers.ExSQL(m_JetConnection, "CREATE TABLE Client2 (ClientRef Text(50),UID Text(50))")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN Last_Modified_Date DATE")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN Last_Modified_By Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN Created_Date DATE")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN Created_By Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN AccountantRef Text(50)")
                ' The Jet key matches SQL Server: ClientRef only, not UID.
                UpgradeHelpers.ExSQL(m_JetConnection, "CREATE INDEX PriIndex ON Client2 (ClientRef) WITH PRIMARY;")

                ' FlagStatus is Text(50) on Jet and VARCHAR(50) on SQL Server. The same
                ' 50-character limit applies on both backends.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ClientProducts ADD COLUMN FlagStatus Text(50)")

                m_JetConnection.Close()
                m_JetConnection = Nothing
                ' Only AccountantRef and FlagStatus are passed here. The Client2 audit text
                ' columns Created_By and Last_Modified_By, and the key columns ClientRef and UID,
                ' are not.
                UpgradeHelpers.SetTextBox("Client2", "AccountantRef")
                UpgradeHelpers.SetTextBox("ClientProducts", "FlagStatus")
            End If

            DBversion = 7
        End If

        If DBversion < 8 Then
            Dim m_JetConnection As New System.Data.OleDb.OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
            Try
                m_JetConnection.Open()
            Catch ex As Exception
                DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
                DoUpgrade = False
                Exit Function
            End Try
            If (m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0) Then
                ' StatusFlag is keyed on UID only, and every other column is optional.
                UpgradeHelpers.ExSQL(m_JetConnection, "CREATE TABLE StatusFlag (UID VARCHAR(50) NOT NULL)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE StatusFlag ADD Last_Modified_Date smalldatetime")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE StatusFlag ADD Last_Modified_By VARCHAR(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE StatusFlag ADD Created_Date smalldatetime")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE StatusFlag ADD Created_By VARCHAR(50)")
                ' OptionText, NotifyUserRef and DisplayColour are all 50-character text on both
                ' backends. Nothing here restricts what values they may hold.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE StatusFlag ADD OptionText VARCHAR(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE StatusFlag ADD NotifyUserRef VARCHAR(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE StatusFlag ADD DisplayColour VARCHAR(50)")
                ' UID is the key on both backends. SQL Server gets it through this constraint and
                ' Jet through the PRIMARY index in the other branch, so two StatusFlag rows can
                ' never share a UID.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE StatusFlag ADD PRIMARY KEY (UID)")

                m_JetConnection.Close()
                m_JetConnection = Nothing
            Else 'Jet
                UpgradeHelpers.ExSQL(m_JetConnection, "CREATE TABLE StatusFlag (UID Text(50))")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE StatusFlag ADD COLUMN Last_Modified_Date DATE")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE StatusFlag ADD COLUMN Last_Modified_By Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE StatusFlag ADD COLUMN Created_Date DATE")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE StatusFlag ADD COLUMN Created_By Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE StatusFlag ADD COLUMN OptionText Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE StatusFlag ADD COLUMN NotifyUserRef Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE StatusFlag ADD COLUMN DisplayColour Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "CREATE INDEX PriIndex ON StatusFlag (UID) WITH PRIMARY;")

                m_JetConnection.Close()
                m_JetConnection = Nothing
                ' The three non-audit text columns of StatusFlag are all passed here, in the order
                ' they were added. The UID key column is not passed.
                UpgradeHelpers.SetTextBox("StatusFlag", "OptionText")
                UpgradeHelpers.SetTextBox("StatusFlag", "NotifyUserRef")
                UpgradeHelpers.SetTextBox("StatusFlag", "DisplayColour")
            End If

            DBversion = 8
        End If

        If DBversion < 9 Then
            Dim m_JetConnection As New System.Data.OleDb.OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
            Try
                m_JetConnection.Open()
            Catch ex As Exception
                DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
                DoUpgrade = False
                Exit Function
            End Try
            If (m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0) Then
                ' This step needs the Notes table to exist already and Client2 from step 7. A
                ' database that skipped step 7 would fail here.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Notes ADD ShowBranchOnly VARCHAR(50)")
                ' Income columns are whole numbers on both backends (INT / Jet LONG). Pence or any
                ' other fraction cannot be stored in them.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD Income_Guaranteed INT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD Income_Regular INT")

                ' Step 9 changes two existing tables, Notes and Client2, and creates none. Both
                ' tables must already be present when the step runs.
                m_JetConnection.Close()
                m_JetConnection = Nothing
            Else 'Jet
                ' The Jet branch has no SetTextBox calls in this step.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Notes ADD COLUMN ShowBranchOnly TEXT(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN Income_Guaranteed LONG")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN Income_Regular LONG")

                m_JetConnection.Close()
                m_JetConnection = Nothing
            End If

            ' A database at 9 has Notes.ShowBranchOnly and the Income_Guaranteed and
            ' Income_Regular columns on Client2. Step 11 later pairs these income columns with _2
            ' versions.
            DBversion = 9
        End If

        If DBversion < 10 Then
            Dim m_JetConnection As New System.Data.OleDb.OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
            Try
                m_JetConnection.Open()
            Catch ex As Exception
                DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
                DoUpgrade = False
                Exit Function
            End Try
            If (m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0) Then
                ' UID is required but not part of the key below. The key is (UserRef,
                ' AccountName), so each user can hold only one row per account name.
                UpgradeHelpers.ExSQL(m_JetConnection, "CREATE TABLE UserLogins (UserRef VARCHAR(50) NOT NULL,AccountName VARCHAR(50) NOT NULL, UID VARCHAR(50) NOT NULL)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE UserLogins ADD Last_Modified_Date smalldatetime")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE UserLogins ADD Last_Modified_By VARCHAR(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE UserLogins ADD Created_Date smalldatetime")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE UserLogins ADD Created_By VARCHAR(50)")
                ' SQL Server allows 100 characters for UserName and LoginPassWord, while the Jet
                ' branch allows 50. Values between 51 and 100 characters fit only on SQL Server.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE UserLogins ADD UserName VARCHAR(100)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE UserLogins ADD LoginPassWord VARCHAR(100)")
                ' Notes is unbounded TEXT on SQL Server but Text(50) on Jet, so notes over 50
                ' characters fit only on SQL Server.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE UserLogins ADD Notes TEXT")
                ' This key refuses a second row for the same UserRef and AccountName, even when
                ' the UID differs.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE UserLogins ADD PRIMARY KEY (UserRef,AccountName)")

                ' Admin1Ref and Admin2Ref go on Client, not Client2, unlike the income columns
                ' that follow.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client ADD Admin1Ref VARCHAR(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client ADD Admin2Ref VARCHAR(50)")

                ' Like the other income figures, these are whole numbers on both backends.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD seYearsAccounts INT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD seYearLastNet INT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD seYear2Net INT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD seYear3Net INT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD Other_Income INT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD TotalIncomePA INT")
                ' TotalIncomePA and TotalNetIncomePerMonth are stored as columns of their own.
                ' Nothing in this method derives them from the income columns above, and nothing
                ' keeps them in step with those columns.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD TotalNetIncomePerMonth INT")

                ' All three columns form the key, so any number of rows may share a ClientRef and
                ' ProductID as long as their UID differs.
                UpgradeHelpers.ExSQL(m_JetConnection, "CREATE TABLE ClientProductAcc (ClientRef VARCHAR(50) NOT NULL,ProductID VARCHAR(50) NOT NULL,UID VARCHAR(50) NOT NULL)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ClientProductAcc ADD Last_Modified_Date smalldatetime")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ClientProductAcc ADD Last_Modified_By VARCHAR(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ClientProductAcc ADD Created_Date smalldatetime")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ClientProductAcc ADD Created_By VARCHAR(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ClientProductAcc ADD TransType VARCHAR(50)")
                ' The amounts are real on SQL Server but Double on Jet, so the same caveat about
                ' precision applies as for CommissionAmount.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ClientProductAcc ADD CreditAmount real")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ClientProductAcc ADD DebitAmount real")
                ' Recieved is spelled this way in both branches, so any SQL naming the column must
                ' use that spelling. Like the other yes/no columns, it is bit here and Logical on
                ' Jet.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ClientProductAcc ADD Recieved bit")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ClientProductAcc ADD PaymentMethod VARCHAR(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ClientProductAcc ADD ChequeNo VARCHAR(50)")
                ' ClientProductAcc.Notes is long text on both backends: TEXT here and MEMO on Jet.
                ' This differs from UserLogins.Notes, which is added in this same step.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ClientProductAcc ADD Notes TEXT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ClientProductAcc ADD PRIMARY KEY (ClientRef,ProductID,UID)")

                m_JetConnection.Close()
                m_JetConnection = Nothing
            Else 'Jet
                ' On Jet, the three UserLogins columns in this CREATE start out nullable. The
                ' PRIMARY index makes UserRef and AccountName required. UID is NOT NULL on SQL
                ' Server but stays optional here, because it is not in the index.
                UpgradeHelpers.ExSQL(m_JetConnection, "CREATE TABLE UserLogins (UserRef Text(50),AccountName Text(50),UID Text(50))")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE UserLogins ADD COLUMN Last_Modified_Date DATE")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE UserLogins ADD COLUMN Last_Modified_By Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE UserLogins ADD COLUMN Created_Date DATE")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE UserLogins ADD COLUMN Created_By Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE UserLogins ADD COLUMN UserName Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE UserLogins ADD COLUMN LoginPassWord Text(50)")
                ' This 50-character limit differs from the unbounded TEXT used for the same column
                ' on SQL Server.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE UserLogins ADD COLUMN Notes Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "CREATE INDEX PriIndex ON UserLogins (UserRef,AccountName) WITH PRIMARY;")

                ' Admin1Ref and Admin2Ref are 50-character text on both backends. Both are passed
                ' to SetTextBox at the end of this branch.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client ADD COLUMN Admin1Ref Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client ADD COLUMN Admin2Ref Text(50)")

                ' The seven Client2 figures added here use LONG. They match the INT columns added
                ' in the same order on SQL Server.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN seYearsAccounts LONG")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN seYearLastNet LONG")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN seYear2Net LONG")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN seYear3Net LONG")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN Other_Income LONG")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN TotalIncomePA LONG")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN TotalNetIncomePerMonth LONG")

                ' The three ClientProductAcc columns start out nullable on Jet, as the UserLogins
                ' ones do. Here all three go into the PRIMARY index, so all three become required,
                ' which matches the NOT NULL columns on SQL Server.
                UpgradeHelpers.ExSQL(m_JetConnection, "CREATE TABLE ClientProductAcc (ClientRef Text(50),ProductID Text(50),UID Text(50))")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ClientProductAcc ADD COLUMN Last_Modified_Date DATE")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ClientProductAcc ADD COLUMN Last_Modified_By Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ClientProductAcc ADD COLUMN Created_Date DATE")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ClientProductAcc ADD COLUMN Created_By Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ClientProductAcc ADD COLUMN TransType Text(50)")
                ' CreditAmount and DebitAmount are Double here and real on SQL Server. An amount
                ' of 12345678.9 keeps its decimal on Jet but is stored as 12345679 on SQL Server.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ClientProductAcc ADD COLUMN CreditAmount Double")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ClientProductAcc ADD COLUMN DebitAmount Double")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ClientProductAcc ADD COLUMN Recieved Logical")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ClientProductAcc ADD COLUMN PaymentMethod Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ClientProductAcc ADD COLUMN ChequeNo Text(50)")
                ' Notes is MEMO here, not the Text(50) used for UserLogins.Notes on Jet in this
                ' same step.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ClientProductAcc ADD COLUMN Notes MEMO")
                UpgradeHelpers.ExSQL(m_JetConnection, "CREATE INDEX PriIndex ON ClientProductAcc (ClientRef,ProductID,UID) WITH PRIMARY;")

                m_JetConnection.Close()
                m_JetConnection = Nothing

                ' Nine columns across three tables are passed in this step. Both Notes columns are
                ' among them, even though UserLogins.Notes is Text(50) and ClientProductAcc.Notes
                ' is MEMO.
                UpgradeHelpers.SetTextBox("UserLogins", "UserName")
                UpgradeHelpers.SetTextBox("UserLogins", "LoginPassWord")
                UpgradeHelpers.SetTextBox("UserLogins", "Notes")
                UpgradeHelpers.SetTextBox("Client", "Admin1Ref")
                UpgradeHelpers.SetTextBox("Client", "Admin2Ref")
                UpgradeHelpers.SetTextBox("ClientProductAcc", "TransType")
                UpgradeHelpers.SetTextBox("ClientProductAcc", "PaymentMethod")
                UpgradeHelpers.SetTextBox("ClientProductAcc", "ChequeNo")
                UpgradeHelpers.SetTextBox("ClientProductAcc", "Notes")
            End If

            DBversion = 10
        End If

        If DBversion < 11 Then
            Dim m_JetConnection As New System.Data.OleDb.OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
            Try
                m_JetConnection.Open()
            Catch ex As Exception
                DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
                DoUpgrade = False
                Exit Function
            End Try
            If (m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0) Then
                ' News is keyed on UID only. NewsTitle and URL allow 100 characters on both
                ' backends.
                UpgradeHelpers.ExSQL(m_JetConnection, "CREATE TABLE News (UID VARCHAR(50) NOT NULL)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE News ADD Last_Modified_Date smalldatetime")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE News ADD Last_Modified_By VARCHAR(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE News ADD Created_Date smalldatetime")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE News ADD Created_By VARCHAR(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE News ADD NewsTitle VARCHAR(100)")
                ' NewsText is long text on both backends: TEXT here and MEMO on Jet. NewsTitle and
                ' URL are capped at 100 characters.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE News ADD NewsText TEXT")
                ' Branch is plain 50-character text. Nothing in this step ties it to any other
                ' table.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE News ADD Branch VARCHAR(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE News ADD URL VARCHAR(100)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE News ADD PRIMARY KEY (UID)")

                ' These _2 columns repeat the single-column income fields from steps 9 and 10 and
                ' need those earlier steps to have run first.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD Income_Guaranteed_2 INT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD Income_Regular_2 INT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD seYearsAccounts_2 INT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD seYearLastNet_2 INT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD seYear2Net_2 INT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD seYear3Net_2 INT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD Other_Income_2 INT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD TotalIncomePA_2 INT")
                ' Nine _2 columns are added, one for each single column from steps 9 and 10:
                ' Income_Guaranteed, Income_Regular and the seven figures from step 10. All nine
                ' are whole numbers, like the columns they pair with.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD TotalNetIncomePerMonth_2 INT")

                ' RWL is keyed on UID only. Seq is a floating-point column (real on SQL Server,
                ' Double on Jet), so its values are not restricted to whole numbers.
                UpgradeHelpers.ExSQL(m_JetConnection, "CREATE TABLE RWL (UID VARCHAR(50) NOT NULL)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE RWL ADD Last_Modified_Date smalldatetime")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE RWL ADD Last_Modified_By VARCHAR(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE RWL ADD Created_Date smalldatetime")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE RWL ADD Created_By VARCHAR(50)")
                ' Seq as real stores a value such as 1.5 exactly. A large value such as 12345678.9
                ' is rounded to 12345679, while the Jet Double column keeps it.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE RWL ADD Seq real")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE RWL ADD ProductType VARCHAR(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE RWL ADD GroupName VARCHAR(50)")
                ' GroupSelectionRequired is the only yes/no column in RWL. It is bit here and
                ' Logical on Jet.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE RWL ADD GroupSelectionRequired bit")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE RWL ADD TreeText VARCHAR(100)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE RWL ADD TreeType VARCHAR(50)")
                ' OutputText and SelectWhere are long text: TEXT here and MEMO on Jet. The other
                ' RWL text columns are capped at 50 or 100 characters.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE RWL ADD OutputText TEXT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE RWL ADD FormatOptions VARCHAR(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE RWL ADD SelectWhere TEXT")

                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE RWL ADD PRIMARY KEY (UID)")
                m_JetConnection.Close()
                m_JetConnection = Nothing
            Else 'Jet

                ' News on Jet has the same columns as on SQL Server. UID becomes required only
                ' through the PRIMARY index issued after the last News column.
                UpgradeHelpers.ExSQL(m_JetConnection, "CREATE TABLE News (UID Text(50))")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE News ADD COLUMN Last_Modified_Date DATE")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE News ADD COLUMN Last_Modified_By Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE News ADD COLUMN Created_Date DATE")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE News ADD COLUMN Created_By Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE News ADD COLUMN NewsTitle Text(100)")
                ' NewsText is MEMO, the Jet long-text type. It is passed to SetTextBox below
                ' together with the three bounded News text columns.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE News ADD COLUMN NewsText MEMO")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE News ADD COLUMN Branch Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE News ADD COLUMN URL Text(100)")

                UpgradeHelpers.ExSQL(m_JetConnection, "CREATE INDEX PriIndex ON News (UID) WITH PRIMARY;")

                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN Income_Guaranteed_2 LONG")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN Income_Regular_2 LONG")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN seYearsAccounts_2 LONG")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN seYearLastNet_2 LONG")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN seYear2Net_2 LONG")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN seYear3Net_2 LONG")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN Other_Income_2 LONG")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN TotalIncomePA_2 LONG")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN TotalNetIncomePerMonth_2 LONG")

                ' RWL on Jet mirrors the SQL Server definition column for column, with Seq as
                ' Double, GroupSelectionRequired as Logical and the two long-text columns as MEMO.
                UpgradeHelpers.ExSQL(m_JetConnection, "CREATE TABLE RWL (UID Text(50))")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE RWL ADD COLUMN Last_Modified_Date DATE")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE RWL ADD COLUMN Last_Modified_By Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE RWL ADD COLUMN Created_Date DATE")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE RWL ADD COLUMN Created_By Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE RWL ADD COLUMN Seq Double")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE RWL ADD COLUMN ProductType Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE RWL ADD COLUMN GroupName Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE RWL ADD COLUMN GroupSelectionRequired Logical")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE RWL ADD COLUMN TreeText Text(100)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE RWL ADD COLUMN TreeType Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE RWL ADD COLUMN OutputText MEMO")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE RWL ADD COLUMN FormatOptions Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE RWL ADD COLUMN SelectWhere MEMO")
                ' This Jet statement ends without a semicolon, unlike the earlier index
                ' statements. Jet accepts both forms.
                UpgradeHelpers.ExSQL(m_JetConnection, "CREATE INDEX PriIndex ON RWL (UID) WITH PRIMARY")
                m_JetConnection.Close()
                m_JetConnection = Nothing
                ' Ten text columns are passed in this step, four from News and six from RWL.
                ' TreeType, UID and the audit columns are not among them. The calls also run in a
                ' different order from the one in which the columns were added.
                UpgradeHelpers.SetTextBox("News", "Branch")
                UpgradeHelpers.SetTextBox("News", "URL")
                UpgradeHelpers.SetTextBox("News", "NewsText")
                UpgradeHelpers.SetTextBox("News", "NewsTitle")
                UpgradeHelpers.SetTextBox("RWL", "ProductType")
                UpgradeHelpers.SetTextBox("RWL", "GroupName")
                UpgradeHelpers.SetTextBox("RWL", "TreeText")
                UpgradeHelpers.SetTextBox("RWL", "OutputText")
                UpgradeHelpers.SetTextBox("RWL", "FormatOptions")
                UpgradeHelpers.SetTextBox("RWL", "SelectWhere")
            End If

            DBversion = 11
        End If

        If DBversion < 12 Then
            Dim m_JetConnection As New System.Data.OleDb.OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
            Try
                m_JetConnection.Open()
            Catch ex As Exception
                DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
                DoUpgrade = False
                Exit Function
            End Try
            If (m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0) Then
                ' All budget figures are whole numbers on both backends (INT / Jet LONG).
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD Budget_HP INT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD Budget_Other_Loan INT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD Budget_Credit_Card INT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD Budget_Maintenance INT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD Budget_Utility_Bills INT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD Budget_Council_Tax INT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD Budget_Telephone_Mobile INT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD Budget_Food_Clothing INT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD Budget_Travel_Motor INT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD Budget_Contributions_Pensions INT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD Budget_Educational_Fees INT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD Budget_Other INT")
                ' Budget_TotalOutgoings is stored as a column of its own. Nothing in this step
                ' fills it from the other budget columns.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD Budget_TotalOutgoings INT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD Budget_NewMortgage INT")
                m_JetConnection.Close()
                m_JetConnection = Nothing
            Else 'Jet
                ' The Jet branch of this step adds numeric columns only and makes no SetTextBox
                ' calls.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN Budget_HP LONG")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN Budget_Other_Loan LONG")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN Budget_Credit_Card LONG")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN Budget_Maintenance LONG")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN Budget_Utility_Bills LONG")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN Budget_Council_Tax LONG")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN Budget_Telephone_Mobile LONG")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN Budget_Food_Clothing LONG")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN Budget_Travel_Motor LONG")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN Budget_Contributions_Pensions LONG")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN Budget_Educational_Fees LONG")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN Budget_Other LONG")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN Budget_TotalOutgoings LONG")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN Budget_NewMortgage LONG")
                m_JetConnection.Close()
                m_JetConnection = Nothing
            End If
            
            ' Step 12 adds fourteen Client2 columns on each backend and creates no table. Client2
            ' must already exist from step 7.
            DBversion = 12
        End If

        If DBversion < 13 Then
            Dim m_JetConnection As New System.Data.OleDb.OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
            Try
                m_JetConnection.Open()
            Catch ex As Exception
                DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
                DoUpgrade = False
                Exit Function
            End Try
            If (m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0) Then
                ' ffMortgage is keyed on ClientRef alone, so each client can have at most one row,
                ' just as in Client2.
                UpgradeHelpers.ExSQL(m_JetConnection, "CREATE TABLE ffMortgage (ClientRef VARCHAR(50) NOT NULL,UID VARCHAR(50) NOT NULL)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD Last_Modified_Date smalldatetime")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD Last_Modified_By VARCHAR(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD Created_Date smalldatetime")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD Created_By VARCHAR(50)")
                ' Each preference is a yes/no column paired with a 100-character text column of
                ' the same name plus "Text". Pref_AddFees is the exception: its text column is
                ' Pref_AddFeeText.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD Pref_UpperLimitOnCosts BIT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD Pref_UpperLimitOnCostsText VARCHAR(100)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD Pref_FixCosts BIT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD Pref_FixCostsText VARCHAR(100)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD Pref_Cashback BIT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD Pref_CashbackText VARCHAR(100)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD Pref_No_ERC BIT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD Pref_No_ERCText VARCHAR(100)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD Pref_No_ERC_TieIn BIT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD Pref_No_ERC_TieInText VARCHAR(100)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD Pref_No_HLC BIT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD Pref_No_HLCText VARCHAR(100)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD Pref_Speed BIT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD Pref_SpeedText VARCHAR(100)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD Pref_AddFees BIT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD Pref_AddFeeText VARCHAR(100)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD Pref_VaryPayment BIT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD Pref_VaryPaymentText VARCHAR(100)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD Pref_LinkSavings BIT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD Pref_LinkSavingsText VARCHAR(100)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD Pref_IncomeChange BIT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD Pref_IncomeChangeText VARCHAR(100)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD Pref_ExpendChange BIT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD Pref_ExpendChangeText VARCHAR(100)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD Pref_PayOff BIT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD Pref_PayOffText VARCHAR(100)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD Pref_MoveHome BIT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD Pref_MoveHomeText VARCHAR(100)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD Pref_ConcernedAboutRatesMovements BIT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD Pref_ConcernedAboutRatesMovementsText VARCHAR(100)")
                ' Attitude_Repayment and Attitude_InterestOnly are whole numbers on both backends:
                ' INT here and LONG on Jet.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD Attitude_Repayment INT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD Attitude_InterestOnly INT")
                ' Attitude_NoRepaymentMethod is BIT on SQL Server but LONG on Jet, so its stored
                ' values and type differ between backends.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD Attitude_NoRepaymentMethod BIT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD PRIMARY KEY (ClientRef)")

                ' Client2 must already exist from step 7. Most columns come in _1 and _2 pairs.
                ' RetirementAge1 and RetirementAge2 have no underscore.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD IDDProduced smalldatetime")
                ' FactFindType is text. IDDProduced, FactFindComplete and RWLcompleted are dates,
                ' stored as smalldatetime here and as DATE on Jet.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD FactFindType VARCHAR(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD FactFindComplete smalldatetime")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD RWLcompleted smalldatetime")
                ' TaxRate_1 and TaxRate_2 hold whole numbers only. A rate of 20 is stored as 20,
                ' but 20.5 would not keep its fraction in an INT column.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD TaxRate_1 INT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD TaxRate_2 INT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD Dependants_1 BIT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD Dependants_2 BIT")
                ' DependantsDetail_1 and DependantsDetail_2 allow 200 characters on both backends.
                ' They are the widest bounded text columns this method creates.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD DependantsDetail_1 VARCHAR(200)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD DependantsDetail_2 VARCHAR(200)")
                ' The ResidentialStatus and EmployedBasis columns are capped at 40 characters on
                ' both backends, shorter than the usual 50.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD ResidentialStatus_1 VARCHAR(40)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD ResidentialStatus_2 VARCHAR(40)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD RentAmount_1 INT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD RentAmount_2 INT")
                ' RentFeq_1 and RentFeq_2 hold at most 10 characters on both backends.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD RentFeq_1 VARCHAR(10)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD RentFeq_2 VARCHAR(10)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD ElectoralRoll_1 BIT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD ElectoralRoll_2 BIT")
                ' EmployerStartDate and the previous-employer dates are smalldatetime here. They
                ' keep the date and the minute but drop any seconds.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD EmployerStartDate_1 smalldatetime")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD EmployerStartDate_2 smalldatetime")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD EmployedBasis_1 VARCHAR(40)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD EmployedBasis_2 VARCHAR(40)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD EmployedProbation_1 VARCHAR(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD EmployedProbation_2 VARCHAR(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD RetirementAge1 INT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD RetirementAge2 INT")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD PreviousOccupation_1 VARCHAR(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD PreviousOccupation_2 VARCHAR(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD PreviousEmployerName_1 VARCHAR(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD PreviousEmployerName_2 VARCHAR(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD PreviousEmployerStartDate_1 smalldatetime")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD PreviousEmployerStartDate_2 smalldatetime")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD PreviousEmployerEndDate_1 smalldatetime")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD PreviousEmployerEndDate_2 smalldatetime")
                m_JetConnection.Close()
                m_JetConnection = Nothing
            Else 'Jet
                ' On Jet, only the PRIMARY index makes ffMortgage.ClientRef required and unique.
                ' UID is NOT NULL on SQL Server but stays nullable here, because the index covers
                ' ClientRef alone.
                UpgradeHelpers.ExSQL(m_JetConnection, "CREATE TABLE ffMortgage (ClientRef Text(50),UID Text(50))")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD COLUMN Last_Modified_Date DATE")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD COLUMN Last_Modified_By Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD COLUMN Created_Date DATE")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD COLUMN Created_By Text(50)")
                ' Each Logical preference column is paired with a Text(100) column. These match
                ' the BIT and VARCHAR(100) pairs on SQL Server.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD COLUMN Pref_UpperLimitOnCosts Logical")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD COLUMN Pref_UpperLimitOnCostsText Text(100)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD COLUMN Pref_FixCosts Logical")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD COLUMN Pref_FixCostsText Text(100)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD COLUMN Pref_Cashback Logical")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD COLUMN Pref_CashbackText Text(100)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD COLUMN Pref_No_ERC Logical")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD COLUMN Pref_No_ERCText Text(100)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD COLUMN Pref_No_ERC_TieIn Logical")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD COLUMN Pref_No_ERC_TieInText Text(100)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD COLUMN Pref_No_HLC Logical")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD COLUMN Pref_No_HLCText Text(100)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD COLUMN Pref_Speed Logical")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD COLUMN Pref_SpeedText Text(100)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD COLUMN Pref_AddFees Logical")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD COLUMN Pref_AddFeeText Text(100)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD COLUMN Pref_VaryPayment Logical")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD COLUMN Pref_VaryPaymentText Text(100)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD COLUMN Pref_LinkSavings Logical")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD COLUMN Pref_LinkSavingsText Text(100)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD COLUMN Pref_IncomeChange Logical")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD COLUMN Pref_IncomeChangeText Text(100)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD COLUMN Pref_ExpendChange Logical")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD COLUMN Pref_ExpendChangeText Text(100)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD COLUMN Pref_PayOff Logical")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD COLUMN Pref_PayOffText Text(100)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD COLUMN Pref_MoveHome Logical")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD COLUMN Pref_MoveHomeText Text(100)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD COLUMN Pref_ConcernedAboutRatesMovements Logical")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD COLUMN Pref_ConcernedAboutRatesMovementsText Text(100)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD COLUMN Attitude_Repayment LONG")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD COLUMN Attitude_InterestOnly LONG")
                ' This column is LONG here, while the SQL Server branch defines it as BIT.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE ffMortgage ADD COLUMN Attitude_NoRepaymentMethod LONG")
                UpgradeHelpers.ExSQL(m_JetConnection, "CREATE INDEX PriIndex ON ffMortgage (ClientRef) WITH PRIMARY")

                ' The Client2 columns follow the same order as on SQL Server. DATE, Text, INTEGER
                ' and Logical stand in for smalldatetime, VARCHAR, INT and BIT.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN IDDProduced DATE")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN FactFindType Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN FactFindComplete DATE")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN RWLcompleted DATE")
                ' In Jet DDL, INTEGER is a 32-bit Long, the same size as the LONG used elsewhere
                ' in this method.
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN TaxRate_1 INTEGER")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN TaxRate_2 INTEGER")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN Dependants_1 Logical")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN Dependants_2 Logical")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN DependantsDetail_1 Text(200)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN DependantsDetail_2 Text(200)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN ResidentialStatus_1 Text(40)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN ResidentialStatus_2 Text(40)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN RentAmount_1 INTEGER")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN RentAmount_2 INTEGER")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN RentFeq_1 Text(10)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN RentFeq_2 Text(10)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN ElectoralRoll_1 Logical")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN ElectoralRoll_2 Logical")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN EmployerStartDate_1 DATE")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN EmployerStartDate_2 DATE")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN EmployedBasis_1 Text(40)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN EmployedBasis_2 Text(40)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN EmployedProbation_1 Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN EmployedProbation_2 Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN RetirementAge1 INTEGER")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN RetirementAge2 INTEGER")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN PreviousOccupation_1 Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN PreviousOccupation_2 Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN PreviousEmployerName_1 Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN PreviousEmployerName_2 Text(50)")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN PreviousEmployerStartDate_1 DATE")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN PreviousEmployerStartDate_2 DATE")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN PreviousEmployerEndDate_1 DATE")
                UpgradeHelpers.ExSQL(m_JetConnection, "ALTER TABLE Client2 ADD COLUMN PreviousEmployerEndDate_2 DATE")
                m_JetConnection.Close()
                m_JetConnection = Nothing

                ' Only the text columns get SetTextBox; the yes/no preference columns added with
                ' them do not.
                UpgradeHelpers.SetTextBox("ffMortgage", "Pref_UpperLimitOnCostsText")
                UpgradeHelpers.SetTextBox("ffMortgage", "Pref_FixCostsText")
                UpgradeHelpers.SetTextBox("ffMortgage", "Pref_CashbackText")
                UpgradeHelpers.SetTextBox("ffMortgage", "Pref_No_ERCText")
                UpgradeHelpers.SetTextBox("ffMortgage", "Pref_No_ERC_TieInText")
                UpgradeHelpers.SetTextBox("ffMortgage", "Pref_No_HLCText")
                UpgradeHelpers.SetTextBox("ffMortgage", "Pref_SpeedText")
                UpgradeHelpers.SetTextBox("ffMortgage", "Pref_AddFeeText")
                UpgradeHelpers.SetTextBox("ffMortgage", "Pref_VaryPaymentText")
                UpgradeHelpers.SetTextBox("ffMortgage", "Pref_LinkSavingsText")
                UpgradeHelpers.SetTextBox("ffMortgage", "Pref_IncomeChangeText")
                UpgradeHelpers.SetTextBox("ffMortgage", "Pref_ExpendChangeText")
                UpgradeHelpers.SetTextBox("ffMortgage", "Pref_PayOffText")
                UpgradeHelpers.SetTextBox("ffMortgage", "Pref_MoveHomeText")
                UpgradeHelpers.SetTextBox("ffMortgage", "Pref_ConcernedAboutRatesMovementsText")

                UpgradeHelpers.SetTextBox("Client2", "FactFindType")
                UpgradeHelpers.SetTextBox("Client2", "FactFindType")
                ' Only text columns of Client2 are passed to SetTextBox. IDDProduced, the other
                ' date columns, TaxRate, RentAmount, RetirementAge and the yes/no columns are not.
                UpgradeHelpers.SetTextBox("Client2", "DependantsDetail_1")
                UpgradeHelpers.SetTextBox("Client2", "DependantsDetail_2")
                UpgradeHelpers.SetTextBox("Client2", "ResidentialStatus_1")
                UpgradeHelpers.SetTextBox("Client2", "ResidentialStatus_2")
                UpgradeHelpers.SetTextBox("Client2", "RentFeq_1")
                UpgradeHelpers.SetTextBox("Client2", "RentFeq_2")
                UpgradeHelpers.SetTextBox("Client2", "EmployedBasis_1")
                UpgradeHelpers.SetTextBox("Client2", "EmployedBasis_2")
                UpgradeHelpers.SetTextBox("Client2", "EmployedProbation_1")
                UpgradeHelpers.SetTextBox("Client2", "EmployedProbation_2")
                UpgradeHelpers.SetTextBox("Client2", "PreviousOccupation_1")
                UpgradeHelpers.SetTextBox("Client2", "PreviousOccupation_2")
                UpgradeHelpers.SetTextBox("Client2", "PreviousEmployerName_1")
                UpgradeHelpers.SetTextBox("Client2", "PreviousEmployerName_2")
            End If

            ' This is the last inline step. Every later version is reached by calling a separate
            ' method, and no connection is opened in DoUpgrade itself after this point.
            DBversion = 13
        End If

        If DBversion < 14 Then
            ' From step 14 on, each step is its own method. A False result stops the upgrade with
            ' DBversion left at the last version reached, and later steps do not run.
            If Not (Upgrade14()) Then Return False
            ' Worked example: a database at 13 runs Upgrade14. If that returns True, this line
            ' records 14, and the test for 15 then passes in the same call.
            DBversion = 14
        End If

        If DBversion < 15 Then
            ' Upgrade15, like every later step method, is called with no arguments. Neither a
            ' connection nor DBversion is handed to it from here.
            If Not (Upgrade15()) Then Return False
            DBversion = 15
        End If

        If DBversion < 16 Then
            If Not (Upgrade16()) Then Return False
            DBversion = 16
        End If
        
        ' Each test compares against the number assigned at the end of its own block, and the two
        ' must match. For example, testing below 17 but assigning 16 would run Upgrade17 again on
        ' every call, because the recorded 16 would still be below 17.
        If DBversion < 17 Then
            If Not (Upgrade17()) Then Return False
            DBversion = 17
        End If


        If DBversion < 18 Then
            If Not (Upgrade18()) Then Return False
            DBversion = 18
        End If

        If DBversion < 19 Then
            If Not (Upgrade19()) Then Return False
            DBversion = 19
        End If

        If DBversion < 20 Then
            If Not (Upgrade20()) Then Return False
            DBversion = 20
        End If

        ' A database recorded as 20 skips every earlier block, so Upgrade21 is the first method
        ' this call runs for it.
        If DBversion < 21 Then
            If Not (Upgrade21()) Then Return False
            DBversion = 21
        End If

        If DBversion < 22 Then
            If Not (Upgrade22()) Then Return False
            DBversion = 22
        End If

        If DBversion < 23 Then
            ' If Upgrade23 returns False, the function returns False at once with DBversion at 22.
            ' Upgrade24 and all later steps are not tried in this call.
            If Not (Upgrade23()) Then Return False
            DBversion = 23
        End If

        If DBversion < 24 Then
            If Not (Upgrade24()) Then Return False
            DBversion = 24
        End If

        If DBversion < 25 Then
            If Not (Upgrade25()) Then Return False
            DBversion = 25
        End If

        If DBversion < 26 Then
            If Not (Upgrade26()) Then Return False
            DBversion = 26
        End If

        If DBversion < 27 Then
            If Not (Upgrade27()) Then Return False
            DBversion = 27
        End If

        If DBversion < 28 Then
            If Not (Upgrade28()) Then Return False
            DBversion = 28
        End If

        If DBversion < 29 Then
            If Not (Upgrade29()) Then Return False
            DBversion = 29
        End If

        If DBversion < 30 Then
            If Not (Upgrade30()) Then Return False
            DBversion = 30
        End If

        If DBversion < 31 Then
            If Not (Upgrade31()) Then Return False
            DBversion = 31
        End If

        If DBversion < 32 Then
            If Not (Upgrade32()) Then Return False
            DBversion = 32
        End If

        If DBversion < 33 Then
            If Not (Upgrade33()) Then Return False
            DBversion = 33
        End If

        If DBversion < 34 Then
            If Not (Upgrade34()) Then Return False
            DBversion = 34
        End If

        If DBversion < 35 Then
            If Not (Upgrade35()) Then Return False
            DBversion = 35
        End If

        If DBversion < 36 Then
            If Not (Upgrade36()) Then Return False
            DBversion = 36
        End If

        If DBversion < 37 Then
            If Not (Upgrade37()) Then Return False
            DBversion = 37
        End If

        If DBversion < 38 Then
            If Not (Upgrade38()) Then Return False
            DBversion = 38
        End If

        If DBversion < 39 Then
            If Not (Upgrade39()) Then Return False
            DBversion = 39
        End If

        If DBversion < 40 Then
            If Not (Upgrade40()) Then Return False
            DBversion = 40
        End If

        If DBversion < 41 Then
            If Not (Upgrade41()) Then Return False
            DBversion = 41
        End If

        If DBversion < 42 Then
            If Not (Upgrade42()) Then Return False
            DBversion = 42
        End If

        If DBversion < 43 Then
            If Not (Upgrade43()) Then Return False
            DBversion = 43
        End If

        If DBversion < 44 Then
            If Not (Upgrade44()) Then Return False
            DBversion = 44
        End If


        ' There is no step 45. A database at 44 goes straight to Upgrade46, and one recorded as 45
        ' also runs Upgrade46, because 45 is below 46.
        If DBversion < 46 Then
            If Not (Upgrade46()) Then Return False
            ' Writing 46 here also replaces a recorded 45. After this block runs, no database
            ' reports 45.
            DBversion = 46
        End If

        If DBversion < 47 Then
            If Not (Upgrade47()) Then Return False
            DBversion = 47
        End If

        If DBversion < 48 Then
            If Not (Upgrade48()) Then Return False
            DBversion = 48
        End If

        If DBversion < 49 Then
            If Not (Upgrade49()) Then Return False
            DBversion = 49
        End If

        If DBversion < 50 Then
            If Not (Upgrade50()) Then Return False
            ' Worked count: a caller passing 0 makes 46 step-method calls from Upgrade14 to
            ' Upgrade60 before the final Upgrade300. That is 31 calls for steps 14 to 44 and 15
            ' for steps 46 to 60.
            DBversion = 50
        End If

        If DBversion < 51 Then
            If Not (Upgrade51()) Then Return False
            DBversion = 51
        End If

        If DBversion < 52 Then
            If Not (Upgrade52()) Then Return False
            DBversion = 52
        End If

        If DBversion < 53 Then
            If Not (Upgrade53()) Then Return False
            DBversion = 53
        End If

        If DBversion < 54 Then
            If Not (Upgrade54()) Then Return False
            DBversion = 54
        End If

        If DBversion < 55 Then
            If Not (Upgrade55()) Then Return False
            DBversion = 55
        End If

        If DBversion < 56 Then
            If Not (Upgrade56()) Then Return False
            DBversion = 56
        End If

        If DBversion < 57 Then
            If Not (Upgrade57()) Then Return False
            DBversion = 57
        End If

        If DBversion < 58 Then
            If Not (Upgrade58()) Then Return False
            DBversion = 58
        End If

        If DBversion < 59 Then
            If Not (Upgrade59()) Then Return False
            DBversion = 59
        End If

        If DBversion < 60 Then
            If Not (Upgrade60()) Then Return False
            DBversion = 60
        End If


        ' Any version from 60 up to 299 runs Upgrade300 and then reads 300. Nothing in between is
        ' applied separately.
        If DBversion < 300 Then
            ' Every version below 300 enters this block. A step numbered between 61 and 299 placed
            ' after it would never run on a database already at 300, so any step placed after this
            ' point needs a number above 300.
            If Not (Upgrade300()) Then Return False
            ' 300 is the highest version this method writes. A caller passing a larger value gets
            ' that value back unchanged.
            DBversion = 300
        End If

        ' This returns True whenever no step failed, including when DBversion was already 300 or
        ' more and nothing ran.
        Return True
    End Function

End Class
