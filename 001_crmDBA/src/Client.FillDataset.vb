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
    ''' Loads every table for m_ClientRef into a new ClientDataSet. With Save False it also
    ''' checks or takes the record lock and gathers linked contacts. With Save True it applies
    ''' the edits in CD to freshly read rows and writes them back, documents included. Returns
    ''' True and replaces DB on success. Returns False with m_lastError and
    ''' m_LastErrorUserMessage set on failure.
    ''' </summary>
    Public Function FillDataset(CD As DataSet, Save As Boolean) As Boolean

        Dim conn As OleDb.OleDbConnection = Nothing
        Dim clientDs As New ClientDataSet
        ' Tables are filled one by one and some hold no client rows, so constraint checks are
        ' off. They are never switched back on here, so DB keeps this setting.
        clientDs.EnforceConstraints = False

        Dim n As OleDb.OleDbDataAdapter
        Dim n3 As New OleDb.OleDbDataAdapter
        Dim n4 As New OleDb.OleDbDataAdapter
        Dim n5 As New OleDb.OleDbDataAdapter
        Dim n7 As New OleDb.OleDbDataAdapter
        Dim n9 As New OleDb.OleDbDataAdapter
        Dim n10 As New OleDb.OleDbDataAdapter
        Dim n11 As New OleDb.OleDbDataAdapter
        Dim n12 As New OleDb.OleDbDataAdapter
        Dim n13 As New OleDb.OleDbDataAdapter
        Dim n14 As New OleDb.OleDbDataAdapter
        Dim n15 As New OleDb.OleDbDataAdapter
        Dim n17 As New OleDb.OleDbDataAdapter
        Dim n18 As New OleDb.OleDbDataAdapter
        Dim n19 As New OleDb.OleDbDataAdapter
        Dim n6 As New OleDb.OleDbDataAdapter
        Dim n25 As New OleDb.OleDbDataAdapter
        Dim n24 As New OleDb.OleDbDataAdapter
        Dim n23 As New OleDb.OleDbDataAdapter
        Dim n22 As New OleDb.OleDbDataAdapter
        Dim na25 As New OleDb.OleDbDataAdapter
        Dim n16 As New OleDb.OleDbDataAdapter
        Dim n20 As New OleDb.OleDbDataAdapter
        Dim n21 As New OleDb.OleDbDataAdapter
        Dim n28 As New OleDb.OleDbDataAdapter
        ' Holds the name of the current step, a table or a stage such as "DoMerge" or "Save
        ' Doc files", so the error messages say where loading or saving stopped.
        Dim Table As String = String.Empty
        Dim n26 As New OleDb.OleDbDataAdapter
        Dim n8 As New OleDb.OleDbDataAdapter
        Dim n27 As New OleDb.OleDbDataAdapter
        Dim n2 As New OleDb.OleDbDataAdapter
        Dim n29 As New OleDb.OleDbDataAdapter
        Dim n30 As New OleDb.OleDbDataAdapter
        Dim n31 As New OleDb.OleDbDataAdapter
        Dim n32 As New OleDb.OleDbDataAdapter
        Dim n33 As New OleDb.OleDbDataAdapter
        Dim n34 As New OleDb.OleDbDataAdapter

        Try
            conn = New OleDb.OleDbConnection(m_DBsetting.ConnectString)
            conn.Open()
        Catch ex As Exception
            ' The user message is short text for display, while m_lastError keeps the full
            ' exception.
            m_LastErrorUserMessage = "Unable to open database, please check network connection."
            m_lastError = ex.ToString
            GoTo doReturn
        End Try

        Try
            ' This adapter is kept for the save path, where it writes the Client table.
            Table = "Client"
            n = New OleDb.OleDbDataAdapter
            n.SelectCommand = New OleDb.OleDbCommand("select * from [client] where [ClientRef] = " & dbS(m_ClientRef), conn)
            n.Fill(clientDs, "Client")

            Dim L As String

            ' Locking applies only when locking is enabled, the record is being loaded rather
            ' than saved, and the client row exists. In every other case the client opens
            ' editable.
            If m_UseLocking = True And Save = False And clientDs.Client.Rows.Count > 0 Then
                If Not clientDs.Client(0).IsLockDateTimeNull Then
                    ' A lock only blocks editing when it was taken today by another user. A
                    ' lock from an earlier day, or one held by this user, is overwritten by
                    ' the update below.
                    If clientDs.Client(0).LockDateTime.Date = Today And clientDs.Client(0).LockedBy <> m_UserRef Then
                        Try
                            L = String.Empty
                            ' If LockedBy is not found among the users, the lookup throws, and
                            ' the lock is reported as the client's online questionnaire.
                            L = m_UserData.Users.FindByUserRef(clientDs.Client(0).LockedBy).User_Name
                            m_LastErrorUserMessage = "Client locked by " & L & ", at " & clientDs.Client(0).LockDateTime
                        Catch ex As Exception
                            m_LastErrorUserMessage = "Your client is currently editing the online mortgage questionnaire"
                        End Try

                        ' The function still returns True for a locked client, so callers must
                        ' check ClientReadOnly as well as the return value.
                        m_lastError = m_LastErrorUserMessage

                        ClientReadOnly = True
                        ' Jumping past the lock update leaves the other user's lock in place.
                        GoTo skipClientLock
                    End If
                End If
                ' Only SQL Server OLE DB connection strings record a lock. With other
                ' providers the client opens for edit without one.
                If (m_DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0) Then

                    Dim Com1 As OleDb.OleDbCommand = New OleDb.OleDbCommand()
                    If ClientMode Then
                        ' The lock time is the current date and time, and the same-day check
                        ' above compares only its date part.
                        Com1.CommandText = "update Client SET LockDateTime = " & dbDf(Now, False) & ", LockedBy=" & dbS(m_UserRef) & " Where ClientRef = " & dbS(m_ClientRef)
                    Else
                        ' Outside ClientMode the lock is written only when the user's
                        ' Readonly_Access_to_Client_Data is 0 or null.
                        Com1.CommandText = "update Client SET LockDateTime = " & dbDf(Now, False) & ", LockedBy=" & dbS(m_UserRef) & " Where ClientRef = " & dbS(m_ClientRef) & " And (Select IsNull(Readonly_Access_to_Client_Data,0) from Users  Where UserRef = " & dbS(m_UserRef) & ") = 0 "
                    End If
                    Com1.Connection = conn
                    Com1.ExecuteNonQuery()
                End If
                ' ClientReadOnly is cleared whenever no other user holds today's lock,
                ' including when the lock update above changed no row.
                ClientReadOnly = False
            Else
                ClientReadOnly = False
            End If
