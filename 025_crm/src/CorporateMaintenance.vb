Imports crmDBA

''' <summary>
''' The corporate code tables shared by the firm: the corporate providers with the sourcing
''' systems' provider codes mapped to them, and the corporate products. Each row is added or
''' edited in its own dialog, which saves it through CorporateData.
''' </summary>
Public Class CorporateMaintenance

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The property always reads False and ignores any value set, so this screen stays editable
    ''' whatever its host asks.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)> _
    Public Overrides Property [ReadOnly]() As Boolean
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Private Sub CorporateMaintenance_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' DBSetting is set before CorporateData.DataSet is read. The three lists are then bound
        ' straight to the shared tables.
        CorporateData.DBSetting = GlobalApp.DBsettings
        ProviderList.Data = CorporateData.DataSet.CorporateProvider
        MappingList.Data = CorporateData.DataSet.SourcingSystemProvider
        ' Products are sorted by code. CurrentRows keeps deleted rows out of the grid.
        ProductGrid.DataSource = New DataView(CorporateData.DataSet.CorporateProduct, "", "Code", DataViewRowState.CurrentRows)
    End Sub

#Region " Providers "

    Private Sub AddProvider() Handles ProviderList.OnNew, NewProvider.Click
        Using frm As New frmCorporateProviderDetailEdit
            ' Add returns the new row, or Nothing when the dialog is cancelled. A new provider is
            ' selected in the list.
            Dim row As dsCorporate.CorporateProviderRow = frm.Add()
            If row IsNot Nothing Then ProviderList.SelectedRow = row
        End Using
    End Sub

    Private Sub EditProvider_Click() Handles ProviderList.OnEdit, ProviderList.DoubleClick, EditProvider.Click
        Dim row As dsCorporate.CorporateProviderRow = ProviderList.SelectedRow
        If row Is Nothing Then Return
        ' The dialog works on a copy and saves it, which merges the change into the shared table.
        Dim copy As dsCorporate.CorporateProviderRow = New dsCorporate.CorporateProviderDataTable().NewCorporateProviderRow()
        ' ItemArray copies every column value. Cancelling the dialog throws the copy away and
        ' leaves the shared row unchanged.
        copy.ItemArray = row.ItemArray
        Using frm As New frmCorporateProviderDetailEdit
            frm.Edit(copy)
        End Using
    End Sub

    ''' <summary>
    ''' A provider still mapped from a sourcing system is kept; it can be deactivated instead.
    ''' </summary>
    Private Sub DeleteProvider_Click() Handles ProviderList.OnDelete, DeleteProvider.Click
        Dim row As dsCorporate.CorporateProviderRow = ProviderList.SelectedRow
        If row Is Nothing Then Return
        ' The mapping count is checked before asking for confirmation, so the user is never asked
        ' to confirm a delete that would be refused.
        If CorporateData.CorporateProvider_MappingCount(row) > 0 Then
            MessageBox.Show(String.Format("Provider {0} is mapped from a sourcing system and cannot be deleted. Delete its mappings first, or deactivate it.", row.Code), _
                            "Cannot Delete Provider", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        ' No is the default button, so pressing Enter in this prompt does not delete.
        If MessageBox.Show(String.Format("Are you sure you want to delete provider {0}?", row.Code), "Delete Provider?", _
                           MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            ' The error is shown only when CorporateProvider_Delete returns False.
            If Not CorporateData.CorporateProvider_Delete(row) Then
                MessageBox.Show(String.Format("An unexpected error occurred when deleting provider record '{0}'.", row.Code), _
                                "Deleting Provider Record", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

#End Region

#Region " Sourcing system mappings "

    ''' <summary>
    ''' A new mapping starts from the provider selected above.
    ''' </summary>
    Private Sub AddMapping() Handles MappingList.OnNew, NewMapping.Click
        Using frm As New frmCorporateProviderMapper
            ' The selected provider is passed as it stands, which is Nothing when none is
            ' selected.
            Dim row As dsCorporate.SourcingSystemProviderRow = frm.Add(ProviderList.SelectedRow)
            ' Once a mapping is stored, the list is rebound to the SourcingSystemProvider table.
            ' Provider adds only change the selection.
            If row IsNot Nothing Then MappingList.Data = CorporateData.DataSet.SourcingSystemProvider
        End Using
    End Sub

    Private Sub EditMapping_Click() Handles MappingList.OnEdit, MappingList.DoubleClick, EditMapping.Click
        Dim row As dsCorporate.SourcingSystemProviderRow = MappingList.SelectedRow
        If row Is Nothing Then Return
        Dim copy As dsCorporate.SourcingSystemProviderRow = New dsCorporate.SourcingSystemProviderDataTable().NewSourcingSystemProviderRow()
        copy.ItemArray = row.ItemArray
        Using frm As New frmCorporateProviderMapper
            ' Edit returns True when the copy was saved; the mapping list is rebound only in that
            ' case.
            If frm.Edit(copy) Then MappingList.Data = CorporateData.DataSet.SourcingSystemProvider
        End Using
    End Sub

    Private Sub DeleteMapping_Click() Handles MappingList.OnDelete, DeleteMapping.Click
        Dim row As dsCorporate.SourcingSystemProviderRow = MappingList.SelectedRow
        If row Is Nothing Then Return
        ' The prompt names the mapping by its sourcing system's provider code, and No is the
        ' default button.
        If MessageBox.Show(String.Format("Are you sure you want to delete the mapping from '{0}'?", row.SourcingProviderCode), "Delete Mapping?", _
                           MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            If Not CorporateData.SourcingSystemProvider_Delete(row) Then
                MessageBox.Show("An unexpected error occurred when deleting the sourcing system provider record.", _
                                "Deleting Sourcing System Provider", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

#End Region

#Region " Products "

    ''' <summary>
    ''' Returns Nothing when no grid row is current or the row is not bound to a DataRowView.
    ''' </summary>
    Private Function SelectedProduct() As dsCorporate.CorporateProductRow
        If ProductGrid.CurrentRow Is Nothing Then Return Nothing
        Dim drv As DataRowView = TryCast(ProductGrid.CurrentRow.DataBoundItem, DataRowView)
        If drv Is Nothing Then Return Nothing
        ' The cast holds because the grid's DataView is built over the CorporateProduct table.
        Return CType(drv.Row, dsCorporate.CorporateProductRow)
    End Function

    Private Sub NewProduct_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewProduct.Click
        Using frm As New frmCorporateProductDetailEdit
            frm.Add()
        End Using
    End Sub

    ''' <summary>
    ''' This also handles a double click anywhere on the grid. It acts on the current row, not
    ''' necessarily the row under the pointer.
    ''' </summary>
    Private Sub EditProduct_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditProduct.Click, ProductGrid.DoubleClick
        Dim row As dsCorporate.CorporateProductRow = SelectedProduct()
        If row Is Nothing Then Return
        ' The product is edited on a detached copy, the same way as providers. The grid's row is
        ' not touched unless the dialog saves.
        Dim copy As dsCorporate.CorporateProductRow = New dsCorporate.CorporateProductDataTable().NewCorporateProductRow()
        copy.ItemArray = row.ItemArray
        Using frm As New frmCorporateProductDetailEdit
            frm.Edit(copy)
        End Using
    End Sub

    Private Sub DeleteProduct_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteProduct.Click
        Dim row As dsCorporate.CorporateProductRow = SelectedProduct()
        If row Is Nothing Then Return
        If MessageBox.Show(String.Format("Are you sure you want to delete product {0}?", row.Code), "Delete Product?", _
                           MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            ' The error message appears only when CorporateProduct_Delete returns False. A refused
            ' No in the prompt skips the call entirely.
            If Not CorporateData.CorporateProduct_Delete(row) Then
                MessageBox.Show(String.Format("An unexpected error occurred when deleting Product record '{0}'.", row.Code), _
                                "Deleting Product Record", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

#End Region

End Class
