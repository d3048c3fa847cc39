' A user control that edits one client address row. LoadAddress fills the boxes from a
' ClientAddressRow and keeps a reference to it, and getAddress or Save later write the screen
' values back into that same row, so LoadAddress must run before either of them. Every text change
' and every toggle of the Non UK box sets a shared dirty flag and raises AddressDetailChanged,
' while LoadAddress, Save and Clear reset the flag. User settings read on Load decide whether the
' box starts ticked and whether the flat, house number and house name fields are hidden.
Imports crmDBA

Public Class PAFAddress

#Region "Declarations"

    ''' <summary>
    ''' Marker stored in the Postcode column in place of a real postcode when the Non UK box is
    ''' ticked; the PostCode setter recognises it on the way back in.
    ''' </summary>
    Public Shared ReadOnly NonUK As String = "Non UK"

    Private _isDirty As Boolean
    Private _clientAddress As ClientDataSet.ClientAddressRow

    Public Event AddressDetailChanged As EventHandler

#End Region

#Region "Screen Properties"

    ''' <summary>
    ''' Gets/Sets the postcode
    ''' </summary>
    Public Property PostCode() As String
        Get
            ' While ticked, the marker wins over whatever the box holds, so text "AB1 2CD" with
            ' the box ticked still yields "Non UK".
            If chkNonUK.Checked Then
                Return NonUK
            Else
                Return txtPostCode.Text
            End If
        End Get
        Set(ByVal value As String)
            ' Only an exact match on the marker ticks the box; any other value, including
            ' String.Empty from Clear, unticks it. Changing Checked raises CheckedChanged, which
            ' marks the control dirty.
            If value = NonUK Then
                chkNonUK.Checked = True
                txtPostCode.Text = ""
            Else
                chkNonUK.Checked = False
                txtPostCode.Text = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Populate the screen with the details of the address for a given client
    ''' </summary>
    ''' <param name="clientAddress">ClientAddressRow to obtain details from</param>
    Public Sub LoadAddress(ByRef clientAddress As ClientDataSet.ClientAddressRow)
        Clear()
        ' The row is kept so that getAddress and Save write back into it; without a prior
        ' LoadAddress, _clientAddress is Nothing.
        _clientAddress = clientAddress
        FlatNumber.Text = clientAddress.FlatNumber.ToString()
        HouseNumber.Text = clientAddress.HouseNumber.ToString()
        HouseName.Text = clientAddress.HouseName
        Street.Text = clientAddress.Street
        District.Text = clientAddress.District
        Town.Text = clientAddress.Town
        County.Text = clientAddress.County
        PostCode = clientAddress.Postcode

        ' Each Text assignment above fires its TextChanged handler and sets _isDirty, so the reset
        ' must come last for a freshly loaded address to read as unchanged.
        _isDirty = False
    End Sub

    ''' <summary>
    ''' Populate the address object with values from the Screen
    ''' </summary>
    Public Function getAddress() As ClientDataSet.ClientAddressRow
        ' Writes into the stored row itself and returns that same reference, so the caller's
        ' loaded row is changed too.
        With _clientAddress
            .HouseNumber = HouseNumber.Text
            .FlatNumber = FlatNumber.Text
            .HouseName = HouseName.Text
            .Street = Street.Text
            .District = District.Text
            .Town = Town.Text
            .County = County.Text
            .Postcode = PostCode
        End With

        Return _clientAddress
    End Function

    ''' <summary>
    ''' Save the address obtained from the screen to the given client
    ''' </summary>
    ''' <param name="MovedIndate">date moved in to this address</param>
    Public Sub Save(ByVal MovedIndate As Date)
        ' Unlike getAddress, each column goes through DataAccess.updateString rather than a direct
        ' property assignment.
        DataAccess.updateString(_clientAddress, "HouseNumber", HouseNumber.Text)
        DataAccess.updateString(_clientAddress, "FlatNumber", FlatNumber.Text)
        DataAccess.updateString(_clientAddress, "HouseName", HouseName.Text)
        DataAccess.updateString(_clientAddress, "Street", Street.Text)
        DataAccess.updateString(_clientAddress, "District", District.Text)
        DataAccess.updateString(_clientAddress, "Town", Town.Text)
        DataAccess.updateString(_clientAddress, "County", County.Text)
        DataAccess.updateString(_clientAddress, "Postcode", PostCode)
        ' CStr formats the date using the current culture's settings.
        DataAccess.updateDate(_clientAddress, "DateMovedIn", CStr(MovedIndate))

        _isDirty = False
    End Sub

    ''' <summary>
    ''' Copy address' details from one PAfAddress control to another
    ''' </summary>
    Public Sub CopyFrom(ByVal form As PAFAddress)
        ' Only screen text is copied, not the source's row. The TextChanged handlers leave this
        ' control dirty, and PostCode carries the Non UK state across.
        FlatNumber.Text = form.FlatNumber.Text
        HouseName.Text = form.HouseName.Text
        HouseNumber.Text = form.HouseNumber.Text
        Street.Text = form.Street.Text
        District.Text = form.District.Text
        Town.Text = form.Town.Text
        County.Text = form.County.Text
        PostCode = form.PostCode
    End Sub

    ''' <summary>
    ''' Clear/reset this form
    ''' </summary>
    Public Sub Clear()

        FlatNumber.Clear()
        HouseNumber.Clear()
        HouseName.Clear()
        Street.Clear()
        District.Clear()
        Town.Clear()
        County.Clear()
        ' Going through the property unticks Non UK as well as emptying the postcode box.
        PostCode = String.Empty

        ' The Clear calls above fire the TextChanged handlers, so the flag is reset after them.
        _isDirty = False

    End Sub

    ''' <summary>
    ''' Handler to validate the postcode as the field is leaving scope
    ''' </summary>
    Private Sub PostCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPostCode.Validating

        ' An empty postcode may be left blank. A non-empty one that fails ValidatePostcode sets
        ' e.Cancel, which keeps focus in the box until it passes.
        If txtPostCode.Text.Length = 0 Then
            Return
        End If

        If Not GlobalApp.ValidatePostcode(txtPostCode.Text, True) Then
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' applies SentenceCase (first letter uppercase remainder lowercase) when the text box loses focus
    ''' </summary>
    ''' <param name="sender">txtBox losing focus</param>
    Private Sub SentenceCase_From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Street.LostFocus, Town.LostFocus, County.LostFocus, District.LostFocus, HouseName.LostFocus
        ' The cast relies on this handler being attached only to the five text boxes listed in
        ' Handles.
        Dim txtBox As TextBox = CType(sender, TextBox)
        txtBox.Text = GlobalApp.SentenceCase(txtBox.Text)
    End Sub

    Private Sub chkNonUK_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkNonUK.CheckedChanged
        ' For Sesame users the layout from sesameDefaults is kept, so ticking only marks the
        ' control dirty and notifies.
        If Not GlobalApp.User.UserSettings().isSesame Then
            setControlsMode(chkNonUK.Checked)
        End If
        _isDirty = True
        RaiseEvent AddressDetailChanged(Me, EventArgs.Empty)
    End Sub

    Public Sub setControlsMode(ByVal isNonUk As Boolean)
        If isNonUk Then
            With Me
                .Lbstreet.Text = "Line 1"
                .LbDistrict.Text = "Line 2"
                .LbTown.Text = "Line 3"
                .LbCountry.Text = "Line 4"
            End With
        Else
            With Me
                .Lbstreet.Text = "Street"
                .LbDistrict.Text = "District"
                .LbTown.Text = "Town"
                .LbCountry.Text = "County"
            End With
        End If
        Lbpostcode.Visible = Not isNonUk
        txtPostCode.Enabled = Not isNonUk
        ' This is called from CheckedChanged with the current value. Assigning an unchanged
        ' Checked raises no further event, so there is no loop.
        chkNonUK.Checked = isNonUk
    End Sub

    ''' <summary>
    ''' Hides the house fields and uses generic line labels, and keeps the postcode box enabled
    ''' whatever the Non UK state.
    ''' </summary>
    Private Sub sesameDefaults()
        With Me
            .FlatNumber.Visible = False
            .HouseNumber.Visible = False
            .HouseName.Visible = False
            .LbFlatNo.Visible = False
            .LbHouseName.Visible = False
            .LbHouseNo.Visible = False
            .Lbstreet.Text = "Line 1"
            .LbDistrict.Text = "Line 2"
            .LbTown.Text = "Line 3"
            .LbCountry.Text = "Line 4"
        End With
        Lbpostcode.Visible = True
        txtPostCode.Enabled = True
    End Sub

#End Region

#Region "Control Events"

    Private Sub PAFAddress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When no user is set, the controls keep their initial state.
        If GlobalApp.User Is Nothing Then
            Return
        End If
        If GlobalApp.User.UserSettings.isBelrodorInternational Then
            ' Ticking here raises CheckedChanged, which relabels the fields unless Sesame and
            ' marks the control dirty before any address is loaded.
            chkNonUK.Checked = True
        End If
        ' Runs after the Non UK tick, so its labels and visibility take precedence.
        If GlobalApp.User.UserSettings.isSesame Then
            sesameDefaults()
        End If
    End Sub

    Private Sub GroupBox_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox.Enter

    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Determine if the object contains streetname / postcode info rather than blank
    ''' </summary>
    ''' <returns>True if has street name and postcode present. </returns>
    Public Function IsValid() As Boolean

        Dim isValidInfo As Boolean = False

        ' The branch is needed because PostCode returns the marker while ticked, so a length test
        ' would always pass. For example, Street "High St" with an empty UK postcode is invalid,
        ' but with Non UK ticked it is valid.
        If Not chkNonUK.Checked Then
            ' check street name / postcode exists
            isValidInfo = (Street.Text.Length > 0) AndAlso (PostCode.Length > 0)
        Else
            isValidInfo = (Street.Text.Length > 0)
        End If

        Return isValidInfo
    End Function

    ''' <summary>
    ''' Function to return if the information has changed since 
    ''' the last save/load.
    ''' </summary>
    Public Function IsDirty() As Boolean
        ' True after any edit or toggle since the last LoadAddress, Save or Clear, including
        ' programmatic changes such as CopyFrom.
        Return _isDirty
    End Function

#End Region

''' <summary>
''' Each field handler below follows this pattern: mark dirty and notify listeners. The handlers
''' also fire on programmatic assignments, which is why the load and clear paths reset the flag
''' afterwards.
''' </summary>
Private Sub FlatNumber_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FlatNumber.TextChanged
    _isDirty = True
    RaiseEvent AddressDetailChanged(Me, EventArgs.Empty)
End Sub

Private Sub HouseNumber_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HouseNumber.TextChanged
    _isDirty = True
    RaiseEvent AddressDetailChanged(Me, EventArgs.Empty)
End Sub

Private Sub HouseName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HouseName.TextChanged
    _isDirty = True
    RaiseEvent AddressDetailChanged(Me, EventArgs.Empty)
End Sub

Private Sub Street_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Street.TextChanged
    _isDirty = True
    RaiseEvent AddressDetailChanged(Me, EventArgs.Empty)
End Sub

Private Sub District_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles District.TextChanged
    _isDirty = True
    RaiseEvent AddressDetailChanged(Me, EventArgs.Empty)
End Sub

Private Sub Town_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Town.TextChanged
    _isDirty = True
    RaiseEvent AddressDetailChanged(Me, EventArgs.Empty)
End Sub

Private Sub County_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles County.TextChanged
    _isDirty = True
    RaiseEvent AddressDetailChanged(Me, EventArgs.Empty)
End Sub

Private Sub txtPostCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPostCode.TextChanged
    _isDirty = True
    RaiseEvent AddressDetailChanged(Me, EventArgs.Empty)
End Sub
End Class
