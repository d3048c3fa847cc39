' Loads, edits, audits and saves one branch's compliance data, meaning its Firms and AdvisorAudit
' tables, held in the typed ComplianceData set in the public data field. LoadBranch fills that set
' either through the web service or through DBtableAccess, depending on DBSetting.Method. Callers
' then edit rows directly, or through CreateFirm and AddAdvisorAudit. SaveBranch later takes the
' pending changes, writes SystemAudit rows for them, and sends them back the same way. The loaded
' branch name is the state that ties these steps together. Failures set a user-facing and a system
' error message instead of throwing, except in AddAdvisorAudit.
Imports System.Text
Imports crmDBA.DataAccess
Imports crmDBA.Publics

Namespace Compliance
Public Class BranchInformation

    Private m_DBsetting As DBSetting
    Private m_CurrentUserRef As String
    Private m_CurrentLoadedBranch As String
    Private m_LastUserError As String
    Private m_LastSystemError As String

    Public data As New ComplianceData

    ''' <summary>
    ''' Sets the current branch without loading anything, so a following AddAdvisorAudit or
    ''' SaveBranch works against this new, unsaved firm.
    ''' </summary>
    Public Function CreateFirm(branch As String) As ComplianceData.FirmsRow
        Dim me_firm = data.Firms.NewFirmsRow
        me_firm.UID = uniqueKey()
        me_firm.Branch = branch
        data.Firms.AddFirmsRow(me_firm)
        m_CurrentLoadedBranch = branch
        Return me_firm
    End Function


    ''' <summary>
    ''' Loads the branch and deletes the first Firms row, then saves at once. An unknown branch only
    ''' sets the user error and returns False.
    ''' </summary>
    Public Function DeleteFirm(branch As String) As Boolean
        If LoadBranch(branch) Then
            data.Firms(0).Delete()
            Return SaveBranch()
        Else
            m_LastUserError = "Branch not found"
            Return False
        End If
    End Function

    ''' <summary>
    ''' Creates an outstanding "Visit" audit for the current branch. It throws instead of returning
    ''' an error, so a branch must first be loaded or created. The row is only added to the dataset;
    ''' SaveBranch must be called to persist it.
    ''' </summary>
    Public Function AddAdvisorAudit() As ComplianceData.AdvisorAuditRow
        If m_CurrentLoadedBranch = "" Then
            Throw New Exception("No branch loaded")
        End If
        Dim newAdvisorAudit = Me.data.AdvisorAudit.NewAdvisorAuditRow
        newAdvisorAudit.UID = uniqueKey()

        newAdvisorAudit.Branch = m_CurrentLoadedBranch
        newAdvisorAudit.Status = "Outstanding"
        newAdvisorAudit.AuditType = "Visit"

        Me.data.AdvisorAudit.AddAdvisorAuditRow(newAdvisorAudit)
        Return newAdvisorAudit
    End Function

    ''' <summary>
    ''' Besides storing its own settings, the constructor pushes the DB setting to LoginToken and,
    ''' when a token is given, sets that token, so it changes what later LoginToken calls use.
    ''' </summary>
    Public Sub New(ByVal DBvalue As DBSetting, ByVal CurrentUserRef As String, Optional ByVal token As String = "")
        m_CurrentUserRef = CurrentUserRef
        m_DBsetting = DBvalue
        LoginToken.m_DBvalue = DBvalue
        If token <> "" Then LoginToken.SetToken(token)
    End Sub

    ''' <summary>
    ''' Returns True without reloading when the branch is already current. Before switching
    ''' branches, unsaved edits are saved first, and a failed save cancels the load so those edits
    ''' stay in memory.
    ''' </summary>
    Public Function LoadBranch(branch As String) As Boolean
        Dim loaded As Boolean
        If m_CurrentLoadedBranch = branch Then
            Return True
        End If
        If Data.HasChanges Then
            If Not SaveBranch() Then
                Return False
            End If
        End If

        If m_DBsetting.Method = "WS" Then
            Try
                Dim ws = DataAccess.GetWS(m_DBsetting)
                data = ws.ComplianceLoadBranch(LoginToken.GetToken(), branch)
                ws = Nothing
            Catch ex As Exception
                m_LastSystemError = ex.ToString
                DataAccess.RecordToErrorTextFile(ex, m_DBsetting, "Error loading compliance data from web")
                Return False
            End Try
            ' A Nothing result from the service is replaced with an empty set. loaded stays False,
            ' so the row-count check below clears the current branch.
            If data Is Nothing Then
                m_LastUserError = "Problem loading database, Please check your internet connection and/or your firewall settings"
                data = New ComplianceData
            Else
                loaded = True
            End If
        Else
            loaded = FillDatasetBranch(branch)
        End If

        ' An empty first table counts as "branch not found" even when the load itself worked, and
        ' the current branch is cleared.
        If data.Tables(0).Rows.Count = 0 Then
            m_CurrentLoadedBranch = ""
            Return False

        End If

        If loaded Then
            m_CurrentLoadedBranch = branch
        End If

        Return loaded
    End Function

    ''' <summary>
    ''' Writes one SystemAudit row for each changed column of dataRow. The four created/modified
    ''' metadata columns are skipped. columnName names the column whose value labels the row in
    ''' ItemChanged.
    ''' </summary>
    Private Sub AddFirmsAudit(batchId As String, dataRow As DataRow, columnName As String, type As String)

        For Each column As DataColumn In dataRow.Table.Columns

            ' ignore the modified meta data columns...
            If String.Compare(column.ColumnName, "Last_Modified_Date", True) = 0 Then Continue For
            If String.Compare(column.ColumnName, "Last_Modified_By", True) = 0 Then Continue For
            If String.Compare(column.ColumnName, "Created_Date", True) = 0 Then Continue For
            If String.Compare(column.ColumnName, "Created_By", True) = 0 Then Continue For

            Dim itemChanged As String = Nothing

            Select Case dataRow.RowState
                Case DataRowState.Added
                    ' Columns whose dbS rendering is the literal '' are not logged for added rows.
                    If DataAccess.dbS(dataRow(column.Ordinal)).Equals("''") Then
                        Continue For
                    End If
                    If Not columnName Is Nothing Then
                        itemChanged = dataRow(columnName).ToString
                    End If
                    Me.InsertSystemAuditLog(batchId, SystemAuditLogLastUpdatedBy(m_CurrentUserRef), itemChanged, type, column.ColumnName, "Row Added", DataAccess.dbnonull(dataRow.Item(column.Ordinal)), dataRow.RowState)

                Case DataRowState.Deleted
                    ' A deleted row only exposes its Original version, so both the skip test and
                    ' the logged value read from DataRowVersion.Original.
                    If DataAccess.dbS(dataRow(column.Ordinal, DataRowVersion.Original)).Equals("''") Then
                        Continue For
                    End If
                    If Not columnName Is Nothing Then
                        itemChanged = DataAccess.dbnonull(dataRow.Item(columnName, DataRowVersion.Original))
                    End If
                    Me.InsertSystemAuditLog(batchId, SystemAuditLogLastUpdatedBy(m_CurrentUserRef), itemChanged, type, column.ColumnName, DataAccess.dbnonull(dataRow(column.Ordinal, DataRowVersion.Original)), "Row Deleted", dataRow.RowState)

                Case DataRowState.Modified
                    ' Logs only a real change after trimming, so "Smith " changed to "Smith" is
                    ' ignored. A change from '' to a value that is '' once spaces are removed is
                    ' also ignored.
                    If DataAccess.dbS(dataRow(column.Ordinal, DataRowVersion.Original)).Trim <> DataAccess.dbS(dataRow(column.Ordinal)).Trim AndAlso Not (DataAccess.dbS(dataRow(column.Ordinal, DataRowVersion.Original)).Trim.Equals("''") And DataAccess.dbS(dataRow(column.Ordinal)).Replace(" ", "").Equals("''")) Then
                        If Not columnName Is Nothing Then
                            itemChanged = dataRow(columnName).ToString
                        End If
                        Me.InsertSystemAuditLog(batchId, SystemAuditLogLastUpdatedBy(m_CurrentUserRef), itemChanged, type, column.ColumnName, DataAccess.dbnonull(dataRow.Item(column.Ordinal, DataRowVersion.Original)), DataAccess.dbnonull(dataRow.Item(column.Ordinal)), dataRow.RowState)
                    End If
            End Select
        Next column

    End Sub

    ''' <summary>
    ''' Looks up the user's name for the audit. Any failure, including a non-string result, is
    ''' swallowed and gives Nothing.
    ''' </summary>
    Private Function SystemAuditLogLastUpdatedBy(ByVal ref As String) As String
        Dim lastUpdated As String = Nothing

        Try
            lastUpdated = DirectCast(RunSQLScalar("SELECT User_Name FROM Users WHERE UserRef = " & dbS(ref), m_DBsetting), String)
        Catch objException As Exception
        End Try

        Return lastUpdated
    End Function

    ''' <summary>
    ''' ItemChanged is added to both the column list and the value list only when it is not Nothing,
    ''' which keeps the two lists aligned. RecordState is stored as the enum name, for example
    ''' 'Modified'.
    ''' </summary>
    Private Sub InsertSystemAuditLog(ByVal BatchId As String, _
                                              ByVal AmendingUserID As String, _
                                              ByVal ItemChanged As String, _
                                              ByVal Type As String, _
                                              ByVal Field As String, _
                                              ByVal OrigValue As String, _
                                              ByVal Value As String, _
                                              ByVal Recordstate As DataRowState)
        Dim command As New StringBuilder

        With command
            .Append("INSERT INTO [SystemAudit](")
            .Append("[Type],")
            .Append("[BatchId],")
            .Append("[CreatedDateTime],")
            .Append("[Amending_User],")
            If Not ItemChanged Is Nothing Then .Append("[ItemChanged],")
            .Append("[Field],")
            .Append("[OriginalValue],")
            .Append("[NewValue],")
            .Append("[RecordState]")
            .Append(") VALUES(")
            .Append(dbS(Type))
            .Append(",")
            .Append(dbS(BatchId))
            .Append(",")
            .Append(DataAccess.dbDf(Now))
            .Append(",")
            .Append(dbS(AmendingUserID))
            .Append(",")
            If Not ItemChanged Is Nothing Then
                .Append(dbS(ItemChanged))
                .Append(",")
            End If
            .Append(dbS(Field))
            .Append(",")
            .Append(dbS(Chop(OrigValue)))
            .Append(",")
            .Append(dbS(Chop(Value)))
            .Append(",'")
            .Append(Recordstate.ToString)
            .Append("')")
        End With

        DataAccess.RunSQL(command.ToString, m_DBsetting)
    End Sub
    ''' <summary>
    ''' Values shorter than 126 characters pass through unchanged. A 125-character value stays
    ''' whole, while a 126-character value becomes its first 124 characters.
    ''' </summary>
    Private Function Chop(value As String) As String
        If value Is Nothing OrElse value.Length < 126 Then Return value
        Return value.Substring(0, 124)

    End Function
    ''' <summary>
    ''' Sends only GetChanges() to the store. All changed rows share one batchId, so their audit
    ''' entries can be grouped. On success AcceptChanges clears HasChanges. On failure the changes
    ''' stay pending, so a later LoadBranch will try to save them again.
    ''' </summary>
    Public Function SaveBranch() As Boolean
        If Not Data.HasChanges Then Return True
        If Data.HasChanges Then
            Dim ds = data.GetChanges()
            DataAccess.UpdateModifedRows(ds, m_CurrentUserRef)

            Dim batchId = DataAccess.uniqueKey()
            ' Create the audit logs for the system table before the save...
            For Each dataRow As DataRow In ds.Tables(0).Rows
                AddFirmsAudit(batchId, dataRow, "CompanyName", "Firms")
            Next

            Dim result = False

            If m_DBsetting.Method = "WS" Then
                Dim ws = DataAccess.GetWS(m_DBsetting)
                ' The loop repeats the service call after the user clicks Retry or after the
                ' expired token is renewed. Any other failure logs the error, writes the whole
                ' dataset to an XML file in TempFilePath, and returns False.
                While True
                    Try
                        Dim saveResult = ws.ComplianceSaveBranch(LoginToken.GetToken(), m_CurrentLoadedBranch, ds)
                        result = saveResult.Success
                        If Not saveResult.Success Then
                            m_LastSystemError = saveResult.LastError
                            m_LastUserError = "Unknown error on server, data not saved"
                            Return False
                        End If
                    Catch ex As Exception
                        m_LastSystemError = ex.ToString
                        If isConnectionError(ex.Message) Then
                            If MsgBox("Unable to connect to the remote server, Please check you are connected to the internet.", MsgBoxStyle.RetryCancel, "Save Contact Failed") = vbRetry Then
                                Continue While
                            End If
                            If MsgBox("Click Retry to save the data, Click Cancel to delete the data you have entered, Please check you are connected to the internet.", MsgBoxStyle.RetryCancel, "Unable to connect to the remote server") = vbRetry Then
                                Continue While
                            End If
                            ' Execution falls through to the token check and the backup below
                            ' after the user cancels both prompts.
                            m_LastUserError = "Failed To save contact changes"
                        End If
                        If isTokenError(ex.Message) Then
                            If LoginToken.ReNewExpiredToken() Then
                                Continue While
                            End If
                        End If
                        RecordToErrorTextFile(ex, m_DBsetting, "WS saveContact failed") ' we want to know about this.

                        ' FOR NOW, do an emergency backup of data here
                        data.WriteXml(m_DBsetting.TempFilePath + m_CurrentLoadedBranch + " Unsaved compliance Changes.xml")
                        Return False
                    End Try
                    Exit While
                End While
            Else
                result = FillDatasetBranch(m_CurrentLoadedBranch, ds)
                If Not result Then Return False
            End If
            data.AcceptChanges()
            Return result
        End If
    End Function

    ''' <summary>
    ''' Reads both tables for the branch into a fresh ComplianceData. When ChangedDataToSave is
    ''' given, it then saves those changes through the same DBtableAccess. On success the public
    ''' data is replaced with the freshly read set. On failure data keeps its previous contents, and
    ''' any unsaved changes are written to XML.
    ''' </summary>
    Public Function FillDatasetBranch(ByVal branch As String, Optional ByVal ChangedDataToSave As DataSet = Nothing) As Boolean
        Dim tableAccess As New DBtableAccess(m_DBsetting)
        tableAccess.TempDS = New ComplianceData

        tableAccess.AddTable("Firms")
        tableAccess.AddTable("AdvisorAudit")
        Try
            tableAccess.Read("select * from [TABLE] where Branch = ", branch)
            If Not IsNothing(ChangedDataToSave) Then tableAccess.Save(ChangedDataToSave)
        Catch ex As Exception
            Dim errorText = "Error in Function FillDataset on table " & tableAccess.CurrentTable.TableName & ", branch " & branch
            DataAccess.RecordToErrorTextFile(ex, m_DBsetting, errorText)
            If Not IsNothing(ChangedDataToSave) Then
                ChangedDataToSave.WriteXml(m_DBsetting.TempFilePath + "Compliance error on branch " + branch + ".xml")
            End If
            m_LastSystemError = errorText & ex.ToString
            m_LastUserError = "Error saving Compliance information, please see error log for more details"
            tableAccess.Close()
            Return False
        End Try
        tableAccess.Close()
        data = tableAccess.TempDS
        TrimDB(data)
        Return True
    End Function

    Public ReadOnly Property DataHasChanged As Boolean
        Get
            Return data.HasChanges
        End Get
    End Property

    ''' <summary>
    ''' Each read creates a new Search with the current DB setting.
    ''' </summary>
    Public ReadOnly Property Search As Search
        Get
            Return New crmDBA.Compliance.Search(m_DBsetting)
        End Get
    End Property

    Public ReadOnly Property SystemErrorMessage() As String
        Get
            Return m_LastSystemError
        End Get
    End Property

    Public ReadOnly Property UserErrorMessage() As String
        Get
            Return m_LastUserError
        End Get
    End Property

    Public ReadOnly Property Branch As String
        Get
            Return m_CurrentLoadedBranch
        End Get
    End Property

End Class
End Namespace
