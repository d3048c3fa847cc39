' Holds the session's system data set (UserData) and moves it between the program and its store:
' through the crmWS web service when the setting's Method is "WS", or over a direct OLE DB
' connection otherwise. The constructors and LoadUserData put the same DBSetting into this
' instance, DataAccess._DBsettings and Publics.LoginToken, and then GetData fills db. On the web
' path a token must already be set or obtained by login. Save stamps the changed rows and sends
' them either to saveUser3 after uploading template files, or to FillUDataset, which reloads every
' table, writes audit rows, merges and updates. The other members query or add rows in db, fill
' Windows Forms combo boxes, and read or write SetupValues entries, scoped by the user reference
' in m_UserRef.
Imports System.Data.OleDb
Imports System.Windows.Forms

''' <summary>
''' Most members read db or m_DBsetting directly, so they throw a null reference error if called
''' before a constructor or LoadUserData has filled them.
''' </summary>
Public Class SystemData
    ''' <summary>
    ''' In-memory copy of all user and setup tables. GetData and a successful FillUDataset replace
    ''' it wholesale, so rows taken from it before a reload still belong to the old set.
    ''' </summary>
    Public db As UserData
    ''' <summary>
    ''' Connection settings. A Method of "WS" selects the web service path in GetData, Save and
    ''' getDoc; any other value selects the direct OLE DB path.
    ''' </summary>
    Public m_DBsetting As DataAccess.DBSetting


    Public AssureWebAvailable As Boolean = False
    ''' <summary>
    ''' Holds the text of the latest failure from login, FillUDataset or getDoc. It is not cleared
    ''' on success, so read it only right after a call has failed.
    ''' </summary>
    Public m_lastError As String

    ''' <summary>
    ''' The logged-in user's reference. It is written only through CurrentUserRef and is used to
    ''' stamp Created_By and Last_Modified_By, to name the amending user in audit rows, and to scope
    ''' user, branch and template lookups.
    ''' </summary>
    Private m_UserRef As String
    Private m_Branch As String
    ''' <summary>
    ''' Rebuilt from db and the user reference each time CurrentUserRef is set to a value other than
    ''' "na".
    ''' </summary>
    Private _objUsersPermissions As UsersPermissions

    ''' <summary>
    ''' db must already be loaded before this is set, because the permissions object is built from
    ''' it. Setting "na" stores the reference but keeps any earlier permissions object. Setting
    ''' Nothing throws at the Equals call.
    ''' </summary>
    Public Property CurrentUserRef() As String
        Get
            Return m_UserRef
        End Get
        Set(ByVal value As String)
            m_UserRef = value
            If Not m_UserRef.Equals("na") Then
                _objUsersPermissions = New UsersPermissions(db, value)
            End If
        End Set
    End Property

#Region "Constructor"
    ''' <summary>
    ''' Takes a data set that is already loaded, so no login and no database read happen here.
    ''' </summary>
    Public Sub New(ByVal DBvalue As DataAccess.DBSetting, ByVal data As UserData)
        Me.m_DBsetting = DBvalue
        ' DataAccess._DBsettings and the token's setting are shared. The most recently constructed
        ' or loaded instance therefore decides the connection that every other caller of
        ' DataAccess uses.
        DataAccess._DBsettings = DBvalue
        Publics.LoginToken.m_DBvalue = DBvalue
        db = data
    End Sub

    ''' <summary>
    ''' Loads at once. On the web path this needs a token that Publics.LoginToken already holds,
    ''' because no login happens here.
    ''' </summary>
    Public Sub New(ByVal DBvalue As DataAccess.DBSetting)
        Me.m_DBsetting = DBvalue
        DataAccess._DBsettings = DBvalue
        Publics.LoginToken.m_DBvalue = DBvalue
        Me.GetData()
    End Sub


    ''' <summary>
    ''' Logs in and loads in one step. A non-empty token is adopted without a login call. Otherwise,
    ''' on the web path, the credentials are sent to Publics.LoginToken.Login.
    ''' </summary>
    Public Sub New(ByVal DBvalue As DataAccess.DBSetting, ByVal username As String, ByVal password As String, Optional ByVal token As String = "")
        DataAccess._DBsettings = DBvalue
        Me.m_DBsetting = DBvalue
        Publics.LoginToken.m_DBvalue = DBvalue

        If token <> "" Then
            'Token must be set for the woking thread
            Publics.LoginToken.SetToken(token)
        Else
            If m_DBsetting.Method = "WS" Then 'Call login: if Method is not webservice, call will be made from Init of frmMain
                If Not Publics.LoginToken.Login(DBvalue, username, password) Then
                    ' After a failed login db stays Nothing and the reason is kept in m_lastError,
                    ' so callers must check one of them after construction.
                    m_lastError = Publics.LoginToken.LastError
                    Exit Sub
                End If
            End If
        End If

        ' On the direct path the username and password are not used; GetData reads straight from
        ' the database.
        Me.GetData()

    End Sub

    ''' <summary>
    ''' Leaves everything unset, so LoadUserData must run before any member that touches db or
    ''' m_DBsetting.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Does the same setup as the one-argument constructor for an instance created empty. Calling
    ''' it again reloads db from scratch.
    ''' </summary>
    Public Sub LoadUserData(ByVal DBValue As DataAccess.DBSetting)
        Me.m_DBsetting = DBValue
        DataAccess._DBsettings = DBValue
        Publics.LoginToken.m_DBvalue = DBValue
        Me.GetData()
    End Sub
#End Region

#Region " GetData "
    ''' <summary>
    ''' Fills db from the source chosen by Method. Errors on the web path are shown and swallowed.
    ''' If loadUser3 throws, db keeps whatever it held before; if it returns Nothing, db becomes
    ''' Nothing.
    ''' </summary>
    Private Sub GetData()
        Dim success As Boolean

        If Me.m_DBsetting.Method = "WS" Then
            Try
                Dim crmDB As crmWS = DataAccess.GetWS(Me.m_DBsetting)
                ' loadUser3 needs a valid token, which the constructors set or obtain before they
                ' call GetData.
                db = crmDB.loadUser3(Publics.LoginToken.GetToken)
                crmDB = Nothing
            Catch ex As Exception
                DataAccess.ShowError(ex, "Error loading user data from web")
            End Try
            ' A message appears only when db ends up Nothing. A failed reload that leaves an
            ' earlier db in place shows the exception but no connection message.
            If db Is Nothing Then
                DataAccess.MsgBox("Problem loading database, Please check your internet connection and/or your firewall settings", MsgBoxStyle.Information, "The Key")
            End If
        Else
            ' With Save False, FillUDataset ignores the data set passed to it and just reloads
            ' every table into a new set that replaces db.
            success = Me.FillUDataset(db, False)
        End If
    End Sub

    ''' <summary>
    ''' Returns True when nothing is pending. Otherwise it stamps the changed rows, sends them down
    ''' the active path, and on success accepts the changes and reloads db, so db reflects what the
    ''' store now holds.
    ''' </summary>
    Public Function Save() As Boolean
        Dim success As Boolean

        If db Is Nothing OrElse Not db.HasChanges Then Return True

        If db.HasChanges Then



            'update last update info
            Dim ds As DataSet = db.GetChanges
            Dim dr As DataRow
            Dim dt As DataTable
            ' Every changed table needs the uid, Created_Date, Created_By, Last_Modified_Date and
            ' Last_Modified_By columns, or the row indexer throws. Deleted rows are skipped
            ' because their current values cannot be read.
            For Each dt In ds.Tables
                For Each dr In dt.Rows
                    If dr.RowState <> DataRowState.Deleted Then
                        ' A blank uid gets a fresh key from DataAccess.uniqueKey, so a row added
                        ' without one still has a key when it is saved.
                        If DataAccess.dbnonull(dr("uid")) = "" Then
                            dr("uid") = DataAccess.uniqueKey()
                        End If
                        ' Only new rows get creation stamps. Modified rows keep their original
                        ' creation stamps, and both kinds get the modified stamps.
                        If dr.RowState = DataRowState.Added Then
                            dr("Created_Date") = Now
                            dr("Created_By") = m_UserRef
                        End If
                        dr("Last_Modified_Date") = Now
                        dr("Last_Modified_By") = m_UserRef
                    End If
                Next
            Next


            ' Files go up before the data. Any upload failure returns False before saveUser3 runs,
            ' so no row changes are sent and all of them stay pending for another Save.
            If Me.m_DBsetting.Method = "WS" Then
                Dim crmDB As crmWS = DataAccess.GetWS(Me.m_DBsetting)


                'Save file changes
                Dim ndt As DataTable
                ' The changed template rows are read from db. Each row's file is looked for in the
                ' temp folder as DocRef.Ext, which is where ImportDoc and getDoc place it.
                ndt = db.DocTemplates.GetChanges(DataRowState.Added + DataRowState.Modified)
                If Not ndt Is Nothing AndAlso ndt.Rows.Count > 0 Then
                    Dim ndr As UserData.DocTemplatesRow
                    For Each ndr In ndt.Rows
                        Try
                            Dim filename As String = Me.GetTempPath & ndr.DocRef & "." & ndr.Ext
                            Dim data As Byte() = DataAccess.ReadFile(filename)

                            ' When ReadFile gives Nothing, the row is skipped and no upload is
                            ' made for it; the row itself still goes to saveUser3.
                            If Not data Is Nothing Then
                                Dim cp As New Compress
                                ' The bytes are compressed before upload, and getDoc runs
                                ' DeCompress on download, so both directions depend on the same
                                ' Compress format.
                                data = cp.Compress(data)
                                cp = Nothing

                                'call WS 
                                If Not crmDB.UploadFile2(Publics.LoginToken.GetToken, ndr.DocRef & "." & ndr.Ext, data) Then
                                    DataAccess.ShowError(New Exception("WS uploadFile method failed"), "")
                                    DataAccess.MsgBox("WS uploadFile method failed", MsgBoxStyle.Information, "The Key")
                                    Return False
                                End If

                                'remove the local copy
                                FileSystem.Kill(Me.GetTempPath & ndr.DocRef & "." & ndr.Ext)
                            End If

                        Catch ex As Exception
                            DataAccess.ShowError(ex, "WS document upload failed")
                            Return False
                        End Try
                    Next
                End If

                Try
                    ' The stamped copy ds goes to the server as a UserData, together with the
                    ' token and the current user reference.
                    success = crmDB.saveUser3(Publics.LoginToken.GetToken, CType(ds, UserData), CurrentUserRef)
                Catch ex As Exception
                    DataAccess.ShowError(ex, "WS saveUser failed")
                    Return False
                End Try
            Else

                'NOTE!!!!!! Make sure when ever there is a new table we need to make sure that we take that table in order not for the table to be backed
                success = Me.FillUDataset(CType(ds, UserData), True)
            End If

            ' Changes are accepted only when success holds, so a False result here leaves
            ' them pending for another Save.
            If Not success Then Return False
            ' On the direct path FillUDataset has already replaced db by this point, so this
            ' accepts changes on the fresh set. In either case GetData then reloads db once more.
            db.AcceptChanges()
            Me.GetData()

            Return success

        End If
        Return success
    End Function