skipClientLock:
            Table = "Client2"
            n3.SelectCommand = New OleDb.OleDbCommand("select * from [Client2] where [ClientRef] = " & dbS(m_ClientRef), conn)
            n3.Fill(clientDs, "Client2")

            Table = "ClientProducts"
            n4.SelectCommand = New OleDb.OleDbCommand("select * from [ClientProducts] where [ClientRef] = " & dbS(m_ClientRef), conn)
            n4.Fill(clientDs, "ClientProducts")

            Table = "MortgageDetails"
            n5.SelectCommand = New OleDb.OleDbCommand("select * from [MortgageDetails] where [ClientRef] = " & dbS(m_ClientRef), conn)
            n5.Fill(clientDs, "MortgageDetails")


            Table = "ClientTasks"
            n7.SelectCommand = New OleDb.OleDbCommand("select * from [ClientTasks] where [ClientRef] = " & dbS(m_ClientRef), conn)
            n7.Fill(clientDs, "ClientTasks")


            Table = "ClientAdmin"
            n9.SelectCommand = New OleDb.OleDbCommand("select * from [ClientAdmin] where [ClientRef] = " & dbS(m_ClientRef), conn)
            n9.Fill(clientDs, "ClientAdmin")

            Table = "ClientCustom"
            n10.SelectCommand = New OleDb.OleDbCommand("select * from [ClientCustom] where [ClientRef] = " & dbS(m_ClientRef), conn)
            n10.Fill(clientDs, "ClientCustom")

            Table = "Commissions"
            n11.SelectCommand = New OleDb.OleDbCommand("select * from [Commissions] where [ClientRef] = " & dbS(m_ClientRef), conn)
            n11.Fill(clientDs, "Commissions")

            Table = "Documents"
            n12.SelectCommand = New OleDb.OleDbCommand("select * from [Documents] where [ClientRef] = " & dbS(m_ClientRef), conn)
            n12.Fill(clientDs, "Documents")

            Table = "Contacts"
            ' Contacts is not filtered by client. Linked contacts are added later by
            ' addContactP from the references in the loaded rows.
            n13.SelectCommand = New OleDb.OleDbCommand("select * from [Contacts] where [contactRef] = ''", conn)
            n13.Fill(clientDs, "Contacts")


            Table = "Custom_Fields"
            ' Custom_Fields is filtered on key, not on ClientRef, yet it is still written back
            ' on save.
            n14.SelectCommand = New OleDb.OleDbCommand("select * from [Custom_Fields] where [key] = '1'", conn)
            n14.Fill(clientDs, "Custom_Fields")

            Table = "History"
            n15.SelectCommand = New OleDb.OleDbCommand("select * from [History] where [ClientRef] = " & dbS(m_ClientRef), conn)
            n15.Fill(clientDs, "History")


            Table = "Notes"
            n17.SelectCommand = New OleDb.OleDbCommand("select * from [Notes] where [ClientRef] = " & dbS(m_ClientRef), conn)
            n17.Fill(clientDs, "Notes")

            Table = "Complaint"
            n18.SelectCommand = New OleDb.OleDbCommand("select * from [Compliaint] where [ClientRef] = " & dbS(m_ClientRef), conn)
            n18.Fill(clientDs, "Complaint")

            Table = "InsuranceDetails"
            n19.SelectCommand = New OleDb.OleDbCommand("select * from [InsuranceDetails] where [ClientRef] = " & dbS(m_ClientRef), conn)
            n19.Fill(clientDs, "InsuranceDetails")

            Table = "ClientProductAcc"
            n6.SelectCommand = New OleDb.OleDbCommand("select * from [ClientProductAcc] where [ClientRef] = " & dbS(m_ClientRef), conn)
            n6.Fill(clientDs, "ClientProductAcc")


            Table = "ffMortgage"
            n22.SelectCommand = New OleDb.OleDbCommand("select * from [ffMortgage] where [ClientRef] = " & dbS(m_ClientRef), conn)
            n22.Fill(clientDs, "ffMortgage")


            Table = "ffCommitments"
            n23.SelectCommand = New OleDb.OleDbCommand("select * from [ffCommitments] where [ClientRef] = " & dbS(m_ClientRef), conn)
            n23.Fill(clientDs, "ffCommitments")


            Table = "ffProperty"
            n24.SelectCommand = New OleDb.OleDbCommand("select * from [ffProperty] where [ClientRef] = " & dbS(m_ClientRef), conn)
            n24.Fill(clientDs, "ffProperty")

            'ffInsurance
            Table = "ffInsurance"
            n25.SelectCommand = New OleDb.OleDbCommand("select * from [ffInsurance] where [ClientRef] = " & dbS(m_ClientRef), conn)
            n25.Fill(clientDs, "ffInsurance")

            Table = "SalesInfo"
            na25.SelectCommand = New OleDb.OleDbCommand("select * from [SalesInfo] where [ClientRef] = " & dbS(m_ClientRef), conn)
            na25.Fill(clientDs, "SalesInfo")

            Table = "ClientData"
            n16.SelectCommand = New OleDb.OleDbCommand("select * from [ClientData] where [ClientRef] = " & dbS(m_ClientRef), conn)
            n16.Fill(clientDs, "ClientData")

            Table = "ProductCommission"
            n20.SelectCommand = New OleDb.OleDbCommand("select * from [ProductCommission] where [ClientRef] = " & dbS(m_ClientRef), conn)
            n20.Fill(clientDs, "ProductCommission")

            Table = "ClientFunds"
            n21.SelectCommand = New OleDb.OleDbCommand("select * from [ClientFunds] where [ClientRef] = " & dbS(m_ClientRef), conn)
            n21.Fill(clientDs, "ClientFunds")


            Table = "ClientAddresses"
            n8.SelectCommand = New OleDb.OleDbCommand("Select * from [ClientAddresses] where [ClientRef] = " & dbS(m_ClientRef), conn)
            n8.Fill(clientDs, Table)

            Table = "ClientAddress"
            n26.SelectCommand = New OleDb.OleDbCommand("Select * from [ClientAddress] where [ClientRef] = " & dbS(m_ClientRef), conn)
            n26.Fill(clientDs, Table)

            Table = "MTE"
            n27.SelectCommand = New OleDb.OleDbCommand("Select * from [MTE] where [ClientRef] = " & dbS(m_ClientRef), conn)
            n27.Fill(clientDs, Table)
            Table = "ProductStatusHistory"

            ' ProductStatusHistory is filtered on UID, not on ClientRef. Rows added to it are
            ' still written back on save.
            n28.SelectCommand = New OleDb.OleDbCommand("Select * from [ProductStatusHistory] where ([UID] = 'no Records')", conn)
            n28.Fill(clientDs, Table)


            Table = "ContactHistory"
            n2.SelectCommand = New OleDb.OleDbCommand("select * from [ContactHistory] where [ClientRef] = " & dbS(m_ClientRef), conn)
            n2.Fill(clientDs, Table)
            ' The Lanvalor table is loaded, merged and updated only under this same version
            ' check, so its adapter never runs against a table that was not filled.
            If Me.SystemData.UserSettings.GetCDversion = SystemInfo.UserSettings.eCDversion.Lanvalor Then

                Table = "LanvalorContactHistory"
                n29.SelectCommand = New OleDb.OleDbCommand("select * from [LanvalorContactHistory] where [ClientRef] = " & dbS(m_ClientRef), conn)
                n29.Fill(clientDs, Table)
            End If


            Table = "FactFindChangeHistory"
            n30.SelectCommand = New OleDb.OleDbCommand("select * from [FactFindChangeHistory] where [ClientRef] = " & dbS(m_ClientRef), conn)
            n30.Fill(clientDs, Table)


            Table = "IncomeExpenditureTypes"
            ' IncomeExpenditureTypes is loaded whole, without a client filter, so a save
            ' writes back any change made to that whole table.
            n31.SelectCommand = New OleDb.OleDbCommand("select * from [IncomeExpenditureTypes]", conn)
            n31.Fill(clientDs, Table)


            Table = "ClientIncomeExpenditureMonitor"
            n32.SelectCommand = New OleDb.OleDbCommand("select * from [ClientIncomeExpenditureMonitor] where [ClientRef] = " & dbS(m_ClientRef), conn)
            n32.Fill(clientDs, Table)

            Table = "CommissionSplit"
            n33.SelectCommand = New OleDb.OleDbCommand("select * from [CommissionSplit] where [ClientRef] = " & dbS(m_ClientRef), conn)
            n33.Fill(clientDs, Table)

            Table = "ffExistingProducts"
            n34.SelectCommand = New OleDb.OleDbCommand("select * from [ffExistingProducts] where [ClientRef] = " & dbS(m_ClientRef), conn)
            n34.Fill(clientDs, Table)


        Catch ex As Exception
            ShowError(ex, "Error in Function Client FillDataset on table " & Table & ", client " & m_ClientRef)
            m_LastErrorUserMessage = "Error loading data on table " & Table
            m_lastError = "Error in Function Client FillDataset on table " & Table & ", client " & m_ClientRef & ex.ToString
            GoTo doReturn
        End Try
        Try

            If Save Then
                ' Each command builder generates the insert, update and delete commands for
                ' its adapter from that adapter's select. The builders must exist before the
                ' Update calls, even though the variables are never read. n13 (Contacts) gets
                ' no builder and no Update, so contacts loaded here are never written back.
                Dim commandBuilder1 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(n)
                Dim commandBuilder2 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(n3)
                Dim commandBuilder13 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(n4)
                Dim commandBuilder4 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(n5)
                Dim commandBuilder6 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(n9)
                Dim commandBuilder5 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(n7)
                Dim commandBuilder7 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(n10)
                Dim commandBuilder8 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(n11)
                Dim commandBuilder9 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(n12)
                Dim commandBuilder10 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(n14)
                Dim commandBuilder11 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(n15)
                Dim commandBuilder2_1 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(n17)
                Dim commandBuilder19 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(n18)
                Dim commandBuilder22 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(n19)
                Dim commandBuilder3 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(n6)
                Dim commandBuilder21 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(n22)
                Dim commandBuilder18 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(n23)
                Dim commandBuilder22_1 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(n24)
                Dim commandBuilder20 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(n25)
                Dim commandBuilder26 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(na25)
                Dim commandBuilder14 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(n16)
                Dim commandBuilder23 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(n20)
                Dim commandBuilder15 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(n21)
                Dim commandBuilder24 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(n26)
                Dim commandBuilder17 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(n8)
                Dim commandBuilder1_1 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(n27)
                Dim commandBuilder25 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(n28)

                Dim V1 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(n2)
                Dim V2 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(n29)
                Dim V3 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(n30)
                Dim V4 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(n31)
                Dim V5 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(n32)
                Dim V6 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(n33)
                Dim V7 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(n34)

                Table = "Client"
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
                ' CD's rows are merged onto the rows just read from the database. The adapters
                ' below write whatever changes clientDs holds after the merge, and nothing is
                ' written when there are none.
                clientDs.Merge(CD)

                If clientDs.HasChanges Then

                    ' Tables are updated one adapter at a time, Client first and Documents
                    ' last. If one table fails, the tables updated before it stay saved and
                    ' the handler below reports the failing table.
                    Table = "Client"
                    n.Update(clientDs, "Client")
                    Table = "Client2"
                    n3.Update(clientDs, "Client2")
                    Table = "ClientProducts"
                    n4.Update(clientDs, "ClientProducts")
                    Table = "MortgageDetails"
                    n5.Update(clientDs, "MortgageDetails")
                    Table = "InsuranceDetails"
                    n19.Update(clientDs, "InsuranceDetails")
                    Table = "ClientTasks"
                    n7.Update(clientDs, "ClientTasks")
                    Table = "ClientCustom"
                    n10.Update(clientDs, "ClientCustom")
                    Table = "ClientAdmin"
                    n9.Update(clientDs, "ClientAdmin")

                    Table = "Commissions"
                    n11.Update(clientDs, "Commissions")
                    Table = "Custom_Fields"
                    n14.Update(clientDs, "Custom_Fields")
                    Table = "Notes"
                    n17.Update(clientDs, "Notes")

                    Table = "Complaint"
                    n18.Update(clientDs, "Complaint")


                    Table = "ClientProductAcc"
                    n6.Update(clientDs, "ClientProductAcc")

                    Table = "ffMortgage"
                    n22.Update(clientDs, "ffMortgage")

                    Table = "ffCommitments"
                    n23.Update(clientDs, "ffCommitments")

                    Table = "ffProperty"
                    n24.Update(clientDs, "ffProperty")

                    Table = "ffInsurance"
                    n25.Update(clientDs, "ffInsurance")

                    Table = "History"

                    n15.Update(clientDs, "History")


                    Table = "SalesInfo"
                    na25.Update(clientDs, "SalesInfo")

                    Table = "ClientData"
                    n16.Update(clientDs, "ClientData")

                    'ProductCommission
                    Table = "ProductCommission"
                    n20.Update(clientDs, "ProductCommission")

                    Table = "ClientFunds"
                    n21.Update(clientDs, "ClientFunds")

                    Table = "ClientAddresses"
                    n8.Update(clientDs, Table)

                    Table = "ClientAddress"
                    n26.Update(clientDs, Table)
                    Table = "MTE"
                    n27.Update(clientDs, Table)
                    Table = "ContactHistory"
                    n2.Update(clientDs, Table)
                    If Me.SystemData.UserSettings.GetCDversion = SystemInfo.UserSettings.eCDversion.Lanvalor Then
                        Table = "LanvalorContactHistory"
                        n29.Update(clientDs, Table)
                    End If
                    Table = "ProductStatusHistory"
                    n28.Update(clientDs, Table)
                    Table = "FactFindChangeHistory"
                    n30.Update(clientDs, Table)
                    Table = "IncomeExpenditureTypes"
                    n31.Update(clientDs, Table)
                    Table = "ClientIncomeExpenditureMonitor"
                    n32.Update(clientDs, Table)
                    Table = "CommissionSplit"
                    n33.Update(clientDs, Table)
                    Table = "ffExistingProducts"
                    n34.Update(clientDs, Table)

                    Table = "Save Doc files"
                    ' Changes are taken here, before n12.Update further down, because Update
                    ' accepts the changes. After that call GetChanges would return nothing and
                    ' no document files would be written.
                    Dim changedDocs As DataTable = clientDs.Documents.GetChanges
                    If Not changedDocs Is Nothing Then
                        Dim Cr As ClientDataSet.DocumentsRow
                        For Each Cr In changedDocs.Rows

                            ' A modified row with no file in the temp folder means only the
                            ' document's details changed. The file copy is skipped, but the
                            ' row is still written by n12.Update.
                            If Cr.RowState = DataRowState.Modified Then
                                Dim strFileName As String = Cr.DocRef & "." & Cr.ext
                                If Not (IO.File.Exists(GetTempPath() & strFileName)) Then
                                    Continue For
                                End If
                            End If

                            'Delete
                            If Cr.RowState = DataRowState.Deleted Then
                                ' A deleted row's values are read from the Original version,
                                ' because the current values of a deleted row cannot be read.
                                Dim path As String = m_DBsetting.DocumentsFilePath & "\" & dbnonull(Cr("ClientRef", DataRowVersion.Original))
                                Try

                                    ' Any error while deleting the stored file is ignored, so
                                    ' a file that is already gone does not stop the save.
                                    Kill(path & "\" & dbnonull(Cr("DocRef", DataRowVersion.Original)) & "." & dbnonull(Cr("ext", DataRowVersion.Original)) & If(m_DBsetting.DisableFileEncryption, "", ".enc"))
                                Catch ex As Exception
                                End Try

                            Else
                                Dim path As String = m_DBsetting.DocumentsFilePath & "\" & Cr.ClientRef
                                Dim strFileName2 As String = Cr.DocRef & "." & Cr.ext
                                Dim strFileNameE As String
                                Try
                                    ' The per-client folder is created the first time a
                                    ' document is stored for that client.
                                    If Dir(path, Microsoft.VisualBasic.vbDirectory) = "" Then MkDir(path)
                                    ' Without encryption the temp file is copied into
                                    ' DocumentsFilePath\ClientRef and then deleted. With
                                    ' encryption the stored name gets ".enc" added: DocRef
                                    ' "D1" with ext "pdf" is stored as "D1.pdf.enc".
                                    If m_DBsetting.DisableFileEncryption Then
                                        FileCopy(GetTempPath() & Cr.DocRef & "." & Cr.ext, path & "\" & strFileName2)
                                        Kill(GetTempPath() & strFileName2)
                                    Else
                                        Dim re As Boolean = True
                                        strFileNameE = EncryptionFileRC2.EncryptFile(GetTempPath() & strFileName2, True, re)
                                        If Not re Then Throw New IO.IOException("The document " & strFileName2 & " could not be encrypted.")
                                        FileCopy(strFileNameE, path & "\" & strFileName2 & ".enc")
                                        Kill(strFileNameE)
                                    End If

                                Catch ex As Exception
                                    ' Only failures on added documents are reported. A failed
                                    ' file write on a modified row is silent, and that row is
                                    ' still saved below.
                                    If Cr.RowState = DataRowState.Added Then
                                        ShowError(ex, "Error saving added document " & Cr.Description & ", " & path)
                                    End If
                                End Try
                            End If
                        Next

                    End If
                    Table = "Documents"

                    n12.Update(clientDs, "Documents")

                End If
            Else

                Table = "Load Contacts"

                Dim Mr As ClientDataSet.MortgageDetailsRow
                ' Every estate agent, surveyor, packager and solicitor on each mortgage, and
                ' every introducer and provider on each product, is passed to addContactP.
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

                ' The client's introducer and accountant are added only when their rows exist,
                ' so a client with no Client or Client2 row loads without error.
                If clientDs.Client.Rows.Count > 0 Then
                    addContactP(clientDs, clientDs.Client(0).Introducer)
                End If

                If clientDs.Client2.Rows.Count > 0 Then
                    addContactP(clientDs, clientDs.Client2(0).AccountantRef)
                End If

            End If
        Catch ex As Exception
            ShowError(ex, "Error in Save Client Function FillDataset on table " & Table & ", client " & m_ClientRef)
            If Save Then
                ' On a failed save the caller's dataset is written to TempFilePath so the
                ' edits are not lost. Client ref "C100" gives "error C100.xml", and because no
                ' separator is added, TempFilePath must end with one.
                CD.WriteXml(m_DBsetting.TempFilePath & "error " & m_ClientRef & ".xml")
            End If
            m_LastErrorUserMessage = "Error Saving data on table " & Table
            m_lastError = "Error in Save Client Function FillDataset on table " & Table & ", client " & m_ClientRef & ex.ToString

            GoTo doReturn
        End Try

        ' DB is replaced only on success. After a failure it still holds the previously loaded
        ' dataset.
        DB = clientDs
        conn.Close()
        TrimDB(DB)
        ' Accepting changes marks every row unchanged, so the next save sees only edits made
        ' after this call.
        DB.AcceptChanges()

        Return True
' Every failure path ends here and returns False with both error fields set.
doReturn:

        If conn IsNot Nothing Then conn.Close()
        Return False

    End Function


End Class
