' Binds a ClientAdditional user control to the Client and Client2 rows of a crmDBA.Client data
' set. The constructor hands over the control, and the ClientAdditional setter captures its panels
' and input controls and wires their events. LoadData copies row values into those controls, and
' SaveData writes them back into the same cached rows. Setting FactFindType shows or hides the
' mortgage panels and, once ClientData exists, rebuilds the mandatory-field rules on the shared
' MandatoryExtender that IsComplete evaluates. Good-health, smoking and rent edits go out through
' the IFieldBinding FieldChange event, and BindField applies values coming in, with the Binding
' flag and _IsLoading keeping those values from being raised again. Option Compare Text makes
' every = between strings in this file case-insensitive.
Option Compare Text
Imports crm
Imports crm.FactFindNew
Imports crmDBA

''' <summary>
''' None of the control fields below is filled except from the ClientAdditional given to the
''' constructor. Most members use those controls without a Nothing check, so they need that user
''' control to have been supplied.
''' </summary>
Public Class ClientAdditionalController : Implements IDisposable, IFieldBinding

#Region " Fields "

  ''' <summary>
  ''' Backing field for DisposedValue. Once True, a later Dispose call skips handler removal.
  ''' </summary>
  Private _blnDisposedValue As Boolean = False ' To detect redundant calls 
  ''' <summary>
  ''' Despite its prefix this is a Boolean. It is True only while BindField applies an incoming
  ''' value, and the ValueChanged handlers test it so a value pushed in from outside is not raised
  ''' back out as a new FieldChange.
  ''' </summary>
  Private _objBinding As Boolean
  ''' <summary>
  ''' Passed to the FormValidate checks that decide panel visibility and which controls are
  ''' mandatory.
  ''' </summary>
  Private _strFactFindType As String
  Private _objClientAdditional As ClientAdditional

  ''' <summary>
  ''' Set through ClientData, whose setter also fills the two cached rows below from row 0 of each
  ''' table.
  ''' </summary>
  Private _objClientData As crmDBA.Client
  ''' <summary>
  ''' Row read and written for relationship, smoker, nationality, good-health and religious columns.
  ''' </summary>
  Private _objClient1DataRow As crmDBA.ClientDataSet.ClientRow
  ''' <summary>
  ''' Row read and written for move dates, tax rate, dependants, rent, electoral roll and
  ''' residential status columns.
  ''' </summary>
  Private _objClient2DataRow As crmDBA.ClientDataSet.Client2Row
  ''' <summary>
  ''' Panels and input controls taken from the user control. A name ending in 1 matches the _1
  ''' column suffix and Applicant.App1, and a name ending in 2 matches _2 and App2.
  ''' </summary>
  Private _objMortPanel As Panel
  Private _objGIPanel As Panel
  Private _objApp2Panel As Panel
  Private _objApp2MortPanel As Panel
  Private _objNationalityPanel As Panel
  Private _objRenting1Panel As Panel
  Private _objRenting2Panel As Panel
  Private _objElectoralRoll1Panel As Panel
  Private _objElectoralRoll2Panel As Panel
  Private _objSmokerPanel As Panel
  Private _objRelationship1ComboBox As ComboBox
  Private _objRelationship2ComboBox As ComboBox
  Private _objTax1ComboBox As ComboBox
  Private _objTax2ComboBox As ComboBox
  Private _objNationality1ComboBox As ComboBox
  Private _objNationality2ComboBox As ComboBox
  Private _objDependants1OptionYesNoControl As OptionYesNo
  Private _objDependants2OptionYesNoControl As OptionYesNo
  Private _objDependants1Textbox As TextBox
  Private _objDependants2Textbox As TextBox
  Private _objMoved1DateLookupControl As DateLookup
  Private _objMoved2DateLookupControl As DateLookup
  Private _objPreviousAddress1Button As Button
  Private _objPreviousAddress2Button As Button
  Private _objResidentialStatus1ComboBox As ComboBox
  Private _objResidentialStatus2ComboBox As ComboBox
  Private _objRentAmount1Textbox As NumberBox
  Private _objRentAmount2Textbox As NumberBox
  Private _objRentFrequency1ComboBox As ComboBox
  Private _objRentFrequency2ComboBox As ComboBox
  Private _objElectoralRoll1OptionYesNoControl As OptionYesNo
  Private _objElectoralRoll2OptionYesNoControl As OptionYesNo
  Private _objGoodHealth1OptionMoreControl As OptMore
  Private _objGoodHealth2OptionMoreControl As OptMore
  Private _objReligious1OptionMoreControl As OptMore
  Private _objReligious2OptionMoreControl As OptMore
  Private _objSmoker1OptionMoreControl As OptMore
  Private _objSmoker2OptionMoreControl As OptMore
  ''' <summary>
  ''' Shared mandatory-field extender, configured by SetGenericMandatoryStatus and queried by
  ''' IsComplete.
  ''' </summary>
  Private _objGenericMandatoryExtenderControl As MandatoryExtender

  ''' <summary>
  ''' True for the whole of LoadData so RentAmountValueChangedHandler does not report values being
  ''' copied in from the rows. The good-health and smoker handlers test only Binding, not this flag.
  ''' </summary>
  Private _IsLoading As Boolean = False