#End Region

    ''' <summary>
    ''' Reloads all sixteen tables into a new UserData over one OLE DB connection. When Save is True
    ''' it also audits CD, merges CD into the fresh copy and writes the result back table by table.
    ''' On success the new set replaces db; on failure db is untouched and False is returned.
    ''' </summary>
    Public Function FillUDataset(ByVal CD As UserData, ByVal Save As Boolean) As Boolean
        ' Records the current step so the Catch message can name where it failed. Each step sets
        ' it before it runs.
        Dim tableName As String = ""
        Dim sqlConnection1 As System.Data.IDbConnection = Nothing
        Dim NewDb As New UserData
        ' Constraint checks are off while the tables are filled one at a time, so no check runs
        ' against a half-loaded set.
        NewDb.EnforceConstraints = False
        tableName = "Upgrade Check"

        ' The upgrade check runs before every load and every save. If it fails, the method returns
        ' False before any connection is opened and db is unchanged.
        Dim U As UpGrades = UpGrades.GetInstance
        If Not U.DoUpgrade(Me.m_DBsetting) Then Return False

        Try

            Dim daUserTable As OleDbDataAdapter
            Dim daAdvisorTC As OleDbDataAdapter
            Dim daAdminTemplate As OleDbDataAdapter
            Dim daAdminTemplateItems As OleDbDataAdapter
            Dim daDocTemplates As OleDbDataAdapter
            Dim daSystemSetings As OleDbDataAdapter
            Dim daSetupValues As OleDbDataAdapter
            Dim daStatus As OleDbDataAdapter
            Dim daUserLogins As OleDbDataAdapter
            Dim daNews As OleDbDataAdapter
            Dim daRWL As OleDbDataAdapter
            Dim daReports As OleDbDataAdapter
            Dim daLists As OleDbDataAdapter
            Dim daValuationTypeProperties As OleDbDataAdapter
            Dim daStatusActions As OleDbDataAdapter
            Dim daFirms As OleDbDataAdapter


            Dim CmbUser As OleDbCommandBuilder
            Dim CmbAdvisorTC As OleDbCommandBuilder
            Dim CmbAdminTemplate As OleDbCommandBuilder
            Dim CmbAdminTemplateItems As OleDbCommandBuilder
            Dim cmbDocTemplate As OleDbCommandBuilder
            Dim CmbSystemSetings As OleDbCommandBuilder
            Dim CmbSetupValues As OleDbCommandBuilder
            Dim CmbStatus As OleDbCommandBuilder
            Dim cmbUserLogins As OleDbCommandBuilder
            Dim cmbNews As OleDbCommandBuilder
            Dim cmbRWL As OleDbCommandBuilder
            Dim cmbReports As OleDbCommandBuilder
            Dim cmbList As OleDbCommandBuilder
            Dim cmbValuationTypeProperties As OleDbCommandBuilder
            Dim cmbStatusActions As OleDbCommandBuilder
            Dim cmbFirms As OleDbCommandBuilder

            ' A single connection serves every adapter and is closed in Finally, whether the load
            ' succeeds or fails.
            sqlConnection1 = New OleDbConnection(Me.m_DBsetting.ConnectString)
            tableName = "Open Connection"
            sqlConnection1.Open()


            daUserTable = New OleDbDataAdapter
            daUserTable.SelectCommand = New OleDbCommand("select * from [users]", CType(sqlConnection1, OleDbConnection))

            tableName = "Open Users"
            ' Fill with a table name puts the query results into the typed table of that name
            ' inside NewDb.
            daUserTable.Fill(NewDb, "Users")


            daAdvisorTC = New OleDbDataAdapter
            daAdvisorTC.SelectCommand = New OleDbCommand("select * from [AdvisorTC]", CType(sqlConnection1, OleDbConnection))

            tableName = "Open AdvisorTC"
            daAdvisorTC.Fill(NewDb, "AdvisorTC")


            tableName = "Open DocTemplates"
            daDocTemplates = New OleDbDataAdapter
            daDocTemplates.SelectCommand = New OleDbCommand("select * from [DocTemplates]", CType(sqlConnection1, OleDbConnection))
            daDocTemplates.Fill(NewDb, "DocTemplates")


            tableName = "Open AdminTemplate"
            daAdminTemplate = New OleDbDataAdapter
            daAdminTemplate.SelectCommand = New OleDbCommand("select * from [AdminTemplate]", CType(sqlConnection1, OleDbConnection))
            daAdminTemplate.Fill(NewDb, "AdminTemplate")


            tableName = "Open AdminTemplateItems"
            daAdminTemplateItems = New OleDbDataAdapter
            daAdminTemplateItems.SelectCommand = New OleDbCommand("select * from [AdminTemplateItems]", CType(sqlConnection1, OleDbConnection))
            daAdminTemplateItems.Fill(NewDb, "AdminTemplateItems")


            tableName = "Open SystemSettings"
            daSystemSetings = New OleDbDataAdapter
            daSystemSetings.SelectCommand = New OleDbCommand("select * from [SystemSettings]", CType(sqlConnection1, OleDbConnection))
            daSystemSetings.Fill(NewDb, "SystemSettings")


            tableName = "Open SetupValues"
            daSetupValues = New OleDbDataAdapter
            daSetupValues.SelectCommand = New OleDbCommand("select * from [SetupValues]", CType(sqlConnection1, OleDbConnection))
            daSetupValues.Fill(NewDb, "SetupValues")

            tableName = "StatusFlag"
            daStatus = New OleDbDataAdapter
            daStatus.SelectCommand = New OleDbCommand("select * from [StatusFlag]", CType(sqlConnection1, OleDbConnection))
            daStatus.Fill(NewDb, "StatusFlag")

            tableName = "UserLogins"
            daUserLogins = New OleDbDataAdapter
            daUserLogins.SelectCommand = New OleDbCommand("select * from [UserLogins]", CType(sqlConnection1, OleDbConnection))
            daUserLogins.Fill(NewDb, "UserLogins")

            tableName = "News"
            daNews = New OleDbDataAdapter
            daNews.SelectCommand = New OleDbCommand("select * from [News]", CType(sqlConnection1, OleDbConnection))
            daNews.Fill(NewDb, "News")


            'Now fill the Regualar and ADHOC reports list
            'This is the  Reports we support to run

            tableName = "RWL"
            daRWL = New OleDbDataAdapter
            daRWL.SelectCommand = New OleDbCommand("select * from [RWL]", CType(sqlConnection1, OleDbConnection))
            daRWL.Fill(NewDb, "RWL")


            'This table will hold a list of generated reports a user would like to load throuh their life
            tableName = "Reports"
            daReports = New OleDbDataAdapter
            daReports.SelectCommand = New OleDbCommand("select * from [Reports]", CType(sqlConnection1, OleDbConnection))
            daReports.Fill(NewDb, "Reports")

            tableName = "Lists"
            daLists = New OleDbDataAdapter
            daLists.SelectCommand = New OleDbCommand("select * from [Lists]", CType(sqlConnection1, OleDbConnection))
            daLists.Fill(NewDb, "Lists")

            tableName = "ValuationTypeProperties"
            daValuationTypeProperties = New OleDbDataAdapter
            daValuationTypeProperties.SelectCommand = New OleDbCommand("select * from [ValuationTypeProperties]", CType(sqlConnection1, OleDbConnection))
            daValuationTypeProperties.Fill(NewDb, "ValuationTypeProperties")

            tableName = "StatusActions"
            daStatusActions = New OleDbDataAdapter
            daStatusActions.SelectCommand = New OleDbCommand("select * from [StatusActions]", CType(sqlConnection1, OleDbConnection))
            daStatusActions.Fill(NewDb, "StatusActions")


            tableName = "Firms"
            daFirms = New OleDbDataAdapter
            daFirms.SelectCommand = New OleDbCommand("select * from [Firms]", CType(sqlConnection1, OleDbConnection))
            daFirms.Fill(NewDb, "Firms")

            ' The command builders derive insert, update and delete commands from each adapter's
            ' select, which needs a primary key on each table. They are created only on the save
            ' path.
            If Save Then
                CmbUser = New OleDbCommandBuilder(daUserTable)
                CmbAdvisorTC = New OleDbCommandBuilder(daAdvisorTC)
                cmbDocTemplate = New OleDbCommandBuilder(daDocTemplates)
                CmbAdminTemplate = New OleDbCommandBuilder(daAdminTemplate)
                CmbAdminTemplateItems = New OleDbCommandBuilder(daAdminTemplateItems)
                CmbSystemSetings = New OleDbCommandBuilder(daSystemSetings)
                CmbSetupValues = New OleDbCommandBuilder(daSetupValues)
                CmbStatus = New OleDbCommandBuilder(daStatus)
                cmbUserLogins = New OleDbCommandBuilder(daUserLogins)
                cmbNews = New OleDbCommandBuilder(daNews)
                cmbRWL = New OleDbCommandBuilder(daRWL)
                cmbReports = New OleDbCommandBuilder(daReports)
                cmbList = New OleDbCommandBuilder(daLists)
                cmbValuationTypeProperties = New OleDbCommandBuilder(daValuationTypeProperties)
                cmbStatusActions = New OleDbCommandBuilder(daStatusActions)
                cmbFirms = New OleDbCommandBuilder(daFirms)


                ' These ten tables go through DataAccess.properUpdate with the freshly loaded
                ' NewDb and the incoming CD before the merge. AdvisorTC, DocTemplates, StatusFlag,
                ' UserLogins, News and ValuationTypeProperties are not passed to it here and are
                ' carried only by the merge below.
                tableName = "RWL"
                DataAccess.properUpdate(NewDb, CD, "RWL", Me.m_DBsetting)

                tableName = "Users"
                ' Audit rows are written from CD's row states before the Users update and the
                ' merge, while CD still holds both original and current versions. Those inserts go
                ' through DataAccess.RunSQL, separately from the adapter updates.
                AddSystemAuditLogs(CD)
                DataAccess.properUpdate(NewDb, CD, "Users", Me.m_DBsetting)

                tableName = "Reports"
                DataAccess.properUpdate(NewDb, CD, "Reports", Me.m_DBsetting)

                tableName = "Lists"
                DataAccess.properUpdate(NewDb, CD, "Lists", Me.m_DBsetting)


                tableName = "SystemSettings"
                DataAccess.properUpdate(NewDb, CD, "SystemSettings", Me.m_DBsetting)

                tableName = "AdminTemplate"
                DataAccess.properUpdate(NewDb, CD, "AdminTemplate", Me.m_DBsetting)

                tableName = "StatusActions"
                DataAccess.properUpdate(NewDb, CD, "StatusActions", Me.m_DBsetting)

                tableName = "Firms"
                DataAccess.properUpdate(NewDb, CD, "Firms", Me.m_DBsetting)

                tableName = "SetupValues"
                DataAccess.properUpdate(NewDb, CD, "SetupValues", Me.m_DBsetting)

                tableName = "AdminTemplateItems"
                DataAccess.properUpdate(NewDb, CD, "AdminTemplateItems", Me.m_DBsetting)


                ' Merge copies CD's rows and their row states into NewDb, matching by primary key.
                ' NewDb then carries the pending inserts, updates and deletes that the adapters
                ' below write.
                tableName = "DoMerge"
                'Do merge
                NewDb.Merge(CD)


                ' Users is written first. DocTemplates is written last, after its files have been
                ' copied into the shared Templates folder.
                If NewDb.HasChanges Then
                    tableName = "Users"
                    daUserTable.Update(NewDb, "Users")

                    tableName = "AdvisorTC"
                    daAdvisorTC.Update(NewDb, "AdvisorTC")

                    tableName = "AdminTemplate"
                    daAdminTemplate.Update(NewDb, "AdminTemplate")

                    tableName = "AdminTemplateItems"
                    daAdminTemplateItems.Update(NewDb, "AdminTemplateItems")

                    tableName = "SystemSettings"
                    daSystemSetings.Update(NewDb, "SystemSettings")

                    tableName = "SetupValues"
                    daSetupValues.Update(NewDb, "SetupValues")

                    tableName = "StatusFlag"
                    daStatus.Update(NewDb, "StatusFlag")

                    tableName = "UserLogins"
                    daUserLogins.Update(NewDb, "UserLogins")

                    tableName = "News"
                    daNews.Update(NewDb, "News")


                    tableName = "RWL"
                    daRWL.Update(NewDb, "RWL")

                    tableName = "Reports"
                    daReports.Update(NewDb, "Reports")


                    tableName = "Lists"
                    daLists.Update(NewDb, "Lists")

                    tableName = "ValuationTypeProperties"
                    daValuationTypeProperties.Update(NewDb, "ValuationTypeProperties")

                    tableName = "StatusActions"
                    daStatusActions.Update(NewDb, "StatusActions")

                    tableName = "Firms"
                    daFirms.Update(NewDb, "Firms")

                    'Now save all files
                    tableName = "Save Doc files"
                    Dim dt As DataTable
                    dt = NewDb.DocTemplates.GetChanges(DataRowState.Added + DataRowState.Modified)
                    ' Each added or modified template's file is copied from the temp folder into
                    ' DocumentsFilePath\Templates, and then the temp copy is deleted. A failure
                    ' for one file is shown and the loop carries on, so that row is still saved
                    ' below.
                    If Not dt Is Nothing Then

                        Dim dr As UserData.DocTemplatesRow
                        For Each dr In dt.Rows
                            Dim Templates As String = Me.m_DBsetting.DocumentsFilePath & "\Templates"
                            Try

                                ' Create a new subfolder under the current active folder.
                                If FileSystem.Dir(Templates, FileAttribute.Directory) = "" Then
                                    MkDir(Templates)
                                End If
                                Dim filename As String = Me.GetTempPath & dr.DocRef & "." & dr.Ext

                                FileSystem.FileCopy(filename, Templates & "\" & dr.DocRef & "." & dr.Ext)
                                'remove the local copy
                                FileSystem.Kill(Me.GetTempPath & dr.DocRef & "." & dr.Ext)

                            Catch ex As Exception
                                DataAccess.ShowError(ex, "Error saving " & Templates)
                            End Try
                        Next

                    End If

                    tableName = "DocTemplates"
                    ' DocTemplates is updated after the file loop, because the GetChanges call
                    ' above depends on those rows still being pending.
                    daDocTemplates.Update(NewDb, "DocTemplates")
                End If

            End If

        Catch ex As Exception
            ' On failure the full exception text is kept. When saving, CD is also written as XML
            ' into the temp folder under a tick-count name, so the unsaved changes remain on disk.
            Me.m_lastError = ex.ToString
            DataAccess.ShowError(ex, "Error in User FillDataset on table " & tableName)
            If Save Then CD.WriteXml(Me.m_DBsetting.TempFilePath & "system data save error " & Now.Ticks.ToString & ".xml")
            Return False
        Finally
            If Not sqlConnection1 Is Nothing Then
                sqlConnection1.Close()
            End If
        End Try

        ' Reached only on success. TrimDB is applied to the new set after it becomes db.
        db = NewDb
        DataAccess.TrimDB(db)
        Return True
    End Function

    ''' <summary>
    ''' Builds one INSERT into SystemAudit by joining strings, with values quoted through
    ''' DataAccess.dbS. When ItemChanged is Nothing, both the column and its value are left out, so
    ''' the column list and the value list stay aligned.
    ''' </summary>
    Private Sub InsertSystemAuditLog(ByVal BatchId As String, ByVal AmendingUserID As String, ByVal ItemChanged As String, ByVal Type As String, ByVal Field As String, ByVal OrigValue As String, ByVal Value As String, ByVal Recordstate As DataRowState)
        Dim lQuery As New System.Text.StringBuilder
        With lQuery
            .Append("INSERT INTO [SystemAudit]([Type],[BatchId],[CreatedDateTime],[Amending_User],")
            If Not (ItemChanged Is Nothing) Then .Append("[ItemChanged],")
            .Append("[Field],[OriginalValue],[NewValue],[RecordState]) VALUES(")
            .Append(DataAccess.dbS(Type)) : .Append(",")
            .Append(DataAccess.dbS(BatchId)) : .Append(",")
            .Append(DataAccess.dbDf(Now, False)) : .Append(",")
            .Append(DataAccess.dbS(AmendingUserID)) : .Append(",")
            If Not (ItemChanged Is Nothing) Then
                .Append(DataAccess.dbS(ItemChanged))
                .Append(",")
            End If
            .Append(DataAccess.dbS(Field)) : .Append(",")
            ' Both values pass through Chop after they are quoted, so a long value is cut inside
            ' its quotes and still ends with a closing quote.
            .Append(Chop(DataAccess.dbS(OrigValue))) : .Append(",")
            .Append(Chop(DataAccess.dbS(Value))) : .Append(",'")
            ' The row state name, such as Added, Modified or Deleted, is written as text inside
            ' single quotes.
            .Append(Recordstate.ToString)
            .Append("')")
        End With
        DataAccess.RunSQL(lQuery.ToString, Me.m_DBsetting)
    End Sub

    ''' <summary>
    ''' Shortens a quoted value to fit the audit column. Under 128 characters it is returned as is.
    ''' Otherwise the first 125 characters are kept, less one where the cut would split a doubled
    ''' quote, and a closing quote is added: a 200-character
    ''' quoted value becomes 126 characters.
    ''' </summary>
    Private Function Chop(ByVal value As String) As String
        If value.Length < 128 Then Return value
        Dim cut As String = value.Substring(0, 125)
        Dim quotes As Integer = 0
        ' Counts the quotes at the end of the cut, stopping before index 0 so the opening quote is
        ' never counted. An odd count means the cut split a doubled quote. For example, a cut
        ' ending ab' loses that quote and becomes ab plus the closing quote.
        While quotes < cut.Length - 1 AndAlso cut(cut.Length - 1 - quotes) = "'"c
            quotes += 1
        End While
        If quotes Mod 2 = 1 Then cut = cut.Substring(0, cut.Length - 1)
        Return cut + "'"
    End Function

    ''' <summary>
    ''' One GUID ties together every audit row from this save. Ten tables are walked and rows in the
    ''' Unchanged state are skipped, so only added, modified and deleted rows are logged; rows in
    ''' the other tables are not audited.
    ''' </summary>
    Private Sub AddSystemAuditLogs(ByRef Current As UserData)
        Dim BatchId As String = System.Guid.NewGuid().ToString()
        Dim user As UserData.UsersRow
        For Each user In Current.Users
            If user.RowState <> DataRowState.Unchanged Then Me.AddSystemAuditLog(BatchId, user)
        Next

        Dim systemSetting As UserData.SystemSettingsRow
        For Each systemSetting In Current.SystemSettings
            If systemSetting.RowState <> DataRowState.Unchanged Then Me.AddSystemAuditLog(BatchId, systemSetting)
        Next

        Dim setupValue As UserData.SetupValuesRow
        For Each setupValue In Current.SetupValues
            If setupValue.RowState <> DataRowState.Unchanged Then Me.AddSystemAuditLog(BatchId, setupValue)
        Next

        Dim adminTemplate As UserData.AdminTemplateRow
        For Each adminTemplate In Current.AdminTemplate
            If adminTemplate.RowState <> DataRowState.Unchanged Then Me.AddSystemAuditLog(BatchId, adminTemplate)
        Next

        Dim adminTemplateItems As UserData.AdminTemplateItemsRow
        For Each adminTemplateItems In Current.AdminTemplateItems
            If adminTemplateItems.RowState <> DataRowState.Unchanged Then Me.AddSystemAuditLog(BatchId, adminTemplateItems)
        Next

        Dim docTemplates As UserData.DocTemplatesRow
        For Each docTemplates In Current.DocTemplates
            If docTemplates.RowState <> DataRowState.Unchanged Then Me.AddSystemAuditLog(BatchId, docTemplates)
        Next

        Dim userLogins As UserData.UserLoginsRow
        For Each userLogins In Current.UserLogins
            If userLogins.RowState <> DataRowState.Unchanged Then Me.AddSystemAuditLog(BatchId, userLogins)
        Next

        Dim advisorTC As UserData.AdvisorTCRow
        For Each advisorTC In Current.AdvisorTC
            If advisorTC.RowState <> DataRowState.Unchanged Then Me.AddSystemAuditLog(BatchId, advisorTC)
        Next

        Dim news As UserData.NewsRow
        For Each news In Current.News
            If news.RowState <> DataRowState.Unchanged Then Me.AddSystemAuditLog(BatchId, news)
        Next
        Dim statusActions As UserData.StatusActionsRow
        For Each statusActions In Current.StatusActions
            If statusActions.RowState <> DataRowState.Unchanged Then Me.AddSystemAuditLog(BatchId, statusActions)
        Next
    End Sub

    ''' <summary>
    ''' Each typed overload only chooses the column whose value names the record in the log, and the
    ''' Type label. SystemSettings passes Nothing, so its audit rows have no ItemChanged value.
    ''' </summary>
    Private Sub AddSystemAuditLog(ByVal batchId As String, ByVal user As UserData.UsersRow)
        Me.AddSystemAuditLog(batchId, user, "User_Name", "User")
    End Sub

    Private Sub AddSystemAuditLog(ByVal batchId As String, ByVal systemSetting As UserData.SystemSettingsRow)
        Me.AddSystemAuditLog(batchId, systemSetting, Nothing, "Setup")
    End Sub

    Private Sub AddSystemAuditLog(ByVal batchId As String, ByVal setupValue As UserData.SetupValuesRow)
        Me.AddSystemAuditLog(batchId, setupValue, "FieldName", "Setup")
    End Sub

    Private Sub AddSystemAuditLog(ByVal batchId As String, ByVal adminTemplate As UserData.AdminTemplateRow)
        Me.AddSystemAuditLog(batchId, adminTemplate, "Name", "Worklist")
    End Sub

    Private Sub AddSystemAuditLog(ByVal batchId As String, ByVal adminTemplateItems As UserData.AdminTemplateItemsRow)
        Me.AddSystemAuditLog(batchId, adminTemplateItems, "Description", "Worklist")
    End Sub

    Private Sub AddSystemAuditLog(ByVal batchId As String, ByVal docTemplates As UserData.DocTemplatesRow)
        Me.AddSystemAuditLog(batchId, docTemplates, "Description", "Letter Templates")
    End Sub

    Private Sub AddSystemAuditLog(ByVal batchId As String, ByVal userLogins As UserData.UserLoginsRow)
        Me.AddSystemAuditLog(batchId, userLogins, "AccountName", "User Logins")
    End Sub

    Private Sub AddSystemAuditLog(ByVal batchId As String, ByVal advisorTC As UserData.AdvisorTCRow)
        Me.AddSystemAuditLog(batchId, advisorTC, "Event_Type", "Training & Competence")
    End Sub

    Private Sub AddSystemAuditLog(ByVal batchId As String, ByVal news As UserData.NewsRow)
        Me.AddSystemAuditLog(batchId, news, "NewsTitle", "News")
    End Sub
    Private Sub AddSystemAuditLog(ByVal batchId As String, ByVal statusActions As UserData.StatusActionsRow)
        Me.AddSystemAuditLog(batchId, statusActions, "Description", "Status Actions")
    End Sub

    ''' <summary>
    ''' Writes one audit row for each column that changed. The four stamp columns are skipped
    ''' because Save sets them on every changed row, and they would otherwise be logged on every
    ''' save.
    ''' </summary>
    Private Sub AddSystemAuditLog(ByVal batchId As String, ByVal dataRow As DataRow, ByVal columnName As String, ByVal type As String)

        Dim col As DataColumn

        For Each col In dataRow.Table.Columns

            If String.Compare(col.ColumnName, "Last_Modified_Date", True) <> 0 _
                AndAlso String.Compare(col.ColumnName, "Last_Modified_By", True) <> 0 _
                AndAlso String.Compare(col.ColumnName, "Created_Date", True) <> 0 _
                AndAlso String.Compare(col.ColumnName, "Created_By", True) <> 0 Then

                Dim recordName As String = Nothing
                Select Case dataRow.RowState

                    Case DataRowState.Added
                        ' For added rows, each column is logged with "Row Added" as its original
                        ' value. A column whose dbS form is just two quotes is skipped.
                        If DataAccess.dbS(dataRow(col.Ordinal)).Equals("''") Then Continue For
                        If Not columnName Is Nothing Then recordName = dataRow(columnName).ToString()
                        Me.InsertSystemAuditLog(batchId, SystemAuditLogLastUpdatedBy(m_UserRef), recordName, type, col.ColumnName, "Row Added", DataAccess.dbnonull(dataRow(col.Ordinal)), dataRow.RowState)

                    Case DataRowState.Deleted
                        ' A deleted row only exposes its Original version, so both the value and
                        ' the record name are read from that version.
                        If DataAccess.dbS(dataRow(col.Ordinal, DataRowVersion.Original)).Equals("''") Then Continue For
                        If Not columnName Is Nothing Then recordName = DataAccess.dbnonull(dataRow(columnName, DataRowVersion.Original))
                        Me.InsertSystemAuditLog(batchId, SystemAuditLogLastUpdatedBy(m_UserRef), recordName, type, col.ColumnName, DataAccess.dbnonull(dataRow(col.Ordinal, DataRowVersion.Original)), "Row Deleted", dataRow.RowState)

                    Case DataRowState.Modified
                        ' A modified column is logged when its original and current quoted forms
                        ' differ after trimming, but not when an empty original became a value
                        ' made only of spaces. So a change from empty to three spaces is skipped,
                        ' and a change from Smith to Jones is logged.
                        If DataAccess.dbS(dataRow(col.Ordinal, DataRowVersion.Original)).Trim <> DataAccess.dbS(dataRow(col.Ordinal)).Trim _
                            AndAlso Not (DataAccess.dbS(dataRow(col.Ordinal, DataRowVersion.Original)).Trim.Equals("''") And DataAccess.dbS(dataRow(col.Ordinal)).Replace(" ", "").Equals("''")) Then
                            If Not columnName Is Nothing Then recordName = dataRow(columnName).ToString()
                            Me.InsertSystemAuditLog(batchId, SystemAuditLogLastUpdatedBy(m_UserRef), recordName, type, col.ColumnName, DataAccess.dbnonull(dataRow(col.Ordinal, DataRowVersion.Original)), DataAccess.dbnonull(dataRow(col.Ordinal)), dataRow.RowState)
                        End If

                End Select

            End If

        Next
    End Sub

    ''' <summary>
    ''' Turns a user reference into that user's User_Name for the Amending_User column. An empty
    ''' reference, or one not found in db, gives an empty string.
    ''' </summary>
    Private Function SystemAuditLogLastUpdatedBy(ByVal ref As String) As String
        If String.IsNullOrEmpty(ref) Then Return String.Empty
        If Not ref Is Nothing OrElse ref <> "" Then
            If Me.GetUser(ref) Is Nothing Then
                Return String.Empty
            Else
                Dim str As String = Me.GetUser(ref).User_Name
                If Not str Is Nothing OrElse ref <> "" Then
                    Return str
                End If
            End If
        End If
        Return Me.GetUser(m_UserRef).User_Name
    End Function

    ''' <summary>
    ''' Calls the web service whatever Method is set. On success the installed version text comes
    ''' back in the result's LastError field.
    ''' </summary>
    Public Function GetExcelVersion() As String

        Dim success As SaveResult
        Dim ws As crmWS = DataAccess.GetWS(Me.m_DBsetting)

        success = ws.IsExcelInstalled(Publics.LoginToken.GetToken())

        If success.Success Then
            Return "Installed Version " & success.LastError
        End If

        Return "Not Installed on server"

    End Function

    ''' <summary>
    ''' Builds a DataTable.Select filter from the current user's viewing limits and the role flags,
    ''' joining the parts with AND, and returns the matching Users rows sorted by User_Name. With no
    ''' limits and no flags the filter is empty and every user is returned.
    ''' </summary>
    Public Function GetUsers(ByVal Advisor As Boolean, ByVal NoAdvisor As Boolean, ByVal ComplianceOfficer As Boolean, Optional ByVal enabledOnly As Boolean = False, Optional ByVal alwaysShowAllUsersForBranch As Boolean = False) As UserData.UsersRow()
        Dim selectString As String = String.Empty

        If Not Microsoft.VisualBasic.IsNothing(m_UserRef) Then

            ' A user limited to branch work sees only their own branch. If they are also limited
            ' to their own work, the list narrows further to themselves plus users whose
            ' Viewable_by_list contains their reference, unless alwaysShowAllUsersForBranch keeps
            ' the whole branch.
            If GetUser(m_UserRef).View_BranchWorkOnly Then
                selectString = "[Branch] like " & DataAccess.dbS(GetUser(m_UserRef).Branch)

                If GetUser(m_UserRef).View_OwnWorkOnly Then
                    If alwaysShowAllUsersForBranch = True Then
                        selectString = "[Branch] like " & DataAccess.dbS(GetUser(m_UserRef).Branch)
                    Else
                        Dim users As String = DataAccess.dbS(CurrentUserRef)

                        For Each user As UserData.UsersRow In db.Users.Rows
                            ' For user A, when users B and C list A, the filter part becomes
                            ' [UserRef] IN ('A','B','C'), added after the branch part.
                            If user.Viewable_by_list.Contains(CurrentUserRef) Then
                                users = users & "," & DataAccess.dbS(user.UserRef)
                            End If
                        Next

                        If selectString <> "" Then selectString = selectString & " AND "
                        selectString = selectString & "[UserRef] IN (" & users & ") "
                    End If
                End If
            End If

            ' A ShowAllUsersForBranch setup value equal to the user's branch removes all viewing
            ' limits. The role and enabled flags below still apply.
            If GetValue("ShowAllUsersForBranch", "") = GetUser(m_UserRef).Branch Then
                selectString = ""
            End If
        End If

        ' If both Advisor and NoAdvisor are set, the filter asks for [advisor] <> 0 AND [advisor]
        ' = 0, which matches no row.
        If Advisor Then
            If selectString <> "" Then selectString = selectString & " AND "
            selectString = selectString & "[advisor] <> 0"
        End If
        If NoAdvisor Then
            If selectString <> "" Then selectString = selectString & " AND "
            selectString = selectString & "[advisor] = 0"
        End If
        If ComplianceOfficer Then
            If selectString <> "" Then selectString = selectString & " AND "
            selectString = selectString & "[View_Complance] <> 0"
        End If

        If enabledOnly Then
            If selectString <> "" Then selectString = selectString & " AND "
            selectString = selectString & "[Disable_Login] = 0"
        End If

        Dim rows As DataRow() = db.Users.Select(selectString, "User_Name")
        Return CType(rows, UserData.UsersRow())

    End Function

    ''' <summary>
    ''' Appends to the combo without clearing it, adding user names or full names, and selects the
    ''' entry whose UserRef equals selectRef after trimming. If that user was filtered out, it is
    ''' looked up directly and appended at the end so the current selection still shows.
    ''' </summary>
    Public Sub FillCombo(ByRef control As ComboBox, Optional ByVal Advisor As Boolean = False, Optional ByVal selectRef As String = "", Optional ByVal NoAdvisor As Boolean = False, Optional ByVal ComplianceOfficer As Boolean = False, Optional ByVal displayFullName As Boolean = False, Optional ByVal enabledOnly As Boolean = False, Optional ByVal alwaysShowAllUsersForBranch As Boolean = False)
        If db Is Nothing Then Exit Sub

        Try
            ' When AllUsersAreAdvisors is set on the first SystemSettings row, the advisor filter
            ' is dropped. An empty or unreadable settings table shows a message, and the filter
            ' stays as passed.
            If CBool(db.SystemSettings.Rows(0)("AllUsersAreAdvisors")) Then
                Advisor = False
            End If
        Catch ex As Exception
            DataAccess.MsgBox("Error loading System Settings table", MsgBoxStyle.Information, "The Key")
        End Try

        Dim rows As DataRow() = Me.GetUsers(Advisor, NoAdvisor, ComplianceOfficer, enabledOnly, alwaysShowAllUsersForBranch)

        Dim urow As UserData.UsersRow

        Dim itemFound As Boolean 'If the user is off the combo box to make display the user.
        For Each urow In rows
            ' The full name is Firstname and Surname joined by one space. With no surname the
            ' trailing space is removed, so a first name of Ann alone gives "Ann", not "Ann ".
            If displayFullName Then
                Dim fullName As New System.Text.StringBuilder
                If Not urow.IsFirstnameNull AndAlso urow.Firstname.Length > 0 Then
                    fullName.Append(urow.Firstname).Append(" ")
                End If
                If Not urow.IsSurnameNull Then
                    fullName.Append(urow.Surname)
                ElseIf fullName.Length > 0 Then
                    fullName.Remove(fullName.Length - 1, 1)
                End If
                control.Items.Add(fullName.ToString)
                If urow.UserRef.Trim = selectRef.Trim Then
                    ' FindString is a case-insensitive prefix search that returns the first
                    ' matching item in the list.
                    control.SelectedIndex = control.FindString(fullName.ToString)
                    itemFound = True
                End If
            Else
                control.Items.Add(urow.User_Name)
                If urow.UserRef.Trim = selectRef.Trim Then
                    control.SelectedIndex = control.FindString(urow.User_Name)
                    itemFound = True
                End If
            End If
        Next

        ' Runs only for a non-blank selectRef that did not appear among the filtered rows. A
        ' reference that is missing from db adds nothing.
        If selectRef.Trim.Length > 0 And Not itemFound Then
            Dim u As UserData.UsersRow = db.Users.FindByUserRef(selectRef)
            If Not u Is Nothing Then
                If displayFullName Then
                    Dim fullName As New System.Text.StringBuilder
                    If Not u.IsFirstnameNull AndAlso u.Firstname.Length > 0 Then
                        fullName.Append(u.Firstname).Append(" ")
                    End If
                    If Not u.IsSurnameNull Then
                        fullName.Append(u.Surname)
                    ElseIf fullName.Length > 0 Then
                        fullName.Remove(fullName.Length - 1, 1)
                    End If
                    control.Items.Add(fullName.ToString)
                    control.SelectedIndex = control.FindString(fullName.ToString)

                Else
                    control.Items.Add(u.User_Name)
                    control.SelectedIndex = control.FindString(u.User_Name)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Case-sensitive exact match on User_Name. Returns the first matching UserRef, or an empty
    ''' string when name is empty or no user matches.
    ''' </summary>
    Public Function FindUserByName(ByVal name As String) As String
        If name = String.Empty Then
            Return String.Empty
        End If
        For Each row As UserData.UsersRow In db.Users.Rows
            If row.User_Name = name Then
                Return row.UserRef
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Works like the one-argument form, but String.Compare lets the caller ignore case.
    ''' </summary>
    Public Function FindUserByName(ByVal name As String, ByVal ignoreCase As Boolean) As String
        If name = String.Empty Then
            Return String.Empty
        End If
        For Each row As UserData.UsersRow In db.Users.Rows
            If String.Compare(row.User_Name, name, ignoreCase) = 0 Then
                Return row.UserRef
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Builds each user's full name the same way FillCombo does and compares it ignoring case, so a
    ''' name chosen from a full-name combo maps back to its UserRef. Returns an empty string when
    ''' none match.
    ''' </summary>
    Public Function FindUserByFullName(ByVal fullName As String) As String
        For Each user As UserData.UsersRow In db.Users.Rows
            Dim name As New System.Text.StringBuilder
            If Not user.IsFirstnameNull AndAlso user.Firstname.Length > 0 Then
                name.Append(user.Firstname).Append(" ")
            End If
            If Not user.IsSurnameNull Then
                name.Append(user.Surname)
            ElseIf name.Length > 0 Then
                name.Remove(name.Length - 1, 1)
            End If
            If String.Compare(name.ToString, fullName, True) = 0 Then
                Return user.UserRef
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Runs the given SQL against the database named by m_DBsetting, not against db.
    ''' </summary>
    Public Function Search(ByVal SQL As String) As DataSet
        Dim dbs As DataSet

        dbs = DataAccess.GetDataSet(SQL, Me.m_DBsetting, "")
        DataAccess.TrimDB(dbs)
        Return dbs
    End Function


    ''' <summary>
    ''' The statement has no WHERE clause, so LastSync is set on every row of dbinfo.
    ''' </summary>
    Public Sub SetSyncDate(ByVal newdate As Date)
        DataAccess.RunSQL("Update dbinfo Set LastSync = " & DataAccess.dbDf(newdate, False), Me.m_DBsetting)
    End Sub



    ''' <summary>
    ''' Passes this user's AdvisorTC rows, newest Event_Date first, to DataAccess.ConvertToDataset
    ''' along with a schema-only clone of the table.
    ''' </summary>
    Public Function GetAdvisorTC(ByVal UserRef As String) As DataSet
        Return DataAccess.ConvertToDataset(db.AdvisorTC.Select("[UserRef] = " & DataAccess.dbS(UserRef), "Event_Date desc"), db.AdvisorTC.Clone())
    End Function

    Public Function GetAdvisorLogins(ByVal UserRef As String) As DataSet
        Return DataAccess.ConvertToDataset(db.UserLogins.Select("[UserRef] = " & DataAccess.dbS(UserRef), "AccountName"), db.UserLogins.Clone())
    End Function
    ''' <summary>
    ''' Builds one Select filter from the Advert flag, an optional IDD or CIDD description prefix,
    ''' and, for a non-empty UserRef, the branch, per-user restriction and network-control limits.
    ''' The result gains a Last_Modified_By_Name column filled from a fresh read of the Users table.
    ''' </summary>
    Public Function GetTemplates(ByVal Adverts As Boolean, ByVal IDDonly As Boolean, ByVal UserRef As String, Optional ByVal EditMode As Boolean = False) As DataSet
        Dim tc As String
        Dim main As New DataSet
        If Adverts Then
            tc = "[Advert] <> 0"
        Else
            tc = "[Advert] = 0"
        End If

        If IDDonly Then
            tc &= " AND (Description like 'IDD%' OR Description like 'CIDD%')"
        End If

        If UserRef.Length > 0 Then
            ' UserRef must exist in db; otherwise user is Nothing and the next line throws.
            Dim user As UserData.UsersRow = Me.GetUser(UserRef)
            Dim canEditNetworkControlTemplates As Boolean
            If Not user.IscanEditNetworkControlTemplatesNull() Then
                canEditNetworkControlTemplates = user.canEditNetworkControlTemplates
            End If
            tc &= " and (Branch like " & DataAccess.dbS(Me.GetUser(UserRef).Branch) & " or Branch is null)"

            Dim usersRefsString As String = DataAccess.dbS(UserRef)

            ' If user logged in is Admin then add in all networkControlAdvisousrs templates which are next person in hierarchy
            ' Loads list of Network Control Advisors(Advisor account needs also Administration Store maintenance permission, can have only one permissions preset).
            If Not Me.GetUser(UserRef).Advisor Then
                ' For a non-advisor, templates restricted to any user whose AdministratorRef is
                ' this user are also included. The IN list then reads like ('U1','U5','U7').
                Dim networkControlAdvisousrs() As UserData.UsersRow = db.Users.Select("AdministratorRef = " & DataAccess.dbS(UserRef))

                For Each networkControlAdvisou As UserData.UsersRow In networkControlAdvisousrs
                    usersRefsString &= "," & DataAccess.dbS(networkControlAdvisou.UserRef)
                Next
            End If

            tc &= " and (RestrictToUserRef IN (" & usersRefsString & ") or RestrictToUserRef is null)"
            ' Network-control templates are hidden only in edit mode, and only from users without
            ' canEditNetworkControlTemplates. A null flag counts as False.
            If Not canEditNetworkControlTemplates And EditMode Then
                tc &= " and (Network_Control = 0 or Network_Control is null)"
            End If
        End If

        main = DataAccess.ConvertToDataset(db.DocTemplates.Select(tc, "Description"), db.DocTemplates.Clone())


        'Add the last_modified_by_name, as this is used in checkout
        Dim c As System.Data.DataColumn = New DataColumn("Last_Modified_By_Name")
        c.DataType = System.Type.GetType("System.String")
        main.Tables(0).Columns.Add(c)

        ' The names are read from the database through DataAccess._DBsettings rather than from db,
        ' so unsaved edits to users do not show here.
        Dim dsUsers As DataSet = DataAccess.GetDataSet("Select * From Users", DataAccess._DBsettings)
        Dim drTmpUser() As DataRow = New DataRow() {}
        For Each row As DataRow In main.Tables(0).Rows
            'Cache the Users row
            If drTmpUser.Length = 0 OrElse String.Compare(CStr(drTmpUser(0)("UserRef")), DataAccess.dbnonull(row("Last_Modified_By")), True) <> 0 Then
                drTmpUser = dsUsers.Tables(0).Select("UserRef = '" & DataAccess.dbnonull(row("Last_Modified_By")) & "'")
            End If

            'Update the Last_Modified_By_Name column
            If drTmpUser.Length > 0 Then
                row(c) = drTmpUser(0)("User_Name")
            End If
        Next

        Return main
    End Function

    ''' <summary>
    ''' Adds non-advert templates for the current user's branch or for no branch, sorted by
    ''' Description. A template with a RestrictToUserRef is shown only to that user.
    ''' </summary>
    Public Sub FillTemplateCombo(ByRef control As ComboBox, ByVal selectRef As String)
        Dim rows As DataRow() = db.DocTemplates.Select("[advert] = 0 and (Branch like " & DataAccess.dbS(Me.GetUser(m_UserRef).Branch) & " or Branch is null)", "Description")

        Dim grow As UserData.DocTemplatesRow

        For Each grow In rows
            If grow.RestrictToUserRef <> "" Then
                If grow.RestrictToUserRef = CurrentUserRef Then
                    control.Items.Add(grow.Description)
                    If grow.DocRef = selectRef Then
                        control.SelectedIndex = control.FindString(grow.Description)
                    End If
                End If
            Else
                control.Items.Add(grow.Description)
                If grow.DocRef = selectRef Then
                    control.SelectedIndex = control.FindString(grow.Description)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Creates a template row from a file. The upper-cased extension picks the Type: 100 for Word,
    ''' 101 for PDF, 103 for Excel and 102 for anything else. The file is copied into the temp
    ''' folder as DocRef.EXT and the row is added to db; nothing reaches the store until Save.
    ''' </summary>
    Public Function ImportDoc(ByVal filename As String, ByVal description As String, ByVal advert As Boolean) As Boolean

        Dim tRow As UserData.DocTemplatesRow = db.DocTemplates.NewDocTemplatesRow
        ' Takes the text after the last dot, so Letter.v2.docx gives DOCX. A name with no dot
        ' gives the whole name, because LastIndexOf returns -1 and the substring then starts at 0.
        Dim typ As String = filename.Substring(filename.LastIndexOf(".") + 1).ToUpper

        Select Case typ
            Case "DOC", "RTF", "DOCX"
                tRow.Type = 100
                tRow.Type_Description = "Word file"
            Case "PDF"
                tRow.Type = 101
                tRow.Type_Description = "PDF file"
            Case "XLS", "XLSX"
                tRow.Type = 103
                tRow.Type_Description = "Excel file"
            Case Else
                tRow.Type = 102
                tRow.Type_Description = typ & " file"
        End Select

        tRow.DocRef = DataAccess.uniqueKey
        ' UID is set equal to DocRef, so the blank-uid check in Save leaves it as it is.
        tRow.UID = tRow.DocRef
        tRow.Advert = advert
        tRow.Compliance = False

        If Not Microsoft.VisualBasic.IsNothing(m_UserRef) Then
            ' Users limited to branch work get their branch stamped on the template, so the branch
            ' filters in this class hide it from other branches.
            If GetUser(m_UserRef).View_BranchWorkOnly Then
                tRow.Branch = GetUser(m_UserRef).Branch
            End If
        End If


        'copy the file to the Temp directory
        Try
            ' If the copy fails, the method returns before the row is added, so db never names a
            ' template whose file is not in the temp folder.
            FileSystem.FileCopy(filename, Me.GetTempPath & tRow.DocRef & "." & typ)

        Catch ex As Exception
            DataAccess.ShowError(ex, "Error in ImportDoc FileCopy")
            Return False
        End Try

        tRow.Created_Date = Now
        tRow.Description = description
        tRow.Ext = typ
        'add the db row
        db.DocTemplates.AddDocTemplatesRow(tRow)
        Return True
    End Function

    ''' <summary>
    ''' Makes sure the template file is in the temp folder and returns True at once if it is already
    ''' there. On the web path it downloads and decompresses the file; on the direct path it copies
    ''' it from DocumentsFilePath\Templates. Failures return False with the reason in m_lastError.
    ''' </summary>
    Public Function getDoc(ByVal docRow As UserData.DocTemplatesRow) As Boolean
        'If file is in cache, skip this step
        If FileSystem.Dir(Me.GetTempPath & docRow.DocRef & "." & docRow.Ext) <> "" Then
            Return True
        End If

        If Me.m_DBsetting.Method = "WS" Then
            Dim crmDB As crmWS = DataAccess.GetWS(Me.m_DBsetting)
            Dim data As Byte()

            While True
                Try
                    ' Automatic HTTP decompression is turned off, and the bytes are decompressed
                    ' below with Compress, matching how Save uploads them.
                    crmDB.EnableDecompression = False
                    data = crmDB.GetFile2(Publics.LoginToken.GetToken, "Templates", docRow.DocRef & "." & docRow.Ext)
                    If data Is Nothing Then Throw New Exception("file not returned")
                Catch ex As Exception
                    m_lastError = ex.ToString
                    ' After a connection error the download loops only if the user picks Retry.
                    ' After a token error it loops once the renewal succeeds. Any other error, or
                    ' a refused retry or failed renewal, is shown and the method returns False.
                    If DataAccess.isConnectionError(ex.Message) Then
                        If DataAccess.MsgBox("Unable to connect to the remote server, Please check you are connected to the internet.", MsgBoxStyle.RetryCancel, "Load document Failed") = MsgBoxResult.Retry Then
                            Continue While
                        End If
                    ElseIf DataAccess.isTokenError(ex.Message) Then
                        If Publics.LoginToken.ReNewExpiredToken() Then
                            Continue While
                        End If
                    End If
                    DataAccess.ShowError(ex, "Error downloading Template document from web server")
                    Return False
                End Try
                ' Reached only when GetFile2 returned data. Every failure either loops back or
                ' returns, so data is always set below.
                Exit While
            End While
            ' An empty array counts as a failure, and nothing is written to the temp folder.
            If (data.Length > 0) Then
                Dim compression As New Compress
                data = compression.DeCompress(data)
                compression = Nothing
                Return DataAccess.SaveFile(Me.GetTempPath & docRow.DocRef & "." & docRow.Ext, data)
            Else
                m_lastError = "Template file zero length"
                Return False
            End If
        Else
            Dim Templates As String = Me.m_DBsetting.DocumentsFilePath & "\Templates"
            Try
                ' The direct path reads from the shared folder that FillUDataset copies files into
                ' on save.
                If FileSystem.Dir(Templates & "\" & docRow.DocRef & "." & docRow.Ext) = "" Then
                    m_lastError = "Template file missing"
                    Return False
                End If
                FileSystem.FileCopy(Templates & "\" & docRow.DocRef & "." & docRow.Ext, Me.GetTempPath & docRow.DocRef & "." & docRow.Ext)
                Return True
            Catch ex As Exception
                m_lastError = ex.ToString
                Return False
            End Try
        End If
    End Function

    ''' <summary>
    ''' Late-bound, so control only needs an Items.Add method. A user limited to branch or own work
    ''' sees only their own branch; everyone else gets each distinct branch from Users in sorted
    ''' order.
    ''' </summary>
    Public Sub FillBranchCombo(ByVal control As Object)
        If Not Microsoft.VisualBasic.IsNothing(m_UserRef) AndAlso (GetUser(m_UserRef).View_BranchWorkOnly Or GetUser(m_UserRef).View_OwnWorkOnly) Then
            control.Items.Add(GetUser(m_UserRef).Branch)
            Exit Sub
        End If
        Dim row As UserData.UsersRow
        ' A starting value that no branch is expected to equal, so the first row is always added.
        ' Duplicates are skipped because the rows arrive sorted by branch.
        Dim last As String = "<><><><><><>" 'a non_existant value
        For Each row In db.Tables("Users").Select("", "branch")
            If last <> row.Branch Then
                control.Items.Add(row.Branch)
                last = row.Branch
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reads distinct non-null regions from the database rather than from db, and adds each one
    ''' whose exact text is not already in the combo. Any failure is thrown again as a new exception
    ''' that carries ErrMsg and the original message.
    ''' </summary>
    Public Sub FillRegionCombo(ByRef cboRegion As ComboBox)
        Dim SQL As String = "Select DISTINCT Region as UserRegion From Users where Region Is Not Null Order By Region"
        Dim ErrMsg As String = ""

        Try
            Using dsTemp As DataSet = DataAccess.GetDataSet(SQL, Me.m_DBsetting, ErrMsg)
                If dsTemp.Tables.Count > 0 Then
                    For Each dr As DataRow In dsTemp.Tables(0).Rows
                        If cboRegion.FindStringExact(dr("UserRegion").ToString) = -1 Then
                            cboRegion.Items.Add(dr("UserRegion").ToString)
                        End If
                    Next
                End If
            End Using

        Catch ex As Exception
            Throw New Exception("Error while loading regions." & vbNewLine & ErrMsg & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Adds every OptionText value from StatusFlag in table order, without filtering or removing
    ''' duplicates.
    ''' </summary>
    Public Sub FillStatusFlagCombo(ByVal control As Object)
        Dim row As DataRow
        For Each row In db.Tables("StatusFlag").Rows
            control.Items.Add(row("OptionText"))
        Next
    End Sub

    ''' <summary>
    ''' Searches the same branch-filtered, non-advert templates that FillTemplateCombo uses and
    ''' compares Description exactly. The RestrictToUserRef check is not applied here.
    ''' </summary>
    Public Function FindDocByDescription(ByVal Description As String) As UserData.DocTemplatesRow
        Dim row As UserData.DocTemplatesRow = Nothing
        Dim rows As DataRow() = db.DocTemplates.Select("[advert] = 0 and (Branch like " & DataAccess.dbS(Me.GetUser(m_UserRef).Branch) & " or Branch is null)", "Description")

        For Each row In rows
            If row.Description = Description Then
                Return row
            End If
        Next

        Return Nothing
    End Function


    Public Function FindDocByDocRef(ByVal docRef As String) As UserData.DocTemplatesRow
        Return db.DocTemplates.FindByDocRef(docRef)
    End Function

    ''' <summary>
    ''' Exact, case-sensitive match on OptionText. Returns the first match, or Nothing.
    ''' </summary>
    Public Function FindCustomStatusByDescription(ByVal Description As String) As UserData.StatusFlagRow
        Dim row As UserData.StatusFlagRow = Nothing
        For Each row In db.StatusFlag.Rows
            If row.OptionText = Description Then
                Return row
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' An empty productType gives an empty filter, so every RWL row is returned, sorted by
    ''' ProductType and then SEQ.
    ''' </summary>
    Public Function GetRWLdataset(ByVal productType As String) As DataSet
        Dim where As String = ""

        If productType <> "" Then
            where = "productType = " & DataAccess.dbS(productType)
        End If

        Return DataAccess.ConvertToDataset(db.Tables("RWL").Select(where, "ProductType,SEQ"), db.Tables("RWL").Clone())
    End Function

    ''' <summary>
    ''' Writes each character as its Asc code in hex, without padding, so "AB" gives "4142".
    ''' </summary>
    Public Shared Function EYPenc(ByVal input As String) As String
        EYPenc = ""
        Dim c As Char
        For Each c In input.ToCharArray
            EYPenc = EYPenc & Hex$(Asc(c))
        Next
    End Function

    ''' <summary>
    ''' Reads the input two hex digits at a time and turns each pair back into a character, so
    ''' "4142" gives "AB". An invalid pair shows an error, and the characters decoded so far are
    ''' returned.
    ''' </summary>
    Public Function EYPdec(ByVal input As String) As String
        EYPdec = ""
        Dim counter As Integer
        Dim v As Integer
        Try
            For counter = 0 To input.Length / 2 - 1
                v = CInt("&H" & input.Substring(counter * 2, 2))
                EYPdec &= Chr(v)
            Next
        Catch ex As Exception
            DataAccess.ShowError(ex, "Error EYPdec " & input)
        End Try
    End Function

    ''' <summary>
    ''' Adds a user row to db with a fresh UserRef. Every permission flag is off except Advisor,
    ''' CanViewAdHocReports and CanViewReports. The row reaches the store only through Save.
    ''' </summary>
    Public Function CreateUser() As UserData.UsersRow
        Dim tRow As UserData.UsersRow = db.Users.NewUsersRow

        tRow.UserRef = DataAccess.uniqueKey()
        tRow.Edit_Settings = False
        tRow.Edit_Users = False
        tRow.View_Commissions = False
        tRow.View_Complance = False
        tRow.View_OwnWorkOnly = False
        tRow.View_BranchWorkOnly = False
        tRow.Delete_Data = False
        tRow.Disable_Login = False
        tRow.Advisor = True
        tRow.CanViewAdHocReports = True
        tRow.CanViewReports = True
        db.Users.AddUsersRow(tRow)

        Return tRow
    End Function

    ''' <summary>
    ''' Reads SystemAudit straight from the database for whole days, from midnight months before
    ''' dateEnding up to 23:59:59 on dateEnding, newest first. AddMonths clamps to the last day of a
    ''' shorter month, so going one month back from the 31st lands on the 30th when that month has
    ''' 30 days.
    ''' </summary>
    Public Function GetAuditData(ByVal months As Integer, ByVal dateEnding As DateTime) As DataSet
        Dim SQL As String = ""
        Dim startDate As DateTime = dateEnding.AddMonths(-months)

        SQL = "SELECT [id] " _
                & ",[Type] " _
                & ",[CreatedDateTime] " _
                & ",[Amending_User] " _
                & ", [Field] " _
                & ",[OriginalValue] " _
                & ",[NewValue] " _
                & ",[RecordState] " _
                & ",[BatchId]" _
                & ", [ItemChanged] " _
                & "FROM [SystemAudit] " _
                & "Where [CreatedDateTime] >= " & DataAccess.dbDf(New Date(startDate.Year, startDate.Month, startDate.Day, 0, 0, 0), False) _
                & " AND [CreatedDateTime] <= " & DataAccess.dbDf(New Date(dateEnding.Year, dateEnding.Month, dateEnding.Day, 23, 59, 59), False) _
                & " ORDER BY [CreatedDateTime] Desc"

        Dim ds As DataSet = DataAccess.GetDataSet(SQL, DataAccess._DBsettings, "")
        ' The table is renamed so callers can find it as SystemAudit. A Nothing result is returned
        ' unchanged.
        If Not ds Is Nothing Then ds.Tables(0).TableName = "SystemAudit"

        Return ds
    End Function

    ''' <summary>
    ''' Primary-key lookup in db that returns Nothing for an unknown reference. Callers that go
    ''' straight on to .Branch or .User_Name throw for an unknown user.
    ''' </summary>
    Public Function GetUser(ByVal ref As String) As UserData.UsersRow
        Dim row As UserData.UsersRow = db.Users.FindByUserRef(ref)
        If row Is Nothing Then
            Return Nothing
        Else
            Return row
        End If
    End Function

    ''' <summary>
    ''' Maps the user's Branch to the Firms row keyed by that branch. Returns Nothing when the user
    ''' is unknown or no firm has that branch.
    ''' </summary>
    Public Function GetFirmForUserRef(ByVal UserRef As String) As UserData.FirmsRow
        ' Get firms by user ref.
        Dim dataRow As UserData.UsersRow = db.Users.FindByUserRef(UserRef)

        If dataRow Is Nothing Then
            Return Nothing
        Else
            Return db.Firms.FindByBranch(dataRow.Branch)
        End If
    End Function

    Public Function GetUserByName(ByVal name As String) As UserData.UsersRow
        For Each user As UserData.UsersRow In db.Users.Rows
            If user.User_Name = name Then Return user
        Next
        Return Nothing
    End Function

    Public Function GetUserByFullName(ByVal fullName As String) As UserData.UsersRow
        For Each user As UserData.UsersRow In db.Users.Rows
            Dim name As New System.Text.StringBuilder
            If Not user.IsFirstnameNull AndAlso user.Firstname.Length > 0 Then
                name.Append(user.Firstname).Append(" ")
            End If
            If Not user.IsSurnameNull Then
                name.Append(user.Surname)
            ElseIf name.Length > 0 Then
                name.Remove(name.Length - 1, 1)
            End If
            If String.Compare(name.ToString, fullName, True) = 0 Then
                Return user
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' UserLogins is keyed by user and account name, so this finds only the current user's login
    ''' for that account.
    ''' </summary>
    Public Function GetUserLogin(ByVal AccountName As String) As UserData.UserLoginsRow
        Dim row As UserData.UserLoginsRow = db.UserLogins.FindByUserRefAccountName(m_UserRef, AccountName)
        If row Is Nothing Then
            Return Nothing
        Else
            Return row
        End If
    End Function

    ''' <summary>
    ''' Unlike the other GetUsers, this ignores the current user's viewing limits. "All" or an empty
    ''' branch means no branch filter. hideAdmin leaves out the user named Admin unless the current
    ''' reference is "1".
    ''' </summary>
    Public Function GetUsers(ByVal branch As String, ByVal Active As Boolean, Optional ByVal hideAdmin As Boolean = False) As DataSet
        Dim where As String = ""
        If branch <> "All" And branch <> "" Then
            where = "branch like " & DataAccess.dbS(branch)
        End If
        If Active Then
            If where.Length > 0 Then where = where & " AND "
            where = where & " Disable_Login=0 "
        End If
        If hideAdmin And m_UserRef <> "1" Then
            If where.Length > 0 Then where = where & " AND "
            where = where & " user_name <> 'Admin' "
        End If
        Return DataAccess.ConvertToDataset(db.Users.Select(where, "[branch],[surname]"), db.Users.Clone())
    End Function

    ''' <summary>
    ''' Creates the temp folder on demand. If creation fails, the error is shown but the path is
    ''' still returned, so the file call that follows fails instead. Callers append file names
    ''' directly, so TempFilePath must end with a path separator.
    ''' </summary>
    Private Function GetTempPath() As String
        If Not System.IO.Directory.Exists(Me.m_DBsetting.TempFilePath) Then
            Try
                System.IO.Directory.CreateDirectory(Me.m_DBsetting.TempFilePath)
            Catch ex As Exception
                DataAccess.ShowError(ex, "Error in creating TempPath " & Me.m_DBsetting.TempFilePath)
            End Try
        End If

        Return Me.m_DBsetting.TempFilePath
    End Function

    ''' <summary>
    ''' Only UID is set; the caller fills the other columns before Save.
    ''' </summary>
    Public Function CreateReportRow() As UserData.ReportsRow
        Dim tRow As UserData.ReportsRow = db.Reports.NewReportsRow

        tRow.UID = DataAccess.uniqueKey

        db.Reports.AddReportsRow(tRow)

        Return tRow
    End Function

    ''' <summary>
    ''' Items of one admin template, ordered by seq.
    ''' </summary>
    Public Function GetAdminTemplateItems(ByVal templateID As String) As DataSet
        Return DataAccess.ConvertToDataset(db.AdminTemplateItems.Select("[TemplateID] = " & DataAccess.dbS(templateID), "[seq]"), db.AdminTemplateItems.Clone())
    End Function

    Public Function GetAdminTemplates(ByVal productType As String) As DataSet
        Return DataAccess.ConvertToDataset(db.AdminTemplate.Select("[Product_Type] = " & DataAccess.dbS(productType)), db.AdminTemplate.Clone())
    End Function

    ''' <summary>
    ''' Matches templates of the product type for this branch or for no branch, and ItemName narrows
    ''' them by Name. CurrentRows leaves deleted rows out.
    ''' </summary>
    Public Function GetAdminTemplates(ByVal productType As String, ByVal branch As String, Optional ByVal ItemName As String = "") As DataSet
        Dim where As String = "[Product_Type] = " & DataAccess.dbS(productType) & " AND "
        where &= "([Branch] = " & DataAccess.dbS(branch) & " or [Branch] is null)"
        If ItemName.Length > 0 Then
            where &= " AND (name = " & DataAccess.dbS(ItemName) & ")"
        End If
        Return DataAccess.ConvertToDataset(db.AdminTemplate.Select(where, "", DataViewRowState.CurrentRows), db.AdminTemplate.Clone())
    End Function

    ''' <summary>
    ''' Looks in AdminTemplateItems, not AdminTemplate, for the first item of the template whose
    ''' Description equals ItemName.
    ''' </summary>
    Public Function GetAdminTemplate(ByVal TemplateID As String, ByVal ItemName As String) As UserData.AdminTemplateItemsRow
        Dim rows() As UserData.AdminTemplateItemsRow = db.AdminTemplateItems.Select("TemplateID = " & DataAccess.dbS(TemplateID) & " AND Description = " & DataAccess.dbS(ItemName))
        If rows.Length > 0 Then
            Return rows(0)
        End If
        Return Nothing
    End Function


    ''' <summary>
    ''' Adds an AdminTemplate row with a fresh UID and no Branch, so the branch filter in
    ''' GetAdminTemplates treats it as shared by every branch.
    ''' </summary>
    Public Function CreateAdminTemplate(ByVal productType As String, ByVal Description As String) As String
        Dim tRow As UserData.AdminTemplateRow = db.AdminTemplate.NewAdminTemplateRow

        tRow.UID = DataAccess.uniqueKey
        tRow.Product_Type = productType
        tRow.Name = Description
        db.AdminTemplate.AddAdminTemplateRow(tRow)
        Return tRow.UID
    End Function

    Public Function CreateAdminTemplate(ByVal productType As String, ByVal Description As String, ByVal branch As String) As String
        Dim tRow As UserData.AdminTemplateRow = db.AdminTemplate.NewAdminTemplateRow

        tRow.UID = DataAccess.uniqueKey
        tRow.Product_Type = productType
        tRow.Name = Description
        tRow.Branch = branch
        db.AdminTemplate.AddAdminTemplateRow(tRow)
        Return tRow.UID
    End Function

    ''' <summary>
    ''' Product type and name are left blank for the caller to fill. This overload returns the row
    ''' rather than its UID.
    ''' </summary>
    Public Function CreateAdminTemplate(ByVal branch As String) As UserData.AdminTemplateRow
        Dim tRow As UserData.AdminTemplateRow = db.AdminTemplate.NewAdminTemplateRow

        tRow.UID = DataAccess.uniqueKey
        tRow.Product_Type = ""
        tRow.Name = ""
        tRow.Branch = branch
        db.AdminTemplate.AddAdminTemplateRow(tRow)
        Return tRow
    End Function

    Public Function GetAdminTemplate(ByVal uid As String) As UserData.AdminTemplateRow
        Return db.AdminTemplate.FindByUID(uid)
    End Function


    ''' <summary>
    ''' A new item starts with the description "New Task ", including the trailing space, and with
    ''' Compliance off.
    ''' </summary>
    Public Function CreateAdminTemplateItem(ByVal templateID As String) As UserData.AdminTemplateItemsRow
        Dim tRow As UserData.AdminTemplateItemsRow = db.AdminTemplateItems.NewAdminTemplateItemsRow

        tRow.UID = DataAccess.uniqueKey
        tRow.TemplateID = templateID
        tRow.Description = "New Task "
        tRow.Compliance = False
        db.AdminTemplateItems.AddAdminTemplateItemsRow(tRow)
        Return tRow
    End Function


