Imports crmDBA

''' <summary>
''' The commission received from providers and not yet reconciled: each receipt is allocated to
''' the commissions due from its provider (AllocationDetail splits the amount between introducer
''' and advisors), or as a sundry amount, and reconciled once it is fully allocated. A single
''' commission can also be paid in one step (PaySingleItem). Changes are saved when the screen is
''' left.
''' </summary>
Public Class CommissionReceipts

    ''' <summary>
    ''' Receipts that are not yet reconciled, newest received first. Its order is the grid's row
    ''' order, which NewReceipt_Click relies on to select a new receipt.
    ''' </summary>
    Private m_Receipts As DataView
    ''' <summary>
    ''' Shows only the selected receipt's allocations, because ReceiptChanged rewrites its
    ''' RowFilter. Its Count decides which receipt and allocation buttons are enabled.
    ''' </summary>
    Private m_Allocations As DataView

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    <System.ComponentModel.DefaultValue(False)> _
    Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overrides Function SaveScreen() As Boolean
        ' Commits a cell still being edited, so a typed value reaches its row before the
        ' commission data is saved.
        ReceiptsGrid.EndEdit()
        If Not GlobalApp.Commission.Save() Then
            GlobalFunctions.LogError("Error saving the commission receipts", False, True)
        End If
        Return False
    End Function

    Private Sub CommissionReceipts_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The open client is saved before this screen starts loading other clients through
        ' GlobalApp.LoadClient when allocating.
        GlobalApp.SaveClient(False)
        If Not GlobalApp.Commission.Load() Then
            GlobalFunctions.LogError("Error loading Data", False, True)
            ' Without the commission data nothing is bound, so both grids stay empty.
            Exit Sub
        End If
        BindReceipts()
    End Sub

    Private Sub BindReceipts()
        ' CurrentRows keeps added and edited rows and drops deleted ones, so a new receipt appears
        ' at once and a deleted one disappears.
        m_Receipts = New DataView(GlobalApp.Commission.db.Receipts, "Status <> 'Reconciled'", "Date_Recieved DESC", DataViewRowState.CurrentRows)
        ReceiptsGrid.DataSource = m_Receipts
        ' Starts on the filter ReceiptChanged uses when no receipt is selected. The ReceiptChanged
        ' call below replaces it for the grid's current row.
        m_Allocations = New DataView(GlobalApp.Commission.db.Allocated, "ReceiptID = ''", "Client", DataViewRowState.CurrentRows)
        AllocationsGrid.DataSource = m_Allocations
        ReceiptChanged()
    End Sub

    Private Function SelectedReceipt() As CommissionsData.ReceiptsRow
        If ReceiptsGrid.CurrentRow Is Nothing Then Return Nothing
        ' Nothing is returned when the current row's bound item is not a DataRowView, and callers
        ' then do nothing.
        Dim drv As DataRowView = TryCast(ReceiptsGrid.CurrentRow.DataBoundItem, DataRowView)
        If drv Is Nothing Then Return Nothing
        Return CType(drv.Row, CommissionsData.ReceiptsRow)
    End Function

    Private Function SelectedAllocation() As CommissionsData.AllocatedRow
        If AllocationsGrid.CurrentRow Is Nothing Then Return Nothing
        Dim drv As DataRowView = TryCast(AllocationsGrid.CurrentRow.DataBoundItem, DataRowView)
        If drv Is Nothing Then Return Nothing
        Return CType(drv.Row, CommissionsData.AllocatedRow)
    End Function

    Private Function SelectedDue() As DataRowView
        If DueGrid.CurrentRow Is Nothing Then Return Nothing
        ' The due list is a plain table from GetCommisionDue, so callers read its columns by name.
        Return TryCast(DueGrid.CurrentRow.DataBoundItem, DataRowView)
    End Function

    ''' <summary>
    ''' Shows the allocations of the receipt and the commission due from its provider.
    ''' </summary>
    Private Sub ReceiptChanged()
        Dim receipt As CommissionsData.ReceiptsRow = SelectedReceipt()
        Dim hasReceipt As Boolean = receipt IsNot Nothing
        If hasReceipt Then
            m_Allocations.RowFilter = "ReceiptID = " & DataAccess.dbS(receipt.ID)
        Else
            m_Allocations.RowFilter = "ReceiptID = ''"
        End If
        ' A receipt can be deleted only while it has no allocations, and reconciled only once it
        ' has at least one. For example, a receipt with 2 allocations disables Delete and enables
        ' Reconcile. The allocation buttons depend on the count alone, which is 0 when no receipt
        ' is selected.
        DeleteReceipt.Enabled = hasReceipt AndAlso m_Allocations.Count = 0
        ReconcileReceipt.Enabled = hasReceipt AndAlso m_Allocations.Count > 0
        SundryAllocation.Enabled = hasReceipt
        EditAllocation.Enabled = m_Allocations.Count > 0
        DeleteAllocation.Enabled = m_Allocations.Count > 0
        Allocate.Enabled = hasReceipt
        Dim provider As String = ""
        ' The due list is narrowed to the receipt's provider. With no receipt or a blank provider,
        ' "" is passed, and RefreshDue turns it into "All".
        If hasReceipt Then provider = DataAccess.dbnonull(receipt("Provider"))
        RefreshDue(provider)
    End Sub

    Private Sub RefreshDue(ByVal Provider As String)
        If Provider = "" Then Provider = "All"
        ' A user limited to their own work gets their UserRef, and one limited to their branch
        ' gets their branch. Otherwise "" and "All" are passed.
        Dim userRef As String = IIf(GlobalApp.CurrentUser.View_OwnWorkOnly, GlobalApp.CurrentUser.UserRef, "")
        Dim branch As String = IIf(GlobalApp.CurrentUser.View_BranchWorkOnly, GlobalApp.CurrentUser.Branch, "All")
        Dim ds As DataSet = GlobalApp.Commission.GetCommisionDue(Provider, branch, "", "", userRef)
        ' When the query returns Nothing, the grid keeps its previous due list and PaySingle keeps
        ' its state.
        If ds Is Nothing Then Exit Sub
        DueGrid.DataSource = ds.Tables(0)
        PaySingle.Enabled = ds.Tables(0).Rows.Count > 0
    End Sub

    ''' <summary>
    ''' Loads the client of a due commission and returns the commission's ID, or "" when it is
    ''' not found.
    ''' </summary>
    Private Function LoadDueCommission(ByVal due As DataRowView) As String
        Dim clientRef As String = DataAccess.dbnonull(due("ClientRef"))
        ' The due commission may belong to any client. That client is loaded into
        ' GlobalApp.ClientData, replacing the current one, before its commission row is looked up
        ' there. On failure the reason is shown and "" is returned.
        If Not GlobalApp.LoadClient(clientRef) Then
            GlobalFunctions.MsgBox(GlobalApp.LastError, MsgBoxStyle.Information, "The Key", False)
            Return ""
        End If
        Dim rows() As DataRow = GlobalApp.ClientData.DB.Commissions.Select("UID = " & DataAccess.dbS(DataAccess.dbnonull(due("UID"))))
        ' The due row is matched on UID, and the ID of the first match is what AllocationDetail
        ' takes. "" makes Allocate_Click and PaySingle_Click stop.
        If rows.Length = 0 Then Return ""
        Return CType(rows(0), ClientDataSet.CommissionsRow).ID
    End Function

    Private Sub ShowAllocation(ByVal CommissionID As String, ByVal ProductID As String, ByVal ClientRef As String, ByVal ReceiptID As String)
        Using frm As New AllocationDetail(CommissionID, ProductID, ClientRef, ReceiptID)
            ' The dialog is modal. The allocations and due list are refreshed after it closes,
            ' because it may have changed this receipt's allocations.
            frm.ShowDialog(Me.FindForm)
        End Using
        ReceiptChanged()
    End Sub

