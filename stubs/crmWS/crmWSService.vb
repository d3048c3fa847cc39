' Stand-in for the crmWS web service: its web methods, one for each call of crmDBA's crmWS proxy,
' named as the proxy names them. SoapHandler calls them by the name of the SOAP body element.
Imports System.IO
Imports ICSharpCode.SharpZipLib.Zip.Compression.Streams
Imports crmDBA

''' <summary>
''' Every method but GetToken2 and GetServerDate first checks the token; an unknown or stale one
''' fails with "Invalid token", which the client answers by asking for the login again.
''' </summary>
Public Class crmWSService
    Private m_Db As CrmDatabase
    Private m_FilesPath As String

    ''' <summary>
    ''' The UserData tables loadUser3 sends, as the client's own OleDb load reads them, with the
    ''' untyped RWL table among them.
    ''' </summary>
    Private Shared ReadOnly UserTables As String() = {"Users", "AdvisorTC", "DocTemplates", "AdminTemplate", "AdminTemplateItems",
        "SystemSettings", "SetupValues", "StatusFlag", "UserLogins", "News", "RWL", "Reports", "Lists",
        "ValuationTypeProperties", "StatusActions", "Firms"}

    ''' <summary>
    ''' The ClientDataSet tables loadClient4 reads by ClientRef, in the order of the client's own
    ''' OleDb load.
    ''' </summary>
    Private Shared ReadOnly ClientTables As String() = {"Client", "Client2", "ClientProducts", "MortgageDetails", "ClientTasks",
        "ClientAdmin", "ClientCustom", "Commissions", "Documents", "History", "Notes", "Complaint", "InsuranceDetails",
        "ClientProductAcc", "ffMortgage", "ffCommitments", "ffProperty", "ffInsurance", "SalesInfo", "ClientData",
        "ProductCommission", "ClientFunds", "ClientAddresses", "ClientAddress", "MTE", "ContactHistory",
        "LanvalorContactHistory", "FactFindChangeHistory", "ClientIncomeExpenditureMonitor", "CommissionSplit", "ffExistingProducts"}

    Public Sub New(ByVal db As CrmDatabase, ByVal filesPath As String)
        m_Db = db
        m_FilesPath = filesPath
    End Sub