#End Region

  ''' <summary>
  ''' Any UserControl may be passed, but only a ClientAdditional is taken. Assigning it through the
  ''' property rather than the field is what captures the child controls and attaches the handlers.
  ''' Any other control type leaves every control field Nothing.
  ''' </summary>
  Public Sub New(ByVal pobjClientAdditional As UserControl)

    If TypeOf pobjClientAdditional Is ClientAdditional Then Me.ClientAdditional = pobjClientAdditional

    ' Starts outside a binding pass, so the first user edits raise FieldChange.
    Me.Binding = False

  End Sub

#Region " IDisposable Support "

  ' This code added by Visual Basic to correctly implement the disposable pattern.
  Public Overridable Sub Dispose() Implements IDisposable.Dispose

    ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean).
    Dispose(True)
    GC.SuppressFinalize(Me)

  End Sub

  ''' <summary>
  ''' Detaches each handler that the property setters attached, so the captured controls stop
  ''' calling back into this controller. Only the Load, good-health, rent, rent-frequency and
  ''' extender detachments are guarded against Nothing. The rest rely on the constructor having
  ''' captured a ClientAdditional.
  ''' </summary>
  Protected Overridable Sub Dispose(ByVal disposing As Boolean)

    If Not DisposedValue Then

      If disposing Then

        ' Dispose of any objects if required

        If _objClientAdditional IsNot Nothing Then _
          RemoveHandler _objClientAdditional.Load, AddressOf ClientAdditionalLoadHandler

        RemoveHandler _objDependants1OptionYesNoControl.ValueChanged, AddressOf DependantsOptionYesNoControlValueChangedHandler
        RemoveHandler _objDependants2OptionYesNoControl.ValueChanged, AddressOf DependantsOptionYesNoControlValueChangedHandler
        RemoveHandler _objPreviousAddress1Button.Click, AddressOf PreviousAddressButtonClickHandler
        RemoveHandler _objPreviousAddress2Button.Click, AddressOf PreviousAddressButtonClickHandler
        If Not _objGoodHealth1OptionMoreControl Is Nothing Then _
          RemoveHandler _objGoodHealth1OptionMoreControl.ValueChanged, AddressOf GoodHealthOptionMoreControlValueChangedHandler
        If Not _objGoodHealth2OptionMoreControl Is Nothing Then _
          RemoveHandler _objGoodHealth2OptionMoreControl.ValueChanged, AddressOf GoodHealthOptionMoreControlValueChangedHandler
        RemoveHandler _objSmoker1OptionMoreControl.ValueChanged, AddressOf SmokerOptionMoreControlValueChangedHandler
        RemoveHandler _objSmoker2OptionMoreControl.ValueChanged, AddressOf SmokerOptionMoreControlValueChangedHandler
        RemoveHandler _objMoved1DateLookupControl.Changed, AddressOf MovedDateLookupControlChangedHandler
        RemoveHandler _objMoved2DateLookupControl.Changed, AddressOf MovedDateLookupControlChangedHandler
        If Not _objRentAmount1Textbox Is Nothing Then RemoveHandler _objRentAmount1Textbox.ValueChanged, AddressOf RentAmountValueChangedHandler
        If Not _objRentAmount2Textbox Is Nothing Then RemoveHandler _objRentAmount2Textbox.ValueChanged, AddressOf RentAmountValueChangedHandler
        ' The frequency combo boxes were wired to the rent-amount handler, so the same handler is
        ' removed from them here.
        If Not _objRentFrequency1ComboBox Is Nothing Then RemoveHandler _objRentFrequency1ComboBox.SelectedIndexChanged, AddressOf RentAmountValueChangedHandler
        If Not _objRentFrequency2ComboBox Is Nothing Then RemoveHandler _objRentFrequency2ComboBox.SelectedIndexChanged, AddressOf RentAmountValueChangedHandler
        If Not Me._objGenericMandatoryExtenderControl Is Nothing Then _
                  RemoveHandler Me._objGenericMandatoryExtenderControl.ControlValidating, AddressOf GenericMandatoryExtenderControlValidating


      End If

    End If
    ' Sits outside the If, so the flag becomes True after any call, with disposing True or False.
    Me.DisposedValue = True

  End Sub

#Region " IFieldBinding Implementation "

  ''' <summary>
  ''' Raised with sender, applicant number (1 or 2), field, value and value type by the rent,
  ''' good-health and smoker handlers and by ForceFieldChangeEventFieldChange.
  ''' </summary>
  Public Event FieldChange As IFieldBinding.FieldChangeEventHandler Implements IFieldBinding.FieldChange

#End Region

#End Region

#Region " Properties "

  ''' <summary>
  ''' Assigning the extender also subscribes its ControlValidating event, so every validation it
  ''' runs is forwarded to the user control through GenericMandatoryExtenderControlValidating.
  ''' </summary>
  Private Property GenericMandatoryExtenderControl() As MandatoryExtender
    Get
      Return Me._objGenericMandatoryExtenderControl
    End Get
    Set(ByVal Value As MandatoryExtender)
      Me._objGenericMandatoryExtenderControl = Value
      AddHandler Me._objGenericMandatoryExtenderControl.ControlValidating, AddressOf GenericMandatoryExtenderControlValidating
    End Set
  End Property

  Private Property DisposedValue() As Boolean
    Get
      Return Me._blnDisposedValue
    End Get
    Set(ByVal Value As Boolean)
      Me._blnDisposedValue = Value
    End Set
  End Property

  ''' <summary>
  ''' Overridable so derived controllers can change how a fact-find type is applied.
  ''' </summary>
  Public Overridable Property FactFindType() As String
    Get
      Return Me._strFactFindType
    End Get
    Set(ByVal Value As String)

      ' The type is stored before the FormValidate checks below run, so they and
      ' InitializeGenericMandatoryStatus see the new value.
      Me._strFactFindType = Value

      ' Both mortgage panels are visible for mortgage, secured-loan or protection types. For a
      ' type where all three checks return False, both panels are hidden.
      If Not Me.MortPanel Is Nothing Then Me.MortPanel.Visible = _
      FormValidate.IsMortgage(_strFactFindType) OrElse _
              FormValidate.IsSecuredLoan(_strFactFindType) OrElse _
              FormValidate.IsProtection(_strFactFindType)

      If Not Me.App2MortPanel Is Nothing Then Me.App2MortPanel.Visible = _
       FormValidate.IsMortgage(_strFactFindType) OrElse _
               FormValidate.IsSecuredLoan(_strFactFindType) OrElse _
               FormValidate.IsProtection(_strFactFindType)

      ' Mandatory rules are rebuilt only once ClientData is set, because
      ' InitializeGenericMandatoryStatus reads isJoint. LoadData never builds them itself. So
      ' FactFindType has to be set after LoadData for the extender to get these rules; setting it
      ' earlier only stores the type and sets panel visibility.
      If Not Me.ClientData Is Nothing Then InitializeGenericMandatoryStatus()

    End Set
  End Property

  ''' <summary>
  ''' Set True and back to False around BindField. The ValueChanged handlers check it to tell bound
  ''' values from user edits.
  ''' </summary>
  Protected Property Binding() As Boolean
    Get
      Return Me._objBinding
    End Get
    Set(ByVal Value As Boolean)
      Me._objBinding = Value
    End Set
  End Property

  ''' <summary>
  ''' Calls ValidateAll before reading IsValid, so the result reflects the controls' current values
  ''' rather than the outcome of an earlier validation. Each read therefore goes through the
  ''' extender's validation again, including its ControlValidating forwarding.
  ''' </summary>
  Public Overridable ReadOnly Property IsComplete() As Boolean
    Get

      Me.GenericMandatoryExtenderControl.ValidateAll()

      Return Me.GenericMandatoryExtenderControl.IsValid

    End Get
  End Property

  ''' <summary>
  ''' Setting a client also caches row 0 of both the Client and Client2 tables. Both tables need at
  ''' least one row, or Rows(0) throws. Any later rows are ignored by LoadData and SaveData.
  ''' </summary>
  Protected Property ClientData() As crmDBA.Client
    Get
      Return Me._objClientData
    End Get
    Set(ByVal Value As crmDBA.Client)
      Me._objClientData = Value
      Me.Client1DataRow = Me._objClientData.DB.Client.Rows(0)
      Me.Client2DataRow = Me._objClientData.DB.Client2.Rows(0)
    End Set
  End Property

  Protected Property Client1DataRow() As crmDBA.ClientDataSet.ClientRow
    Get
      Return Me._objClient1DataRow
    End Get
    Set(ByVal Value As crmDBA.ClientDataSet.ClientRow)
      Me._objClient1DataRow = Value
    End Set
  End Property

  Protected Property Client2DataRow() As crmDBA.ClientDataSet.Client2Row
    Get
      Return Me._objClient2DataRow
    End Get
    Set(ByVal Value As crmDBA.ClientDataSet.Client2Row)
      Me._objClient2DataRow = Value
    End Set
  End Property

  ''' <summary>
  ''' Captures each named panel and control of the user control into this controller. The setters
  ''' for the dependants, moved-date, previous-address, rent, good-health, smoker and extender
  ''' controls also attach this controller's handlers, and Load is attached here.
  ''' </summary>
  Private Property ClientAdditional() As ClientAdditional
    Get
      Return Me._objClientAdditional
    End Get
    Set(ByVal Value As ClientAdditional)

      Me._objClientAdditional = Value
      AddHandler Me._objClientAdditional.Load, AddressOf ClientAdditionalLoadHandler

      ' MortPanel and App2MortPanel must be captured here before FactFindType is set, since its
      ' setter only changes their visibility when they are not Nothing.
      Me.MortPanel = Me._objClientAdditional.MortPanel
      Me.GIPanel = Me._objClientAdditional.PanelGI
      Me.App2Panel = Me._objClientAdditional.PanelApp2
      Me.App2MortPanel = Me._objClientAdditional.PanelApp2Mort
      Me.NationalityPanel = Me._objClientAdditional.Nationality
      Me.Renting1Panel = Me._objClientAdditional.RentingApp1
      Me.Renting2Panel = Me._objClientAdditional.RentingApp2
      Me.ElectoralRoll1Panel = Me._objClientAdditional.ElectoralRoleApp1
      Me.ElectoralRoll2Panel = Me._objClientAdditional.ElectoralRoleApp2
      Me.SmokerPanel = Me._objClientAdditional.Smokers
      Me.Relationship1ComboBox = Me._objClientAdditional.cboRelas1
      Me.Relationship2ComboBox = Me._objClientAdditional.cboRelas2
      Me.Tax1ComboBox = Me._objClientAdditional.cboTax1
      Me.Tax2ComboBox = Me._objClientAdditional.cboTax2
      Me.Nationality1ComboBox = Me._objClientAdditional.cboNationality1
      Me.Nationality2ComboBox = Me._objClientAdditional.cboNationality2
      Me.Dependants1OptionYesNoControl = Me._objClientAdditional.optDependants1
      Me.Dependants2OptionYesNoControl = Me._objClientAdditional.optDependants2
      Me.Dependants1Textbox = Me._objClientAdditional.txtDepend1
      Me.Dependants2Textbox = Me._objClientAdditional.txtDepend2
      Me.Moved1DateLookupControl = Me._objClientAdditional.dteMoved1
      Me.Moved2DateLookupControl = Me._objClientAdditional.dteMoved2
      Me.PreviousAddress1Button = Me._objClientAdditional.btnPrevAddr1
      Me.PreviousAddress2Button = Me._objClientAdditional.btnPrevAddr2
      Me.ResidentialStatus1ComboBox = Me._objClientAdditional.cboResidentStatus1
      Me.ResidentialStatus2ComboBox = Me._objClientAdditional.cboResidentStatus2
      Me.RentAmount1Textbox = Me._objClientAdditional.txtRentAmount1
      Me.RentAmount2Textbox = Me._objClientAdditional.txtRentAmount2
      Me.RentFrequency1ComboBox = Me._objClientAdditional.cboRentFeq1
      Me.RentFrequency2ComboBox = Me._objClientAdditional.cboRentFeq2
      Me.ElectoralRoll1OptionYesNoControl = Me._objClientAdditional.optElecRoll1
      Me.ElectoralRoll2OptionYesNoControl = Me._objClientAdditional.optElecRoll2
      Me.GoodHealth1OptionMoreControl = Me._objClientAdditional.optMoreHealth1
      Me.GoodHealth2OptionMoreControl = Me._objClientAdditional.optMoreHealth2
      Me.Religious1OptionMoreControl = Me._objClientAdditional.optMoreReligious1
      Me.Religious2OptionMoreControl = Me._objClientAdditional.optMoreReligious2
      Me.Smoker1OptionMoreControl = Me._objClientAdditional.optMoreSmoking1
      Me.Smoker2OptionMoreControl = Me._objClientAdditional.optMoreSmoking2
      ' The extender is assigned last; its setter subscribes ControlValidating.
      Me.GenericMandatoryExtenderControl = Me._objClientAdditional.mandatoryExtenderClientAdditional
    End Set
  End Property

  Protected Property MortPanel() As Panel
    Get
      Return Me._objMortPanel
    End Get
    Set(ByVal Value As Panel)
      Me._objMortPanel = Value
    End Set
  End Property

  Protected Property GIPanel() As Panel
    Get
      Return Me._objGIPanel
    End Get
    Set(ByVal Value As Panel)
      Me._objGIPanel = Value
    End Set
  End Property

  Protected Property App2Panel() As Panel
    Get
      Return Me._objApp2Panel
    End Get
    Set(ByVal Value As Panel)
      Me._objApp2Panel = Value
    End Set
  End Property

  Protected Property App2MortPanel() As Panel
    Get
      Return Me._objApp2MortPanel
    End Get
    Set(ByVal Value As Panel)
      Me._objApp2MortPanel = Value
    End Set
  End Property

  Protected Property NationalityPanel() As Panel
    Get
      Return Me._objNationalityPanel
    End Get
    Set(ByVal Value As Panel)
      Me._objNationalityPanel = Value
    End Set
  End Property

  Protected Property Renting1Panel() As Panel
    Get
      Return Me._objRenting1Panel
    End Get
    Set(ByVal Value As Panel)
      Me._objRenting1Panel = Value
    End Set
  End Property

  Protected Property Renting2Panel() As Panel
    Get
      Return Me._objRenting2Panel
    End Get
    Set(ByVal Value As Panel)
      Me._objRenting2Panel = Value
    End Set
  End Property

  Protected Property ElectoralRoll1Panel() As Panel
    Get
      Return Me._objElectoralRoll1Panel
    End Get
    Set(ByVal Value As Panel)
      Me._objElectoralRoll1Panel = Value
    End Set
  End Property

  Protected Property ElectoralRoll2Panel() As Panel
    Get
      Return Me._objElectoralRoll2Panel
    End Get
    Set(ByVal Value As Panel)
      Me._objElectoralRoll2Panel = Value
    End Set
  End Property

  Protected Property SmokerPanel() As Panel
    Get
      Return Me._objSmokerPanel
    End Get
    Set(ByVal Value As Panel)
      Me._objSmokerPanel = Value
    End Set
  End Property

  Protected Property Relationship1ComboBox() As ComboBox
    Get
      Return Me._objRelationship1ComboBox
    End Get
    Set(ByVal Value As ComboBox)
      Me._objRelationship1ComboBox = Value
    End Set
  End Property

  Protected Property Relationship2ComboBox() As ComboBox
    Get
      Return Me._objRelationship2ComboBox
    End Get
    Set(ByVal Value As ComboBox)
      Me._objRelationship2ComboBox = Value
    End Set
  End Property

  Protected Property Tax1ComboBox() As ComboBox
    Get
      Return Me._objTax1ComboBox
    End Get
    Set(ByVal Value As ComboBox)
      Me._objTax1ComboBox = Value
    End Set
  End Property

  Protected Property Tax2ComboBox() As ComboBox
    Get
      Return Me._objTax2ComboBox
    End Get
    Set(ByVal Value As ComboBox)
      Me._objTax2ComboBox = Value
    End Set
  End Property

  Protected Overridable Property Nationality1ComboBox() As ComboBox
    Get
      Return Me._objNationality1ComboBox
    End Get
    Set(ByVal Value As ComboBox)
      Me._objNationality1ComboBox = Value
    End Set
  End Property

  Protected Overridable Property Nationality2ComboBox() As ComboBox
    Get
      Return Me._objNationality2ComboBox
    End Get
    Set(ByVal Value As ComboBox)
      Me._objNationality2ComboBox = Value
    End Set
  End Property

  ''' <summary>
  ''' Both dependants controls share one handler, which tells them apart by comparing the sender
  ''' with these properties.
  ''' </summary>
  Protected Property Dependants1OptionYesNoControl() As OptionYesNo
    Get
      Return Me._objDependants1OptionYesNoControl
    End Get
    Set(ByVal Value As OptionYesNo)
      Me._objDependants1OptionYesNoControl = Value
      AddHandler Me._objDependants1OptionYesNoControl.ValueChanged, AddressOf DependantsOptionYesNoControlValueChangedHandler
    End Set
  End Property

  Protected Property Dependants2OptionYesNoControl() As OptionYesNo
    Get
      Return Me._objDependants2OptionYesNoControl
    End Get
    Set(ByVal Value As OptionYesNo)
      Me._objDependants2OptionYesNoControl = Value
      AddHandler Me._objDependants2OptionYesNoControl.ValueChanged, AddressOf DependantsOptionYesNoControlValueChangedHandler
    End Set
  End Property

  Protected Property Dependants1Textbox() As TextBox
    Get
      Return Me._objDependants1Textbox
    End Get
    Set(ByVal Value As TextBox)
      Me._objDependants1Textbox = Value
    End Set
  End Property

  Protected Property Dependants2Textbox() As TextBox
    Get
      Return Me._objDependants2Textbox
    End Get
    Set(ByVal Value As TextBox)
      Me._objDependants2Textbox = Value
    End Set
  End Property

  ''' <summary>
  ''' Both move-date lookups share MovedDateLookupControlChangedHandler, which enables the matching
  ''' previous-address button.
  ''' </summary>
  Protected Property Moved1DateLookupControl() As DateLookup
    Get
      Return Me._objMoved1DateLookupControl
    End Get
    Set(ByVal Value As DateLookup)
      Me._objMoved1DateLookupControl = Value
      AddHandler Me._objMoved1DateLookupControl.Changed, AddressOf MovedDateLookupControlChangedHandler
    End Set
  End Property

  Protected Property Moved2DateLookupControl() As DateLookup
    Get
      Return Me._objMoved2DateLookupControl
    End Get
    Set(ByVal Value As DateLookup)
      Me._objMoved2DateLookupControl = Value
      AddHandler Me._objMoved2DateLookupControl.Changed, AddressOf MovedDateLookupControlChangedHandler
    End Set
  End Property

  ''' <summary>
  ''' Both buttons share PreviousAddressButtonClickHandler, which picks the applicant from the
  ''' sender.
  ''' </summary>
  Protected Property PreviousAddress1Button() As Button
    Get
      Return Me._objPreviousAddress1Button
    End Get
    Set(ByVal Value As Button)
      Me._objPreviousAddress1Button = Value
      AddHandler Me._objPreviousAddress1Button.Click, AddressOf PreviousAddressButtonClickHandler
    End Set
  End Property

  Protected Property PreviousAddress2Button() As Button
    Get
      Return Me._objPreviousAddress2Button
    End Get
    Set(ByVal Value As Button)
      Me._objPreviousAddress2Button = Value
      AddHandler Me._objPreviousAddress2Button.Click, AddressOf PreviousAddressButtonClickHandler
    End Set
  End Property

  Protected Property ResidentialStatus1ComboBox() As ComboBox
    Get
      Return Me._objResidentialStatus1ComboBox
    End Get
    Set(ByVal Value As ComboBox)
      Me._objResidentialStatus1ComboBox = Value
    End Set
  End Property

  Protected Property ResidentialStatus2ComboBox() As ComboBox
    Get
      Return Me._objResidentialStatus2ComboBox
    End Get
    Set(ByVal Value As ComboBox)
      Me._objResidentialStatus2ComboBox = Value
    End Set
  End Property

  ''' <summary>
  ''' Rent amount changes for either applicant go to RentAmountValueChangedHandler.
  ''' </summary>
  Protected Property RentAmount1Textbox() As NumberBox
    Get
      Return Me._objRentAmount1Textbox
    End Get
    Set(ByVal Value As NumberBox)
      Me._objRentAmount1Textbox = Value
      AddHandler Me._objRentAmount1Textbox.ValueChanged, AddressOf RentAmountValueChangedHandler
    End Set
  End Property

  Protected Property RentAmount2Textbox() As NumberBox
    Get
      Return Me._objRentAmount2Textbox
    End Get
    Set(ByVal Value As NumberBox)
      Me._objRentAmount2Textbox = Value
      AddHandler Me._objRentAmount2Textbox.ValueChanged, AddressOf RentAmountValueChangedHandler
    End Set
  End Property

  ''' <summary>
  ''' A frequency change also goes to the rent-amount handler, so it re-reports the current amount
  ''' for that applicant; the frequency text itself is not sent.
  ''' </summary>
  Protected Property RentFrequency1ComboBox() As ComboBox
    Get
      Return Me._objRentFrequency1ComboBox
    End Get
    Set(ByVal Value As ComboBox)
      Me._objRentFrequency1ComboBox = Value
      AddHandler Me._objRentFrequency1ComboBox.SelectedIndexChanged, AddressOf RentAmountValueChangedHandler
    End Set
  End Property

  Protected Property RentFrequency2ComboBox() As ComboBox
    Get
      Return Me._objRentFrequency2ComboBox
    End Get
    Set(ByVal Value As ComboBox)
      Me._objRentFrequency2ComboBox = Value
      AddHandler Me._objRentFrequency2ComboBox.SelectedIndexChanged, AddressOf RentAmountValueChangedHandler
    End Set
  End Property

  Protected Property ElectoralRoll1OptionYesNoControl() As OptionYesNo
    Get
      Return Me._objElectoralRoll1OptionYesNoControl
    End Get
    Set(ByVal Value As OptionYesNo)
      Me._objElectoralRoll1OptionYesNoControl = Value
    End Set
  End Property

  Protected Property ElectoralRoll2OptionYesNoControl() As OptionYesNo
    Get
      Return Me._objElectoralRoll2OptionYesNoControl
    End Get
    Set(ByVal Value As OptionYesNo)
      Me._objElectoralRoll2OptionYesNoControl = Value
    End Set
  End Property

  ''' <summary>
  ''' Good-health changes for either applicant go to GoodHealthOptionMoreControlValueChangedHandler.
  ''' </summary>
  Protected Property GoodHealth1OptionMoreControl() As OptMore
    Get
      Return Me._objGoodHealth1OptionMoreControl
    End Get
    Set(ByVal Value As OptMore)
      Me._objGoodHealth1OptionMoreControl = Value
      AddHandler Me._objGoodHealth1OptionMoreControl.ValueChanged, AddressOf GoodHealthOptionMoreControlValueChangedHandler
    End Set
  End Property

  Protected Property GoodHealth2OptionMoreControl() As OptMore
    Get
      Return Me._objGoodHealth2OptionMoreControl
    End Get
    Set(ByVal Value As OptMore)
      Me._objGoodHealth2OptionMoreControl = Value
      AddHandler Me._objGoodHealth2OptionMoreControl.ValueChanged, AddressOf GoodHealthOptionMoreControlValueChangedHandler
    End Set
  End Property

  Protected Property Religious1OptionMoreControl() As OptMore
    Get
      Return Me._objReligious1OptionMoreControl
    End Get
    Set(ByVal Value As OptMore)
      Me._objReligious1OptionMoreControl = Value
    End Set
  End Property

  Protected Property Religious2OptionMoreControl() As OptMore
    Get
      Return Me._objReligious2OptionMoreControl
    End Get
    Set(ByVal Value As OptMore)
      Me._objReligious2OptionMoreControl = Value
    End Set
  End Property

  ''' <summary>
  ''' Smoker changes for either applicant go to SmokerOptionMoreControlValueChangedHandler.
  ''' </summary>
  Protected Property Smoker1OptionMoreControl() As OptMore
    Get
      Return Me._objSmoker1OptionMoreControl
    End Get
    Set(ByVal Value As OptMore)
      Me._objSmoker1OptionMoreControl = Value
      AddHandler Me._objSmoker1OptionMoreControl.ValueChanged, AddressOf SmokerOptionMoreControlValueChangedHandler
    End Set
  End Property

  Protected Property Smoker2OptionMoreControl() As OptMore
    Get
      Return Me._objSmoker2OptionMoreControl
    End Get
    Set(ByVal Value As OptMore)
      Me._objSmoker2OptionMoreControl = Value
      AddHandler Me._objSmoker2OptionMoreControl.ValueChanged, AddressOf SmokerOptionMoreControlValueChangedHandler
    End Set
  End Property

#End Region

#Region " Methods "

  ''' <summary>
  ''' Runs whenever the extender raises ControlValidating, so the user control's own fact-find
  ''' validation runs alongside it.
  ''' </summary>
  Private Sub GenericMandatoryExtenderControlValidating()
    Me.ClientAdditional.ForceFactFindControlValidating()
  End Sub

  ''' <summary>
  ''' Copies the cached rows into the controls while _IsLoading is True. Columns with an Is...Null
  ''' guard are skipped when null, which leaves the control's existing contents in place. The other
  ''' columns are read straight from the typed rows. Tax, rent, rent-frequency, good-health and
  ''' religious controls are skipped when not captured; the rest are used directly.
  ''' </summary>
  Public Overridable Sub LoadData(ByRef pobjClientData As crmDBA.Client)

    _IsLoading = True

    ' Assigning through the property caches row 0 of both tables before anything below reads them.
    Me.ClientData = pobjClientData

    ' Enable residential details for Client 2 if applicable ...
    If Me.ClientData.isJoint Then
      ' For a joint client, the second-applicant panels are enabled and the second smoker control
      ' is shown and enabled.
      Me.App2Panel.Enabled = True
      Me.App2MortPanel.Enabled = True
      Me.Smoker2OptionMoreControl.Visible = True
      Me.Smoker2OptionMoreControl.Enabled = True
    Else
      ' For a sole client, the second-applicant panels and second smoker control are switched off.
      ' Relationship1ComboBox and Nationality2ComboBox are disabled as well.
      Me.App2Panel.Enabled = False
      Me.App2MortPanel.Enabled = False
      Me.Smoker2OptionMoreControl.Visible = False
      Me.Smoker2OptionMoreControl.Enabled = False
      Me.Relationship1ComboBox.Enabled = False
      Me.Nationality2ComboBox.Enabled = False
    End If

    ' Populate Date Lookups ...
    If Not Me.Client2DataRow.IsPresentAddress_DateMoved_1Null Then Me.Moved1DateLookupControl.Text = Me.Client2DataRow.PresentAddress_DateMoved_1.ToString
    ' A date is written only when its column is not null, and is shown with the date's default
    ' ToString format.
    If Not Me.Client2DataRow.IsPresentAddress_DateMoved_2Null Then Me.Moved2DateLookupControl.Text = Me.Client2DataRow.PresentAddress_DateMoved_2.ToString
    ' The handler is called directly with each lookup as sender, so each previous-address button's
    ' Enabled state matches whatever date text the lookup now holds.
    Me.MovedDateLookupControlChangedHandler(Me.Moved1DateLookupControl)
    Me.MovedDateLookupControlChangedHandler(Me.Moved2DateLookupControl)

    ' Complete population of ComboBox(es) ...
    Me.Relationship1ComboBox.Text = Me.Client1DataRow.Relationship_1
    Me.Relationship2ComboBox.Text = Me.Client1DataRow.Relationship_2
    ' Tax text is set only when the combo box exists and the column is not null.
    If Me.Tax1ComboBox IsNot Nothing AndAlso Not Me.Client2DataRow.IsTaxRate_1Null Then Me.Tax1ComboBox.Text = Me.Client2DataRow.TaxRate_1
    If Me.Tax2ComboBox IsNot Nothing AndAlso Not Me.Client2DataRow.IsTaxRate_2Null Then Me.Tax2ComboBox.Text = Me.Client2DataRow.TaxRate_2

    ' Populate OptionYesNo controls(s) ...        
    Me.Dependants1OptionYesNoControl.SetValue(Me.Client2DataRow.Dependants_1)
    Me.Dependants2OptionYesNoControl.SetValue(Me.Client2DataRow.Dependants_2)

    ' Populate textbox(es) ...
    Me.Dependants1Textbox.Text = Me.Client2DataRow.DependantsDetail_1
    Me.Dependants2Textbox.Text = Me.Client2DataRow.DependantsDetail_2
    ' Rent amounts are set only when the NumberBox exists and the column is not null. Any
    ' ValueChanged this raises is silenced by _IsLoading.
    If Me.RentAmount1Textbox IsNot Nothing AndAlso Not Me.Client2DataRow.IsRentAmount_1Null Then Me.RentAmount1Textbox.Value = Me.Client2DataRow.RentAmount_1
    If Me.RentAmount2Textbox IsNot Nothing AndAlso Not Me.Client2DataRow.IsRentAmount_2Null Then Me.RentAmount2Textbox.Value = Me.Client2DataRow.RentAmount_2

    ' Frequency text is copied without a null check on the column, unlike the rent amounts above.
    If Me.RentFrequency1ComboBox IsNot Nothing Then Me.RentFrequency1ComboBox.Text = Me.Client2DataRow.RentFeq_1
    If Me.RentFrequency2ComboBox IsNot Nothing Then Me.RentFrequency2ComboBox.Text = Me.Client2DataRow.RentFeq_2

    ' Populate OptionYesNo control(s) ...
    Me.ElectoralRoll1OptionYesNoControl.SetValue(Me.Client2DataRow.ElectoralRoll_1)
    Me.ElectoralRoll2OptionYesNoControl.SetValue(Me.Client2DataRow.ElectoralRoll_2)
    ' Smoker answers come from the Client row, not Client2. The smoker handler checks only
    ' Binding, so a ValueChanged raised by SetValue here would reach FieldChange.
    Me.Smoker1OptionMoreControl.SetValue(Me.Client1DataRow.Smoker_1)
    Me.Smoker2OptionMoreControl.SetValue(Me.Client1DataRow.Smoker_2)

    ' Populate ComboBox controls(s)
    Me.ResidentialStatus1ComboBox.Text = Me.Client2DataRow.ResidentialStatus_1
    Me.ResidentialStatus2ComboBox.Text = Me.Client2DataRow.ResidentialStatus_2
    Me.Nationality1ComboBox.Text = Me.Client1DataRow.Nationality_1
    Me.Nationality2ComboBox.Text = Me.Client1DataRow.Nationality_2

    ' Populate OptionMore control(s) ...
    If Not Me.GoodHealth1OptionMoreControl Is Nothing Then Me.GoodHealth1OptionMoreControl.SetValue(Me.Client1DataRow.GoodHealth_1)
    If Not Me.GoodHealth2OptionMoreControl Is Nothing Then Me.GoodHealth2OptionMoreControl.SetValue(Me.Client1DataRow.GoodHealth_2)
    If Not Me.Religious1OptionMoreControl Is Nothing Then Me.Religious1OptionMoreControl.SetValue(Me.Client1DataRow.Religious_1)
    If Not Me.Religious2OptionMoreControl Is Nothing Then Me.Religious2OptionMoreControl.SetValue(Me.Client1DataRow.Religious_2)

    ' From here on, rent changes are reported again as user edits.
    _IsLoading = False

  End Sub

  ''' <summary>
  ''' Registers controls with the extender as mandatory or not, each with a container control. Which
  ''' controls are registered depends on isJoint and the fact-find type. For example, a joint
  ''' mortgage type marks dependants, both relationships, both residential statuses and both
  ''' electoral-roll answers mandatory, and both smoker answers not mandatory. For a sole client, no
  ''' second-applicant control except Nationality2 is touched, so earlier registrations of those
  ''' controls are left as they were.
  ''' </summary>
  Private Sub InitializeGenericMandatoryStatus()

    ' Mandatory Details: All

    Me.SetGenericMandatoryStatus(Me.Dependants1OptionYesNoControl, Me.ClientAdditional, True)
    Me.SetGenericMandatoryStatus(Me.Dependants1Textbox, Me.ClientAdditional, True)

    ' Mandatory Details: Joint

    If Me.ClientData.isJoint Then
      Me.SetGenericMandatoryStatus(Me.Relationship1ComboBox, Me.ClientAdditional, True)
      Me.SetGenericMandatoryStatus(Me.Relationship2ComboBox, Me.App2Panel, True)
      Me.SetGenericMandatoryStatus(Me.Dependants2OptionYesNoControl, Me.App2Panel, True)
      Me.SetGenericMandatoryStatus(Me.Dependants2Textbox, Me.App2Panel, True)
    End If

    ' Mandatory Details: Mortgage or Secured Loan
    If FormValidate.IsMortgage(Me.FactFindType) Or FormValidate.IsSecuredLoan(Me.FactFindType) Then
      Me.SetGenericMandatoryStatus(Me.ResidentialStatus1ComboBox, Me.MortPanel, True)
      Me.SetGenericMandatoryStatus(Me.ElectoralRoll1OptionYesNoControl, Me.ElectoralRoll1Panel, True)
      If Me.ClientData.isJoint Then
        Me.SetGenericMandatoryStatus(Me.ResidentialStatus2ComboBox, Me.App2MortPanel, True)
        Me.SetGenericMandatoryStatus(Me.ElectoralRoll2OptionYesNoControl, Me.ElectoralRoll2Panel, True)
      End If
    Else
      Me.SetGenericMandatoryStatus(Me.ResidentialStatus1ComboBox, Me.MortPanel, False)
      Me.SetGenericMandatoryStatus(Me.ElectoralRoll1OptionYesNoControl, Me.ElectoralRoll1Panel, False)
      If Me.ClientData.isJoint Then
        Me.SetGenericMandatoryStatus(Me.ResidentialStatus2ComboBox, Me.App2MortPanel, False)
        Me.SetGenericMandatoryStatus(Me.ElectoralRoll2OptionYesNoControl, Me.ElectoralRoll2Panel, False)
      End If
    End If

    ' Mandatory Details: Protection

    If FormValidate.IsProtection(Me._strFactFindType) Then
      Me.SetGenericMandatoryStatus(Me.Smoker1OptionMoreControl, Me.SmokerPanel, True)
      If Me.ClientData.isJoint Then Me.SetGenericMandatoryStatus(Me.Smoker2OptionMoreControl, Me.ClientAdditional, True)
    Else
      Me.SetGenericMandatoryStatus(Me.Smoker1OptionMoreControl, Me.SmokerPanel, False)
      If Me.ClientData.isJoint Then Me.SetGenericMandatoryStatus(Me.Smoker2OptionMoreControl, Me.ClientAdditional, False)
    End If


  End Sub

  ''' <summary>
  ''' Every control gets the same background-colour alert style and the
  ''' SystemInfo.UserSettings.eCDversion.All client setting. Only the container and the mandatory
  ''' flag differ between calls.
  ''' </summary>
  Private Sub SetGenericMandatoryStatus(ByVal pobjControl As Control, ByVal pobjContainer As Control, ByVal pblnMandatory As Boolean)

    Me.GenericMandatoryExtenderControl.SetAlertStyle(pobjControl, MandatoryExtender.AlertStyle.BackColour)
    Me.GenericMandatoryExtenderControl.SetClients(pobjControl, SystemInfo.UserSettings.eCDversion.All)
    Me.GenericMandatoryExtenderControl.SetContainer(pobjControl, pobjContainer)
    Me.GenericMandatoryExtenderControl.SetMandatory(pobjControl, pblnMandatory)

  End Sub

  ''' <summary>
  ''' First records change history, then writes every control back into the cached rows through the
  ''' DataAccess helpers and the controls' SaveValue. This method does not save the data set itself.
  ''' </summary>
  Public Overridable Sub SaveData()

    ' CurrentSalesInfoRow may be Nothing. In that case no history is recorded, but all the row
    ' updates below still run.
    Dim objSalesInfoRow As crmDBA.ClientDataSet.SalesInfoRow = Me.ClientData.CurrentSalesInfoRow

    ' The With expression is evaluated once. .UID is read only inside the Nothing check below.
    With objSalesInfoRow

      If Not objSalesInfoRow Is Nothing Then

        ' A history entry is created only when the stored answer equals the control's yes string
        ' (case-insensitively, under Option Compare Text) and the control now reads False. For
        ' example, a stored Dependants_1 equal to GetYesString with the user now choosing no gives
        ' one entry with the stored text as the old value, GetValueString as the new value, and
        ' App1 as the applicant. Any other change, such as no to yes, records nothing.
        If Not Me.Client2DataRow.IsDependants_1Null Then
          If Me.Client2DataRow.Dependants_1 = Me.Dependants1OptionYesNoControl.GetYesString Then
            If Not Me.Dependants1OptionYesNoControl.GetValue Then _
            Me._objClientData.CreateFactFindChangeHistory(.UID, "Client Cont", "Number of dependants", Me.Client2DataRow.Dependants_1, Me.Dependants1OptionYesNoControl.GetValueString, crmDBA.Applicant.App1.ToString)
          End If
        End If
        If Not Me.Client2DataRow.IsDependants_2Null Then
          If Me.Client2DataRow.Dependants_2 = Me.Dependants2OptionYesNoControl.GetYesString Then
            If Not Me.Dependants2OptionYesNoControl.GetValue Then _
            Me._objClientData.CreateFactFindChangeHistory(.UID, "Client Cont", "Number of dependants", Me.Client2DataRow.Dependants_2, Me.Dependants2OptionYesNoControl.GetValueString, crmDBA.Applicant.App2.ToString)
          End If
        End If
        ' The same yes-to-not-yes rule applies to the smoker answers, which are read from the
        ' Client row.
        If Not Me.Client1DataRow.IsSmoker_1Null Then
          If Me.Client1DataRow.Smoker_1 = Me.Smoker1OptionMoreControl.GetYesString Then
            If Not Me.Smoker1OptionMoreControl.GetValue Then _
            Me._objClientData.CreateFactFindChangeHistory(.UID, "Client Cont", "Have you smoked in the last 12 months", Me.Client1DataRow.Smoker_1, Me.Smoker1OptionMoreControl.GetValueString, crmDBA.Applicant.App1.ToString)
          End If
        End If
        If Not Me.Client1DataRow.IsSmoker_2Null Then
          If Me.Client1DataRow.Smoker_2 = Me.Smoker2OptionMoreControl.GetYesString Then
            If Not Me.Smoker2OptionMoreControl.GetValue Then _
            Me._objClientData.CreateFactFindChangeHistory(.UID, "Client Cont", "Have you smoked in the last 12 months", Me.Client1DataRow.Smoker_2, Me.Smoker2OptionMoreControl.GetValueString, crmDBA.Applicant.App2.ToString)
          End If
        End If

      End If

    End With

    ' TextBoxes
    If IsDate(Me.Moved1DateLookupControl.Text) Then
      DataAccess.updateDate(Me.Client2DataRow, "PresentAddress_DateMoved_1", Me.Moved1DateLookupControl.DateString)
    Else
      DataAccess.updateDate(Me.Client2DataRow, "PresentAddress_DateMoved_1", "")
    End If
    If IsDate(Me.Moved2DateLookupControl.Text) Then
      DataAccess.updateDate(Me.Client2DataRow, "PresentAddress_DateMoved_2", Me.Moved2DateLookupControl.DateString)
    Else
      DataAccess.updateDate(Me.Client2DataRow, "PresentAddress_DateMoved_2", "")
    End If
    ' Relationship and dependants-detail text is stored as typed. Dependants answers are written
    ' by the OptionYesNo controls into the named Client2 columns.
    DataAccess.updateString(Me.Client1DataRow, "Relationship_1", Me.Relationship1ComboBox.Text)
    DataAccess.updateString(Me.Client1DataRow, "Relationship_2", Me.Relationship2ComboBox.Text)
    Me.Dependants1OptionYesNoControl.SaveValue(Me.Client2DataRow, "Dependants_1")
    Me.Dependants2OptionYesNoControl.SaveValue(Me.Client2DataRow, "Dependants_2")
    DataAccess.updateString(Me.Client2DataRow, "DependantsDetail_1", Me.Dependants1Textbox.Text)
    DataAccess.updateString(Me.Client2DataRow, "DependantsDetail_2", Me.Dependants2Textbox.Text)

    ' Only numeric tax text is stored, and anything else, including empty text, stores DBNull. For
    ' example, "20" is saved as "20" and "n/a" clears the column.
    If Not Me.Tax1ComboBox Is Nothing Then
      If IsNumeric(Me.Tax1ComboBox.Text) Then
        DataAccess.updateString(Me.Client2DataRow, "TaxRate_1", Me.Tax1ComboBox.Text)
      Else
        DataAccess.updateString(Me.Client2DataRow, "TaxRate_1", DBNull.Value)
      End If
    End If

    If Not Me.Tax2ComboBox Is Nothing Then
      If IsNumeric(Me.Tax2ComboBox.Text) Then
        DataAccess.updateString(Me.Client2DataRow, "TaxRate_2", Me.Tax2ComboBox.Text)
      Else
        DataAccess.updateString(Me.Client2DataRow, "TaxRate_2", DBNull.Value)
      End If
    End If


    ' Without a value, an empty string is passed to updateNumeric. Otherwise ValueAsInteger is
    ' saved, while the FieldChange handler reports the same box through ValueAsDouble.
    If Not Me.RentAmount1Textbox Is Nothing Then
      If Me.RentAmount1Textbox.HasValue Then
        DataAccess.updateNumeric(Me.Client2DataRow, "RentAmount_1", Me.RentAmount1Textbox.ValueAsInteger.ToString)
      Else
        DataAccess.updateNumeric(Me.Client2DataRow, "RentAmount_1", "")
      End If
    End If

    If Not Me.RentAmount2Textbox Is Nothing Then
      If Me.RentAmount2Textbox.HasValue Then
        DataAccess.updateNumeric(Me.Client2DataRow, "RentAmount_2", Me.RentAmount2Textbox.ValueAsInteger.ToString)
      Else
        DataAccess.updateNumeric(Me.Client2DataRow, "RentAmount_2", "")
      End If
    End If

    ' Frequency text is stored as it is, including empty, whenever the combo box exists.
    If Not Me.RentFrequency1ComboBox Is Nothing Then DataAccess.updateString(Me.Client2DataRow, "RentFeq_1", Me.RentFrequency1ComboBox.Text)
    If Not Me.RentFrequency2ComboBox Is Nothing Then DataAccess.updateString(Me.Client2DataRow, "RentFeq_2", Me.RentFrequency2ComboBox.Text)
    ' Electoral-roll answers go to Client2 and smoker answers to Client1, matching the rows
    ' LoadData read them from.
    Me.ElectoralRoll1OptionYesNoControl.SaveValue(Me.Client2DataRow, "ElectoralRoll_1")
    Me.ElectoralRoll2OptionYesNoControl.SaveValue(Me.Client2DataRow, "ElectoralRoll_2")
    Me.Smoker1OptionMoreControl.SaveValue(Me.Client1DataRow, "Smoker_1")
    Me.Smoker2OptionMoreControl.SaveValue(Me.Client1DataRow, "Smoker_2")
    ' Residential status goes to Client2 and nationality to Client1.
    DataAccess.updateString(Me.Client2DataRow, "ResidentialStatus_1", Me.ResidentialStatus1ComboBox.Text)
    DataAccess.updateString(Me.Client2DataRow, "ResidentialStatus_2", Me.ResidentialStatus2ComboBox.Text)
    DataAccess.updateString(Me.Client1DataRow, "Nationality_1", Me.Nationality1ComboBox.Text)
    DataAccess.updateString(Me.Client1DataRow, "Nationality_2", Me.Nationality2ComboBox.Text)
    ' Optional good-health and religious controls are saved only when the user control supplied
    ' them.
    If Not Me.GoodHealth1OptionMoreControl Is Nothing Then Me.GoodHealth1OptionMoreControl.SaveValue(Me.Client1DataRow, "GoodHealth_1")
    If Not Me.GoodHealth2OptionMoreControl Is Nothing Then Me.GoodHealth2OptionMoreControl.SaveValue(Me.Client1DataRow, "GoodHealth_2")
    If Not Me.Religious1OptionMoreControl Is Nothing Then Me.Religious1OptionMoreControl.SaveValue(Me.Client1DataRow, "Religious_1")
    If Not Me.Religious2OptionMoreControl Is Nothing Then Me.Religious2OptionMoreControl.SaveValue(Me.Client1DataRow, "Religious_2")


  End Sub

  ''' <summary>
  ''' Applies a value pushed in from elsewhere in the fact find. Binding stays True throughout, so
  ''' ValueChanged raised by SetValue is not reported back out. Only GoodHealth and Smoking are
  ''' handled. Every other FieldBinding, including RentAmount that this class raises, and any
  ''' applicant number other than 1 or 2, falls through unchanged. CBool throws for a value that
  ''' cannot convert to Boolean.
  ''' </summary>
  Public Overridable Sub BindField(ByVal sender As Object, ByVal pobjFieldBinding As crm.FactFindNew.FieldBinding, ByVal pintApplicant As Integer, ByVal pobjValue As Object, ByVal pobjValueType As System.Type) Implements crm.FactFindNew.IFieldBinding.BindField

    Me.Binding = True

    Select Case pobjFieldBinding

      Case FieldBinding.GoodHealth

        If pintApplicant = 1 Then
          ' The control that raised the change is skipped, so a value is not written back into its
          ' own source.
          If sender IsNot Me.GoodHealth1OptionMoreControl Then
            If Not IsNothing(Me.GoodHealth1OptionMoreControl) Then
              Me.GoodHealth1OptionMoreControl.SetValue(CBool(pobjValue))
            End If
          End If

        ElseIf pintApplicant = 2 Then
          If sender IsNot Me.GoodHealth2OptionMoreControl Then
            If Not IsNothing(Me.GoodHealth2OptionMoreControl) Then
              Me.GoodHealth2OptionMoreControl.SetValue(CBool(pobjValue))
            End If
          End If

        End If

      Case FieldBinding.Smoking

        If pintApplicant = 1 Then
          ' Smoker controls are used without the Nothing check applied to the good-health
          ' controls.
          If sender IsNot Me.Smoker1OptionMoreControl Then
            Me.Smoker1OptionMoreControl.SetValue(CBool(pobjValue))
          End If

        ElseIf pintApplicant = 2 Then
          If sender IsNot Me.Smoker2OptionMoreControl Then
            Me.Smoker2OptionMoreControl.SetValue(CBool(pobjValue))
          End If

        End If

    End Select

    ' Restores normal reporting, so later user edits raise FieldChange again.
    Me.Binding = False

  End Sub

  ''' <summary>
  ''' A Visual Basic event can only be raised by the class that declares it, so this gives derived
  ''' classes a way to raise FieldChange. Note that its parameters put the applicant before the
  ''' field binding.
  ''' </summary>
  Protected Sub ForceFieldChangeEventFieldChange(ByVal sender As Object, ByVal pintApplicant As Integer, ByVal pobjFieldBinding As crm.FactFindNew.FieldBinding, ByVal pobjValue As Object, ByVal pobjValueType As System.Type)

    RaiseEvent FieldChange(sender, pintApplicant, pobjFieldBinding, pobjValue, pobjValueType)

  End Sub

  ''' <summary>
  ''' Empty handler for the user control's Load event; derived classes can override it.
  ''' </summary>
  Protected Overridable Sub ClientAdditionalLoadHandler(ByVal sender As Object, ByVal e As EventArgs)


  End Sub

  ''' <summary>
  ''' Shows and enables the matching details textbox when an applicant answers yes, and hides and
  ''' disables it otherwise. The shared lblDepends label stays visible while either applicant
  ''' answers yes. For example, if applicant 1 is yes and applicant 2 switches to no, the label
  ''' stays because Dependants1 GetValue is True. Validation is forced after every change, whichever
  ''' control sent it.
  ''' </summary>
  Protected Overridable Sub DependantsOptionYesNoControlValueChangedHandler(ByVal sender As Object, ByVal pblnValue As Boolean)

    If sender Is Me.Dependants1OptionYesNoControl Then
      If pblnValue Then
        Me.ClientAdditional.lblDepends.Visible = True
        Me.Dependants1Textbox.Visible = True
        Me.Dependants1Textbox.Enabled = True
      Else
        If Not Me.Dependants2OptionYesNoControl.GetValue Then
          Me.ClientAdditional.lblDepends.Visible = False
        End If
        Me.Dependants1Textbox.Visible = False
        Me.Dependants1Textbox.Enabled = False
      End If
    ElseIf sender Is Me.Dependants2OptionYesNoControl Then
      If pblnValue Then
        Me.ClientAdditional.lblDepends.Visible = True
        Me.Dependants2Textbox.Visible = True
        Me.Dependants2Textbox.Enabled = True
      Else
        If Not Me.Dependants1OptionYesNoControl.GetValue Then
          Me.ClientAdditional.lblDepends.Visible = False
        End If
        Me.Dependants2Textbox.Visible = False
        Me.Dependants2Textbox.Enabled = False
      End If
    End If

    Me.ClientAdditional.ForceFactFindControlValidating()

  End Sub

  Protected Overridable Sub MovedDateLookupControlChangedHandler(ByVal sender As Object)

    ' The cutoff is 1095 days before the current moment, including the time of day. A move date
    ' parsed from text lands at midnight, so a date exactly 1095 days ago falls before the cutoff
    ' and disables the button.
    Dim dteLessThree As Date = Date.Now.Subtract(New TimeSpan(1095, 0, 0, 0))

    ' These are two separate Ifs rather than ElseIf. A sender that is neither lookup changes
    ' neither button.
    If sender Is Me.Moved1DateLookupControl Then
      If IsDate(Me.Moved1DateLookupControl.Text) Then
        ' Only move dates after the cutoff enable the previous-address button. For example, a move
        ' 1000 days ago enables it and one 1200 days ago disables it. Empty or unparseable text
        ' disables it.
        Me.PreviousAddress1Button.Enabled = CDate(Me.Moved1DateLookupControl.Text) > dteLessThree
      Else
        Me.PreviousAddress1Button.Enabled = False
      End If
    End If

    If sender Is Me.Moved2DateLookupControl Then
      If IsDate(Me.Moved2DateLookupControl.Text) Then
        Me.PreviousAddress2Button.Enabled = CDate(Me.Moved2DateLookupControl.Text) > dteLessThree
      Else
        Me.PreviousAddress2Button.Enabled = False
      End If
    End If

  End Sub

  ''' <summary>
  ''' Opens a modal previous-address form for the applicant whose button was clicked, built on the
  ''' same ClientData, so edits there act on the same data set.
  ''' </summary>
  Protected Overridable Sub PreviousAddressButtonClickHandler(ByVal sender As Object, ByVal e As EventArgs)

    ' Previous Address Form ...
    Dim objAddressForm As crm.AddressForm

    If sender Is Me.PreviousAddress1Button Then
      objAddressForm = New crm.AddressForm(crmDBA.AddressTypes.Previous_Address, crmDBA.Applicant.App1, False, Me.ClientData)
      ' The form is read-only when either the client data or the user control is read-only.
      objAddressForm.ReadOnly = Me._objClientData.ClientReadOnly Or Me.ClientAdditional.ReadOnly
      objAddressForm.ShowDialog()

    ElseIf sender Is Me.PreviousAddress2Button Then
      objAddressForm = New crm.AddressForm(crmDBA.AddressTypes.Previous_Address, crmDBA.Applicant.App2, False, Me.ClientData)
      objAddressForm.ReadOnly = Me._objClientData.ClientReadOnly Or Me.ClientAdditional.ReadOnly
      objAddressForm.ShowDialog()

    End If


  End Sub

  ''' <summary>
  ''' Reports applicant 1's or applicant 2's rent amount as a Double, except during BindField or
  ''' LoadData. The amount text and frequency selection both lead here, but only the amount is sent.
  ''' </summary>
  Protected Sub RentAmountValueChangedHandler(ByVal sender As Object, ByVal e As EventArgs)

    If Not Me.Binding And Not _IsLoading Then

      If (sender Is Me.RentAmount1Textbox) Or (sender Is Me.RentFrequency1ComboBox) Then
        ' The sender passed on is the user control, not the NumberBox or combo box that changed.
        RaiseEvent FieldChange(Me.ClientAdditional, 1, FieldBinding.RentAmount, Me.RentAmount1Textbox.ValueAsDouble, System.Type.GetType("Double"))
      ElseIf (sender Is Me.RentAmount2Textbox) Or (sender Is Me.RentFrequency2ComboBox) Then
        RaiseEvent FieldChange(Me.ClientAdditional, 2, FieldBinding.RentAmount, Me.RentAmount2Textbox.ValueAsDouble, System.Type.GetType("Double"))
      End If

    End If

  End Sub

  ''' <summary>
  ''' Reports a good-health change for the applicant whose control raised it, unless BindField is
  ''' applying a value. The value sent is read from the control with GetValue rather than taken from
  ''' pblnValue.
  ''' </summary>
  Protected Sub GoodHealthOptionMoreControlValueChangedHandler(ByVal sender As Object, ByVal pblnValue As Boolean)

    If Not Me.Binding Then

      If sender Is Me.GoodHealth1OptionMoreControl Then
        RaiseEvent FieldChange(Me.ClientAdditional, 1, FieldBinding.GoodHealth, Me.GoodHealth1OptionMoreControl.GetValue, System.Type.GetType("Boolean"))
      ElseIf sender Is Me.GoodHealth2OptionMoreControl Then
        RaiseEvent FieldChange(Me.ClientAdditional, 2, FieldBinding.GoodHealth, Me.GoodHealth2OptionMoreControl.GetValue, System.Type.GetType("Boolean"))
      End If

    End If

  End Sub

  ''' <summary>
  ''' Works the same way as the good-health handler, but reports FieldBinding.Smoking. Like that
  ''' handler, it checks only Binding, not _IsLoading.
  ''' </summary>
  Protected Overridable Sub SmokerOptionMoreControlValueChangedHandler(ByVal sender As Object, ByVal pblnValue As Boolean)

    If Not Me.Binding Then

      If sender Is Me.Smoker1OptionMoreControl Then
        RaiseEvent FieldChange(Me.ClientAdditional, 1, FieldBinding.Smoking, Me.Smoker1OptionMoreControl.GetValue, System.Type.GetType("Boolean"))
      ElseIf sender Is Me.Smoker2OptionMoreControl Then
        RaiseEvent FieldChange(Me.ClientAdditional, 2, FieldBinding.Smoking, Me.Smoker2OptionMoreControl.GetValue, System.Type.GetType("Boolean"))
      End If

    End If

  End Sub


#End Region

End Class
