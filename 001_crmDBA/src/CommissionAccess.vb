' Reads and writes commission data: receipts, the allocations that tie receipts to commissions,
' and the splits of those allocations. Query methods build SQL text or call a web service,
' depending on the settings object passed to the constructor. Editing methods work on the
' in-memory CommissionsData held in db. Load refreshes db, and Save pushes db's pending changes,
' either through the web service or through OleDb adapters in FillUDataset. Save accepts the
' changes only when that push succeeds. The distinct provider list is read once into m_Providers,
' extended by UpdateProviderList and copied into combo boxes by FillProviderCombo.
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.data
Imports System.Text

Public Class CommissionAccess


    ''' <summary>
    ''' Working copy of receipts, allocations and splits that the Create and Get methods use. Load
    ''' replaces the whole object, so callers should not keep row references across a Load.
    ''' </summary>
    Public db As New CommissionsData
    Private m_DBsettings As DataAccess.DBSetting
    Private m_UserRef As String
    ''' <summary>
    ''' Cache of distinct providers. It stays Nothing until PopulateProviderList first gets a
    ''' result, and after that it is never queried again for this instance.
    ''' </summary>
    Private m_Providers As DataTable

    Public Sub New(ByVal DBvalue As DataAccess.DBSetting, ByVal UserRef As String)
        MyBase.New()
        m_DBsettings = DBvalue
        m_UserRef = UserRef
    End Sub

    ''' <summary>
    ''' The new row goes straight into db.Receipts. It reaches the database only on a later Save,
    ''' and its generated ID is returned so the caller can link allocations to it.
    ''' </summary>
    Public Function CreateReceipt() As String
        Dim ReceiptRow As CommissionsData.ReceiptsRow
        '-- Create New Receipt 
        ReceiptRow = db.Receipts.NewReceiptsRow()
        ReceiptRow.ID = DataAccess.uniqueKey()
        ReceiptRow.Status = "Un-Reconciled"
        ReceiptRow.Amount_Recieved = 0
        ReceiptRow.Cleared = False
        ReceiptRow.Received_In_Error = False
        db.Receipts.AddReceiptsRow(ReceiptRow)
        Return ReceiptRow.ID
    End Function

    Public Function GetCommisionDue(ByVal provider As String, ByVal branch As String, ByVal date1 As String, ByVal date2 As String, Optional ByVal userRef As String = "") As DataSet
        Dim sql As String
        Dim Data As DataSet
        ' IIf evaluates both resources and then keeps one, chosen by isAccessDb. Each filter below
        ' is appended with a leading AND, so the chosen query text must end where another
        ' condition can follow.
        Dim query As String = VB.IIf(m_DBsettings.isAccessDb, My.Resources.CommissionsDueAccessQuery, My.Resources.CommissionsDueSQLQuery)
        Dim builder As New StringBuilder(query)

        '-- Add filter if not all 
        If provider <> "All" Then
            builder.Append(" AND ((ClientProducts.Provider)=")
            builder.Append(DataAccess.dbS(provider))
            builder.Append(")")
        End If
        If branch <> "All" Then
            builder.Append(" AND ((Users.branch) = ")
            builder.Append(DataAccess.dbS(branch))
            builder.Append(")")
        End If
        ' The date range is applied only when both bounds are given. Each bound goes through
        ' CDate, which throws on text it cannot parse.
        If date1 <> "" And date2 <> "" Then
            builder.Append(" AND (Commissions.due_date Between ")
            builder.Append(DataAccess.dbDf(CDate(date1), True))
            builder.Append(" And ")
            builder.Append(DataAccess.dbDf(CDate(date2), True))
            builder.Append(")")

        End If
        If userRef <> "" Then
            builder.Append(" AND ((Users.UserRef) = ")
            builder.Append(DataAccess.dbS(userRef))
            builder.Append(")")
        End If
        sql = builder.ToString
        '-- Get Data Set 
        Data = DataAccess.GetDataSet(sql, m_DBsettings)
        ' The table is renamed only when data came back; otherwise Nothing is returned to the
        ' caller.
        If Not IsNothing(Data) Then
            Data.Tables(0).TableName = "Commissions"
        End If
        Return Data

    End Function

    Public Function GetReceiptsReconciled(ByVal Month As Integer, ByVal Year As Integer, Optional ByVal branchToFilterBy As String = "") As DataSet
        If m_DBsettings.Method = "WS" Then
            Dim ws As crmWS
            Dim Data As DataSet = Nothing
            Try
                ws = DataAccess.GetWS(m_DBsettings)
                ' If the call or the rename throws, the error is shown and Data is returned as it
                ' stands, which is Nothing when the call itself failed.
                Data = ws.GetReceiptsReconciled3(Publics.LoginToken.GetToken, Month, Year, branchToFilterBy)
                '-- Noticed that the dataset table name was blank.... 
                Data.Tables(0).TableName = "Receipts"
            Catch ex As Exception
                DataAccess.ShowError(ex, "Error in commission get GetReceiptsReconciled web service")
            End Try
            Return Data
        Else
            ' IndexOf returns -1 when "SQLOLEDB" is absent, and that -1 selects the Format-based
            ' SQL. For example, "Provider=SQLOLEDB;..." gives 9, which selects the DATEPART
            ' branch.
            Return ReceiptsReconciledDS(Month, Year, (m_DBsettings.ConnectString.IndexOf("SQLOLEDB")), branchToFilterBy)
        End If
    End Function

    Private Function ReceiptsReconciledDS(ByVal Month As Integer, ByVal Year As Integer, ByVal DataBaseMode As Integer, Optional ByVal BranchToFilterBy As String = Nothing) As DataSet
        Dim objdataset As DataSet = Nothing
        Dim sql As New StringBuilder
        ' This folds an empty string into Nothing so both kinds of empty input take the no-branch
        ' query. In VB a Nothing argument also equals String.Empty, so it passes this test too.
        If BranchToFilterBy = String.Empty Then
            BranchToFilterBy = Nothing
        End If
        If DataBaseMode = -1 Then
            If BranchToFilterBy Is Nothing Then
                sql.Append("SELECT Receipts.* FROM Receipts WHERE Status= 'Reconciled'")
                ' The "00" format pads the month so it matches the two-character Format output.
                ' For example, month 3 becomes "03". A four-digit year prints unchanged with the
                ' same format.
                sql.Append(" AND Format(Date_Reconciled,'MM')=").Append(DataAccess.dbS(Month.ToString("00")))
                sql.Append(" AND Format(Date_Reconciled,'YYYY')=").Append(DataAccess.dbS(Year.ToString("00")))
            Else
                ' Branch is stored on the user, so filtering by branch joins each receipt to the
                ' user who created it.
                sql.Append("SELECT Receipts.*,Branch FROM Receipts INNER JOIN Users ON Receipts.Created_By = Users.UserRef WHERE Status= 'Reconciled'")
                sql.Append(" AND Format(Date_Reconciled,'MM')=").Append(DataAccess.dbS(Month.ToString("00")))
                sql.Append(" AND Format(Date_Reconciled,'YYYY')=").Append(DataAccess.dbS(Year.ToString("00")))
                sql.Append(" AND Users.Branch = ").Append(DataAccess.dbS(BranchToFilterBy))
            End If
        Else
            If BranchToFilterBy Is Nothing Then
                sql.Append("SELECT Receipts.* FROM Receipts WHERE Status= 'Reconciled'")
                ' The SQL branch passes the plain integers to DATEPART comparisons, with no
                ' padding.
                sql.Append(" AND DATEPART(mm,Date_Reconciled)=").Append(DataAccess.dbS(Month))
                sql.Append(" AND DATEPART(yyyy,Date_Reconciled)=").Append(DataAccess.dbS(Year))
            Else
                sql.Append("SELECT Receipts.*,Branch FROM Receipts INNER JOIN Users ON Receipts.Created_By = Users.UserRef WHERE Status= 'Reconciled'")
                sql.Append(" AND DATEPART(mm,Date_Reconciled)=").Append(DataAccess.dbS(Month))
                sql.Append(" AND DATEPART(yyyy,Date_Reconciled)=").Append(DataAccess.dbS(Year))
                sql.Append(" AND Users.Branch = ").Append(DataAccess.dbS(BranchToFilterBy))
            End If

        End If
        ' Every branch above shares this ordering and terminator.
        sql.Append(" ORDER BY ID;")

        '-- Get Data Set 
        objdataset = DataAccess.GetDataSet(sql.ToString, m_DBsettings)
        ' The table is named so that callers can find it by name, as the web service path also
        ' does.
        objdataset.Tables(0).TableName = "Receipts"
        Return objdataset
    End Function


    Public Function GetAllocatedSplitsbyAllocatedRef(ByVal AllocatedRef As String) As DataRow()
        ' This searches only the rows already in db, not the database, and sorts the result by
        ' SplitRef.
        Return db.Allocated_Splits.Select("AllocatedRef=" & DataAccess.dbS(AllocatedRef), "SplitRef")
    End Function

    Public Function GetAllocatedRowsbyCommission(ByVal CommissionID As String) As DataRow()
        Return db.Allocated.Select("CommissionID=" & DataAccess.dbS(CommissionID))
    End Function


    ''' <summary>
    ''' ComboControl is late-bound, so any object with Items.Add and text will work. If value is not
    ''' among the providers it is appended, and because the default is an empty string, a call
    ''' without a value also adds an empty item.
    ''' </summary>
    Public Sub FillProviderCombo(ByVal ComboControl As Object, Optional ByVal value As String = "")
        Dim i As Integer
        Dim addvalue As Boolean = False
        PopulateProviderList()
        ' ToTable applies the view's current sort, so providers added by UpdateProviderList appear
        ' in order.
        With m_Providers.DefaultView.ToTable()
            For i = 0 To .Rows.Count - 1
                ComboControl.Items.Add(.Rows(i)(0))
                If Not IsDBNull(.Rows(i)(0)) Then
                    ' DBNull rows are added to the list but skipped here, because comparing them
                    ' with value would fail.
                    If value = .Rows(i)(0) Then
                        addvalue = True
                    End If
                End If
            Next
        End With
        If Not addvalue Then
            ComboControl.Items.Add(value)
        End If
        If value <> "" Then ComboControl.text = value

    End Sub

    ''' <summary>
    ''' The provider list is read once per instance. If the query returns no DataSet, m_Providers
    ''' stays Nothing and the next call tries again.
    ''' </summary>
    Private Sub PopulateProviderList()
        Dim ds As DataSet
        If m_Providers Is Nothing Then
            '-- Need to get the provider list this only needs to be done once 
            ds = GetSQLData("SELECT DISTINCT Provider FROM ClientProducts ORDER BY Provider")
            If ds Is Nothing Then Exit Sub
            m_Providers = ds.Tables(0)
            ds = Nothing
        End If
    End Sub
    Public Sub UpdateProviderList(ByVal Value As String)
        PopulateProviderList()
        If Value.Trim <> String.Empty Then
            ' The row filter is used to check whether the trimmed value is already present. A new
            ' provider is added only to the cached table, never to ClientProducts.
            m_Providers.DefaultView.RowFilter = "Provider=" & DataAccess.dbS(Value.Trim)
            If m_Providers.DefaultView.ToTable.Rows.Count = 0 Then
                m_Providers.Rows.Add(New Object() {Value.Trim})
            End If
            m_Providers.DefaultView.Sort = "Provider ASC"
            ' The filter is cleared so later ToTable calls see every provider again, while the
            ' ascending sort stays in place.
            m_Providers.DefaultView.RowFilter = String.Empty
        End If
    End Sub
    ''' <summary>
    ''' Unlike CreateAllocatedRow, this does not add the split to Allocated_Splits. The caller must
    ''' add it before Save can see it. The split inherits both keys from the allocation so that it
    ''' can be found by AllocatedRef.
    ''' </summary>
    Public Function CreateSplit(ByVal allocationrec As CommissionsData.AllocatedRow, ByVal amount As String) As CommissionsData.Allocated_SplitsRow
        Dim split As CommissionsData.Allocated_SplitsRow
        '-- Create split in selected ariena 
        split = db.Allocated_Splits.NewAllocated_SplitsRow
        split.SplitRef = DataAccess.uniqueKey()
        split.Amount = amount
        split.AllocatedRef = allocationrec.AllocatedRef
        split.ReceiptID = allocationrec.ReceiptID
        Return split
    End Function

    Public Function CreateAllocatedRow(ByVal ReceiptID As String, Optional ByVal CommissionID As String = "") As CommissionsData.AllocatedRow
        Dim rec As CommissionsData.AllocatedRow
        rec = db.Allocated.NewRow
        rec.AllocatedRef = DataAccess.uniqueKey()
        rec.ReceiptID = ReceiptID
        ' When CommissionID is omitted, an empty string is stored, so the allocation exists before
        ' a commission is chosen.
        rec.CommissionID = CommissionID
        db.Allocated.AddAllocatedRow(rec)
        Return rec
    End Function


    Public Function GetSQLData(ByVal sql As String) As DataSet
        Return DataAccess.GetDataSet(sql, m_DBsettings)
    End Function


    Public Function Load() As Boolean
        ' Pending edits are pushed first because the reload below replaces db. The result of that
        ' Save is ignored, so a failed save is followed by a load that discards those edits.
        If db.HasChanges Then Save()
        If m_DBsettings.Method = "WS" Then
            Dim ws As crmWS
            Try
                ws = DataAccess.GetWS(m_DBsettings)
                db = ws.loadCommission2(Publics.LoginToken.GetToken)
                Return True
            Catch ex As Exception
                DataAccess.ShowError(ex, "Error in commission load web service")
                Return False
            End Try
        Else
            Return FillUDataset(db, False)
        End If

    End Function

    Public Function Save() As Boolean
        Dim DataRow As DataRow
        Dim datatable As DataTable
        Dim res As Boolean
        If db.HasChanges Then
            ' GetChanges returns a copy holding only added, modified and deleted rows. The audit
            ' stamps below go onto this copy, not into db.
            Dim dset As DataSet = db.GetChanges
            For Each datatable In dset.Tables
                For Each DataRow In datatable.Rows
                    If Not DataRow.RowState = DataRowState.Deleted Then
                        ' Every table in the change set must have uid, Created_Date, Created_By
                        ' and the Last_Modified columns; otherwise Item throws. Deleted rows are
                        ' skipped because their values cannot be written.
                        If DataAccess.dbnonull(DataRow.Item("uid")) = "" Then
                            DataRow.Item("uid") = DataAccess.uniqueKey
                        End If
                        If IsDBNull(DataRow.Item("Created_Date")) Then
                            DataRow.Item("Created_Date") = VB.Now
                        End If
                        If IsDBNull(DataRow.Item("Created_By")) Then
                            DataRow.Item("Created_By") = m_UserRef
                        End If
                        DataRow.Item("Last_Modified_Date") = VB.Now
                        DataRow.Item("Last_Modified_By") = m_UserRef
                    End If
                Next
            Next


            If m_DBsettings.Method = "WS" Then
                Dim ws As crmWS
                ' GetWS is outside the Try, so a failure to get the service propagates to the
                ' caller instead of being shown.
                ws = DataAccess.GetWS(m_DBsettings)
                Try
                    res = ws.saveCommission2(Publics.LoginToken.GetToken, dset)
                Catch ex As Exception
                    DataAccess.ShowError(ex, "WS saveCommission failed")
                    Return False
                End Try
            Else
                res = FillUDataset(dset, True)
            End If
            ' Changes are accepted only when the save succeeded. A failed save leaves the edits
            ' pending, so the next save sends them again.
            If res Then db.AcceptChanges()
            Return res
        End If
        ' With nothing pending, Save reports success without contacting any store.
        Return True
    End Function

    ''' <summary>
    ''' With Save False, this fills a fresh CommissionsData with unreconciled receipts and their
    ''' allocations and splits, then swaps it into db. With Save True, it loads narrower sets from
    ''' the database, reconciles CD's changes into them, and writes them back through command
    ''' builders.
    ''' </summary>
    Public Function FillUDataset(ByRef CD As CommissionsData, ByVal Save As Boolean) As Boolean
        Dim CMD As System.Data.IDbConnection
        Dim localTable As String = String.Empty
        Dim localDB As New CommissionsData
        Dim ReceiptsDA As OleDb.OleDbDataAdapter
        Dim AllocatedDA As OleDb.OleDbDataAdapter
        Dim SplitDA As OleDb.OleDbDataAdapter
        Dim CommandBuilder As OleDb.OleDbCommandBuilder
        Dim AllocatedCmdBuilder As OleDb.OleDbCommandBuilder
        Dim SplitcmdBuilder As OleDb.OleDbCommandBuilder
        Dim drTemp As CommissionsData.AllocatedRow


        Try

            CMD = New OleDb.OleDbConnection(m_DBsettings.ConnectString)
            CMD.Open()
            '-- Get The data from the Receipts tables 
            localTable = "Receipts"
            ReceiptsDA = New OleDb.OleDbDataAdapter
            ReceiptsDA.SelectCommand = New OleDb.OleDbCommand("select * from [Receipts] where [Status] <> 'Reconciled'", CMD)
            ReceiptsDA.Fill(localDB, "Receipts")

            '-- Get the Allocated
            localTable = "Allocated"
            AllocatedDA = New OleDb.OleDbDataAdapter
            If Save Then
                Dim allocatedRefs As String = String.Empty
                ' Only Allocated rows already modified in CD are fetched, so properUpdate and the
                ' adapter have the matching database rows to update.
                For Each drTemp In CD.Allocated.Rows
                    If drTemp.RowState = DataRowState.Modified Then
                        If allocatedRefs.Length > 0 Then allocatedRefs &= ","
                        allocatedRefs &= DataAccess.dbS(drTemp.AllocatedRef)
                    End If
                Next
                If allocatedRefs.Length = 0 Then
                    ' The empty-quotes placeholder keeps the IN list valid when no allocation was
                    ' modified.
                    allocatedRefs = "''"
                End If
                AllocatedDA.SelectCommand = New OleDb.OleDbCommand("SELECT [Allocated].* FROM [Allocated] WHERE AllocatedRef in (" & allocatedRefs & ")", CMD)
            Else
                AllocatedDA.SelectCommand = New OleDb.OleDbCommand("SELECT [Allocated].* FROM [Receipts] INNER JOIN [Allocated] ON [Receipts].[ID] = [Allocated].[ReceiptID] WHERE ((([Receipts].[Status])<>'Reconciled'))", CMD)
            End If
            AllocatedDA.Fill(localDB, "Allocated")

            '-- Get the Splits 
            localTable = "Allocated Split"
            SplitDA = New OleDb.OleDbDataAdapter
            If Save Then
                SplitDA.SelectCommand = New OleDb.OleDbCommand("SELECT [Allocated_Splits].* FROM [Allocated_Splits] WHERE UID = ''", CMD)
            Else
                SplitDA.SelectCommand = New OleDb.OleDbCommand("SELECT [Allocated_Splits].* FROM [Allocated_Splits] INNER JOIN Receipts ON Receipts.Id=Allocated_Splits.ReceiptID WHERE Receipts.STATUS <> 'Reconciled'", CMD)
            End If
            SplitDA.Fill(localDB, "Allocated_Splits")
            If Save Then
                '-- Setup the command builders for updating the data 
                CommandBuilder = New OleDb.OleDbCommandBuilder(ReceiptsDA)
                AllocatedCmdBuilder = New OleDb.OleDbCommandBuilder(AllocatedDA)
                SplitcmdBuilder = New OleDb.OleDbCommandBuilder(SplitDA)
                ' Constraints are turned off because CD here is a partial change set whose rows
                ' may reference parents that are not included.
                CD.EnforceConstraints = False

                localTable = "Allocated_Splits"
                DataAccess.properUpdate(localDB, CD, "Allocated_Splits", m_DBsettings)

                localTable = "Allocated"
                DataAccess.properUpdate(localDB, CD, "Allocated", m_DBsettings)

                ' After the two properUpdate calls, CD's rows are merged over the freshly read
                ' rows. The three adapters then write receipts, allocations and splits in that
                ' order.
                localDB.Merge(CD)

                If localDB.HasChanges Then
                    '-- Update database 
                    localTable = "Receipts"
                    ReceiptsDA.Update(localDB, "Receipts")
                    localTable = "Allocated"
                    AllocatedDA.Update(localDB, "Allocated")
                    localTable = "Allocated_Splits"
                    SplitDA.Update(localDB, "Allocated_Splits")
                End If

            End If


        Catch e As Exception
            ' localTable names the step that was running when the failure happened. On a failed
            ' save, CD is written to the temp path under a tick-stamped name, so each failure gets
            ' its own file.
            DataAccess.ShowError(e, "Error in Commission FillDataset on table " & localTable)
            If Save Then
                CD.WriteXml(m_DBsettings.TempFilePath & "Commission data save error " & VB.Now.Ticks.ToString & ".xml")
            End If
            Return False
        End Try
        ' Only a load (Save False) replaces db, and only on success; a failure returns above and
        ' leaves db unchanged. A save keeps db, which holds more than the change set.
        If Not Save Then db = localDB

        CMD.Close()
        Return True

    End Function
End Class