#Region "Login and SQL"
    ''' <summary>
    ''' A token for a user whose name and password match the Users table (the password as the
    ''' client hashes it); otherwise "$" and the reason, which the client shows.
    ''' </summary>
    Public Function GetToken2(ByVal key As String, ByVal installId As String, ByVal userName As String, ByVal password As String) As String
        Dim users As New DataSet
        m_Db.Fill(users, "Users", "SELECT UserRef, EYP_Password FROM Users WHERE User_Name = @n", "@n", userName)
        For Each row As DataRow In users.Tables(0).Rows
            If DataAccess.dbnonull(row("EYP_Password")) = crmDBA.PassWord.GetHash(If(password, "")) Then
                Dim token As String = Guid.NewGuid.ToString("N")
                m_Db.Execute("INSERT INTO WSTokens (Token, UserRef, Issued) VALUES (@t, @u, @d)", "@t", token, "@u", row("UserRef"), "@d", Now)
                Return token
            End If
        Next
        Return "$Invalid user name or password"
    End Function

    ''' <summary>
    ''' The user the token was given to. A token lasts for the day it was given on, as the client
    ''' reuses it from the registry only on that day.
    ''' </summary>
    Private Function CheckToken(ByVal token As String) As String
        Dim userRef As Object = m_Db.Scalar("SELECT UserRef FROM WSTokens WHERE Token = @t AND Issued >= @d", "@t", If(token, ""), "@d", Today)
        If userRef Is Nothing Then Throw New Exception("Invalid token")
        Return CStr(userRef)
    End Function

    Public Function ExecSQL2(ByVal token As String, ByVal sql As String) As Boolean
        CheckToken(token)
        m_Db.Execute(CrmDatabase.ToSqlite(sql))
        Return True
    End Function

    Public Function ExecSQL2Scalar(ByVal token As String, ByVal sql As String) As Object
        CheckToken(token)
        Return m_Db.Scalar(CrmDatabase.ToSqlite(sql))
    End Function

    Public Function getDataSetWS2(ByVal token As String, ByVal sql As String) As DataSet
        CheckToken(token)
        Dim ds As New DataSet
        m_Db.Fill(ds, "Table", CrmDatabase.ToSqlite(sql))
        Return ds
    End Function
#End Region

#Region "Users"
    Public Function loadUser3(ByVal token As String) As UserData
        CheckToken(token)
        Dim ds As New UserData
        ds.EnforceConstraints = False
        For Each name As String In UserTables
            m_Db.Fill(ds, name, "SELECT * FROM [" & name & "]")
        Next
        Return ds
    End Function

    Public Function saveUser3(ByVal token As String, ByVal changes As DataSet, ByVal currentUserRef As String) As Boolean
        CheckToken(token)
        Save(changes)
        Return True
    End Function
#End Region

#Region "Clients"
    ''' <summary>
    ''' Loads a client as the client's own OleDb load does, with its lock: a lock taken today by
    ''' another user makes the client read-only; otherwise the user takes the lock, unless the
    ''' user has read-only access to client data.
    ''' </summary>
    Public Function loadClient4(ByVal token As String, ByVal clientRef As String, ByVal userRef As String) As FillResult3
        CheckToken(token)
        Dim result As New FillResult3
        Dim ds As New ClientDataSet
        ds.EnforceConstraints = False
        Dim table As String = "Client"
        Try
            Dim lockRow As New DataSet
            m_Db.Fill(lockRow, "Lock", "SELECT LockDateTime, LockedBy FROM Client WHERE ClientRef = @r", "@r", clientRef)
            If lockRow.Tables(0).Rows.Count > 0 Then
                Dim row As DataRow = lockRow.Tables(0).Rows(0)
                If Not IsDBNull(row("LockDateTime")) AndAlso CDate(row("LockDateTime")).Date = Today AndAlso DataAccess.dbnonull(row("LockedBy")) <> userRef Then
                    Dim lockedBy As Object = m_Db.Scalar("SELECT User_Name FROM Users WHERE UserRef = @u", "@u", row("LockedBy"))
                    If lockedBy Is Nothing Then
                        result.UserError = "Your client is currently editing the online mortgage questionnaire"
                    Else
                        result.UserError = "Client locked by " & CStr(lockedBy) & ", at " & CDate(row("LockDateTime"))
                    End If
                    result.SystemError = result.UserError
                    result.ClientIsReadOnly = True
                Else
                    m_Db.Execute("UPDATE Client SET LockDateTime = @d, LockedBy = @u WHERE ClientRef = @r" &
                                 " AND (SELECT ifnull(ReadOnly_Access_To_Client_Data, 0) FROM Users WHERE UserRef = @u) = 0",
                                 "@d", Now, "@u", userRef, "@r", clientRef)
                End If
            End If

            For Each table In ClientTables
                m_Db.FillWhere(ds, table, "ClientRef", clientRef)
            Next
            table = "Contacts"
            m_Db.FillWhere(ds, table, "ContactRef", "")
            table = "Custom_Fields"
            m_Db.FillWhere(ds, table, "key", "1")
            table = "ProductStatusHistory"
            m_Db.FillWhere(ds, table, "UID", "no Records")
            table = "IncomeExpenditureTypes"
            m_Db.Fill(ds, table, "SELECT * FROM [IncomeExpenditureTypes]")

            table = "Load Contacts"
            For Each row As DataRow In ds.MortgageDetails.Rows
                AddContact(ds, row, "Estate_Agent", "Surveyor", "Packager", "Solicitor")
            Next
            For Each row As DataRow In ds.ClientProducts.Rows
                AddContact(ds, row, "Introducer", "ProviderRef")
            Next
            If ds.Client.Rows.Count > 0 Then AddContact(ds, ds.Client.Rows(0), "Introducer")
            If ds.Client2.Rows.Count > 0 Then AddContact(ds, ds.Client2.Rows(0), "AccountantRef")
            ds.AcceptChanges()
            result.Success = True
        Catch ex As Exception
            result.Success = False
            result.UserError = "Error loading data on table " & table
            result.SystemError = "Error in Function Client FillDataset on table " & table & ", client " & clientRef & ex.ToString
        End Try
        result.DS = ds
        Return result
    End Function

    ''' <summary>
    ''' Adds the contacts that a row's columns name and that the Contacts table of ds lacks.
    ''' </summary>
    Private Sub AddContact(ByVal ds As ClientDataSet, ByVal row As DataRow, ByVal ParamArray columns() As String)
        For Each column As String In columns
            Dim contactRef As String = DataAccess.dbnonull(row(column))
            If contactRef <> "" AndAlso ds.Contacts.Rows.Find(contactRef) Is Nothing Then
                m_Db.FillWhere(ds, "Contacts", "ContactRef", contactRef)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes a client's changes; the files of deleted documents are removed with their rows.
    ''' </summary>
    Public Function saveClient2(ByVal token As String, ByVal clientRef As String, ByVal changes As DataSet) As SaveResult
        CheckToken(token)
        Dim result As SaveResult = SaveResultOf(changes)
        If result.Success AndAlso changes.Tables.Contains("Documents") Then
            For Each row As DataRow In changes.Tables("Documents").Rows
                If row.RowState = DataRowState.Deleted Then
                    File.Delete(FilePath(CStr(row("ClientRef", DataRowVersion.Original)), row("DocRef", DataRowVersion.Original) & "." & row("ext", DataRowVersion.Original)))
                End If
            Next
        End If
        Return result
    End Function

    ''' <summary>
    ''' One Summary row per active user of the branch ("All" or "" for every branch): the user's
    ''' outstanding tasks, and the open new-business products each counted once in its furthest
    ''' stage, as the client's own GetSummaryDatasetFunc counts them.
    ''' </summary>
    Public Function GetAdminSummaryDataset(ByVal token As String, ByVal branch As String) As AdminSummaryDataSet
        CheckToken(token)
        Dim ds As New AdminSummaryDataSet
        Dim users As New DataSet
        Dim where As String = If(branch <> "All" And branch <> "", " AND Branch LIKE @b", "")
        m_Db.Fill(users, "Users", "SELECT UserRef, User_Name, Advisor FROM Users WHERE Disable_Login = 0" & where & " ORDER BY Branch, Surname", "@b", branch)
        For Each usr As DataRow In users.Tables(0).Rows
            Dim sRow As AdminSummaryDataSet.SummaryRow = ds.Summary.NewSummaryRow
            Dim adv As Boolean = Not IsDBNull(usr("Advisor")) AndAlso CBool(usr("Advisor"))
            sRow.User = DataAccess.dbnonull(usr("User_Name"))
            sRow.Type = If(adv, "Advisor", "Admin")
            sRow.Tasks = CInt(m_Db.Scalar("SELECT COUNT(*) FROM ClientTasks WHERE UserRef = @u AND Status = 'Outstanding'", "@u", usr("UserRef")))

            Dim products As New DataSet
            m_Db.Fill(products, "Products", "SELECT ClientProducts.Type, ClientProducts.Application_Date, MortgageDetails.Offered_Date, MortgageDetails.Exchange_Date, ClientProducts.Status" &
                " FROM Client INNER JOIN (ClientProducts LEFT JOIN MortgageDetails ON ClientProducts.ID = MortgageDetails.ID AND ClientProducts.ClientRef = MortgageDetails.ClientRef)" &
                " ON Client.ClientRef = ClientProducts.ClientRef WHERE ClientProducts.NewBusinessComplete IS NULL AND ClientProducts.NewBusiness <> 0" &
                If(adv, " AND ClientProducts.Advisor = @u", " AND (Client.Admin1Ref = @u OR Client.Admin2Ref = @u)"), "@u", usr("UserRef"))
            Dim quotes, offered, exchanged, mortgages, insurances, investments As Integer
            For Each dr As DataRow In products.Tables(0).Rows
                If Not IsDBNull(dr("Exchange_Date")) Then
                    exchanged += 1
                ElseIf Not IsDBNull(dr("Offered_Date")) Then
                    offered += 1
                ElseIf Not IsDBNull(dr("Application_Date")) Then
                    Select Case DataAccess.dbnonull(dr("Type"))
                        Case "Mortgage" : mortgages += 1
                        Case "Insurance" : insurances += 1
                        Case "Investment" : investments += 1
                    End Select
                ElseIf DataAccess.dbnonull(dr("Status")) = "Proposed" Then
                    quotes += 1
                End If
            Next
            sRow.Quotes = quotes
            sRow.Offered = offered
            sRow.Exchanged = exchanged
            sRow.Mort_Apps = mortgages
            sRow.Ins_Apps = insurances
            sRow.Inv_Apps = investments
            ds.Summary.AddSummaryRow(sRow)
        Next
        Return ds
    End Function
#End Region

#Region "Commission, compliance, contacts"
    ''' <summary>
    ''' The receipts not yet reconciled, with their allocations and splits.
    ''' </summary>
    Public Function loadCommission2(ByVal token As String) As CommissionsData
        CheckToken(token)
        Dim ds As New CommissionsData
        m_Db.Fill(ds, "Receipts", "SELECT * FROM [Receipts] WHERE [Status] <> 'Reconciled'")
        m_Db.Fill(ds, "Allocated", "SELECT [Allocated].* FROM [Receipts] INNER JOIN [Allocated] ON [Receipts].[ID] = [Allocated].[ReceiptID] WHERE [Receipts].[Status] <> 'Reconciled'")
        m_Db.Fill(ds, "Allocated_Splits", "SELECT [Allocated_Splits].* FROM [Allocated_Splits] INNER JOIN Receipts ON Receipts.ID = Allocated_Splits.ReceiptID WHERE Receipts.Status <> 'Reconciled'")
        Return ds
    End Function

    Public Function saveCommission2(ByVal token As String, ByVal changes As DataSet) As Boolean
        CheckToken(token)
        Save(changes)
        Return True
    End Function

    ''' <summary>
    ''' The receipts reconciled in a month, with the branch of the user who made them when a
    ''' branch is given.
    ''' </summary>
    Public Function GetReceiptsReconciled3(ByVal token As String, ByVal month As Integer, ByVal year As Integer, ByVal branch As String) As DataSet
        CheckToken(token)
        Dim ds As New DataSet
        Dim sql As String = "SELECT Receipts.* FROM Receipts WHERE Status = 'Reconciled'"
        If branch <> "" Then sql = "SELECT Receipts.*, Branch FROM Receipts INNER JOIN Users ON Receipts.Created_By = Users.UserRef WHERE Status = 'Reconciled' AND Users.Branch = @b"
        sql &= " AND CAST(strftime('%m', Date_Reconciled) AS INTEGER) = @m AND CAST(strftime('%Y', Date_Reconciled) AS INTEGER) = @y ORDER BY ID"
        m_Db.Fill(ds, "Receipts", sql, "@b", branch, "@m", month, "@y", year)
        Return ds
    End Function

    Public Function ComplianceLoadBranch(ByVal token As String, ByVal branch As String) As ComplianceData
        CheckToken(token)
        Dim ds As New ComplianceData
        m_Db.FillWhere(ds, "Firms", "Branch", branch)
        m_Db.FillWhere(ds, "AdvisorAudit", "Branch", branch)
        Return ds
    End Function

    Public Function ComplianceSaveBranch(ByVal token As String, ByVal branch As String, ByVal changes As DataSet) As SaveResult
        CheckToken(token)
        Return SaveResultOf(changes)
    End Function

    ''' <summary>
    ''' One contact, or every contact when contactRef is Nothing.
    ''' </summary>
    Public Function ContactLoad(ByVal token As String, ByVal contactRef As String) As ContactData
        CheckToken(token)
        Dim ds As New ContactData
        If contactRef Is Nothing Then
            m_Db.Fill(ds, "Contacts", "SELECT * FROM [Contacts]")
        Else
            m_Db.FillWhere(ds, "Contacts", "ContactRef", contactRef)
        End If
        Return ds
    End Function

    Public Function ContactSave(ByVal token As String, ByVal contactRef As String, ByVal changes As DataSet) As SaveResult
        CheckToken(token)
        Return SaveResultOf(changes)
    End Function
#End Region

#Region "Grid settings"
    ''' <summary>
    ''' Every grid's default settings and the user's own.
    ''' </summary>
    Public Function LoadGridConfig(ByVal token As String, ByVal userRef As String) As GridConfigData
        CheckToken(token)
        Dim ds As New GridConfigData
        m_Db.Fill(ds, "GridConfig", "SELECT * FROM [GridConfig]")
        m_Db.FillWhere(ds, "UserGridConfig", "UserRef", userRef)
        Return ds
    End Function

    Public Function SaveGridConfig(ByVal token As String, ByVal userRef As String, ByVal changes As DataSet) As SaveResult
        CheckToken(token)
        Return SaveResultOf(changes)
    End Function

    ''' <summary>
    ''' Gives one grid the same columns for every user.
    ''' </summary>
    Public Function SaveGridConfigForAllUsers(ByVal token As String, ByVal userRef As String, ByVal resultID As Integer, ByVal configXml As String) As SaveResult
        CheckToken(token)
        m_Db.Execute("UPDATE UserGridConfig SET ResultColumnsXML = @x, Last_Modified_By = @u, Last_Modified_Date = @d WHERE ResultID = @id",
                     "@x", configXml, "@u", userRef, "@d", Now, "@id", resultID)
        Return New SaveResult With {.Success = True}
    End Function

    ''' <summary>
    ''' Gives the user a copy of each grid's default settings that the user lacks, as the client's
    ''' own upgrade does for every user.
    ''' </summary>
    Public Function AddUserGridConfigRows(ByVal token As String, ByVal userRef As String) As SaveResult
        CheckToken(token)
        m_Db.Execute("INSERT INTO UserGridConfig (UserRef, ResultID, ResultColumnsXML, HasDefaultResults, UID, Created_By, Created_Date, Last_Modified_By, Last_Modified_Date)" &
                     " SELECT @u, g.ResultID, g.ResultColumnsXML, 1, hex(randomblob(8)), g.Created_By, @d, g.Last_Modified_By, @d FROM GridConfig g" &
                     " WHERE NOT EXISTS (SELECT 1 FROM UserGridConfig x WHERE x.UserRef = @u AND x.ResultID = g.ResultID)", "@u", userRef, "@d", Now)
        Return New SaveResult With {.Success = True}
    End Function

    Public Function DeleteUserGridConfigRows(ByVal token As String, ByVal userRef As String) As SaveResult
        CheckToken(token)
        m_Db.Execute("DELETE FROM UserGridConfig WHERE UserRef = @u", "@u", userRef)
        Return New SaveResult With {.Success = True}
    End Function
#End Region

#Region "Files"
    ''' <summary>
    ''' Stores a file the client sends deflated. A name with a folder ("ClientRef\DocRef.ext") goes
    ''' to that folder; a bare name is a template.
    ''' </summary>
    Public Function UploadFile2(ByVal token As String, ByVal fileName As String, ByVal data As Byte()) As Boolean
        CheckToken(token)
        If data Is Nothing OrElse fileName = "" Then Return False
        Dim name As String = fileName.Replace("\", "/")
        Dim folder As String = "Templates"
        If name.Contains("/") Then
            folder = name.Substring(0, name.LastIndexOf("/"))
            name = name.Substring(name.LastIndexOf("/") + 1)
        End If
        Dim target As String = FilePath(folder, name)
        Directory.CreateDirectory(Path.GetDirectoryName(target))
        Using input As New InflaterInputStream(New MemoryStream(data)), output As FileStream = File.Create(target)
            input.CopyTo(output)
        End Using
        Return True
    End Function

    ''' <summary>
    ''' A stored file, deflated as the client inflates it; Nothing when there is no such file.
    ''' </summary>
    Public Function GetFile2(ByVal token As String, ByVal folder As String, ByVal fileName As String) As Byte()
        CheckToken(token)
        Dim source As String = FilePath(folder, fileName)
        If Not File.Exists(source) Then Return Nothing
        Dim output As New MemoryStream
        Using deflater As New DeflaterOutputStream(output), input As FileStream = File.OpenRead(source)
            input.CopyTo(deflater)
        End Using
        Return output.ToArray
    End Function

    ''' <summary>
    ''' Only the last part of each name counts, so a file stays inside its folder.
    ''' </summary>
    Private Function FilePath(ByVal folder As String, ByVal fileName As String) As String
        Return Path.Combine(m_FilesPath, Path.GetFileName(If(folder, "").Replace("\", "/")), Path.GetFileName(If(fileName, "").Replace("\", "/")))
    End Function

    ''' <summary>
    ''' sync.asmx at the same address (Sync's proxy, the network screen's connection test): the
    ''' server's clock, asked without a token.
    ''' </summary>
    Public Function GetServerDate() As Date
        Return Now
    End Function

    ''' <summary>
    ''' This server has no Excel.
    ''' </summary>
    Public Function IsExcelInstalled(ByVal token As String) As SaveResult
        CheckToken(token)
        Return New SaveResult With {.Success = False, .LastError = "Excel is not installed on the server"}
    End Function
#End Region

    ''' <summary>
    ''' Writes all changes in one transaction: all of them or none.
    ''' </summary>
    Private Sub Save(ByVal changes As DataSet)
        Using tx = m_Db.BeginTransaction()
            m_Db.SaveChanges(changes)
            tx.Commit()
        End Using
    End Sub

    Private Function SaveResultOf(ByVal changes As DataSet) As SaveResult
        Try
            Save(changes)
            Return New SaveResult With {.Success = True}
        Catch ex As Exception
            Return New SaveResult With {.Success = False, .LastError = ex.ToString}
        End Try
    End Function

End Class
