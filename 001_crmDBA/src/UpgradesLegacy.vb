' Upgrades a CRM database to a new schema and moves existing data into the new columns. Upgrade300
' opens an exclusive connection and passes ALTER and UPDATE statements to ExSQL, in either SQL
' Server or Access syntax depending on the provider in the connect string. These statements add
' sales-cycle columns, link documents and fact-find tables to a SalesInfo UID, and move
' previous-credit columns from ffMortgage to Client2. After closing that connection, it calls
' UpgradeSalesInfoToV3 and then UpgradeNotesToV3. UpgradeSalesInfoToV3 reads Client, Client2 and
' ClientData over a normal connection and fills the new SalesInfo columns only where they are
' still null.
Imports System
Imports System.Data.OleDb
Imports System.Data.SqlTypes
Imports crmResources.recResources
Imports ICSharpCode
Imports System.ComponentModel
Imports GalnoRix.Intergration

Partial Public Class UpgradesLegacy


    ''' <summary>
    ''' Returns False without changing anything if the exclusive open fails. Otherwise it applies
    ''' every schema step in order, runs both data conversions, and returns True.
    ''' </summary>
    Public Function Upgrade300() As Boolean
        ' Swaps the sharing mode in the configured connect string for exclusive access. If the
        ' string lacks the exact "Mode=Share Deny None" text, Replace leaves it unchanged and the
        ' connection opens with whatever mode the string already has.
        Dim cn2 As OleDbConnection = New OleDbConnection(m_DBsetting.ConnectString.Replace("Mode=Share Deny None", "Mode=Share Exclusive"))
        Try
            cn2.Open()


        Catch
            ' Any failure of Open, whatever its cause, produces this same message and a False
            ' result. No statement has been sent yet at this point.
            DataAccess.MsgBox("Database requires an upgrade, please ensure all users are out of the system and try again.", MsgBoxStyle.Information, "The Key")
            Upgrade300 = False
            Exit Function
        End Try

        ' A connect string naming the SQLOLEDB provider gets the T-SQL statements. Every other
        ' connect string falls through to the Access/Jet branch, whose types and UPDATE join
        ' syntax differ.
        If m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then   'SQL Server Upgrade

            ' Widens SetupValues.FieldValue. The Access branch does the same with MEMO.
            ExSQL(cn2, "ALTER TABLE SetupValues ALTER COLUMN FieldValue nvarchar(500)")

            'Add VExValuationInstructionCreated + VExValuationInstructionSent fields
            ExSQL(cn2, "ALTER TABLE ClientProducts ADD VExValuationInstructionSent smalldatetime NULL")
            ' All new columns are nullable, so existing rows stay valid and later UPDATE
            ' statements can test for Is Null to find unfilled values.
            ExSQL(cn2, "ALTER TABLE ClientProducts ADD VExValuationInstructionCreated smalldatetime NULL")


            'Add fields to support sales cycle
            ExSQL(cn2, "ALTER TABLE SalesInfo ADD Status varchar(10) NULL")
            ' These columns must be added before the UPDATE statements below, which write into
            ' them, and before UpgradeSalesInfoToV3 fills the date columns.
            ExSQL(cn2, "ALTER TABLE SalesInfo ADD FactFindType varchar(50) NULL")
            ExSQL(cn2, "ALTER TABLE SalesInfo ADD FactFindTypeDescription varchar(100) NULL")
            ExSQL(cn2, "ALTER TABLE SalesInfo ADD Description varchar(128) NULL")


            ExSQL(cn2, "ALTER TABLE SalesInfo ADD InitialContactMade smalldatetime NULL")
            ExSQL(cn2, "ALTER TABLE SalesInfo ADD CIDProduced smalldatetime NULL")
            ExSQL(cn2, "ALTER TABLE SalesInfo ADD IDDProduced smalldatetime NULL")
            ExSQL(cn2, "ALTER TABLE SalesInfo ADD FactFindComplete smalldatetime NULL")
            ExSQL(cn2, "ALTER TABLE SalesInfo ADD FactFindReviewed smalldatetime NULL")
            ExSQL(cn2, "ALTER TABLE SalesInfo ADD SourceSelect smalldatetime NULL")
            ExSQL(cn2, "ALTER TABLE SalesInfo ADD KFICompleted smalldatetime NULL")
            ExSQL(cn2, "ALTER TABLE SalesInfo ADD RWLcompleted smalldatetime NULL")
            ExSQL(cn2, "ALTER TABLE SalesInfo ADD AppCompleted smalldatetime NULL")
            ExSQL(cn2, "ALTER TABLE SalesInfo ADD WhenClosed smalldatetime NULL")

            ' Copies the client's status only when it is Closed or Abandoned. The next statement
            ' then sets every SalesInfo row still null to Open. For example, a client with status
            ' Closed gives 'Closed', and a client with any other status gives 'Open'.
            ExSQL(cn2, "Update SalesInfo Set SalesInfo.Status=Client.Status From SalesInfo Inner Join Client On Client.ClientRef=SalesInfo.ClientRef Where Client.Status In('Closed','Abandoned')")
            ExSQL(cn2, "Update SalesInfo Set Status='Open' Where Status Is Null")

            'Add fields to support sales done in design mode 
            ExSQL(cn2, "ALTER TABLE Documents ADD SalesInfoUID varchar(50) NULL")
            ' T-SQL UPDATE ... FROM form: rows are matched on ClientRef, and only Documents rows
            ' whose SalesInfoUID is still null are filled, so values already present are kept.
            ExSQL(cn2, "UPDATE Documents SET Documents.SalesInfoUID =  SalesInfo.UID FROM Documents INNER JOIN SalesInfo ON Documents.ClientRef = SalesInfo.ClientRef WHERE Documents.SalesInfoUID IS NULL")

            ' Notes receives its two new columns here but no fill statement in this method.
            ExSQL(cn2, "ALTER TABLE Notes ADD NotesRef varchar(50) NULL")
            ExSQL(cn2, "ALTER TABLE Notes ADD SalesInfoUID varchar(50) NULL")

            ' Unlike Documents, these four tables get no ADD for SalesInfoUID here, so each must
            ' already have that column for the fill to succeed.
            ExSQL(cn2, "UPDATE ClientProducts SET ClientProducts.SalesInfoUID =  SalesInfo.UID FROM ClientProducts INNER JOIN SalesInfo ON ClientProducts.ClientRef = SalesInfo.ClientRef WHERE ClientProducts.SalesInfoUID IS NULL")
            ExSQL(cn2, "UPDATE ffInsurance SET ffInsurance.SalesInfoUID =  SalesInfo.UID FROM ffInsurance INNER JOIN SalesInfo ON ffInsurance.ClientRef = SalesInfo.ClientRef WHERE ffInsurance.SalesInfoUID IS NULL")
            ExSQL(cn2, "UPDATE ffProperty SET ffProperty.SalesInfoUID =  SalesInfo.UID FROM ffProperty INNER JOIN SalesInfo ON ffProperty.ClientRef = SalesInfo.ClientRef WHERE ffProperty.SalesInfoUID IS NULL")
            ExSQL(cn2, "UPDATE ffMortgage SET ffMortgage.SalesInfoUID =  SalesInfo.UID FROM ffMortgage INNER JOIN SalesInfo ON ffMortgage.ClientRef = SalesInfo.ClientRef WHERE ffMortgage.SalesInfoUID IS NULL")

            'Add CurrentSalesInfoUID
            ExSQL(cn2, "ALTER TABLE Client ADD CurrentSalesInfoUID varchar(50) NULL")
            ' Points each client at a SalesInfo UID matched by ClientRef, filling only clients
            ' with no current value yet.
            ExSQL(cn2, "UPDATE Client SET Client.CurrentSalesInfoUID =  SalesInfo.UID FROM Client INNER JOIN SalesInfo ON Client.ClientRef = SalesInfo.ClientRef WHERE Client.CurrentSalesInfoUID IS NULL")
            'copy prev_mortgage values from ffMortgage to Client2

            ExSQL(cn2, "ALTER TABLE Client2 ADD Prev_Credit_issues_1 varchar(3) NULL")
            ' Each Prev_ column is added to Client2 with the same three-character width in both
            ' branches, so the copy below fits.
            ExSQL(cn2, "ALTER TABLE Client2 ADD Prev_Credit_issues_2 varchar(3) NULL")
            ExSQL(cn2, "ALTER TABLE Client2 ADD Prev_Mortgage_Refused_1 varchar(3) NULL")
            ExSQL(cn2, "ALTER TABLE Client2 ADD Prev_Mortgage_Refused_2 varchar(3) NULL")
            ExSQL(cn2, "ALTER TABLE Client2 ADD Prev_CCJ_1 varchar(3) NULL")
            ExSQL(cn2, "ALTER TABLE Client2 ADD Prev_CCJ_2 varchar(3) NULL")
            ExSQL(cn2, "ALTER TABLE Client2 ADD Prev_Bankrupt_1 varchar(3) NULL")
            ExSQL(cn2, "ALTER TABLE Client2 ADD Prev_Bankrupt_2 varchar(3) NULL")
            ExSQL(cn2, "ALTER TABLE Client2 ADD Prev_Arrears_1 varchar(3) NULL")
            ExSQL(cn2, "ALTER TABLE Client2 ADD Prev_Arrears_2 varchar(3) NULL")

            ' The statement is built from two concatenated pieces, with the FROM join appended in
            ' T-SQL style. The Access branch instead puts the join before SET. This copy has no
            ' null filter and overwrites the Client2 values for every matched ClientRef.
            ExSQL(cn2, "UPDATE Client2 SET Client2.Prev_Credit_issues_1 =  ffMortgage.Prev_Credit_issues_1    ,Client2.Prev_Credit_issues_2 =  ffMortgage.Prev_Credit_issues_2    ,Client2.Prev_Mortgage_Refused_1 =  ffMortgage.Prev_Mortgage_Refused_1    ,Client2.Prev_Mortgage_Refused_2 =  ffMortgage.Prev_Mortgage_Refused_2    ,Client2.Prev_CCJ_1 =  ffMortgage.Prev_CCJ_1    ,Client2.Prev_CCJ_2 =  ffMortgage.Prev_CCJ_2    ,Client2.Prev_Bankrupt_1 =  ffMortgage.Prev_Bankrupt_1    ,Client2.Prev_Bankrupt_2 =  ffMortgage.Prev_Bankrupt_2    ,Client2.Prev_Arrears_1 =  ffMortgage.Prev_Arrears_1    ,Client2.Prev_Arrears_2 =  ffMortgage.Prev_Arrears_2" _
            & " FROM Client2 INNER JOIN ffMortgage ON Client2.ClientRef = ffMortgage.ClientRef")

            'remove Previous_mortgage fields from ffMortgage
            ExSQL(cn2, "ALTER TABLE ffMortgage Drop Column Prev_Credit_issues_1")
            ' The drops must come after the copy into Client2; running them earlier would discard
            ' the previous-credit data before it was moved.
            ExSQL(cn2, "ALTER TABLE ffMortgage Drop Column Prev_Credit_issues_2")
            ExSQL(cn2, "ALTER TABLE ffMortgage Drop Column Prev_Mortgage_Refused_1")
            ExSQL(cn2, "ALTER TABLE ffMortgage Drop Column Prev_Mortgage_Refused_2")
            ExSQL(cn2, "ALTER TABLE ffMortgage Drop Column Prev_CCJ_1")
            ExSQL(cn2, "ALTER TABLE ffMortgage Drop Column Prev_CCJ_2")
            ExSQL(cn2, "ALTER TABLE ffMortgage Drop Column Prev_Bankrupt_1")
            ExSQL(cn2, "ALTER TABLE ffMortgage Drop Column Prev_Bankrupt_2")
            ExSQL(cn2, "ALTER TABLE ffMortgage Drop Column Prev_Arrears_1")
            ExSQL(cn2, "ALTER TABLE ffMortgage Drop Column Prev_Arrears_2")

            ' bit here corresponds to logical in the Access branch.
            ExSQL(cn2, "ALTER TABLE Client ADD IsProspect bit NULL")

            ' The exclusive connection is closed before the data conversions, which open their own
            ' connections on the unmodified connect string.
            cn2.Close()
            cn2 = Nothing

        Else

            'Do conversion from Access database

            'Add VExValuationInstructionCreated + VExValuationInstructionSent fields
            ExSQL(cn2, "ALTER TABLE SetupValues ALTER COLUMN FieldValue MEMO")
            ' Jet SQL types stand in for the T-SQL ones: date for smalldatetime, text(n) for
            ' varchar(n), MEMO for nvarchar(500) and logical for bit.
            ExSQL(cn2, "ALTER TABLE ClientProducts ADD VExValuationInstructionSent date NULL")
            ExSQL(cn2, "ALTER TABLE ClientProducts ADD VExValuationInstructionCreated date NULL")

            'Add fields to support sales cycle
            ExSQL(cn2, "ALTER TABLE SalesInfo ADD Status text(10) NULL")
            ExSQL(cn2, "ALTER TABLE SalesInfo ADD FactFindType text(50) NULL")
            ExSQL(cn2, "ALTER TABLE SalesInfo ADD FactFindTypeDescription text(100) NULL")
            ExSQL(cn2, "ALTER TABLE SalesInfo ADD Description text(128) NULL")
            ExSQL(cn2, "ALTER TABLE SalesInfo ADD InitialContactMade date NULL")
            ExSQL(cn2, "ALTER TABLE SalesInfo ADD CIDProduced date NULL")
            ExSQL(cn2, "ALTER TABLE SalesInfo ADD IDDProduced date NULL")
            ExSQL(cn2, "ALTER TABLE SalesInfo ADD FactFindComplete date NULL")
            ExSQL(cn2, "ALTER TABLE SalesInfo ADD FactFindReviewed date NULL")
            ExSQL(cn2, "ALTER TABLE SalesInfo ADD SourceSelect date NULL")
            ExSQL(cn2, "ALTER TABLE SalesInfo ADD KFICompleted date NULL")
            ExSQL(cn2, "ALTER TABLE SalesInfo ADD RWLcompleted date NULL")
            ExSQL(cn2, "ALTER TABLE SalesInfo ADD AppCompleted date NULL")
            ExSQL(cn2, "ALTER TABLE SalesInfo ADD WhenClosed date NULL")
            ' Jet UPDATE syntax puts the INNER JOIN before SET. Like the SQL Server form, it
            ' copies only Closed or Abandoned, and the next line sets the remaining nulls to Open.
            ExSQL(cn2, "Update SalesInfo Inner Join Client On SalesInfo.ClientRef = Client.ClientRef Set SalesInfo.Status = Client.Status Where (((Client.Status)='Closed' Or (Client.Status)='Abandoned'))")
            ExSQL(cn2, "Update SalesInfo Set Status='Open' Where Status Is Null")

            'Add fields to support sales done in design mode 
            ExSQL(cn2, "ALTER TABLE Documents ADD SalesInfoUID text(50) NULL")
            ' Same null-guarded fill as the SQL Server branch, written in the Jet join-before-SET
            ' form.
            ExSQL(cn2, "UPDATE Documents INNER JOIN SalesInfo ON Documents.ClientRef = SalesInfo.ClientRef SET Documents.SalesInfoUID = SalesInfo.UID WHERE Documents.SalesInfoUID IS NULL")
            ExSQL(cn2, "ALTER TABLE Notes ADD NotesRef text(50) NULL")
            ExSQL(cn2, "ALTER TABLE Notes ADD SalesInfoUID text(50) NULL")
            ExSQL(cn2, "UPDATE ClientProducts INNER JOIN SalesInfo ON ClientProducts.ClientRef = SalesInfo.ClientRef SET ClientProducts.SalesInfoUID = SalesInfo.UID WHERE ClientProducts.SalesInfoUID IS NULL")
            ExSQL(cn2, "UPDATE ffInsurance INNER JOIN SalesInfo ON ffInsurance.ClientRef = SalesInfo.ClientRef SET ffInsurance.SalesInfoUID = SalesInfo.UID WHERE ffInsurance.SalesInfoUID IS NULL")
            ExSQL(cn2, "UPDATE ffProperty INNER JOIN SalesInfo ON ffProperty.ClientRef = SalesInfo.ClientRef SET ffProperty.SalesInfoUID = SalesInfo.UID WHERE ffProperty.SalesInfoUID IS NULL")
            ExSQL(cn2, "UPDATE ffMortgage INNER JOIN SalesInfo ON ffMortgage.ClientRef = SalesInfo.ClientRef SET ffMortgage.SalesInfoUID = SalesInfo.UID WHERE ffMortgage.SalesInfoUID IS NULL")

            'Add CurrentSalesInfoUID
            ExSQL(cn2, "ALTER TABLE Client ADD CurrentSalesInfoUID text(50) NULL")
            ExSQL(cn2, "UPDATE Client INNER JOIN SalesInfo ON Client.ClientRef = SalesInfo.ClientRef SET Client.CurrentSalesInfoUID = SalesInfo.UID WHERE Client.CurrentSalesInfoUID IS NULL")
            'copy prev_mortgage values from ffMortgage to Client2

            ExSQL(cn2, "ALTER TABLE Client2 ADD Prev_Credit_issues_1 text(3) NULL")
            ExSQL(cn2, "ALTER TABLE Client2 ADD Prev_Credit_issues_2 text(3) NULL")
            ExSQL(cn2, "ALTER TABLE Client2 ADD Prev_Mortgage_Refused_1 text(3) NULL")
            ExSQL(cn2, "ALTER TABLE Client2 ADD Prev_Mortgage_Refused_2 text(3) NULL")
            ExSQL(cn2, "ALTER TABLE Client2 ADD Prev_CCJ_1 text(3) NULL")
            ExSQL(cn2, "ALTER TABLE Client2 ADD Prev_CCJ_2 text(3) NULL")
            ExSQL(cn2, "ALTER TABLE Client2 ADD Prev_Bankrupt_1 text(3) NULL")
            ExSQL(cn2, "ALTER TABLE Client2 ADD Prev_Bankrupt_2 text(3) NULL")
            ExSQL(cn2, "ALTER TABLE Client2 ADD Prev_Arrears_1 text(3) NULL")
            ExSQL(cn2, "ALTER TABLE Client2 ADD Prev_Arrears_2 text(3) NULL")

            ' Access counterpart of the Client2 copy: every Client2 row with a matching ffMortgage
            ' ClientRef is overwritten.
            ExSQL(cn2, "UPDATE Client2 INNER JOIN ffMortgage ON Client2.ClientRef = ffMortgage.ClientRef SET Client2.Prev_Credit_issues_1 =  ffMortgage.Prev_Credit_issues_1    ,Client2.Prev_Credit_issues_2 =  ffMortgage.Prev_Credit_issues_2    ,Client2.Prev_Mortgage_Refused_1 =  ffMortgage.Prev_Mortgage_Refused_1    ,Client2.Prev_Mortgage_Refused_2 =  ffMortgage.Prev_Mortgage_Refused_2    ,Client2.Prev_CCJ_1 =  ffMortgage.Prev_CCJ_1    ,Client2.Prev_CCJ_2 =  ffMortgage.Prev_CCJ_2    ,Client2.Prev_Bankrupt_1 =  ffMortgage.Prev_Bankrupt_1    ,Client2.Prev_Bankrupt_2 =  ffMortgage.Prev_Bankrupt_2    ,Client2.Prev_Arrears_1 =  ffMortgage.Prev_Arrears_1    ,Client2.Prev_Arrears_2 =  ffMortgage.Prev_Arrears_2")

            'remove Previous_mortgage fields from ffMortgage
            ExSQL(cn2, "ALTER TABLE ffMortgage Drop Column Prev_Credit_issues_1")
            ExSQL(cn2, "ALTER TABLE ffMortgage Drop Column Prev_Credit_issues_2")
            ExSQL(cn2, "ALTER TABLE ffMortgage Drop Column Prev_Mortgage_Refused_1")
            ExSQL(cn2, "ALTER TABLE ffMortgage Drop Column Prev_Mortgage_Refused_2")
            ExSQL(cn2, "ALTER TABLE ffMortgage Drop Column Prev_CCJ_1")
            ExSQL(cn2, "ALTER TABLE ffMortgage Drop Column Prev_CCJ_2")
            ExSQL(cn2, "ALTER TABLE ffMortgage Drop Column Prev_Bankrupt_1")
            ExSQL(cn2, "ALTER TABLE ffMortgage Drop Column Prev_Bankrupt_2")
            ExSQL(cn2, "ALTER TABLE ffMortgage Drop Column Prev_Arrears_1")
            ExSQL(cn2, "ALTER TABLE ffMortgage Drop Column Prev_Arrears_2")

            ExSQL(cn2, "ALTER TABLE Client ADD IsProspect logical NULL")


            ' SetTextBox runs only in this branch, after the connection is closed, on the text
            ' columns added above for the Access layout.
            cn2.Close()
            cn2 = Nothing

            SetTextBox("SalesInfo", "Status")
            SetTextBox("SalesInfo", "FactFindType")
            SetTextBox("SalesInfo", "FactFindTypeDescription")
            SetTextBox("SalesInfo", "Description")
            SetTextBox("Notes", "SalesInfoUID")
            SetTextBox("Notes", "NotesRef")
            SetTextBox("Client", "CurrentSalesInfoUID")
            SetTextBox("Client2", "Prev_Credit_issues_1")
            SetTextBox("Client2", "Prev_Credit_issues_2")
            SetTextBox("Client2", "Prev_Mortgage_Refused_1")
            SetTextBox("Client2", "Prev_Mortgage_Refused_2")
            SetTextBox("Client2", "Prev_CCJ_1")
            SetTextBox("Client2", "Prev_CCJ_2")
            SetTextBox("Client2", "Prev_Bankrupt_1")
            SetTextBox("Client2", "Prev_Bankrupt_2")
            SetTextBox("Client2", "Prev_Arrears_1")
            SetTextBox("Client2", "Prev_Arrears_2")

        End If


        'Upgrade data in clientData that requires special handing
        'InitialContactMade
        'CIDProduced   SalesInfo/ClientData
        'IDDProduced   Client2
        'SourceSelected Client2
        'KFICompleted Client2
        'RWLCompleted Client2
        'AppCompleted Client2
        'Description Property
        'FactFindCompleted Client2
        'FactFindReviewed Client2

        'now convert the data in ClientData to SalesInfo
        UpgradeSalesInfoToV3()
        ' Runs after the schema changes in either branch, because both conversions read or write
        ' the newly added columns. If UpgradeSalesInfoToV3 throws, the exception leaves Upgrade300
        ' before this call and before the True result.
        UpgradeNotesToV3()

        Return True

    End Function

    ''' <summary>
    ''' Converts data in three passes, one per reader: (1) per-SalesInfo initial contact date and
    ''' description, (2) CIDProduced from ClientData, and (3) milestone dates and fact-find type
    ''' from Client2. Every update is guarded by Is Null, so values already present are never
    ''' overwritten.
    ''' </summary>
    Private Sub UpgradeSalesInfoToV3()
        ' Uses the normal connect string, not the exclusive one, because Upgrade300 has already
        ' closed its exclusive connection.
        Dim cn As OleDbConnection = New OleDbConnection(m_DBsetting.ConnectString)
        Dim cms As String

        Try
            cn.Open()

            Dim Ref As String = String.Empty
            Dim SIuid As String = String.Empty

            ' The {0} column name appears twice, once in SET and once in the Is Null guard. {1} to
            ' {3} take the dbDf/dbS results spliced into the SQL text. For example, formatting
            ' with "InitialContactMade" yields an update that targets one SalesInfo row by
            ' ClientRef and UID and changes it only if InitialContactMade is still null.
            cms = "UPDATE SalesInfo SET SalesInfo.{0}={1} WHERE SalesInfo.ClientRef={2} And SalesInfo.UID={3} And SalesInfo.{0} Is Null"

            Dim cmdn As OleDbCommand
            ' Each SalesInfo row is joined to its client. ffMortgage and ffProperty are
            ' left-joined on both ClientRef and SalesInfoUID, so a sales record with no mortgage
            ' or property still appears with nulls. The parenthesised nesting is the join form Jet
            ' requires, and it is also valid T-SQL.
            Dim cms2 As String = "Select    Client.ClientRef          ,Client.Initial_Contact_Made  		,SalesInfo.UID  		,ffMortgage.Loan_Purpose  		,ffProperty.Address_Line1 From ((Client Inner Join SalesInfo On SalesInfo.ClientRef=Client.ClientRef) Left Outer Join ffMortgage On ffMortgage.ClientRef=SalesInfo.ClientRef        And ffMortgage.SalesInfoUID=SalesInfo.UID) Left Outer Join ffProperty On ffProperty.ClientRef=SalesInfo.ClientRef        And ffProperty.SalesInfoUID=SalesInfo.UID Order By SalesInfo.ClientRef,SalesInfo.Created_Date"

            cmdn = New OleDbCommand(cms2, cn)
            Dim rs As OleDbDataReader = cmdn.ExecuteReader

            Dim mPurpose As String = String.Empty
            Dim mAddress As String = String.Empty

            Do While rs.Read

                Ref = rs("ClientRef")
                SIuid = rs("UID")

                ' Null or non-date values are skipped, leaving InitialContactMade null.
                If Not IsDBNull(rs("Initial_Contact_Made")) AndAlso IsDate(rs("Initial_Contact_Made")) Then
                    ExSQL(cn, String.Format(cms, "InitialContactMade", dbDf(rs("Initial_Contact_Made"), False), dbS(Ref), dbS(SIuid)))
                End If

                ' Both strings are reset for each row so a previous row's purpose or address
                ' cannot leak into this description.
                mPurpose = String.Empty
                mAddress = String.Empty

                If Not IsDBNull(rs("Loan_Purpose")) Then mPurpose = rs("Loan_Purpose")
                If Not IsDBNull(rs("Address_Line1")) Then mAddress = rs("Address_Line1")

                ' A description is built only when both parts are non-empty; for example,
                ' "Remortgage" and "1 High Street" give "Remortgage, 1 High Street". Otherwise an
                ' empty string is written, so Description is no longer null. If the joins return
                ' several rows for one SalesInfo, the Is Null guard keeps the first one written.
                If mPurpose.Length > 0 And mAddress.Length > 0 Then
                    ExSQL(cn, String.Format(cms, "Description", dbS(mPurpose & ", " & mAddress), dbS(Ref), dbS(SIuid)))
                Else
                    ExSQL(cn, String.Format(cms, "Description", "''", dbS(Ref), dbS(SIuid)))
                End If

            Loop

            ' This template drops the UID condition, so each update below reaches every SalesInfo
            ' row of the client whose column is still null. For example, a client with two sales
            ' records that both lack CIDProduced gets the same date on both.
            cms = "UPDATE SalesInfo SET SalesInfo.{0}={1} WHERE SalesInfo.ClientRef={2} And SalesInfo.{0} Is Null"
            'now CIDProduced
            cmdn = New OleDbCommand("select ClientRef,FieldValue from ClientData where FieldName='CIDProduced'", cn)
            rs = cmdn.ExecuteReader()

            Do While rs.Read
                Ref = rs("ClientRef")

                If Not IsDBNull(rs("FieldValue")) AndAlso IsDate(rs("FieldValue")) Then
                    ExSQL(cn, String.Format(cms, "CIDProduced", dbDf(rs("FieldValue"), False), dbS(Ref)))
                End If
            Loop

            'now IDDProduced,SourceSelect,KFICompleted,RWLCompleted,AppCompleted,FactFindComplete,FactFindReviewed
            cmdn = New OleDbCommand("select ClientRef,IDDProduced,SourceSelect,KFICompleted,RWLCompleted,AppCompleted,FactFindType,FactFindComplete,FactFindReviewed from Client2", cn)
            ' A single Client2 read supplies all remaining milestone columns. Each date is checked
            ' separately, so one invalid date skips only that column.
            rs = cmdn.ExecuteReader


            Do While rs.Read
                Ref = rs("ClientRef")

                If Not IsDBNull(rs("IDDProduced")) AndAlso IsDate(rs("IDDProduced")) Then
                    ExSQL(cn, String.Format(cms, "IDDProduced", dbDf(rs("IDDProduced"), False), dbS(Ref)))
                End If

                If Not IsDBNull(rs("SourceSelect")) AndAlso IsDate(rs("SourceSelect")) Then
                    ExSQL(cn, String.Format(cms, "SourceSelect", dbDf(rs("SourceSelect"), False), dbS(Ref)))
                End If

                If Not IsDBNull(rs("KFICompleted")) AndAlso IsDate(rs("KFICompleted")) Then
                    ExSQL(cn, String.Format(cms, "KFICompleted", dbDf(rs("KFICompleted"), False), dbS(Ref)))
                End If

                If Not IsDBNull(rs("RWLCompleted")) AndAlso IsDate(rs("RWLCompleted")) Then
                    ExSQL(cn, String.Format(cms, "RWLCompleted", dbDf(rs("RWLCompleted"), False), dbS(Ref)))
                End If

                If Not IsDBNull(rs("AppCompleted")) AndAlso IsDate(rs("AppCompleted")) Then
                    ExSQL(cn, String.Format(cms, "AppCompleted", dbDf(rs("AppCompleted"), False), dbS(Ref)))
                End If

                ' FactFindType has no date check. The same Client2 value is written to both
                ' FactFindType and FactFindTypeDescription, each under its own null guard.
                If Not IsDBNull(rs("FactFindType")) Then
                    ExSQL(cn, String.Format(cms, "FactFindType", dbS(rs("FactFindType")), dbS(Ref)))
                    ExSQL(cn, String.Format(cms, "FactFindTypeDescription", dbS(rs("FactFindType")), dbS(Ref)))
                End If

                If Not IsDBNull(rs("FactFindComplete")) AndAlso IsDate(rs("FactFindComplete")) Then
                    ExSQL(cn, String.Format(cms, "FactFindComplete", dbDf(rs("FactFindComplete"), False), dbS(Ref)))
                End If

                If Not IsDBNull(rs("FactFindReviewed")) AndAlso IsDate(rs("FactFindReviewed")) Then
                    ExSQL(cn, String.Format(cms, "FactFindReviewed", dbDf(rs("FactFindReviewed"), False), dbS(Ref)))
                End If

            Loop

            If Not rs Is Nothing Then
                ' Closes the reader from the Client2 pass.
                rs.Close()
            End If

        Catch ex As Exception
            ' Any failure in any pass is rethrown with a fixed prefix plus the original message.
            ' Updates already applied before the failure remain in the database.
            Throw New Exception("Migration failed to convert SalesInfo - " & ex.Message)
        Finally
            ' Runs on both success and failure, so the connection this method opened is closed
            ' either way.
            cn.Close()
        End Try
    End Sub

End Class