#Region " Receipts "

    Private Sub NewReceipt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewReceipt.Click
        Dim id As String = GlobalApp.Commission.CreateReceipt()
        ' The new row is found by the ID CreateReceipt returns, then gets today's date and the
        ' current user.
        Dim receipt As CommissionsData.ReceiptsRow = GlobalApp.Commission.db.Receipts.FindByID(id)
        receipt.Date_Recieved = Now.Date
        receipt.Created_By = GlobalApp.CurrentUser.UserRef
        ' Selecting the new row's cell raises SelectionChanged, so ReceiptChanged runs for the new
        ' receipt.
        For i As Integer = 0 To m_Receipts.Count - 1
            If m_Receipts(i).Row Is receipt Then
                ReceiptsGrid.CurrentCell = ReceiptsGrid.Rows(i).Cells(0)
                Exit For
            End If
        Next
    End Sub

    Private Sub DeleteReceipt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteReceipt.Click
        Dim receipt As CommissionsData.ReceiptsRow = SelectedReceipt()
        ' Repeats the rule that enables the button: a receipt with allocations is never deleted
        ' here.
        If receipt Is Nothing OrElse m_Allocations.Count > 0 Then Exit Sub
        If GlobalFunctions.MsgBox("Delete this receipt?", MsgBoxStyle.YesNo, "The Key", False) = MsgBoxResult.Yes Then
            ' Delete marks the row deleted, so the CurrentRows view drops it at once. It is
            ' removed from the data with the next save.
            receipt.Delete()
            ReceiptChanged()
        End If
    End Sub

    ''' <summary>
    ''' A receipt whose allocations do not add up to its amount is reconciled only when the user
    ''' confirms it.
    ''' </summary>
    Private Sub ReconcileReceipt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReconcileReceipt.Click
        Dim receipt As CommissionsData.ReceiptsRow = SelectedReceipt()
        If receipt Is Nothing Then Exit Sub
        Dim allocated As Decimal = 0
        ' Allocations with no amount count as 0. For example, received 500 with allocations of 300
        ' and 150 gives 450 <> 500, so the user is asked before reconciling.
        For Each drv As DataRowView In m_Allocations
            If Not IsDBNull(drv("Amount")) Then allocated += CDec(drv("Amount"))
        Next
        Dim received As Decimal = IIf(IsDBNull(receipt("Amount_Recieved")), 0D, CDec(receipt("Amount_Recieved")))
        If allocated <> received Then
            If GlobalFunctions.MsgBox(String.Format("{0} of the {1} received has been allocated. Reconcile this receipt anyway?", allocated.ToString("c"), received.ToString("c")), MsgBoxStyle.YesNo, "The Key", False) <> MsgBoxResult.Yes Then Exit Sub
        End If
        ' The status matches the receipts filter, so the receipt leaves the grid. It is saved
        ' straight away rather than when the screen is left.
        receipt.Status = "Reconciled"
        receipt.Date_Reconciled = Now
        GlobalApp.Commission.Save()
        ReceiptChanged()
    End Sub

    Private Sub ReceiptsGrid_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReceiptsGrid.SelectionChanged
        ReceiptChanged()
    End Sub

    Private Sub ReceiptsGrid_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ReceiptsGrid.CellEndEdit
        ' Only a change of provider changes the due list, so other edits skip the refresh.
        If ReceiptsGrid.Columns(e.ColumnIndex) Is colProvider Then ReceiptChanged()
    End Sub

    Private Sub ReceiptsGrid_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles ReceiptsGrid.DataError
        GlobalFunctions.MsgBox("Please enter a valid " & ReceiptsGrid.Columns(e.ColumnIndex).HeaderText.ToLower, MsgBoxStyle.Information, "The Key", False)
        ' Cancelling keeps the rejected value out of the row and leaves the user in the cell.
        e.Cancel = True
    End Sub

