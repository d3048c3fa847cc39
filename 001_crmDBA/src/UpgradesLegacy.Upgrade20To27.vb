' Schema upgrades 20 through 27 for the legacy database, written as one private Boolean function
' per step. Each step opens its own OleDb connection with the sharing mode switched to exclusive.
' If that open fails, it shows a message and returns False. Otherwise it runs a fixed list of DDL
' statements through UpgradeHelpers.ExSQL, in either a SQL Server or a Jet dialect chosen from
' m_DBsetting.ConnectString, and the Jet branches of some steps then call
' UpgradeHelpers.SetTextBox for text columns. Later steps alter tables created by earlier ones
' (SalesInfo from Upgrade20 is extended by Upgrade21 and Upgrade23), so those steps depend on
' running in ascending order.
Imports System.Data.OleDb
Partial Public Class UpgradesLegacy

    ''' <summary>
    ''' Adds four columns to MortgageDetails and one each to InsuranceDetails and ClientProducts,
    ''' then creates the ProductCommission and LoginRecord tables; False is returned only when the
    ''' exclusive open fails.
    ''' </summary>
    Private Function Upgrade27() As Boolean

        ' The connect string is rewritten so the provider opens the database in exclusive sharing
        ' mode; String.Replace is case-sensitive, so the mode changes only when the string
        ' contains exactly "Mode=Share Deny None", and otherwise the original mode is used as is.
        Dim cn As New OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))

        Try
            ' In exclusive mode Open fails while another session holds the database, which is the
            ' case the message reports; because the Catch takes any Exception, every other open
            ' failure ends up on the same path.
            cn.Open()
        Catch ex As Exception
            ' Returning before any DDL runs leaves the schema as it was, so the step can be
            ' attempted again once other users have left.
            DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "The Key")
            Return False
        End Try

        ' A connect string containing "SQLOLEDB" after its first character selects the SQL Server
        ' statements, and any other string falls to the Jet branch; for example
        ' "Provider=SQLOLEDB;..." has the match at index 9, so it takes the SQL Server path.
        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then

            '******************************************************************************************
            'MSSQL
            '******************************************************************************************

            UpgradeHelpers.ExSQL(cn, "ALTER TABLE MortgageDetails ADD Fast_Track BIT")
            ' SQL Server syntax: ADD without COLUMN, BIT for flags and smalldatetime for dates;
            ' the Jet branch uses Logical and DATE under the same column names, so both schemas
            ' end up with matching names.
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE MortgageDetails ADD Adverse BIT")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE MortgageDetails ADD Survey_Date smalldatetime")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE MortgageDetails ADD Target_Exchange_Date smalldatetime")

            UpgradeHelpers.ExSQL(cn, "ALTER TABLE InsuranceDetails ADD Accepted_Date smalldatetime")

            ' ProductPipeline is ten characters wide, wider than the three-character pipeline
            ' columns in ProductCommission below.
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ClientProducts ADD ProductPipeline VARCHAR(10)")

            ' The table starts with only its three key columns, declared NOT NULL because SQL
            ' Server refuses a PRIMARY KEY over nullable columns; the remaining columns are added
            ' one statement at a time.
            UpgradeHelpers.ExSQL(cn, "CREATE TABLE ProductCommission (ClientRef VARCHAR(50) NOT NULL,ProductID VARCHAR(50) NOT NULL, UID VARCHAR(50) NOT NULL)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ProductCommission ADD Last_Modified_Date smalldatetime")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ProductCommission ADD Last_Modified_By VARCHAR(50)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ProductCommission ADD Created_Date smalldatetime")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ProductCommission ADD Created_By VARCHAR(50)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ProductCommission ADD Notes VARCHAR(150)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ProductCommission ADD Prev_Pipeline VARCHAR(3)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ProductCommission ADD New_Pipeline VARCHAR(3)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ProductCommission ADD Mortgage_Value INT")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ProductCommission ADD Home_Value INT")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ProductCommission ADD Term_Value INT")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ProductCommission ADD ASU_Value INT")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ProductCommission ADD ClientFee_Value INT")
            ' The key is added only after every column exists and spans (ClientRef, ProductID,
            ' UID), so one client and product pair can hold many commission rows as long as each
            ' has a different UID.
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ProductCommission ADD PRIMARY KEY (ClientRef,ProductID,UID)")

            ' The same create-then-extend pattern applies here: Install_ID is the only NOT NULL
            ' column and becomes the sole key at the end, so each install id can appear in at most
            ' one row.
            UpgradeHelpers.ExSQL(cn, "CREATE TABLE LoginRecord (Install_ID VARCHAR(50) NOT NULL)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE LoginRecord ADD Username VARCHAR(100)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE LoginRecord ADD Last_Modified_Date smalldatetime")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE LoginRecord ADD Token VARCHAR(100)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE LoginRecord ADD PRIMARY KEY (Install_ID)")

            ' Each branch closes the connection itself, which lets the Jet branch release it
            ' before its SetTextBox calls.
            cn.Close()
            cn = Nothing

        Else

            '******************************************************************************************
            'MSJET
            '******************************************************************************************

            UpgradeHelpers.ExSQL(cn, "ALTER TABLE MortgageDetails ADD COLUMN Fast_Track Logical")
            ' Jet syntax adds the COLUMN keyword after ADD, and Logical is Jet's Yes/No type,
            ' matching BIT on SQL Server.
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE MortgageDetails ADD COLUMN Adverse Logical")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE MortgageDetails ADD COLUMN Survey_Date DATE")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE MortgageDetails ADD COLUMN Target_Exchange_Date DATE")

            UpgradeHelpers.ExSQL(cn, "ALTER TABLE InsuranceDetails ADD COLUMN Accepted_Date DATE")

            ' Text(n) is Jet's bounded text type, the counterpart of VARCHAR(n) in the other
            ' branch.
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ClientProducts ADD COLUMN ProductPipeline Text(10)")

            ' Unlike the SQL Server branch, the key columns are not declared NOT NULL; the primary
            ' index created at the end sets the key instead.
            UpgradeHelpers.ExSQL(cn, "CREATE TABLE ProductCommission (ClientRef Text(50),ProductID Text(50), UID Text(50))")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ProductCommission ADD COLUMN Last_Modified_Date DATE")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ProductCommission ADD COLUMN Last_Modified_By Text(50)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ProductCommission ADD COLUMN Created_Date DATE")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ProductCommission ADD COLUMN Created_By Text(50)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ProductCommission ADD COLUMN Notes Text(150)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ProductCommission ADD COLUMN Prev_Pipeline Text(3)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ProductCommission ADD COLUMN New_Pipeline Text(3)")
            ' Jet LONG is a 32-bit integer, matching the SQL Server INT used for the same five
            ' value columns.
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ProductCommission ADD COLUMN Mortgage_Value LONG")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ProductCommission ADD COLUMN Home_Value LONG")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ProductCommission ADD COLUMN Term_Value LONG")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ProductCommission ADD COLUMN ASU_Value LONG")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ProductCommission ADD COLUMN ClientFee_Value LONG")
            ' WITH PRIMARY makes this index the table's primary key over the same three columns as
            ' the SQL Server PRIMARY KEY, and it is created only after all columns are added.
            UpgradeHelpers.ExSQL(cn, "CREATE INDEX PriIndex ON ProductCommission (ClientRef,ProductID,UID) WITH PRIMARY")

            UpgradeHelpers.ExSQL(cn, "CREATE TABLE LoginRecord (Install_ID Text(50))")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE LoginRecord ADD COLUMN Username Text(100)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE LoginRecord ADD COLUMN Last_Modified_Date DATE")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE LoginRecord ADD COLUMN Token Text(100)")
            ' LoginRecord gets its primary key the same way, after its last column is in place.
            UpgradeHelpers.ExSQL(cn, "CREATE INDEX PriIndex ON LoginRecord (Install_ID) WITH PRIMARY")

            cn.Close()
            cn = Nothing

            ' SetTextBox takes table and column names rather than cn and runs after the exclusive
            ' connection is closed and released; here it covers only Prev_Pipeline, New_Pipeline
            ' and Notes, and the SQL Server branch has no counterpart.
            UpgradeHelpers.SetTextBox("ProductCommission", "Prev_Pipeline")
            UpgradeHelpers.SetTextBox("ProductCommission", "New_Pipeline")
            UpgradeHelpers.SetTextBox("ProductCommission", "Notes")

        End If

        ' True is returned whenever the open succeeded and no call threw; nothing from the
        ' individual ExSQL calls is checked.
        Return True

    End Function

    ''' <summary>
    ''' Creates the Reports table, keyed by UID, with name, description, recipient, frequency,
    ''' parameter and next-run-date columns alongside the created and modified stamps.
    ''' </summary>
    Private Function Upgrade26() As Boolean

        ' Same exclusive-open and early-False pattern as Upgrade27.
        Dim cn As New OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))

        Try
            cn.Open()
        Catch ex As Exception
            DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "The Key")
            Return False
        End Try

        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then

            '******************************************************************************************
            'MSSQL
            '******************************************************************************************

            UpgradeHelpers.ExSQL(cn, "CREATE TABLE Reports (UID VARCHAR(50) NOT NULL)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Reports ADD Last_Modified_Date smalldatetime")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Reports ADD Last_Modified_By VARCHAR(50)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Reports ADD Created_Date smalldatetime")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Reports ADD Created_By VARCHAR(50)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Reports ADD Description VARCHAR(100)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Reports ADD ReportName VARCHAR(100)")
            ' EmailTo and Params use SQL Server TEXT, whose length is not capped like the VARCHAR
            ' columns; the Jet branch uses MEMO for the same two columns.
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Reports ADD EmailTo TEXT")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Reports ADD Frequency VARCHAR(20)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Reports ADD Params TEXT")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Reports ADD NextRunDate smalldatetime")
            ' UID alone is the key, so each report definition occupies exactly one row.
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Reports ADD PRIMARY KEY (UID)")

            cn.Close()
            cn = Nothing

        Else

            '******************************************************************************************
            'MSJET
            '******************************************************************************************

            UpgradeHelpers.ExSQL(cn, "CREATE TABLE Reports (UID Text(50))")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Reports ADD COLUMN Last_Modified_Date DATE")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Reports ADD COLUMN Last_Modified_By Text(50)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Reports ADD COLUMN Created_Date DATE")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Reports ADD COLUMN Created_By Text(50)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Reports ADD COLUMN Description Text(100)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Reports ADD COLUMN ReportName Text(100)")
            ' MEMO is Jet's long-text type and mirrors TEXT in the SQL Server branch.
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Reports ADD COLUMN EmailTo MEMO")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Reports ADD COLUMN Frequency Text(20)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Reports ADD COLUMN Params MEMO")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Reports ADD COLUMN NextRunDate DATE")
            ' The primary index is added last, after every Reports column exists.
            UpgradeHelpers.ExSQL(cn, "CREATE INDEX PriIndex ON Reports (UID) WITH PRIMARY")

            cn.Close()
            cn = Nothing

            ' SetTextBox is applied to ReportName, EmailTo, Frequency, Params and Description, but
            ' not to Created_By or Last_Modified_By, even though those are Text columns too.
            UpgradeHelpers.SetTextBox("Reports", "ReportName")
            UpgradeHelpers.SetTextBox("Reports", "EmailTo")
            UpgradeHelpers.SetTextBox("Reports", "Frequency")
            UpgradeHelpers.SetTextBox("Reports", "Params")
            UpgradeHelpers.SetTextBox("Reports", "Description")

        End If

        ' As in the other steps, reaching this line means the open succeeded; the outcome of each
        ' DDL statement is not checked.
        Return True

    End Function

    ''' <summary>
    ''' Creates ClientData, whose rows are keyed by (ClientRef, UID) and each carry a FieldName and
    ''' FieldValue pair, and adds Exist_Lender to ffMortgage.
    ''' </summary>
    Private Function Upgrade25() As Boolean

        Dim cn As New OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))

        Try
            cn.Open()
        Catch ex As Exception
            DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "The Key")
            Return False
        End Try

        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then

            '******************************************************************************************
            'MSSQL
            '******************************************************************************************

            UpgradeHelpers.ExSQL(cn, "CREATE TABLE ClientData (ClientRef VARCHAR(50) NOT NULL,UID VARCHAR(50) NOT NULL)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ClientData ADD Last_Modified_Date smalldatetime")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ClientData ADD Last_Modified_By VARCHAR(50)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ClientData ADD Created_Date smalldatetime")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ClientData ADD Created_By VARCHAR(50)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ClientData ADD FieldName VARCHAR(50)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ClientData ADD FieldValue VARCHAR(150)")
            ' With the composite key, one ClientRef can own any number of rows with different
            ' UIDs; FieldValue holds up to 150 characters and FieldName up to 50.
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ClientData ADD PRIMARY KEY (ClientRef,UID)")

            ' This column goes onto an existing table, unlike the ClientData statements above it.
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ffMortgage ADD Exist_Lender VARCHAR(50)")

            cn.Close()
            cn = Nothing

        Else

            '******************************************************************************************
            'MSJET
            '******************************************************************************************

            UpgradeHelpers.ExSQL(cn, "CREATE TABLE ClientData (ClientRef Text(50),UID Text(50))")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ClientData ADD COLUMN Last_Modified_Date DATE")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ClientData ADD COLUMN Last_Modified_By Text(50)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ClientData ADD COLUMN Created_Date DATE")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ClientData ADD COLUMN Created_By Text(50)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ClientData ADD COLUMN FieldName Text(50)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ClientData ADD COLUMN FieldValue Text(150)")
            ' The key has the same composite shape as the SQL Server branch and is created after
            ' all ClientData columns.
            UpgradeHelpers.ExSQL(cn, "CREATE INDEX PriIndex ON ClientData (ClientRef,UID) WITH PRIMARY")

            ' No SetTextBox call follows in this step, so the Jet branch ends once the connection
            ' is closed.
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE ffMortgage ADD COLUMN Exist_Lender TEXT(50)")

            cn.Close()
            cn = Nothing

        End If

        Return True

    End Function

    ''' <summary>
    ''' Adds two integer columns, MortCheckPercent and MortCheckNext, to Users.
    ''' </summary>
    Private Function Upgrade24() As Boolean

        Dim cn As New OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))

        Try
            cn.Open()
        Catch ex As Exception
            DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "The Key")
            Return False
        End Try

        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then

            '******************************************************************************************
            'MSSQL
            '******************************************************************************************

            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Users ADD MortCheckPercent INT")
            ' INT here and LONG in the Jet branch are both 32-bit integers, so the two schemas
            ' hold the same range.
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Users ADD MortCheckNext INT")

            cn.Close()
            cn = Nothing

        Else

            '******************************************************************************************
            'MSJET
            '******************************************************************************************

            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Users ADD COLUMN MortCheckPercent LONG")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Users ADD COLUMN MortCheckNext LONG")
            cn.Close()
            cn = Nothing

        End If

        Return True

    End Function

    ''' <summary>
    ''' Adds pipeline columns to History, Lender and Closed_NPW to SalesInfo, and Verified_On_File_2
    ''' to Client2; SalesInfo must already exist, which Upgrade20 provides.
    ''' </summary>
    Private Function Upgrade23() As Boolean

        Dim cn As New OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))

        Try
            cn.Open()
        Catch ex As Exception
            DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "The Key")
            Return False
        End Try

        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then

            '******************************************************************************************
            'MSSQL
            '******************************************************************************************

            UpgradeHelpers.ExSQL(cn, "ALTER TABLE History ADD Prev_Pipeline VARCHAR(2)")
            ' The History pipeline codes are two characters wide, narrower than the
            ' three-character pipeline columns that Upgrade27 adds to ProductCommission.
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE History ADD New_Pipeline VARCHAR(2)")

            UpgradeHelpers.ExSQL(cn, "ALTER TABLE SalesInfo ADD Lender VARCHAR(50)")

            UpgradeHelpers.ExSQL(cn, "ALTER TABLE SalesInfo ADD Closed_NPW smalldatetime")

            ' The _2 suffix pairs this flag with the Verified_On_File column that Upgrade20 adds
            ' to Client2.
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Client2 ADD Verified_On_File_2 BIT")

            cn.Close()
            cn = Nothing

        Else

            '******************************************************************************************
            'MSJET
            '******************************************************************************************

            UpgradeHelpers.ExSQL(cn, "ALTER TABLE History ADD COLUMN Prev_Pipeline TEXT(2)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE History ADD COLUMN New_Pipeline TEXT(2)")

            UpgradeHelpers.ExSQL(cn, "ALTER TABLE SalesInfo ADD COLUMN Lender TEXT(50)")
            ' Closed_NPW is a date column and, like Verified_On_File_2, is not passed to
            ' SetTextBox below.
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE SalesInfo ADD COLUMN Closed_NPW DATE")

            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Client2 ADD COLUMN Verified_On_File_2 Logical")

            cn.Close()
            cn = Nothing

            ' Only the three Text columns from this step go through SetTextBox, after the
            ' connection has been closed.
            UpgradeHelpers.SetTextBox("SalesInfo", "Lender")
            UpgradeHelpers.SetTextBox("History", "Prev_Pipeline")
            UpgradeHelpers.SetTextBox("History", "New_Pipeline")

        End If

        Return True

    End Function

    ''' <summary>
    ''' Adds a second set of ID and address verification date and notes columns, marked by the _2
    ''' suffix, to Client2, mirroring the unsuffixed set from Upgrade20, and adds a
    ''' View_ClosedClients flag to Users.
    ''' </summary>
    Private Function Upgrade22() As Boolean

        Dim cn As New OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))

        Try
            cn.Open()
        Catch ex As Exception
            DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "The Key")
            Return False
        End Try

        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then

            '******************************************************************************************
            'MSSQL
            '******************************************************************************************

            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Client2 ADD ID_Verified_Date_2 smalldatetime")
            ' The notes columns use unbounded TEXT, while the dates use smalldatetime.
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Client2 ADD ID_Verified_Notes_2 TEXT")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Client2 ADD Address_Verified_Date_2 smalldatetime")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Client2 ADD Address_Verified_Notes_2 TEXT")

            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Users ADD View_ClosedClients BIT")

            cn.Close()
            cn = Nothing

        Else

            '******************************************************************************************
            'MSJET
            '******************************************************************************************

            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Client2 ADD COLUMN ID_Verified_Date_2 DATE")
            ' The notes become MEMO columns on Jet, matching TEXT in the SQL Server branch.
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Client2 ADD COLUMN ID_Verified_Notes_2 MEMO")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Client2 ADD COLUMN Address_Verified_Date_2 DATE")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Client2 ADD COLUMN Address_Verified_Notes_2 MEMO")

            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Users ADD COLUMN View_ClosedClients Logical")

            cn.Close()
            cn = Nothing

            ' SetTextBox covers only the two notes columns; the date columns and the Users flag
            ' are left out.
            UpgradeHelpers.SetTextBox("Client2", "ID_Verified_Notes_2")
            UpgradeHelpers.SetTextBox("Client2", "Address_Verified_Notes_2")

        End If

        Return True

    End Function

    ''' <summary>
    ''' Adds a UID column to SalesInfo, the table Upgrade20 creates with ClientRef as its only key;
    ''' the new column is not made part of that key.
    ''' </summary>
    Private Function Upgrade21() As Boolean

        Dim cn As New OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))

        Try
            cn.Open()
        Catch ex As Exception
            DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "The Key")
            Return False
        End Try

        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then

            '******************************************************************************************
            'MSSQL
            '******************************************************************************************

            UpgradeHelpers.ExSQL(cn, "ALTER TABLE SalesInfo ADD UID VARCHAR(50)")

        Else

            '******************************************************************************************
            'MSJET
            '******************************************************************************************

            UpgradeHelpers.ExSQL(cn, "ALTER TABLE SalesInfo ADD COLUMN UID Text(50)")

        End If

        ' Both branches reach this single Close after End If, since neither has any SetTextBox
        ' work to do after the DDL.
        cn.Close()
        cn = Nothing

        Return True

    End Function

    ''' <summary>
    ''' Creates SalesInfo keyed by ClientRef, adds date and type columns to Compliaint, moves its
    ''' Compliaint_Type values into a new Complaint_Type column and drops the old one, then adds the
    ''' first set of verification columns to Client2.
    ''' </summary>
    Private Function Upgrade20() As Boolean

        Dim cn As New OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))

        Try
            cn.Open()
        Catch ex As Exception
            DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "The Key")
            Return False
        End Try

        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then

            '******************************************************************************************
            'MSSQL
            '******************************************************************************************

            UpgradeHelpers.ExSQL(cn, "CREATE TABLE SalesInfo (ClientRef VARCHAR(50) NOT NULL)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE SalesInfo ADD Last_Modified_Date smalldatetime")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE SalesInfo ADD Created_Date smalldatetime")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE SalesInfo ADD Created_By VARCHAR(50)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE SalesInfo ADD Last_Modified_By VARCHAR(50)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE SalesInfo ADD Sale_Complete smalldatetime")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE SalesInfo ADD Mortgage INT")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE SalesInfo ADD Home INT")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE SalesInfo ADD Term INT")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE SalesInfo ADD ASU INT")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE SalesInfo ADD ClientFee INT")
            ' ClientRef alone is the key, so SalesInfo holds at most one row per client.
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE SalesInfo ADD PRIMARY KEY (ClientRef)")

            ' Only a column of Compliaint is renamed further down; the table keeps its name in
            ' both branches.
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Compliaint ADD Made_Date smalldatetime")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Compliaint ADD Closed_Date smalldatetime")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Compliaint ADD Upheld_Date smalldatetime")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Compliaint ADD Redress_Paid_Date smalldatetime")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Compliaint ADD Refer_FOS_Date smalldatetime")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Compliaint ADD Customer_Type VARCHAR(50)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Compliaint ADD Business_Type VARCHAR(50)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Compliaint ADD Complaint_Type VARCHAR(50)")
            ' Complaint_Type is added before Compliaint_Type is dropped, so the table is never
            ' without a type column. Values in the old column are copied to the new one before the
            ' drop.
            UpgradeHelpers.ExSQL(cn, "UPDATE Compliaint SET Complaint_Type = Compliaint_Type")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Compliaint DROP COLUMN Compliaint_Type")

            ' These are the unsuffixed verification columns that Upgrade22 and Upgrade23 later
            ' mirror with _2 versions.
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Client2 ADD ID_Verified_Date smalldatetime")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Client2 ADD ID_Verified_Notes TEXT")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Client2 ADD Address_Verified_Date smalldatetime")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Client2 ADD Address_Verified_Notes TEXT")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Client2 ADD Verified_On_File BIT")

            cn.Close()
            cn = Nothing

        Else

            '******************************************************************************************
            'MSJET
            '******************************************************************************************

            UpgradeHelpers.ExSQL(cn, "CREATE TABLE SalesInfo (ClientRef Text(50))")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE SalesInfo ADD COLUMN Last_Modified_Date DATE")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE SalesInfo ADD COLUMN Created_Date DATE")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE SalesInfo ADD COLUMN Created_By Text(50)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE SalesInfo ADD COLUMN Last_Modified_By Text(50)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE SalesInfo ADD COLUMN Sale_Complete DATE")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE SalesInfo ADD COLUMN Mortgage LONG")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE SalesInfo ADD COLUMN Home LONG")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE SalesInfo ADD COLUMN Term LONG")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE SalesInfo ADD COLUMN ASU LONG")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE SalesInfo ADD COLUMN ClientFee LONG")

            ' The primary index goes on only after all SalesInfo columns have been added, giving
            ' the same single-column key as the SQL Server branch.
            UpgradeHelpers.ExSQL(cn, "CREATE INDEX PriIndex ON SalesInfo (ClientRef) WITH PRIMARY")

            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Compliaint ADD COLUMN Made_Date DATE")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Compliaint ADD COLUMN Closed_Date DATE")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Compliaint ADD COLUMN Upheld_Date DATE")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Compliaint ADD COLUMN Redress_Paid_Date DATE")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Compliaint ADD COLUMN Refer_FOS_Date DATE")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Compliaint ADD COLUMN Customer_Type Text(50)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Compliaint ADD COLUMN Business_Type Text(50)")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Compliaint ADD COLUMN Complaint_Type Text(50)")
            ' On Jet the type values are moved the same way: one UPDATE copies every row's value,
            ' and the DROP below runs only after that copy.
            UpgradeHelpers.ExSQL(cn, "UPDATE Compliaint SET Complaint_Type = Compliaint_Type")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Compliaint DROP COLUMN Compliaint_Type")

            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Client2 ADD COLUMN ID_Verified_Date DATE")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Client2 ADD COLUMN ID_Verified_Notes MEMO")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Client2 ADD COLUMN Address_Verified_Date DATE")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Client2 ADD COLUMN Address_Verified_Notes MEMO")
            UpgradeHelpers.ExSQL(cn, "ALTER TABLE Client2 ADD COLUMN Verified_On_File Logical")

            cn.Close()
            cn = Nothing

            ' SetTextBox is applied to the three new Text type columns of Compliaint, but not to
            ' its five new date columns.
            UpgradeHelpers.SetTextBox("Compliaint", "Customer_Type")
            UpgradeHelpers.SetTextBox("Compliaint", "Business_Type")
            UpgradeHelpers.SetTextBox("Compliaint", "Complaint_Type")

            ' Only the two MEMO notes columns of Client2 are passed on; its date columns and the
            ' Verified_On_File flag are not.
            UpgradeHelpers.SetTextBox("Client2", "ID_Verified_Notes")
            UpgradeHelpers.SetTextBox("Client2", "Address_Verified_Notes")

        End If

        ' True means the exclusive open succeeded and the whole statement list ran without an
        ' exception reaching this function.
        Return True

    End Function

End Class
