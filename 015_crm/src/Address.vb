' A user control for entering a postal address as four text lines, a postcode and a "Non UK" tick
' box. It can fill the lines from an address lookup, or from a client address row. Its ReadOnly
' and IsRequired state decides which controls mandatoryExtenderAddress flags as mandatory. Its
' postcode checks add or remove an alert icon in the group box. IsRequired is masked by ReadOnly
' when it is set, so ReadOnly should be assigned first. Parents listen to OrganisationFound and
' FactFindControlValidating.
Partial Public Class Address

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Variables"
    ''' <summary>
    ''' Keeps the enum's default until isPAFenabled sets it to AFD; LookupBtn_Click branches on this
    ''' value to pick the lookup route.
    ''' </summary>
    Private PAFprovider As crmLinks.LookupAddress.Provider

    Public Event OrganisationFound(ByVal name As String)

    Public Event FactFindControlValidating()
#End Region
#Region "overrides"
#Region "Form Declarations"
    ''' <summary>
    ''' Sentinel postcode value: the PostCode property returns it whenever chkNonUK is ticked, and
    ''' assigning it ticks the box instead of filling the text box.
    ''' </summary>
    Const NonUK As String = "Non UK"
#End Region
#Region "Properties for controls"

    Public Property Applicant() As crmDBA.Applicant
    Private Sub Address_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If IsNothing(User) Then Return
        ' isPAFenabled also sets PAFprovider as a side effect, so the lookup button only works
        ' correctly after Load has run.
        LookupBtn.Visible = isPAFenabled()


        If User.UserSettings.GetCDversion = crmDBA.SystemInfo.UserSettings.eCDversion.CDIreland Then
            chkNonUK.Visible = False
        End If

        ' Going through the ReadOnly property, not the field, so SetReadOnly is applied to the
        ' child controls as well.
        If (ClientData.ClientReadOnly Or ClientData.IsCurrentSaleReadOnly) And Not IsFactFindSnapshotEditing Then _
             Me.ReadOnly = True


    End Sub

    Private Function isPAFenabled() As Boolean
        If IsNothing(User) Then Return False
        ' Only a setting text of exactly "True" selects AFD; any other value leaves the provider
        ' unchanged.
        If User.GetValue("PAF_AFD_Enabled", "") = "True" Then PAFprovider = crmLinks.LookupAddress.Provider.AFD
        If Not PAFprovider = crmLinks.LookupAddress.Provider.nil Then
            Return (True)
        Else
            Return (False)
        End If
    End Function
#End Region
#End Region
#Region " Props "
    Public Property Title() As String
        Get
            Return GroupBox.Text
        End Get
        Set(ByVal Value As String)
            GroupBox.Text = Value
        End Set
    End Property

    Public Property PostCode() As String
        Get
            If chkNonUK.Checked Then Return (NonUK)
            Return (TxtPostCode.Text)
        End Get
        Set(ByVal Value As String)
            ' Ticking the box lets chkNonUK_CheckedChanged disable and clear the text box. That
            ' handler only runs when the checked state actually changes and the control is not
            ' read-only, so the other branch re-enables the text box itself.
            If Value = NonUK Then
                chkNonUK.Checked = True
                TxtPostCode.Text = ""
            Else
                TxtPostCode.Text = Value
                chkNonUK.Checked = False
                TxtPostCode.Enabled = True
            End If

        End Set
    End Property