#End Region

#Region " Allocations "

    ''' <summary>
    ''' Also runs on a double-click of a due row. Both a receipt and a due commission must be
    ''' selected.
    ''' </summary>
    Private Sub Allocate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Allocate.Click, DueGrid.DoubleClick
        Dim receipt As CommissionsData.ReceiptsRow = SelectedReceipt()
        Dim due As DataRowView = SelectedDue()
        If receipt Is Nothing OrElse due Is Nothing Then Exit Sub
        Dim commissionID As String = LoadDueCommission(due)
        If commissionID = "" Then Exit Sub
        ShowAllocation(commissionID, DataAccess.dbnonull(due("ProductID")), DataAccess.dbnonull(due("ClientRef")), receipt.ID)
    End Sub

    Private Sub SundryAllocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SundryAllocation.Click
        Dim receipt As CommissionsData.ReceiptsRow = SelectedReceipt()
        If receipt Is Nothing Then Exit Sub
        ' A Nothing commission with a blank product and client opens the dialog for a sundry
        ' amount that is not tied to any commission.
        ShowAllocation(Nothing, "", "", receipt.ID)
    End Sub

    ''' <summary>
    ''' An allocation to a commission is reopened on that commission; the commission's client and
    ''' product are read from the database.
    ''' </summary>
    Private Sub EditAllocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditAllocation.Click, AllocationsGrid.DoubleClick
        Dim allocation As CommissionsData.AllocatedRow = SelectedAllocation()
        If allocation Is Nothing Then Exit Sub
        Dim commissionID As String = DataAccess.dbnonull(allocation("CommissionID"))
        ' Sundry allocations carry no CommissionID, so they cannot be reopened on a commission.
        If commissionID = "" Then
            GlobalFunctions.MsgBox("A sundry allocation cannot be edited; delete it and allocate the amount again.", MsgBoxStyle.Information, "The Key", False)
            Exit Sub
        End If
        ' The commission's client and product are read from the database. The parameter's value is
        ' written into the command text for GetSQLData.
        Dim cmd As New SqlClient.SqlCommand("SELECT ClientRef, ProductID FROM Commissions WHERE ID = @ID")
        cmd.Parameters.Add(New SqlClient.SqlParameter("@ID", SqlDbType.NVarChar, 50)).Value = commissionID
        Dim ds As DataSet = GlobalApp.Commission.GetSQLData(DataAccess.SqlCommandTextWithValues(cmd))
        If ds Is Nothing OrElse ds.Tables(0).Rows.Count = 0 Then
            GlobalFunctions.MsgBox("The commission of this allocation was not found.", MsgBoxStyle.Information, "The Key", False)
            Exit Sub
        End If
        Dim clientRef As String = DataAccess.dbnonull(ds.Tables(0).Rows(0)("ClientRef"))
        ' AllocationDetail works on the current client, so the commission's client is loaded
        ' first. If loading fails, nothing is shown.
        If Not GlobalApp.LoadClient(clientRef) Then Exit Sub
        ShowAllocation(commissionID, DataAccess.dbnonull(ds.Tables(0).Rows(0)("ProductID")), clientRef, allocation.ReceiptID)
    End Sub

    Private Sub DeleteAllocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteAllocation.Click
        Dim allocation As CommissionsData.AllocatedRow = SelectedAllocation()
        If allocation Is Nothing Then Exit Sub
        If GlobalFunctions.MsgBox("Delete this allocation?", MsgBoxStyle.YesNo, "The Key", False) <> MsgBoxResult.Yes Then Exit Sub
        ' The allocation's splits, found by its AllocatedRef, are deleted before it, so none are
        ' left behind.
        For Each split As DataRow In GlobalApp.Commission.GetAllocatedSplitsbyAllocatedRef(allocation.AllocatedRef)
            split.Delete()
        Next
        allocation.Delete()
        ReceiptChanged()
    End Sub

    ''' <summary>
    ''' One payment for one commission: a receipt is made from the payment details and its whole
    ''' amount allocated to the commission, then the allocation is shown to split it.
    ''' </summary>
    Private Sub PaySingle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaySingle.Click
        Dim due As DataRowView = SelectedDue()
        If due Is Nothing Then Exit Sub
        Dim payment As PaySingleItemData
        Using frm As New PaySingleItem
            Dim defaults As New PaySingleItemData
            ' The payment defaults to the commission's due amount, or 0 when none is recorded.
            defaults.AmountReceived = IIf(IsDBNull(due("Due_Amount")), 0, due("Due_Amount"))
            defaults.DateReceived = Now.Date
            frm.PaymentDetail = defaults
            ' Cancelling leaves no receipt created and the current client unchanged.
            If frm.ShowDialog(Me.FindForm) <> DialogResult.OK Then Exit Sub
            payment = frm.PaymentDetail
        End Using

        Dim commissionID As String = LoadDueCommission(due)
        If commissionID = "" Then Exit Sub

        ' The receipt is created first because the allocation needs its ID. Its provider comes
        ' from the due row.
        Dim receipt As CommissionsData.ReceiptsRow = GlobalApp.Commission.db.Receipts.FindByID(GlobalApp.Commission.CreateReceipt())
        receipt.Provider = DataAccess.dbnonull(due("Provider"))
        receipt.Amount_Recieved = payment.AmountReceived
        receipt.Date_Recieved = payment.DateReceived
        receipt.Reference = payment.Reference
        receipt.Paid_Method = payment.Method

        Dim allocation As CommissionsData.AllocatedRow = GlobalApp.Commission.CreateAllocatedRow(receipt.ID, commissionID)
        ' The client's salutation comes from the client LoadDueCommission loaded.
        allocation.Client = GlobalApp.ClientData.DB.Client(0).Salutation
        ' The whole payment goes to this one commission.
        allocation.Amount = CDec(payment.AmountReceived)
        allocation.UpdateDueAmount = payment.UpdateNetAmount

        ShowAllocation(commissionID, DataAccess.dbnonull(due("ProductID")), DataAccess.dbnonull(due("ClientRef")), receipt.ID)
    End Sub

    Private Sub AllocationsGrid_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AllocationsGrid.SelectionChanged
        ' Only Edit follows the allocation selection here. Delete stays as ReceiptChanged set it.
        EditAllocation.Enabled = SelectedAllocation() IsNot Nothing
    End Sub

#End Region

End Class
