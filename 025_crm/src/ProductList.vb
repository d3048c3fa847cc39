Imports crmDBA

''' <summary>
''' The products of the current client, opened and added in ProductDetail. On the products screen
''' it lists every product (optionally only the pipeline's new business); in the fact find it lists
''' the existing plans (insurance only in insurance mode), and new products there are added as
''' already held. A change is reported through FieldChange so the fact find recalculates what
''' depends on existing protection.
''' </summary>
Public Class ProductList

    Public Event FieldChange As FactFindNew.IFieldBinding.FieldChangeEventHandler

    Private m_ClientData As Client
    Private m_ShowAll As Boolean = True
    Private m_ShowAllCurrent As Boolean = False
    Private m_CurrentSaleOnly As Boolean = False
    Private m_InsuranceMode As Boolean = False
    Private m_LanvalorFactFindType As FactFindNew.Lanvalor.FactFindType
    Private m_View As DataView

    ''' <summary>
    ''' True lists every product; False only the existing (not new business) ones.
    ''' </summary>
    <System.ComponentModel.DefaultValue(True)> _
    Public Property ShowAll() As Boolean
        Get
            Return m_ShowAll
        End Get
        Set(ByVal Value As Boolean)
            m_ShowAll = Value
            ApplyFilter()
        End Set
    End Property

    ''' <summary>
    ''' True lists only the new business still in the pipeline.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)> _
    Public Property ShowAllCurrent() As Boolean
        Get
            Return m_ShowAllCurrent
        End Get
        Set(ByVal Value As Boolean)
            m_ShowAllCurrent = Value
            ApplyFilter()
        End Set
    End Property

    ''' <summary>
    ''' True lists only the products of the client's current sale.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)> _
    Public Property CurrentSaleOnly() As Boolean
        Get
            Return m_CurrentSaleOnly
        End Get
        Set(ByVal Value As Boolean)
            m_CurrentSaleOnly = Value
            ApplyFilter()
        End Set
    End Property

    ''' <summary>
    ''' True lists, and adds, insurance products only.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)> _
    Public Property InsuranceMode() As Boolean
        Get
            Return m_InsuranceMode
        End Get
        Set(ByVal Value As Boolean)
            m_InsuranceMode = Value
            ApplyFilter()
        End Set
    End Property

    ''' <summary>
    ''' A protection-only Lanvalor client is not offered a new mortgage.
    ''' </summary>
    Public Property LanvalorFactFindType() As FactFindNew.Lanvalor.FactFindType
        Get
            Return m_LanvalorFactFindType
        End Get
        Set(ByVal Value As FactFindNew.Lanvalor.FactFindType)
            m_LanvalorFactFindType = Value
        End Set
    End Property

    Public Sub LoadData(ByVal ClientData As Client)
        m_ClientData = ClientData
        If m_ClientData Is Nothing Then Exit Sub
        m_View = New DataView(m_ClientData.DB.ClientProducts, "", "Type, Basis", DataViewRowState.CurrentRows)
        ProductGrid.DataSource = m_View
        DeleteProduct.Visible = GlobalApp.CurrentUser IsNot Nothing AndAlso GlobalApp.CurrentUser.Delete_Data
        ApplyFilter()
    End Sub

    Private Sub ApplyFilter()
        If m_View Is Nothing Then Exit Sub
        Dim filter As New List(Of String)
        If Not m_ShowAll Then filter.Add("(NewBusiness = False Or NewBusiness Is Null)")
        If m_ShowAllCurrent Then filter.Add("NewBusiness = True And NewBusinessComplete Is Null")
        If m_InsuranceMode Then filter.Add("Type = 'Insurance'")
        If m_CurrentSaleOnly Then filter.Add("SalesInfoUID = " & DataAccess.dbS(m_ClientData.CurrentSalesInfoUID))
        m_View.RowFilter = String.Join(" And ", filter.ToArray())
        OpenProduct.Enabled = m_View.Count > 0
        DeleteProduct.Enabled = m_View.Count > 0
    End Sub

    Private Function SelectedProductID() As String
        If ProductGrid.CurrentRow Is Nothing Then Return ""
        Dim drv As DataRowView = TryCast(ProductGrid.CurrentRow.DataBoundItem, DataRowView)
        If drv Is Nothing Then Return ""
        Return DataAccess.dbnonull(drv("ID"))
    End Function

    Private Sub ShowProduct(ByVal ID As String)
        Using frm As New ProductDetail(ID)
            frm.ShowDialog(Me.FindForm)
        End Using
        ApplyFilter()
        RaiseEvent FieldChange(Me, 0, FactFindNew.FieldBinding.ExistingProtection, Nothing, Nothing)
    End Sub

    Private Sub OpenProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenProduct.Click
        Dim id As String = SelectedProductID()
        If id <> "" Then ShowProduct(id)
    End Sub

    Private Sub ProductGrid_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ProductGrid.CellDoubleClick
        If e.RowIndex >= 0 Then OpenProduct_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Offers the product types of globals.xml that this list may add.
    ''' </summary>
    Private Sub NewProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewProduct.Click
        If m_ClientData Is Nothing Then Exit Sub
        NewProductMenu.Items.Clear()
        For Each productType As String In GlobalApp.GlobalVars.ProductTypeArray
            If m_InsuranceMode AndAlso productType <> "Insurance" Then Continue For
            If productType = "Mortgage" AndAlso m_LanvalorFactFindType = FactFindNew.Lanvalor.FactFindType.ProtectionOnly Then Continue For
            NewProductMenu.Items.Add(productType, Nothing, AddressOf NewProductType_Click)
        Next
        NewProductMenu.Show(NewProduct, 0, NewProduct.Height)
    End Sub

    ''' <summary>
    ''' Existing plans are added as already held; on the products screen a product is new business.
    ''' </summary>
    Private Sub NewProductType_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim productType As String = CType(sender, ToolStripItem).Text
        Dim id As String
        If m_ShowAll Then
            id = m_ClientData.CreateProduct(productType)
        Else
            id = m_ClientData.CreateProduct(productType, True, False)
        End If
        ShowProduct(id)
    End Sub

    Private Sub DeleteProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteProduct.Click
        Dim id As String = SelectedProductID()
        If id = "" Then Exit Sub
        If GlobalFunctions.MsgBox("Delete this product and its details?", MsgBoxStyle.YesNo, "The Key", False) <> MsgBoxResult.Yes Then Exit Sub
        DeleteProductRows(id)
        ApplyFilter()
        RaiseEvent FieldChange(Me, 0, FactFindNew.FieldBinding.ExistingProtection, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Marks the product deleted with what belongs to it only: its mortgage or insurance details,
    ''' commissions, documents and existing-plan entry, as ProductDetail's own Delete does.
    ''' </summary>
    Private Sub DeleteProductRows(ByVal ID As String)
        With m_ClientData
            Dim mortgage As ClientDataSet.MortgageDetailsRow = .DB.MortgageDetails.FindByClientRefID(.ClientRef, ID)
            If mortgage IsNot Nothing Then mortgage.Delete()
            Dim insurance As ClientDataSet.InsuranceDetailsRow = .DB.InsuranceDetails.FindByClientRefID(.ClientRef, ID)
            If insurance IsNot Nothing Then insurance.Delete()
            .DeleteCommission(ID)
            .DeleteDocs(ID)
            .DeleteffExistingProductsRowForAllSales(ID)
            .DB.ClientProducts.FindByClientRefID(.ClientRef, ID).Delete()
        End With
    End Sub

End Class