#Region "Setup Values Classes"
    ''' <summary>
    ''' Maps each setup value whose FieldName starts with RP: to its value, keyed by the name after
    ''' the prefix, so a row RP:Alpha becomes key Alpha. Columns are read by position, with item 1
    ''' as the name and item 2 as the value.
    ''' </summary>
    Public Function GetProvidersConversionList() As Hashtable
        Dim lRows As DataRow()           'Setup Values
        Dim lProviders As New Hashtable
        Dim lR As DataRow
        lRows = db.SetupValues.Select("FieldName LIKE 'RP:*'")

        For Each lR In lRows
            lProviders.Add(lR.Item(1).ToString.Substring(3), lR.Item(2))
        Next

        lRows = Nothing
        Return lProviders
    End Function

    ''' <summary>
    ''' Collects setup values whose FieldName starts with INTL: followed by the integration type
    ''' name. It keeps only those whose value names an integration known for that type in the
    ''' freshly loaded integration list, keyed by the full FieldName.
    ''' </summary>
    Public Function GetList(ByVal IntegrationType As GalnoRix.Intergration.eIntegrationType) As Hashtable
        Dim lRows As DataRow()           'Setup Values
        Dim lProviders As New Hashtable
        Dim lR As DataRow
        lRows = db.SetupValues.Select("FieldName LIKE 'INTL:" & IntegrationType.ToString & "*'")

        Dim lIntergrations As New GalnoRix.IntergrationSDK.Integrations
        lIntergrations.Load()

        For Each lR In lRows
            If lIntergrations.FindIntegration(CStr(lR.Item(2)), IntegrationType) Is Nothing Then Continue For
            lProviders.Add(lR.Item(1).ToString, lR.Item(2))
        Next

        lRows = Nothing
        Return lProviders
    End Function


    ''' <summary>
    ''' Marks the row deleted, so it leaves the store only on Save. An unknown name does nothing.
    ''' </summary>
    Public Sub DeleteValue(ByVal SettingName As String)
        Dim tRow As UserData.SetupValuesRow = db.SetupValues.FindByFieldName(SettingName)
        If Not tRow Is Nothing Then
            tRow.Delete()
        End If
        tRow = Nothing
    End Sub

    ''' <summary>
    ''' Lower-cases FieldName so that HideControls can match names regardless of case.
    ''' </summary>
    Private Function ConvertGetDataRowName( _
                   ByVal dr As DataRow) As String
        Return dr("FieldName").ToString().ToLower()
    End Function

    ''' <summary>
    ''' Walks the control tree and gives every control a balloon tooltip showing the HD: and MAN:
    ''' keys built from its parent's name and its own, both lower-cased. HD: is the key format
    ''' HideControls looks for.
    ''' </summary>
    Public Shared Sub DisplayParentInToolTip(ByRef container As Control)
        Dim t As New ToolTip
        t.IsBalloon = True
        For Each C As Control In container.Controls
            t.SetToolTip(C, "HD:" & container.Name.ToLower & "." & C.Name.ToLower & vbNewLine & "MAN:" & container.Name.ToLower & "." & C.Name.ToLower)
            ' The Integer count is used as the condition, so any nonzero count recurses into the
            ' children.
            If C.Controls.Count Then
                DisplayParentInToolTip(C)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Loads every HD: setup name in lower case, then hides and disables each control whose
    ''' hd:parent.child key is in the list, recursing into children. A FieldName of
    ''' HD:frmMain.btnSave hides btnSave inside a container named frmMain. The list is rebuilt on
    ''' every recursive call.
    ''' </summary>
    Public Sub HideControls(ByRef container As Control)
        Dim SetupValuesHidden As New List(Of String)
        SetupValuesHidden.AddRange( _
            Array.ConvertAll( _
                db.SetupValues.Select("FieldName LIKE 'HD:*'"), _
                    New Converter(Of DataRow, String)(AddressOf ConvertGetDataRowName)))

        For Each c As Control In container.Controls
            If SetupValuesHidden.Contains("hd:" & container.Name.ToString().ToLower() & "." & c.Name.ToLower()) Then
                c.Visible = False : c.Enabled = False
            End If
            If c.Controls.Count Then
                HideControls(c)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Creates the setup row when it is missing. The value is assigned only when it differs,
    ''' because assigning marks the row Modified, which would send it to Save and to the audit log.
    ''' </summary>
    Public Sub SetValue(ByVal SettingName As String, ByVal value As String)
        Dim tRow As UserData.SetupValuesRow = db.SetupValues.FindByFieldName(SettingName)
        If tRow Is Nothing Then
            tRow = db.SetupValues.NewSetupValuesRow
            tRow.UID = DataAccess.uniqueKey
            tRow.FieldName = SettingName
            db.SetupValues.AddSetupValuesRow(tRow)
        End If
        If tRow.FieldValue <> value Then
            tRow.FieldValue = value
        End If
        tRow = Nothing
    End Sub

    ''' <summary>
    ''' Returns defaultValue only when no row has that FieldName. An existing row's value is
    ''' returned as stored.
    ''' </summary>
    Public Function GetValue(ByVal SettingName As String, Optional ByVal defaultValue As String = "") As String
        Dim tRow As UserData.SetupValuesRow = db.SetupValues.FindByFieldName(SettingName)
        If tRow Is Nothing Then
            Return defaultValue
        Else
            Return tRow.FieldValue
        End If
    End Function

    ''' <summary>
    ''' The setting holds a color as its signed ARGB integer in text, so "-16777216" gives opaque
    ''' black. A missing or empty setting gives White.
    ''' </summary>
    Public Function GetColor(ByVal SettingName As String) As System.Drawing.Color
        If GetValue(SettingName) Is Nothing OrElse GetValue(SettingName) = "" Then
            Return System.Drawing.Color.White
        Else
            Return System.Drawing.Color.FromArgb(Convert.ToInt32(GetValue(SettingName)))
        End If
    End Function

#End Region

    ''' <summary>
    ''' Each call builds a new SystemInfo.UserSettings bound to this instance.
    ''' </summary>
    Public Function UserSettings() As SystemInfo.UserSettings
        Return New SystemInfo.UserSettings(Me)
    End Function
