' Loads all the tables for one client, chosen by m_ClientRef, into a new ClientDataSet over one
' OLE DB connection. When Save is true, it merges the caller's dataset CD into that copy and
' writes the result back through command-builder adapters. The work runs in three guarded stages:
' open the connection, fill the tables, then either save (including copying document files) or
' gather the contacts the client refers to. On a plain load it also stamps a same-day edit lock on
' the client row, or marks the client read-only when another user holds that lock. A failure
' caught by any of the three outer handlers records a user message and a detailed error, closes
' the connection and returns False. Success assigns the filled set, accepts its changes and
' returns True.
Option Strict Off
Option Explicit On 
Imports System.IO.File
Imports System.IO.Directory
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.IO
Imports crmDBA.EncryptionFileRC2
Imports GalnoRix.Intergration
Imports GalnoRix.Intergration.ContactManagement
Imports GalnoRix.Intergration.DataSets
Imports crmDBA.Client
Imports System.Data

Partial Public Class Client

    ''' <summary>
    ''' Returns True only when every stage completes. With Save false, CD is not read at all. With
    ''' Save true, the rows just read from the database act as the baseline that CD's rows are
    ''' merged onto before the adapters write the pending changes.
    ''' </summary>
    Public Function FillDataset(CD As DataSet, Save As Boolean) As Boolean

        Dim conn As OleDb.OleDbConnection = Nothing
        Dim clientDs As New ClientDataSet
        ' Constraints are off so each table can be filled on its own and in any order, without key
        ' or relation checks failing while related tables are still empty or only partly loaded.
        clientDs.EnforceConstraints = False

        Dim clientAdapter As OleDb.OleDbDataAdapter
        Dim client2Adapter As New OleDb.OleDbDataAdapter
        Dim clientProductsAdapter As New OleDb.OleDbDataAdapter
        Dim mortgageDetailsAdapter As New OleDb.OleDbDataAdapter
        Dim clientTasksAdapter As New OleDb.OleDbDataAdapter
        Dim clientAdminAdapter As New OleDb.OleDbDataAdapter
        Dim clientCustomAdapter As New OleDb.OleDbDataAdapter
        Dim commissionsAdapter As New OleDb.OleDbDataAdapter
        Dim documentsAdapter As New OleDb.OleDbDataAdapter
        Dim contactsAdapter As New OleDb.OleDbDataAdapter
        Dim customFieldsAdapter As New OleDb.OleDbDataAdapter
        Dim historyAdapter As New OleDb.OleDbDataAdapter
        Dim notesAdapter As New OleDb.OleDbDataAdapter
        Dim complaintAdapter As New OleDb.OleDbDataAdapter
        Dim insuranceDetailsAdapter As New OleDb.OleDbDataAdapter
        Dim clientProductAccAdapter As New OleDb.OleDbDataAdapter
        Dim ffInsuranceAdapter As New OleDb.OleDbDataAdapter
        Dim ffPropertyAdapter As New OleDb.OleDbDataAdapter
        Dim ffCommitmentsAdapter As New OleDb.OleDbDataAdapter
        Dim ffMortgageAdapter As New OleDb.OleDbDataAdapter
        Dim salesInfoAdapter As New OleDb.OleDbDataAdapter
        Dim clientDataAdapter As New OleDb.OleDbDataAdapter
        Dim productCommissionAdapter As New OleDb.OleDbDataAdapter
        Dim clientFundsAdapter As New OleDb.OleDbDataAdapter
        Dim productStatusHistoryAdapter As New OleDb.OleDbDataAdapter
        ' Table names the step in progress, and every handler puts it into its messages. It is
        ' therefore set before each fill, update and file step; for example, a failure while
        ' writing MTE reports "Error Saving data on table MTE".
        Dim Table As String = String.Empty
        Dim clientAddressAdapter As New OleDb.OleDbDataAdapter
        Dim clientAddressesAdapter As New OleDb.OleDbDataAdapter
        Dim mteAdapter As New OleDb.OleDbDataAdapter
        Dim contactHistoryAdapter As New OleDb.OleDbDataAdapter
        Dim lanvalorContactHistoryAdapter As New OleDb.OleDbDataAdapter
        Dim factFindChangeHistoryAdapter As New OleDb.OleDbDataAdapter
        Dim incomeExpenditureTypesAdapter As New OleDb.OleDbDataAdapter
        Dim clientIncomeExpenditureMonitorAdapter As New OleDb.OleDbDataAdapter
        Dim commissionSplitAdapter As New OleDb.OleDbDataAdapter
        Dim ffExistingProductsAdapter As New OleDb.OleDbDataAdapter

        Try
            ' If the connection cannot be opened, nothing is read. The user gets the network
            ' message, m_lastError keeps the full exception text, and the method returns False.
            conn = New OleDb.OleDbConnection(m_DBsetting.ConnectString)
            conn.Open()
        Catch ex As Exception
            m_LastErrorUserMessage = "Unable to open database, please check network connection."
            m_lastError = ex.ToString
            GoTo doReturn
        End Try

        Try
            Table = "Client"
            clientAdapter = New OleDb.OleDbDataAdapter
            ' The client row is read before any other table because the lock check below needs its
            ' LockDateTime and LockedBy values.
            clientAdapter.SelectCommand = New OleDb.OleDbCommand("select * from [client] where [ClientRef] = " & dbS(m_ClientRef), conn)
            clientAdapter.Fill(clientDs, "Client")

            Dim lockedByName As String

            ' Locking is only considered on a plain load (Save false) when the client row exists.
            ' Saves never test or renew the lock, and a client with no row stays editable.
            If m_UseLocking = True And Save = False And clientDs.Client.Rows.Count > 0 Then
                If Not clientDs.Client(0).IsLockDateTimeNull Then
                    ' A lock only blocks editing if it was stamped today by a different user.
                    ' Example: a lock set yesterday by user B, or today by the current user, falls
                    ' through and is overwritten below with the current time and user.
                    If clientDs.Client(0).LockDateTime.Date = Today And clientDs.Client(0).LockedBy <> m_UserRef Then
                        Try
                            lockedByName = String.Empty
                            ' If looking up the lock holder's name throws, the catch shows the
                            ' questionnaire message instead of a user name.
                            lockedByName = m_UserData.Users.FindByUserRef(clientDs.Client(0).LockedBy).User_Name
                            m_LastErrorUserMessage = "Client locked by " & lockedByName & ", at " & clientDs.Client(0).LockDateTime
                        Catch ex As Exception
                            m_LastErrorUserMessage = "Your client is currently editing the online mortgage questionnaire"
                        End Try

                        m_lastError = m_LastErrorUserMessage

                        ' A read-only client jumps past the lock update, so the other user's lock
                        ' is left as it was. Loading then continues with the remaining tables.
                        ClientReadOnly = True
                        GoTo skipClientLock
                    End If
                End If
                ' The lock is written only when "SQLOLEDB" appears in the connection string after
                ' its first character. With other connection strings the load continues and the
                ' client is editable, but no lock is recorded.
                If (m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0) Then

                    Dim Com1 As OleDb.OleDbCommand = New OleDb.OleDbCommand()
                    If ClientMode Then
                        Com1.CommandText = "update Client SET LockDateTime = " & dbDf(Now, False) & ", LockedBy=" & dbS(m_UserRef) & " Where ClientRef = " & dbS(m_ClientRef)
                    Else
                        ' Outside client mode, the subquery lets the update match only when the
                        ' current user's Readonly_Access_to_Client_Data is 0 or null. A read-only
                        ' user therefore loads the client without stamping a lock, and the
                        ' affected row count is not checked.
                        Com1.CommandText = "update Client SET LockDateTime = " & dbDf(Now, False) & ", LockedBy=" & dbS(m_UserRef) & " Where ClientRef = " & dbS(m_ClientRef) & " And (Select IsNull(Readonly_Access_to_Client_Data,0) from Users  Where UserRef = " & dbS(m_UserRef) & ") = 0 "
                    End If
                    Com1.Connection = conn
                    ' The lock is stored before the other tables are read, so it stays set even if
                    ' a later fill fails and the method returns False.
                    Com1.ExecuteNonQuery()
                End If
                ' ClientReadOnly is reset on every path that finds no foreign lock, saves
                ' included, so a read-only state from an earlier call does not carry over.
                ClientReadOnly = False
            Else
                ClientReadOnly = False
            End If
skipClientLock:
            Table = "Client2"
            ' Each block below fills one typed table from one select. The adapter keeps that
            ' select, which the command builders in the save branch use to derive their insert,
            ' update and delete commands.
            client2Adapter.SelectCommand = New OleDb.OleDbCommand("select * from [Client2] where [ClientRef] = " & dbS(m_ClientRef), conn)
            client2Adapter.Fill(clientDs, "Client2")

            Table = "ClientProducts"
            clientProductsAdapter.SelectCommand = New OleDb.OleDbCommand("select * from [ClientProducts] where [ClientRef] = " & dbS(m_ClientRef), conn)
            clientProductsAdapter.Fill(clientDs, "ClientProducts")

            Table = "MortgageDetails"
            mortgageDetailsAdapter.SelectCommand = New OleDb.OleDbCommand("select * from [MortgageDetails] where [ClientRef] = " & dbS(m_ClientRef), conn)
            mortgageDetailsAdapter.Fill(clientDs, "MortgageDetails")


            Table = "ClientTasks"
            clientTasksAdapter.SelectCommand = New OleDb.OleDbCommand("select * from [ClientTasks] where [ClientRef] = " & dbS(m_ClientRef), conn)
            clientTasksAdapter.Fill(clientDs, "ClientTasks")


            Table = "ClientAdmin"
            clientAdminAdapter.SelectCommand = New OleDb.OleDbCommand("select * from [ClientAdmin] where [ClientRef] = " & dbS(m_ClientRef), conn)
            clientAdminAdapter.Fill(clientDs, "ClientAdmin")

            Table = "ClientCustom"
            clientCustomAdapter.SelectCommand = New OleDb.OleDbCommand("select * from [ClientCustom] where [ClientRef] = " & dbS(m_ClientRef), conn)
            clientCustomAdapter.Fill(clientDs, "ClientCustom")

            Table = "Commissions"
            commissionsAdapter.SelectCommand = New OleDb.OleDbCommand("select * from [Commissions] where [ClientRef] = " & dbS(m_ClientRef), conn)
            commissionsAdapter.Fill(clientDs, "Commissions")

            Table = "Documents"
            documentsAdapter.SelectCommand = New OleDb.OleDbCommand("select * from [Documents] where [ClientRef] = " & dbS(m_ClientRef), conn)
            documentsAdapter.Fill(clientDs, "Documents")

            Table = "Contacts"
            ' Contacts is filtered on contactRef rather than ClientRef. This fill gives the table
            ' its columns plus any rows that match the filter; the client's own contacts are added
            ' later by the load branch through addContactP.
            contactsAdapter.SelectCommand = New OleDb.OleDbCommand("select * from [Contacts] where [contactRef] = ''", conn)
            contactsAdapter.Fill(clientDs, "Contacts")


            Table = "Custom_Fields"
            ' Custom_Fields is read by a fixed key rather than by client, so every client load
            ' brings the same rows, and a save writes them back through customFieldsAdapter.
            customFieldsAdapter.SelectCommand = New OleDb.OleDbCommand("select * from [Custom_Fields] where [key] = '1'", conn)
            customFieldsAdapter.Fill(clientDs, "Custom_Fields")

            Table = "History"
            historyAdapter.SelectCommand = New OleDb.OleDbCommand("select * from [History] where [ClientRef] = " & dbS(m_ClientRef), conn)
            historyAdapter.Fill(clientDs, "History")


            Table = "Notes"
            notesAdapter.SelectCommand = New OleDb.OleDbCommand("select * from [Notes] where [ClientRef] = " & dbS(m_ClientRef), conn)
            notesAdapter.Fill(clientDs, "Notes")

            Table = "Complaint"
            complaintAdapter.SelectCommand = New OleDb.OleDbCommand("select * from [Compliaint] where [ClientRef] = " & dbS(m_ClientRef), conn)
            complaintAdapter.Fill(clientDs, "Complaint")

            Table = "InsuranceDetails"
            insuranceDetailsAdapter.SelectCommand = New OleDb.OleDbCommand("select * from [InsuranceDetails] where [ClientRef] = " & dbS(m_ClientRef), conn)
            insuranceDetailsAdapter.Fill(clientDs, "InsuranceDetails")

            Table = "ClientProductAcc"
            clientProductAccAdapter.SelectCommand = New OleDb.OleDbCommand("select * from [ClientProductAcc] where [ClientRef] = " & dbS(m_ClientRef), conn)
            clientProductAccAdapter.Fill(clientDs, "ClientProductAcc")


            Table = "ffMortgage"
            ffMortgageAdapter.SelectCommand = New OleDb.OleDbCommand("select * from [ffMortgage] where [ClientRef] = " & dbS(m_ClientRef), conn)
            ffMortgageAdapter.Fill(clientDs, "ffMortgage")


            Table = "ffCommitments"
            ffCommitmentsAdapter.SelectCommand = New OleDb.OleDbCommand("select * from [ffCommitments] where [ClientRef] = " & dbS(m_ClientRef), conn)
            ffCommitmentsAdapter.Fill(clientDs, "ffCommitments")


            Table = "ffProperty"
            ffPropertyAdapter.SelectCommand = New OleDb.OleDbCommand("select * from [ffProperty] where [ClientRef] = " & dbS(m_ClientRef), conn)
            ffPropertyAdapter.Fill(clientDs, "ffProperty")

            'ffInsurance
            Table = "ffInsurance"
            ffInsuranceAdapter.SelectCommand = New OleDb.OleDbCommand("select * from [ffInsurance] where [ClientRef] = " & dbS(m_ClientRef), conn)
            ffInsuranceAdapter.Fill(clientDs, "ffInsurance")

            Table = "SalesInfo"
            salesInfoAdapter.SelectCommand = New OleDb.OleDbCommand("select * from [SalesInfo] where [ClientRef] = " & dbS(m_ClientRef), conn)
            salesInfoAdapter.Fill(clientDs, "SalesInfo")

            Table = "ClientData"
            clientDataAdapter.SelectCommand = New OleDb.OleDbCommand("select * from [ClientData] where [ClientRef] = " & dbS(m_ClientRef), conn)
            clientDataAdapter.Fill(clientDs, "ClientData")

            Table = "ProductCommission"
            productCommissionAdapter.SelectCommand = New OleDb.OleDbCommand("select * from [ProductCommission] where [ClientRef] = " & dbS(m_ClientRef), conn)
            productCommissionAdapter.Fill(clientDs, "ProductCommission")

            Table = "ClientFunds"
            clientFundsAdapter.SelectCommand = New OleDb.OleDbCommand("select * from [ClientFunds] where [ClientRef] = " & dbS(m_ClientRef), conn)
            clientFundsAdapter.Fill(clientDs, "ClientFunds")


            Table = "ClientAddresses"
            clientAddressesAdapter.SelectCommand = New OleDb.OleDbCommand("Select * from [ClientAddresses] where [ClientRef] = " & dbS(m_ClientRef), conn)
            ' From here on, Table is also the dataset table name passed to Fill and Update, so the
            ' string must match the typed table's name exactly.
            clientAddressesAdapter.Fill(clientDs, Table)

            Table = "ClientAddress"
            clientAddressAdapter.SelectCommand = New OleDb.OleDbCommand("Select * from [ClientAddress] where [ClientRef] = " & dbS(m_ClientRef), conn)
            clientAddressAdapter.Fill(clientDs, Table)

            Table = "MTE"
            mteAdapter.SelectCommand = New OleDb.OleDbCommand("Select * from [MTE] where [ClientRef] = " & dbS(m_ClientRef), conn)
            mteAdapter.Fill(clientDs, Table)
            Table = "ProductStatusHistory"

            ' ProductStatusHistory is filtered on a fixed UID literal instead of ClientRef, so
            ' this client's history rows are not read. The table is present so that rows supplied
            ' in CD can be merged and inserted on save.
            productStatusHistoryAdapter.SelectCommand = New OleDb.OleDbCommand("Select * from [ProductStatusHistory] where ([UID] = 'no Records')", conn)
            productStatusHistoryAdapter.Fill(clientDs, Table)


            Table = "ContactHistory"
            contactHistoryAdapter.SelectCommand = New OleDb.OleDbCommand("select * from [ContactHistory] where [ClientRef] = " & dbS(m_ClientRef), conn)
            contactHistoryAdapter.Fill(clientDs, Table)
            ' The Lanvalor table is loaded, merged and updated only under this same version
            ' check, so its adapter never runs against a table that was not filled.
            If Me.SystemData.UserSettings.GetCDversion = SystemInfo.UserSettings.eCDversion.Lanvalor Then

                Table = "LanvalorContactHistory"
                lanvalorContactHistoryAdapter.SelectCommand = New OleDb.OleDbCommand("select * from [LanvalorContactHistory] where [ClientRef] = " & dbS(m_ClientRef), conn)
                lanvalorContactHistoryAdapter.Fill(clientDs, Table)
            End If


            Table = "FactFindChangeHistory"
            factFindChangeHistoryAdapter.SelectCommand = New OleDb.OleDbCommand("select * from [FactFindChangeHistory] where [ClientRef] = " & dbS(m_ClientRef), conn)
            factFindChangeHistoryAdapter.Fill(clientDs, Table)


            Table = "IncomeExpenditureTypes"
            ' IncomeExpenditureTypes is read without a filter, so the whole database table is
            ' loaded. Because it is also updated on save, edits to it in CD are written to that
            ' whole shared table.
            incomeExpenditureTypesAdapter.SelectCommand = New OleDb.OleDbCommand("select * from [IncomeExpenditureTypes]", conn)
            incomeExpenditureTypesAdapter.Fill(clientDs, Table)


            Table = "ClientIncomeExpenditureMonitor"
            clientIncomeExpenditureMonitorAdapter.SelectCommand = New OleDb.OleDbCommand("select * from [ClientIncomeExpenditureMonitor] where [ClientRef] = " & dbS(m_ClientRef), conn)
            clientIncomeExpenditureMonitorAdapter.Fill(clientDs, Table)

            Table = "CommissionSplit"
            commissionSplitAdapter.SelectCommand = New OleDb.OleDbCommand("select * from [CommissionSplit] where [ClientRef] = " & dbS(m_ClientRef), conn)
            commissionSplitAdapter.Fill(clientDs, Table)

            Table = "ffExistingProducts"
            ffExistingProductsAdapter.SelectCommand = New OleDb.OleDbCommand("select * from [ffExistingProducts] where [ClientRef] = " & dbS(m_ClientRef), conn)
            ffExistingProductsAdapter.Fill(clientDs, Table)


        Catch ex As Exception
            ' Any fill failure abandons the load. The exception goes to ShowError, both messages
            ' name the failing table and client, and doReturn closes the connection.
            ShowError(ex, "Error in Function Client FillDataset on table " & Table & ", client " & m_ClientRef)
            m_LastErrorUserMessage = "Error loading data on table " & Table
            m_lastError = "Error in Function Client FillDataset on table " & Table & ", client " & m_ClientRef & ex.ToString
            GoTo doReturn
        End Try
        Try

            If Save Then
                ' Each command builder generates the insert, update and delete commands for
                ' its adapter from that adapter's select. The builders must exist before the
                ' Update calls, even though the variables are never read. contactsAdapter gets
                ' no builder and no Update, so contacts loaded here are never written back.
                Dim clientBuilder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(clientAdapter)
                Dim client2Builder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(client2Adapter)
                Dim clientProductsBuilder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(clientProductsAdapter)
                Dim mortgageDetailsBuilder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(mortgageDetailsAdapter)
                Dim clientAdminBuilder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(clientAdminAdapter)
                Dim clientTasksBuilder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(clientTasksAdapter)
                Dim clientCustomBuilder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(clientCustomAdapter)
                Dim commissionsBuilder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(commissionsAdapter)
                Dim documentsBuilder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(documentsAdapter)
                Dim customFieldsBuilder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(customFieldsAdapter)
                Dim historyBuilder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(historyAdapter)
                Dim notesBuilder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(notesAdapter)
                Dim complaintBuilder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(complaintAdapter)
                Dim insuranceDetailsBuilder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(insuranceDetailsAdapter)
                Dim clientProductAccBuilder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(clientProductAccAdapter)
                Dim ffMortgageBuilder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(ffMortgageAdapter)
                Dim ffCommitmentsBuilder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(ffCommitmentsAdapter)
                Dim ffPropertyBuilder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(ffPropertyAdapter)
                Dim ffInsuranceBuilder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(ffInsuranceAdapter)
                Dim salesInfoBuilder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(salesInfoAdapter)
                Dim clientDataBuilder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(clientDataAdapter)
                Dim productCommissionBuilder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(productCommissionAdapter)
                Dim clientFundsBuilder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(clientFundsAdapter)
                Dim clientAddressBuilder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(clientAddressAdapter)
                Dim clientAddressesBuilder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(clientAddressesAdapter)
                Dim mteBuilder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(mteAdapter)
                Dim productStatusHistoryBuilder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(productStatusHistoryAdapter)

                Dim contactHistoryBuilder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(contactHistoryAdapter)
                Dim lanvalorContactHistoryBuilder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(lanvalorContactHistoryAdapter)
                Dim factFindChangeHistoryBuilder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(factFindChangeHistoryAdapter)
                Dim incomeExpenditureTypesBuilder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(incomeExpenditureTypesAdapter)
                Dim clientIncomeExpenditureMonitorBuilder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(clientIncomeExpenditureMonitorAdapter)
                Dim commissionSplitBuilder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(commissionSplitAdapter)
                Dim ffExistingProductsBuilder As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(ffExistingProductsAdapter)

                Table = "Client"
                ' The properUpdate calls receive the freshly read set, CD and the database
                ' settings for one table at a time. They run before the merge, so anything they
                ' change in either set is merged and written along with it.
                properUpdate(clientDs, CD, "Client", m_DBsetting)
                Table = "Client2"
                properUpdate(clientDs, CD, "Client2", m_DBsetting)
                Table = "ClientProducts"
                properUpdate(clientDs, CD, "ClientProducts", m_DBsetting)
                Table = "MortgageDetails"
                properUpdate(clientDs, CD, "MortgageDetails", m_DBsetting)
                Table = "InsuranceDetails"
                properUpdate(clientDs, CD, "InsuranceDetails", m_DBsetting)
                Table = "ClientTasks"
                properUpdate(clientDs, CD, "ClientTasks", m_DBsetting)
                Table = "ffMortgage"
                properUpdate(clientDs, CD, "ffMortgage", m_DBsetting)
                Table = "ClientAdmin"
                properUpdate(clientDs, CD, "ClientAdmin", m_DBsetting)
                Table = "SalesInfo"
                properUpdate(clientDs, CD, "SalesInfo", m_DBsetting)

                Table = "ClientData"
                properUpdate(clientDs, CD, "ClientData", m_DBsetting)
                Table = "ffProperty"
                properUpdate(clientDs, CD, "ffProperty", m_DBsetting)
                Table = "Commissions"
                properUpdate(clientDs, CD, "Commissions", m_DBsetting)
                Table = "ClientProductAcc"
                properUpdate(clientDs, CD, "ClientProductAcc", m_DBsetting)
                Table = "ClientPreviousAddress"
                properUpdate(clientDs, CD, Table, m_DBsetting)
                Table = "ClientAddress"
                properUpdate(clientDs, CD, Table, m_DBsetting)
                Table = "MTE"
                properUpdate(clientDs, CD, Table, m_DBsetting)
                Table = "ContactHistory"
                properUpdate(clientDs, CD, Table, m_DBsetting)


                If Me.SystemData.UserSettings.GetCDversion = SystemInfo.UserSettings.eCDversion.Lanvalor Then
                    Table = "LanvalorContactHistory"
                    properUpdate(clientDs, CD, Table, m_DBsetting)
                End If
                Table = "ProductStatusHistory"
                properUpdate(clientDs, CD, Table, m_DBsetting)
                Table = "Custom_Fields"
                properUpdate(clientDs, CD, "Custom_Fields", m_DBsetting)
                Table = "FactFindChangeHistory"
                properUpdate(clientDs, CD, Table, m_DBsetting)
                Table = "IncomeExpenditureTypes"
                properUpdate(clientDs, CD, Table, m_DBsetting)
                Table = "ClientIncomeExpenditureMonitor"
                properUpdate(clientDs, CD, Table, m_DBsetting)
                Table = "CommissionSplit"
                properUpdate(clientDs, CD, Table, m_DBsetting)
                Table = "ffExistingProducts"
                properUpdate(clientDs, CD, Table, m_DBsetting)
                Table = "DoMerge"
                ' Merge copies CD's rows onto the rows just read. In tables with a primary key,
                ' rows are matched by key, so an edited row replaces the loaded one instead of
                ' being added a second time.
                clientDs.Merge(CD)

                ' If nothing is pending after the merge, no adapter runs and no document file is
                ' copied or deleted, yet the method still returns True.
                If clientDs.HasChanges Then

                    Table = "Client"
                    ' Each Update commits on its own, and no transaction spans them. If one fails,
                    ' the tables already updated stay written, and Table names the one that
                    ' failed.
                    clientAdapter.Update(clientDs, "Client")
                    Table = "Client2"
                    client2Adapter.Update(clientDs, "Client2")
                    Table = "ClientProducts"
                    clientProductsAdapter.Update(clientDs, "ClientProducts")
                    Table = "MortgageDetails"
                    mortgageDetailsAdapter.Update(clientDs, "MortgageDetails")
                    Table = "InsuranceDetails"
                    insuranceDetailsAdapter.Update(clientDs, "InsuranceDetails")
                    Table = "ClientTasks"
                    clientTasksAdapter.Update(clientDs, "ClientTasks")
                    Table = "ClientCustom"
                    clientCustomAdapter.Update(clientDs, "ClientCustom")
                    Table = "ClientAdmin"
                    clientAdminAdapter.Update(clientDs, "ClientAdmin")

                    Table = "Commissions"
                    commissionsAdapter.Update(clientDs, "Commissions")
                    Table = "Custom_Fields"
                    customFieldsAdapter.Update(clientDs, "Custom_Fields")
                    Table = "Notes"
                    notesAdapter.Update(clientDs, "Notes")

                    Table = "Complaint"
                    complaintAdapter.Update(clientDs, "Complaint")


                    Table = "ClientProductAcc"
                    clientProductAccAdapter.Update(clientDs, "ClientProductAcc")

                    Table = "ffMortgage"
                    ffMortgageAdapter.Update(clientDs, "ffMortgage")

                    Table = "ffCommitments"
                    ffCommitmentsAdapter.Update(clientDs, "ffCommitments")

                    Table = "ffProperty"
                    ffPropertyAdapter.Update(clientDs, "ffProperty")

                    Table = "ffInsurance"
                    ffInsuranceAdapter.Update(clientDs, "ffInsurance")

                    Table = "History"

                    historyAdapter.Update(clientDs, "History")


                    Table = "SalesInfo"
                    salesInfoAdapter.Update(clientDs, "SalesInfo")

                    Table = "ClientData"
                    clientDataAdapter.Update(clientDs, "ClientData")

                    'ProductCommission
                    Table = "ProductCommission"
                    productCommissionAdapter.Update(clientDs, "ProductCommission")

                    Table = "ClientFunds"
                    clientFundsAdapter.Update(clientDs, "ClientFunds")

                    Table = "ClientAddresses"
                    clientAddressesAdapter.Update(clientDs, Table)

                    Table = "ClientAddress"
                    clientAddressAdapter.Update(clientDs, Table)
                    Table = "MTE"
                    mteAdapter.Update(clientDs, Table)
                    Table = "ContactHistory"
                    contactHistoryAdapter.Update(clientDs, Table)
                    If Me.SystemData.UserSettings.GetCDversion = SystemInfo.UserSettings.eCDversion.Lanvalor Then
                        Table = "LanvalorContactHistory"
                        lanvalorContactHistoryAdapter.Update(clientDs, Table)
                    End If
                    Table = "ProductStatusHistory"
                    productStatusHistoryAdapter.Update(clientDs, Table)
                    Table = "FactFindChangeHistory"
                    factFindChangeHistoryAdapter.Update(clientDs, Table)
                    Table = "IncomeExpenditureTypes"
                    incomeExpenditureTypesAdapter.Update(clientDs, Table)
                    Table = "ClientIncomeExpenditureMonitor"
                    clientIncomeExpenditureMonitorAdapter.Update(clientDs, Table)
                    Table = "CommissionSplit"
                    commissionSplitAdapter.Update(clientDs, Table)
                    Table = "ffExistingProducts"
                    ffExistingProductsAdapter.Update(clientDs, Table)

                    Table = "Save Doc files"
                    ' Changes are taken here, before documentsAdapter.Update further down, because Update
                    ' accepts the changes. After that call GetChanges would return nothing and
                    ' no document files would be written.
                    Dim changedDocs As DataTable = clientDs.Documents.GetChanges
                    If Not changedDocs Is Nothing Then
                        Dim Cr As ClientDataSet.DocumentsRow
                        ' changedDocs is the copy returned by GetChanges, so each row's Added,
                        ' Modified or Deleted state is read from it while clientDs still holds the
                        ' same pending rows for the later Update.
                        For Each Cr In changedDocs.Rows

                            ' A modified row with no file in the temp folder means only the
                            ' document's details changed. The file copy is skipped, but the
                            ' row is still written by documentsAdapter.Update.
                            If Cr.RowState = DataRowState.Modified Then
                                Dim strFileName As String = Cr.DocRef & "." & Cr.ext
                                If Not (IO.File.Exists(GetTempPath() & strFileName)) Then
                                    Continue For
                                End If
                            End If

                            'Delete
                            If Cr.RowState = DataRowState.Deleted Then
                                ' A deleted row exposes only its Original values, so every field
                                ' is read through that version. Example: ClientRef "C1", DocRef
                                ' "D9" and ext "pdf" with encryption on remove
                                ' DocumentsFilePath\C1\D9.pdf.enc.
                                Dim path As String = m_DBsetting.DocumentsFilePath & "\" & dbnonull(Cr("ClientRef", DataRowVersion.Original))
                                Try

                                    ' A failed delete is swallowed, so a file that is already
                                    ' missing does not stop the save, and the row deletion still
                                    ' reaches the database.
                                    Kill(path & "\" & dbnonull(Cr("DocRef", DataRowVersion.Original)) & "." & dbnonull(Cr("ext", DataRowVersion.Original)) & If(m_DBsetting.DisableFileEncryption, "", ".enc"))
                                Catch ex As Exception
                                End Try

                            Else
                                Dim path As String = m_DBsetting.DocumentsFilePath & "\" & Cr.ClientRef
                                Dim strFileName2 As String = Cr.DocRef & "." & Cr.ext
                                Dim strFileNameE As String
                                Try
                                    ' The client's folder is created on first use, when Dir finds
                                    ' no directory at that path.
                                    If Dir(path, Microsoft.VisualBasic.vbDirectory) = "" Then MkDir(path)
                                    If m_DBsetting.DisableFileEncryption Then
                                        ' Without encryption, the temp file is copied under the
                                        ' same name and the temp copy is removed. A later save of
                                        ' a modified row with no temp file then skips the copy, as
                                        ' the check above shows.
                                        FileCopy(GetTempPath() & Cr.DocRef & "." & Cr.ext, path & "\" & strFileName2)
                                        Kill(GetTempPath() & strFileName2)
                                    Else
                                        Dim re As Boolean = True
                                        ' EncryptFile returns the path of the encrypted temp file,
                                        ' and a False left in re afterwards is treated as failure.
                                        ' The throw moves control to the catch below, so no .enc
                                        ' file is copied. D9.pdf is stored as D9.pdf.enc, the same
                                        ' name the delete branch removes.
                                        strFileNameE = EncryptionFileRC2.EncryptFile(GetTempPath() & strFileName2, True, re)
                                        If Not re Then Throw New IO.IOException("The document " & strFileName2 & " could not be encrypted.")
                                        FileCopy(strFileNameE, path & "\" & strFileName2 & ".enc")
                                        Kill(strFileNameE)
                                    End If

                                Catch ex As Exception
                                    ' Only added documents report a copy failure; failures for
                                    ' modified rows pass silently. In both cases the row is still
                                    ' written by documentsAdapter.Update, so an added row can be
                                    ' saved without its file.
                                    If Cr.RowState = DataRowState.Added Then
                                        ShowError(ex, "Error saving added document " & Cr.Description & ", " & path)
                                    End If
                                End Try
                            End If
                        Next

                    End If
                    Table = "Documents"

                    ' A failure here is caught by the outer handler after the document files have
                    ' already been copied or deleted.
                    documentsAdapter.Update(clientDs, "Documents")

                End If
            Else

                ' On a plain load, each contact reference is passed to addContactP together with
                ' the filled set: four per mortgage-details row, two per product row, the client's
                ' introducer and the Client2 accountant. The data for those contacts can then be
                ' placed in the Contacts table.
                Table = "Load Contacts"

                Dim Mr As ClientDataSet.MortgageDetailsRow
                For Each Mr In clientDs.MortgageDetails.Rows
                    addContactP(clientDs, Mr.Estate_Agent)
                    addContactP(clientDs, Mr.Surveyor)
                    addContactP(clientDs, Mr.Packager)
                    addContactP(clientDs, Mr.Solicitor)
                Next
                Mr = Nothing
                Dim Ir As ClientDataSet.ClientProductsRow
                For Each Ir In clientDs.ClientProducts.Rows
                    addContactP(clientDs, Ir.Introducer)
                    addContactP(clientDs, Ir.ProviderRef)
                Next
                Ir = Nothing

                ' Client and Client2 are checked for a row first, because indexing row 0 of an
                ' empty table would throw and fail the whole load.
                If clientDs.Client.Rows.Count > 0 Then
                    addContactP(clientDs, clientDs.Client(0).Introducer)
                End If

                If clientDs.Client2.Rows.Count > 0 Then
                    addContactP(clientDs, clientDs.Client2(0).AccountantRef)
                End If

            End If
        Catch ex As Exception
            ' A save failure also writes CD to "error <ClientRef>.xml" under TempFilePath, so the
            ' edits that were not saved survive on disk. A load failure writes no file.
            ShowError(ex, "Error in Save Client Function FillDataset on table " & Table & ", client " & m_ClientRef)
            If Save Then
                CD.WriteXml(m_DBsetting.TempFilePath & "error " & m_ClientRef & ".xml")
            End If
            m_LastErrorUserMessage = "Error Saving data on table " & Table
            m_lastError = "Error in Save Client Function FillDataset on table " & Table & ", client " & m_ClientRef & ex.ToString

            GoTo doReturn
        End Try

        ' On success the filled set is assigned, the connection is closed, TrimDB runs, and
        ' AcceptChanges marks every row as unchanged, including rows brought in by the merge or by
        ' addContactP.
        DB = clientDs
        conn.Close()
        TrimDB(DB)
        DB.AcceptChanges()

        Return True
doReturn:

        ' doReturn is reached only through the GoTo statements. conn is Nothing only when the
        ' connection object could not be created, so the check prevents a call on a null
        ' reference.
        If conn IsNot Nothing Then conn.Close()
        Return False

    End Function


End Class
