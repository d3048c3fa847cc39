''' <summary>
''' The MTE forms (AIP, KFI, full application) recorded for a mortgage product with their
''' application, transmission and lender status. Opening one, or tracking them all, is left to the
''' product form, which starts MTE and pulls the results back.
''' </summary>
Public Class MTE

    Public Event OpenForm(ByVal MainID As String)
    Public Event TrackAll()

    Private m_ProductRec As crmDBA.ClientDataSet.ClientProductsRow

    Public Sub LoadData(ByVal ProductRec As crmDBA.ClientDataSet.ClientProductsRow)
        m_ProductRec = ProductRec
        RefreshData()
    End Sub

    Public Sub RefreshData()
        If m_ProductRec Is Nothing Then Exit Sub
        Dim view As New DataView(GlobalApp.ClientData.DB.MTE, "ProductID = " & crmDBA.DataAccess.dbS(m_ProductRec.ID), "Last_Updated DESC", DataViewRowState.CurrentRows)
        FormsGrid.DataSource = view
        OpenForm1.Enabled = view.Count > 0
        TrackAll1.Enabled = view.Count > 0
    End Sub

    Private Sub OpenSelected()
        If FormsGrid.CurrentRow Is Nothing Then Exit Sub
        Dim drv As DataRowView = TryCast(FormsGrid.CurrentRow.DataBoundItem, DataRowView)
        If drv Is Nothing Then Exit Sub
        RaiseEvent OpenForm(crmDBA.DataAccess.dbnonull(drv("MainID")))
    End Sub

    Private Sub OpenForm1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenForm1.Click
        OpenSelected()
    End Sub

    Private Sub FormsGrid_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles FormsGrid.CellDoubleClick
        If e.RowIndex >= 0 Then OpenSelected()
    End Sub

    Private Sub TrackAll1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackAll1.Click
        RaiseEvent TrackAll()
    End Sub

End Class
