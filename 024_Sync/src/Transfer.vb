Imports System.Data.OleDb
Imports System.IO
Imports crmDBA


''' <summary>
''' Syncs a local OLE DB database with a remote sync web service: table rows and their document
''' files are pushed up, changed rows are pulled back down, and `lasterror` holds the reason when
''' `syncDatabase` returns False.
''' </summary>
Public Class Transfer
    ''' <summary>
    ''' Table names filled by GetTableList. Indices 0 to LASTSYSTABLE are the system tables; higher
    ''' indices are data tables. Slots left Nothing compare equal to "" in VB, so the sync loops
    ''' skip them.
    ''' </summary>
    Private m_tableList() As String
    ''' <summary>
    ''' Index of the last system table in m_tableList. It splits the list into system tables (which
    ''' are never uploaded) and data tables.
    ''' </summary>
    Private Const LASTSYSTABLE = 16
    ''' <summary>
    ''' Set just before each failure exit of syncDatabase, so after a False result it names the step
    ''' that stopped the sync.
    ''' </summary>
    Public lasterror As String
    ''' <summary>
    ''' Raised with a sync error for the MI error log; the program that runs the sync hands its
    ''' logger to it (the main program: GlobalApp.AddMIerror).
    ''' </summary>
    Public Event MIerror(ByVal notes As String, ByVal filenameToSend As String)
    ''' <summary>
    ''' Runs the whole sync against one client database and the server URL base in DBSettingServer.
    ''' Steps run in order: server clock check, schema version check, upload, then download, each
    ''' allowed by SyncDirection. Any failure jumps to syncfailed, which closes the connection and
    ''' progress window and returns False. A UserRef of "na" limits the table list to system tables.
    ''' </summary>
    Public Function syncDatabase(ByVal DBSettingClient As DataAccess.DBSetting, ByVal DBSettingServer As DataAccess.DBSetting, ByVal UserRef As String, ByVal Branch As String) As Boolean
        Dim SData As SystemData
        Dim X As Integer, uploadcount As Long, downloadCount As Long
        Dim dDBVersion As Long
        Dim LastSyncDate As Date
        Dim DataConn As OleDb.OleDbConnection

        Dim status As New ProgressBar
        status.Show()
        uploadcount = 0
        downloadCount = 0
        ' With the system-only list, UBound is LASTSYSTABLE, so the upload loop below (starting at
        ' 17) runs no passes and only the download runs.
        If UserRef = "na" Then
            GetTableList(True)
        Else
            GetTableList()
        End If


        Dim opr As New Sync()
        ' The web service address is the server setting's connect string with sync.asmx appended,
        ' so that string must end as a URL folder.
        opr.Url = DBSettingServer.ConnectString & "sync.asmx"
        Proxy.SetWebService(opr)

        ' Keeps the password in the client setting, since SystemData and the OleDb connection
        ' below both open the local database from it.
        DBSettingClient.RemovePassword = False
        SData = New SystemData(DBSettingClient)
        Dim init As DataSet
        ' The first row of dbinfo supplies the local schema version and the last sync time. Both
        ' are sent to the server checks that follow.
        init = SData.Search("select * from dbinfo")
        dDBVersion = init.Tables(0).Rows(0).Item("SchemaVersion")
        ' With no recorded sync, a fixed fallback date is used instead of a null.
        If IsDBNull(init.Tables(0).Rows(0).Item("LastSync")) Then
            LastSyncDate = "01/01/2000"
        Else
            LastSyncDate = CDate(init.Tables(0).Rows(0).Item("LastSync"))
        End If
        Dim hourdiff As Integer
        Try
            ' Whole-hour difference between the server clock and this machine. For example, a
            ' server at 10:00 and a local clock at 13:30 give -3, which is outside the ±2 window
            ' and prompts the user. Cancel fails the sync; OK continues.
            hourdiff = DateDiff(DateInterval.Hour, opr.GetServerDate(), Now())
            If hourdiff > 2 Or hourdiff < -2 Then
                If DataAccess.MsgBox("Please check your system date (Server Date = " & opr.GetServerDate() & ") Do you wish to continue with sync?", MsgBoxStyle.OkCancel, "The Key") = MsgBoxResult.Cancel Then
                    lasterror = "Date check failed"
                    GoTo syncfailed
                End If
            End If
        Catch ex As Exception
            lasterror = "Error checking server date " & ex.Message
            DataAccess.MsgBox(lasterror, MsgBoxStyle.Information, "The Key")
            GoTo syncfailed
        End Try
        ' The remaining service calls move whole tables and files, so the per-call timeout is
        ' removed before them.
        opr.Timeout = System.Threading.Timeout.Infinite
        ' check that the database versions match
        Dim cversion As Integer = opr.DBversion

        ' A server at version 51 with a local database at 52 is let through without the equality
        ' check. Every other pair must match exactly.
        If cversion = 51 And dDBVersion = 52 Then
            'Special exception for upgrade to 51->52, ie client upgrades
        Else
            Try
                If opr.DBversion <> dDBVersion Then
                    lasterror = "Online database has a different version, please contact support"
                    DataAccess.MsgBox(lasterror, MsgBoxStyle.Information, "The Key")
                    GoTo syncfailed
                End If
            Catch ex As Exception
                lasterror = "Error checking version number on server " & ex.Message
                DataAccess.MsgBox(lasterror, MsgBoxStyle.Information, "The Key")
                GoTo syncfailed
            End Try
        End If
        ' conncl is created here but the code below does not use it.
        Dim conncl As New crmDBA.Client(DBSettingClient, "na", "")
        DataConn = New OleDb.OleDbConnection(DBSettingClient.ConnectString)
        DataConn.Open()
        ' Upload runs for Both or SyncUpload. It only walks data tables (index 17 up), so system
        ' tables are only ever downloaded.
        If DBSettingClient.SyncDirection = DataAccess.SyncType.Both Or DBSettingClient.SyncDirection = DataAccess.SyncType.SyncUpload Then
            For X = 17 To UBound(m_tableList)
                If Not m_tableList(X) = "" Then
                    Dim ds As DataSet
                    Dim dsChecked As DataSet
                    ' Loops on the row-list request until it succeeds or the user picks Cancel.
                    ' Retry re-issues the same call with a fresh token.
                    While True
                        Try
                            ds = opr.getAllrows2(GetToken(), m_tableList(X), UserRef)
                        Catch ex As Exception
                            If DataAccess.MsgBox("Unable to connect to the remote server, Please check you are conneted to the internet." & vbCrLf & ex.Message, MsgBoxStyle.RetryCancel, "Get Sync List Failed ") = MsgBoxResult.Retry Then
                                Continue While
                            Else
                                lasterror = "Error downloading table " & m_tableList(X) & vbCrLf & ex.Message
                                GoTo syncfailed
                            End If
                        End Try
                        Exit While
                    End While
                    ' CheckAndReturn reduces the server's list against the local database. Only a
                    ' result with exactly one table is uploaded; any other shape skips the table
                    ' silently.
                    dsChecked = SyncCom.CheckAndReturn(ds, m_tableList(X), UserRef, DBSettingClient.ConnectString, LastSyncDate)
                    If dsChecked.Tables.Count = 1 Then
                        Dim wdsChecked As DataSet
                        wdsChecked = dsChecked
                        Dim wdrw As DataRow
                        Dim FilePath As String
                        Dim encrypted As Boolean
                        Dim FileName, sName As String
                        ' For document tables the files go up before the rows, so the server holds
                        ' each file by the time its row arrives. The file path is
                        ' DocumentsFilePath\ClientRef\DocRef.Ext for Documents, or the Templates
                        ' folder for DocTemplates.
                        If m_tableList(X) = "Documents" Or m_tableList(X) = "DocTemplates" Then
                            For Each wdrw In wdsChecked.Tables(0).Rows
                                ' look for the document
                                sName = wdrw.Item("DocRef") & "." & wdrw.Item("Ext")
                                If m_tableList(X) = "Documents" Then
                                    FileName = wdrw.Item("ClientRef")
                                Else
                                    FileName = "Templates"
                                End If
                                FilePath = DBSettingClient.DocumentsFilePath & "\" & FileName & "\" & sName
                                encrypted = False
                                ' A ".enc" copy takes priority over the plain file. It is
                                ' decrypted before upload, so the server receives plain content;
                                ' the download side re-encrypts.
                                If File.Exists(FilePath & ".enc") Then
                                    encrypted = True
                                    FilePath = FilePath & ".enc"
                                End If
                                If Dir(FilePath) <> "" Then
                                    Dim b() As Byte = DataAccess.ReadFile(FilePath)
                                    If encrypted Then
                                        Try
                                            b = crmDBA.EncryptionRC2.Decrypt(b)
                                        Catch ex As Exception
                                            lasterror = "Error Decrypt file - " & FilePath & ", " & ex.Message
                                            GoTo syncfailed
                                        End Try
                                    End If
                                    ' The upload sends Compress output, and the download side runs
                                    ' DeCompress on what GetFile returns.
                                    Dim Comp As New Compress
                                    b = Comp.Compress(b)
                                    Comp = Nothing
                                    If opr.UploadFile(FileName, sName, b) = False Then
                                        ' Only Abort ends the sync. Retry and Ignore both carry on
                                        ' with the next row, so the file is not sent again.
                                        If DataAccess.MsgBox("Error uploading document. " & FileName & "\" & sName, MsgBoxStyle.AbortRetryIgnore, "The Key") = MsgBoxResult.Abort Then
                                            lasterror = "Error uploading document"
                                            GoTo syncfailed
                                        End If
                                    End If
                                Else
                                    ' A missing local file gets the same choice: Abort fails the
                                    ' sync, anything else moves on and still uploads the row.
                                    If DataAccess.MsgBox("Error document not found " & FileName & "\" & sName, MsgBoxStyle.AbortRetryIgnore, "The Key") = MsgBoxResult.Abort Then
                                        lasterror = "Error document not found"
                                        GoTo syncfailed
                                    End If
                                End If
                            Next
                        End If
                        If wdsChecked.Tables(0).Rows.Count > 0 Then
                            Dim rw As DataRow
                            For Each rw In wdsChecked.Tables(0).Rows
                                ' Writes each row's uid back onto itself, touching every row of
                                ' the checked set before it is handed to uploadRow.
                                rw.Item("uid") = rw.Item("uid")
                            Next

                            If opr.uploadRow(wdsChecked, m_tableList(X)) = False Then
                                lasterror = "Error uploading Records, sync ended"
                                DataAccess.MsgBox(lasterror, MsgBoxStyle.Information, "The Key")
                                GoTo syncfailed
                            End If

                            ' Counts uploaded rows for the final status line, not files.
                            uploadcount = uploadcount + wdsChecked.Tables(0).Rows.Count


                        End If
                    End If
                    ' The upload fills the first half of the bar. With the full list UBound is 44,
                    ' so table 22 shows 100/88*22 = 25.
                    status.updateBar(100 / (UBound(m_tableList) * 2) * X) : Application.DoEvents()
                End If
            Next
        End If
        ' Download runs for Both or SyncDownload. It fetches the system tables wholesale first,
        ' then runs the per-table change check over every listed table.
        If DBSettingClient.SyncDirection = DataAccess.SyncType.Both Or DBSettingClient.SyncDirection = DataAccess.SyncType.SyncDownload Then
            For X = 0 To LASTSYSTABLE 'we always want to download the systemtables
                If Not m_tableList(X) = "" Then
                    Dim ds As DataSet = opr.getAllrows(m_tableList(X))
                    ' System tables come down in full on each sync and are handed to
                    ' CleanSysTables, whether or not the list is system-only.
                    SyncCom.CleanSysTables(ds, m_tableList(X), UserRef, DBSettingClient.ConnectString, LastSyncDate)
                End If
            Next
            For X = 0 To UBound(m_tableList)
                If Not m_tableList(X) = "" Then
                    Dim dsChecked3 As New DataSet
                    Dim sda As New OleDbDataAdapter
                    Try
                        ' Only uid and Last_Modified_Date of local rows are read. Rows missing
                        ' either are left out, so the server cannot match them in checkRows.
                        Dim sqlcmd As String = "select [uid],[Last_Modified_Date] from [" & m_tableList(X) & "] where uid is not null AND Last_Modified_Date is not null"
                        If m_tableList(X).ToLower() = "usergridconfig" Then
                            ' UserGridConfig holds per-user rows, so only the syncing user's rows
                            ' are offered to the server.
                            sqlcmd = sqlcmd & " And UserRef = " & DataAccess.dbS(UserRef)
                        End If
                        sda.SelectCommand = New OleDbCommand(sqlcmd, DataConn)
                        sda.Fill(dsChecked3, m_tableList(X))
                    Catch ex As Exception
                        lasterror = "Error reading table " & m_tableList(X) & ex.ToString
                        DataAccess.ShowError(ex, "Error reading table " & m_tableList(X))
                        GoTo syncfailed
                    End Try

                    Dim dsChecked2 As DataSet = New DataSet()
                    Try
                        Dim tblname As String = m_tableList(X)
                        ' A trailing "*" on the table name is how checkRows is told the table is a
                        ' system table.
                        If X <= LASTSYSTABLE Then
                            tblname = tblname & "*" 'add * for system tables
                        End If
                        dsChecked2 = opr.checkRows(dsChecked3, tblname, UserRef, LastSyncDate)
                        ' A Nothing result is turned into an exception so it leaves through the
                        ' same failure path as a service error.
                        If dsChecked2 Is Nothing Then
                            lasterror = "no data returned " & tblname
                            Throw New Exception(lasterror)
                        End If
                    Catch ex As Exception
                        lasterror = "Error in sync.checkRows table " & m_tableList(X) & ex.ToString
                        DataAccess.ShowError(ex, "Error in sync.checkRows table " & m_tableList(X))
                        GoTo syncfailed
                    End Try

                    If dsChecked2.Tables.Count > 0 Then
                        If dsChecked2.Tables(0).Rows.Count > 0 Then
                            ' Files are downloaded before properUpdate writes the rows, so a saved
                            ' row whose file failed to download is possible only when the user
                            ' chose Retry or Ignore.
                            If m_tableList(X) = "Documents" Or m_tableList(X) = "DocTemplates" Then
                                ' One more than the row count, so the bar stays short of full
                                ' inside the loop. For example, 3 rows give a divisor of 4 and a
                                ' last value of 75.
                                Dim iMaxDocuments As Integer = dsChecked2.Tables(0).Rows.Count + 1
                                Dim dcProgress As New ProgressBar
                                Dim FilePath, FileName, sName As String
                                Dim bDone As Integer
                                dcProgress.Show()

                                dcProgress.TitlePrefix = "Documents "
                                ' Places the document bar just below the main status window.
                                dcProgress.Top = status.Top + 40
                                bDone = 0
                                For Each rw As DataRow In dsChecked2.Tables(0).Rows
                                    ' DocTemplates rows tied to a branch are fetched only when the
                                    ' Login setting "b" plus that branch is not "0". Skipped rows
                                    ' still count toward the bar.
                                    If m_tableList(X) = "DocTemplates" AndAlso Not IsDBNull(rw.Item("Branch")) AndAlso Not String.IsNullOrEmpty(CStr(rw.Item("Branch"))) AndAlso GetSetting("thekey", "Login", "b" + rw.Item("Branch"), "0") = "0" Then
                                        bDone = bDone + 1 'Only sync activated branches
                                        Continue For
                                    End If
' Retry after a decompress failure comes back here so that sName, which may already have ".enc"
' appended, is rebuilt from the row.
retryDocument:
                                    sName = rw.Item("DocRef") & "." & rw.Item("Ext")
                                    If m_tableList(X) = "Documents" Then
                                        FileName = rw.Item("ClientRef")
                                    Else
                                        FileName = "Templates"
                                    End If
                                    FilePath = DBSettingClient.DocumentsFilePath & "\" & FileName
                                    ' Both the ClientRef folder and the file name must resolve
                                    ' inside their parent folder. A name that steps outside (for
                                    ' example through "..") is not written; Abort fails the sync
                                    ' and any other answer skips the row.
                                    If Not IsInsideFolder(DBSettingClient.DocumentsFilePath, FilePath) OrElse Not IsInsideFolder(FilePath, FilePath & "\" & sName) Then
                                        If DataAccess.MsgBox("Error saving document. " & FileName & "\" & sName, MsgBoxStyle.AbortRetryIgnore, "The Key") = MsgBoxResult.Abort Then
                                            lasterror = "Error saving document user clicked cancel"
                                            GoTo syncfailed
                                        End If
                                        bDone = bDone + 1
                                        Continue For
                                    End If
                                    ' Creates the client folder on first use so SaveFile has a
                                    ' target.
                                    If Dir(FilePath, FileAttribute.Directory) = "" Then MkDir(FilePath)
                                    Dim data() As Byte
                                    While True
                                        Try
                                            ' Turns off HTTP-level decompression, since the
                                            ' payload is Compress output and is decompressed by
                                            ' Compress below.
                                            opr.EnableDecompression = False
                                            data = opr.GetFile(FileName, sName)
                                        Catch ex As Exception
                                            ' Only connection errors offer Retry. Any other
                                            ' failure, or Cancel, ends the sync.
                                            If crmDBA.DataAccess.isConnectionError(ex.Message) AndAlso DataAccess.MsgBox("Unable to connect to the remote server, Please check you are conneted to the internet.", MsgBoxStyle.RetryCancel, "Download File Failed") = MsgBoxResult.Retry Then
                                                Continue While
                                            End If
                                            lasterror = "Error downloading document " & vbCrLf & ex.Message
                                            GoTo syncfailed
                                        End Try
                                        Exit While
                                    End While
                                    If Not data Is Nothing Then
                                        Try
                                            Dim Comp As New Compress
                                            data = Comp.DeCompress(data)
                                            Comp = Nothing
                                            ' Downloaded Documents are stored encrypted with a
                                            ' ".enc" suffix unless encryption is disabled, which
                                            ' matches the ".enc" lookup in the upload branch.
                                            ' Templates are stored plain.
                                            If DBSettingClient.DisableFileEncryption = False And m_tableList(X) = "Documents" Then
                                                sName = sName & ".enc"
                                                data = crmDBA.EncryptionRC2.Encrypt(data)
                                            End If

                                        Catch ex As Exception
                                            ' Retry downloads the same file again from
                                            ' retryDocument. Ignore skips it. Abort fails the
                                            ' sync.
                                            Dim answer As MsgBoxResult = DataAccess.MsgBox("Error decompressing document. " & FileName & "\" & sName, MsgBoxStyle.AbortRetryIgnore, "The Key")
                                            If answer = MsgBoxResult.Abort Then
                                                lasterror = "Error saving document user clicked cancel"
                                                GoTo syncfailed
                                            ElseIf answer = MsgBoxResult.Retry Then
                                                GoTo retryDocument
                                            End If
                                            bDone = bDone + 1
                                            Continue For
                                        End Try
                                        ' save the document
                                        If DataAccess.SaveFile(FilePath & "\" & sName, data) = False Then
                                            If DataAccess.MsgBox("Error saving document. " & FileName & "\" & sName, MsgBoxStyle.AbortRetryIgnore, "The Key") = MsgBoxResult.Abort Then
                                                lasterror = "Error saving document user clicked cancel"
                                                GoTo syncfailed
                                            End If
                                        End If
                                    Else
                                        If DataAccess.MsgBox("Error downloading document. " & FileName & "\" & sName, MsgBoxStyle.AbortRetryIgnore, "The Key") = MsgBoxResult.Abort Then
                                            lasterror = "Error downloading document user clicked cancel"
                                            GoTo syncfailed
                                        End If
                                    End If
                                    bDone = bDone + 1
                                    dcProgress.updateBar(100 / iMaxDocuments * bDone) : Application.DoEvents()
                                Next
                                dcProgress.Close()
                            End If
                            Try
                                ' Rows are written even for documents the user chose to skip.
                                ' properUpdate handles its own per-row database errors, so only
                                ' other exceptions reach this catch.
                                properUpdate(dsChecked2, m_tableList(X), DBSettingClient)
                                downloadCount = downloadCount + dsChecked2.Tables(0).Rows.Count
                            Catch ex2 As Exception
                                lasterror = "Error saving sync data to Table " & m_tableList(X) & ex2.ToString
                                DataAccess.ShowError(ex2, "Error saving sync data to Table " & m_tableList(X))
                                syncDatabase = False
                                GoTo syncfailed
                            End Try
                        End If
                    End If
                    ' The download fills the second half of the bar. With UBound 44, table 44
                    ' gives 100/88*44+50 = 100.
                    status.updateBar(100 / (UBound(m_tableList) * 2) * X + 50) : Application.DoEvents()
                End If
            Next
        End If

        DataConn.Close()
        Application.DoEvents()
        ' Forces the bar to full, since a system-only run or skipped tables may leave it short.
        status.Bar.Value = 100
        status.Text = "Items Sent:" & uploadcount & "   Received:" & downloadCount
        DataAccess.MsgBox("Sync Complete", MsgBoxStyle.Information, "The Key")
        status.Close()
        syncDatabase = True
        Exit Function
' Shared failure exit. DataConn is still Nothing when the failure came before the connection was
' opened, hence the check.
syncfailed:
        If DataConn IsNot Nothing Then DataConn.Close()
        status.Close()
        syncDatabase = False
    End Function
    ''' <summary>
    ''' Rebuilds m_tableList on each call. The system tables always fill indices 0 to LASTSYSTABLE;
    ''' the full list grows the array to index 44, with 17 to 43 named and the last slot left empty.
    ''' </summary>
    Private Sub GetTableList(Optional ByVal systemOnly As Boolean = False)
        ReDim m_tableList(LASTSYSTABLE)
        m_tableList(0) = "SystemSettings"
        m_tableList(1) = "Users"
        m_tableList(2) = "AdvisorTC"
        m_tableList(3) = "SetupValues"
        m_tableList(4) = "AdminTemplate"
        m_tableList(5) = "AdminTemplateItems"
        m_tableList(6) = "Lists"
        m_tableList(7) = "Firms"
        m_tableList(8) = "DocTemplates"
        m_tableList(9) = "Network"
        m_tableList(10) = "StatusFlag"
        m_tableList(11) = "Custom_Fields"
        m_tableList(12) = "Contacts"
        m_tableList(13) = "RWL"
        m_tableList(14) = "GridConfig"
        m_tableList(15) = "UserGridConfig"
        m_tableList(LASTSYSTABLE) = "UserLogins"
        If systemOnly = True Then

        Else
            ' Preserve keeps the system table names already placed at 0 to LASTSYSTABLE.
            ReDim Preserve m_tableList(44)
            m_tableList(17) = "Client"
            m_tableList(18) = "ClientProducts"
            m_tableList(19) = "ClientAdmin"
            m_tableList(20) = "ClientTasks"
            m_tableList(21) = "Commissions"
            m_tableList(22) = "Documents"
            m_tableList(23) = "History"
            m_tableList(24) = "InsuranceDetails"
            m_tableList(25) = "MortgageDetails"
            m_tableList(26) = "Notes"
            m_tableList(27) = "Client2"
            m_tableList(28) = "ffmortgage"
            m_tableList(29) = "ffCommitments"
            m_tableList(30) = "ffInsurance"
            m_tableList(31) = "ffProperty"
            m_tableList(32) = "SalesInfo"
            m_tableList(33) = "ClientData"
            m_tableList(34) = "ClientFunds"
            m_tableList(35) = "ClientAddress"
            m_tableList(36) = "ClientAddresses"
            m_tableList(37) = "IncomeExpenditureTypes"
            m_tableList(38) = "ClientIncomeExpenditureMonitor"
            m_tableList(39) = "FactFindChangeHistory"
            m_tableList(40) = "CommissionSplit"
            m_tableList(41) = "ffExistingProducts"
            m_tableList(42) = "ClientCustom"
            m_tableList(43) = "MTE"
        End If

    End Sub
    ''' <summary>
    ''' Writes each server row of changesDS into the local table, comparing column by column with
    ''' the existing local row of the same UID. It updates only the differing columns, or inserts
    ''' when no local row exists. It opens its own connection and closes it in Finally even when an
    ''' exception escapes.
    ''' </summary>
    Private Sub properUpdate(ByRef changesDS As DataSet, ByVal tablename As String, ByVal DBsetting As DataAccess.DBSetting)

        Dim x As DataTable = changesDS.Tables(tablename)
        Dim r As DataRow = Nothing
        Dim DataConn As New OleDb.OleDbConnection(DBsetting.ConnectString)
        DataConn.Open()
        Try
            For Each r In x.Rows()
                ' Users rows for branches whose Login setting is "0" are not written locally.
                If tablename = "Users" AndAlso GetSetting("thekey", "Login", "b" + r.Item("Branch"), "0") = "0" Then
                    Continue For
                ElseIf tablename = "DocTemplates" AndAlso Not (IsDBNull(r.Item("Branch")) OrElse String.IsNullOrEmpty(CStr(r.Item("Branch")))) AndAlso GetSetting("thekey", "Login", "b" + r.Item("Branch"), "0") = "0" Then
                    Dim fileToDelete As Object = DBsetting.DocumentsFilePath & "\Templates\" & r.Item("DocRef") + "." + r.Item("Ext")
                    If IsInsideFolder(DBsetting.DocumentsFilePath & "\Templates", CStr(fileToDelete)) AndAlso File.Exists(CStr(fileToDelete)) Then File.Delete(CStr(fileToDelete))
                    Continue For
                Else
                    Dim oc As New OleDbCommand
                    Dim ColList As String = ""
                    Dim insertValueList As String = ""
                    Dim colNames As String = ""
                    Dim seenid As Boolean = False

                    Dim ds As New DataSet
                    Dim da As New OleDb.OleDbDataAdapter
                    ' Reads the local row with this UID so its values can be compared column by
                    ' column.
                    da.SelectCommand = New OleDbCommand("select * from [" & tablename & "] where [UID] =" & DataAccess.dbS(r.Item("uid")), DataConn)
                    da.Fill(ds, tablename)
                    Dim DestExisting() As DataRow = ds.Tables(tablename).Select("[UID] = " & DataAccess.dbS(r.Item("uid")))
                    For Each c As DataColumn In x.Columns
                        Dim cDestValue As String = String.Empty
                        If DestExisting.Length > 0 Then
                            cDestValue = DataAccess.dbnonull(DestExisting(0).Item(c.ColumnName))
                        End If
                        ' Values are compared as dbnonull results, so a column is written only
                        ' when those results differ. With no local row, a column whose dbnonull
                        ' result is empty is left out of the INSERT.
                        If DataAccess.dbnonull(r.Item(c)) <> cDestValue Then

                            Dim param As New OleDbParameter

                            ' OLE DB parameters bind by position. Parameters and placeholders are
                            ' appended in the same column order, so the names never have to match.
                            param.ParameterName = "&" & c.ColumnName
                            param.Value = r.Item(c)
                            ' Only string, date and integer values get an explicit OLE DB type.
                            ' Other types keep the type the parameter infers from its value.
                            If param.Value.GetType Is "string".GetType Then
                                param.OleDbType = Data.OleDb.OleDbType.Char
                            ElseIf param.Value.GetType Is Now.GetType Then
                                param.OleDbType = Data.OleDb.OleDbType.Date
                            ElseIf param.Value.GetType Is 1.GetType Then
                                param.OleDbType = Data.OleDb.OleDbType.Numeric
                            End If
                            oc.Parameters.Add(param)
                            If Not ColList = "" Then ColList = ColList & ","
                            If Not insertValueList = "" Then insertValueList = insertValueList & ","
                            ' A connect string containing SQLOLEDB (past its first character) uses
                            ' the ?name? placeholder form. Any other provider gets @name.
                            If DBsetting.ConnectString.LastIndexOf("SQLOLEDB") > 0 Then
                                ColList = ColList & " [" & c.ColumnName & "] = ?" & c.ColumnName & "?"
                                insertValueList = insertValueList & "?" & c.ColumnName & "?"
                            Else
                                ColList = ColList & " [" & c.ColumnName & "] = @" & c.ColumnName
                                insertValueList = insertValueList & "@" & c.ColumnName
                            End If

                            If Not colNames = "" Then colNames = colNames & ","
                            colNames = colNames & "[" & c.ColumnName & "]"
                        End If
                    Next
                    ' Example: incoming Name "A" and Phone "2" against a local Name "A" and Phone
                    ' "1" yield "update [T] SET [Phone] = @Phone Where [UID] = ...". When no
                    ' column differs, CommandText stays empty and nothing runs.
                    If DestExisting.Length > 0 Then
                        If Not ColList = "" Then oc.CommandText = "update [" & tablename & "] SET " & ColList & " Where [UID] = " & DataAccess.dbS(r.Item("uid"))
                    Else
                        oc.CommandText = "INSERT INTO " & tablename & " (" & colNames & ") VALUES (" & insertValueList & ")"
                    End If
                    Try
                        oc.Connection = DataConn
                        If oc.CommandText <> "" Then
                            oc.ExecuteNonQuery()
                        End If
                        oc = Nothing
                    Catch ex As OleDb.OleDbException
                        Dim sparams As String = ""
                        For Each p As OleDbParameter In oc.Parameters()
                            sparams = sparams & p.ParameterName & " = " & p.Value.ToString & vbCrLf
                        Next
                        RaiseEvent MIerror("Sync Error " & ex.ToString, "")
                        DataAccess.ShowError(ex, "Error in Function sync properUpdate UID=" & r.Item("uid") & vbCrLf & oc.CommandText & vbCrLf & sparams)
                    End Try
                End If
            Next
        Finally
            DataConn.Close()
        End Try

        DataConn = Nothing
        ' Applies AcceptChanges to the last row reached in the loop.
        r.AcceptChanges()

    End Sub
    ''' <summary>
    ''' Both paths are made absolute and given one trailing backslash before a case-insensitive
    ''' prefix test. This way "C:\Docs2\a" does not pass as inside "C:\Docs", and "C:\Docs\..\x"
    ''' resolves outside it. A path that GetFullPath rejects counts as outside.
    ''' </summary>
    Private Function IsInsideFolder(ByVal baseFolder As String, ByVal candidate As String) As Boolean
        Try
            Dim root As String = Path.GetFullPath(If(baseFolder, "").TrimEnd("\"c, "/"c) & "\")
            Dim full As String = Path.GetFullPath(candidate).TrimEnd("\"c, "/"c) & "\"
            Return full.StartsWith(root, StringComparison.OrdinalIgnoreCase)
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Supplies the token passed with each getAllrows2 request in the upload loop.
    ''' </summary>
    Private Function GetToken() As String
        Return "SYNC_TOKEN_PLACEHOLDER"
    End Function

End Class
