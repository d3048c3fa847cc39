' Saves one loaded client's DataSet (DB) and reads and writes its named per-client settings. Save
' is the entry point. It clears this user's product locks and deletes unchanged temp document
' files. It stops on row errors, then calls SetUIDgetHistory to prune rows tied to removed
' products, stamp uid and audit columns and build a history note, and adds a Client2 row if there
' is none. Only the changes are sent, either through SubmitOnline (which first uploads document
' files with SubmitDocumentFiles) or through FillDataset. On success it accepts the changes,
' reloads the data unless closing and deletes leftover unsaved-change XML; on failure it writes
' the data to XML in the temp folder.
Imports GalnoRix.Intergration.Publics
Partial Public Class Client

#Region "Actions"
    ''' <summary>
    ''' Save calls this only when the client row is not deleted, and before GetChanges, so the
    ''' pruned rows and stamped columns end up in the change set that is sent.
    ''' </summary>
    Public Function SetUIDgetHistory() As String
        'sets the client last modified datetime
        'builds a history note describing which tables have changed
        'does not save any data
        If DB.Client(0).RowState <> DataRowState.Deleted Then
            DB.Client(0).Last_Modified_Date = Now
        End If

        Dim historyText As String = String.Empty

        ' Select with CurrentRows returns an array snapshot without deleted rows, so rows can be
        ' rejected or deleted inside the loop. A mortgage detail survives only while
        ' ClientProducts has a non-deleted row for (m_ClientRef, row.ID).
        For Each row As ClientDataSet.MortgageDetailsRow In DB.MortgageDetails.Select("", "", DataViewRowState.CurrentRows)
            Dim tmpProduct As ClientDataSet.ClientProductsRow
            tmpProduct = DB.ClientProducts.FindByClientRefID(m_ClientRef, row.ID)
            If tmpProduct Is Nothing Then
                ' RejectChanges on an Added row removes it from the table outright, so nothing is
                ' sent for a row the server never had. A row that already existed is marked
                ' Deleted so that GetChanges carries the deletion.
                If row.RowState = DataRowState.Added Then
                    row.RejectChanges()
                Else
                    row.Delete()
                End If
            Else
                If tmpProduct.RowState = DataRowState.Deleted Then
                    If row.RowState = DataRowState.Added Then
                        row.RejectChanges()
                    Else
                        row.Delete()
                    End If
                End If
            End If
        Next

        ' Insurance details follow the same rule as mortgage details, keyed by the detail's own
        ' ID.
        For Each row As ClientDataSet.InsuranceDetailsRow In DB.InsuranceDetails.Select("", "", DataViewRowState.CurrentRows)
            Dim tmpProduct As ClientDataSet.ClientProductsRow
            tmpProduct = DB.ClientProducts.FindByClientRefID(m_ClientRef, row.ID)
            If tmpProduct Is Nothing Then
                If row.RowState = DataRowState.Added Then
                    row.RejectChanges()
                Else
                    row.Delete()
                End If
            Else
                If tmpProduct.RowState = DataRowState.Deleted Then
                    If row.RowState = DataRowState.Added Then
                        row.RejectChanges()
                    Else
                        row.Delete()
                    End If
                End If
            End If
        Next
        ' Tasks with no ProductID are always kept; only tasks linked to a missing or deleted
        ' product are dropped.
        For Each row As ClientDataSet.ClientTasksRow In DB.ClientTasks.Select("", "", DataViewRowState.CurrentRows)
            If Not row.IsProductIDNull Then
                Dim tmpProduct As ClientDataSet.ClientProductsRow
                tmpProduct = DB.ClientProducts.FindByClientRefID(m_ClientRef, row.ProductID)
                If tmpProduct Is Nothing Then
                    If row.RowState = DataRowState.Added Then
                        row.RejectChanges()
                    Else
                        row.Delete()
                    End If
                Else
                    If tmpProduct.RowState = DataRowState.Deleted Then
                        If row.RowState = DataRowState.Added Then
                            row.RejectChanges()
                        Else
                            row.Delete()
                        End If
                    End If
                End If
            End If
        Next

        ' Admin rows are always deleted rather than rejected; Delete on an Added row also detaches
        ' it, so the effect matches the loops above.
        For Each row As ClientDataSet.ClientAdminRow In DB.ClientAdmin.Select("", "", DataViewRowState.CurrentRows)
            Dim tmpProduct As ClientDataSet.ClientProductsRow
            tmpProduct = DB.ClientProducts.FindByClientRefID(m_ClientRef, row.ProductID)
            If tmpProduct Is Nothing Then
                row.Delete()
            Else
                If tmpProduct.RowState = DataRowState.Deleted Then
                    row.Delete()
                End If
            End If
        Next
        historyText = String.Empty
        Dim table As DataTable
        For Each table In DB.Tables
            Dim row As DataRow
            ' Deleted rows are tested first because reading uid or any other field of a deleted
            ' row's current version throws. Every table in the dataset must have a uid column;
            ' the created and modified stamps are written where the table keeps them
            ' (CommissionSplit keeps none).
            For Each row In table.Rows
                If row.RowState = DataRowState.Deleted Then
                    historyText &= table.TableName & " Deleted, "
                ElseIf row.RowState = DataRowState.Modified Or row.RowState = DataRowState.Added Then
                    ' A uid that is null or empty gets a fresh key, so every added or modified row
                    ' is saved with one.
                    If IsDBNull(row("uid")) Then row("uid") = DataAccess.uniqueKey
                    If row("uid") = "" Then row("uid") = DataAccess.uniqueKey
                    ' Created_Date and Created_By are filled only when null, which keeps the first
                    ' creator. The Last_Modified pair is overwritten on every save; tables with
                    ' Created_Date are assumed to have all four columns.
                    If table.Columns.Contains("Created_Date") Then
                        If IsDBNull(row("Created_Date")) Then row("Created_Date") = Now
                        If IsDBNull(row("Created_By")) Then row("Created_By") = m_UserRef
                        row.Item("Last_Modified_Date") = Now
                        row.Item("Last_Modified_By") = m_UserRef
                    End If

                    ' Changes to these tables are stamped but left out of the note; deletions in
                    ' any table are still reported above. Example: one modified MortgageDetails
                    ' row and one added ClientTasks row give "MortgageDetails Modified,
                    ' ClientTasks Added, ", in the order of DB.Tables.
                    Select Case table.TableName
                        Case "History"
                        Case "ClientCustom"
                        Case "Client"
                        Case "Client2"
                        Case "SalesInfo"
                        Case "ProductCommission"
                        Case Else
                            historyText &= table.TableName & " " & row.RowState.ToString & ", "
                    End Select
                End If
            Next
        Next
        Return historyText
    End Function
    ''' <summary>
    ''' Only unchanged documents lose their temp copies; added or modified ones keep theirs so that
    ''' SubmitDocumentFiles can upload them.
    ''' </summary>
    Private Sub CleanTempfolder()
        'loop through documents and clear off the readonly attribute so the file can be deleted.
        Dim DR As ClientDataSet.DocumentsRow
        For Each DR In DB.Documents.Rows
            If DR.RowState = DataRowState.Unchanged Then
                Dim FileName As String = GetTempPath() & DR.DocRef & "." & DR.ext

                ' Each pass makes one delete attempt. Success exits the loop. A file held by
                ' another process can be retried at the user's choice. Cancel or any other error
                ' reaches the Exit While below and leaves the file in place.
                While System.IO.File.Exists(FileName)
                    Try
                        SetAttr(FileName, vbNormal)
                        System.IO.File.Delete(FileName)
                        Exit While
                    Catch ex As Exception
                        ' The in-use case is detected by matching the exception text, so only that
                        ' English wording triggers the retry prompt.
                        If ex.ToString.LastIndexOf("being used by another process") <> -1 Then
                            If DataAccess.MsgBoxFileOpen(DR.Description) = MsgBoxResult.Retry Then
                                'Try again
                                Continue While
                            End If
                        End If
                    End Try
                    Exit While
                End While
            End If
        Next

    End Sub
    ''' <summary>
    ''' Called only after a successful save, so a change file from an earlier failure does not
    ''' outlive the data it held.
    ''' </summary>
    Private Sub DeleteUnsavedChangesXML()
        ' SubmitOnline writes the first change file when a save fails, LocalSave the second.
        For Each ChangesFile As String In New String() {m_DBsetting.TempFilePath & m_ClientRef & " Unsaved Client Changes.xml", m_DBsetting.TempFilePath & m_ClientRef & " T Unsaved Client Changes.xml"}
            If System.IO.File.Exists(ChangesFile) Then
                System.IO.File.Delete(ChangesFile)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns True when no client is loaded or nothing changed. Returns False on row errors or a
    ''' failed submit, with m_lastError set on the error paths.
    ''' </summary>
    Public Function Save(Optional ByVal SaveAndClose As Boolean = False, Optional ByVal historyNotes As String = "", Optional ByVal ShowErrors As Boolean = True) As Boolean
        If DB.Client.Rows.Count = 0 Then Return True
        Dim result As Boolean
        'make sure there are no ones currently locked by this user
        For Each row As ClientDataSet.ClientProductsRow In DB.ClientProducts.Select
            If row.LockedBy = m_UserRef Then
                row.SetLockedByNull()
                row.SetLockDateTimeNull()
            End If
        Next
        If Not ClientMode Then CleanTempfolder()

        ' The RowError texts of all tables are joined with no separator and nothing is sent.
        If DB.HasErrors Then
            Dim errors As String = String.Empty
            For Each tab As DataTable In DB.Tables
                For Each row As DataRow In tab.Rows
                    If row.HasErrors = True Then errors &= row.RowError
                Next
            Next
            m_lastError = errors
            If ShowErrors Then DataAccess.MsgBox(errors, MsgBoxStyle.OkOnly, "Save Client Failed")
            result = False
        ElseIf DB.HasChanges Then

            Dim History As String = ""
            If DB.Client(0).RowState <> DataRowState.Deleted Then

                ' Runs before SetUIDgetHistory so its commission edits are stamped and included in
                ' the change set.
                UpdateCurrentSalesInfoRowCommissionValues()

                History = SetUIDgetHistory() & historyNotes

            End If
            ' SetUIDgetHistory has already run, so this new Client2 row is given its uid and audit
            ' stamps here.
            If DB.Client2.Rows.Count = 0 Then
                Dim rcli As ClientDataSet.Client2Row = DB.Client2.NewClient2Row()
                rcli.ClientRef = m_ClientRef
                rcli.UID = DataAccess.uniqueKey
                rcli("Created_Date") = Now
                rcli("Created_By") = m_UserRef
                rcli("Last_Modified_Date") = Now
                rcli("Last_Modified_By") = m_UserRef
                DB.Client2.AddClient2Row(rcli)
                rcli = Nothing
            End If

            ' The history row below goes only into dbChanges, so DB holds it only after GetData
            ' reloads.
            Dim dbChanges As ClientDataSet = DB.GetChanges
            Dim CurrentPipelineCode As String = ""
            Dim OrigPipelineCode As String = ""

            ' Example: original "A" and current "B" append "Pipeline change from A to B", and the
            ' history row carries both codes. Equal codes blank both. An added Client2 row has no
            ' original version, so only the current code is kept.
            CurrentPipelineCode = DataAccess.dbnonull(DB.Client2(0)("PipelineCode", DataRowVersion.Current))
            If DB.Client2(0).RowState <> DataRowState.Added Then
                OrigPipelineCode = DataAccess.dbnonull(DB.Client2(0)("PipelineCode", DataRowVersion.Original))
                If OrigPipelineCode = CurrentPipelineCode Then
                    CurrentPipelineCode = ""
                    OrigPipelineCode = ""
                Else
                    History &= "Pipeline change from " & OrigPipelineCode & " to " & CurrentPipelineCode
                End If
            End If
            If History <> "" Then dbChanges.History.AddHistoryRow(m_ClientRef, DataAccess.uniqueKey, Now, m_UserRef, Now, m_UserRef, History, crmSource.System, OrigPipelineCode, CurrentPipelineCode)
            Dim isSaved As Boolean
            ' Method "WS" sends through the web service; any other method goes through
            ' FillDataset.
            If m_DBsetting.Method = "WS" Then
                If SubmitOnline(dbChanges, ShowErrors) Then
                    isSaved = True
                Else
                    ' The full DB is written because SubmitOnline writes only the change set, and
                    ' only when an exception occurs.
                    DB.WriteXml(m_DBsetting.TempFilePath & m_ClientRef & " Unsaved Client Full.xml")
                    result = False
                End If
            Else
                isSaved = FillDataset(dbChanges, True)
            End If

            If isSaved Then
                ' AcceptChanges must come before GetData and before any later Save, or the same
                ' changes would be sent again.
                DB.AcceptChanges()
                If Not SaveAndClose Then GetData()
                DeleteUnsavedChangesXML()
                result = True
            End If
        Else
            result = True
        End If

        ' This runs whether or not the save succeeded: the lock is released and the loaded data is
        ' discarded. A failed save first leaves the full dataset on disk.
        If SaveAndClose Then
            If Not result Then DB.WriteXml(m_DBsetting.TempFilePath & m_ClientRef & " Unsaved Client Full.xml")
            ReleaseLock()
            m_ClientRef = ""
            DB = New ClientDataSet
        End If
        Return result
    End Function
    ''' <summary>
    ''' The row goes into DB only and is sent with the next Save that finds changes.
    ''' </summary>
    Public Sub AddHistory(ByVal notes As String)
        DB.History.AddHistoryRow(m_ClientRef, DataAccess.uniqueKey, Now, m_UserRef, Now, m_UserRef, notes, crmSource.System, "", "")
    End Sub
    ''' <summary>
    ''' Settings are keyed by (m_ClientRef, SettingName). Setting an absent name to "" creates no
    ''' row. An existing value is written only when it differs, so an equal value leaves the row
    ''' Unchanged.
    ''' </summary>
    Public Sub SetDataValue(ByVal SettingName As String, ByVal value As String)
        Dim row As ClientDataSet.ClientDataRow
        row = DB.ClientData.FindClientDataRow(m_ClientRef, SettingName)
        If row Is Nothing And value = "" Then Return
        If row Is Nothing Then
            row = DB.ClientData.NewClientDataRow
            row.ClientRef = m_ClientRef
            row.UID = DataAccess.uniqueKey
            row.FieldName = SettingName
            DB.ClientData.AddClientDataRow(row)
        End If
        If row.FieldValue <> value Then
            row.FieldValue = value
        End If
        row = Nothing
    End Sub
    ''' <summary>
    ''' A missing setting reads as "", which the typed getters below turn into their defaults.
    ''' </summary>
    Public Function GetDataValue(ByVal SettingName As String) As String
        Dim row As ClientDataSet.ClientDataRow
        row = DB.ClientData.FindClientDataRow(m_ClientRef, SettingName)
        If row Is Nothing Then Return ""
        Return row.FieldValue
    End Function

    ''' <summary>
    ''' Empty or unparsable text gives 0; Decimal.Parse follows the current culture.
    ''' </summary>
    Public Function GetDecimalDataValue(ByVal SettingName As String) As Decimal
        Dim ss As String
        ss = GetDataValue(SettingName)
        If ss = "" Then Return 0
        Dim dd As Decimal
        Try
            dd = Decimal.Parse(ss)
        Catch ex As Exception
            dd = 0
        End Try
        Return dd
    End Function
    ''' <summary>
    ''' VB's implicit string-to-Date conversion is used. Empty or unconvertible text returns
    ''' Nothing, which is Date.MinValue.
    ''' </summary>
    Public Function GetDateDataValue(ByVal SettingName As String) As Date
        Dim ss As String
        ss = GetDataValue(SettingName)
        If ss = "" Then Return Nothing
        Dim dd As Date
        Try
            dd = ss
        Catch ex As Exception
            dd = Nothing
        End Try
        Return dd
    End Function
    ''' <summary>
    ''' VB's implicit conversion accepts "True"/"False" and numeric text, where non-zero is True.
    ''' Anything else gives False.
    ''' </summary>
    Public Function GetBooleanDataValue(ByVal SettingName As String) As Boolean
        Dim ss As String
        ss = GetDataValue(SettingName)
        If ss = "" Then Return False
        Dim bb As Boolean
        Try
            bb = ss
        Catch ex As Exception
            bb = False
        End Try
        Return bb
    End Function
