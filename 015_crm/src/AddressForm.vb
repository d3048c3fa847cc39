' Dialog for viewing, adding, linking, updating or deleting an applicant's addresses of one type,
' with the address editing done by the PrevAddrDetail1 control. The constructor loads that
' control's addresses for the given mode and sets the title. Load then applies read-only, non-UK,
' date-moved and delete-permission settings. The control's selection and change events switch the
' save button between Update, Add and Link and turn it on or off. Save, delete and close all act
' on the control's current address.
Imports crmDBA

Public Class AddressForm

    Dim MyClientData As crmDBA.Client

    Public Sub New(ByVal mode As AddressTypes, ByVal app As crmDBA.Applicant, ByVal nonUkAddress As Boolean, ByVal pClientData As crmDBA.Client)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        MyClientData = pClientData
        InitializeComponent()

        AddressType = mode
        isNonUkAddress = nonUkAddress

        PrevAddrDetail1.LoadAddresses(mode, app)
        ' Derives the control's non-UK flag from the loaded address's postcode text. Load can
        ' later force it to True from the constructor argument but never back to False.
        PrevAddrDetail1.isNonUkAddress = (PrevAddrDetail1.Address.PostCode = "Non UK")
        ' Address types not listed here keep the designer's title.
        Select Case mode
            Case AddressTypes.Current_Property_PostalAddress
                Me.Text = "Current Property PostalAddress " & app.ToString()
            Case AddressTypes.Mortgage_Property_PostalAddress
                Me.Text = "Mortgage Property PostalAddress " & app.ToString()
            Case AddressTypes.Previous_Address
                Me.Text = "Previous Address " & app.ToString()
        End Select
    End Sub

    Dim mReadOnly As Boolean = False
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mReadOnly = Value
            ' Passes the save and close buttons to ScreenUtils along with the form whenever the
            ' flag is set.
            ScreenUtils.SetReadOnly(mReadOnly, Me, btnSave, btnClose)
        End Set
    End Property

    Const BTN_LINK As String = "Link"
    Const BTN_ADD As String = "Add"

    Private _isNonUkAddress As Boolean
    Public Property isNonUkAddress() As Boolean
        Get
            Return _isNonUkAddress
        End Get
        Set(ByVal Value As Boolean)
            _isNonUkAddress = Value
        End Set
    End Property

    Private _AddressType As crmDBA.AddressTypes
    Public Property AddressType() As crmDBA.AddressTypes
        Get
            Return _AddressType
        End Get
        Set(ByVal Value As crmDBA.AddressTypes)
            _AddressType = Value
        End Set
    End Property

    Private Sub PreviousAddressForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If MyClientData.ClientReadOnly Then [ReadOnly] = True
        If isNonUkAddress Then
            PrevAddrDetail1.isNonUkAddress = True
        End If
        If AddressType = crmDBA.AddressTypes.Current_Property_PostalAddress Then
            PrevAddrDetail1.HideDateMoved()
        End If
        If GlobalApp.WorkingOffline Then
            btnDelete.Visible = False
            ' Remembered so that later selection changes, which show the delete button for
            ' existing addresses, hide it again.
            _hideDeleteButton = True
        End If
        If Not GlobalApp.CurrentUser.Delete_Data Then
            btnDelete.Visible = False
            _hideDeleteButton = True
        End If

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If PrevAddrDetail1.IsValid Then

            If PrevAddrDetail1.Save(AddressType) Then
                If PrevAddrDetail1.IsExistingAddress Then
                    ' An existing address just saved has nothing pending, so Save stays off until
                    ' AddressDetailChanged sees the control dirty again.
                    btnSave.Enabled = False
                End If
            End If

        Else
            DataAccess.MsgBox("Please enter a valid address", MsgBoxStyle.OkOnly, "The Key")
        End If
    End Sub

    Private Sub PrevAddrDetail1_AddressDetailChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrevAddrDetail1.AddressDetailChanged
        If PrevAddrDetail1.IsDirty Then
            btnSave.Enabled = True
        End If
    End Sub

    Private _hideDeleteButton As Boolean = False
    Private Sub PrevAddrDetail1_AddressesSelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrevAddrDetail1.AddressesSelectionChanged
        ' An existing address starts with Update disabled until edited. A new address offers Add.
        ' Any other selection offers Link.
        If PrevAddrDetail1.IsExistingAddress Then
            btnDelete.Visible = True
            btnSave.Text = "Update"
            btnSave.Enabled = False
        ElseIf PrevAddrDetail1.IsNewAddress Then
            btnSave.Text = BTN_ADD
            btnSave.Enabled = True
            btnDelete.Visible = False
        Else
            btnSave.Text = BTN_LINK
            btnSave.Enabled = True
            btnDelete.Visible = False
        End If
        If _hideDeleteButton Then
            btnDelete.Visible = False
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Refuses deletion when the move-in date is later than three years before now. For
        ' example, an address moved into two years ago is refused, while one from five years ago
        ' goes on to confirmation.
        If PrevAddrDetail1.DateMovedIn.DateValue > Now.AddYears(-3) Then
            DataAccess.MsgBox("Address records witin the past 3 years can not be deleted", MsgBoxStyle.Information, "The Key")
            Exit Sub
        End If
        If DataAccess.MsgBox("Are you sure you want to delete this address?", MsgBoxStyle.YesNo, "The Key") = MsgBoxResult.Yes Then
            PrevAddrDetail1.Delete()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' A copied address counts as unsaved even when the control isn't dirty, so both cases ask
        ' before closing.
        If PrevAddrDetail1.IsDirty OrElse PrevAddrDetail1.IsCopiedAddress Then
            If DataAccess.MsgBox("There are unsaved changes, are you sure you wish to close this form?", MsgBoxStyle.YesNo, "The Key") = MsgBoxResult.Yes Then
                Me.Close()
            End If
        Else
            Me.Close()
        End If
    End Sub
End Class