#End Region
#Region "Methods"
    Private Sub LookupBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LookupBtn.Click
        ' The DarwinLookup route returns the whole address as one line-break-separated string,
        ' which addr splits into Lines.
        If PAFprovider = crmLinks.LookupAddress.Provider.DarwinLookup Then
            Dim qaMain As New crmLinks.qaMain
            addr.Text = qaMain.GetAddress(TxtPostCode.Text)
            'populates addr with seperated CR text for Postcode entered and leaves other text boxes untouched
            If addr.Text = "" Then Exit Sub
            'if no address pick up and return will close off the function
            Line1.Text = addr.Lines(0)
            Line2.Text = addr.Lines(1)
            If addr.Lines.Length > 2 Then Line3.Text = addr.Lines(2)
            If addr.Lines.Length > 3 Then Line4.Text = addr.Lines(3)
            'populate boxes with lines from address format, checking address with less than minumum lines in case.
        Else

            'this uses the provider variable as an indicator to lookup method ie list it returns boolean
            Dim newLookupAddress As New crmLinks.LookupAddress(User)

            ' Find uses the current Line1 text and postcode. On success, all four lines and the
            ' postcode are replaced, and the postcode change triggers TxtPostCode_TextChanged
            ' validation.
            If newLookupAddress.Find(PAFprovider, Line1.Text, TxtPostCode.Text) = True Then
                'assimilate data from lookup engine, picking up from the LookupAddress class
                Line1.Text = newLookupAddress.PAFengine.AddessLine1
                Line2.Text = newLookupAddress.PAFengine.AddessLine2
                Line3.Text = newLookupAddress.PAFengine.AddessLine3
                Line4.Text = newLookupAddress.PAFengine.AddessLine4
                TxtPostCode.Text = newLookupAddress.PAFengine.PostCode
                ' Parents are only told about an organisation when the lookup returned a non-empty
                ' name.
                If newLookupAddress.PAFengine.OrganisationName <> "" Then _
                     RaiseEvent OrganisationFound(newLookupAddress.PAFengine.OrganisationName)
            End If
        End If

    End Sub


    Private Sub Line_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Line1.LostFocus, Line2.LostFocus, Line3.LostFocus, Line4.LostFocus
        Dim l As TextBox = CType(sender, TextBox)
        ' Each address line is re-cased when focus leaves it, so typed or pasted text is
        ' normalised before it is read back.
        l.Text = SentenceCase(l.Text)
    End Sub

    Public Sub PopulateFormFromClientAddressRow( _
        ByVal clientAddress As crmDBA.ClientDataSet.ClientAddressRow)

        ' Line1 takes the flat number first, then the house number, and only falls back to the
        ' house name when both are null.
        If Not clientAddress.IsFlatNumberNull Then
            Line1.Text = clientAddress.FlatNumber
        ElseIf Not clientAddress.IsHouseNumberNull Then
            Line1.Text = clientAddress.HouseNumber
        Else
            Line1.Text = clientAddress.HouseName
        End If

        Line2.Text = clientAddress.Street
        Line3.Text = clientAddress.Town
        Line4.Text = clientAddress.County

        ' Assigned through the property so that a stored "Non UK" value ticks chkNonUK rather than
        ' appearing as text.
        PostCode = clientAddress.Postcode

    End Sub
    Public Sub Clear()
        Line1.Text = String.Empty
        Line2.Text = String.Empty
        Line3.Text = String.Empty
        Line4.Text = String.Empty
        TxtPostCode.Text = String.Empty
        ' Unticking chkNonUK lets CheckedChanged re-enable the postcode box and lookup button when
        ' not read-only.
        chkNonUK.Checked = False
    End Sub
#End Region

