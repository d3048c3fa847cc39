' Applies the schema changes for upgrade steps 44 and 46 to the application's database, with one
' set of statements for SQL Server and another for Jet/Access. Each step first reopens the
' configured connection string in exclusive share mode, so it refuses to run while other users
' hold the database open, tells the user, and returns False. It then picks a dialect by looking
' for SQLOLEDB in the connection string. It sends a fixed sequence of DDL and seed statements
' through UpgradeHelpers.ExSQL on that one connection and closes it. In the Jet branch it then
' calls UpgradeHelpers.SetTextBox for chosen new text columns. Both methods read the shared
' m_DBsetting.
Imports System.Security
Imports System.Web
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Web.Mail

Partial Public Class UpgradesLegacy

    ''' <summary>
    ''' Adds the Appointments and Lists tables, seeds six MortBusinessType list items, and adds
    ''' columns to MortgageDetails, Client, ClientProducts, ffMortgage and Compliaint. The only
    ''' False return is a failed exclusive open. Nothing here inspects what ExSQL does with each
    ''' statement, so reaching the end returns True.
    ''' </summary>
    Private Function Upgrade46() As Boolean

        ' Swapping Mode=Share Deny None for Mode=Share Exclusive asks the provider for sole
        ' access. If the configured string lacks that exact text, Replace leaves it unchanged and
        ' the open uses whatever mode the string already states.
        Dim dbCN As OleDbConnection = New OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
        Try

            dbCN.Open()
        Catch ex As Exception
            ' Any exception from Open, whether a sharing conflict or another cause, gets the same
            ' all-users-out message, and the step is abandoned before any statement runs.
            DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
            Return False
        End Try


        ' LastIndexOf returns -1 when SQLOLEDB is absent and 0 when the string begins with it.
        ' Only a match further in selects the SQL Server branch; for example,
        ' Provider=SQLOLEDB;... gives index 9, since Provider= is nine characters. Every other
        ' case runs the Jet statements.
        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then

            'Version 46 004
            UpgradeHelpers.ExSQL(dbCN, "CREATE TABLE dbo.Appointments (AppointmentId bigint IDENTITY (1, 1) NOT FOR REPLICATION NOT NULL)")
            ' The table is created with only its identity key and then widened one ALTER at a
            ' time. NOT NULL columns such as StartDateTime can be added without a default because
            ' the table has just been created and holds no rows. NOT FOR REPLICATION keeps
            ' replication-agent inserts from advancing the identity.
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE Appointments ADD Subject varchar(250) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE Appointments ADD StartDateTime datetime NOT NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE Appointments ADD EndDateTime datetime NOT NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE Appointments ADD Description varchar(250) NULL")
            ' AllDayEvent and ReminderEnabled get DEFAULT (0) so later inserts that omit them
            ' still satisfy NOT NULL.
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE Appointments ADD AllDayEvent bit NOT NULL DEFAULT (0)")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE Appointments ADD ReminderEnabled bit NOT NULL DEFAULT (0)")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE Appointments ADD ReminderInterval int NULL DEFAULT (0)")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE Appointments ADD ReminderUnits int NULL DEFAULT (0)")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE Appointments ADD OwnerKey varchar(50) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE Appointments ADD RecurrenceId varchar(50) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE Appointments ADD Recurrence ntext NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE Appointments ADD OriginalStartDateTime datetime NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE Appointments ADD UserRef varchar(36) NOT NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE Appointments ADD AllProperties ntext NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE Appointments ADD EntryId varchar(255)  NULL")
            ' The primary key is added once the columns exist, on the identity column created with
            ' the table. ClientRef is appended afterwards and is not part of the key.
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE Appointments ADD PRIMARY KEY (AppointmentId)")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE Appointments ADD ClientRef varchar(50) NULL")

            'Version 46 009
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [MortgageDetails] ADD [BusinessType] varchar(250) NULL")
            ' Lists follows the same create-then-alter pattern. UID is the only column at creation
            ' and becomes the primary key once the other columns have been added.
            UpgradeHelpers.ExSQL(dbCN, "CREATE TABLE dbo.Lists (UID VARCHAR(50) NOT NULL)")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Lists] ADD [GroupName] varchar(250) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Lists] ADD [ItemValue] varchar(250) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Lists] ADD [Code] varchar(50) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Lists] ADD [Created_Date] SmallDateTime NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Lists] ADD [Created_By] varchar(50) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Lists] ADD [Last_Modified_Date] SmallDateTime NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Lists] ADD [Last_Modified_By] varchar(50) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE Lists ADD PRIMARY KEY ([UID])")
            ' The seed rows come after the primary key exists. Each INSERT calls
            ' DataAccess.uniqueKey afresh for its UID, because the key rejects a repeated value.
            ' Only UID, GroupName and ItemValue are set, so Code and the created/modified columns
            ' stay NULL.
            UpgradeHelpers.ExSQL(dbCN, "INSERT INTO LISTS (UID, GroupName, ItemValue) VALUES ('" & DataAccess.uniqueKey() & "','MortBusinessType','Prime')")
            UpgradeHelpers.ExSQL(dbCN, "INSERT INTO LISTS (UID, GroupName, ItemValue) VALUES ('" & DataAccess.uniqueKey() & "','MortBusinessType','BTL')")
            UpgradeHelpers.ExSQL(dbCN, "INSERT INTO LISTS (UID, GroupName, ItemValue) VALUES ('" & DataAccess.uniqueKey() & "','MortBusinessType','Near Prime')")
            UpgradeHelpers.ExSQL(dbCN, "INSERT INTO LISTS (UID, GroupName, ItemValue) VALUES ('" & DataAccess.uniqueKey() & "','MortBusinessType','Light Adverse')")
            UpgradeHelpers.ExSQL(dbCN, "INSERT INTO LISTS (UID, GroupName, ItemValue) VALUES ('" & DataAccess.uniqueKey() & "','MortBusinessType','Medium Adverse')")
            UpgradeHelpers.ExSQL(dbCN, "INSERT INTO LISTS (UID, GroupName, ItemValue) VALUES ('" & DataAccess.uniqueKey() & "','MortBusinessType','Heavy Adverse')")
            ' The religion and health data each use two three-character fields plus a details
            ' field. The lead-cost group holds Money amounts and SmallDateTime dates, which keep
            ' only minute precision.
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Client] ADD [Religious_1] varchar(3) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Client] ADD [Religious_2] varchar(3) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Client] ADD [ReligiousDetails] varchar(1000) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Client] ADD [GoodHealth_1] varchar(3) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Client] ADD [GoodHealth_2] varchar(3) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Client] ADD [HealthDetails] varchar(1000) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Client] ADD [SmokerDetails] varchar(1000) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Client] ADD [LeadCost] Money NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Client] ADD [LeadCostRefundAmount] Money NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Client] ADD [DateLeadCostRefundRequested] SmallDateTime NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Client] ADD [LeadCostRecieved] Money NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Client] ADD [DateLeadCostRecieved] SmallDateTime NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Client] ADD [ReasonForLeadCostRefund] varchar(50) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Client] ADD [OtherReasonForLeadCostRefund] varchar(100) NULL")

            ' DECIMAL(10,2) keeps two decimal places and at most eight digits before the point, so
            ' the largest storable value is 99999999.99.
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE ClientProducts ADD Network_Payment DECIMAL(10,2) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE ClientProducts ADD Network_Total DECIMAL(10,2) NULL")

            ' The statement text is read from the crmResources string table under the
            ' Upgrade45IntegrationReturndata key and runs only on SQL Server; the Jet branch has
            ' no counterpart.
            UpgradeHelpers.ExSQL(dbCN, crmResources.StringManager.GetString("Upgrade45IntegrationReturndata"))

            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE ffMortgage ADD Pref_OverPaymentsWithoutERP varchar(5) NULL")


            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [OutCome] varchar(250)  NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE ClientProducts ADD ProviderId varchar(64) NULL")

            ' The connection is closed inside each branch rather than after the If, and this
            ' branch makes no SetTextBox calls.
            dbCN.Close()
            dbCN = Nothing


        Else
            ' The Jet branch starts with the Users permission column, which Upgrade44 also adds on
            ' both dialects; the SQL Server branch of this step does not add it.
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE Users ADD  [CanUserEditProductDetailsAfterApplicationDateEntered] LOGICAL NULL")
            ' COUNTER is Jet's autonumber type, the Jet counterpart of the server's IDENTITY
            ' column.
            UpgradeHelpers.ExSQL(dbCN, "CREATE TABLE Appointments (AppointmentId COUNTER NOT NULL)")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE Appointments ADD Subject Text(250) NULL")
            ' As on the server, the NOT NULL DATE and logical columns are added while Appointments
            ' is still empty. Unlike the server branch, AllDayEvent and ReminderEnabled are
            ' declared without a DEFAULT.
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE Appointments ADD StartDateTime DATE NOT NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE Appointments ADD EndDateTime DATE NOT NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE Appointments ADD Description Text(250) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE Appointments ADD AllDayEvent logical NOT NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE Appointments ADD ReminderEnabled logical NOT NULL")
            ' long is Jet's 32-bit integer, matching the server's int. Below, memo is the
            ' long-text type used where the server has ntext.
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE Appointments ADD ReminderInterval long NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE Appointments ADD ReminderUnits long NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE Appointments ADD OwnerKey Text(50) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE Appointments ADD RecurrenceId Text(50) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE Appointments ADD Recurrence memo NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE Appointments ADD OriginalStartDateTime DATE NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE Appointments ADD UserRef Text(36) NOT NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE Appointments ADD AllProperties memo NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE Appointments ADD EntryId Text(255) NULL")
            ' Jet sets the primary key with CREATE INDEX ... WITH PRIMARY under the index name
            ' PriIndex, where the server branch uses ALTER TABLE ADD PRIMARY KEY.
            UpgradeHelpers.ExSQL(dbCN, "CREATE INDEX PriIndex ON Appointments (AppointmentId) WITH PRIMARY;")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE Appointments ADD ClientRef text(50) NULL")
            'Version 46 009
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [MortgageDetails] ADD [BusinessType] text(250) NULL")
            ' Jet builds Lists in a single CREATE TABLE with a named PK_LISTS constraint, so the
            ' key exists before the seed INSERTs that follow, each with its own uniqueKey UID.
            UpgradeHelpers.ExSQL(dbCN, "CREATE TABLE Lists (UID text(50) NOT NULL, [GroupName] text(250) NULL, [ItemValue] text(250) NULL, [Code] text(50) NULL, [Created_Date] date NULL, [Created_By] text(50) NULL, [Last_Modified_Date] date NULL, [Last_Modified_By] text(50) NULL, CONSTRAINT [PK_LISTS] PRIMARY KEY (UID))")
            UpgradeHelpers.ExSQL(dbCN, "INSERT INTO LISTS (UID, GroupName, ItemValue) VALUES ('" & DataAccess.uniqueKey() & "','MortBusinessType','Prime')")
            UpgradeHelpers.ExSQL(dbCN, "INSERT INTO LISTS (UID, GroupName, ItemValue) VALUES ('" & DataAccess.uniqueKey() & "','MortBusinessType','BTL')")
            UpgradeHelpers.ExSQL(dbCN, "INSERT INTO LISTS (UID, GroupName, ItemValue) VALUES ('" & DataAccess.uniqueKey() & "','MortBusinessType','Near Prime')")
            UpgradeHelpers.ExSQL(dbCN, "INSERT INTO LISTS (UID, GroupName, ItemValue) VALUES ('" & DataAccess.uniqueKey() & "','MortBusinessType','Light Adverse')")
            UpgradeHelpers.ExSQL(dbCN, "INSERT INTO LISTS (UID, GroupName, ItemValue) VALUES ('" & DataAccess.uniqueKey() & "','MortBusinessType','Medium Adverse')")
            UpgradeHelpers.ExSQL(dbCN, "INSERT INTO LISTS (UID, GroupName, ItemValue) VALUES ('" & DataAccess.uniqueKey() & "','MortBusinessType','Heavy Adverse')")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Client] ADD [Religious_1] text(3) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Client] ADD [Religious_2] text(3) NULL")
            ' The details fields use memo because Jet's Text type holds at most 255 characters,
            ' below the server's varchar(1000).
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Client] ADD [ReligiousDetails] memo NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Client] ADD [GoodHealth_1] text(3) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Client] ADD [GoodHealth_2] text(3) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Client] ADD [HealthDetails] memo NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Client] ADD [SmokerDetails] memo NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Client] ADD [LeadCost] number NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Client] ADD [LeadCostRefundAmount] number NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Client] ADD [DateLeadCostRefundRequested] date NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Client] ADD [LeadCostRecieved] number NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Client] ADD [DateLeadCostRecieved] date NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Client] ADD [ReasonForLeadCostRefund] text(50) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Client] ADD [OtherReasonForLeadCostRefund] text(100) NULL")

            ' CURRENCY is an exact fixed-point type, like the exact DECIMAL(10,2) used on the
            ' server.
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE ClientProducts ADD Network_Payment CURRENCY NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE ClientProducts ADD Network_Total CURRENCY NULL")

            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE ffMortgage ADD Pref_OverPaymentsWithoutERP text(5) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [OutCome] Text(250)  NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE ClientProducts ADD ProviderId text(64) NULL")

            ' Closing here releases the exclusive hold before the SetTextBox calls below, which
            ' take table and column names rather than this connection.
            dbCN.Close()
            dbCN = Nothing


            ' SetTextBox is called for a chosen set of the new Text and memo columns, identified
            ' by table and column name. Lists.UID, ClientProducts.ProviderId and the Appointments
            ' text columns other than ClientRef are not in that set.
            UpgradeHelpers.SetTextBox("MortgageDetails", "BusinessType")
            UpgradeHelpers.SetTextBox("Lists", "GroupName")
            UpgradeHelpers.SetTextBox("Lists", "ItemValue")
            UpgradeHelpers.SetTextBox("Lists", "Code")
            UpgradeHelpers.SetTextBox("Lists", "Created_By")
            UpgradeHelpers.SetTextBox("Lists", "Last_Modified_By")

            UpgradeHelpers.SetTextBox("Client", "Religious_1")
            UpgradeHelpers.SetTextBox("Client", "Religious_2")
            UpgradeHelpers.SetTextBox("Client", "GoodHealth_1")
            UpgradeHelpers.SetTextBox("Client", "GoodHealth_2")
            UpgradeHelpers.SetTextBox("Client", "ReligiousDetails")
            UpgradeHelpers.SetTextBox("Client", "HealthDetails")
            UpgradeHelpers.SetTextBox("Client", "SmokerDetails")
            UpgradeHelpers.SetTextBox("Client", "ReasonForLeadCostRefund")
            UpgradeHelpers.SetTextBox("Client", "OtherReasonForLeadCostRefund")
            UpgradeHelpers.SetTextBox("ffMortgage", "Pref_OverPaymentsWithoutERP")

            UpgradeHelpers.SetTextBox("Compliaint", "OutCome")

            UpgradeHelpers.SetTextBox("Appointments", "ClientRef")

        End If

        ' Reached on both branches once the exclusive open has succeeded. True reports only that
        ' the statement sequence ran to this point.
        Return True
    End Function

    ''' <summary>
    ''' Adds Priority and TaskFor to AdminTemplateItems, the Users edit-permission flag, target
    ''' dates on MortgageDetails, income-source text on Client2 and a block of complaint-handling
    ''' columns on Compliaint. It uses the same exclusive open, dialect switch and close sequence as
    ''' Upgrade46.
    ''' </summary>
    Private Function Upgrade44() As Boolean
        ' Same exclusive-mode rewrite as Upgrade46, and any open failure returns False before a
        ' statement runs.
        Dim dbCN As OleDbConnection = New OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
        Try

            dbCN.Open()
        Catch ex As Exception
            DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
            Return False
        End Try

        ' Same rule as Upgrade46: SQLOLEDB must appear past index 0 for the SQL Server statements
        ' to run.
        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then


            'version 44 020
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [AdminTemplateItems] ADD [Priority] varchar(25) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [AdminTemplateItems] ADD [TaskFor] varchar(25) NULL")
            ' Unlike the new tables in Upgrade46, these ALTERs target tables that may already hold
            ' rows. Every column added in this step is nullable, so existing rows, for example
            ' current users, receive NULL instead of needing a value.
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE Users ADD  [CanUserEditProductDetailsAfterApplicationDateEntered] [bit] NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [MortgageDetails] ADD [Target_Completion_Date] SmallDateTime NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [MortgageDetails] ADD [Target_Offered_Date] SmallDateTime NULL")
            ' Client2 gains four income-source columns in this step: Other_IncomeFrom_1,
            ' Other_IncomeFrom_2, Other_IncomeFrom and Other_Income_2_From.
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Client2] ADD [Other_IncomeFrom_1] varchar(500) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Client2] ADD [Other_IncomeFrom_2] varchar(500) NULL")

            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [MortgageDetails] ADD [Target_Completion_Date] SmallDateTime NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [MortgageDetails] ADD [Target_Offered_Date] SmallDateTime NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Client2] ADD [Other_IncomeFrom] varchar(500) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Client2] ADD [Other_Income_2_From] varchar(500) NULL")

            ' The Compliaint columns fall into groups: bit flags for each referral or payment
            ' event, SmallDateTime for when it happened, Money for amounts, and short varchar
            ' fields for names and outcomes.
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [ComplaintAgainst] varchar(100) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [ComplaintAgainst_UserRef] varchar(50) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [DateOfSale] SmallDateTime NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [CASStatusAtSale] Varchar(100) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [ComplianceOfficer] Varchar(100)  NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [Supervisor] Varchar(100)  NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [FOSReferral] bit NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [FOSDecisionDate] SmallDateTime NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [FOSUpheld] Varchar(10)  NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [FOSFee] Money NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [FOSAmountPayOut] Money NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [ThirdPartyReferral] bit NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [ThirdPartyName] Varchar(250)  NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [ThirdPartyPartialOrFullReferral] Varchar(10) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [ThirdPartyReferralDate] SmallDateTime NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [ThirdPartyCompliantantNotifiedDate] SmallDateTime NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [PIINotified] bit NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [PIINotifiedDate] SmallDateTime NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [PIIApprovedDate] SmallDateTime NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [PaymentOfferedToClient] bit NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [PaymentSent] bit NULL")
            ' Each Reason_ column is a separate nullable bit, so a complaint can carry several
            ' reasons at once and an unset reason stays NULL.
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [Reason_Managing] bit NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [Reason_Calls] bit NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [Reason_Lender] bit NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [Reason_Product] bit NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [Reason_Updates] bit NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [Reason_Mislead] bit NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [Reason_Documentation] bit NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [Reason_Delayed] bit NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [Reason_LostDocuments] bit NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [Reason_Behaviour] bit NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [Reason_NoClearReason] bit NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [Withdrawn] bit NULL")

            ' Runs the statement stored under the Upgrade44GetCompanyFromContacts resource key
            ' after all the column changes above. It runs only on SQL Server; the Jet branch has
            ' no counterpart.
            UpgradeHelpers.ExSQL(dbCN, crmResources.StringManager.GetString("Upgrade44GetCompanyFromContacts"))

            dbCN.Close()
            dbCN = Nothing
        Else
            'version 44 020
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [AdminTemplateItems] ADD [Priority] text(25) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [AdminTemplateItems] ADD [TaskFor] text(25) NULL")
            ' LOGICAL creates a Jet Yes/No column, the counterpart of the server's bit.
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE Users ADD  [CanUserEditProductDetailsAfterApplicationDateEntered] LOGICAL NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [MortgageDetails] ADD [Target_Completion_Date] Date NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [MortgageDetails] ADD [Target_Offered_Date] Date NULL")
            ' Client2's income-source fields become memo here because the server's varchar(500)
            ' exceeds the 255-character limit of Jet Text.
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Client2] ADD [Other_IncomeFrom_1] Memo NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Client2] ADD [Other_IncomeFrom_2] Memo NULL")

            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [MortgageDetails] ADD [Target_Completion_Date] Date NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [MortgageDetails] ADD [Target_Offered_Date] Date NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Client2] ADD [Other_IncomeFrom] Memo NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Client2] ADD [Other_Income_2_From] Memo NULL")

            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [ComplaintAgainst] text(100) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [ComplaintAgainst_UserRef] text(50) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [DateOfSale] date NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [CASStatusAtSale] Text(100) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [ComplianceOfficer] Text(100) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [Supervisor] Text(100) NULL")
            ' This branch mixes bit and logical. Both are Jet names for the Yes/No type, so
            ' columns such as FOSReferral and Withdrawn get the same type as the logical ones.
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [FOSReferral] bit NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [FOSDecisionDate] date NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [FOSUpheld] Text(10)  NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [FOSFee] number NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [FOSAmountPayOut] number NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [ThirdPartyReferral] logical NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [ThirdPartyName] Text(250) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [ThirdPartyPartialOrFullReferral] Text(10) NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [ThirdPartyReferralDate] date NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [ThirdPartyCompliantantNotifiedDate] date NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [PIINotified] bit NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [PIINotifiedDate] date NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [PIIApprovedDate] date NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [PaymentOfferedToClient] logical NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [PaymentSent] logical NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [Reason_Managing] logical NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [Reason_Calls] logical NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [Reason_Lender] logical NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [Reason_Product] logical NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [Reason_Updates] logical NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [Reason_Mislead] logical NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [Reason_Documentation] logical NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [Reason_Delayed] logical NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [Reason_LostDocuments] logical NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [Reason_Behaviour] logical NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [Reason_NoClearReason] logical NULL")
            UpgradeHelpers.ExSQL(dbCN, "ALTER TABLE [Compliaint] ADD [Withdrawn] bit NULL")

            ' Closing before SetTextBox releases the exclusive hold, as in Upgrade46.
            dbCN.Close()
            dbCN = Nothing

            'Version 44 020
            UpgradeHelpers.SetTextBox("Compliaint", "ComplaintAgainst")
            ' SetTextBox is called only for the eight new Compliaint Text(n) columns in this step.
            ' The AdminTemplateItems and Client2 text and memo columns added above are not passed
            ' to it.
            UpgradeHelpers.SetTextBox("Compliaint", "ComplaintAgainst_UserRef")
            UpgradeHelpers.SetTextBox("Compliaint", "CASStatusAtSale")
            UpgradeHelpers.SetTextBox("Compliaint", "ComplianceOfficer")
            UpgradeHelpers.SetTextBox("Compliaint", "Supervisor")
            UpgradeHelpers.SetTextBox("Compliaint", "FOSUpheld")
            UpgradeHelpers.SetTextBox("Compliaint", "ThirdPartyName")
            UpgradeHelpers.SetTextBox("Compliaint", "ThirdPartyPartialOrFullReferral")

        End If

        ' As in Upgrade46, True follows any successful open, whichever branch ran.
        Return True
    End Function

End Class
