' Applies database schema upgrade steps 47 through 51, one private Boolean function per step, each
' adding or reshaping tables and columns. Every function opens its own connection with the sharing
' mode switched to exclusive. If that open fails, it shows the user a message and returns False;
' otherwise it returns True. Each function then branches on the connection string. When the string
' names the SQLOLEDB provider it runs SQL Server DDL; otherwise it runs the equivalent Jet SQL
' with Jet type names (logical, LONG, MEMO, text(n)) and then calls UpgradeHelpers.SetTextBox for
' some of the new text columns. The functions read the connection string from m_DBsetting, send
' every statement through UpgradeHelpers.ExSQL, and keep no state between calls.
Imports crmResources
Partial Public Class UpgradesLegacy


    ''' <summary>
    ''' Step 51 builds the corporate product, provider, sourcing-system and submission-status tables
    ''' on SQL Server and links client products to a submission status. On both providers it adds
    ''' the FSANumber column to Firms.
    ''' </summary>
    Private Function Upgrade51() As Boolean
        ' Swapping "Mode=Share Deny None" for "Mode=Share Exclusive" makes the open fail while
        ' another user holds the database, and the catch below turns that failure into a message.
        ' If the connection string lacks that exact text, Replace leaves it unchanged and the open
        ' uses the original mode.
        Dim newcon As New OleDb.OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
        Try
            newcon.Open()
        Catch ex As Exception
            ' Any open failure, not only a sharing conflict, lands here and is reported as users
            ' still being in the system. False tells the caller the step did not run.
            DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
            Return False
        End Try

        Dim sql As String
        ' Provider detection is a substring test on the connection string: a string containing
        ' SQLOLEDB after its first character takes the SQL Server branch, and any other string
        ' takes the Jet branch.
        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then 'using sql server
            ' ID is an identity column, so rows inserted later get 1, 2, 3 and so on without
            ' supplying an ID; CorporateProvider below follows the same pattern.
            sql = "CREATE TABLE [dbo].[CorporateProduct](" _
                & "[ID] [int] IDENTITY(1,1) NOT NULL," _
                & "[Code] [nvarchar](20) NOT NULL," _
                & "[Description] [nvarchar](64) NOT NULL," _
                & "[GIProduct] [bit] NOT NULL," _
                & "[RepaymentType] [bit] NOT NULL," _
                & "[Active] [bit] NOT NULL," _
                & "CONSTRAINT [PK_CorporateProduct] PRIMARY KEY CLUSTERED (ID))"
            UpgradeHelpers.ExSQL(newcon, sql)

            sql = "CREATE TABLE [dbo].[CorporateProvider](" _
                & "[ID] [int] IDENTITY(1,1) NOT NULL," _
                & "[Code] [nvarchar](20) NOT NULL," _
                & "[Description] [nvarchar](64) NOT NULL," _
                & "[Lender] [bit] NOT NULL," _
                & "[Packager] [bit] NOT NULL," _
                & "[Insurer] [bit] NOT NULL," _
                & "[GINetwork] [bit] NOT NULL," _
                & "[Active] [bit] NOT NULL," _
                & "CONSTRAINT [PK_CorporateProvider] PRIMARY KEY CLUSTERED (ID))"
            UpgradeHelpers.ExSQL(newcon, sql)

            ' Unlike the two corporate tables, SourcingSystem has no identity on ID, which is why
            ' the seed rows below supply their IDs explicitly.
            sql = "CREATE TABLE [dbo].[SourcingSystem](" _
                & "[ID] [int] NOT NULL," _
                & "[Description] [nvarchar](32) NOT NULL," _
                & "CONSTRAINT [PK_SourcingSystem] PRIMARY KEY CLUSTERED (ID))"
            UpgradeHelpers.ExSQL(newcon, sql)

            ' Each row maps a provider code, as one sourcing system uses it, to a
            ' CorporateProvider row. The foreign keys added below tie the two ID columns to their
            ' parent tables.
            sql = "CREATE TABLE [dbo].[SourcingSystemProvider](" _
                & "[ID] [int] IDENTITY(1,1) NOT NULL," _
                & "[SourcingProviderCode] [nvarchar](20) NOT NULL," _
                & "[SourcingSystemID] [int] NOT NULL," _
                & "[CorporateProviderID] [int] NOT NULL," _
                & "[SourcingProviderDescription] [nvarchar](64) NOT NULL," _
                & "CONSTRAINT [PK_SourcingSystemProvider] PRIMARY KEY CLUSTERED (ID))"
            UpgradeHelpers.ExSQL(newcon, sql)
            ' The unique index allows the same SourcingProviderCode under different sourcing
            ' systems but rejects a repeated code and SourcingSystemID pair. For example, code ABC
            ' under systems 1 and 2 is accepted, but ABC twice under system 1 is rejected.
            sql = "CREATE UNIQUE NONCLUSTERED INDEX IX_SourcingSystemProvider ON dbo.SourcingSystemProvider" _
                & " (SourcingProviderCode,SourcingSystemID) ON [PRIMARY]"
            UpgradeHelpers.ExSQL(newcon, sql)

            ' Both foreign keys must come after CorporateProvider and SourcingSystem exist. WITH
            ' CHECK validates the rows already present, and the CHECK CONSTRAINT statement after
            ' each one leaves the constraint enabled.
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [dbo].[SourcingSystemProvider]  WITH CHECK ADD  CONSTRAINT [FK_SourcingSystemProvider_CorporateProvider] FOREIGN KEY([CorporateProviderID])" _
                & "REFERENCES[dbo].[CorporateProvider]([ID])")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [dbo].[SourcingSystemProvider] CHECK CONSTRAINT [FK_SourcingSystemProvider_CorporateProvider]")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [dbo].[SourcingSystemProvider]  WITH CHECK ADD  CONSTRAINT [FK_SourcingSystemProvider_SourcingSystem] FOREIGN KEY([SourcingSystemID])" _
                & "REFERENCES[dbo].[SourcingSystem]([ID])")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [dbo].[SourcingSystemProvider] CHECK CONSTRAINT [FK_SourcingSystemProvider_SourcingSystem]")

            ' Clearing the table before seeding means the three fixed rows with IDs 1, 2 and 3 are
            ' the only sourcing systems afterwards, even if rows were already present.
            UpgradeHelpers.ExSQL(newcon, "DELETE FROM [SourcingSystem]")
            UpgradeHelpers.ExSQL(newcon, "INSERT INTO [dbo].[SourcingSystem]([ID],[Description]) VALUES(1,'GalnoRix')")
            UpgradeHelpers.ExSQL(newcon, "INSERT INTO [dbo].[SourcingSystem]([ID],[Description]) VALUES(2,'AssureWeb')")
            UpgradeHelpers.ExSQL(newcon, "INSERT INTO [dbo].[SourcingSystem]([ID],[Description]) VALUES(3,'PaymentShield')")

            sql = "CREATE TABLE [dbo].[CorporateSubmissionStatusCode](" _
                & "[ID] [int] NOT NULL," _
                & "[Description] [nvarchar](16) NOT NULL," _
                & "CONSTRAINT [PK_CorporateClientProductStatusCode] PRIMARY KEY CLUSTERED (ID))"
            UpgradeHelpers.ExSQL(newcon, sql)

            ' The same clear-then-seed pattern leaves exactly -2 Ready to Submit, -1 Submitted, 0
            ' Error and 1 Success, the values ClientProducts.CorporateSubmissionStatusCode can
            ' reference.
            UpgradeHelpers.ExSQL(newcon, "DELETE FROM [CorporateSubmissionStatusCode]")
            UpgradeHelpers.ExSQL(newcon, "INSERT INTO [dbo].[CorporateSubmissionStatusCode]([ID],[Description]) VALUES(-2,'Ready to Submit')")
            UpgradeHelpers.ExSQL(newcon, "INSERT INTO [dbo].[CorporateSubmissionStatusCode]([ID],[Description]) VALUES(-1,'Submitted')")
            UpgradeHelpers.ExSQL(newcon, "INSERT INTO [dbo].[CorporateSubmissionStatusCode]([ID],[Description]) VALUES(0,'Error')")
            UpgradeHelpers.ExSQL(newcon, "INSERT INTO [dbo].[CorporateSubmissionStatusCode]([ID],[Description]) VALUES(1,'Success')")

            ' Adding an identity column to an existing table numbers the existing rows too,
            ' starting at 700000001 and stepping by 1. A table with three rows gets 700000001,
            ' 700000002 and 700000003. The other two new columns are nullable, so existing rows
            ' need no values for them.
            sql = "ALTER TABLE dbo.ClientProducts ADD SesameSaleID int NOT NULL IDENTITY (700000001, 1)," _
                & "CorporateSubmissionStatusCode int NULL," _
                & "CorporateReference nvarchar(32) NULL"
            UpgradeHelpers.ExSQL(newcon, sql)

            ' This constraint is added only after the status table is created and seeded. Existing
            ' rows hold NULL in the new column, which a foreign key does not check, so they pass
            ' unchanged. NO ACTION on update and delete blocks removing or renumbering a status
            ' that client products still reference.
            sql = "ALTER TABLE dbo.ClientProducts ADD CONSTRAINT FK_ClientProducts_CorporateSubmissionStatusCode" _
                & " FOREIGN KEY(CorporateSubmissionStatusCode) REFERENCES dbo.CorporateSubmissionStatusCode (ID)" _
                & " ON UPDATE  NO ACTION ON DELETE  NO ACTION"
            UpgradeHelpers.ExSQL(newcon, sql)

            'Fix some errors with FirmsFunding (missed in previous version)
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [Firms] ADD [FSANumber] varchar(50) NULL ")

            newcon.Close()
            newcon = Nothing

        Else
            ' The Jet branch of step 51 adds only FSANumber to Firms. The corporate, sourcing and
            ' status tables and the new ClientProducts columns exist only on SQL Server.
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [Firms] ADD [FSANumber] text(50) NULL")
            newcon.Close()
            newcon = Nothing
        End If

        Return True
    End Function

    ''' <summary>
    ''' Step 50 adds two nullable integer columns, SecondIncome1 and SecondIncome2, to Client2,
    ''' typed int on SQL Server and LONG on Jet. Existing rows hold NULL in both.
    ''' </summary>
    Private Function Upgrade50() As Boolean
        Dim newcon As New OleDb.OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
        Try
            newcon.Open()
        Catch ex As Exception
            DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
            Return False
        End Try
        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [Client2] ADD [SecondIncome1] int NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [Client2] ADD [SecondIncome2] int NULL ")
            newcon.Close()
            newcon = Nothing
        Else
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [Client2] ADD [SecondIncome1] LONG NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [Client2] ADD [SecondIncome2] LONG NULL ")
            newcon.Close()
            newcon = Nothing
        End If

        Return True
    End Function

    ''' <summary>
    ''' Step 49 turns ClientPreviousAddress into a general ClientAddresses table tagged by
    ''' Address_Type. It also widens the FlatNumber and HouseNumber columns of ClientAddress.
    ''' </summary>
    Private Function Upgrade49() As Boolean
        Dim newcon As New OleDb.OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
        Try
            newcon.Open()
        Catch ex As Exception
            DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
            Return False
        End Try
        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then
            ' sp_rename keeps the table and its rows in place, so the SQL Server path needs no
            ' copy or drop, unlike the Jet path.
            UpgradeHelpers.ExSQL(newcon, "SP_RENAME ClientPreviousAddress ,ClientAddresses")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [ClientAddresses] ADD [Address_Type] varchar(32) NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [ClientAddress] ALTER COLUMN [FlatNumber] [nchar](10) NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [ClientAddress] ALTER COLUMN [HouseNumber] [nchar](10) NULL ")
            ' Every row present at this point came from the old previous-address table, so all of
            ' them are stamped Previous_Address. Only rows added later can carry other types.
            UpgradeHelpers.ExSQL(newcon, "UPDATE ClientAddresses SET Address_Type='Previous_Address'")

            newcon.Close()
            newcon = Nothing
        Else
            ' The Jet branch copies the table with SELECT INTO instead of renaming it, then tags
            ' the rows. It drops the old table last, so the rows already exist in ClientAddresses
            ' before their source is removed.
            UpgradeHelpers.ExSQL(newcon, "SELECT * INTO ClientAddresses FROM ClientPreviousAddress")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [ClientAddresses] ADD [Address_Type] text(32) NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [ClientAddress] ALTER COLUMN [FlatNumber] text(10) NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [ClientAddress] ALTER COLUMN [HouseNumber] text(10) NULL ")
            UpgradeHelpers.ExSQL(newcon, "UPDATE ClientAddresses SET Address_Type='Previous_Address'")
            UpgradeHelpers.ExSQL(newcon, "DROP TABLE ClientPreviousAddress")

            newcon.Close()
            newcon = Nothing

            ' SetTextBox runs only on the Jet path, after the exclusive connection is closed, once
            ' for each text column altered above.
            UpgradeHelpers.SetTextBox("ClientAddress", "FlatNumber")
            UpgradeHelpers.SetTextBox("ClientAddress", "HouseNumber")
        End If


        Return True
    End Function


    ''' <summary>
    ''' Step 48 adds a nullable ReplaceWithNew flag and a SourcingSystemID column to ClientProducts
    ''' and an Address column to Lists. On SQL Server, SourcingSystemID is a plain int with no
    ''' foreign key.
    ''' </summary>
    Private Function Upgrade48() As Boolean
        Dim newcon As New OleDb.OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
        Try
            newcon.Open()
        Catch ex As Exception
            DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
            Return False
        End Try
        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [ClientProducts] ADD [ReplaceWithNew] bit NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [Lists] ADD [Address] varchar(250) NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [ClientProducts] ADD [SourcingSystemID] int NULL ")
            newcon.Close()
            newcon = Nothing
        Else
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [ClientProducts] ADD [ReplaceWithNew] logical NULL ")
            ' Only the Jet branch runs this extra statement. Its SQL text is read from the
            ' resource strings under the given key rather than written inline.
            UpgradeHelpers.ExSQL(newcon, StringManager.GetString("Upgrade45IntegrationReturndataAccess"))
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [Lists] ADD [Address] text(250) NULL")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [ClientProducts] ADD [SourcingSystemID] LONG NULL ")

            newcon.Close()
            newcon = Nothing

            ' Only Lists.Address goes to SetTextBox, because the two ClientProducts columns added
            ' here are not text.
            UpgradeHelpers.SetTextBox("Lists", "Address")

        End If

        Return True
    End Function
    ''' <summary>
    ''' Step 47 adds nullable columns for insurance details, user roles and permissions, login data,
    ''' mortgage preferences and lists. SQL Server bit, money, varchar and text map to Jet logical,
    ''' number, TEXT(n) and MEMO.
    ''' </summary>
    Private Function Upgrade47() As Boolean
        Dim newcon As New OleDb.OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
        Try
            newcon.Open()
        Catch ex As Exception
            DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
            Return False
        End Try
        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [ClientProducts] ADD [eNBS] bit NULL ")

            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [InsuranceDetails] ADD [isPremium_Guaranteed] bit NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [InsuranceDetails] ADD [hasWaiver] bit NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [InsuranceDetails] ADD [hasTerminal_Illness_Benefit] bit NULL ")
            ' Level_Of_Income is typed money on SQL Server but number on Jet.
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [InsuranceDetails] ADD [Level_Of_Income] money NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [InsuranceDetails] ADD [Payable_For] varchar(32) NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [InsuranceDetails] ADD [Benefit_Basis] varchar(16) NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [InsuranceDetails] ADD [Benefit_Increase_Value] varchar(32) NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [InsuranceDetails] ADD [Deferred_Period] varchar(32) NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [InsuranceDetails] ADD [hasGuaranteed_Minimum] bit NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [Users] ADD [NationalInsuranceNumber] varchar(13) NULL")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [Lists] ADD [NearestTube] varchar(100) NULL")

            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [DocTemplates] ADD [Network_Control] bit NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [Users] ADD [Primary_Role] varchar(32) NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [Users] ADD [isSystemAdministrator] bit NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [Users] ADD [isComplianceOfficer] bit NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [Users] ADD [canEditNetworkControlTemplates] bit NULL ")

            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [UserLogins] ADD [OtherData] varchar(128) NULL ")

            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [ffMortgage] ADD [Pref_No_ERC_OnOverPay] varchar(3) NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [ffMortgage] ADD [Pref_No_ERC_OnOverPayText] varchar(100) NULL ")

            ' Viewable_by_list is unbounded text here and MEMO on Jet, unlike the fixed-width
            ' varchar columns around it.
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [Users] ADD [Viewable_by_list] text NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [Users] ADD [ReadOnly_Access_To_Client_Data] bit NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [Users] ADD [has_Template_Control] varchar(128) NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [Lists] ADD [NearestTube] varchar(128) NULL ")

            newcon.Close()
            newcon = Nothing
        Else
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [ClientProducts] ADD [eNBS] logical NULL ")

            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [InsuranceDetails] ADD [isPremium_Guaranteed] logical NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [InsuranceDetails] ADD [hasWaiver] logical NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [InsuranceDetails] ADD [hasTerminal_Illness_Benefit] logical NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [InsuranceDetails] ADD [Level_Of_Income] number NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [InsuranceDetails] ADD [Payable_For] Text(32) NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [InsuranceDetails] ADD [Benefit_Basis] Text(16) NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [InsuranceDetails] ADD [Benefit_Increase_Value] Text(32) NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [InsuranceDetails] ADD [Deferred_Period] Text(32) NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [InsuranceDetails] ADD [hasGuaranteed_Minimum] logical  NULL ")

            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [DocTemplates] ADD [Network_Control] logical NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [Users] ADD [Primary_Role] TEXT(32) NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [Users] ADD [isSystemAdministrator] logical NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [Users] ADD [isComplianceOfficer] logical NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [Users] ADD [canEditNetworkControlTemplates] logical NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [UserLogins] ADD [OtherData] TEXT(128) NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [Users] ADD [NationalInsuranceNumber] Text(13) NULL")

            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [ffMortgage] ADD [Pref_No_ERC_OnOverPay] TEXT(3) NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [ffMortgage] ADD [Pref_No_ERC_OnOverPayText] TEXT(100) NULL ")

            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [Users] ADD [Viewable_by_list] MEMO NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [Lists] ADD [NearestTube] text(100) NULL")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [Users] ADD [ReadOnly_Access_To_Client_Data] logical NULL ")
            UpgradeHelpers.ExSQL(newcon, "ALTER TABLE [Users] ADD [has_Template_Control] TEXT(128) NULL ")

            newcon.Close()
            newcon = Nothing

            ' These calls cover the TEXT and MEMO columns added above on Jet, and they run after
            ' the connection is closed. The logical and number columns are not passed.
            UpgradeHelpers.SetTextBox("Users", "Viewable_by_list")
            UpgradeHelpers.SetTextBox("Users", "has_Template_Control")
            UpgradeHelpers.SetTextBox("Users", "NationalInsuranceNumber")
            UpgradeHelpers.SetTextBox("Users", "Primary_Role")

            UpgradeHelpers.SetTextBox("UserLogins", "OtherData")
            UpgradeHelpers.SetTextBox("Users", "NationalInsuranceNumber")

            UpgradeHelpers.SetTextBox("ffMortgage", "Pref_No_ERC_OnOverPay")
            UpgradeHelpers.SetTextBox("ffMortgage", "Pref_No_ERC_OnOverPayText")

            UpgradeHelpers.SetTextBox("Lists", "NearestTube")

        End If

        ' Reaching here means the exclusive open succeeded and every ExSQL call returned; both
        ' provider paths end with True.
        Return True
    End Function


End Class