#End Region

    ''' <summary>
    ''' Returns the row's Gross_Amount only when its Basis text matches the requested basis, and 0
    ''' otherwise. Indemnity accepts both "Indemnity" and "Non_indemnity". A null or unparsable
    ''' amount gives 0 because TryParse leaves value at 0.
    ''' </summary>
    Private Shared Function CommissionRowToGrossAmount(ByRef commission As DataRow, ByRef Basis As Client.CommissionBasis) As Decimal
        Select Case Basis
            Case Client.CommissionBasis.Client_Fee
                If DataAccess.dbnonull(commission("Basis")) = "Client Fee" Then
                    Dim value As Decimal
                    Decimal.TryParse(commission("Gross_Amount").ToString, value)
                    Return value
                End If
            Case Client.CommissionBasis.Proc_Fee
                If DataAccess.dbnonull(commission("Basis")) = "Proc Fee" Then
                    Dim value As Decimal
                    Decimal.TryParse(commission("Gross_Amount").ToString, value)
                    Return value
                End If
            Case Client.CommissionBasis.Indemnity
                If DataAccess.dbnonull(commission("Basis")) = "Indemnity" Or _
                DataAccess.dbnonull(commission("Basis")) = "Non_indemnity" Then
                    Dim value As Decimal
                    Decimal.TryParse(commission("Gross_Amount").ToString, value)
                    Return value
                End If
        End Select
        Return 0
    End Function

    ''' <summary>
    ''' Example: commission rows Proc Fee 300, Client Fee 500 and Indemnity 200 give 300 for
    ''' Proc_Fee, 500 for Client_Fee and 200 for Indemnity.
    ''' </summary>
    Public Function GetCommissionGrossAmount(ByVal productUID As String, ByVal Basis As Client.CommissionBasis) As Decimal
        Dim commissionsDs = GetComsByProduct(productUID)
        Dim total As Decimal
        For Each row As DataRow In commissionsDs.Tables(0).Rows
            total += CommissionRowToGrossAmount(row, Basis)
        Next
        Return total
    End Function

    ''' <summary>
    ''' clientFee True sums Net_Amount over "Client Fee" rows only; False sums every other row.
    ''' Example: Client Fee net 400, Proc Fee 270 and Indemnity 180 give 400 or 450. Null net
    ''' amounts count as 0.
    ''' </summary>
    Public Function GetCommissionNetAmount(ByVal productId As String, ByVal clientFee As Boolean) As Decimal
        Dim commissionsDs = GetComsByProduct(productId)
        Dim total As Decimal = 0
        For Each row As DataRow In commissionsDs.Tables(0).Rows
            If (Not clientFee And DataAccess.dbnonull(row("Basis")) <> "Client Fee") Or (clientFee And DataAccess.dbnonull(row("Basis")) = "Client Fee") Then
                total += IIf(row("Net_Amount") Is System.DBNull.Value, 0D, row("Net_Amount"))
            End If
        Next
        commissionsDs = Nothing
        Return total
    End Function


