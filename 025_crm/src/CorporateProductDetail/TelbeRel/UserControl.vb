' Corporate-specific panel for TelbeRel products where the user picks a corporate product code
' from the CorporateProduct table. The host loads it from a ProductInfo, writes the chosen code
' back with SaveData, and queries IsValid (as Submitter does) and isDirty. Each selection change
' marks the panel dirty and asks the host form to Assert.
Imports System.ComponentModel

Namespace CorporateProductDetail.TelbeRel
Partial Public Class UserControl
    Implements ICorporateSpecificControl

    Dim _isDirty As Boolean
    Dim _data As ProductInfo
    Dim _readOnly As Boolean

    Public ReadOnly Property isDirty() As Boolean Implements ICorporateSpecificControl.isDirty
        Get
            Return _isDirty
        End Get
    End Property

    Public Sub LoadData(ByVal Data As ProductInfo) Implements ICorporateSpecificControl.LoadData
        ComboBoxCorporateProductCode.DataSource = crmDBA.CorporateData.DataSet.CorporateProduct
        ComboBoxCorporateProductCode.DisplayMember = "Description"
        ComboBoxCorporateProductCode.ValueMember = "Code"
        ' While binding raises SelectedIndexChanged, _data still holds its previous value (Nothing
        ' on first load). _isDirty is reset afterwards, so selecting the stored code does not
        ' count as a user edit.
        ComboBoxCorporateProductCode.SelectedValue = Data.ProductRecord.CorporateProductCode
        _data = Data
        _isDirty = False
    End Sub

    Public Property [ReadOnly]() As Boolean Implements ICorporateSpecificControl.ReadOnly
        Get
            Return _readOnly
        End Get
        Set(ByVal value As Boolean)
            _readOnly = value
            ScreenUtils.SetReadOnly(_readOnly, Me)
        End Set
    End Property

    Public Sub SaveData(ByVal Data As ProductInfo) Implements ICorporateSpecificControl.SaveData
        ' With no selection, the row's existing code is left unchanged.
        If Not ComboBoxCorporateProductCode.SelectedValue Is Nothing Then
            Data.ProductRecord.CorporateProductCode = ComboBoxCorporateProductCode.SelectedValue.ToString
        End If
    End Sub

    Private Sub ComboBoxCorporateProductCode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCorporateProductCode.SelectedIndexChanged
        If Not _data Is Nothing Then
            _data.CurrentInstanceOfForm.Assert()
        End If
        _isDirty = True
    End Sub

    Public Function IsValid() As Boolean Implements ICorporateSpecificControl.IsValid
        ' Clearing first removes markers left by an earlier check that now passes.
        ErrorProvider1.Clear()
        Dim _valid = True

        ' This checks the displayed text rather than SelectedValue.
        If (String.IsNullOrEmpty(ComboBoxCorporateProductCode.Text.Trim())) Then
            ErrorProvider1.SetError(ComboBoxCorporateProductCode, "When you have an application date then the Product Type is required.")
            _valid = False
        End If

        Return _valid
    End Function
End Class
End Namespace