#Region "Properties"

    <System.ComponentModel.DefaultValue(False)> _
    Public Property [ReadOnly]() As Boolean
        Get
            Return mReadOnly
        End Get
        Set(ByVal Value As Boolean)
            mReadOnly = Value
            ' Applied to Me, so every child control follows the read-only state.
            SetReadOnly(mReadOnly, Me)
        End Set
    End Property

    Private Sub chkNonUK_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNonUK.CheckedChanged
        ' In read-only mode, toggling the box changes nothing else, and no validation or alert
        ' updates run.
        If Not mReadOnly Then
            TxtPostCode.Enabled = Not (chkNonUK.Checked)

            If Not TxtPostCode.Enabled Then _
                TxtPostCode.Text = String.Empty

            LookupBtn.Enabled = TxtPostCode.Enabled

            ' The postcode is only mandatory while the control is required and the postcode box is
            ' enabled; ticking Non UK drops the requirement.
            SetMandatoryStatus(TxtPostCode, (mIsRequired And TxtPostCode.Enabled))
            mandatoryExtenderAddress.ValidateAll()
            ValidatePostcode()
        End If
    End Sub
    Private mReadOnly As Boolean = False
    Private mIsRequired As Boolean = False

    ''' <summary>
    ''' Configures the extender for one control: icon on the right, the user's client version, the
    ''' group box as container, and the mandatory flag.
    ''' </summary>
    Private Sub SetMandatoryStatus(ByVal pobjControl As Control, ByVal pblnMandatory As Boolean)
        With mandatoryExtenderAddress
            .SetAlertStyle(pobjControl, MandatoryExtender.AlertStyle.IconRight)
            .SetClients(pobjControl, User.UserSettings.GetCDversion)
            .SetContainer(pobjControl, GroupBox)
            .SetMandatory(pobjControl, pblnMandatory)
        End With
    End Sub

    ''' <summary>
    ''' Forwards the extender's validation notice to the parent as FactFindControlValidating.
    ''' </summary>
    Private Sub mandatoryExtenderAddress_ControlValidating() Handles mandatoryExtenderAddress.ControlValidating
        RaiseEvent FactFindControlValidating()
    End Sub

    <System.ComponentModel.DefaultValue(False)> _
        Public Property IsRequired() As Boolean
        Get
            Return mIsRequired
        End Get
        Set(ByVal Value As Boolean)
            ' Setting True while read-only stores False, so the order of assigning ReadOnly and
            ' IsRequired matters. Only Line1, Line2 and the postcode are made mandatory.
            mIsRequired = Value And (Not Me.ReadOnly)

            SetMandatoryStatus(Line1, mIsRequired)
            SetMandatoryStatus(Line2, mIsRequired)
            SetMandatoryStatus(TxtPostCode, (mIsRequired And TxtPostCode.Enabled))
        End Set
    End Property

    ''' <summary>
    ''' Refreshes the mandatory icons and the postcode alert; skipped entirely in read-only mode.
    ''' </summary>
    Public Sub Validate()
        If Me.mReadOnly Then Return

        mandatoryExtenderAddress.ValidateAll()
        ValidatePostcode()

    End Sub

    ''' <summary>
    ''' Computes validity without updating any alerts.
    ''' </summary>
    Public Function IsValid() As Boolean
        If Not Line1IsValid() Then Return False
        If Not Line2IsValid() Then Return False
        If Not PostcodeIsValid() Then Return False
        Return True
    End Function
#Region "Private methods"
    Private Function Line1IsValid() As Boolean
        If (mIsRequired AndAlso Not Line1IsSpecified()) Then Return False
        Return True
    End Function

    Private Function Line1IsSpecified() As Boolean
        Return (Line1.Text.Trim <> String.Empty)
    End Function


    Private Function Line2IsValid() As Boolean
        If (mIsRequired AndAlso Not Line2IsSpecified()) Then Return False
        Return True
    End Function

    Private Function Line2IsSpecified() As Boolean
        Return (Line2.Text.Trim <> String.Empty)
    End Function

    Private Sub TxtPostCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPostCode.TextChanged
        ValidatePostcode()

        ' Every keystroke in the postcode re-validates it and notifies the parent.
        RaiseEvent FactFindControlValidating()
    End Sub

    ''' <summary>
    ''' Shows or removes the postcode alert icon to match PostcodeIsValid.
    ''' </summary>
    Public Sub ValidatePostcode()
        If PostcodeIsValid() Then
            mandatoryExtenderAddress.RemoveExternalAlert( _
                TxtPostCode, _
                GroupBox, _
                MandatoryExtender.AlertStyle.IconRight)
        Else
            mandatoryExtenderAddress.AddExternalAlert( _
                TxtPostCode, _
                GroupBox, _
                MandatoryExtender.AlertStyle.IconRight)
        End If
    End Sub

    Private Function PostcodeIsValid() As Boolean
        ' When required and enabled, the postcode must be non-blank and pass
        ' GlobalApp.ValidatePostcode. Otherwise a blank postcode is accepted, but any non-blank
        ' text must still pass that check.
        If (mIsRequired And TxtPostCode.Enabled) Then
            Return ValidPostcodeIsSpecified()
        Else
            If PostcodeIsSpecified() AndAlso Not ValidPostcodeIsSpecified() Then
                Return False
            Else
                Return True
            End If
        End If

    End Function

    Private Function PostcodeIsSpecified() As Boolean
        Return (TxtPostCode.Text.Trim <> String.Empty)
    End Function

    Private Function ValidPostcodeIsSpecified() As Boolean
        Const kstrVALID_IF_IS_CHECKED_AND_TEXT_BOX_IS_ENABLED As Boolean = True

        ' Select Case on a True constant: the first Case whose expression is True wins. Blank text
        ' gives False, a disabled box gives True, and anything else goes to
        ' GlobalApp.ValidatePostcode.
        Select Case kstrVALID_IF_IS_CHECKED_AND_TEXT_BOX_IS_ENABLED
            Case Not PostcodeIsSpecified()
                Return False
            Case Not TxtPostCode.Enabled
                Return True
            Case Else
                Return GlobalApp.ValidatePostcode(TxtPostCode.Text, False)
        End Select
    End Function
#End Region
#End Region

End Class