#Region "Submit"
    ''' <summary>
    ''' Returns the server's Success flag. Connection and token errors can loop back for another
    ''' attempt; other failures return False.
    ''' </summary>
    Public Function SubmitOnline(ByRef dbChanges As ClientDataSet, Optional ByVal ShowErrors As Boolean = True) As Boolean
        Dim ws As crmWS = DataAccess.GetWS(m_DBsetting)
        Dim dbDocs As DataTable
        ' Nothing when no document was added or modified, which skips the upload step.
        dbDocs = dbChanges.Documents.GetChanges(DataRowState.Added Or DataRowState.Modified)
        If Not dbDocs Is Nothing Then
            ' A failed upload aborts before saveClient2, so the client data is not sent without
            ' its files.
            If Not SubmitDocumentFiles(dbDocs, dbChanges, ws, ShowErrors) Then Return False
        End If

        Do
            Try
                Dim OK As SaveResult = ws.saveClient2(LoginToken.GetToken(), m_ClientRef, dbChanges)
                ' A refusal from the server records its error and returns False without writing
                ' the change file; only exceptions write it.
                If Not OK.Success Then
                    m_lastError = OK.LastError
                Else
                    ' Temp copies of uploaded documents are removed only once the server accepts
                    ' the save; delete errors are ignored.
                    If Not dbDocs Is Nothing Then
                        If dbDocs.Rows.Count > 0 Then
                            For Each row As ClientDataSet.DocumentsRow In dbDocs.Rows
                                Try
                                    System.IO.File.Delete(GetTempPath() & row.DocRef & "." & row.ext)
                                Catch ex As Exception
                                End Try
                            Next
                        End If
                    End If


                End If

                Return OK.Success

            Catch ex As Exception
                m_lastError = ex.ToString

                ' Two Retry/Cancel prompts are shown. Retry on either tries again; Cancel on both
                ' falls through to the token check and then to the error path.
                If DataAccess.isConnectionError(ex.Message) Then
                    DataAccess.ShowError(ex, "WS saveClient failed - Connection error")

                    If DataAccess.MsgBox("Unable to connect to the remote server, Please check you are conneted to the internet.", _
                        MsgBoxStyle.RetryCancel, "Save Client Failed") = MsgBoxResult.Retry Then
                        Continue Do
                    Else

                        If DataAccess.MsgBox("Click Retry to save the data, Click Cancel to delete the data you have entered, Please check you are conneted to the internet.", _
                                MsgBoxStyle.RetryCancel, "Unable to connect to the remote server") = MsgBoxResult.Retry Then
                            Continue Do
                        End If
                    End If
                End If
                If DataAccess.isTokenError(ex.Message) Then
                    ' A successful renewal resends with the new token from LoginToken.GetToken.
                    If LoginToken.ReNewExpiredToken Then
                        Continue Do
                    End If
                End If

                DataAccess.ShowError(ex, "WS saveClient failed")
                ' DeleteUnsavedChangesXML removes this file after a later successful save.
                dbChanges.WriteXml(m_DBsetting.TempFilePath & m_ClientRef & " Unsaved Client Changes.xml")
                Return False
            End Try

            Exit Do
        Loop



    End Function

    ''' <summary>
    ''' Uploads the file of each added or changed document (GetTempPath and DocRef.ext), compressed
    ''' as SystemData.Save sends templates, under ClientRef\DocRef.ext: the folder and name that
    ''' LoadDoc asks GetFile2 for. A document whose file is not in the temp folder changed only in
    ''' its details and sends no file. Stops at the first failed upload and returns False.
    ''' </summary>
    Private Function SubmitDocumentFiles(ByVal dbDocs As DataTable, ByVal dbChanges As ClientDataSet, ByVal ws As crmWS, ByVal ShowErrors As Boolean) As Boolean
        For Each row As ClientDataSet.DocumentsRow In dbDocs.Rows
            Dim fileName As String = row.DocRef & "." & row.ext
            ' A document with no temp file changed only in its details and has nothing to upload.
            If Not System.IO.File.Exists(GetTempPath() & fileName) Then Continue For
            Try
                Dim cp As New Compress
                Dim data As Byte() = cp.Compress(DataAccess.ReadFile(GetTempPath() & fileName))
                ' A Nothing result from Compress and a False from UploadFile2 both count as
                ' failure. Files uploaded earlier in this loop stay uploaded.
                If data Is Nothing OrElse Not ws.UploadFile2(LoginToken.GetToken(), row.ClientRef & "\" & fileName, data) Then
                    m_lastError = "WS uploadFile method failed for " & fileName
                    If ShowErrors Then DataAccess.MsgBox(m_lastError, MsgBoxStyle.Information, "The Key")
                    Return False
                End If
            Catch ex As Exception
                m_lastError = ex.ToString
                DataAccess.ShowError(ex, "WS document upload failed")
                If ShowErrors Then DataAccess.MsgBox("WS document upload failed", MsgBoxStyle.Information, "The Key")
                Return False
            End Try
        Next
        Return True
    End Function
#End Region

    ''' <summary>
    ''' DataAccess._DBsettings and LoginToken's settings are shared, so constructing a Client sets
    ''' them for all users of those members.
    ''' </summary>
    Public Sub New(ByVal DBvalue As DataAccess.DBSetting, ByVal UserRef As String, Optional ByVal token As String = "")

        DB = New ClientDataSet
        DataAccess._DBsettings = DBvalue
        m_DBsetting = DBvalue
        m_UserRef = UserRef
        Publics.LoginToken.m_DBvalue = DBvalue
        If token <> "" Then
            Publics.LoginToken.SetToken(token)
        End If

        ' Refers to this DB's ClientProducts table; replacing DB, as Save does on close, does not
        ' update it.
        Me._clientProducts = DB.ClientProducts
    End Sub
    ''' <summary>
    ''' True exactly when the user reference is "Client". Setting True replaces m_UserRef, so later
    ''' stamps record "Client". Setting False does nothing, so the mode cannot be turned off here.
    ''' </summary>
    Public Property ClientMode() As Boolean
        Get
            Return m_UserRef = "Client"
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                m_UserRef = "Client"
            End If
        End Set
    End Property
End Class
