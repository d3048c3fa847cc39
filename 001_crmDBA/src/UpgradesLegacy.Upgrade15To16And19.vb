' Applies three numbered schema changes to the application's database, each over its own OleDb
' connection whose sharing mode is switched to exclusive. A failure to open that connection is
' reported to the user as other users still being in the system. Each method builds the exclusive
' string from the class's connection setting and picks SQL Server or Jet/Access DDL by looking for
' the SQLOLEDB provider name. It then sends its statements one at a time through
' UpgradeHelpers.ExSQL and closes the connection. On the Jet path only, new text columns are then
' passed to UpgradeHelpers.SetTextBox by table and column name. A method returns False only when
' the open fails and True once its statements have been sent; Upgrade19 alters ffCommitments,
' which Upgrade15 creates, so Upgrade15 has to run first.
Partial Public Class UpgradesLegacy

    ''' <summary>
    ''' Adds two text columns to DocTemplates and four date columns to Client2. It returns False
    ''' without touching the schema if the exclusive open fails, otherwise True, since no ExSQL
    ''' result is inspected.
    ''' </summary>
    Private Function Upgrade16() As Boolean

        ' The Replace only takes effect when the stored string contains exactly "Mode=Share Deny
        ' None". For example "...;Mode=Share Deny None;" becomes "...;Mode=Share Exclusive;",
        ' while a string without that text is used unchanged, so the open is then not forced to be
        ' exclusive.
        Dim OleDbConnection1 As New System.Data.OleDb.OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
        Try
            OleDbConnection1.Open()
        Catch Excep As Exception
            DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
            Return False
        End Try

        ' The test is case-sensitive and needs the provider name to appear past the first
        ' character. "Provider=SQLOLEDB;..." gives index 9 and takes the SQL Server branch, while
        ' a Jet string gives -1 and falls to the Else branch. Both branches add the same columns
        ' in their own dialect.
        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then 'SQL Server
            ' SQL Server syntax uses ADD without the COLUMN keyword, VARCHAR for sized text and
            ' smalldatetime for dates, which keeps minutes but not seconds.
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE DocTemplates ADD Branch VARCHAR(50)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE DocTemplates ADD Custom_Status VARCHAR(50)")

            ' No default is given, so every existing Client2 row holds NULL in these four new
            ' columns until it is written.
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE Client2 ADD ContactAdded smalldatetime")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE Client2 ADD SourceSelect smalldatetime")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE Client2 ADD AppCompleted smalldatetime")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE Client2 ADD KFICompleted smalldatetime")

            ' The SQL Server path ends here with no SetTextBox pass, which only the Jet branch
            ' performs.
            OleDbConnection1.Close() : OleDbConnection1 = Nothing

        Else
            ' Jet DDL needs ADD COLUMN and uses Text(n) and DATE. Names and lengths match the SQL
            ' Server branch one for one, so both back ends end with the same columns.
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE DocTemplates ADD COLUMN Branch Text(50)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE DocTemplates ADD COLUMN Custom_Status Text(50)")

            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE Client2 ADD COLUMN ContactAdded DATE")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE Client2 ADD COLUMN SourceSelect DATE")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE Client2 ADD COLUMN AppCompleted DATE")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE Client2 ADD COLUMN KFICompleted DATE")

            ' The exclusive connection is released before the SetTextBox calls, which take only
            ' table and column names and no connection. Keeping it open could block any connection
            ' those calls make.
            OleDbConnection1.Close() : OleDbConnection1 = Nothing

            ' Only the two text columns are passed to SetTextBox; the new Client2 date columns are
            ' not.
            UpgradeHelpers.SetTextBox("DocTemplates", "Branch")
            UpgradeHelpers.SetTextBox("DocTemplates", "Custom_Status")
        End If

        ' Reached whatever each ALTER statement did, because nothing ExSQL returns is checked
        ' here.
        Return True

    End Function

    ''' <summary>
    ''' Adds date columns to MortgageDetails and Client2, and creates ffInsurance, ffCommitments and
    ''' ffProperty, each keyed on ClientRef plus UID. It also extends the existing ffMortgage table
    ''' with loan and credit-history columns. The open, branch and close steps and the False/True
    ''' results follow Upgrade16.
    ''' </summary>
    Private Function Upgrade15() As Boolean

        Dim OleDbConnection1 As New System.Data.OleDb.OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
        Try
            OleDbConnection1.Open()
        Catch Excep As Exception
            DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
            Return False
        End Try

        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then 'SQL Server
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE MortgageDetails ADD Offered_Date smalldatetime")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE MortgageDetails ADD Exchange_Date smalldatetime")

            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE Client2 ADD PresentAddress_DateMoved_1 smalldatetime")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE Client2 ADD PresentAddress_DateMoved_2 smalldatetime")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE Client2 ADD Employed_ContractEnds_1 smalldatetime")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE Client2 ADD Employed_ContractEnds_2 smalldatetime")

            ' Each new table is created with only its two key columns, its other columns are added
            ' one statement at a time, and the key comes last. The key columns are declared NOT
            ' NULL because SQL Server refuses a PRIMARY KEY on nullable columns.
            UpgradeHelpers.ExSQL(OleDbConnection1, "CREATE TABLE ffInsurance (ClientRef VARCHAR(50) NOT NULL,UID VARCHAR(50) NOT NULL)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffInsurance ADD Last_Modified_Date smalldatetime")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffInsurance ADD Last_Modified_By VARCHAR(50)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffInsurance ADD Created_Date smalldatetime")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffInsurance ADD Created_By VARCHAR(50)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffInsurance ADD FieldName VARCHAR(50)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffInsurance ADD FieldValue VARCHAR(150)")
            ' Once this key is in place, ClientRef plus UID must be unique per row, so two rows
            ' for the same client need different UID values.
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffInsurance ADD PRIMARY KEY (ClientRef,UID)")

            UpgradeHelpers.ExSQL(OleDbConnection1, "CREATE TABLE ffCommitments (ClientRef VARCHAR(50) NOT NULL,UID VARCHAR(50) NOT NULL)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffCommitments ADD Last_Modified_Date smalldatetime")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffCommitments ADD Last_Modified_By VARCHAR(50)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffCommitments ADD Created_Date smalldatetime")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffCommitments ADD Created_By VARCHAR(50)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffCommitments ADD Description VARCHAR(100)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffCommitments ADD Client VARCHAR(100)")
            ' Payment is double-precision FLOAT, while Amount_Outstanding and Months_remaining are
            ' INT and hold whole numbers only.
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffCommitments ADD Payment FLOAT")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffCommitments ADD Amount_Outstanding INT")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffCommitments ADD Months_remaining INT")
            ' BIT here matches the Jet Logical type used for the same two flags in the Else
            ' branch.
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffCommitments ADD CC_Repaid_Each_Month BIT")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffCommitments ADD ToBeRepaidWithMortgage BIT")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffCommitments ADD PRIMARY KEY (ClientRef,UID)")

            ' ffMortgage is not created in this method and must already exist. Most of its new
            ' flag-like columns are three-character VARCHARs rather than BIT, and they come in
            ' _1/_2 pairs.
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD Prove_Income_1 VARCHAR(3)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD Prove_Income_2 VARCHAR(3)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD Loan_Purpose VARCHAR(50)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD Valuation INT")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD Purchase_Price INT")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD Loan_Amount INT")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD Term INT")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD Deposit INT")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD Deposit_Source VARCHAR(100)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD Prev_Credit_issues_1 VARCHAR(3)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD Prev_Credit_issues_2 VARCHAR(3)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD Prev_Mortgage_Refused_1 VARCHAR(3)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD Prev_Mortgage_Refused_2 VARCHAR(3)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD Prev_CCJ_1 VARCHAR(3)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD Prev_CCJ_2 VARCHAR(3)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD Prev_Bankrupt_1 VARCHAR(3)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD Prev_Bankrupt_2 VARCHAR(3)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD Prev_Arrears_1 VARCHAR(3)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD Prev_Arrears_2 VARCHAR(3)")

            ' ffProperty follows the same create, add-columns, then add-key order as ffInsurance
            ' and ffCommitments.
            UpgradeHelpers.ExSQL(OleDbConnection1, "CREATE TABLE ffProperty (ClientRef VARCHAR(50) NOT NULL,UID VARCHAR(50) NOT NULL)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD Last_Modified_Date smalldatetime")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD Last_Modified_By VARCHAR(50)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD Created_Date smalldatetime")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD Created_By VARCHAR(50)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD Tenure VARCHAR(50)")
            ' LeaseYears, Shared_Ownership_Percent and Shared_Ownership_Rent are INT, so they hold
            ' whole numbers only; a value such as 37.5 cannot be kept exactly.
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD LeaseYears INT")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD NonStandard VARCHAR(3)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD Shared_Ownership VARCHAR(3)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD Shared_Ownership_Percent INT")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD Shared_Ownership_Body VARCHAR(100)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD Shared_Ownership_Rent INT")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD Shared_Ownership_Improve VARCHAR(150)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD Only_Property_1 VARCHAR(3)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD Main_Residence_1 VARCHAR(3)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD Other_Mortgages_1 VARCHAR(3)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD Clear_Other_Mortgages_1 VARCHAR(3)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD Address_Line1 VARCHAR(50)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD Address_Line2 VARCHAR(50)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD Address_Line3 VARCHAR(50)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD Address_Line4 VARCHAR(50)")
            ' The postcode column allows 10 characters, against 50 for each address line.
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD Address_PostCode VARCHAR(10)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD NumberOfBedrooms INT")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD YearHouseBuilt INT")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD Property_Type VARCHAR(50)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD PRIMARY KEY (ClientRef,UID)")

            ' As in Upgrade16, the SQL Server path gets no SetTextBox pass.
            OleDbConnection1.Close() : OleDbConnection1 = Nothing
        Else
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE MortgageDetails ADD COLUMN Offered_Date DATE")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE MortgageDetails ADD COLUMN Exchange_Date DATE")

            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE Client2 ADD COLUMN PresentAddress_DateMoved_1 DATE")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE Client2 ADD COLUMN PresentAddress_DateMoved_2 DATE")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE Client2 ADD COLUMN Employed_ContractEnds_1 DATE")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE Client2 ADD COLUMN Employed_ContractEnds_2 DATE")

            ' Jet key columns carry no NOT NULL here; the primary index created after the other
            ' columns governs them instead.
            UpgradeHelpers.ExSQL(OleDbConnection1, "CREATE TABLE ffInsurance (ClientRef Text(50),UID Text(50))")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffInsurance ADD COLUMN Last_Modified_Date DATE")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffInsurance ADD COLUMN Last_Modified_By Text(50)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffInsurance ADD COLUMN Created_Date DATE")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffInsurance ADD COLUMN Created_By Text(50)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffInsurance ADD COLUMN FieldName Text(50)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffInsurance ADD COLUMN FieldValue Text(150)")
            ' WITH PRIMARY makes this index the table's primary key, the Jet counterpart of ADD
            ' PRIMARY KEY in the SQL Server branch.
            UpgradeHelpers.ExSQL(OleDbConnection1, "CREATE INDEX PriIndex ON ffInsurance (ClientRef,UID) WITH PRIMARY")

            UpgradeHelpers.ExSQL(OleDbConnection1, "CREATE TABLE ffCommitments (ClientRef Text(50),UID Text(50))")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffCommitments ADD COLUMN Last_Modified_Date DATE")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffCommitments ADD COLUMN Last_Modified_By Text(50)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffCommitments ADD COLUMN Created_Date DATE")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffCommitments ADD COLUMN Created_By Text(50)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffCommitments ADD COLUMN Description Text(100)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffCommitments ADD COLUMN Client Text(100)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffCommitments ADD COLUMN Payment FLOAT")
            ' LONG is Jet's 32-bit integer, matching INT on SQL Server, and Logical below is Jet's
            ' Yes/No type, matching BIT.
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffCommitments ADD COLUMN Amount_Outstanding LONG")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffCommitments ADD COLUMN Months_remaining LONG")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffCommitments ADD COLUMN CC_Repaid_Each_Month Logical")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffCommitments ADD COLUMN ToBeRepaidWithMortgage Logical")
            UpgradeHelpers.ExSQL(OleDbConnection1, "CREATE INDEX PriIndex ON ffCommitments (ClientRef,UID) WITH PRIMARY")

            ' TEXT(3) and Text(50) are the same Jet type; keyword case makes no difference.
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD COLUMN Prove_Income_1 TEXT(3)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD COLUMN Prove_Income_2 TEXT(3)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD COLUMN Loan_Purpose Text(50)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD COLUMN Valuation LONG")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD COLUMN Purchase_Price LONG")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD COLUMN Loan_Amount LONG")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD COLUMN Term LONG")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD COLUMN Deposit LONG")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD COLUMN Deposit_Source Text(100)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD COLUMN Prev_Credit_issues_1 TEXT(3)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD COLUMN Prev_Credit_issues_2 TEXT(3)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD COLUMN Prev_Mortgage_Refused_1 TEXT(3)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD COLUMN Prev_Mortgage_Refused_2 TEXT(3)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD COLUMN Prev_CCJ_1 TEXT(3)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD COLUMN Prev_CCJ_2 TEXT(3)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD COLUMN Prev_Bankrupt_1 TEXT(3)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD COLUMN Prev_Bankrupt_2 TEXT(3)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD COLUMN Prev_Arrears_1 TEXT(3)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffMortgage ADD COLUMN Prev_Arrears_2 TEXT(3)")

            UpgradeHelpers.ExSQL(OleDbConnection1, "CREATE TABLE ffProperty (ClientRef Text(50),UID Text(50))")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD COLUMN Last_Modified_Date DATE")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD COLUMN Last_Modified_By Text(50)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD COLUMN Created_Date DATE")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD COLUMN Created_By Text(50)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD COLUMN Tenure Text(50)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD COLUMN LeaseYears LONG")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD COLUMN NonStandard TEXT(3)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD COLUMN Shared_Ownership TEXT(3)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD COLUMN Shared_Ownership_Percent LONG")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD COLUMN Shared_Ownership_Body Text(100)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD COLUMN Shared_Ownership_Rent LONG")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD COLUMN Shared_Ownership_Improve Text(150)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD COLUMN Only_Property_1 TEXT(3)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD COLUMN Main_Residence_1 TEXT(3)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD COLUMN Other_Mortgages_1 TEXT(3)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD COLUMN Clear_Other_Mortgages_1 TEXT(3)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD COLUMN Address_Line1 Text(50)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD COLUMN Address_Line2 Text(50)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD COLUMN Address_Line3 Text(50)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD COLUMN Address_Line4 Text(50)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD COLUMN Address_PostCode Text(10)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD COLUMN NumberOfBedrooms LONG")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD COLUMN YearHouseBuilt LONG")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffProperty ADD COLUMN Property_Type Text(50)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "CREATE INDEX PriIndex ON ffProperty (ClientRef,UID) WITH PRIMARY")

            ' Closed before the SetTextBox calls for the same reason as in Upgrade16.
            OleDbConnection1.Close() : OleDbConnection1 = Nothing

            ' The calls cover the new text columns except the ClientRef and UID keys, the
            ' Last_Modified_By and Created_By columns, and ffInsurance.FieldName. Numeric, date
            ' and Logical columns are never passed.
            UpgradeHelpers.SetTextBox("ffInsurance", "FieldValue")
            UpgradeHelpers.SetTextBox("ffProperty", "Tenure")
            UpgradeHelpers.SetTextBox("ffProperty", "Shared_Ownership")
            UpgradeHelpers.SetTextBox("ffProperty", "NonStandard")
            UpgradeHelpers.SetTextBox("ffProperty", "Property_Type")
            UpgradeHelpers.SetTextBox("ffProperty", "Address_PostCode")
            UpgradeHelpers.SetTextBox("ffProperty", "Address_Line4")
            UpgradeHelpers.SetTextBox("ffProperty", "Address_Line3")
            UpgradeHelpers.SetTextBox("ffProperty", "Address_Line2")
            UpgradeHelpers.SetTextBox("ffProperty", "Address_Line1")
            UpgradeHelpers.SetTextBox("ffProperty", "Shared_Ownership_Improve")
            UpgradeHelpers.SetTextBox("ffProperty", "Shared_Ownership_Body")
            UpgradeHelpers.SetTextBox("ffProperty", "Tenure")
            UpgradeHelpers.SetTextBox("ffProperty", "Only_Property_1")
            UpgradeHelpers.SetTextBox("ffProperty", "Main_Residence_1")
            UpgradeHelpers.SetTextBox("ffProperty", "Clear_Other_Mortgages_1")
            UpgradeHelpers.SetTextBox("ffProperty", "Other_Mortgages_1")

            ' ffMortgage's text columns are passed too, even though that table already existed
            ' before this method ran.
            UpgradeHelpers.SetTextBox("ffMortgage", "Prove_Income_1")
            UpgradeHelpers.SetTextBox("ffMortgage", "Prove_Income_2")
            UpgradeHelpers.SetTextBox("ffMortgage", "Deposit_Source")
            UpgradeHelpers.SetTextBox("ffMortgage", "Loan_Purpose")
            UpgradeHelpers.SetTextBox("ffMortgage", "Prev_Credit_issues_1")
            UpgradeHelpers.SetTextBox("ffMortgage", "Prev_Credit_issues_2")
            UpgradeHelpers.SetTextBox("ffMortgage", "Prev_Mortgage_Refused_1")
            UpgradeHelpers.SetTextBox("ffMortgage", "Prev_Mortgage_Refused_2")
            UpgradeHelpers.SetTextBox("ffMortgage", "Prev_CCJ_1")
            UpgradeHelpers.SetTextBox("ffMortgage", "Prev_CCJ_2")
            UpgradeHelpers.SetTextBox("ffMortgage", "Prev_Bankrupt_1")
            UpgradeHelpers.SetTextBox("ffMortgage", "Prev_Bankrupt_2")
            UpgradeHelpers.SetTextBox("ffMortgage", "Prev_Arrears_1")
            UpgradeHelpers.SetTextBox("ffMortgage", "Prev_Arrears_2")

            ' Company on ffCommitments is added later, in Upgrade19, which passes it through
            ' SetTextBox there.
            UpgradeHelpers.SetTextBox("ffCommitments", "Description")
            UpgradeHelpers.SetTextBox("ffCommitments", "Client")

        End If

        ' As in Upgrade16, True only means the exclusive open succeeded and every statement was
        ' sent.
        Return True

    End Function

    ''' <summary>
    ''' Adds a compliance-check name and a payment value to ClientProducts, a Company text column to
    ''' ffCommitments, and a commission value to Contacts. ffCommitments must already exist, which
    ''' Upgrade15 provides.
    ''' </summary>
    Private Function Upgrade19() As Boolean

        Dim OleDbConnection1 As New System.Data.OleDb.OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
        Try
            OleDbConnection1.Open()
        Catch Excep As Exception
            ' Unlike the other two methods, the exception is shown through ShowError before the
            ' generic "all users out" message, so an open failure that is not a sharing conflict
            ' still reaches the user.
            DataAccess.ShowError(Excep, "")
            DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
            Return False
        End Try

        ' This uses the same case-sensitive provider test as Upgrade15 and Upgrade16, so a given
        ' connection string takes the same branch in all three.
        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then 'SQL Server
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ClientProducts ADD Compliance_CheckBy VARCHAR(50)")
            ' FLOAT on SQL Server and DOUBLE on Jet are both double precision, so these values are
            ' stored as binary floating point on either back end.
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ClientProducts ADD Introducer_Payment FLOAT")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffCommitments ADD Company VARCHAR(50)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE Contacts ADD Commission_Value FLOAT")


            OleDbConnection1.Close() : OleDbConnection1 = Nothing

        Else

            ' Jet branch: the same four columns with ADD COLUMN, TEXT(50) for the names and DOUBLE
            ' for the two numeric values.
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ClientProducts ADD COLUMN Compliance_CheckBy TEXT(50)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ClientProducts ADD COLUMN Introducer_Payment DOUBLE")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE ffCommitments ADD COLUMN Company TEXT(50)")
            UpgradeHelpers.ExSQL(OleDbConnection1, "ALTER TABLE Contacts ADD COLUMN Commission_Value DOUBLE")

            ' The connection is released before SetTextBox runs, matching the order in the other
            ' two methods.
            OleDbConnection1.Close() : OleDbConnection1 = Nothing

            ' Only the two new text columns go through SetTextBox; the two DOUBLE columns are left
            ' out, as numeric columns are elsewhere.
            UpgradeHelpers.SetTextBox("ClientProducts", "Compliance_CheckBy")
            UpgradeHelpers.SetTextBox("ffCommitments", "Company")
        End If

        ' True once the exclusive open succeeded; nothing ExSQL returns is examined.
        Return True

    End Function

End Class
