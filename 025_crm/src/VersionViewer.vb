' A form for browsing and comparing saved snapshots of a client's fact-find data. On load it fills
' a checked list with a "Current" entry followed by the stored snapshot documents, newest first,
' and binds a second grid to the change-history table. Compare loads two checked entries through
' getDataset and lists every field that differs, matched on UID. View loads one entry into a modal
' SnapShotViewer and then rebuilds the list. getDataset is the only loader, and "Current" is the
' DocRef it treats as the live data rather than a stored document.
Imports crmDBA
Public Class VersionViewer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the snapshot document rows found on the last load, in the same order as the list
    ''' entries after "Current".
    ''' </summary>
    Private m_ffDocs() As DataRow

    Private Sub VersionViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lstDocs.Items.Clear()

        ' The "Current" entry is always added first, and its DocRef "Current" is the value
        ' getDataset recognises as the live data.
        Dim c As New FFitem
        c.Text = "Current"
        c.DocRef = "Current"

        lstDocs.Items.Add(c)
        ' Selects only document rows of type 104 for the current sales record, sorted by
        ' Created_Date, newest first, so list order runs from newest to oldest.
        m_ffDocs = GlobalApp.ClientData.DB.Documents.Select("type = 104 and SalesInfoUID=" & crmDBA.DataAccess.dbS(GlobalApp.ClientData.CurrentSalesInfoUID), "Created_Date DESC")

        Dim row As crmDBA.ClientDataSet.DocumentsRow
        Dim ff As FFitem
        For Each row In m_ffDocs
            ff = New FFitem
            ff.Text = row.Created_Date & " " & row.Description
            ff.DocRef = row.DocRef
            lstDocs.Items.Add(ff)
        Next

        'populate the grid.. 
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = GlobalApp.ClientData.DB
        DataGridView1.DataMember = "FactFindChangeHistory"
        ' Sorting on the designer column named Created_Date puts the latest history entry at the
        ' top.
        DataGridView1.Sort(DataGridView1.Columns("Created_Date"), System.ComponentModel.ListSortDirection.Descending)

    End Sub

    Private Sub btnCompare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCompare.Click

        ' The comparison needs exactly two checked entries, one as the old side and one as the new
        ' side.
        If lstDocs.CheckedItems.Count <> 2 Then
            GlobalFunctions.MsgBox("Please select the two items you wish to compare", MsgBoxStyle.Information, "The Key", False)
            Exit Sub
        End If

        ' Records an evLogViewer entry only after the count check has passed.
        GlobalApp.AddMI(cMI.MiEventTypes.evLogViewer, "")

        ' CheckedItems follow list order, so item 0 is the newer entry and item 1 is the older
        ' one. For example, if "Current" and a snapshot are checked, ds2 is the live data and ds1
        ' is the snapshot.
        Dim ds1 As DataSet = getDataset(lstDocs.CheckedItems.Item(1).docRef)
        Dim ds2 As DataSet = getDataset(lstDocs.CheckedItems.Item(0).docRef)

        If ds1 Is Nothing Or ds2 Is Nothing Then
            GlobalFunctions.MsgBox("Error loading snapshot", MsgBoxStyle.Information, "The Key", False)
            Exit Sub
        End If

        ' In the Standard version, the Introducer column is removed from both sides, so it can
        ' never appear as a change.
        If GlobalApp.User.UserSettings.GetCDversion = SystemInfo.UserSettings.eCDversion.Standard Then
            For Each dt As DataTable In ds1.Tables
                If Not dt.Columns("Introducer") Is Nothing Then
                    dt.Columns.Remove((dt.Columns("Introducer")))
                End If
            Next
            For Each dt As DataTable In ds2.Tables
                If Not dt.Columns("Introducer") Is Nothing Then
                    dt.Columns.Remove((dt.Columns("Introducer")))
                End If
            Next
        End If


        ' The Changes table only holds text. Each row gives the field label, the older value and
        ' the newer value.
        Dim ds As New DataSet
        Dim tblChanges As New DataTable("Changes")
        tblChanges.Columns.Add("Data")
        tblChanges.Columns.Add("Old Value")
        tblChanges.Columns.Add("New Value")
        ds.Tables.Add(tblChanges)


        Dim Col As DataColumn
        Dim AddToGrid As Boolean, CurrentValue As String


        For Each dt As DataTable In ds2.Tables
            For Each dr As DataRow In dt.Rows

                Dim rresult() As DataRow

                ' Rows are matched on UID, so a row in the newer checked item with no match in
                ' the older is listed with a blank old value. A row that exists only in the older
                ' item is never listed.
                rresult = ds1.Tables(dt.TableName).Select("[UID] = " & DataAccess.dbS(DataAccess.dbnonull(dr("uid"))))

                For Each Col In dt.Columns

                    AddToGrid = False
                    CurrentValue = ""
                    ' Nothing in original.. add row to grid
                    If rresult.Length > 0 Then
                        Try
                            ' If a column exists only in the newer item's table, the field is
                            ' skipped rather than reported.
                            If Not ds1.Tables(dt.TableName).Columns.IndexOf(Col.ColumnName) = -1 Then

                                ' The values are compared after dbnonull, in upper case and with
                                ' trailing spaces removed. For example, "Smith " and "SMITH" count
                                ' as equal, but the old value shown keeps its original case.
                                If DataAccess.dbnonull(dr(Col)).ToUpper.TrimEnd(" "c) <> DataAccess.dbnonull(rresult(0)(Col.ColumnName)).ToUpper.TrimEnd(" "c) Then
                                    AddToGrid = True
                                    CurrentValue = DataAccess.dbnonull(rresult(0)(Col.ColumnName))

                                End If
                            End If

                        Catch ex As Exception
                            ' An error while comparing a field hides that field rather than
                            ' stopping the whole comparison.
                            AddToGrid = False
                        End Try
                    Else
                        AddToGrid = True
                        CurrentValue = ""

                    End If




                    ' These housekeeping and key columns are dropped even for rows that exist only
                    ' on the newer side.
                    If Col.ColumnName = "Last_Modified_Date" Then AddToGrid = False
                    If Col.ColumnName = "Last_Modified_By" Then AddToGrid = False
                    If Col.ColumnName = "Created_Date" Then AddToGrid = False
                    If Col.ColumnName = "Created_By" Then AddToGrid = False
                    If Col.ColumnName = "UID" Then AddToGrid = False
                    If Col.ColumnName = "ClientRef" Then AddToGrid = False
                    If Col.ColumnName = "FieldName" Then AddToGrid = False
                    If AddToGrid Then
                        Dim dRow As DataRow = tblChanges.NewRow
                        Dim display As String = Col.ColumnName
                        ' Rows in ffInsurance are labelled by the value in their FieldName column
                        ' rather than by the column name.
                        If dt.TableName = "ffInsurance" Then
                            display = DataAccess.dbnonull(dr("FieldName"))

                        End If
                        dRow("Data") = display
                        dRow("Old Value") = CurrentValue
                        dRow("New Value") = DataAccess.dbnonull(dr(Col))
                        tblChanges.Rows.Add(dRow)
                    End If

                Next
            Next
        Next

        DataGrid1.SetDataBinding(ds, "Changes")
        GridStyles.SetGridStyle(DataGrid1, DataGridTableStyle2)
    End Sub

    ''' <summary>
    ''' Returns Nothing when no document row matches the DocRef, when LoadDoc returns False, or when
    ''' the snapshot file can't be read or rewritten.
    ''' </summary>
    Private Function getDataset(ByVal Version As String) As DataSet
        getDataset = Nothing

        If Version = "Current" Then
            Return GlobalApp.ClientData.GetFactFindSnaphot
        End If

        Dim row As crmDBA.ClientDataSet.DocumentsRow

        ' Reading the file below depends on it being at the temp path, named DocRef.ext, once
        ' LoadDoc succeeds.
        Dim result() As DataRow = GlobalApp.ClientData.DB.Documents.Select("DocRef = " & DataAccess.dbS(Version))
        If result.Length > 0 Then
            row = result(0)
            If GlobalApp.ClientData.LoadDoc(row, False) Then
                Dim d As New ClientDataSet

                Try
                    Dim doc As New DataSet

                    doc.ReadXml(GlobalApp.GetTempPath & row.DocRef & "." & row.ext)

                    ' Any Application_Date values in ClientProducts are cleared and the file is
                    ' saved again, so the dataset read afterwards has none.
                    If Not IsNothing(doc.Tables("ClientProducts")) Then
                        If Not IsNothing(doc.Tables("ClientProducts").Columns("Application_Date")) Then
                            For Each CProw As DataRow In doc.Tables("ClientProducts").Rows
                                CProw("Application_Date") = System.DBNull.Value
                            Next
                            doc.WriteXml(GlobalApp.GetTempPath & row.DocRef & "." & row.ext)
                            doc = Nothing

                        End If
                    End If

                Catch ex As Exception
                    GlobalApp.AddMIerror("Snapshot load error - " & ex.Message, "")
                    GlobalFunctions.LogError("Error loading snapshot", False, True)
                    ' The temp file is deleted only when the document row is Unchanged. This
                    ' happens both here and after a successful load.
                    If row.RowState = DataRowState.Unchanged Then
                        System.IO.File.Delete(GlobalApp.GetTempPath & row.DocRef & "." & row.ext)
                    End If

                    Return Nothing
                End Try


                ' Constraints are turned off before ReadXml, so the typed dataset accepts snapshot
                ' data that doesn't meet its constraints.
                d.EnforceConstraints = False

                d.ReadXml(GlobalApp.GetTempPath & row.DocRef & "." & row.ext)

                If row.RowState = DataRowState.Unchanged Then
                    Kill(GlobalApp.GetTempPath & row.DocRef & "." & row.ext)
                End If

                Return d
            End If
        End If
    End Function

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click

        ' Viewing needs exactly one checked entry.
        If lstDocs.CheckedItems.Count = 0 Then
            GlobalFunctions.MsgBox("Please select a snapshot", MsgBoxStyle.Information, "The Key", False)
            Exit Sub
        End If
        If lstDocs.CheckedItems.Count > 1 Then
            GlobalFunctions.MsgBox("Please select only one snapshot to view", MsgBoxStyle.Information, "The Key", False)
            Exit Sub
        End If

        Dim c As Client
        Dim d As ClientDataSet

        Dim source As String

        ' The entry's text is kept so it can be checked again after the list is rebuilt below.
        source = lstDocs.CheckedItems.Item(0).Text

        d = getDataset(lstDocs.CheckedItems.Item(0).docRef)

        If d Is Nothing Then Exit Sub

        Dim frm As SnapShotViewer

        frm = New SnapShotViewer
        ' A Client object wraps the loaded dataset, but it takes its ClientRef from the live
        ' client so the viewer shows the same client.
        c = New Client(GlobalApp.DBsettings, "na", "")
        c.DB = d

        c.ClientRef = GlobalApp.ClientData.ClientRef
        frm.ViewData(c)
        frm.Text = "Fact Find Snapshot taken " & lstDocs.CheckedItems.Item(0).Text
        frm.ShowDialog()
        frm.Dispose()

        ' Reloading clears and refills the list, which loses the checks. SetCheckList then checks
        ' the entry that was viewed again.
        VersionViewer_Load(Nothing, Nothing)
        GlobalApp.SetCheckList(lstDocs, source)
    End Sub
End Class
