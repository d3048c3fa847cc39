' Keeps grid column layouts in a GridConfigData dataset with two tables: system defaults per
' result type (GridConfig) and per-user overrides (UserGridConfig), each holding its layout as XML
' in ResultColumnsXML. Data comes either from a web service or straight from the database over
' OleDb, depending on whether the DBSetting Method is "WS". User lookups fall back to the system
' default when the user has no row. The Update methods edit the in-memory rows only;
' SaveGridConfig then sends just the changed rows, either to the web service or through
' FillDataset with SaveChanges set. Web service calls retry when the user picks Retry after a
' connection error, and also after an expired token is renewed.
Option Strict Off
Option Explicit On

Imports System.Xml
Imports System.Windows.Forms

Public Class GridConfig
#Region "Private Variables"
    ''' <summary>
    ''' Connection settings: a Method of exactly "WS" selects the web service path, and anything
    ''' else uses ConnectString with OleDb; TempFilePath is the folder for XML dumps written when a
    ''' save fails.
    ''' </summary>
    Private _DBSetting As DataAccess.DBSetting
    ''' <summary>
    ''' Set after a successful database load and at the start of each SaveGridConfig; it is the user
    ''' key for saves and names the unsaved-changes dump file.
    ''' </summary>
    Private _CurrentUserRef As String
    ''' <summary>
    ''' Holds either full exception text or a server error message, and is exposed through
    ''' SystemErrorMessage.
    ''' </summary>
    Private _LastError As String
    ''' <summary>
    ''' Text meant for the user on load, save, add or delete failures, kept apart from the technical
    ''' detail in _LastError.
    ''' </summary>
    Private _UserErrorMessage As String
#End Region

#Region "Public Properties"
    ''' <summary>
    ''' Live dataset: loads replace the whole instance, the Update methods edit it in place, and
    ''' SaveGridConfig sends its pending changes.
    ''' </summary>
    Public GridConfigDataSet As GridConfigData = New GridConfigData()

    Public ReadOnly Property SystemErrorMessage() As String
        Get
            Return _LastError
        End Get
    End Property
#End Region

#Region "Contructors"
    ''' <summary>
    ''' Besides keeping the settings, also writes them to the shared Publics.LoginToken, so building
    ''' any GridConfig replaces that shared value.
    ''' </summary>
    Public Sub New(ByVal DBvalue As DataAccess.DBSetting)
        MyBase.New()

        _DBSetting = DBvalue
        Publics.LoginToken.m_DBvalue = DBvalue
    End Sub

    ''' <summary>
    ''' Loads the user's configuration right away; the Boolean from LoadGridConfig is discarded, so
    ''' a failed load is visible only through SystemErrorMessage.
    ''' </summary>
    Public Sub New(ByVal DBvalue As DataAccess.DBSetting, ByVal CurrentUserRef As String)
        Me.New(DBvalue)

        Me.LoadGridConfig(CurrentUserRef)
    End Sub
#End Region

#Region "Public Methods"
    ''' <summary>
    ''' Get user Grid Config XML string, from saved XML through web services or database,
    ''' which includes user selected columns, sequense and column width.
    ''' </summary>
    Public Function GetUserConfigXML(ByVal ResultType As Int32, ByVal UserRef As String) As String
        ' Looks for this user's row first and falls back to the system default for the result
        ' type, so a user with no saved layout gets the default one.
        Dim drUserGridConfig() As DataRow
        Dim strReturnXML As String = String.Empty

        ' The field starts as a new dataset, so this reload only happens after a web service load
        ' has set it to Nothing.
        If GridConfigDataSet Is Nothing Then
            Me.LoadGridConfig(UserRef)
        End If

        drUserGridConfig = GridConfigDataSet.Tables("UserGridConfig").Select("UserRef = " & DataAccess.dbS(UserRef) & " And ResultID = " & ResultType.ToString)

        ' Only the first matching row is used; with no user row and no system row the result is an
        ' empty string.
        If drUserGridConfig.Length > 0 Then
            strReturnXML = drUserGridConfig(0).Item("ResultColumnsXML").ToString()
        Else
            strReturnXML = GetSystemConfigXML(ResultType)
        End If

        Return strReturnXML
    End Function

    Public Function GetSystemConfigXML(ByVal ResultType As Int32) As String
        Dim drGridConfig() As DataRow
        Dim strReturnXML As String = String.Empty

        ' Matches on ResultID alone, because the GridConfig table holds one default layout per
        ' result type for all users.
        drGridConfig = GridConfigDataSet.Tables("GridConfig").Select("ResultID = " & ResultType.ToString)

        If drGridConfig.Length > 0 Then
            strReturnXML = drGridConfig(0).Item("ResultColumnsXML").ToString()
        End If

        Return strReturnXML
    End Function

    Public Function LoadGridConfig(ByVal CurrentUserRef As String) As Boolean
        Dim result As Boolean = False

        ' The web service path replaces the dataset with what the server returns, while the
        ' database path reads the tables itself through FillDataset.
        If _DBSetting.Method = "WS" Then
            Try
                With DataAccess.GetWS(_DBSetting)
                    ' Unlike the database branch, this branch does not record CurrentUserRef in
                    ' _CurrentUserRef.
                    GridConfigDataSet = .LoadGridConfig(Publics.LoginToken.GetToken(), CurrentUserRef)
                End With
            Catch ex As Exception
                DataAccess.RecordToErrorTextFile(ex, _DBSetting, "Error loading Grid config data from web service")

                _LastError = ex.ToString
                ' An exception leaves the previous dataset in place, and the failure is recorded
                ' only in the error file and _LastError.
                Return False
            End Try

            ' A service call that returns Nothing leaves GridConfigDataSet as Nothing, which makes
            ' the next GetUserConfigXML call try to load again.
            If GridConfigDataSet Is Nothing Then
                _UserErrorMessage = "Problem loading database, Please check your internet connection and/or your firewall settings"
                result = False
            Else
                result = True
            End If
        Else
            ' With SaveChanges False this only reads, and on success it swaps in a freshly filled
            ' dataset.
            result = Me.FillDataset(GridConfigDataSet, CurrentUserRef, False)
            If result = True Then
                _CurrentUserRef = CurrentUserRef
            End If
        End If

        Return result
    End Function

    ''' <summary>
    ''' Reads the whole GridConfig table and this user's UserGridConfig rows into a new dataset.
    ''' When SaveChanges is set, it merges the passed rows in and writes them back. Only on success
    ''' does the new dataset replace GridConfigDataSet; on failure the live dataset is left alone
    ''' and False is returned.
    ''' </summary>
    Public Function FillDataset(ByVal GridConfigDataSetToSave As GridConfigData, ByVal CurrentUserRef As String, ByVal SaveChanges As Boolean) As Boolean
        Dim cn As IDbConnection = Nothing
        Dim GridConfigDataSetTemp As GridConfigData = New GridConfigData()
        Dim da As OleDb.OleDbDataAdapter
        Dim dau As OleDb.OleDbDataAdapter
        Dim cb As OleDb.OleDbCommandBuilder
        Dim cbu As OleDb.OleDbCommandBuilder

        Dim operation As String = String.Empty

        Try
            ' operation names the step in progress so the error message says where it failed.
            operation = "Open Connection"
            cn = New OleDb.OleDbConnection(_DBSetting.ConnectString)
            cn.Open()

            operation = "Open Grid Config"
            da = New OleDb.OleDbDataAdapter()
            da.SelectCommand = New OleDb.OleDbCommand("select * from [GridConfig]", CType(cn, OleDb.OleDbConnection))
            ' The table names given to Fill must match the names that the lookup and Update
            ' methods pass to Tables(...).
            da.Fill(GridConfigDataSetTemp, "GridConfig")

            operation = "Open User Grid Config"
            dau = New OleDb.OleDbDataAdapter()
            dau.SelectCommand = New OleDb.OleDbCommand("select * from [UserGridConfig] where userref = " & DataAccess.dbS(CurrentUserRef), CType(cn, OleDb.OleDbConnection))
            dau.Fill(GridConfigDataSetTemp, "UserGridConfig")


            If SaveChanges Then
                ' The command builders derive insert, update and delete commands from each
                ' adapter's select, so they must exist before Update is called.
                cb = New OleDb.OleDbCommandBuilder(da)
                cbu = New OleDb.OleDbCommandBuilder(dau)

                ' Proper update both tables with progressivly changed id's from new records
                operation = "ProperUpdate GridConfig"
                DataAccess.properUpdate(GridConfigDataSetTemp, GridConfigDataSetToSave, "GridConfig", _DBSetting)

                operation = "ProperUpdate UserGridConfig"
                DataAccess.properUpdate(GridConfigDataSetTemp, GridConfigDataSetToSave, "UserGridConfig", _DBSetting)

                ' With nothing to write, the method still returns True and the reread tables
                ' become the live dataset.
                If GridConfigDataSetTemp.HasChanges Then
                    operation = "Update GridConfig"
                    da.Update(GridConfigDataSetTemp, "GridConfig")

                    operation = "Update UserGridConfig"
                    ' GridConfig is written before UserGridConfig, in the same order properUpdate
                    ' merged them.
                    dau.Update(GridConfigDataSetTemp, "UserGridConfig")
                End If
            End If

        Catch ex As Exception
            _LastError = ex.ToString
            DataAccess.ShowError(ex, "Error in User FillDataset on operation " & operation)
            If SaveChanges Then
                ' Adding the tick count to the file name gives each failed save its own dump file
                ' instead of overwriting an earlier one.
                GridConfigDataSetToSave.WriteXml(_DBSetting.TempFilePath & "Grid Config data save error " & Now.Ticks.ToString() & ".xml")
            End If
            Return False
        Finally
            ' Runs on both the success and failure paths, including after the Return False in the
            ' Catch.
            If cn IsNot Nothing Then
                cn.Close()
            End If
        End Try

        ' After a save, the dataset just written replaces the live one, so callers see the same
        ' rows that went to the database.
        GridConfigDataSet = GridConfigDataSetTemp
        DataAccess.TrimDB(GridConfigDataSet)
        Return True
    End Function

    ''' <summary>
    ''' Sends only the rows changed since the last load or save. On success it accepts the changes
    ''' so they are not sent again.
    ''' </summary>
    Public Function SaveGridConfig(ByVal CurrentUserRef As String) As Boolean
        Dim result As Boolean = False

        _CurrentUserRef = CurrentUserRef

        ' With nothing pending, it reports success without contacting the server or database.
        If Not GridConfigDataSet.HasChanges Then
            Return True
        End If

        If GridConfigDataSet.HasChanges Then
            Dim GridConfigDataSetTemp As GridConfigData

            'save only the changes to the dataset.In the dataset there is no such
            'things as Active records all are records. 
            GridConfigDataSetTemp = GridConfigDataSet.GetChanges

            If _DBSetting.Method = "WS" Then
                With DataAccess.GetWS(_DBSetting)
' The label sits inside the With block, so each GoTo makes the same service call again and asks
' LoginToken for the token again.
RetrySave:
                    Try
                        Dim sr As SaveResult = .SaveGridConfig(Publics.LoginToken.GetToken(), _CurrentUserRef, GridConfigDataSetTemp)
                        result = sr.Success

                        If Not sr.Success Then
                            _LastError = sr.LastError
                            _UserErrorMessage = "Unknown error on server, data not saved"
                        End If
                    Catch ex As Exception
                        _LastError = ex.ToString
                        If DataAccess.isConnectionError(ex.Message) Then
                            ' A connection error gives the user two chances to retry. If both are
                            ' cancelled, control falls through to the token check, the error file
                            ' and the dump.
                            If DataAccess.MsgBox("Unable to connect to the remote server, Please check you are connected to the internet.", MsgBoxStyle.RetryCancel, "Save Grid Config Failed") = MsgBoxResult.Retry Then
                                GoTo RetrySave
                            End If

                            If DataAccess.MsgBox("Click Retry to save the data, Click Cancel to delete the data you have entered, Please check you are connected to the internet.", MsgBoxStyle.RetryCancel, "Unable to connect to the remote server") = MsgBoxResult.Retry Then
                                GoTo RetrySave
                            Else
                                _UserErrorMessage = "Failed To save Grid config changes"
                            End If
                        End If

                        ' This check is reached when the connection prompts did not loop back;
                        ' when the token renews, the save is tried again without asking the user.
                        If DataAccess.isTokenError(ex.Message) Then
                            If Publics.LoginToken.ReNewExpiredToken() Then
                                GoTo RetrySave
                            End If
                        End If

                        ' Failure that was not retried ends here. The whole live dataset, not just
                        ' the changes, is dumped under a file name built from the user ref, so a
                        ' later failure for the same user overwrites it.
                        DataAccess.RecordToErrorTextFile(ex, _DBSetting, "WS SaveGridConfig failed")


                        'If all else this fails write to file
                        Me.GridConfigDataSet.WriteXml(_DBSetting.TempFilePath & _CurrentUserRef & " Unsaved Grid Config Changes.xml")
                        Return False
                    End Try
                End With
            Else
                ' The database path passes only the changed rows. FillDataset merges them into
                ' freshly read tables and, on success, replaces GridConfigDataSet.
                result = Me.FillDataset(GridConfigDataSetTemp, _CurrentUserRef, True)
            End If

            If result Then
                ' Clears the row states so the same edits are not picked up by the next
                ' SaveGridConfig call.
                GridConfigDataSet.AcceptChanges()
            End If

            Return result
        End If
    End Function

    ''' <summary>
    ''' Edits the system default row for the result type in memory only; a missing row is ignored,
    ''' and an error is logged rather than thrown.
    ''' </summary>
    Public Sub UpdateGridConfig(ByVal ResultID As Int32, ByVal UserRef As String, ByVal NewConfigXML As String)
        Dim drGridConfig() As DataRow
        Dim DR As DataRow

        drGridConfig = GridConfigDataSet.Tables("GridConfig").Select("ResultID = " & ResultID.ToString)

        If drGridConfig.Length > 0 Then
            Try
                DR = drGridConfig(0)
                DR("ResultColumnsXML") = NewConfigXML
                DR("Last_Modified_By") = UserRef
                DR("Last_Modified_Date") = Date.Now
            Catch ex As Exception
                DataAccess.RecordToErrorTextFile(ex, _DBSetting, "UpdateGridConfig failed")
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Edits an existing user row only and never adds one. Clearing HasDefaultResults marks the row
    ''' as a custom layout, and nothing reaches storage until SaveGridConfig.
    ''' </summary>
    Public Sub UpdateUserGridConfig(ByVal ResultID As Int32, ByVal UserRef As String, ByVal NewConfigXML As String)
        Dim drUserGridConfig() As DataRow
        Dim dr As DataRow

        drUserGridConfig = GridConfigDataSet.Tables("UserGridConfig").Select("UserRef = " & DataAccess.dbS(UserRef) & " And ResultID = " & ResultID.ToString)

        If drUserGridConfig.Length > 0 Then
            Try
                dr = drUserGridConfig(0)
                dr("ResultColumnsXML") = NewConfigXML
                dr("Last_Modified_By") = UserRef
                dr("Last_Modified_Date") = Date.Now
                dr("HasDefaultResults") = False
            Catch ex As Exception
                DataAccess.RecordToErrorTextFile(ex, _DBSetting, "UpdateUserGridConfig failed")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Parses the user's layout XML, changes one column's width attribute and writes the XML back
    ''' through UpdateUserGridConfig. For example, ColumnName "Surname" with NewWidth 120 sets
    ''' width="120" on that Column element.
    ''' </summary>
    Public Sub UpdateUserGridConfigWidth(ByVal ResultID As Int32, ByVal UserRef As String, ByVal ColumnName As String, ByVal NewWidth As Int32)
        Dim drUserGridConfig() As DataRow
        Dim drSelectedColumn As XmlNode
        Dim dr As DataRow
        Dim xmlDoc As XmlDocument

        xmlDoc = New XmlDocument
        ' This filter wraps UserRef in single quotes directly instead of going through
        ' DataAccess.dbS as the other lookups do.
        drUserGridConfig = GridConfigDataSet.Tables("UserGridConfig").Select("UserRef = '" & UserRef & "' And ResultID = " & ResultID.ToString)

        If drUserGridConfig.Length > 0 Then
            Try
                dr = drUserGridConfig(0)
                xmlDoc.LoadXml(dr("ResultColumnsXML").ToString)

                With xmlDoc.DocumentElement
                    ' The XPath is absolute, so it is resolved from the document root and not from
                    ' the With element.
                    drSelectedColumn = .SelectSingleNode("/GridColumns/ConfigurableColumns/Column[@name='" & ColumnName & "']")

                    If Not drSelectedColumn Is Nothing Then
                        ' A matching column that has no width attribute raises an exception here;
                        ' it is caught and logged, and the row stays unchanged.
                        drSelectedColumn.Attributes("width").Value = NewWidth.ToString
                        UpdateUserGridConfig(ResultID, UserRef, xmlDoc.InnerXml)
                    End If

                End With
            Catch ex As Exception
                DataAccess.RecordToErrorTextFile(ex, _DBSetting, "UpdateUserGridConfigWidth failed")
            Finally
                xmlDoc = Nothing
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Works like the width change but sets the displayorder attribute of the named column. An
    ''' unknown column name leaves the XML and the row untouched.
    ''' </summary>
    Public Sub UpdateUserGridConfigDisplayOrder(ByVal ResultID As Int32, ByVal UserRef As String, ByVal ColumnName As String, ByVal NewDisplayOrder As Int32)
        Dim drUserGridConfig() As DataRow
        Dim drSelectedColumn As XmlNode
        Dim dr As DataRow
        Dim xmlDoc As XmlDocument

        xmlDoc = New XmlDocument
        drUserGridConfig = GridConfigDataSet.Tables("UserGridConfig").Select("UserRef = '" & UserRef & "' And ResultID = " & ResultID.ToString)

        If drUserGridConfig.Length > 0 Then
            Try
                dr = drUserGridConfig(0)
                xmlDoc.LoadXml(dr("ResultColumnsXML").ToString)

                With xmlDoc.DocumentElement
                    drSelectedColumn = .SelectSingleNode("/GridColumns/ConfigurableColumns/Column[@name='" & ColumnName & "']")

                    If Not drSelectedColumn Is Nothing Then
                        drSelectedColumn.Attributes("displayorder").Value = NewDisplayOrder.ToString
                        UpdateUserGridConfig(ResultID, UserRef, xmlDoc.InnerXml)
                    End If
                End With
            Catch ex As Exception
                DataAccess.RecordToErrorTextFile(ex, _DBSetting, "UpdateUserGridConfigDisplayOrder failed")
            Finally
                xmlDoc = Nothing
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Keeps a single sorted column: the first column marked asc or desc is reset to "none" before
    ''' the named column gets the new sort value. For example, if A is "asc" and B is given "desc",
    ''' A becomes "none" and B becomes "desc".
    ''' </summary>
    Public Sub UpdateUserGridConfigSort(ByVal ResultID As Int32, ByVal UserRef As String, ByVal ColumnName As String, ByVal NewSortType As String)
        Dim drUserGridConfig() As DataRow
        Dim drSelectedColumn, drPreviousSortColumn As XmlNode
        Dim dr As DataRow
        Dim xmlDoc As XmlDocument

        xmlDoc = New XmlDocument
        drUserGridConfig = GridConfigDataSet.Tables("UserGridConfig").Select("UserRef = '" & UserRef & "' And ResultID = " & ResultID.ToString)

        If drUserGridConfig.Length > 0 Then
            Try
                dr = drUserGridConfig(0)
                xmlDoc.LoadXml(dr("ResultColumnsXML").ToString)

                With xmlDoc.DocumentElement
                    ' SelectSingleNode returns only the first match, so if several columns are
                    ' already sorted, only the first one is reset.
                    drPreviousSortColumn = .SelectSingleNode("/GridColumns/ConfigurableColumns/Column[@sort='asc' or @sort='desc']")
                    drSelectedColumn = .SelectSingleNode("/GridColumns/ConfigurableColumns/Column[@name='" & ColumnName & "']")

                    ' If the named column is missing, the previous sort is left as it was and
                    ' nothing is written back.
                    If Not drSelectedColumn Is Nothing Then
                        If Not drPreviousSortColumn Is Nothing Then
                            drPreviousSortColumn.Attributes("sort").Value = "none"
                        End If
                        drSelectedColumn.Attributes("sort").Value = NewSortType
                        UpdateUserGridConfig(ResultID, UserRef, xmlDoc.InnerXml)
                    End If
                End With
            Catch ex As Exception
                DataAccess.RecordToErrorTextFile(ex, _DBSetting, "UpdateUserGridConfigSort failed")
            Finally
                xmlDoc = Nothing
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Changes grid config for all users
    ''' Failure will not return error as GridConfig should be able to default back
    ''' </summary>
    Public Function UpdateGridConfigForAllUsers(ByVal resultID As Integer, _
                                                ByVal currentUserRef As String, _
                                                ByVal updatedConfigXml As String) As Boolean
        ' Stays True on every path except a logged exception, so a server-side failure that exits
        ' the loop below still reports success.
        Dim result As Boolean = True

        ' The loop stands in for a retry label: Continue Do repeats the server call and Exit Do
        ' ends it.
        Do
            Try
                ' This always calls the web service, whatever the DBSetting Method is.
                With DataAccess.GetWS(_DBSetting)
                    Dim sr As SaveResult = .SaveGridConfigForAllUsers(Publics.LoginToken.GetToken(), _
                                                                      currentUserRef, _
                                                                      resultID, _
                                                                      updatedConfigXml)
                    If Not sr.Success Then
                        ' Reports the server failure to the user, then exits the loop without
                        ' changing the local rows.
                        MessageBox.Show("Error on server, data not saved", "Error occurred while saving grid config for all users", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Do
                    End If

                    ' After the server accepts the change, the same XML is copied into the local
                    ' default row and this user's row, then saved; the Boolean returned by
                    ' SaveGridConfig is not checked.
                    UpdateGridConfig(resultID, currentUserRef, updatedConfigXml)
                    UpdateUserGridConfig(resultID, currentUserRef, updatedConfigXml)
                    ' An exception thrown by these local steps reaches the same Catch, so choosing
                    ' Retry there repeats the server call as well.
                    SaveGridConfig(currentUserRef)
                End With
                Exit Do
            Catch ex As Exception
                If DataAccess.isConnectionError(ex.Message) Then
                    If MessageBox.Show("Unable to connect to the remote server. Please check you are connected to the internet.", "Save Grid Config for all users failed", MessageBoxButtons.RetryCancel, MessageBoxIcon.Error) = DialogResult.Retry Then
                        Continue Do
                    End If
                End If

                If DataAccess.isTokenError(ex.Message) Then
                    ' A renewed token repeats the whole call without asking the user.
                    If Publics.LoginToken.ReNewExpiredToken = True Then
                        Continue Do
                    End If
                End If

                DataAccess.RecordToErrorTextFile(ex, _DBSetting, "WS SaveGridConfigForAllUsers failed")
                Return False
            End Try
        Loop

        Return result
    End Function

    ''' <summary>
    ''' Asks the server to create the user's grid config rows. It only acts when Method is "WS";
    ''' otherwise it does nothing.
    ''' </summary>
    Public Sub AddUserGridConfigRows(ByVal UserRef As String)
        Dim Result As Boolean = False

        If _DBSetting.Method = "WS" Then
            With DataAccess.GetWS(_DBSetting)
RetrySave:
                Try
                    Dim sr As SaveResult = .AddUserGridConfigRows(Publics.LoginToken.GetToken(), UserRef)
                    ' The result is kept only in a local variable, so callers learn of failure
                    ' only through SystemErrorMessage.
                    Result = sr.Success

                    If sr.Success = False Then
                        _LastError = "Unknown error on server, usergridconfig data not saved"
                        _UserErrorMessage = _LastError
                    End If
                Catch ex As Exception
                    _LastError = ex.ToString
                    If DataAccess.isConnectionError(ex.Message) Then
                        ' Same two-prompt retry pattern as SaveGridConfig, but after the final
                        ' cancel nothing is dumped to a file.
                        If DataAccess.MsgBox("Unable to connect to the remote server, Please check you are connected to the internet.", MsgBoxStyle.RetryCancel, "Save Grid Config Failed") = MsgBoxResult.Retry Then
                            GoTo RetrySave
                        End If

                        If DataAccess.MsgBox("Click Retry to save the data, Click Cancel to delete the data you have entered, Please check you are connected to the internet.", MsgBoxStyle.RetryCancel, "Unable to connect to the remote server") = MsgBoxResult.Retry Then
                            GoTo RetrySave
                        Else
                            _UserErrorMessage = "Failed To save User Grid Config changes"
                        End If
                    End If

                    If DataAccess.isTokenError(ex.Message) Then
                        If Publics.LoginToken.ReNewExpiredToken() Then
                            GoTo RetrySave
                        End If
                    End If

                    ' After logging, the Sub returns normally, so the caller is not told about the
                    ' failure.
                    DataAccess.RecordToErrorTextFile(ex, _DBSetting, "WS AddUserGridConfigRows failed")
                End Try
            End With
        End If
    End Sub

    ''' <summary>
    ''' Asks the server to delete the user's grid config rows and does not touch the local dataset.
    ''' It only acts when Method is "WS".
    ''' </summary>
    Public Sub DeleteUserGridConfigRows(ByVal UserRef As String)
        Dim Result As Boolean = False

        If _DBSetting.Method = "WS" Then
            With DataAccess.GetWS(_DBSetting)
RetryDelete:
                Try
                    Dim sr As SaveResult = .DeleteUserGridConfigRows(Publics.LoginToken.GetToken(), UserRef)
                    Result = sr.Success

                    If sr.Success = False Then
                        _LastError = "Unknown error on server, usergridconfig data has not been deleted"
                        _UserErrorMessage = _LastError
                    End If
                Catch ex As Exception
                    _LastError = ex.ToString
                    If DataAccess.isConnectionError(ex.Message) Then
                        If DataAccess.MsgBox("Unable to connect to the remote server, Please check you are connected to the internet.", MsgBoxStyle.RetryCancel, "Save Grid Config Failed") = MsgBoxResult.Retry Then
                            GoTo RetryDelete
                        End If

                        ' A second cancel records a user message, after which the token check and
                        ' logging still run.
                        If DataAccess.MsgBox("Click Retry to try again, Click Cancel abort the operation, Please check you are connected to the internet.", MsgBoxStyle.RetryCancel, "Unable to connect to the remote server") = MsgBoxResult.Retry Then
                            GoTo RetryDelete
                        Else
                            _UserErrorMessage = "Failed To delete User Grid Config data"
                        End If
                    End If

                    If DataAccess.isTokenError(ex.Message) Then
                        If Publics.LoginToken.ReNewExpiredToken() Then
                            GoTo RetryDelete
                        End If
                    End If

                    ' As with adding rows, the error is logged and swallowed; only _LastError
                    ' shows that the delete failed.
                    DataAccess.RecordToErrorTextFile(ex, _DBSetting, "WS DeleteUserGridConfigRows failed")
                End Try
            End With
        End If
    End Sub


#End Region
End Class
