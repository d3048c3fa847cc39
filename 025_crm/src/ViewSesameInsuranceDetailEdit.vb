Imports System.ComponentModel
Imports crmDBA

''' <summary>
''' The corporate codes of a Sesame eNBS insurance: the insurer and GI network (active corporate
''' providers) and the product (a corporate GI product).
''' </summary>
Public Class ViewSesameInsuranceDetailEdit
    Implements IViewDetailEdit(Of dsSesame.InsuranceDetailsRow)

    ''' <summary>
    ''' The row being edited; it is only written to when Data is read.
    ''' </summary>
    Private mDR As dsSesame.InsuranceDetailsRow
    Private mInsurerItems As ComboBoxItems = Nothing
    Private mGINetworkItems As ComboBoxItems = Nothing
    Private mProductItems As ComboBoxItems = Nothing
    Public Event EditActivity() Implements IViewDetailEdit(Of dsSesame.InsuranceDetailsRow).EditActivity
    ''' <summary>
    ''' Raised ByRef so a handler can fill the table. With no handler it stays Nothing, and each
    ''' list holds only "Please select...".
    ''' </summary>
    Public Event LoadCorporateProviderData(ByRef Data As dsCorporate.CorporateProviderDataTable)
    Public Event LoadCorporateProductData(ByRef Data As dsCorporate.CorporateProductDataTable)

    ''' <summary>
    ''' Reading Data copies the chosen IDs into the row; "Please select..." is 0.
    ''' </summary>
    Public Property Data() As dsSesame.InsuranceDetailsRow Implements IViewDetailEdit(Of dsSesame.InsuranceDetailsRow).Data
        Get
            ' In the designer the row is returned as it is. At run time every read of Data writes
            ' the three IDs, so even a read for display changes the row.
            If mDR IsNot Nothing AndAlso LicenseManager.UsageMode = LicenseUsageMode.Runtime Then
                mDR.InsurerID = SelectedId(mInsurerItems)
                mDR.GINetwork = SelectedId(mGINetworkItems)
                mDR.ProductID = SelectedId(mProductItems)
            End If
            Return mDR
        End Get
        Set(ByVal value As dsSesame.InsuranceDetailsRow)
            ' In the designer nothing is loaded and the row is not kept.
            If LicenseManager.UsageMode <> LicenseUsageMode.Runtime Then Return
            Dim providers As dsCorporate.CorporateProviderDataTable = Nothing
            Dim products As dsCorporate.CorporateProductDataTable = Nothing
            ' Both tables are requested before any list is built, and the three lists are rebuilt
            ' on every set.
            RaiseEvent LoadCorporateProviderData(providers)
            RaiseEvent LoadCorporateProductData(products)
            mInsurerItems = NewItems(cboInsurer)
            If providers IsNot Nothing Then
                ' Only active rows flagged for the role are offered, sorted by description.
                For Each r As dsCorporate.CorporateProviderRow In providers.Select("Insurer = True AND Active = True", "Description")
                    mInsurerItems.Add(New ComboBoxItem(r.ID, r.Description))
                Next
            End If
            mGINetworkItems = NewItems(cboGINetwork)
            If providers IsNot Nothing Then
                For Each r As dsCorporate.CorporateProviderRow In providers.Select("GINetwork = True AND Active = True", "Description")
                    mGINetworkItems.Add(New ComboBoxItem(r.ID, r.Description))
                Next
            End If
            mProductItems = NewItems(cboProductID)
            If products IsNot Nothing Then
                For Each r As dsCorporate.CorporateProductRow In products.Select("GIProduct = True AND Active = True", "Description")
                    mProductItems.Add(New ComboBoxItem(r.ID, r.Description))
                Next
            End If
            ' The row is kept only after the lists exist, so its stored IDs can be matched against
            ' them.
            mDR = value
            If mDR IsNot Nothing Then
                SelectId(mInsurerItems, mDR, "InsurerID")
                SelectId(mGINetworkItems, mDR, "GINetwork")
                SelectId(mProductItems, mDR, "ProductID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Each list starts with ID 0, the entry that SelectId falls back to and IsValid rejects.
    ''' </summary>
    Private Shared Function NewItems(ByVal Combo As ComboBox) As ComboBoxItems
        Dim items As New ComboBoxItems(Combo)
        items.Add(New ComboBoxItem(0, "Please select..."))
        Return items
    End Function

    ''' <summary>
    ''' Example: a null InsurerID gives 0 and selects the placeholder. A stored ID of 17 that is not
    ''' among the active providers finds nothing, so the placeholder is selected too, and reading
    ''' Data would then write 0.
    ''' </summary>
    Private Shared Sub SelectId(ByVal Items As ComboBoxItems, ByVal Row As DataRow, ByVal Column As String)
        Dim id As Integer = 0
        If Not IsDBNull(Row(Column)) Then id = CInt(Row(Column))
        Items.SelectedItem = Items.Find(id)
        If Items.SelectedItem Is Nothing Then Items.SelectedItem = Items.Find(0)
    End Sub

    Private Shared Function SelectedId(ByVal Items As ComboBoxItems) As Integer
        ' A list not yet built, or one with nothing selected, counts as 0.
        If Items Is Nothing OrElse Items.SelectedItem Is Nothing Then Return 0
        Return Items.SelectedItem.Id
    End Function

    Public Property EditMode() As Boolean Implements IViewDetailEdit(Of dsSesame.InsuranceDetailsRow).EditMode
        Get
            ' Only the insurer combo is read, since the setter keeps all three alike.
            Return cboInsurer.Enabled
        End Get
        Set(ByVal value As Boolean)
            cboInsurer.Enabled = value
            cboGINetwork.Enabled = value
            cboProductID.Enabled = value
        End Set
    End Property

    Public ReadOnly Property IsValid() As Boolean Implements IViewDetailEdit(Of dsSesame.InsuranceDetailsRow).IsValid
        Get
            ' The GI network is optional: insurer 5, network 0, product 9 is valid; insurer 0 or
            ' product 0 is not.
            Return SelectedId(mInsurerItems) > 0 AndAlso SelectedId(mProductItems) > 0
        End Get
    End Property

    Private Sub Selection_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboInsurer.SelectedIndexChanged, cboGINetwork.SelectedIndexChanged, cboProductID.SelectedIndexChanged
        ' Any change in the three combos is reported to the host through EditActivity.
        RaiseEvent EditActivity()
    End Sub

End Class
