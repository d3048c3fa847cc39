Imports System.ComponentModel
Imports crmDBA

''' <summary>
''' The corporate codes of a Sesame eNBS mortgage: the lender and packager (active corporate
''' providers) and the repayment type (a corporate product marked as one).
''' </summary>
Public Class ViewSesameMortgageDetailEdit
    Implements IViewDetailEdit(Of dsSesame.MortgageDetailsRow)

    ''' <summary>
    ''' The row being edited; it is written to only when Data is read.
    ''' </summary>
    Private mDR As dsSesame.MortgageDetailsRow
    Private mLenderItems As ComboBoxItems = Nothing
    Private mPackagerItems As ComboBoxItems = Nothing
    Private mRepaymentItems As ComboBoxItems = Nothing
    Public Event EditActivity() Implements IViewDetailEdit(Of dsSesame.MortgageDetailsRow).EditActivity
    ''' <summary>
    ''' The host fills the table through the ByRef argument. If no handler does, only the "Please
    ''' select..." entries are listed.
    ''' </summary>
    Public Event LoadCorporateProviderData(ByRef Data As dsCorporate.CorporateProviderDataTable)
    Public Event LoadCorporateProductData(ByRef Data As dsCorporate.CorporateProductDataTable)

    ''' <summary>
    ''' Reading Data copies the chosen IDs into the row; "Please select..." is 0.
    ''' </summary>
    Public Property Data() As dsSesame.MortgageDetailsRow Implements IViewDetailEdit(Of dsSesame.MortgageDetailsRow).Data
        Get
            ' Design mode returns the row untouched; at run time every read writes the three IDs
            ' back into it.
            If mDR IsNot Nothing AndAlso LicenseManager.UsageMode = LicenseUsageMode.Runtime Then
                mDR.LenderID = SelectedId(mLenderItems)
                ' The packager is optional: the placeholder's 0 becomes a null PackagerID, while
                ' lender and repayment type are written as 0.
                If SelectedId(mPackagerItems) = 0 Then mDR.SetPackagerIDNull() Else mDR.PackagerID = SelectedId(mPackagerItems)
                mDR.RepaymentType = SelectedId(mRepaymentItems)
            End If
            Return mDR
        End Get
        Set(ByVal value As dsSesame.MortgageDetailsRow)
            ' At design time nothing is loaded and the row is not stored.
            If LicenseManager.UsageMode <> LicenseUsageMode.Runtime Then Return
            Dim providers As dsCorporate.CorporateProviderDataTable = Nothing
            Dim products As dsCorporate.CorporateProductDataTable = Nothing
            ' Both tables are requested before the lists are rebuilt, which happens on each set.
            RaiseEvent LoadCorporateProviderData(providers)
            RaiseEvent LoadCorporateProductData(products)
            mLenderItems = NewItems(cboLender)
            If providers IsNot Nothing Then
                For Each r As dsCorporate.CorporateProviderRow In providers.Select("Lender = True AND Active = True", "Description")
                    mLenderItems.Add(New ComboBoxItem(r.ID, r.Description))
                Next
            End If
            mPackagerItems = NewItems(cboPackager)
            If providers IsNot Nothing Then
                For Each r As dsCorporate.CorporateProviderRow In providers.Select("Packager = True AND Active = True", "Description")
                    mPackagerItems.Add(New ComboBoxItem(r.ID, r.Description))
                Next
            End If
            mRepaymentItems = NewItems(cboRepaymentType)
            If products IsNot Nothing Then
                ' The repayment types come from the product table, not the providers. Again only
                ' active rows are offered, ordered by description.
                For Each r As dsCorporate.CorporateProductRow In products.Select("RepaymentType = True AND Active = True", "Description")
                    mRepaymentItems.Add(New ComboBoxItem(r.ID, r.Description))
                Next
            End If
            ' The row is kept after the lists are built so SelectId can find its IDs.
            mDR = value
            If mDR IsNot Nothing Then
                SelectId(mLenderItems, mDR, "LenderID")
                ' A null PackagerID, as written by the getter, selects the placeholder again.
                SelectId(mPackagerItems, mDR, "PackagerID")
                SelectId(mRepaymentItems, mDR, "RepaymentType")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The 0 placeholder added first is what SelectId falls back to and what IsValid rejects.
    ''' </summary>
    Private Shared Function NewItems(ByVal Combo As ComboBox) As ComboBoxItems
        Dim items As New ComboBoxItems(Combo)
        items.Add(New ComboBoxItem(0, "Please select..."))
        Return items
    End Function

    ''' <summary>
    ''' Example: LenderID 23 selects lender 23 if it is active. If that lender is inactive or
    ''' absent, Find returns nothing and the placeholder is chosen, so a later read of Data writes
    ''' 0.
    ''' </summary>
    Private Shared Sub SelectId(ByVal Items As ComboBoxItems, ByVal Row As DataRow, ByVal Column As String)
        Dim id As Integer = 0
        If Not IsDBNull(Row(Column)) Then id = CInt(Row(Column))
        Items.SelectedItem = Items.Find(id)
        If Items.SelectedItem Is Nothing Then Items.SelectedItem = Items.Find(0)
    End Sub

    Private Shared Function SelectedId(ByVal Items As ComboBoxItems) As Integer
        ' An unbuilt list or no selection gives 0.
        If Items Is Nothing OrElse Items.SelectedItem Is Nothing Then Return 0
        Return Items.SelectedItem.Id
    End Function

    Public Property EditMode() As Boolean Implements IViewDetailEdit(Of dsSesame.MortgageDetailsRow).EditMode
        Get
            ' The lender combo stands for all three, as the setter enables them together.
            Return cboLender.Enabled
        End Get
        Set(ByVal value As Boolean)
            cboLender.Enabled = value
            cboPackager.Enabled = value
            cboRepaymentType.Enabled = value
        End Set
    End Property

    Public ReadOnly Property IsValid() As Boolean Implements IViewDetailEdit(Of dsSesame.MortgageDetailsRow).IsValid
        Get
            ' Lender 4, packager 0, repayment 2 is valid; a lender or repayment type of 0 is not.
            Return SelectedId(mLenderItems) > 0 AndAlso SelectedId(mRepaymentItems) > 0
        End Get
    End Property

    Private Sub Selection_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLender.SelectedIndexChanged, cboPackager.SelectedIndexChanged, cboRepaymentType.SelectedIndexChanged
        ' One handler reports a change in any of the three combos as EditActivity.
        RaiseEvent EditActivity()
    End Sub

End Class
