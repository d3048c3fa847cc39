Imports crmDBA

''' <summary>
''' The funds held in an investment product, each with its units and price;
''' a fund is added or changed in FundDetail. The rows belong to the client and are saved with it.
''' </summary>
Public Class ClientFunds

    ''' <summary>
    ''' This is the product whose funds are listed. New funds take its ID and ClientRef.
    ''' </summary>
    Private m_ProductRec As ClientDataSet.ClientProductsRow
    ''' <summary>
    ''' The view holds the client's funds for this product only, sorted by FundName.
    ''' </summary>
    Private m_View As DataView

    Public Sub LoadData(ByVal ProductRec As ClientDataSet.ClientProductsRow)
        m_ProductRec = ProductRec
        Dim funds As ClientDataSet.ClientFundsDataTable = GlobalApp.ClientData.DB.ClientFunds
        ' CurrentRows leaves out deleted rows, so a deleted fund disappears from the grid at once,
        ' while the row stays in the table until the client is saved.
        m_View = New DataView(funds, "ProductID = " & DataAccess.dbS(m_ProductRec.ID), "FundName", DataViewRowState.CurrentRows)
        FundsGrid.DataSource = m_View
        EnableButtons()
        ' For a read-only client, the controls are locked.
        If GlobalApp.ClientData.ClientReadOnly Then ScreenUtils.SetReadOnly(True, Me, OpenFund)
    End Sub

    Private Sub EnableButtons()
        ' Open needs at least one row. Delete also needs a client that is not read-only.
        OpenFund.Enabled = m_View IsNot Nothing AndAlso m_View.Count > 0
        DeleteFund.Enabled = OpenFund.Enabled AndAlso Not GlobalApp.ClientData.ClientReadOnly
    End Sub

    Private Function SelectedFund() As ClientDataSet.ClientFundsRow
        If FundsGrid.CurrentRow Is Nothing Then Return Nothing
        Dim drv As DataRowView = TryCast(FundsGrid.CurrentRow.DataBoundItem, DataRowView)
        If drv Is Nothing Then Return Nothing
        Return CType(drv.Row, ClientDataSet.ClientFundsRow)
    End Function

    Private Sub ShowFund(ByVal Fund As ClientDataSet.ClientFundsRow)
        ' A Nothing fund means a new fund is being added, and the dialog opens empty.
        Dim isNew As Boolean = Fund Is Nothing
        Using frm As New FundDetail
            If Not isNew Then
                Dim data As New FundDetailData
                data.Ref = DataAccess.dbnonull(Fund("FundRef"))
                data.FundName = DataAccess.dbnonull(Fund("FundName"))
                ' Null units or price are left at the FundDetailData defaults.
                If Not IsDBNull(Fund("Units")) Then data.Units = Fund.Units
                If Not IsDBNull(Fund("Price")) Then data.Price = Fund.Price
                frm.LoadData(data)
            End If
            ' Cancel writes nothing. So does OK on a read-only client, so such a client can view a
            ' fund but not change it.
            If frm.ShowDialog(Me.FindForm) <> DialogResult.OK OrElse GlobalApp.ClientData.ClientReadOnly Then Exit Sub
            Dim result As FundDetailData = frm.GetData()
            If isNew Then
                ' The new row gets its client, product and unique key here. It is added to the
                ' table only after every field is set, so a cancelled dialog never creates a row.
                Fund = GlobalApp.ClientData.DB.ClientFunds.NewClientFundsRow
                Fund.ClientRef = m_ProductRec.ClientRef
                Fund.ProductID = m_ProductRec.ID
                Fund.UID = DataAccess.uniqueKey
            End If
            Fund.FundRef = result.Ref
            Fund.FundName = result.FundName
            Fund.Units = result.Units
            ' The price is stored as a Single, so very long values are rounded. For example,
            ' 1.23456789 becomes about 1.234568.
            Fund.Price = CSng(result.Price)
            If isNew Then GlobalApp.ClientData.DB.ClientFunds.AddClientFundsRow(Fund)
        End Using
        ' Buttons are re-checked because the first fund added enables Open and Delete.
        EnableButtons()
    End Sub

    Private Sub NewFund_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewFund.Click
        ShowFund(Nothing)
    End Sub

    Private Sub OpenFund_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenFund.Click
        Dim fund As ClientDataSet.ClientFundsRow = SelectedFund()
        If fund IsNot Nothing Then ShowFund(fund)
    End Sub

    Private Sub FundsGrid_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles FundsGrid.CellDoubleClick
        If e.RowIndex >= 0 Then OpenFund_Click(sender, e)
    End Sub

    Private Sub DeleteFund_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteFund.Click
        Dim fund As ClientDataSet.ClientFundsRow = SelectedFund()
        If fund Is Nothing Then Exit Sub
        If GlobalFunctions.MsgBox("Delete the fund " & DataAccess.dbnonull(fund("FundName")) & "?", MsgBoxStyle.YesNo, "The Key", False) = MsgBoxResult.Yes Then
            ' Delete only marks the row as deleted. It leaves the filtered view at once and is
            ' removed from the database when the client is saved.
            fund.Delete()
            EnableButtons()
        End If
    End Sub

End Class