#Region "Support"
    ''' <summary>
    ''' True when a file named T3Support.txt exists in the temp folder. The check runs on every
    ''' read.
    ''' </summary>
    Public ReadOnly Property IsSupport() As Boolean
        Get
            Return IO.File.Exists(Me.GetTempPath & "T3Support.txt")
        End Get
    End Property
#End Region

#Region "Get data Rows for the List dictionary"
    ''' <summary>
    ''' Rows come back in table order; pass them to GetListRowsInSequence to order them by
    ''' DisplaySequence.
    ''' </summary>
    Public Function GetListRowsByGroupName(ByVal groupName As String) As UserData.ListsRow()
        'sort here by sequence or dont add a sort field and by default it is asorted by placement in the table
        Return db.Lists.Select("Groupname = " & DataAccess.dbS(groupName))
    End Function

    Public Function GetListRowsByGroupNameAndSubGroupName(ByVal groupName As String, ByVal subGroupName As String) As UserData.ListsRow()
        Return db.Lists.Select("Groupname = " & DataAccess.dbS(groupName) & " AND SubGroupName = " & DataAccess.dbS(subGroupName))
    End Function

    ''' <summary>
    ''' Sorts the given array in place by DisplaySequence, with nulls last as Integer.MaxValue, and
    ''' returns the same array. Sequences 3, null and 1 become 1, 3 and null.
    ''' </summary>
    Public Function GetListRowsInSequence(ByVal ListsRowArray As UserData.ListsRow()) As UserData.ListsRow()
        If Not ListsRowArray Is Nothing AndAlso ListsRowArray.Length > 0 Then
            Dim indexes(ListsRowArray.Length - 1) As Integer
            For index As Integer = 0 To ListsRowArray.Length - 1
                If Not ListsRowArray(index).IsDisplaySequenceNull Then
                    indexes(index) = ListsRowArray(index).DisplaySequence
                Else
                    indexes(index) = Integer.MaxValue
                End If
            Next
            System.Array.Sort(Of Integer, UserData.ListsRow)(indexes, ListsRowArray)
        End If
        Return ListsRowArray
    End Function

    ''' <summary>
    ''' Keeps rows whose trimmed Status matches the argument ignoring case. Rows with a null Status
    ''' are always kept, and an empty argument keeps every row. With "Active", statuses active, null
    ''' and Closed keep the first two.
    ''' </summary>
    Public Function GetListRowsByStatus(ByVal ListsRowArray As UserData.ListsRow(), Optional ByVal Status As String = "Active") As UserData.ListsRow()
        If Not ListsRowArray Is Nothing AndAlso ListsRowArray.Length > 0 Then
            Dim i As Integer = 0
            ' Starts as an empty array and grows by one for each kept row, so no matches gives an
            ' empty array rather than Nothing.
            Dim accurateListsRows(-1) As UserData.ListsRow
            For index As Integer = 0 To ListsRowArray.Length - 1
                Dim validStatus As Boolean = True
                If Status.Trim.ToLower <> "" AndAlso Not ListsRowArray(index).IsStatusNull Then
                    validStatus = ListsRowArray(index).Status.Trim.ToLower = Status.Trim.ToLower
                End If

                If validStatus = True Then
                    ReDim Preserve accurateListsRows(i)
                    accurateListsRows(i) = ListsRowArray(index)
                    i += 1
                End If
            Next
            Return accurateListsRows
        Else
            Return ListsRowArray
        End If
    End Function

    ''' <summary>
    ''' True when at least one Lists row has that Groupname.
    ''' </summary>
    Public Function DoesListDataExist(ByVal listName As String) As Boolean
        Dim listsRowArray As UserData.ListsRow() = GetListRowsByGroupName(listName)
        If listsRowArray.Length > 0 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Returns the first OfficeLocations list row whose ItemValue equals location, or Nothing.
    ''' </summary>
    Public Function GetListRowByLocation(ByVal location As String) As UserData.ListsRow
        Dim row As UserData.ListsRow() = db.Lists.Select("ItemValue = " & DataAccess.dbS(location) & " AND GroupName = 'OfficeLocations'")
        If row.Length > 0 Then
            Return row(0)
        Else
            Return Nothing
        End If
    End Function

#End Region

#Region "Valuation Type Properties"

    ''' <summary>
    ''' Rows of one valuation type, ordered by PropertyValueTo ascending.
    ''' </summary>
    Public Function GetValuationTypePropertiesByValuationType(ByVal valuationType As String) As UserData.ValuationTypePropertiesRow()
        Dim selectStr As String = "ValuationType = '" & valuationType & "'"
        Dim sortStr As String = "PropertyValueTo ASC"
        Return db.ValuationTypeProperties.Select(selectStr, sortStr)
    End Function

    ''' <summary>
    ''' Finds the band that holds propertyValue, with an exclusive lower bound and an inclusive
    ''' upper bound. With bands 0 to 100000 and 100000 to 200000, 100000 falls in the first band and
    ''' 100001 in the second.
    ''' </summary>
    Public Function GetValuationTypePropertiesByValuationTypeAndPropertyValue(ByVal valuationType As String, ByVal propertyValue As Integer) As UserData.ValuationTypePropertiesRow()
        Dim selectStr As String = "ValuationType = '" & valuationType & "' AND PropertyValueFrom < " & propertyValue.ToString & " AND PropertyValueTo >= " & propertyValue.ToString
        Dim sortStr As String = "PropertyValueTo ASC"
        Return db.ValuationTypeProperties.Select(selectStr, sortStr)
    End Function

#End Region

#Region "Status Actions"

    ''' <summary>
    ''' Actions to run when a product of this type reaches this status, matched on the exact
    ''' ActionOccurance text.
    ''' </summary>
    Public Function GetStatusActionsForProductStatusChanged(ByVal productType As String, ByVal status As String) As UserData.StatusActionsRow()
        Return db.StatusActions.Select("ActionOccurance = 'Product Status Changes' AND ProductType = " & DataAccess.dbS(productType) & " AND Status = " & DataAccess.dbS(status))
    End Function

    ''' <summary>
    ''' The appointment lookups match ActionOccurance text exactly, and the overloads that take
    ''' actionType also filter by ActionType.
    ''' </summary>
    Public Function GetStatusActionsForAppointmentBooked() As UserData.StatusActionsRow()
        Return db.StatusActions.Select("ActionOccurance = 'Appointment Booked For Client'")
    End Function

    Public Function GetStatusActionsForAppointmentReScheduled() As UserData.StatusActionsRow()
        Return db.StatusActions.Select("ActionOccurance = 'Appointment Re-Scheduled For Client'")
    End Function

    Public Function GetStatusActionsForAppointmentBooked(ByVal actionType As String) As UserData.StatusActionsRow()
        Return db.StatusActions.Select("ActionOccurance = 'Appointment Booked For Client' AND ActionType = " & DataAccess.dbS(actionType))
    End Function

    Public Function GetStatusActionsForAppointmentReScheduled(ByVal actionType As String) As UserData.StatusActionsRow()
        Return db.StatusActions.Select("ActionOccurance = 'Appointment Re-Scheduled For Client' AND ActionType = " & DataAccess.dbS(actionType))
    End Function

    Public Function GetStatusActionsForAppointmentCancelled() As UserData.StatusActionsRow()
        Return db.StatusActions.Select("ActionOccurance = 'Appointment Cancelled For Client'")
    End Function

    Public Function GetStatusActionsForAppointmentCancelled(ByVal actionType As String) As UserData.StatusActionsRow()
        Return db.StatusActions.Select("ActionOccurance = 'Appointment Cancelled For Client' AND ActionType = " & DataAccess.dbS(actionType))
    End Function

    ''' <summary>
    ''' Adds an action row with a fresh UID. ActionOccurance must use the exact text that the
    ''' GetStatusActionsFor methods select on, or those lookups never return the row.
    ''' </summary>
    Public Function CreateStatusAction(ByVal actionType As String, ByVal actionFor As String, ByVal actionOccurance As String) As UserData.StatusActionsRow
        Dim tRow As UserData.StatusActionsRow = db.StatusActions.NewStatusActionsRow

        tRow.UID = DataAccess.uniqueKey
        tRow.ActionType = actionType
        tRow.ActionFor = actionFor
        tRow.ActionOccurance = actionOccurance

        db.StatusActions.AddStatusActionsRow(tRow)
        Return tRow
    End Function
#End Region

End Class
