' Upgrade steps for the CRM database schema, each a private Boolean function that adds the tables
' or columns for one version step. Every step rewrites the stored connect string to exclusive
' share mode and opens it. If that open fails, the step tells the user to close the system and
' returns False before any SQL runs. Otherwise it checks the connect string for SQLOLEDB to choose
' SQL Server or Jet syntax, and sends every statement through ExSQL on that one connection. Jet
' branches close the connection first and then call SetTextBox for some new text or memo columns.
' Upgrade43 also copies previous-address fields from existing client rows into the two tables it
' creates, using a second, non-exclusive connection.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports DataAccess
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Math
Imports System.Text
Imports System.Net.Mail

Partial Public Class UpgradesLegacy

    ''' <summary>
    ''' Creates the MTE, ClientAddress and ClientPreviousAddress tables, then moves up to two
    ''' previous addresses per client into them. It returns False only when exclusive access is
    ''' refused. A failure during the data copy is rethrown instead of being reported as False.
    ''' </summary>
    Private Function Upgrade43() As Boolean
        ' The share mode changes only when the connect string contains the exact text Mode=Share
        ' Deny None. Otherwise Replace returns the string unchanged, and the connection opens in
        ' whatever mode the string already names.
        Dim connRead As New System.Data.OleDb.OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
        Try
            connRead.Open()
        Catch ex As Exception
            ' Any open failure lands here, not only a lock held by another user, and the method
            ' returns before any table is touched.
            MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "The Key")
            Return False
        End Try

        'link the clients form to the mortgage
        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then
            'MTE
            ExSQL(connRead, "CREATE TABLE [dbo].[MTE](" _
                & "	[ClientRef] [varchar](50) NOT NULL," _
                & "	[ProductID] [varchar](50)  NOT NULL," _
                & "	[UID] [varchar](30)  NOT NULL," _
                & "	[MainID] [varchar](100)  NULL," _
                & "	[FormType] [varchar](4)  NULL," _
                & "	[FormName] [varchar](50)  NULL," _
                & "	[Last_Updated] [smalldatetime] NULL," _
                & "	[ApplicationStatus] [varchar](50)  NULL," _
                & "	[TransmissionStatus] [varchar](50)  NULL," _
                & "	[LenderStatus] [varchar](50)  NULL," _
                & "	[Last_Modified_Date] [smalldatetime] NULL," _
                & "	[Last_Modified_By] [varchar](50)  NULL," _
                & "	[Created_Date] [smalldatetime] NULL," _
                & "	[Created_By] [varchar](50)  NULL, " _
                & "CONSTRAINT [PK_MTE] PRIMARY KEY CLUSTERED ([ClientRef] ASC," _
                & "[ProductID] ASC, " _
                & " [UID] ASC))")
        Else
            ' Jet form of the same table. It uses text and datetime in place of varchar and
            ' smalldatetime, and declares the three-column key inline without CLUSTERED.
            ExSQL(connRead, "CREATE TABLE [MTE](" _
                & "[ClientRef] text(50) NOT NULL," _
                & "[ProductID] text(50)  NOT NULL," _
                & "[UID] text(30)  NOT NULL," _
                & "[MainID] text(100)  NULL," _
                & "[FormType] text(4)  NULL," _
                & "[FormName] text(50)  NULL," _
                & "[Last_Updated] datetime NULL," _
                & "[ApplicationStatus] text(50)  NULL," _
                & "[TransmissionStatus] text(50)  NULL," _
                & "[LenderStatus] text(50)  NULL," _
                & "[Last_Modified_Date] datetime NULL," _
                & "[Last_Modified_By] text(50)  NULL," _
                & "[Created_Date] datetime NULL," _
                & "[Created_By] text(50)  NULL," _
                & "CONSTRAINT [PK_MTE] PRIMARY KEY ([ClientRef],[ProductID] ,[UID]))")
        End If

        'Client addresses
        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then
            ' Only the two key columns exist at first, both NOT NULL, and the other columns are
            ' added one ALTER at a time. The primary key comes last because SQL Server builds a
            ' primary key only over columns already declared NOT NULL.
            ExSQL(connRead, "CREATE TABLE ClientAddress (ClientRef VARCHAR(50) NOT NULL, UID VARCHAR(50) NOT NULL)")

            ExSQL(connRead, "ALTER TABLE ClientAddress ADD FlatNumber int NULL")
            ExSQL(connRead, "ALTER TABLE ClientAddress ADD HouseNumber int NULL")
            ExSQL(connRead, "ALTER TABLE ClientAddress ADD HouseName varchar(50) NULL")
            ExSQL(connRead, "ALTER TABLE ClientAddress ADD Street varchar(50) NULL")
            ExSQL(connRead, "ALTER TABLE ClientAddress ADD District varchar(50) NULL")
            ExSQL(connRead, "ALTER TABLE ClientAddress ADD Town varchar(50) NULL")
            ExSQL(connRead, "ALTER TABLE ClientAddress ADD County varchar(50) NULL")
            ExSQL(connRead, "ALTER TABLE ClientAddress ADD Postcode varchar(10) NULL")
            ExSQL(connRead, "ALTER TABLE ClientAddress ADD DateMovedIn SmallDateTime NULL")
            ExSQL(connRead, "ALTER TABLE ClientAddress ADD Last_Modified_Date SmallDateTime NULL")
            ExSQL(connRead, "ALTER TABLE ClientAddress ADD Last_Modified_By varchar(50) NULL")
            ExSQL(connRead, "ALTER TABLE ClientAddress ADD Created_Date SmallDateTime NULL")
            ExSQL(connRead, "ALTER TABLE ClientAddress ADD Created_By varchar(50) NULL")
            ExSQL(connRead, "ALTER TABLE ClientAddress ADD PRIMARY KEY (ClientRef,UID)")

            ' The copy loop below fills this table. For each address, the ClientAddressUID it
            ' receives is the same value given as the UID of the matching ClientAddress row.
            ExSQL(connRead, "CREATE TABLE dbo.ClientPreviousAddress (ClientRef VARCHAR(50) NOT NULL, UID VARCHAR(50) NOT NULL)")
            ExSQL(connRead, "ALTER TABLE ClientPreviousAddress ADD ClientAddressUID varchar(50)")
            ExSQL(connRead, "ALTER TABLE ClientPreviousAddress ADD Client int NULL")
            ExSQL(connRead, "ALTER TABLE ClientPreviousAddress ADD Last_Modified_Date SmallDateTime NULL")
            ExSQL(connRead, "ALTER TABLE ClientPreviousAddress ADD Last_Modified_By varchar(50) NULL")
            ExSQL(connRead, "ALTER TABLE ClientPreviousAddress ADD Created_Date SmallDateTime NULL")
            ExSQL(connRead, "ALTER TABLE ClientPreviousAddress ADD Created_By varchar(50) NULL")
            ExSQL(connRead, "ALTER TABLE ClientPreviousAddress ADD PRIMARY KEY (ClientRef,UID)")

            ' Extra statement stored in the string resources under Upgrade43AdhockReport; it runs
            ' only on the SQL Server path.
            ExSQL(connRead, crmResources.StringManager.GetString("Upgrade43AdhockReport"))

            ' The exclusive connection is closed inside each branch, before connVals is opened. On
            ' Jet an exclusive open holds the database file, so the second connection could not
            ' open while this one stayed open.
            connRead.Close()
            connRead = Nothing
        Else
            ' ClientRef and UID start out without NOT NULL here. Jet gets its key from the PRIMARY
            ' index created after the columns, and a Jet primary index still rejects nulls in
            ' those columns.
            ExSQL(connRead, "CREATE TABLE ClientAddress (ClientRef Text(50), UID Text(50))")

            ' On Jet, LONG stands in for int, Text(n) for varchar and DATE for smalldatetime.
            ExSQL(connRead, "ALTER TABLE ClientAddress ADD COLUMN FlatNumber LONG NULL")
            ExSQL(connRead, "ALTER TABLE ClientAddress ADD COLUMN HouseNumber LONG NULL")
            ExSQL(connRead, "ALTER TABLE ClientAddress ADD COLUMN HouseName Text(50) NULL")
            ExSQL(connRead, "ALTER TABLE ClientAddress ADD COLUMN Street Text(50) NULL")
            ExSQL(connRead, "ALTER TABLE ClientAddress ADD COLUMN District Text(50) NULL")
            ExSQL(connRead, "ALTER TABLE ClientAddress ADD COLUMN Town Text(50) NULL")
            ExSQL(connRead, "ALTER TABLE ClientAddress ADD COLUMN County Text(50) NULL")
            ExSQL(connRead, "ALTER TABLE ClientAddress ADD COLUMN Postcode Text(10) NULL")
            ExSQL(connRead, "ALTER TABLE ClientAddress ADD COLUMN DateMovedIn DATE NULL")
            ExSQL(connRead, "ALTER TABLE ClientAddress ADD Last_Modified_Date DATE NULL")
            ExSQL(connRead, "ALTER TABLE ClientAddress ADD Last_Modified_By Text(50) NULL")
            ExSQL(connRead, "ALTER TABLE ClientAddress ADD Created_Date DATE NULL")
            ExSQL(connRead, "ALTER TABLE ClientAddress ADD Created_By Text(50) NULL")

            ' The index name PriIndex is used on both Jet tables; Jet index names only need to be
            ' unique within one table.
            ExSQL(connRead, "CREATE INDEX PriIndex ON ClientAddress (ClientRef,UID) WITH PRIMARY;")

            ExSQL(connRead, "CREATE TABLE ClientPreviousAddress (ClientRef Text(50), UID Text(50))")
            ExSQL(connRead, "ALTER TABLE ClientPreviousAddress ADD ClientAddressUID Text(50)")
            ExSQL(connRead, "ALTER TABLE ClientPreviousAddress ADD COLUMN Client LONG NULL")
            ExSQL(connRead, "ALTER TABLE ClientPreviousAddress ADD Last_Modified_Date DATE NULL")
            ExSQL(connRead, "ALTER TABLE ClientPreviousAddress ADD Last_Modified_By Text(50) NULL")
            ExSQL(connRead, "ALTER TABLE ClientPreviousAddress ADD Created_Date DATE NULL")
            ExSQL(connRead, "ALTER TABLE ClientPreviousAddress ADD Created_By Text(50) NULL")
            ExSQL(connRead, "CREATE INDEX PriIndex ON ClientPreviousAddress (ClientRef,UID) WITH PRIMARY;")

            connRead.Close()
            connRead = Nothing
        End If


        ' Working values for previous-address slot 1, rebuilt for every reader row. Each holds
        ' either text returned by dbS or dbDf, or the literal word NULL, and is placed into the
        ' insert templates as it stands.
        Dim PreviousAddress_Line1_1, PreviousAddress_Line2_1, PreviousAddress_Line3_1, PreviousAddress_Line4_1, PreviousAddress_PostCode_1, PreviousAddress_1DateIn As String
        Dim PreviousAddress_1NoYears, PreviousAddress_1NoMonths, PreviousAddress_1Inputting As String
        Dim hasPreviousAddress_1 As Boolean

        ' Working values for slot 2, with the same rules as slot 1.
        Dim hasPreviousAddress_2 As Boolean
        Dim PreviousAddress_Line1_2, PreviousAddress_Line2_2, PreviousAddress_Line3_2, PreviousAddress_Line4_2, PreviousAddress_PostCode_2, PreviousAddress_2DateIn As String
        Dim PreviousAddress_2NoYears, PreviousAddress_2NoMonths, PreviousAddress_2Inputting As String

        ' This connection uses the unmodified connect string, so the data copy runs in the stored
        ' share mode rather than exclusively.
        Dim connVals As New System.Data.OleDb.OleDbConnection(m_DBsetting.ConnectString)

        Try
            connVals.Open()

            'get the previous address forms
            Dim oCmdEmails As New OleDbCommand(crmResources.StringManager.GetString("SQL_SelectClientsPreviousAddresses"), connVals)
            Dim rsEmails As System.Data.OleDb.OleDbDataReader
            ' Each reader row is one client, returned by the SQL_SelectClientsPreviousAddresses
            ' resource query. Each row can produce zero, two or four inserts.
            rsEmails = oCmdEmails.ExecuteReader()
            While rsEmails.Read()
                ' The flag and the NoYears, NoMonths and Inputting values are reset for every row,
                ' so one client's values never carry into the next. Those three fields are never
                ' assigned anything but NULL in this loop.
                hasPreviousAddress_1 = False
                PreviousAddress_1NoYears = "NULL"
                PreviousAddress_1NoMonths = "NULL"
                PreviousAddress_1Inputting = "NULL"
                ' Any non-null address field marks slot 1 as present, even if every other field is
                ' null. Slot 1 text has trailing spaces stripped before it goes to dbS.
                If rsEmails.Item("PreviousAddress_Line1_1") IsNot DBNull.Value Then
                    PreviousAddress_Line1_1 = dbS(rsEmails.Item("PreviousAddress_Line1_1").TrimEnd(" "))
                    hasPreviousAddress_1 = True
                Else
                    PreviousAddress_Line1_1 = "NULL"
                End If
                If rsEmails.Item("PreviousAddress_Line2_1") IsNot DBNull.Value Then
                    PreviousAddress_Line2_1 = dbS(rsEmails.Item("PreviousAddress_Line2_1").TrimEnd(" "))
                    hasPreviousAddress_1 = True
                Else
                    PreviousAddress_Line2_1 = "NULL"
                End If
                If rsEmails.Item("PreviousAddress_Line3_1") IsNot DBNull.Value Then
                    PreviousAddress_Line3_1 = dbS(rsEmails.Item("PreviousAddress_Line3_1").TrimEnd(" "))
                    hasPreviousAddress_1 = True
                Else
                    PreviousAddress_Line3_1 = "NULL"
                End If
                If rsEmails.Item("PreviousAddress_Line4_1") IsNot DBNull.Value Then
                    PreviousAddress_Line4_1 = dbS(rsEmails.Item("PreviousAddress_Line4_1").TrimEnd(" "))
                    hasPreviousAddress_1 = True
                Else
                    PreviousAddress_Line4_1 = "NULL"
                End If
                If rsEmails.Item("PreviousAddress_PostCode_1") IsNot DBNull.Value Then
                    PreviousAddress_PostCode_1 = dbS(rsEmails.Item("PreviousAddress_PostCode_1").TrimEnd(" "))
                    hasPreviousAddress_1 = True
                Else
                    PreviousAddress_PostCode_1 = "NULL"
                End If
                ' Years and months default to 0. A non-null value sets the flag even when it is 0,
                ' so a stored 0 with nothing else still produces rows.
                Dim lYears As Integer = 0
                If rsEmails.Item("PreviousAddress_Years_1") IsNot DBNull.Value Then
                    lYears = rsEmails.Item("PreviousAddress_Years_1")
                    hasPreviousAddress_1 = True
                End If
                Dim lMonths As Integer = 0
                If rsEmails.Item("PreviousAddress_Months_1") IsNot DBNull.Value Then
                    lMonths = rsEmails.Item("PreviousAddress_Months_1")
                    hasPreviousAddress_1 = True
                End If

                ' The move-in date is estimated by counting back from the current time, months
                ' first and then years. For example, 2 years and 3 months gives a date 27 months
                ' before now. When both values are 0 or null, the date is written as NULL.
                If lYears <> 0 OrElse lMonths <> 0 Then
                    PreviousAddress_1DateIn = dbDf(Date.Now.AddMonths(-lMonths).AddYears(-lYears), False)
                Else
                    PreviousAddress_1DateIn = "NULL"
                End If
                ' Rows are inserted only for a slot with at least one non-null source field. A
                ' null ClientRef is written as the literal NULL.
                If hasPreviousAddress_1 Then
                    Dim ClientRef As String
                    If rsEmails.Item("ClientRef") IsNot DBNull.Value Then
                        ClientRef = dbS(rsEmails.Item("ClientRef"))
                    Else
                        ClientRef = "NULL"
                    End If

                    ' The previous-address row and the address row take their keys from two
                    ' separate reads of uniqueKey.
                    Dim PreviousAddress_1UID As String = dbS(uniqueKey)
                    Dim ClientAddressUID As String = dbS(uniqueKey)

                    ' Both templates come from the string resources and are filled by position
                    ' with String.Format. The previous-address insert gets slot number 1 and the
                    ' ClientAddressUID that is also passed as the second argument of the address
                    ' insert, which ties the two rows together.
                    ExSQL(connVals, String.Format(crmResources.StringManager.GetString("SQL_InsertClientPreviousAddress"), ClientRef, PreviousAddress_1UID, 1, ClientAddressUID))
                    ExSQL(connVals, String.Format(crmResources.StringManager.GetString("SQL_InsertClientAddress"), ClientRef, ClientAddressUID, PreviousAddress_1NoYears, PreviousAddress_1NoMonths, PreviousAddress_1Inputting, PreviousAddress_Line1_1, PreviousAddress_Line2_1, PreviousAddress_Line3_1, PreviousAddress_Line4_1, PreviousAddress_PostCode_1, PreviousAddress_1DateIn))


                End If

                ' Slot 2 repeats the slot 1 logic on the _2 columns. Unlike slot 1, its text
                ' values go to dbS without trailing spaces being trimmed.
                hasPreviousAddress_2 = False
                PreviousAddress_2NoYears = "NULL"
                PreviousAddress_2NoMonths = "NULL"
                PreviousAddress_2Inputting = "NULL"

                If rsEmails.Item("PreviousAddress_Line1_2") IsNot DBNull.Value Then
                    PreviousAddress_Line1_2 = dbS(rsEmails.Item("PreviousAddress_Line1_2"))
                    hasPreviousAddress_2 = True
                Else
                    PreviousAddress_Line1_2 = "NULL"
                End If
                If rsEmails.Item("PreviousAddress_Line2_2") IsNot DBNull.Value Then
                    PreviousAddress_Line2_2 = dbS(rsEmails.Item("PreviousAddress_Line2_2"))
                    hasPreviousAddress_2 = True
                Else
                    PreviousAddress_Line2_2 = "NULL"
                End If
                If rsEmails.Item("PreviousAddress_Line3_2") IsNot DBNull.Value Then
                    PreviousAddress_Line3_2 = dbS(rsEmails.Item("PreviousAddress_Line3_2"))
                    hasPreviousAddress_2 = True
                Else
                    PreviousAddress_Line3_2 = "NULL"
                End If
                If rsEmails.Item("PreviousAddress_Line4_2") IsNot DBNull.Value Then
                    PreviousAddress_Line4_2 = dbS(rsEmails.Item("PreviousAddress_Line4_2"))
                    hasPreviousAddress_2 = True
                Else
                    PreviousAddress_Line4_2 = "NULL"
                End If
                If rsEmails.Item("PreviousAddress_PostCode_2") IsNot DBNull.Value Then
                    PreviousAddress_PostCode_2 = dbS(rsEmails.Item("PreviousAddress_PostCode_2"))
                    hasPreviousAddress_2 = True
                Else
                    PreviousAddress_PostCode_2 = "NULL"
                End If

                ' As in slot 1, a non-null years or months value marks the slot as present, even
                ' when it is zero.
                Dim lYears2 As Integer = 0
                If rsEmails.Item("PreviousAddress_Years_2") IsNot DBNull.Value Then
                    lYears2 = rsEmails.Item("PreviousAddress_Years_2")
                    hasPreviousAddress_2 = True
                End If
                Dim lMonths2 As Integer = 0
                If rsEmails.Item("PreviousAddress_Months_2") IsNot DBNull.Value Then
                    lMonths2 = rsEmails.Item("PreviousAddress_Months_2")
                    hasPreviousAddress_2 = True
                End If

                ' Same count-back from now as slot 1, using the slot 2 years and months.
                If lYears2 <> 0 OrElse lMonths2 <> 0 Then
                    PreviousAddress_2DateIn = dbDf(Date.Now.AddMonths(-lMonths2).AddYears(-lYears2), False)
                Else
                    PreviousAddress_2DateIn = "NULL"
                End If

                If hasPreviousAddress_2 Then
                    Dim ClientRef As String
                    If rsEmails.Item("ClientRef") IsNot DBNull.Value Then
                        ClientRef = dbS(rsEmails.Item("ClientRef"))
                    Else
                        ClientRef = "NULL"
                    End If

                    ' Here a single key read serves as both the previous-address UID and the
                    ' ClientAddressUID, so the two inserted rows share that UID value.
                    Dim PreviousAddress_2UID As String = dbS(uniqueKey)
                    Dim ClientAddressUID As String = PreviousAddress_2UID

                    ' Slot number 2 tells this insert apart from the slot 1 insert for the same
                    ' client.
                    ExSQL(connVals, String.Format(crmResources.StringManager.GetString("SQL_InsertClientPreviousAddress"), ClientRef, PreviousAddress_2UID, 2, ClientAddressUID))
                    ExSQL(connVals, String.Format(crmResources.StringManager.GetString("SQL_InsertClientAddress"), ClientRef, ClientAddressUID, PreviousAddress_2NoYears, PreviousAddress_2NoMonths, PreviousAddress_2Inputting, PreviousAddress_Line1_2, PreviousAddress_Line2_2, PreviousAddress_Line3_2, PreviousAddress_Line4_2, PreviousAddress_PostCode_2, PreviousAddress_2DateIn))

                End If

            End While

            ' The reader is closed before Finally closes its connection.
            If rsEmails IsNot Nothing Then rsEmails.Close()

        Catch ex As Exception

            ' Any failure while reading or inserting becomes a new Exception whose message starts
            ' with Migration failed. Only the message text of the original is carried over.
            Throw New Exception("Migration failed " & ex.Message)

        Finally
            ' Finally closes the copy connection on both success and failure.
            connVals.Close()
        End Try

        ' No transaction wraps the inserts, so rows written before a failure stay in place.
        Return True

    End Function

    ''' <summary>
    ''' Adds the contact-permission flags and two lead dates to Client, and two long text fields to
    ''' SystemSettings.
    ''' </summary>
    Private Function Upgrade42() As Boolean
        Dim connRead As New System.Data.OleDb.OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
        Try
            connRead.Open()
        Catch ex As Exception
            MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "The Key")
            Return False
        End Try

        ' LastIndexOf > 0 is true only when SQLOLEDB appears after the first character of the
        ' connect string, as it does in a Provider= entry. Every other string takes the Jet
        ' branch.
        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then
            ' SQL Server accepts several columns in one ALTER TABLE ADD, so all eight flags go in
            ' one statement. They are nullable bit columns, so existing clients get NULL rather
            ' than false.
            ExSQL(connRead, "ALTER TABLE [Client] ADD [DPA_CanContactBy_Telephone] [bit] NULL," _
                            & "[DPA_CanContactBy_Mail] [bit] NULL," _
                            & "[DPA_CanContactBy_Email][bit] NULL," _
                            & "[DPA_CanContactBy_Sms] [bit] NULL," _
                            & "[DPA_OtherCompaniesCanContactBy_Telephone][bit] NULL," _
                            & "[DPA_OtherCompaniesCanContactBy_Mail] [bit] NULL," _
                            & "[DPA_OtherCompaniesCanContactBy_Email] [bit] NULL," _
                            & "[DPA_OtherCompaniesCanContactBy_Sms] [bit] NULL")
            ' Both new SystemSettings columns are ntext with an explicit case-insensitive Latin1
            ' collation.
            ExSQL(connRead, "ALTER TABLE [SystemSettings]" _
                    & "	ADD [DPAmainText] [ntext] COLLATE Latin1_General_CI_AS NULL ," _
                    & " [DPAfooterText] [ntext] COLLATE Latin1_General_CI_AS NULL")

            ' Nullable datetime columns, so existing clients start with no dates.
            ExSQL(connRead, "ALTER TABLE [Client] ADD [Initial_Contact_Made] [datetime] NULL ," _
                            & " [Lead_Received] [datetime] NULL")

            connRead.Close()
            connRead = Nothing
        Else
            ' Jet gets one statement per flag, and LOGICAL is Jet's Yes/No type.
            ExSQL(connRead, "ALTER TABLE [Client] ADD [DPA_CanContactBy_Telephone] LOGICAL DEFAULT NULL ")
            ExSQL(connRead, "ALTER TABLE [Client] ADD [DPA_CanContactBy_Mail] LOGICAL DEFAULT NULL ")
            ExSQL(connRead, "ALTER TABLE [Client] ADD [DPA_CanContactBy_Email] LOGICAL DEFAULT NULL ")
            ExSQL(connRead, "ALTER TABLE [Client] ADD [DPA_CanContactBy_Sms] LOGICAL DEFAULT NULL  ")
            ExSQL(connRead, "ALTER TABLE [Client] ADD [DPA_OtherCompaniesCanContactBy_Telephone] LOGICAL DEFAULT NULL ")
            ExSQL(connRead, "ALTER TABLE [Client] ADD [DPA_OtherCompaniesCanContactBy_Mail] LOGICAL DEFAULT NULL ")
            ExSQL(connRead, "ALTER TABLE [Client] ADD [DPA_OtherCompaniesCanContactBy_Email] LOGICAL DEFAULT NULL ")
            ExSQL(connRead, "ALTER TABLE [Client] ADD [DPA_OtherCompaniesCanContactBy_Sms] LOGICAL DEFAULT NULL ")

            ' memo is Jet's long text type and matches ntext on the SQL Server path.
            ExSQL(connRead, "ALTER TABLE [SystemSettings] ADD [DPAmainText] memo , [DPAfooterText] memo")

            ExSQL(connRead, "ALTER TABLE [Client] ADD [Initial_Contact_Made] datetime  , [Lead_Received] datetime ")

            connRead.Close()
            connRead = Nothing
            ' SetTextBox runs only on the Jet path, after connRead is closed, and only for the two
            ' memo columns. The flag and date columns are not passed to it.
            SetTextBox("SystemSettings", "DPAmainText")
            SetTextBox("SystemSettings", "DPAfooterText")

        End If

        Return True
    End Function

    ''' <summary>
    ''' Adds the integer MBL_LenderID column to MortgageDetails. INT on SQL Server and LONG on Jet
    ''' are both 32-bit integers.
    ''' </summary>
    Private Function Upgrade41() As Boolean
        'mortgage table changes
        Dim connRead As New System.Data.OleDb.OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
        Try
            connRead.Open()
        Catch ex As Exception
            MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "The Key")
            Return False
        End Try

        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then
            ExSQL(connRead, "ALTER TABLE MortgageDetails ADD MBL_LenderID INT")
            connRead.Close()
            connRead = Nothing
        Else
            ExSQL(connRead, "ALTER TABLE MortgageDetails ADD COLUMN MBL_LenderID LONG")
            connRead.Close()
            connRead = Nothing
        End If

        Return True
    End Function

    ''' <summary>
    ''' Adds a permission flag to Users, an integer grade to ClientProducts, and a 20-character
    ''' Paid_Method to both Commissions and Receipts.
    ''' </summary>
    Private Function Upgrade40() As Boolean
        Dim connRead As New System.Data.OleDb.OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
        Try
            connRead.Open()
        Catch ex As Exception
            MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "The Key")
            Return False
        End Try

        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then
            ExSQL(connRead, "ALTER TABLE Users ADD CanAssignIntroducer BIT")
            ExSQL(connRead, "ALTER TABLE ClientProducts ADD IntroductionGrade INT")
            ExSQL(connRead, "ALTER TABLE Commissions ADD Paid_Method VARCHAR(20)")
            ExSQL(connRead, "ALTER TABLE Receipts ADD Paid_Method VARCHAR(20)")
            ' The SQLCommission_View4 resource statement runs only on SQL Server, after the
            ' Paid_Method columns it follows have been added.
            ExSQL(connRead, crmResources.StringManager.GetString("SQLCommission_View4"))
            connRead.Close()
            connRead = Nothing
        Else
            ' logical is Jet's Yes/No type. Afterwards only the two Paid_Method text columns are
            ' passed to SetTextBox.
            ExSQL(connRead, "ALTER TABLE Users ADD COLUMN CanAssignIntroducer logical")
            ExSQL(connRead, "ALTER TABLE ClientProducts ADD COLUMN IntroductionGrade LONG")
            ExSQL(connRead, "ALTER TABLE Commissions ADD COLUMN Paid_Method Text(20)")
            ExSQL(connRead, "ALTER TABLE Receipts ADD COLUMN Paid_Method Text(20)")
            connRead.Close()
            connRead = Nothing
            SetTextBox("Commissions", "Paid_Method")
            SetTextBox("Receipts", "Paid_Method")
        End If

        Return True
    End Function


    ''' <summary>
    ''' Adds two text columns to Contacts, with the same exclusive-open and provider-split pattern
    ''' as the other steps.
    ''' </summary>
    Private Function Upgrade39() As Boolean
        Dim connRead As New System.Data.OleDb.OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
        Try
            connRead.Open()
        Catch ex As Exception
            MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "The Key")
            Return False
        End Try

        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then
            ExSQL(connRead, "ALTER TABLE Contacts ADD Introducer_Category VARCHAR(50)")
            ExSQL(connRead, "ALTER TABLE Contacts ADD Contact_Branch VARCHAR(50)")
            connRead.Close()
            connRead = Nothing
        Else
            ExSQL(connRead, "ALTER TABLE Contacts ADD COLUMN Introducer_Category Text(50)")
            ExSQL(connRead, "ALTER TABLE Contacts ADD COLUMN Contact_Branch Text(100)")
            connRead.Close()
            connRead = Nothing
            ' Called for each of the two new Contacts columns, after the exclusive connection is
            ' released.
            SetTextBox("Contacts", "Introducer_Category")
            SetTextBox("Contacts", "Contact_Branch")
        End If

        Return True
    End Function


    ''' <summary>
    ''' Adds a three-character discount preference and a 100-character description to ffMortgage.
    ''' </summary>
    Private Function Upgrade38() As Boolean
        'mortgage table changes
        Dim connRead As New System.Data.OleDb.OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
        Try
            connRead.Open()
        Catch ex As Exception
            MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "The Key")
            Return False
        End Try

        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then
            ExSQL(connRead, "ALTER TABLE ffMortgage ADD Pref_Discount VARCHAR(3)")
            ExSQL(connRead, "ALTER TABLE ffMortgage ADD Pref_DiscountText VARCHAR(100)")
            connRead.Close()
            connRead = Nothing
        Else
            ExSQL(connRead, "ALTER TABLE ffMortgage ADD COLUMN Pref_Discount Text(3)")
            ExSQL(connRead, "ALTER TABLE ffMortgage ADD COLUMN Pref_DiscountText Text(100)")
            connRead.Close()
            connRead = Nothing
            ' Only the 100-character text column is passed to SetTextBox; Pref_Discount is not.
            SetTextBox("ffMortgage", "Pref_DiscountText")
        End If
        Return True
    End Function


    ''' <summary>
    ''' Adds a single Branch column to Contacts, using the same pattern as every other step:
    ''' exclusive open, provider-specific ALTER, close, then SetTextBox on Jet.
    ''' </summary>
    Private Function Upgrade37() As Boolean
        Dim connRead As New System.Data.OleDb.OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
        Try
            connRead.Open()
        Catch ex As Exception
            MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "The Key")
            Return False
        End Try

        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then
            ExSQL(connRead, "ALTER TABLE Contacts ADD Branch VARCHAR(50) ")
            connRead.Close()
            connRead = Nothing
        Else
            ExSQL(connRead, "ALTER TABLE Contacts ADD Branch TEXT(50) ")
            connRead.Close()
            connRead = Nothing
            SetTextBox("Contacts", "Branch")
        End If
        ' ExSQL's outcome is not inspected, so True here only reports that the exclusive open
        ' succeeded.
        Return True
    End Function

End Class
