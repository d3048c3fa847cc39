''' <summary>
''' Shows a client's documents and, when multiple fact finds are enabled and the client has more
''' than one sale, lets the user limit them to one sale. Load prepares the document view and the
''' create box, then fills the sale dropdown. Choosing all sales lists every document and disables
''' creation. Choosing one sale makes it the current sale, and creation stays disabled when the
''' screen is read-only.
''' </summary>
Public Class ClientDocs
    Inherits BaseScreen

    Private mReadOnly As Boolean = False
    Private mSaleRefreshData As Boolean = False
    Private mSalesInfoRow As crmDBA.ClientDataset.SalesInfoRow = Nothing

    <System.ComponentModel.DefaultValue(False)> _
    Overrides Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mReadOnly = Value

            ScreenUtils.SetReadOnly(mReadOnly, Me, ClientSummary1)
        End Set
    End Property

    Private Sub ClientDocs_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DocView.productID("")

        CreateDocBox1.Setup(DocView, "", "", "")

        If GlobalApp.User.UserSettings.MultpleFactFindEnabled AndAlso GlobalApp.ClientData.DB.SalesInfo.Rows.Count > 1 Then
            ViewSalesInfoDropdownList1.Data = GlobalApp.ClientData.DB.SalesInfo
            ' Set before SelectedRow is assigned; until then the row-selected handler ignores
            ' selections.
            mSaleRefreshData = True
            ViewSalesInfoDropdownList1.SelectedRow = GlobalApp.ClientData.CurrentSalesInfoRow
            pnlSale.Visible = True
        Else
            pnlSale.Visible = False
        End If
    End Sub

    Private Sub ViewSalesInfoDropdownList1_OnAllSelected() Handles ViewSalesInfoDropdownList1.OnAllSelected
        DocView.CurrentSaleOnly = False
        CreateDocBox1.CreateDoc.Enabled = False
    End Sub

    Private Sub ViewSalesInfoDropdownList1_OnRowSelected() Handles ViewSalesInfoDropdownList1.OnRowSelected
        If mSaleRefreshData Then
            mSalesInfoRow = ViewSalesInfoDropdownList1.SelectedRow
            ' With no row selected, the current sale and the create button keep their previous
            ' state.
            If mSalesInfoRow IsNot Nothing Then
                GlobalApp.ClientData.CurrentSalesInfoUID = mSalesInfoRow.UID
                DocView.CurrentSaleOnly = True
                CreateDocBox1.CreateDoc.Enabled = Not mReadOnly
            End If
        End If
    End Sub

End Class
