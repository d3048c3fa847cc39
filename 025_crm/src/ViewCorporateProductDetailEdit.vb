' Edits one corporate product record in a Windows Forms view that implements the shared
' detail-edit interface. The Data setter copies a row into the text and check boxes, and the
' getter builds a new row from them. EditMode switches the controls between read-only and
' editable, IsValid checks the entries, and EditActivity is raised on changes only while editing.
' The two product-type check boxes are kept mutually exclusive through their enabled states.
Imports crmDBA.dsCorporate

Public Class ViewCorporateProductDetailEdit
    Implements IViewDetailEdit(Of CorporateProductRow)

    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Holds the loaded row's ID, which no control shows, so the getter can copy it into the
    ''' rebuilt row; it is 0 after a null row is set.
    ''' </summary>
    Private mId As Int32 = 0
    Public Event EditActivity() Implements IViewDetailEdit(Of CorporateProductRow).EditActivity
    Public Property Data() As CorporateProductRow Implements IViewDetailEdit(Of CorporateProductRow).Data
        Get
            ' Each read returns a new row rather than the one passed to the setter; at design time
            ' only ID is filled.
            Data = New CorporateProductDataTable().NewCorporateProductRow
            Data.ID = mId
            If System.ComponentModel.LicenseManager.UsageMode = System.ComponentModel.LicenseUsageMode.Runtime Then
                With Data
                    .Code = txtCode.Text.Trim
                    .Description = txtDescription.Text.Trim
                    .GIProduct = cbxGIProduct.Checked
                    .RepaymentType = cbxRepaymentType.Checked
                    .Active = cbxActive.Checked
                End With
            End If
        End Get
        Set(ByVal Value As CorporateProductRow)
            If System.ComponentModel.LicenseManager.UsageMode = System.ComponentModel.LicenseUsageMode.Runtime Then
                If Not Value Is Nothing Then
                    With Value
                        mId = .ID
                        txtCode.Text = .Code.Trim
                        txtDescription.Text = .Description.Trim
                        cbxGIProduct.Checked = .GIProduct
                        cbxRepaymentType.Checked = .RepaymentType
                        cbxActive.Checked = .Active
                    End With
                Else
                    ' A null row resets the form to blank new-product defaults, with Active
                    ' ticked.
                    mId = 0
                    txtCode.Text = String.Empty
                    txtDescription.Text = String.Empty
                    cbxGIProduct.Checked = False
                    cbxRepaymentType.Checked = False
                    cbxActive.Checked = True
                End If
            End If
        End Set
    End Property
    Public Property EditMode() As Boolean Implements IViewDetailEdit(Of CorporateProductRow).EditMode
        Get
            Return Not txtCode.ReadOnly
        End Get
        Set(ByVal Value As Boolean)
            txtCode.ReadOnly = Not Value
            txtDescription.ReadOnly = Not Value
            ' Example: GI ticked and repayment not gives False here, so only GI stays enabled;
            ' with neither ticked, both are enabled while editing.
            Dim bEnableProductType As Boolean = Not (cbxGIProduct.Checked Or cbxRepaymentType.Checked)
            cbxGIProduct.Enabled = Value And ((bEnableProductType) Or cbxGIProduct.Checked)
            cbxRepaymentType.Enabled = Value And ((bEnableProductType) Or cbxRepaymentType.Checked)
            cbxActive.Enabled = Value
            If Value Then
                txtDescription.Focus()
                txtDescription.SelectAll()
            End If
        End Set
    End Property
    Public ReadOnly Property IsValid() As Boolean Implements IViewDetailEdit(Of CorporateProductRow).IsValid
        Get
            If txtCode.Text.Trim().Length <= 0 Then Return False
            If txtDescription.Text.Trim().Length <= 0 Then Return False
            ' At least one of the two product types must be ticked.
            If (Not cbxGIProduct.Checked) AndAlso (Not cbxRepaymentType.Checked) Then Return False
            Return True
        End Get
    End Property
   
    Private Sub DataChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtCode.TextChanged, txtDescription.TextChanged, cbxActive.CheckedChanged, cbxGIProduct.CheckedChanged, cbxRepaymentType.CheckedChanged
        If EditMode Then RaiseEvent EditActivity()
    End Sub

    ''' <summary>
    ''' Ticking one type disables the other, so at most one can be ticked; unticking it enables the
    ''' other again while editing.
    ''' </summary>
    Private Sub cbxGIProduct_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxGIProduct.CheckedChanged
        ' EditMode reads txtCode.ReadOnly, so outside editing the other type stays disabled
        ' whatever is ticked.
        cbxRepaymentType.Enabled = EditMode AndAlso Not cbxGIProduct.Checked
    End Sub

    Private Sub cbxRepaymentType_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxRepaymentType.CheckedChanged
        cbxGIProduct.Enabled = EditMode AndAlso Not cbxRepaymentType.Checked
    End Sub
End Class
