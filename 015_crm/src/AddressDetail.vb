''' <summary>
''' Lets the user choose, enter or link one address of a given type for applicant 1 or 2, and stores
''' the choice in the client's data set. LoadAddresses fills the Addresses list, and the list's
''' selection handler switches between three modes by setting the _isNew and _isCopied flags. Save
''' reads those flags to decide what to do. A new address is added as a row together with a link
''' row, a linked address gets only a link row pointing at an applicant 1 address, and an existing
''' address is saved in place. MyClientData must be set through the constructor that takes it before
''' any of this runs.
''' </summary>
Public Class AddressDetail

    ''' <summary>
    ''' The applicant whose addresses are listed; it is also written to each link row.
    ''' </summary>
    Private _forClient As crmDBA.Applicant
    Private _includeCopyFrom As Boolean
    ''' <summary>
    ''' Selection mode flags, set only by Addresses_SelectedIndexChanged and read by both Save
    ''' overloads.
    ''' </summary>
    Private _isNew As Boolean = True
    Private _isCopied As Boolean = False
    Private _isDirty As Boolean
    Private _AddressType As crmDBA.AddressTypes
    Public Const NEW_ADDRESS As String = "New Address"
    Public Const COPY_ADDRESS As String = "Link to applicant 1 address"
    ''' <summary>
    ''' True only when the COPY_ADDRESS entry sits at index 1 of the list, which shifts the first
    ''' real address to index 2.
    ''' </summary>
    Private _hasCopyAddressOption As Boolean
    Dim MyClientData As crmDBA.Client
    ''' <summary>
    ''' Leaves MyClientData unset, so loading and saving need the constructor that takes a Client.
    ''' </summary>
    Public Sub New()
        MyBase.New()

    End Sub
    Public Sub New(ByVal pClientData As crmDBA.Client)
        MyBase.New()
        InitializeComponent()
        MyClientData = pClientData
    End Sub

    Public Event AddressesSelectionChanged As EventHandler
    Public Event AddressDetailChanged As EventHandler

    Private mReadOnly As Boolean = False
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mReadOnly = Value
            ScreenUtils.SetReadOnly(mReadOnly, Me, Addresses)
        End Set
    End Property

    Private _isNonUkAddress As Boolean
    Public Property isNonUkAddress() As Boolean
        Get
            Return _isNonUkAddress
        End Get
        Set(ByVal value As Boolean)
            _isNonUkAddress = value
            ' Lets the inner Address control switch its fields between UK and non-UK layouts.
            Address.setControlsMode(value)
        End Set
    End Property

    Public Sub LoadAddresses(ByVal AddressType As crmDBA.AddressTypes, ByVal forClient As crmDBA.Applicant)
        Dim AddressAdded As Boolean = False

        _AddressType = AddressType
        _forClient = forClient
        ' Starts as False; DataBindAddresses sets it to True only for applicant 2 when applicant 1
        ' has addresses of this type.
        _hasCopyAddressOption = AddressAdded
        _includeCopyFrom = (forClient = crmDBA.Applicant.App2)
        DataBindAddresses()
        SelectDefaultAddressOption()

    End Sub

    ''' <summary>
    ''' Rebuilds the list as NEW_ADDRESS at index 0, then COPY_ADDRESS when it applies, then this
    ''' applicant's rows, and tries to keep the previous selection.
    ''' </summary>
    Private Sub DataBindAddresses()
        Dim CurrentAddress As Object = Addresses.SelectedItem
        Addresses.Items.Clear()
        Addresses.Items.Add(NEW_ADDRESS)
        If _forClient <> crmDBA.Applicant.App1 AndAlso _includeCopyFrom Then
            _hasCopyAddressOption = CopyAddressOption()
        End If
        Dim addressRows() As crmDBA.ClientDataSet.ClientAddressRow = MyClientData.GetAddressList(_AddressType, _forClient).ToArray()
        Addresses.Items.AddRange(addressRows)

        If Not CurrentAddress Is Nothing Then
            If CurrentAddress.GetType() Is GetType(crmDBA.ClientDataSet.ClientAddressRow) Then
                ' A row that Delete removed is Deleted, or Detached if it was never committed, so
                ' it cannot be selected again and the list falls back to NEW_ADDRESS.
                If CType(CurrentAddress, crmDBA.ClientDataSet.ClientAddressRow).RowState <> DataRowState.Deleted AndAlso _
                        CType(CurrentAddress, crmDBA.ClientDataSet.ClientAddressRow).RowState <> DataRowState.Detached Then
                    Addresses.SelectedItem = CurrentAddress
                Else
                    Addresses.SelectedIndex = 0
                End If
            Else
                ' COPY_ADDRESS is never reselected after a rebind, because selecting it runs the
                ' linking step and its picker dialog again.
                If String.Compare(DirectCast(CurrentAddress, String), COPY_ADDRESS, True) <> 0 Then
                    Addresses.SelectedItem = CurrentAddress
                Else
                    Addresses.SelectedIndex = 0
                End If
            End If
        End If
    End Sub

    Private Function CopyAddressOption() As Boolean
        Dim copyAdds() As crmDBA.ClientDataSet.ClientAddressRow
        copyAdds = MyClientData.GetAddressList(_AddressType, crmDBA.Applicant.App1).ToArray()
        If copyAdds.Length > 0 Then
            Addresses.Items.Add(COPY_ADDRESS)
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Picks the first real address if there is one. For example, applicant 2 with the copy option
    ''' and three rows gives 5 items and 3 real addresses, so index 2 is chosen. Without the copy
    ''' option, index 1 is chosen.
    ''' </summary>
    Private Sub SelectDefaultAddressOption()
        Dim actualAddressesCount As Integer = 0

        If Not _hasCopyAddressOption Then
            actualAddressesCount = Addresses.Items.Count - 1
        Else
            actualAddressesCount = Addresses.Items.Count - 2
        End If
        If actualAddressesCount > 0 Then
            If _hasCopyAddressOption Then
                Addresses.SelectedIndex = 2
            Else
                Addresses.SelectedIndex = 1
            End If
        Else
            Addresses.SelectedIndex = 0
        End If
    End Sub

    Public Function IsValid() As Boolean
        IsValid = Address.IsValid()
    End Function

    ''' <summary>
    ''' Only previous addresses are checked for duplicates, comparing each address field against the
    ''' applicant's existing previous addresses. Other types go straight to the unchecked Save.
    ''' </summary>
    Public Overloads Function Save(ByVal oAddressType As crmDBA.AddressTypes) As Boolean
        Dim IsSaved As Boolean = False
        Dim ClientAddress As crmDBA.ClientDataSet.ClientAddressRow
        Select Case oAddressType
            Case crmDBA.AddressTypes.Previous_Address
                If _isCopied Then

                    If Not GlobalApp.ClientPreviousAddressExists(_forClient, _
                                   Address.getAddress.FlatNumber, Address.getAddress.HouseNumber, _
                                   Address.getAddress.HouseName, Address.getAddress.Street, _
                                   Address.getAddress.District, Address.getAddress.Town, _
                                   Address.getAddress.County, Address.getAddress.Postcode) Then

                        ' A linked address shares applicant 1's address row, so only a link row is
                        ' created, keyed by that row's UID.
                        Me.SaveLinkTableRecord(Address.getAddress.UID)
                        IsSaved = True
                    Else
                        crmDBA.DataAccess.MsgBox("This address already exists for " + _forClient.ToString, MsgBoxStyle.Information, "The Key")
                    End If
                ElseIf _isNew Then
                    ' The row from NewAddress is still detached here. It joins the ClientAddress
                    ' table only after the duplicate check passes.
                    ClientAddress = Address.getAddress
                    If Me.DateMovedIn.Text <> String.Empty Then
                        crmDBA.DataAccess.updateDate(ClientAddress, "DateMovedIn", Me.DateMovedIn.Text)
                    Else
                        ClientAddress.SetDateMovedInNull()
                    End If
                    If Not GlobalApp.ClientPreviousAddressExists(_forClient, _
                                   ClientAddress.FlatNumber, ClientAddress.HouseNumber, _
                                   ClientAddress.HouseName, ClientAddress.Street, _
                                   ClientAddress.District, ClientAddress.Town, _
                                   ClientAddress.County, ClientAddress.Postcode) Then

                        MyClientData.DB.ClientAddress.AddClientAddressRow(ClientAddress)
                        Me.SaveLinkTableRecord(ClientAddress.UID)
                        IsSaved = True
                    Else
                        crmDBA.DataAccess.MsgBox("This address already exists for " + _forClient.ToString, MsgBoxStyle.Information, "The Key")
                    End If
                Else
                    ' An existing row is updated through the Address control, together with the
                    ' moved-in date.
                    Address.Save(DateMovedIn.DateValue)
                    IsSaved = True
                End If
            Case Else
                Save()
                IsSaved = True
        End Select
        ' Rebinding shows a newly added row in the list and keeps the current choice. A refused
        ' save added nothing, so the list stays and so does what the user typed.
        If IsSaved Then DataBindAddresses()
        ' A refused duplicate leaves the control dirty, so the entered data is still reported as
        ' unsaved.
        _isDirty = Not IsSaved
        Return IsSaved
    End Function

    ''' <summary>
    ''' Saves the same three modes as the typed overload but does no duplicate check. The address
    ''' row must be added before its link row, because the link refers to its UID.
    ''' </summary>
    Public Overloads Sub Save()
        If _isCopied Then
            Me.SaveLinkTableRecord(Address.getAddress.UID)
        ElseIf _isNew Then
            Dim ClientAddress As crmDBA.ClientDataSet.ClientAddressRow = Address.getAddress
            If Me.DateMovedIn.Text <> String.Empty Then
                crmDBA.DataAccess.updateDate(ClientAddress, "DateMovedIn", Me.DateMovedIn.Text)
            Else
                ClientAddress.SetDateMovedInNull()
            End If
            MyClientData.DB.ClientAddress.AddClientAddressRow(ClientAddress)
            Me.SaveLinkTableRecord(ClientAddress.UID)
        Else
            Address.Save(DateMovedIn.DateValue)
        End If
        _isDirty = False
    End Sub

    Private Sub Addresses_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Addresses.SelectedIndexChanged
        If Addresses.Text.Equals(COPY_ADDRESS) Then
            _isCopied = CopyAddressOfApp1()
            _isNew = False
            ' Marked dirty at once, since linking only takes effect when a link row is saved.
            _isDirty = True
        ElseIf Addresses.Text.Equals(NEW_ADDRESS) Then
            _isNew = NewAddress()
            _isCopied = False
            _isDirty = False
        Else
            ' Any other entry is an existing address row, so the form and the date are loaded from
            ' it.
            Address.LoadAddress(Addresses.SelectedItem)
            SetMovedInDate()
            _isCopied = False
            _isNew = False
            _isDirty = False
        End If
        RaiseEvent AddressesSelectionChanged(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Acts only when a real address row is selected. After the delete, the rebind moves the
    ''' selection back to index 0.
    ''' </summary>
    Public Overloads Sub Delete()
        Dim selectedAddress As crmDBA.ClientDataSet.ClientAddressRow
        If Me.IsExistingAddress() AndAlso (Not (Me.Addresses.SelectedItem) Is Nothing) Then
            selectedAddress = CType(Me.Addresses.SelectedItem, crmDBA.ClientDataSet.ClientAddressRow)
            selectedAddress.Delete()
            Me.DataBindAddresses()
        End If
    End Sub
    ''' <summary>
    ''' Builds a detached row with a fresh key and creator details. Choosing another entry before
    ''' saving simply drops it.
    ''' </summary>
    Private Function NewAddress() As Boolean
        If Addresses.Text = NEW_ADDRESS.ToString() Then
            Dim ClientAddress As crmDBA.ClientDataSet.ClientAddressRow
            ClientAddress = MyClientData.DB.ClientAddress.NewClientAddressRow()
            ClientAddress.ClientRef = MyClientData.ClientRef
            ClientAddress.UID = crmDBA.DataAccess.uniqueKey()
            If GlobalApp.User.CurrentUserRef IsNot Nothing Then
                ClientAddress.Created_By = GlobalApp.User.GetUser(GlobalApp.User.CurrentUserRef).User_Name
            Else
                ' Without a logged-in user, the creator is recorded as "Client";
                ' SaveLinkTableRecord does the same.
                ClientAddress.Created_By = "Client"
            End If

            DateMovedIn.Clear()
            ClientAddress.Created_Date = Now()

            Address.LoadAddress(ClientAddress)
            Return True
        End If
        Return False
    End Function

    Private Function CopyAddressOfApp1() As Boolean
        If Addresses.Text = COPY_ADDRESS Then
            Dim copyAdds() As crmDBA.ClientDataSet.ClientAddressRow
            copyAdds = MyClientData.GetAddressList(_AddressType, crmDBA.Applicant.App1).ToArray()
            If copyAdds Is Nothing Then
                Return False
            End If
            Dim CopyFromAddress As crmDBA.ClientDataSet.ClientAddressRow
            ' With a single applicant 1 address it is linked straight away. With several, a
            ' widened picker dialog asks which one, and cancelling returns False.
            If copyAdds.Length = 1 Then
                CopyFromAddress = copyAdds(0)
            Else
                Dim selectForm As New crmLinks.FrmSelect(copyAdds, "Select Applicant 1 Address to link to")
                With selectForm
                    .Width = CInt(.Width * 1.25)
                    .StartPosition = FormStartPosition.CenterScreen
                    .FormBorderStyle = FormBorderStyle.Sizable
                End With
                If selectForm.ShowDialog() = DialogResult.OK Then
                    CopyFromAddress = CType(selectForm.SelectedOject, crmDBA.ClientDataSet.ClientAddressRow)
                Else
                    Return False
                End If
            End If

            Me.SetMovedInDate(CopyFromAddress)
            Address.LoadAddress(CopyFromAddress)
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Fills the date box from the row, or clears it when the row has no moved-in date.
    ''' </summary>
    Private Sub SetMovedInDate(ByRef AddressRow As crmDBA.ClientDataSet.ClientAddressRow)
        If Not AddressRow.IsDateMovedInNull() Then
            DateMovedIn.Text = AddressRow.DateMovedIn.ToShortDateString
        Else
            DateMovedIn.Clear()
        End If
    End Sub
    Private Sub SetMovedInDate()
        SetMovedInDate(Addresses.SelectedItem)
    End Sub
    ''' <summary>
    ''' Adds a link row joining the client, the applicant, the address UID and the address type,
    ''' stored as the enum name.
    ''' </summary>
    Private Sub SaveLinkTableRecord(ByVal ClientAddressUID As String)
        Dim ClientAddresses As crmDBA.ClientDataSet.ClientAddressesRow = MyClientData.DB.ClientAddresses.NewClientAddressesRow
        With ClientAddresses
            .ClientAddressUID = ClientAddressUID
            .ClientRef = MyClientData.ClientRef
            .UID = crmDBA.DataAccess.uniqueKey
            .Address_Type = _AddressType.ToString
            If GlobalApp.User.CurrentUserRef IsNot Nothing Then
                .Created_By = GlobalApp.User.GetUser(GlobalApp.User.CurrentUserRef).User_Name
            Else
                .Created_By = "Client"
            End If

            .Created_Date = Now
            .Client = _forClient
        End With
        MyClientData.DB.ClientAddresses.AddClientAddressesRow(ClientAddresses)
    End Sub

    ''' <summary>
    ''' Any date edit marks the control dirty and is passed on to listeners in the same way as edits
    ''' inside the Address control.
    ''' </summary>
    Private Sub DateMovedIn_Changed(ByVal sender As Object) Handles DateMovedIn.Changed
        _isDirty = True
        RaiseEvent AddressDetailChanged(Me, EventArgs.Empty)
    End Sub

    Private Sub DateMovedIn_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DateMovedIn.KeyPress
        ' Only digits, '/' and control keys such as backspace reach the date box.
        If Not Char.IsNumber(e.KeyChar) AndAlso _
        e.KeyChar <> "/"c AndAlso _
        Not Char.IsControl(e.KeyChar) Then 'Back button
            e.Handled = True
        End If
    End Sub

    Public Sub HideDateMoved()
        LabelMovedIn.Visible = False
        DateMovedIn.Visible = False
    End Sub

    Public Function IsNewAddress() As Boolean
        ' These checks compare the list's display text without regard to case.
        Return String.Compare(NEW_ADDRESS, Addresses.Text, True) = 0
    End Function

    Public Function IsCopiedAddress() As Boolean
        Return String.Compare(COPY_ADDRESS, Addresses.Text, True) = 0
    End Function

    Public Function IsExistingAddress() As Boolean
        ' Anything else counts as existing, including an empty selection text, which is why Delete
        ' also checks SelectedItem.
        If Me.IsNewAddress() OrElse Me.IsCopiedAddress() Then
            Return False
        Else
            Return True
        End If
    End Function

    Public Sub SelectAddNewAddress()
        Addresses.SelectedItem = NEW_ADDRESS
    End Sub

    Public Function IsDirty() As Boolean
        ' Unsaved changes can sit either in the inner Address control or in this control's own
        ' mode and date state.
        If Address.IsDirty() OrElse _isDirty Then
            Return True
        End If
        Return False
    End Function

    Private Sub Address_AddressDetailChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Address.AddressDetailChanged
        RaiseEvent AddressDetailChanged(Me, EventArgs.Empty)
    End Sub
End Class
