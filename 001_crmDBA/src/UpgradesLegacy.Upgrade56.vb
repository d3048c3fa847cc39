' Upgrades the database schema in one step. It opens an exclusive OleDb connection and then runs a
' fixed sequence of DDL and seed-data statements through UpgradeHelpers.ExSQL. The provider named
' in the connection string picks one of two parallel scripts. One is a SQL Server script using
' varchar, int, decimal and T-SQL join syntax; the other uses text, long, memo, logical and
' double. Both scripts add columns, create the ContactHistory, LanvalorContactHistory and
' FactFindChangeHistory tables, reseed several Lists groups, and rebuild the SalesInfo and
' ffMortgage primary keys on (ClientRef, UID). The second script closes the connection and then
' calls UpgradeHelpers.SetTextBox for many of its new text columns.
Imports System.Data.OleDb

Partial Public Class UpgradesLegacy

    ''' <summary>
    ''' Returns False without running any statement when the exclusive open fails; otherwise it runs
    ''' the chosen branch top to bottom and returns True. Order inside a branch matters: a column
    ''' must exist before an UPDATE fills it, a table before a key refers to it, and old keys must
    ''' go before new ones are added.
    ''' </summary>
    Private Function Upgrade56() As Boolean
        ' Swapping the share mode asks the provider for sole access, so the open fails while
        ' another user holds the database. Example: "...;Mode=Share Deny None;..." becomes
        ' "...;Mode=Share Exclusive;...". If the connect string lacks that exact substring,
        ' Replace leaves it unchanged and no exclusive mode is requested.
        Dim oConn As New OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
        Dim strSQL As String = ""
        Try
            oConn.Open()
        Catch ex As Exception
            ' Any exception from Open lands here, including one from a malformed connect string,
            ' and each case shows the same message about other users.
            DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
            Return False
        End Try
        ' The SQL Server script runs only when "SQLOLEDB" is found past the first character. For
        ' example, "Provider=SQLOLEDB;..." gives index 9 and takes this branch. A string that
        ' starts with "SQLOLEDB" gives 0 and takes the Else branch, as does one without it (-1).
        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [StatusActions] ADD [DocRef] varchar(20) NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [StatusActions] ADD [ActionOccurance] varchar(50) NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [StatusActions] ADD [DueDaysFrom] varchar(50) NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [StatusActions] ADD [TaskStatus] varchar(20) NULL")
            ' ALTER COLUMN keeps existing values and widens these two columns to 250 characters.
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [StatusActions] ALTER COLUMN [ProductType] varchar(250) NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [StatusActions] ALTER COLUMN [Status] varchar(250) NULL")

            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [Client] ADD [UKRights_1] varchar(50) NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [Client] ADD [UKRights_2] varchar(50) NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [Client] ADD [VisaMonths_1] int NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [Client] ADD [VisaMonths_2] int NULL")

            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [Client2] ADD [NumberOfDependants_1] int NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [Client2] ADD [NumberOfDependants_2] int NULL")

            ' The column has to exist before the next statement copies FactFindComplete into it,
            ' so every existing row starts with its reviewed date equal to its completed date.
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [Client2] ADD [FactFindReviewed] DateTime NULL")
            UpgradeHelpers.ExSQL(oConn, "Update Client2 Set FactFindReviewed = FactFindComplete")

            ' Dropping the column discards whatever values it held; nothing copies them first.
            strSQL = "ALTER TABLE dbo.Client2 DROP COLUMN InitialProductRequired"
            UpgradeHelpers.ExSQL(oConn, strSQL)

            ' SQL Server accepts several columns in one ADD clause separated by commas, so both
            ' columns are added in a single statement.
            strSQL = "ALTER TABLE dbo.Client2 ADD InitialClientPosition varchar(50) NULL,InitialClientStatus varchar(50) NULL"
            UpgradeHelpers.ExSQL(oConn, strSQL)

            strSQL = "ALTER TABLE dbo.Contacts ADD ContactReference varchar(50) NULL,Status varchar(20) NULL"
            UpgradeHelpers.ExSQL(oConn, strSQL)
            ' With no WHERE clause, every existing contact is marked Active, not only rows that
            ' lacked a status.
            strSQL = "Update Contacts Set Status='Active' "
            UpgradeHelpers.ExSQL(oConn, strSQL)

            ' XmlData holds small XML fragments like those inserted below; in this branch it is
            ' capped at 4096 characters.
            strSQL = "ALTER TABLE dbo.Lists ADD DisplaySequence int NULL,Status varchar(64) NULL,XmlData varchar(4096) NULL"
            UpgradeHelpers.ExSQL(oConn, strSQL)

            'Insert the new standard items
            UpgradeHelpers.ExSQL(oConn, "DELETE FROM LISTS WHERE GroupName = 'LanvalorClientStatus'")
            ' Deleting the whole group first means a rerun leaves one copy of each item rather
            ' than duplicates. Each row takes its UID from its own DataAccess.uniqueKey call, and
            ' DisplaySequence 1 to 5 fixes the order the items are listed in.
            UpgradeHelpers.ExSQL(oConn, "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('" & DataAccess.uniqueKey() & "','LanvalorClientStatus','Applicant','Active',1)")
            UpgradeHelpers.ExSQL(oConn, "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('" & DataAccess.uniqueKey() & "','LanvalorClientStatus','Viewer','Active',2)")
            UpgradeHelpers.ExSQL(oConn, "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('" & DataAccess.uniqueKey() & "','LanvalorClientStatus','Market Appraisal','Active',3)")
            UpgradeHelpers.ExSQL(oConn, "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('" & DataAccess.uniqueKey() & "','LanvalorClientStatus','Instruction','Active',4)")
            UpgradeHelpers.ExSQL(oConn, "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('" & DataAccess.uniqueKey() & "','LanvalorClientStatus','Offer','Active',5)")

            ' These two options set no Status or DisplaySequence, so both stay NULL; the choice is
            ' carried by the dpaoptout value inside XmlData, yes for opting out and no otherwise.
            UpgradeHelpers.ExSQL(oConn, "DELETE FROM LISTS WHERE GroupName = 'dpaoptions'")
            UpgradeHelpers.ExSQL(oConn, "INSERT INTO LISTS (UID, GroupName, ItemValue, XmlData) VALUES ('" & DataAccess.uniqueKey() & "','dpaoptions','I do not wish to receive information on other products','<xmldata><dpaoptout>yes</dpaoptout></xmldata>')")
            UpgradeHelpers.ExSQL(oConn, "INSERT INTO LISTS (UID, GroupName, ItemValue, XmlData) VALUES ('" & DataAccess.uniqueKey() & "','dpaoptions','I am happy to receive information on other products','<xmldata><dpaoptout>no</dpaoptout></xmldata>')")
            UpgradeHelpers.ExSQL(oConn, "DELETE FROM LISTS WHERE GroupName = 'ContactHistorytype'")
            ' In this branch each contact type carries an ismeeting flag in XmlData: 1 for the two
            ' meeting types and 0 for Telephone, Email and Post.
            UpgradeHelpers.ExSQL(oConn, "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence, XmlData) VALUES ('" & DataAccess.uniqueKey() & "','ContactHistorytype','Telephone','Active',1,'<xmldata><ismeeting>0</ismeeting></xmldata>')")
            UpgradeHelpers.ExSQL(oConn, "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence, XmlData) VALUES ('" & DataAccess.uniqueKey() & "','ContactHistorytype','Meeting - Branch','Active',2,'<xmldata><ismeeting>1</ismeeting></xmldata>')")
            UpgradeHelpers.ExSQL(oConn, "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence, XmlData) VALUES ('" & DataAccess.uniqueKey() & "','ContactHistorytype','Meeting - Home Visit','Active',3,'<xmldata><ismeeting>1</ismeeting></xmldata>')")
            UpgradeHelpers.ExSQL(oConn, "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence, XmlData) VALUES ('" & DataAccess.uniqueKey() & "','ContactHistorytype','Email','Active',4,'<xmldata><ismeeting>0</ismeeting></xmldata>')")
            UpgradeHelpers.ExSQL(oConn, "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence, XmlData) VALUES ('" & DataAccess.uniqueKey() & "','ContactHistorytype','Post','Active',5,'<xmldata><ismeeting>0</ismeeting></xmldata>')")
            UpgradeHelpers.ExSQL(oConn, "DELETE FROM LISTS WHERE GroupName = 'lanvalorourservices'")
            ' The three service rows differ only in the lanvalorservicecategory value, Looking,
            ' Found or Remortgage, which pairs each description with a category.
            UpgradeHelpers.ExSQL(oConn, "INSERT INTO LISTS (UID, GroupName, ItemValue, XmlData) VALUES ('" & DataAccess.uniqueKey() & "','lanvalorourservices','Services available to customers still looking for a property','<xmldata><lanvalorservicecategory>Looking</lanvalorservicecategory></xmldata>')")
            UpgradeHelpers.ExSQL(oConn, "INSERT INTO LISTS (UID, GroupName, ItemValue, XmlData) VALUES ('" & DataAccess.uniqueKey() & "','lanvalorourservices','Services available to customers who have found a property','<xmldata><lanvalorservicecategory>Found</lanvalorservicecategory></xmldata>')")
            UpgradeHelpers.ExSQL(oConn, "INSERT INTO LISTS (UID, GroupName, ItemValue, XmlData) VALUES ('" & DataAccess.uniqueKey() & "','lanvalorourservices','Services available to customers wanting to remortgage their property','<xmldata><lanvalorservicecategory>Remortgage</lanvalorservicecategory></xmldata>')")

            'Add the new table structures
            strSQL = "CREATE TABLE [dbo].[ContactHistory](" & _
                        "[ClientRef] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL," & _
                        "[UID] [nvarchar](30) NOT NULL," & _
                        "[Created_Date] [smalldatetime] NULL," & _
                        "[Created_By] [nvarchar](30) NULL," & _
                        "[Last_Modified_Date] [smalldatetime] NULL," & _
                        "[Last_Modified_By] [nvarchar](30) NULL," & _
                        "[ContactDateTime] [datetime] NOT NULL," & _
                        "[HasContactTime] [bit] NOT NULL," & _
                        "[ContactType] [varchar](50) NOT NULL," & _
                        "[Purpose] [varchar](256) NULL," & _
                        "[MeetingOutcome] [varchar](50) NULL," & _
                        "[NextMeetingDateTime] [datetime] NULL," & _
                        "[HasNextMeetingTime] [bit] NULL," & _
                        "CONSTRAINT [PK_ContactHistory] PRIMARY KEY CLUSTERED " & _
                        "(ClientRef,UID))"
            ' The primary key is the pair (ClientRef, UID), so the same UID may appear under
            ' different clients but only once per client.
            UpgradeHelpers.ExSQL(oConn, strSQL)
            ' WITH CHECK validates existing rows, which here is trivial because the table was just
            ' created. SQL Server requires Client.ClientRef to be covered by a primary key or
            ' unique constraint for this statement to succeed.
            strSQL = "ALTER TABLE [dbo].[ContactHistory] WITH CHECK ADD CONSTRAINT [FK_ClientContact_Client] FOREIGN KEY([ClientRef]) " & _
                    "REFERENCES [dbo].[Client]([ClientRef])"
            UpgradeHelpers.ExSQL(oConn, strSQL)

            ' This table shares the (ClientRef, UID) key of ContactHistory, so each row extends
            ' one contact history entry with loan details.
            strSQL = "CREATE TABLE [dbo].[LanvalorContactHistory]([ClientRef] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL," & _
                        "[UID] [nvarchar](30) NOT NULL,[Created_Date] [smalldatetime] NULL,[Created_By] [nvarchar](30) NULL," & _
                        "[Last_Modified_Date] [smalldatetime] NULL,[Last_Modified_By] [nvarchar](30) NULL,[LoanAmount] [int] NULL," & _
                        "[Lender] [varchar](250) NULL,[SUNPtype] [char](3) NULL," & _
                        "CONSTRAINT [PK_LanvalorContactHistory] PRIMARY KEY CLUSTERED (" & _
                        "ClientRef,UID))"
            UpgradeHelpers.ExSQL(oConn, strSQL)
            ' This key needs ContactHistory to exist first. Both key columns must keep the same
            ' types in the two tables (varchar(50) and nvarchar(30)). Every LanvalorContactHistory
            ' row must match a ContactHistory row on both ClientRef and UID.
            strSQL = "ALTER TABLE [dbo].[LanvalorContactHistory] WITH CHECK ADD CONSTRAINT [FK_LanvalorContactHistory_ContactHistory] FOREIGN KEY([ClientRef], [UID]) REFERENCES [dbo].[ContactHistory]([ClientRef], [UID])"
            UpgradeHelpers.ExSQL(oConn, strSQL)
            ' Widening Contact_Name to 101 keeps existing names intact.
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [Contacts] ALTER COLUMN [Contact_Name] varchar(101) NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [Contacts] ADD [Status] varchar(10) NULL")

            ' The SetupValues row is deleted and reinserted so exactly one ExternalSubmissionURL
            ' entry exists, with no value filled in yet.
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [Client] ADD [ExternalSubmissionRef] varchar(100) NULL")
            UpgradeHelpers.ExSQL(oConn, "DELETE FROM SetupValues WHERE FieldName = 'ExternalSubmissionURL'")
            UpgradeHelpers.ExSQL(oConn, "INSERT INTO SetupValues ( UID, FieldName, FieldValue ) VALUES ('" & DataAccess.uniqueKey() & "', 'ExternalSubmissionURL','')")

            ' decimal(10,2) stores up to 8 digits before the point and 2 after, for example
            ' 12345678.99.
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE SalesInfo ADD MortgagePayment decimal(10,2) NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE SalesInfo ADD TermAssurance_1 decimal(10,2) NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE SalesInfo ADD TermAssurance_2 decimal(10,2) NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE SalesInfo ADD ASUPremium decimal(10,2) NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE SalesInfo ADD BCPremium decimal(10,2) NULL")

            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [ffMortgage] ADD [EquityAvailable] int NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [ffMortgage] ADD [CostOfMoving] int NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [ffProperty] ADD [FortyPercentOccupationBTL] varchar(3) NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [ffProperty] ADD [MainReasonForBuyingBTL] varchar(100) NULL")
            ' The column is nullable, so existing commitments get NULL rather than false.
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [ffCommitments] ADD TobeRepaidBeforeCompletion bit NULL")

            ' The three-part key lets one client have change records for several sales (SalesUID),
            ' each with its own UID.
            UpgradeHelpers.ExSQL(oConn, "CREATE TABLE dbo.FactFindChangeHistory(ClientRef varchar(50) NOT NULL,SalesUID varchar(50) NOT NULL," & _
                "UID varchar(30) NOT NULL,Created_Date smalldatetime NULL,Created_By varchar(30) NULL,Last_Modified_Date smalldatetime NULL,Last_Modified_By varchar(30) NULL," & _
                "Area varchar(100) NULL,Question varchar(250) NULL,Applicant varchar(5) NULL,PreviousValue varchar(250) NULL,NewValue varchar(250) NULL," & _
                "CONSTRAINT PK_FactFindChangeHistory PRIMARY KEY CLUSTERED (ClientRef,SalesUID,UID))")
            ' SQL Server only accepts a NOT NULL column on a table that already has rows when a
            ' default is given; existing users get 0.
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [Users] ADD [CanAttachDocsWhenReadOnly] bit NOT NULL DEFAULT (0)")

            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE Appointments ADD UID varchar(50) NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE Appointments ADD ProductId varchar(50) NULL")

            ' As with ExternalSubmissionURL, delete-then-insert keeps a single CompanyRef row.
            UpgradeHelpers.ExSQL(oConn, "DELETE FROM SetupValues WHERE FieldName = 'CompanyRef'")
            UpgradeHelpers.ExSQL(oConn, "INSERT INTO SetupValues ( UID, FieldName, FieldValue ) VALUES ('" & DataAccess.uniqueKey() & "', 'CompanyRef','')")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [Contacts] ALTER COLUMN [notes] varchar(250) NULL")

            ' The default 0 fills every existing client with a false value so the NOT NULL rule
            ' holds.
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [Client] ADD [LockedOffline] bit NOT NULL DEFAULT (0)")

            ' These SalesInfoUID columns tie fact-find and product rows to a particular SalesInfo
            ' row instead of only to the client.
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [ffMortgage] ADD [SalesInfoUID] varchar(50) NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [ffMortgage] ADD [InterestOnly_Amount] int NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [ffInsurance] ADD [SalesInfoUID] varchar(50) NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [ffProperty] ADD [SalesInfoUID] varchar(50) NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [ClientProducts] ADD [SalesInfoUID] varchar(50) NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [ClientProducts] ALTER COLUMN [Holder] varchar(102) NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [ClientTasks] ADD AppointmentUID varchar(50) NULL")

            ' This runs before UID is altered and the key is added, because SQL Server refuses
            ' ALTER COLUMN on a column used by an index or key and a table can hold only one
            ' primary key.
            DropkeysSQL(oConn, "SalesInfo", "IX_sale")
            ' Primary key columns must be NOT NULL, so UID is made NOT NULL before the key on the
            ' next line; this fails if any row still has a NULL UID.
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [SalesInfo] ALTER COLUMN [UID] varchar(50) NOT NULL")
            ' Adding the key fails if two SalesInfo rows share the same ClientRef and UID.
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE SalesInfo ADD PRIMARY KEY (ClientRef,UID)")

            ' The join is on ClientRef only. When a client has a single SalesInfo row, each of
            ' that client's ffMortgage rows gets that row's UID. When a client has two SalesInfo
            ' rows, SQL Server assigns the UID of one of them with no rule for which. Rows without
            ' a matching client keep NULL.
            UpgradeHelpers.ExSQL(oConn, "UPDATE ffMortgage SET ffMortgage.SalesInfoUID =  SalesInfo.UID FROM ffMortgage INNER JOIN SalesInfo ON ffMortgage.ClientRef = SalesInfo.ClientRef")
            DropkeysSQL(oConn, "ffMortgage", "")
            ' The ffMortgage key becomes (ClientRef, UID); duplicate pairs would make this
            ' statement fail.
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE ffMortgage ADD PRIMARY KEY (ClientRef, UID)")

            ' Runs the SQL text held in the project resource ClientUKRightsColumnUpdates, after
            ' the UKRights columns were added further up.
            UpgradeHelpers.ExSQL(oConn, My.Resources.ClientUKRightsColumnUpdates)

            ' Changing to nvarchar(100) keeps existing text while allowing Unicode characters and
            ' a longer value.
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [Client] ALTER COLUMN [Employment_Status_1] nvarchar(100) NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [Client] ALTER COLUMN [Employment_Status_2] nvarchar(100) NULL")

            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [MortgageDetails] ADD  [ERP_Applicable] varchar(3) NULL")

            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [ffMortgage] ADD [AdditionalBorrowing] varchar(3) NULL")

            ' The SQL Server branch ends here; no SetTextBox calls follow it.
            oConn.Close()
            oConn = Nothing
        Else
            ' This branch writes the same changes with text(n), long, memo, logical and double in
            ' place of varchar, int, decimal and bit.
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [StatusActions] ADD [DocRef] text(20) NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [StatusActions] ADD [ActionOccurance] text(50) NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [StatusActions] ADD [DueDaysFrom] text(50) NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [StatusActions] ADD [TaskStatus] text(20) NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [StatusActions] ALTER COLUMN [ProductType] text(250) NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [StatusActions] ALTER COLUMN [Status] text(250) NULL")

            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [Client] ADD [VisaMonths_1] long NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [Client] ADD [VisaMonths_2] long NULL")

            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [Client2] ADD [NumberOfDependants_1] long NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [Client2] ADD [NumberOfDependants_2] long NULL")


            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [Client] ADD [VisaMonths_1] long NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [Client] ADD [VisaMonths_2] long NULL")

            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [Client2] ADD [NumberOfDependants_1] long NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [Client2] ADD [NumberOfDependants_2] long NULL")


            ' Dropping and re-adding FactFindReviewed recreates it as DateTime before the values
            ' are copied from FactFindComplete below.
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [Client2] DROP COLUMN [FactFindReviewed]")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [Client2] ADD [FactFindReviewed] DateTime NULL")

            UpgradeHelpers.ExSQL(oConn, "Update Client2 Set FactFindReviewed = FactFindComplete")

            ' As in the other branch, any data in InitialProductRequired is lost.
            strSQL = "ALTER TABLE Client2 DROP COLUMN InitialProductRequired"
            UpgradeHelpers.ExSQL(oConn, strSQL)

            strSQL = "ALTER TABLE Client2 ADD InitialClientPosition text(50) NULL,InitialClientStatus text(50) NULL"
            UpgradeHelpers.ExSQL(oConn, strSQL)

            strSQL = "ALTER TABLE Contacts ADD ContactReference text(50) NULL,Status text(20) NULL"
            UpgradeHelpers.ExSQL(oConn, strSQL)
            ' Every existing contact is set to Active, since there is no WHERE clause.
            strSQL = "Update Contacts Set Status='Active' "
            UpgradeHelpers.ExSQL(oConn, strSQL)

            ' memo has no 4096-character cap, unlike the varchar XmlData in the SQL Server branch.
            strSQL = "ALTER TABLE Lists ADD DisplaySequence long NULL,Status text(64) NULL,XmlData memo NULL"
            UpgradeHelpers.ExSQL(oConn, strSQL)

            'Insert the new standard items
            UpgradeHelpers.ExSQL(oConn, "DELETE FROM LISTS WHERE GroupName = 'LanvalorClientStatus'")
            UpgradeHelpers.ExSQL(oConn, "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('" & DataAccess.uniqueKey() & "','LanvalorClientStatus','Applicant','Active',1)")
            UpgradeHelpers.ExSQL(oConn, "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('" & DataAccess.uniqueKey() & "','LanvalorClientStatus','Viewer','Active',2)")
            UpgradeHelpers.ExSQL(oConn, "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('" & DataAccess.uniqueKey() & "','LanvalorClientStatus','Market Appraisal','Active',3)")
            UpgradeHelpers.ExSQL(oConn, "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('" & DataAccess.uniqueKey() & "','LanvalorClientStatus','Instruction','Active',4)")
            UpgradeHelpers.ExSQL(oConn, "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('" & DataAccess.uniqueKey() & "','LanvalorClientStatus','Offer','Active',5)")

            UpgradeHelpers.ExSQL(oConn, "DELETE FROM LISTS WHERE GroupName = 'dpaoptions'")
            UpgradeHelpers.ExSQL(oConn, "INSERT INTO LISTS (UID, GroupName, ItemValue, XmlData) VALUES ('" & DataAccess.uniqueKey() & "','dpaoptions','I do not wish to receive information on other products','<xmldata><dpaoptout>yes</dpaoptout></xmldata>')")
            UpgradeHelpers.ExSQL(oConn, "INSERT INTO LISTS (UID, GroupName, ItemValue, XmlData) VALUES ('" & DataAccess.uniqueKey() & "','dpaoptions','I am happy to receive information on other products','<xmldata><dpaoptout>no</dpaoptout></xmldata>')")
            UpgradeHelpers.ExSQL(oConn, "DELETE FROM LISTS WHERE GroupName = 'ContactHistorytype'")
            ' In this branch the contact types carry no XmlData, so no ismeeting flag is stored
            ' for them.
            UpgradeHelpers.ExSQL(oConn, "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('" & DataAccess.uniqueKey() & "','ContactHistorytype','Telephone','Active',1)")
            UpgradeHelpers.ExSQL(oConn, "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('" & DataAccess.uniqueKey() & "','ContactHistorytype','Meeting - Branch','Active',2)")
            UpgradeHelpers.ExSQL(oConn, "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('" & DataAccess.uniqueKey() & "','ContactHistorytype','Meeting - Home Visit','Active',3)")
            UpgradeHelpers.ExSQL(oConn, "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('" & DataAccess.uniqueKey() & "','ContactHistorytype','Email','Active',4)")
            UpgradeHelpers.ExSQL(oConn, "INSERT INTO LISTS (UID, GroupName, ItemValue, Status ,DisplaySequence) VALUES ('" & DataAccess.uniqueKey() & "','ContactHistorytype','Post','Active',5)")
            UpgradeHelpers.ExSQL(oConn, "DELETE FROM LISTS WHERE GroupName = 'lanvalorourservices'")
            UpgradeHelpers.ExSQL(oConn, "INSERT INTO LISTS (UID, GroupName, ItemValue, XmlData) VALUES ('" & DataAccess.uniqueKey() & "','lanvalorourservices','Services available to customers still looking for a property','<xmldata><lanvalorservicecategory>Looking</lanvalorservicecategory></xmldata>')")
            UpgradeHelpers.ExSQL(oConn, "INSERT INTO LISTS (UID, GroupName, ItemValue, XmlData) VALUES ('" & DataAccess.uniqueKey() & "','lanvalorourservices','Services available to customers who have found a property','<xmldata><lanvalorservicecategory>Found</lanvalorservicecategory></xmldata>')")
            UpgradeHelpers.ExSQL(oConn, "INSERT INTO LISTS (UID, GroupName, ItemValue, XmlData) VALUES ('" & DataAccess.uniqueKey() & "','lanvalorourservices','Services available to customers wanting to remortgage their property','<xmldata><lanvalorservicecategory>Remortgage</lanvalorservicecategory></xmldata>')")

            'Add the new table structures
            strSQL = "CREATE TABLE ContactHistory(ClientRef Text(50) NOT NULL,UID Text(30) NOT NULL,Created_Date Date NULL,Created_By Text(30) NULL," & _
                        "Last_Modified_Date Date NULL,Last_Modified_By Text(30) NULL,ContactDateTime Date NOT NULL,HasContactTime Logical NOT NULL,ContactType Text(50) NOT NULL,Purpose Text(255) NULL," & _
                        "MeetingOutcome Text(50) NULL,NextMeetingDateTime Date NULL,HasNextMeetingTime Logical NULL,CONSTRAINT PK_ContactHistory PRIMARY KEY (ClientRef,UID))"
            ' No foreign keys are created for ContactHistory or LanvalorContactHistory in this
            ' branch; only their primary keys tie rows together.
            UpgradeHelpers.ExSQL(oConn, strSQL)

            strSQL = "CREATE TABLE LanvalorContactHistory(ClientRef Text(50) NOT NULL,UID Text(30) NOT NULL,Created_Date Date NULL," & _
                        "Created_By Text(30) NULL,Last_Modified_Date Date NULL,Last_Modified_By Text(30) NULL,LoanAmount Long NULL,Lender Text(250) NULL,SUNPtype Text(3) NULL," & _
                        "CONSTRAINT PK_LanvalorContactHistory PRIMARY KEY (ClientRef,UID))"
            UpgradeHelpers.ExSQL(oConn, strSQL)
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [Contacts] ALTER COLUMN [Contact_Name] text(101) NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [Contacts] ALTER COLUMN [Notes] text(250) NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [Contacts] ALTER COLUMN [Online_username] text(100) NULL")

            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [ClientAdmin] ALTER COLUMN [ProductStatus] text(25) NULL")

            ' Unlike the SQL Server branch, no default is given for this NOT NULL column.
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [Client] ADD [LockedOffline] logical NOT NULL")

            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [ffMortgage] ADD [SalesInfoUID] text(50) NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [ffMortgage] ADD [InterestOnly_Amount] Long NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [ffInsurance] ADD [SalesInfoUID] text(50) NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [ffProperty] ADD [SalesInfoUID] text(50) NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [ClientProducts] ADD [SalesInfoUID] text(50) NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [ClientProducts] ALTER COLUMN [Holder] text(102) NULL")
            ' The SalesInfo primary key is rebuilt as the index PriIndex on (ClientRef, UID);
            ' creating it fails if duplicate pairs exist.
            UpgradeHelpers.ExSQL(oConn, "DROP INDEX PriIndex ON SalesInfo")
            UpgradeHelpers.ExSQL(oConn, "CREATE INDEX PriIndex ON SalesInfo (ClientRef,UID) WITH PRIMARY;")

            ' This branch uses the UPDATE ... INNER JOIN ... SET form instead of UPDATE ... FROM,
            ' with the same ClientRef-only join as the other branch.
            UpgradeHelpers.ExSQL(oConn, "UPDATE ffMortgage INNER JOIN SalesInfo ON ffMortgage.ClientRef = SalesInfo.ClientRef SET ffMortgage.SalesInfoUID = [SalesInfo].[UID]")
            ' Making SalesInfoUID NOT NULL needs every ffMortgage row to have received a value
            ' from the update above.
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [ffMortgage] ALTER COLUMN [SalesInfoUID] text(50) NOT NULL")

            UpgradeHelpers.ExSQL(oConn, "DROP INDEX PriIndex ON ffMortgage")
            ' The ffMortgage primary key becomes (ClientRef, UID), matching the key set in the SQL
            ' Server branch.
            UpgradeHelpers.ExSQL(oConn, "CREATE INDEX PriIndex ON ffMortgage (ClientRef,UID) WITH PRIMARY;")

            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [ffMortgage] ADD [EquityAvailable] long NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [ffMortgage] ADD [CostOfMoving] long NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [ffProperty] ADD [FortyPercentOccupationBTL] TEXT (3) NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [ffProperty] ADD [MainReasonForBuyingBTL] TEXT (100) NULL")

            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [Client] ADD [ExternalSubmissionRef] text(100) NULL")

            ' double stores these amounts as floating point rather than as the fixed two-decimal
            ' values used in the SQL Server branch.
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE SalesInfo ADD MortgagePayment double NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE SalesInfo ADD TermAssurance_1 double NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE SalesInfo ADD TermAssurance_2 double NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE SalesInfo ADD ASUPremium double NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE SalesInfo ADD BCPremium double NULL")

            ' This statement uses the ADD COLUMN form, while the neighbouring ones use plain ADD.
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [ffCommitments] ADD COLUMN ToBeRepaidBeforeCompletion Logical")

            UpgradeHelpers.ExSQL(oConn, "CREATE TABLE FactFindChangeHistory(ClientRef Text(50) NOT NULL,SalesUID Text(50) NOT NULL," & _
                "UID Text(30) NOT NULL,Created_Date Date NULL,Created_By Text(30) NULL,Last_Modified_Date Date NULL,Last_Modified_By Text(30) NULL," & _
                "Area text(100) NULL,Question Text(250) NULL,Applicant Text(5) NULL,PreviousValue Text(250) NULL,NewValue Text(250) NULL," & _
                "CONSTRAINT PK_FactFindChangeHistory PRIMARY KEY (ClientRef,SalesUID,UID))")

            ' As with LockedOffline, this NOT NULL logical column is added without a default.
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [Users] ADD [CanAttachDocsWhenReadOnly] logical NOT NULL")

            ' Only ProductId is added to Appointments here; the SQL Server branch also adds a UID
            ' column.
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE Appointments ADD ProductId text(50) NULL")

            ' Here the UKRights columns hold 3 characters, against varchar(50) in the SQL Server
            ' branch, and no resource script follows them.
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [Client] ADD [UKRights_1] TEXT(3) NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [Client] ADD [UKRights_2] TEXT(3) NULL")

            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [Client] ALTER COLUMN [Employment_Status_1] text(100) NULL")
            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [Client] ALTER COLUMN [Employment_Status_2] text(100) NULL")

            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [MortgageDetails] ADD  [ERP_Applicable] text(3) NULL")

            UpgradeHelpers.ExSQL(oConn, "ALTER TABLE [ffMortgage] ADD [AdditionalBorrowing] text(3) NULL")

            ' The exclusive connection is closed before the SetTextBox calls, which take only a
            ' table and a column name and no connection.
            oConn.Close()
            oConn = Nothing

            ' Each call names one text column that this branch added, created or altered, table by
            ' table.
            UpgradeHelpers.SetTextBox("Client2", "InitialClientPosition")
            UpgradeHelpers.SetTextBox("Client2", "InitialClientStatus")
            UpgradeHelpers.SetTextBox("Contacts", "ContactReference")
            UpgradeHelpers.SetTextBox("Contacts", "Status")
            UpgradeHelpers.SetTextBox("Contacts", "Contact_Name")
            UpgradeHelpers.SetTextBox("Lists", "Status")
            UpgradeHelpers.SetTextBox("Lists", "XmlData")
            UpgradeHelpers.SetTextBox("ContactHistory", "UID")
            UpgradeHelpers.SetTextBox("ContactHistory", "Created_By")
            UpgradeHelpers.SetTextBox("ContactHistory", "Last_Modified_By")
            UpgradeHelpers.SetTextBox("ContactHistory", "ContactType")
            UpgradeHelpers.SetTextBox("ContactHistory", "Purpose")
            UpgradeHelpers.SetTextBox("ContactHistory", "MeetingOutcome")
            UpgradeHelpers.SetTextBox("LanvalorContactHistory", "ClientRef")
            UpgradeHelpers.SetTextBox("LanvalorContactHistory", "UID")
            UpgradeHelpers.SetTextBox("LanvalorContactHistory", "Created_By")
            UpgradeHelpers.SetTextBox("LanvalorContactHistory", "Last_Modified_By")
            UpgradeHelpers.SetTextBox("LanvalorContactHistory", "Lender")
            UpgradeHelpers.SetTextBox("LanvalorContactHistory", "SUNPtype")
            UpgradeHelpers.SetTextBox("StatusActions", "DocRef")
            UpgradeHelpers.SetTextBox("StatusActions", "ProductType")
            UpgradeHelpers.SetTextBox("StatusActions", "Status")
            UpgradeHelpers.SetTextBox("StatusActions", "ActionOccurance")
            UpgradeHelpers.SetTextBox("StatusActions", "DueDaysFrom")
            UpgradeHelpers.SetTextBox("StatusActions", "TaskStatus")
            UpgradeHelpers.SetTextBox("FactFindChangeHistory", "Created_By")
            UpgradeHelpers.SetTextBox("FactFindChangeHistory", "Last_Modified_By")
            UpgradeHelpers.SetTextBox("FactFindChangeHistory", "Area")
            UpgradeHelpers.SetTextBox("FactFindChangeHistory", "Question")
            UpgradeHelpers.SetTextBox("FactFindChangeHistory", "Applicant")
            UpgradeHelpers.SetTextBox("FactFindChangeHistory", "PreviousValue")
            UpgradeHelpers.SetTextBox("FactFindChangeHistory", "NewValue")
            UpgradeHelpers.SetTextBox("Appointments", "ProductId")
        End If

        ' Either branch ends here with True. ExSQL results are not checked in this method, so True
        ' means the exclusive open succeeded and each statement of the branch was issued.
        Return True
    End Function

End Class
