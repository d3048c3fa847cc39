' Edits one corporate provider record in a user control. The Data property copies a row's code,
' description, role flags and active flag into text boxes and check boxes, and builds a new row
' from them when read. Setting EditMode decides whether the controls can be changed and which role
' boxes start enabled, and the CheckedChanged handlers keep those role rules current as the user
' clicks. Lender and Insurer may be ticked together, while Packager and GINetwork each exclude
' every other role. Changes made while the form is editable raise EditActivity, and IsValid tells
' callers whether the record can be saved.
Imports crmDBA.dsCorporate
Imports System.ComponentModel

Public Class ViewCorporateProviderDetailEdit
    Inherits System.Windows.Forms.UserControl
    Implements IViewDetailEdit(Of CorporateProviderRow)
    ''' <summary>
    ''' ID of the row last loaded through Data, which is copied back into every row Data builds; it
    ''' is 0 after the form is cleared with Nothing.
    ''' </summary>
    Protected mId As Integer = 0
    Event EditActivity() Implements IViewDetailEdit(Of CorporateProviderRow).EditActivity

    Public Property Data() As CorporateProviderRow Implements IViewDetailEdit(Of CorporateProviderRow).Data
        Get
            ' Each read returns a new row that has not been added to any table, not the row passed
            ' to the setter.
            Dim ret As CorporateProviderRow = New CorporateProviderDataTable().NewCorporateProviderRow()
            With ret
                .ID = mId
                ' In the designer only the ID is filled, so the controls are not read at design
                ' time.
                If (LicenseManager.UsageMode = LicenseUsageMode.Runtime) Then
                    .Code = txtCode.Text.Trim()
                    .Description = txtDescription.Text.Trim()
                    .Lender = cbxLender.Checked
                    .Insurer = cbxInsurer.Checked
                    .Packager = cbxPackager.Checked
                    .GINetwork = cbxGINetwork.Checked
                    .Active = cbxActive.Checked
                End If
            End With
            Return ret
        End Get
        Set(ByVal value As CorporateProviderRow)
            If (LicenseManager.UsageMode <> LicenseUsageMode.Runtime) Then Return
            If Not value Is Nothing Then
                With value
                    mId = value.ID
                    txtCode.Text = .Code.Trim()
                    txtDescription.Text = .Description.Trim()
                    cbxLender.Checked = .Lender
                    cbxInsurer.Checked = .Insurer
                    cbxPackager.Checked = .Packager
                    cbxGINetwork.Checked = .GINetwork
                    cbxActive.Checked = .Active
                End With
            Else
                ' Nothing resets the form to a blank new record, with no role ticked and Active
                ' ticked.
                mId = 0
                txtCode.Text = String.Empty
                txtDescription.Text = String.Empty
                cbxLender.Checked = False
                cbxInsurer.Checked = False
                cbxPackager.Checked = False
                cbxGINetwork.Checked = False
                cbxActive.Checked = True
            End If
        End Set
    End Property

    Public Property EditMode() As Boolean Implements IViewDetailEdit(Of CorporateProviderRow).EditMode
        Get
            Return Not txtCode.ReadOnly
        End Get
        Set(ByVal value As Boolean)
            txtCode.ReadOnly = Not value
            txtDescription.ReadOnly = Not value
            ' When no role is ticked, every role box is enabled. Otherwise Lender and Insurer stay
            ' enabled together if either is ticked, and Packager or GINetwork stays enabled only
            ' if it is the ticked one. For example, with Lender ticked, Lender and Insurer are
            ' enabled, and Packager and GINetwork are disabled.
            Dim isEmpty As Boolean = Not (cbxLender.Checked Or cbxInsurer.Checked Or cbxPackager.Checked Or cbxGINetwork.Checked)

            cbxLender.Enabled = value And (isEmpty Or cbxLender.Checked Or cbxInsurer.Checked)
            cbxInsurer.Enabled = value And (isEmpty Or cbxLender.Checked Or cbxInsurer.Checked)
            cbxPackager.Enabled = value And (isEmpty Or cbxPackager.Checked)
            cbxGINetwork.Enabled = value And (isEmpty Or cbxGINetwork.Checked)
            cbxActive.Enabled = value

            If value Then
                txtCode.Focus()
                txtCode.SelectAll()
            End If
        End Set
    End Property

    Public ReadOnly Property IsValid() As Boolean Implements IViewDetailEdit(Of CorporateProviderRow).IsValid
        Get
            ' Code and description must be non-blank after trimming, and at least one role must be
            ' ticked; Active plays no part.
            If txtCode.Text.Trim().Length <= 0 Then Return False
            If txtDescription.Text.Trim().Length <= 0 Then Return False
            If Not cbxLender.Checked AndAlso _
               Not cbxInsurer.Checked AndAlso _
               Not cbxPackager.Checked AndAlso _
               Not cbxGINetwork.Checked Then
                Return False
            End If
            Return True
        End Get
    End Property

    Private Sub DataChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles txtCode.TextChanged, txtDescription.TextChanged, cbxLender.CheckedChanged, cbxInsurer.CheckedChanged, _
            cbxPackager.CheckedChanged, cbxGINetwork.CheckedChanged, cbxActive.CheckedChanged
        ' The event is raised only while editable, so loading Data into a read-only form raises
        ' nothing.
        If EditMode Then RaiseEvent EditActivity()
    End Sub

    Private Sub cbxLender_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbxLender.CheckedChanged
        ' Packager and GINetwork stay enabled only while editing and while neither Lender nor
        ' Insurer is ticked.
        cbxPackager.Enabled = EditMode AndAlso Not (cbxLender.Checked Or cbxInsurer.Checked)
        cbxGINetwork.Enabled = EditMode AndAlso Not (cbxLender.Checked Or cbxInsurer.Checked)
    End Sub

    Private Sub cbxInsurer_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbxInsurer.CheckedChanged
        cbxPackager.Enabled = EditMode AndAlso Not (cbxLender.Checked Or cbxInsurer.Checked)
        cbxGINetwork.Enabled = EditMode AndAlso Not (cbxLender.Checked Or cbxInsurer.Checked)
    End Sub

    Private Sub cbxPackager_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbxPackager.CheckedChanged
        ' Ticking Packager disables every other role box, and unticking it enables them again
        ' while editing.
        cbxLender.Enabled = EditMode AndAlso Not cbxPackager.Checked
        cbxInsurer.Enabled = EditMode AndAlso Not cbxPackager.Checked
        cbxGINetwork.Enabled = EditMode AndAlso Not cbxPackager.Checked
    End Sub

    Private Sub cbxGINetwork_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbxGINetwork.CheckedChanged
        ' GINetwork follows the same exclusive rule as Packager.
        cbxLender.Enabled = EditMode AndAlso Not cbxGINetwork.Checked
        cbxInsurer.Enabled = EditMode AndAlso Not cbxGINetwork.Checked
        cbxPackager.Enabled = EditMode AndAlso Not cbxGINetwork.Checked
    End Sub

End Class
